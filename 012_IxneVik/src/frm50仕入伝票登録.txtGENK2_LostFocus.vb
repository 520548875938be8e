Partial Public Class frm50仕入伝票登録
    Private Sub txtGENK2_LostFocus(sender As Object, e As EventArgs)
        CType(sender, TextBox).BackColor = SYS_OFF_COLOR
    End Sub
End Class
