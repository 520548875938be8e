Partial Public Class frm00MAIN
    ' TODO issue 4: HAIRETSU_SETTEI builds the control arrays of the main menu; only its declaration is here.
    Private Sub HAIRETSU_SETTEI()
    End Sub
End Class
