' 自賠責管理: the motor-insurance prescriptions (DM_RZPT, insurance kind "4") of a month, one row per
' patient and claim group (D1290) with their count and points; each row's claim (D_JBAI: month
' "yyyy/MM", patient, group) is set in frm69自賠責請求先設定, and the ticked claims are printed by
' frm69自賠責請求書印刷 from D_JBAI_PRINT_TB, which stamps the issue date on D_JBAI_TB's claims.
Public Class frm69自賠責管理

    Private Sub frm69自賠責管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
            Me.cmbSIMEBI.Items.Clear()
            Dim RS As ADODB.Recordset = MSTDB.Execute("SELECT DISTINCT MID(D0060,1,6) AS YM FROM DM_RZPT WHERE D0030 = '4' AND D0060 <> '' ORDER BY 1 DESC")
            Do Until RS.EOF
                Dim YM As String = CStr(RS.Fields("YM").Value)
                Me.cmbSIMEBI.Items.Add(Mid(YM, 1, 4) & "/" & Mid(YM, 5, 2))
                RS.MoveNext()
            Loop
            RS.Close()
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
            If Me.cmbSIMEBI.Items.Count > 0 Then Me.cmbSIMEBI.SelectedIndex = 0
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm69自賠責管理_Load", ex.Message)
        End Try
    End Sub

    Private Sub ME_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then Call btnCLOSE_Click(sender, e)
    End Sub

    Private Sub cmbSIMEBI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSIMEBI.SelectedIndexChanged
        If Me.cmbSIMEBI.SelectedIndex < 0 Then Exit Sub
        SYS_JBAI_SIMEBI = Me.cmbSIMEBI.Text
        Call ICHIRAN_HYOUJI()
    End Sub

    '月の自賠責処方を患者・グループごとに集め、請求（D_JBAI）と請求先を添えて一覧にする
    Private Sub ICHIRAN_HYOUJI()
        Try
            Me.lvwICHIRAN.Items.Clear()
            D_JBAI_CNT = 0
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT D0010, D1290, COUNT(*) AS KENSU, SUM(D0130) AS TENSU FROM DM_RZPT" &
                " WHERE D0030 = '4' AND MID(D0060,1,6) = ? GROUP BY D0010, D1290 ORDER BY D0010, D1290", Replace(SYS_JBAI_SIMEBI, "/", ""))
            Do Until RS.EOF
                ReDim Preserve D_JBAI_TB(D_JBAI_CNT)
                Dim W As New D_JBAI_REC
                W.D0010 = SYS_JBAI_SIMEBI
                W.D0020 = RS.Fields("D0010").Value
                W.D0025 = If(IsDBNull(RS.Fields("D1290").Value), 0, RS.Fields("D1290").Value)
                W.KENSU = RS.Fields("KENSU").Value
                W.D0040 = If(IsDBNull(RS.Fields("TENSU").Value), 0, RS.Fields("TENSU").Value)
                W.D0060 = ""
                W.KNAME = ""
                If DM_KNJA_GET(W.D0020, "") Then W.KNAME = DM_KNJA.D0030
                W.SEIKY = "" : W.TANTO = "" : W.YUBIN = "" : W.ADDRS = ""
                ' A claim already set keeps its amounts, company and person.
                If D_JBAI_GET(W.D0010, W.D0020, W.D0025) Then
                    W.D0030 = D_JBAI.D0030
                    W.D0040 = D_JBAI.D0040
                    W.D0050 = D_JBAI.D0050
                    W.D0060 = D_JBAI.D0060
                    If D_JBST_GET(W.D0030) Then
                        W.TANTO = D_JBST.D0030
                        If D_JBSK_GET(D_JBST.D0020) Then
                            W.SEIKY = D_JBSK.D0020
                            W.YUBIN = D_JBSK.D0030
                            W.ADDRS = D_JBSK.D0040
                        End If
                    End If
                    W.SELKB = "1"
                Else
                    W.SELKB = "0"
                End If
                D_JBAI_TB(D_JBAI_CNT) = W
                Me.lvwICHIRAN.Items.Add(New ListViewItem(New String() {"", CStr(W.D0020), W.KNAME, CStr(W.D0025), CStr(W.KENSU),
                                        W.D0040.ToString("#,0"), W.D0050.ToString("#,0"), W.SEIKY, W.TANTO, W.D0060}))
                D_JBAI_CNT += 1
                RS.MoveNext()
            Loop
            RS.Close()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "ICHIRAN_HYOUJI", ex.Message)
        End Try
    End Sub

    '請求先設定：選んだ行の請求を frm69自賠責請求先設定 で登録・変更する
    Private Sub btnSETTEI_Click(sender As Object, e As EventArgs) Handles btnSETTEI.Click
        If Me.lvwICHIRAN.SelectedItems.Count = 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "患者を選択してください。", True)
            Exit Sub
        End If
        D_JBAI = D_JBAI_TB(Me.lvwICHIRAN.SelectedItems(0).Index)
        SYS_JBAI_KEKKA = ""
        SYS_BLACKBACK_FORM = "frm69自賠責請求先設定"
        Dim FRM0 As New frm01BACKFORM
        FRM0.ShowDialog()
        If SYS_JBAI_KEKKA = "OK" Then Call ICHIRAN_HYOUJI()
    End Sub

    '請求書印刷：チェックした行のうち請求先が設定済みのものを印刷する
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        D_JBAI_PRINT_CNT = 0
        For I As Integer = 0 To D_JBAI_CNT - 1
            If Me.lvwICHIRAN.Items(I).Checked = False Or D_JBAI_TB(I).SELKB <> "1" Then Continue For
            ReDim Preserve D_JBAI_PRINT_TB(D_JBAI_PRINT_CNT)
            D_JBAI_PRINT_TB(D_JBAI_PRINT_CNT) = D_JBAI_TB(I)
            D_JBAI_TB(I).PRTIX = D_JBAI_PRINT_CNT
            D_JBAI_PRINT_CNT += 1
        Next I
        If D_JBAI_PRINT_CNT = 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "請求先を設定した請求をチェックしてください。", True)
            Exit Sub
        End If
        SYS_BLACKBACK_FORM = "frm69自賠責請求書印刷"
        Dim FRM0 As New frm01BACKFORM
        FRM0.ShowDialog()
        Call ICHIRAN_HYOUJI()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
