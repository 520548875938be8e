Partial Module mod10売上計上
    ' TODO issue 6: URIAGE_WORKDATA_START starts the work record of a sale being posted; only its declaration is here.
    Public Sub URIAGE_WORKDATA_START()
    End Sub
End Module
