Partial Public Class Frm41点検精算_現金在高

    '==========================================================================================
    '   起動後の集計（理論在高・釣銭準備金・基準枚数・登録済の在高）
    '==========================================================================================
    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        timSTART.Enabled = False
        Try
            lblWAIT.Visible = True
            lblWAIT.Refresh()
            LOAD_SYORI = 1
            Call KIJYUN_HYOUJI()
            Call RIRON_HYOUJI()

            KEISAN_SYORI = 1
            If D_UREG_GET(SYS_EDATE, SYS_POS_NO, CStr(SYS_KAISETSU)) = True Then
                Call MAISU_SET(txtMAI2, D_UREG.D0105)
                Call MAISU_SET(txtMAI3, D_UREG.D0115)
                If D_UREG.D0105 <> "" Then txtGOUKEI1.Text = Format(D_UREG.D0100, "#,##0")
                If D_UREG.D0115 <> "" Then txtGINKOU.Text = Format(D_UREG.D0110, "#,##0")
            End If
            KEISAN_SYORI = 0
            Call GOUKEI_KEISAN(D_UREG.D0105 <> "" Or txtGOUKEI1.Text = "")
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "timSTART_Tick", ex.Message)
        Finally
            LOAD_SYORI = 0
            KEISAN_SYORI = 0
            lblWAIT.Visible = False
        End Try
        If txtGOUKEI1.ReadOnly = False Or txtMAI2(0).Enabled Then txtMAI2(0).Focus()
    End Sub

    Private Sub MAISU_SET(ByVal txtMAI() As TextBox, ByVal strLIST As String)
        If strLIST = "" Then Exit Sub
        Dim strSPLIT() As String = Split(strLIST, ",")
        For I As Integer = 0 To 9
            txtMAI(I).Text = CInt(strSPLIT(I)).ToString("#")
        Next
    End Sub

    Private Function MAISU_LIST(ByVal txtMAI() As TextBox) As String
        Dim strLIST As String = ""
        For I As Integer = 0 To 9
            If I > 0 Then strLIST &= ","
            strLIST &= CInt(Val(txtMAI(I).Text))
        Next
        Return strLIST
    End Function

    '基準枚数（釣銭準備金基準登録）
    Private Sub KIJYUN_HYOUJI()
        Call D_TURI_GET()
        For I As Integer = 0 To 9
            lblKIJUN(I).Text = D_TURI_TB(I).D0020.ToString("#,##0")
        Next
    End Sub

    '釣銭準備金・当日現金出納額・レジ理論在高（点検精算レポートの集計）
    Private Sub RIRON_HYOUJI()
        Call TENKEN_REPORT_SYUKEI_KAIKEI_REPO1(SYS_EDATE, "", CStr(SYS_POS_NO), CStr(SYS_KAISETSU))
        lblTSURISEN.Text = Format(PRTTermData.TurisenJunbi, "#,##0")
        lblNYUSYUKIN.Text = Format(PRTTermData.RonriAridaka - PRTTermData.TurisenJunbi, "#,##0")
        lblRIRONDAKA.Text = Format(PRTTermData.RonriAridaka, "#,##0")
    End Sub

    Private Function KINGAKU(ByVal strTEXT As String) As Integer
        Return CInt(Val(Replace(strTEXT, ",", "")))
    End Function

    '==========================================================================================
    '   合計計算　①現金在高 ②理論在高 ③過不足=①-② ④銀行口座入金 翌日繰越=①-④
    '   blnMAISU: True なら①を金種枚数から求める（False は①に入力された金額のまま）
    '==========================================================================================
    Private Sub GOUKEI_KEISAN(Optional ByVal blnMAISU As Boolean = True)
        If KEISAN_SYORI = 1 Then Exit Sub
        KEISAN_SYORI = 1
        Try
            Dim intGOUKEI1 As Integer = 0
            Dim intGOUKEI2 As Integer = 0
            For I As Integer = 0 To 9
                Dim intKINSYU As Integer = KINGAKU(lblKINSYU1(I).Text)
                If picKIJYUN_ON.Visible And picGOUKEI_ON.Visible = False Then
                    '基準枚数を超える分を銀行入金へ
                    Dim intOVER As Integer = CInt(Val(txtMAI2(I).Text)) - KINGAKU(lblKIJUN(I).Text)
                    txtMAI3(I).Text = IIf(intOVER > 0, CStr(intOVER), "")
                End If
                Dim intKIN1 As Integer = intKINSYU * CInt(Val(txtMAI2(I).Text))
                Dim intKIN2 As Integer = intKINSYU * CInt(Val(txtMAI3(I).Text))
                lblKIN1(I).Text = Format(intKIN1, "###,###,###")
                lblKIN2(I).Text = Format(intKIN2, "###,###,###")
                lblMAI4(I).Text = Format(CInt(Val(txtMAI2(I).Text)) - CInt(Val(txtMAI3(I).Text)), "#,##0")
                intGOUKEI1 += intKIN1
                intGOUKEI2 += intKIN2
            Next
            If blnMAISU Then
                txtGOUKEI1.Text = Format(intGOUKEI1, "#,##0")
            End If
            If picGOUKEI_ON.Visible Then
                intGOUKEI2 = KINGAKU(txtGINKOU.Text)
            Else
                txtGINKOU.Text = Format(intGOUKEI2, "#,##0")
            End If
            lblGINKOU.Text = Format(intGOUKEI2, "#,##0")
            lblKABUSOKU.Text = Format(KINGAKU(txtGOUKEI1.Text) - KINGAKU(lblRIRONDAKA.Text), "#,##0")
            lblKURIKOSHI.Text = Format(KINGAKU(txtGOUKEI1.Text) - intGOUKEI2, "#,##0")
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "GOUKEI_KEISAN", ex.Message)
        Finally
            KEISAN_SYORI = 0
        End Try
    End Sub

    Private Sub txtMAI_TextChanged(sender As Object, e As EventArgs)
        Call GOUKEI_KEISAN()
    End Sub

    Private Sub txtMAI_KeyPress(sender As Object, e As KeyPressEventArgs)
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        MAISU_KEYPRESS(IIf(Array.IndexOf(txtMAI2, sender) >= 0, txtMAI2, txtMAI3), sender, e, Me.btnKAKUTEI)
    End Sub

    '金額入力（数字のみ、Enter で次へ）
    Private Sub txtKINGAKU_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGOUKEI1.KeyPress, txtGINKOU.KeyPress
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Select Case e.KeyChar
            Case ChrW(Keys.D0) To ChrW(Keys.D9), Chr(8)
            Case Chr(Keys.Enter)
                e.Handled = True
                If sender Is txtGOUKEI1 Then txtGINKOU.Focus() Else btnKAKUTEI.Focus()
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub txtGOUKEI1_Click(sender As Object, e As EventArgs) Handles txtGOUKEI1.Click
        txtGOUKEI1.SelectAll()
    End Sub

    Private Sub txtGOUKEI1_LostFocus(sender As Object, e As EventArgs) Handles txtGOUKEI1.LostFocus
        txtGOUKEI1.Text = Format(KINGAKU(txtGOUKEI1.Text), "#,##0")
    End Sub

    Private Sub txtGOUKEI1_TextChanged(sender As Object, e As EventArgs) Handles txtGOUKEI1.TextChanged
        Call GOUKEI_KEISAN(False)
    End Sub

    Private Sub picGOUKEI_ON_Click(sender As Object, e As EventArgs) Handles picGOUKEI_ON.Click
        picGOUKEI_ON.Visible = False
        For I As Integer = 0 To 9
            txtMAI3(I).Enabled = True
        Next
        Call GOUKEI_KEISAN()
    End Sub

    Private Sub picKIJYUN_ON_Click(sender As Object, e As EventArgs) Handles picKIJYUN_ON.Click
        picKIJYUN_ON.Visible = False
    End Sub

    '基準枚数以外を銀行へ入金
    Private Sub btnGINKOU_Click(sender As Object, e As EventArgs) Handles btnGINKOU.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        For I As Integer = 0 To 9
            Dim intOVER As Integer = CInt(Val(txtMAI2(I).Text)) - KINGAKU(lblKIJUN(I).Text)
            txtMAI3(I).Text = IIf(intOVER > 0, CStr(intOVER), "")
        Next
        Call GOUKEI_KEISAN()
    End Sub

    '基準枚数 設定
    Private Sub btnKIJYUN_Click(sender As Object, e As EventArgs) Handles btnKIJYUN.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        SYS_BLACKBACK_FORM = "frm04釣銭準備金基準登録"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name
        Call KIJYUN_HYOUJI()
        Call GOUKEI_KEISAN()
    End Sub

    '釣銭準備金 訂正
    Private Sub btnTSURISEN_Click(sender As Object, e As EventArgs) Handles btnTSURISEN.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        SYS_BLACKBACK_FORM = "frm04釣銭準備金登録"
        SYS_TSURISEN_KUBUN = "釣銭訂正"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name
        Call RIRON_HYOUJI()
        Call GOUKEI_KEISAN(False)
    End Sub

    'ドロアを開く
    Private Sub btnDRAWER_Click(sender As Object, e As EventArgs) Handles btnDRAWER.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Call CASH_DRAWER_OPEN()
    End Sub

    '自動釣銭機（セルフ入金機）在高取得：在高照会画面
    Private Sub btnSELF_ZAI_Click(sender As Object, e As EventArgs) Handles btnSELF_ZAI.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        SYS_CASH_URIAGE = 0
        If M_SYSF_TB(67).PARA2 = "1" Then
            SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
        Else
            SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
        End If
        SYS_CASH_ENPTY_CHECK = False
        SYS_NYUKIN_KBN = 5
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name
    End Sub

    '入力枚数クリア
    Private Sub btnAllCLEAR_Click(sender As Object, e As EventArgs) Handles btnAllCLEAR.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Call KOMOKU_ALL_CLEAR()
        Call GOUKEI_KEISAN()
        txtMAI2(0).Focus()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        SYS_BLACKBACK_RET = "CANCEL"
        Me.Close()
    End Sub

    '確定：現金在高・銀行口座入金・翌日繰越・過不足を売上レジ(D_UREG)へ登録
    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Dim intGOUKEI1 As Integer = KINGAKU(txtGOUKEI1.Text)
        Dim intGINKOU As Integer = KINGAKU(lblGINKOU.Text)
        If intGINKOU > intGOUKEI1 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "銀行口座入金額が現金在高を超えています。", True)
            Exit Sub
        End If
        If D_UREG_KINSYU_UPD("D0100", intGOUKEI1, "D0105", MAISU_LIST(txtMAI2)) = False _
            OrElse D_UREG_KINSYU_UPD("D0110", intGINKOU, "D0115", MAISU_LIST(txtMAI3)) = False Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "現金在高の登録に失敗しました", True)
            Exit Sub
        End If
        '翌日繰越額・現金過不足
        PARAM_EXECUTE("UPDATE D_UREG SET D0120 = ?, D0130 = ? WHERE D0010 = ? AND D0020 = ? AND D0025 = ?", intGOUKEI1 - intGINKOU, KINGAKU(lblKABUSOKU.Text), SYS_EDATE, CInt(SYS_POS_NO), SYS_KAISETSU)
        Call D_UREG_GET(SYS_EDATE, SYS_POS_NO, CStr(SYS_KAISETSU))
        Call TraceOut("■■現金在高登録処理<終了>■■", 0)
        SYS_BLACKBACK_RET = "OK"
        Me.Close()
    End Sub

    'テンキー（①現金在高合計・④銀行口座入金・枚数）
    Private Sub picTENKEY_Click(sender As Object, e As EventArgs) Handles picTENKEY1.Click, picTENKEY2.Click, picTENKEY3.Click
        SYS_TENKEY_KBN = ""
        SYS_TENKEY_VAL = ""
        If sender Is picTENKEY1 Then
            SYS_TENKEY_MSG = "現金在高合計を入力してください。"
        ElseIf sender Is picTENKEY2 Then
            SYS_TENKEY_MSG = "銀行口座入金額を入力してください。"
        Else
            SYS_TENKEY_MSG = "枚数を入力してください。"
        End If
        Dim txtTARGET As TextBox = mtxtLAST
        SYS_BLACKBACK_FORM = "frm96テンキーボード"
        Dim frm As New frm01BACKFORM
        frm.ShowDialog()
        SYS_FORM_NAME = Me.Name
        If SYS_TENKEY_RET = "Enter" Then
            If sender Is picTENKEY1 Then
                txtGOUKEI1.Text = SYS_TENKEY_VAL
            ElseIf sender Is picTENKEY2 Then
                txtGINKOU.Text = SYS_TENKEY_VAL
                Call GOUKEI_KEISAN(False)
            ElseIf txtTARGET IsNot Nothing Then
                txtTARGET.Text = SYS_TENKEY_VAL
            End If
        End If
    End Sub

    Private mtxtLAST As TextBox

    Private Sub txtMAI_Enter(sender As Object, e As EventArgs) Handles txtMAI201.Enter, txtMAI202.Enter, txtMAI203.Enter, txtMAI204.Enter, txtMAI205.Enter, txtMAI206.Enter, txtMAI207.Enter, txtMAI208.Enter, txtMAI209.Enter, txtMAI210.Enter, txtMAI301.Enter, txtMAI302.Enter, txtMAI303.Enter, txtMAI304.Enter, txtMAI305.Enter, txtMAI306.Enter, txtMAI307.Enter, txtMAI308.Enter, txtMAI309.Enter, txtMAI310.Enter
        mtxtLAST = sender
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H02_03.pdf")
    End Sub

End Class
