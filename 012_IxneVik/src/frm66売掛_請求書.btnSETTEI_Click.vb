Partial Public Class frm66売掛_請求書
    '設定：請求明細の選択（Panel4）を出し入れする
    Private Sub btnSETTEI_Click(sender As Object, e As EventArgs) Handles btnSETTEI.Click
        btnFOCUS.Focus()
        Panel4.Visible = Not Panel4.Visible
        Panel4.BringToFront()
    End Sub
End Class
