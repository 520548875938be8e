Partial Public Class frm60売掛_施設

    '過去売掛残高 再計算（選択中の施設、選択中の締日）
    Private Sub btnSAIKEISAN_Click(sender As Object, e As EventArgs) Handles btnSAIKEISAN.Click
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        Call SAIKEISAN_SYORI(SYS_KAKE_SIMEBI, KAKE_SSET.D0010)
    End Sub

End Class
