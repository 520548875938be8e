Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: txtSURYO_KeyPress; only its declaration is here.
    Private Sub txtSURYO_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub
End Class
