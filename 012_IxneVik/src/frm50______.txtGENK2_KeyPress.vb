Partial Public Class frm50仕入伝票登録
    ' TODO issue 9: txtGENK2_KeyPress; only its declaration is here.
    Private Sub txtGENK2_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub
End Class
