Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: txtGENK2_GotFocus; only its declaration is here.
    Private Sub txtGENK2_GotFocus(sender As Object, e As EventArgs)
    End Sub
End Class
