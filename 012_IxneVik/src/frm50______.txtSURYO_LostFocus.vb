Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: txtSURYO_LostFocus; only its declaration is here.
    Private Sub txtSURYO_LostFocus(sender As Object, e As EventArgs)
    End Sub
End Class
