Partial Public Class Frm41点検精算_現金在高
    '銀行口座入金を合計金額で入力する（金種別の出金枚数は使わない）
    Private Sub picGOUKEI_OFF_Click(sender As Object, e As EventArgs) Handles picGOUKEI_OFF.Click
        picGOUKEI_ON.Visible = True
        txtGINKOU.ReadOnly = False
        For I As Integer = 0 To 9
            txtMAI3(I).Enabled = False
        Next
        Call GOUKEI_KEISAN()
    End Sub
End Class
