Partial Public Class Frm41点検精算_現金在高
    Private Sub DISP_ALL_CLEAR()
        '表示項目（金額・枚数・合計）のクリア
        For I As Integer = 0 To 9
            lblKIN1(I).Text = ""
            lblKIN2(I).Text = ""
            lblMAI3(I).Text = ""
            lblMAI4(I).Text = ""
            lblMAI5(I).Text = ""
            lblKIJUN(I).Text = ""
        Next
        lblRIRONDAKA.Text = ""
        lblKABUSOKU.Text = ""
        lblGINKOU.Text = ""
        lblKURIKOSHI.Text = ""
        lblTSURISEN.Text = ""
        lblNYUSYUKIN.Text = ""
        lblWAIT.Visible = False
    End Sub
End Class
