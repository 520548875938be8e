Partial Public Class frm44点検精算_未収理由

    '-------------------------------------------------------------
    'レジ未収理由設定：未収金（D_KAIM.D0110）の処方せんに未収理由（DM_RZPT.D1120）と
    '入金予定日（D1130）を設定する。一覧は D_MISYU_TB（10行／頁、行クリックで選択）
    '-------------------------------------------------------------
    Private Sub frm44点検精算_未収理由_Load(sender As Object, e As EventArgs) Handles Me.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        lblCHOZAI = {lblCHOZAI01, lblCHOZAI02, lblCHOZAI03, lblCHOZAI04, lblCHOZAI05, lblCHOZAI06, lblCHOZAI07, lblCHOZAI08, lblCHOZAI09, lblCHOZAI10}
        lblUKEBAN = {lblUKEBAN01, lblUKEBAN02, lblUKEBAN03, lblUKEBAN04, lblUKEBAN05, lblUKEBAN06, lblUKEBAN07, lblUKEBAN08, lblUKEBAN09, lblUKEBAN10}
        lblKANBAN = {lblKANBAN01, lblKANBAN02, lblKANBAN03, lblKANBAN04, lblKANBAN05, lblKANBAN06, lblKANBAN07, lblKANBAN08, lblKANBAN09, lblKANBAN10}
        lblKANJYA = {lblKANJYA01, lblKANJYA02, lblKANJYA03, lblKANJYA04, lblKANJYA05, lblKANJYA06, lblKANJYA07, lblKANJYA08, lblKANJYA09, lblKANJYA10}
        lblMISKIN = {lblMISKIN01, lblMISKIN02, lblMISKIN03, lblMISKIN04, lblMISKIN05, lblMISKIN06, lblMISKIN07, lblMISKIN08, lblMISKIN09, lblMISKIN10}
        lblMIRIYU = {lblMIRIYU01, lblMIRIYU02, lblMIRIYU03, lblMIRIYU04, lblMIRIYU05, lblMIRIYU06, lblMIRIYU07, lblMIRIYU08, lblMIRIYU09, lblMIRIYU10}
        lblYOTEBI = {lblYOTEBI01, lblYOTEBI02, lblYOTEBI03, lblYOTEBI04, lblYOTEBI05, lblYOTEBI06, lblYOTEBI07, lblYOTEBI08, lblYOTEBI09, lblYOTEBI10}
        For i As Integer = 0 To 9
            For Each L As Label In {lblCHOZAI(i), lblUKEBAN(i), lblKANBAN(i), lblKANJYA(i), lblMISKIN(i), lblMIRIYU(i), lblYOTEBI(i)}
                L.Tag = i
                AddHandler L.Click, AddressOf GYO_Click
            Next
        Next
        lblEIGYOU.Text = HIDUKE_HENSYU(SYS_EDATE)
        'これまでに使った理由を選択肢にする
        MISYU_RIYU_LIST(cmbUPD_MIRIYU)
        intSTART = -1
        cmbTODAY.Items.Clear()
        cmbTODAY.Items.AddRange({"当日", "全日"})
        cmbSETTEI.Items.Clear()
        cmbSETTEI.Items.AddRange({"未設定", "全て"})
        cmbSETTEI.SelectedIndex = 0
        intSTART = 0
        cmbTODAY.SelectedIndex = 0
    End Sub

    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub cmbTODAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTODAY.SelectedIndexChanged
        If intSTART < 0 Then Exit Sub
        Call MISYU_ICHIRAN()
    End Sub

    Private Sub cmbSETTEI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSETTEI.SelectedIndexChanged
        If intSTART < 0 Then Exit Sub
        Call MISYU_ICHIRAN()
    End Sub

    '未収一覧の読込み（当日／全日、未設定／全て）と1頁目の表示
    Private Sub MISYU_ICHIRAN()
        D_MISYU_CNT = 0
        Try
            Dim SQL As String = "SELECT D_KAIM.D0030 AS K0030, D_KAIM.D0050 AS K0050, D_KAIM.D0110 AS K0110, DM_KNJA.D0030 AS S0030" &
                ", DM_RZPT.D0060 AS R0060, DM_RZPT.D0065 AS R0065, DM_RZPT.D1120 AS R1120, DM_RZPT.D1130 AS R1130" &
                "  FROM (D_KAIM INNER JOIN DM_RZPT ON (D_KAIM.D0050 = DM_RZPT.D0020) AND (DM_RZPT.D0010 = D_KAIM.D0030)) LEFT JOIN DM_KNJA ON D_KAIM.D0030 = DM_KNJA.D0010" &
                " WHERE D_KAIM.D0110 <> 0"
            If cmbTODAY.SelectedIndex = 0 Then SQL &= " AND D_KAIM.D0010 = ?"
            If cmbSETTEI.SelectedIndex = 0 Then SQL &= " AND (DM_RZPT.D1120 IS NULL OR DM_RZPT.D1120 = '')"
            SQL &= " ORDER BY D_KAIM.D0010, DM_RZPT.D0060, DM_RZPT.D0065"
            Dim RS As ADODB.Recordset = If(cmbTODAY.SelectedIndex = 0, PARAM_EXECUTE(SQL, SYS_EDATE), PARAM_EXECUTE(SQL))
            Do While RS.EOF = False
                ReDim Preserve D_MISYU_TB(D_MISYU_CNT)
                D_MISYU_TB(D_MISYU_CNT) = New D_MISYU_REC
                With D_MISYU_TB(D_MISYU_CNT)
                    .KANJA = CStr(RS.Fields("K0030").Value)
                    .SYNUM = CStr(RS.Fields("K0050").Value)
                    .MISYU = RS.Fields("K0110").Value
                    .KANNA = If(IsDBNull(RS.Fields("S0030").Value), "", RS.Fields("S0030").Value)
                    .MDATE = If(IsDBNull(RS.Fields("R0060").Value), "", RS.Fields("R0060").Value)
                    .UKBAN = If(IsDBNull(RS.Fields("R0065").Value), 0, RS.Fields("R0065").Value)
                    .RIYU = If(IsDBNull(RS.Fields("R1120").Value), "", RS.Fields("R1120").Value)
                    .YOTEI = If(IsDBNull(RS.Fields("R1130").Value), "", RS.Fields("R1130").Value)
                End With
                D_MISYU_CNT += 1
                RS.MoveNext()
            Loop
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "MISYU_ICHIRAN", ex.Message)
        End Try
        intSTART = 0
        intSELIDX = 0
        Call MISYU_HYOUJI()
    End Sub

    Private Sub MISYU_HYOUJI()
        For i As Integer = 0 To 9
            Dim idx As Integer = intSTART + i
            If idx < D_MISYU_CNT Then
                With D_MISYU_TB(idx)
                    lblCHOZAI(i).Text = If(.MDATE.Length = 8, HIDUKE_HENSYU(.MDATE), .MDATE)
                    lblUKEBAN(i).Text = .UKBAN.ToString
                    lblKANBAN(i).Text = .KANJA
                    lblKANJYA(i).Text = .KANNA
                    lblMISKIN(i).Text = .MISYU.ToString("#,0")
                    lblMIRIYU(i).Text = .RIYU
                    lblYOTEBI(i).Text = .YOTEI
                End With
            Else
                For Each L As Label In {lblCHOZAI(i), lblUKEBAN(i), lblKANBAN(i), lblKANJYA(i), lblMISKIN(i), lblMIRIYU(i), lblYOTEBI(i)}
                    L.Text = ""
                Next
            End If
            For Each L As Label In {lblCHOZAI(i), lblUKEBAN(i), lblKANBAN(i), lblKANJYA(i), lblMISKIN(i), lblMIRIYU(i), lblYOTEBI(i)}
                L.BackColor = If(idx = intSELIDX And idx < D_MISYU_CNT, Color.LightPink, Color.White)
            Next
        Next
        lblPAGE.Text = (intSTART \ 10 + 1) & "/" & Math.Max(1, (D_MISYU_CNT + 9) \ 10)
        pnlUPDATE.Visible = D_MISYU_CNT > 0
        btnKAKUTEI.Enabled = D_MISYU_CNT > 0
        If D_MISYU_CNT = 0 Then Exit Sub
        With D_MISYU_TB(intSELIDX)
            lblUPD_CHOZAI.Text = lblCHOZAI(intSELIDX - intSTART).Text
            lblUPD_UKEBAN.Text = .UKBAN.ToString
            lblUPD_KANBAN.Text = .KANJA
            lblUPD_KANJYA.Text = .KANNA
            lblUPD_MISKIN.Text = .MISYU.ToString("#,0")
            cmbUPD_MIRIYU.Text = .RIYU
            txtUPD_YOTEBI.Text = .YOTEI
        End With
    End Sub

    '一覧の行を選ぶ（各列のラベルに Load でつなぐ）
    Private Sub GYO_Click(sender As Object, e As EventArgs)
        Dim idx As Integer = intSTART + CInt(CType(sender, Label).Tag)
        If idx >= D_MISYU_CNT Then Exit Sub
        intSELIDX = idx
        Call MISYU_HYOUJI()
    End Sub

    '選択中の処方せんへ未収理由と入金予定日を保存する
    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        btnFOCUS.Focus()
        If D_MISYU_CNT = 0 Then Exit Sub
        Try
            Dim strYOTEI As String = MISYU_YOTEI_HENSYU(txtUPD_YOTEBI.Text)
            If strYOTEI Is Nothing Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入金予定日が正しくありません。", True)
                txtUPD_YOTEBI.Focus()
                Exit Sub
            End If
            With D_MISYU_TB(intSELIDX)
                PARAM_EXECUTE("UPDATE DM_RZPT SET D1120 = ?, D1130 = ? WHERE D0010 = ? AND D0020 = ?", cmbUPD_MIRIYU.Text, strYOTEI, CInt(Val(.KANJA)), .SYNUM)
            End With
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
            Call MISYU_ICHIRAN()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnKAKUTEI_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    ''' <summary>次頁 / 前頁: ten rows a page; the first row of the page shown is selected.</summary>
    Private Sub btnDOWN_Click(sender As Object, e As EventArgs) Handles btnDOWN.Click
        If intSTART + 10 < D_MISYU_CNT Then
            intSTART += 10 : intSELIDX = intSTART
            Call MISYU_HYOUJI()
        End If
    End Sub

    Private Sub btnUP_Click(sender As Object, e As EventArgs) Handles btnUP.Click
        If intSTART > 0 Then
            intSTART -= 10 : intSELIDX = intSTART
            Call MISYU_HYOUJI()
        End If
    End Sub

End Class
