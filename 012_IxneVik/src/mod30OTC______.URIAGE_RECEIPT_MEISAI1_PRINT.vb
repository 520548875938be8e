Partial Module mod30OTCレシート印刷
    ' TODO issue 6: URIAGE_RECEIPT_MEISAI1_PRINT prints the receipt lines; only its declaration is here.
    Public Sub URIAGE_RECEIPT_MEISAI1_PRINT(ByVal strKUBUN As String)
    End Sub
End Module
