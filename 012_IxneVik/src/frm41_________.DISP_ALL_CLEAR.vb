Partial Public Class Frm41点検精算_現金在高
    ' TODO issue 5: DISP_ALL_CLEAR clears the display; only its declaration is here.
    Private Sub DISP_ALL_CLEAR()
    End Sub
End Class
