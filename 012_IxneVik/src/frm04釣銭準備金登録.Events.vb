Partial Public Class frm04釣銭準備金登録

    Private Sub frm04釣銭準備金登録_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            If SYS_BAI_RITSU <> 1.0# Then
                Me.btnCANCEL.Image = Magnify(Me.btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKAKUTEI.Image = Magnify(Me.btnKAKUTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            Call HAIRETSU_SETTEI()

            '登録済の釣銭準備金（当日・当レジ・当開設）、無ければ基準枚数を初期表示
            START_KUBUN = 1
            Dim strMAISU() As String = Nothing
            If D_UREG_GET(SYS_EDATE, SYS_POS_NO, CStr(SYS_KAISETSU)) = True AndAlso D_UREG.D0065 <> "" Then
                strMAISU = Split(D_UREG.D0065, ",")
            End If
            Call D_TURI_GET()
            For INT_COUNTER As Integer = 0 To 9
                If strMAISU Is Nothing Then
                    Me.txtMAISU2(INT_COUNTER).Text = D_TURI_TB(INT_COUNTER).D0020.ToString("#")
                Else
                    Me.txtMAISU2(INT_COUNTER).Text = CInt(strMAISU(INT_COUNTER)).ToString("#")
                End If
            Next
            START_KUBUN = 0
            Call GOUKEI_KEISAN()
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            intNYUKIN_SUMI = 0
            TOTAL_KUBUN = 0
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm04釣銭準備金登録_Load", ex.Message)
        End Try
    End Sub

    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub HAIRETSU_SETTEI()
        lblKINSYU = {lblKINSYU_0, lblKINSYU_1, lblKINSYU_2, lblKINSYU_3, lblKINSYU_4, lblKINSYU_5, lblKINSYU_6, lblKINSYU_7, lblKINSYU_8, lblKINSYU_9}
        txtMAISU2 = {txtMAISU_0, txtMAISU_1, txtMAISU_2, txtMAISU_3, txtMAISU_4, txtMAISU_5, txtMAISU_6, txtMAISU_7, txtMAISU_8, txtMAISU_9}
        lblMAISU2 = {lblMAISU_0, lblMAISU_1, lblMAISU_2, lblMAISU_3, lblMAISU_4, lblMAISU_5, lblMAISU_6, lblMAISU_7, lblMAISU_8, lblMAISU_9}
        lblKINGAKU2 = {lblKINGAKU2_0, lblKINGAKU2_1, lblKINGAKU2_2, lblKINGAKU2_3, lblKINGAKU2_4, lblKINGAKU2_5, lblKINGAKU2_6, lblKINGAKU2_7, lblKINGAKU2_8, lblKINGAKU2_9}
        lblCASH = {lblCash0, lblCash1, lblCash2, lblCash3, lblCash4, lblCash5, lblCash6, lblCash7, lblCash8, lblCash9}
        For INT_COUNTER As Integer = 0 To 9
            txtMAISU2(INT_COUNTER).ContextMenu = New ContextMenu
            AddHandler txtMAISU2(INT_COUNTER).KeyPress, AddressOf txtMAISU_KeyPress
            AddHandler txtMAISU2(INT_COUNTER).TextChanged, AddressOf txtMAISU_TextChanged
        Next
    End Sub

    Private Sub frm04釣銭準備金登録_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.Add, Keys.F12
                Call btnKAKUTEI_Click(sender, e)
        End Select
    End Sub

    Private Sub GOUKEI_KEISAN()
        Dim SUM_DBL As Integer = 0
        For INT_COUNTER As Integer = 0 To 9
            Dim KIN1_INT As Integer = 0
            If txtMAISU2(INT_COUNTER).Text <> "" Then
                KIN1_INT = CInt(lblKINSYU(INT_COUNTER).Text) * CInt(txtMAISU2(INT_COUNTER).Text)
            End If
            lblKINGAKU2(INT_COUNTER).Text = Format(KIN1_INT, "###,###,###")
            SUM_DBL = SUM_DBL + KIN1_INT
        Next INT_COUNTER
        lblKINSYUKEI.Text = ""
        txtKINSYUKEI.Text = Format(SUM_DBL, "###,###,##0")
    End Sub

    Private Sub txtMAISU_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        MAISU_KEYPRESS(txtMAISU2, sender, e, Me.btnKAKUTEI)
    End Sub

    Private Sub txtMAISU_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If START_KUBUN = 0 Then
            Call GOUKEI_KEISAN()
        End If
    End Sub

    Private Sub txtMAISU_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMAISU_0.LostFocus, txtMAISU_1.LostFocus, txtMAISU_2.LostFocus, txtMAISU_3.LostFocus, txtMAISU_4.LostFocus, txtMAISU_5.LostFocus, txtMAISU_6.LostFocus, txtMAISU_7.LostFocus, txtMAISU_8.LostFocus, txtMAISU_9.LostFocus
        Call GOUKEI_KEISAN()
    End Sub

    '合計金額で入力
    Private Sub txtKINSYUKEI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtKINSYUKEI.Click
        txtKINSYUKEI.SelectAll()
    End Sub

    Private Sub txtKINSYUKEI_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtKINSYUKEI.KeyPress
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Select Case e.KeyChar
            Case ChrW(Keys.D0) To ChrW(Keys.D9), Chr(8)
            Case Chr(Keys.Enter)
                e.Handled = True
                Me.btnKAKUTEI.Focus()
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub txtKINSYUKEI_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtKINSYUKEI.LostFocus
        txtKINSYUKEI.Text = Format(Val(Replace(txtKINSYUKEI.Text, ",", "")), "###,###,##0")
    End Sub

    Private Sub btnAllCLEAR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllCLEAR.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        START_KUBUN = 1
        For INT_COUNTER As Integer = 0 To 9
            txtMAISU2(INT_COUNTER).Text = ""
        Next
        START_KUBUN = 0
        Call GOUKEI_KEISAN()
        txtMAISU2(0).Focus()
    End Sub

    Private Sub btnKAKUTEI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKAKUTEI.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Dim strLIST As String = ""
        For INT_COUNTER As Integer = 0 To 9
            If INT_COUNTER > 0 Then strLIST &= ","
            strLIST &= CInt(Val(txtMAISU2(INT_COUNTER).Text))
        Next INT_COUNTER

        ' After a closing the register opens on the next business day (EIGYOU_DATE_SYUTOKU: 991); with
        ' several register checks a day (slot 3 PARA2 "1") after a check, the day's next opening.
        If D_UREG_GET(SYS_EDATE, SYS_POS_NO, CStr(SYS_KAISETSU)) AndAlso D_UREG.D0070 <> "" Then
            If M_SYSF_TB(3).PARA2 = "1" Then
                SYS_KAISETSU += 1
            Else
                SYS_EDATE = SYS_TDATE
                SYS_KAISETSU = 0
            End If
        End If

        '釣銭準備金（金額と金種枚数）を売上レジへ登録
        If D_UREG_KINSYU_UPD("D0060", CInt(Val(Replace(txtKINSYUKEI.Text, ",", ""))), "D0065", strLIST) = False Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "釣銭準備金の登録に失敗しました", True)
            Exit Sub
        End If
        ' The opening date, which the closing (frm43) reads as the register's opening.
        PARAM_EXECUTE("UPDATE D_UREG SET D0030 = ? WHERE D0010 = ? AND D0020 = ? AND D0025 = ?", Format(Now, "yyyyMMdd"), SYS_EDATE, CInt(SYS_POS_NO), SYS_KAISETSU)

        SYS_TSURISEN = "1"
        SYS_BLACKBACK_RET = "OK"
        Me.Close()
    End Sub

    'ドロアを開く
    Private Sub btnDRAWER_Click(sender As Object, e As EventArgs) Handles btnDRAWER.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Call CASH_DRAWER_OPEN()
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCANCEL.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        SYS_BLACKBACK_RET = "CANCEL"
        Me.Close()
    End Sub

End Class
