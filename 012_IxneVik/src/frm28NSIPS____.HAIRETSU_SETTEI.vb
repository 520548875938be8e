Partial Public Class frm28NSIPS受信履歴
    ' TODO issue 5: HAIRETSU_SETTEI builds the control arrays of the screen; only its declaration is here.
    Private Sub HAIRETSU_SETTEI()
    End Sub
End Class
