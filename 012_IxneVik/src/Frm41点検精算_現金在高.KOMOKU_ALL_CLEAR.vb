Partial Public Class Frm41点検精算_現金在高
    Private Sub KOMOKU_ALL_CLEAR()
        '入力項目（枚数・合計・銀行入金）のクリア
        KEISAN_SYORI = 1
        For I As Integer = 0 To 9
            txtMAI2(I).Text = ""
            txtMAI3(I).Text = ""
            txtMAI5(I).Text = ""
        Next
        txtGOUKEI1.Text = ""
        txtGINKOU.Text = ""
        KEISAN_SYORI = 0
    End Sub
End Class
