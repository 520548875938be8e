Partial Public Class Frm41点検精算_現金在高
    '翌日繰越額が基準の釣銭額と一致する（基準枚数を超える分を銀行口座入金にする）
    Private Sub picKIJYUN_OFF_Click(sender As Object, e As EventArgs) Handles picKIJYUN_OFF.Click
        picKIJYUN_ON.Visible = True
        Call GOUKEI_KEISAN()
    End Sub
End Class
