Partial Public Class frm66売掛_請求書
    ' TODO issue 10: KANJYA_MEISAI_PRINT_YOKO prints the patients' lines of a landscape invoice; only its declaration is here.
    Private Sub KANJYA_MEISAI_PRINT_YOKO(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal intGYOSU As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    End Sub
End Class
