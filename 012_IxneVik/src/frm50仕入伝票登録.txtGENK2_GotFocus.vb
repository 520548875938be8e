Partial Public Class frm50仕入伝票登録
    Private Sub txtGENK2_GotFocus(sender As Object, e As EventArgs)
        CType(sender, TextBox).BackColor = SYS_ON_COLOR
    End Sub
End Class
