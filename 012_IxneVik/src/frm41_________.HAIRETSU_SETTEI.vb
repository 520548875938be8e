Partial Public Class Frm41点検精算_現金在高
    ' TODO issue 5: HAIRETSU_SETTEI builds the control arrays of the screen; only its declaration is here.
    Private Sub HAIRETSU_SETTEI()
    End Sub
End Class
