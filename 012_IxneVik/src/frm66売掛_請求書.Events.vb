Partial Public Class frm66売掛_請求書

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' The help page depends on whether a patient is selected (as in frm68売掛_入金).
        If KAKE_KNJA.D0010 = 0 Then
            Call HELP_GAMEN(lblTITLE.Text, "H05_01_02")
        Else
            Call HELP_GAMEN(lblTITLE.Text, "H05_02_02")
        End If
    End Sub

    '患者毎の請求書の印刷：する／しない
    Private Sub picJYOKEN2_OFF_Click(sender As Object, e As EventArgs) Handles picJYOKEN2_OFF.Click
        picJYOKEN2_ON.Visible = True
        lblJYOKEN2.Text = "する"
    End Sub

    Private Sub picJYOKEN2_ON_Click(sender As Object, e As EventArgs) Handles picJYOKEN2_ON.Click
        picJYOKEN2_ON.Visible = False
        lblJYOKEN2.Text = "しない"
    End Sub

    '請求明細の選択：全て（11）か、調剤（12）・介護（13）・OTC一般品（14）の組合せ
    Private Sub picJYOKEN11_OFF_Click(sender As Object, e As EventArgs) Handles picJYOKEN11_OFF.Click
        picJYOKEN11_ON.Visible = True
        picJYOKEN12_ON.Visible = False
        picJYOKEN13_ON.Visible = False
        picJYOKEN14_ON.Visible = False
    End Sub

    Private Sub picJYOKEN1X_OFF_Click(sender As Object, e As EventArgs) Handles picJYOKEN12_OFF.Click, picJYOKEN13_OFF.Click, picJYOKEN14_OFF.Click
        If sender Is picJYOKEN12_OFF Then picJYOKEN12_ON.Visible = True
        If sender Is picJYOKEN13_OFF Then picJYOKEN13_ON.Visible = True
        If sender Is picJYOKEN14_OFF Then picJYOKEN14_ON.Visible = True
        picJYOKEN11_ON.Visible = False
    End Sub

    Private Sub picJYOKEN1X_ON_Click(sender As Object, e As EventArgs) Handles picJYOKEN12_ON.Click, picJYOKEN13_ON.Click, picJYOKEN14_ON.Click
        CType(sender, PictureBox).Visible = False
        If Not (picJYOKEN12_ON.Visible Or picJYOKEN13_ON.Visible Or picJYOKEN14_ON.Visible) Then picJYOKEN11_ON.Visible = True
    End Sub

End Class
