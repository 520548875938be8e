Partial Public Class frm60売掛_施設

    '過去売掛残高 再計算（選択中の施設、選択中の締日）
    Private Sub btnSAIKEISAN_Click(sender As Object, e As EventArgs) Handles btnSAIKEISAN.Click
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        Call SAIKEISAN_SYORI(SYS_KAKE_SIMEBI, KAKE_SSET.D0010)
    End Sub

    '施設一覧：締日区分（M_SSET.D0090）→ 締日（D_UMEI_KAKE_SIME）→ 施設ごとの売掛（M_SSET_GETALL_URIKAKE）
    Private Sub frm60売掛_施設_Load(sender As Object, e As EventArgs) Handles Me.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        START_KUBUN = 1
        '前回の表示区分（btnCLOSE が M_SYSF_TB(293).PARA1 に保存）
        If M_SYSF_TB(293).PARA1 = "調剤日" Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
            RadioButton1_CheckedChanged(RadioButton1, EventArgs.Empty)     'already checked: no event, the buttons as the handler sets them
        End If
        cmbSIMEBI.Items.Clear()
        Try
            Dim RS As ADODB.Recordset = MSTDB.Execute("SELECT DISTINCT D0090 FROM M_SSET WHERE D0090 <> '' ORDER BY D0090")
            Do Until RS.EOF
                cmbSIMEBI.Items.Add(CStr(RS.Fields("D0090").Value))
                RS.MoveNext()
            Loop
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm60売掛_施設_Load", ex.Message)
        End Try
        KAKE_SSET = New M_SSET_REC
        KAKE_KNJA.D0010 = 0
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
        START_KUBUN = 0
        If cmbSIMEBI.Items.Count > 0 Then cmbSIMEBI.SelectedIndex = 0
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm60売掛_施設_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCLOSE_Click(sender, e)
            Case Keys.F4
                btnPRINT_Click(sender, e)
        End Select
    End Sub

    '締日区分を選ぶと、その区分の締日を一覧にする
    Private Sub cmbSIMEBI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSIMEBI.SelectedIndexChanged
        If START_KUBUN = 1 Then Exit Sub
        cmbSIMEYM.Items.Clear()
        lvwICHIRAN.Items.Clear()
        M_SSET_CNT = 0
        If cmbSIMEBI.SelectedIndex < 0 Then Exit Sub
        If D_UMEI_KAKE_SIME(cmbSIMEBI.Text) = False Then Exit Sub
        For I As Integer = 0 To SYS_KAKE_SIME_CNT - 1
            cmbSIMEYM.Items.Add(SYS_KAKE_SIME(I))
        Next I
        If cmbSIMEYM.Items.Count > 0 Then cmbSIMEYM.SelectedIndex = 0
    End Sub

    '締日を選ぶと、施設ごとの売掛・入金・残高・過去残高を一覧にして先頭の施設を選ぶ
    Private Sub cmbSIMEYM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSIMEYM.SelectedIndexChanged
        If cmbSIMEYM.SelectedIndex < 0 Then Exit Sub
        SYS_KAKE_SIMEBI = Replace(cmbSIMEYM.Text, "/", "")
        SYS_KAKE_SIME_SELECT = cmbSIMEYM.Text
        If M_SSET_GETALL_URIKAKE(cmbSIMEBI.Text, SYS_KAKE_SIMEBI) = False Then Exit Sub
        SSTIDX = 0
        Call ICHIRAN_HYOUJI2()
        If M_SSET_CNT > 0 Then
            lvwICHIRAN.Items(0).Selected = True
            lvwICHIRAN_Click(lvwICHIRAN, EventArgs.Empty)
        End If
    End Sub

    '請求／入金チェックリスト
    Private Sub btnCHECK_Click(sender As Object, e As EventArgs) Handles btnCHECK.Click
        Call CHECK_LIST("請求入金チェック", "")
    End Sub

    '売掛残高チェックリスト
    Private Sub btnKAKEZAN_Click(sender As Object, e As EventArgs) Handles btnKAKEZAN.Click
        Call CHECK_LIST("売掛残高チェック", "1")
    End Sub

    'チェックリスト：施設の全患者を frm66売掛_請求書 へ渡す
    Private Sub CHECK_LIST(ByVal strKBN As String, ByVal strKAKEZAN As String)
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        SYS_SEIKYU_KBN = strKBN
        KAKE_KNJA.D0010 = 0
        If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, False, SYS_KAKE_SIME_SELECT, strKAKEZAN) = False Then Exit Sub
        SEIKYU_KNJA_CNT = 0
        For I As Integer = 0 To DM_KNJA_CNT - 1
            ReDim Preserve SEIKYU_KNJA_TB(SEIKYU_KNJA_CNT)
            SEIKYU_KNJA_TB(SEIKYU_KNJA_CNT) = DM_KNJA_TB(I)
            SEIKYU_KNJA_CNT += 1
        Next I
        If SEIKYU_KNJA_CNT = 0 Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "対象の患者がありません。", True)
            Exit Sub
        End If
        SYS_BLACK1100_FORM = "frm66KAK_SEIKYU"
        Dim FRM0 As New frm03BACKFRM2
        FRM0.ShowDialog()
        btnFOCUS.Focus()
    End Sub

    '口座振替データ作成：口座振替する患者（DM_KNJA.D0290 = "1"）の売掛残高を frm59帳票印刷 へ渡す
    Private Sub btnKOUFURI_Click(sender As Object, e As EventArgs) Handles btnKOUFURI.Click
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        Try
            If DM_KNJA_GETALL_URIKAKE(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, False, SYS_KAKE_SIME_SELECT, "") = False Then Exit Sub
            Dim W() As KANJA_TBL_REC = DM_KNJA_TB
            Dim intCNT As Integer = DM_KNJA_CNT
            SYS_PRINT_TITLE = "口座振替データ作成"
            SYS_PRINT_KOUSU = 10
            ' Heading and columns of this list (not those of the list printed before)
            SYS_PRINT_HEADER = 1 : SYS_PRINT_GYOHABA = 5 : SYS_PRINT_GYOMAX = 40 : SYS_PRINT_TITLE_ICHI = 0
            SYS_PRINT_JOKEN = Space(5) & "締日区分：" & cmbSIMEBI.Text & Space(5) & "請求日：" & Mid(SYS_KAKE_SIMEBI, 1, 4) & "年" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "月" & Mid(SYS_KAKE_SIMEBI, 7, 2) & "日"
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            Dim KOUMOKU() As String = {"ｺｰﾄﾞ", "患者名", "振替金額", "銀行", "銀行名", "支店", "支店名", "預金種目", "口座番号", "口座名義"}
            Dim HABA() As Integer = {40, 90, 55, 25, 70, 25, 70, 45, 45, 90}
            For K As Integer = 0 To SYS_PRINT_KOUSU - 1
                SYS_PRINT_KOUTB(K).KNAME = KOUMOKU(K) : SYS_PRINT_KOUTB(K).KSIZE = HABA(K) : SYS_PRINT_KOUTB(K).KTYPE = If(K = 0 Or K = 2, 1, 0)
            Next
            ReDim SYS_PRINT_SEIGYO(1000)
            ReDim SYS_PRINT_GYOTB(1000, SYS_PRINT_KOUSU)
            Dim WIDX As Integer = 0
            For I As Integer = 0 To intCNT - 1
                If W(I).D0290 <> "1" Or W(I).売掛残高 <= 0 Then Continue For
                If DM_KNJA_GET(W(I).D0010.ToString) = False Then Continue For
                M_BANK.D0010 = Val(DM_KNJA.D0300)
                If M_BANK_GET() = False Then M_BANK.D0020 = ""
                M_BSTN.D0010 = Val(DM_KNJA.D0300)
                M_BSTN.D0020 = Val(DM_KNJA.D0310)
                If M_BSTN_GET() = False Then M_BSTN.D0030 = ""
                SYS_PRINT_SEIGYO(WIDX) = "H"
                SYS_PRINT_GYOTB(WIDX, 0) = W(I).D0010.ToString
                SYS_PRINT_GYOTB(WIDX, 1) = W(I).D0030
                SYS_PRINT_GYOTB(WIDX, 2) = W(I).売掛残高.ToString
                SYS_PRINT_GYOTB(WIDX, 3) = Strings.Right("0000" & DM_KNJA.D0300, 4)
                SYS_PRINT_GYOTB(WIDX, 4) = M_BANK.D0020
                SYS_PRINT_GYOTB(WIDX, 5) = Strings.Right("000" & DM_KNJA.D0310, 3)
                SYS_PRINT_GYOTB(WIDX, 6) = M_BSTN.D0030
                SYS_PRINT_GYOTB(WIDX, 7) = If(DM_KNJA.D0320 = "2", "当座預金", "普通預金")
                SYS_PRINT_GYOTB(WIDX, 8) = Strings.Right("0000000" & DM_KNJA.D0330, 7)
                SYS_PRINT_GYOTB(WIDX, 9) = DM_KNJA.D0340
                WIDX += 1
            Next I
            SYS_PRINT_GYOSU = WIDX
            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            Dim FRM0 As New frm01BACKFORM
            FRM0.ShowDialog()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnKOUFURI_Click", ex.Message)
        End Try
    End Sub

    '口座振替の入金（frm68売掛_口座振替入金）のあと一覧を読み直す
    Private Sub btnKOUFURI_NYUKIN_Click(sender As Object, e As EventArgs) Handles btnKOUFURI_NYUKIN.Click
        btnFOCUS.Focus()
        SYS_BLACKBACK_FORM = "frm68売掛_口座振替入金"
        Dim FRM0 As New frm01BACKFORM
        FRM0.ShowDialog()
        cmbSIMEYM_SelectedIndexChanged(cmbSIMEYM, EventArgs.Empty)
    End Sub

    '施設の締日（frm65売掛_締日）のあと締日を読み直す
    Private Sub btnSIMEBI_Click(sender As Object, e As EventArgs) Handles btnSIMEBI.Click
        btnFOCUS.Focus()
        Dim FRM65 As New frm65売掛_締日
        FRM65.ShowDialog()
        cmbSIMEBI_SelectedIndexChanged(cmbSIMEBI, EventArgs.Empty)
    End Sub

    'タイトルのダブルクリックで保守用ボタン（再計算ほか）を出し入れする
    Private Sub lblTITLE_DoubleClick(sender As Object, e As EventArgs) Handles lblTITLE.DoubleClick
        pnlRECOVER.Visible = Not pnlRECOVER.Visible
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        HELP_GAMEN(lblTITLE.Text, "H05_01")
    End Sub

End Class
