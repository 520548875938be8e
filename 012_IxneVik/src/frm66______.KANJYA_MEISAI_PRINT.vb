Partial Public Class frm66売掛_請求書
    ' TODO issue 10: KANJYA_MEISAI_PRINT prints the patients' lines of an invoice; only its declaration is here.
    Private Sub KANJYA_MEISAI_PRINT(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal intGYOSU As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    End Sub
End Class
