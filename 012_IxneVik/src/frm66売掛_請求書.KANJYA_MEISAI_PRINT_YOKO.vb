Partial Public Class frm66売掛_請求書
    ''' <summary>
    ''' KANJYA_MEISAI_PRINT for the landscape invoice: the same grid across the wider page.
    ''' </summary>
    Private Sub KANJYA_MEISAI_PRINT_YOKO(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal intGYOSU As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Call KANJYA_MEISAI_WAKU(intLEFT, intTOP, intGYOSU, 1030, e)
    End Sub
End Class
