Partial Public Class frm55在庫履歴

    '-------------------------------------------------------------
    '在庫履歴：期首日（D_ZMEI.D0010）からの商品ごとの在庫（GENZAI_ZAIKO_GET）と
    '区分ごとの数量、選んだ商品の入出庫明細（D_ZMEI）を表示する
    '今期＝M_SYSF_TB(83).PARA1、前期＝それより前の期首、期首変更＝入力した期首
    '-------------------------------------------------------------
    Private blnSTART As Boolean = False
    Private strKISYU As String = ""
    Private strSYURYO As String = ""

    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        timSTART.Enabled = False
        SYS_FORM_NAME = Me.Name
        If M_SYSF_TB(15).PARA1 = "1" Then Me.TopMost = True
        blnSTART = True
        If radZENKI.Checked Then
            radZENKI_CheckedChanged(radZENKI, EventArgs.Empty)
        Else
            radKONKI.Checked = True
            radKONKI_CheckedChanged(radKONKI, EventArgs.Empty)
        End If
    End Sub

    Private Sub radKONKI_CheckedChanged(sender As Object, e As EventArgs) Handles radKONKI.CheckedChanged
        If blnSTART = False Or radKONKI.Checked = False Then Exit Sub
        strKISYU = M_SYSF_TB(83).PARA1
        strSYURYO = Now.ToString("yyyy/MM/dd")
        Call ZAIKO_ICHIRAN()
    End Sub

    Private Sub radZENKI_CheckedChanged(sender As Object, e As EventArgs) Handles radZENKI.CheckedChanged
        If blnSTART = False Or radZENKI.Checked = False Then Exit Sub
        strKISYU = ""
        Try
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT MAX(D0010) AS KISYU FROM D_ZMEI WHERE D0010 < ?", M_SYSF_TB(83).PARA1)
            If Not RS.EOF AndAlso Not IsDBNull(RS.Fields("KISYU").Value) Then strKISYU = RS.Fields("KISYU").Value
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "radZENKI_CheckedChanged", ex.Message)
        End Try
        If strKISYU = "" Then
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "前期の在庫データがありません。", True)
            lvwZaikoList.Items.Clear()
            lvwNYUSYUKKO.Items.Clear()
            lblKENSU.Text = "0 件"
            Exit Sub
        End If
        strSYURYO = If(IsDate(M_SYSF_TB(83).PARA1), CDate(M_SYSF_TB(83).PARA1).AddDays(-1).ToString("yyyy/MM/dd"), Now.ToString("yyyy/MM/dd"))
        Call ZAIKO_ICHIRAN()
    End Sub

    '期首変更：期首日を入力して一覧を作り直す
    Private Sub btnHENKO_KISYU_Click(sender As Object, e As EventArgs) Handles btnHENKO_KISYU.Click
        txtDATA1.Text = strKISYU
        pnlHENKO_KISYU.Visible = True
        pnlHENKO_KISYU.BringToFront()
        txtDATA1.Focus()
    End Sub

    Private Sub btnHENKO_KISYU_ADD_Click(sender As Object, e As EventArgs) Handles btnHENKO_KISYU_ADD.Click
        Dim strDATE As String = txtDATA1.Text.Trim
        If strDATE.Length = 8 And IsNumeric(strDATE) Then strDATE = HIDUKE_HENSYU(strDATE)
        If Not IsDate(strDATE) Then
            SPKBEEP(4)
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "期首日付が正しくありません。", True)
            txtDATA1.Focus()
            Exit Sub
        End If
        strKISYU = CDate(strDATE).ToString("yyyy/MM/dd")
        strSYURYO = Now.ToString("yyyy/MM/dd")
        pnlHENKO_KISYU.Visible = False
        Call ZAIKO_ICHIRAN()
    End Sub

    Private Sub btnHENKO_KISYU_CAN_Click(sender As Object, e As EventArgs) Handles btnHENKO_KISYU_CAN.Click
        pnlHENKO_KISYU.Visible = False
    End Sub

    '商品ごとの在庫一覧
    Private Sub ZAIKO_ICHIRAN()
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
        lblSYUKEI.Text = strKISYU & " ～ " & strSYURYO
        lvwZaikoList.Items.Clear()
        lvwNYUSYUKKO.Items.Clear()
        lblBIKO.Text = ""
        lblRIYU.Text = ""
        If GENZAI_ZAIKO_GET(Replace(strKISYU, "/", ""), Replace(strSYURYO, "/", "")) = False Then Exit Sub
        '区分ごとの数量（期首／仕入／返品／廃棄／移動入／移動出／入庫／出庫／売上／棚卸）
        Dim SURYO As New Dictionary(Of String, Double)
        Try
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT D0020, D0040, D0050, D0060 AS SURYO FROM D_ZMEI WHERE D0010 = ? AND D0030 <= ?", strKISYU, strSYURYO)
            Do Until RS.EOF
                Dim KEY As String = RS.Fields("D0020").Value & "|" & KUBUN_RETSU(Val(RS.Fields("D0040").Value & ""), Val(RS.Fields("D0050").Value & ""), Val(RS.Fields("SURYO").Value & ""))
                SURYO(KEY) = If(SURYO.ContainsKey(KEY), SURYO(KEY), 0) + Val(RS.Fields("SURYO").Value & "")
                RS.MoveNext()
            Loop
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "ZAIKO_ICHIRAN", ex.Message)
        End Try
        For I As Integer = 0 To D_TZAI_CNT - 1
            With D_TZAI_TB(I)
                Dim COLS As New List(Of String) From {.JANCD, .M0020}
                For K As Integer = 2 To 11
                    Dim KEY As String = .JANCD & "|" & K
                    COLS.Add(If(SURYO.ContainsKey(KEY), Math.Abs(SURYO(KEY)).ToString("#,0"), ""))
                Next
                COLS.Add(.ZAIKO.ToString("#,0"))
                COLS.Add(.M0060.ToString("#,0.##"))
                COLS.Add((.ZAIKO * .M0060).ToString("#,0"))
                lvwZaikoList.Items.Add(New ListViewItem(COLS.ToArray))
            End With
        Next
        lblKENSU.Text = D_TZAI_CNT & " 件"
    End Sub

    '在庫区分（D0040）と伝区（D0050）から在庫一覧の列番号（2～11）を決める
    ' A store transfer (kind 2) goes by the sign of its quantity: out is negative, whatever its D0050
    Private Function KUBUN_RETSU(ByVal intKUBUN As Integer, ByVal intDENKU As Integer, ByVal dblSURYO As Double) As Integer
        Select Case intKUBUN
            Case 0 : Return 2
            Case 1 : Return If(intDENKU = 2, 4, If(intDENKU = 4, 5, 3))
            Case 2 : Return If(dblSURYO < 0, 7, 6)
            Case 3 : Return If(intDENKU = 2, 9, 8)
            Case 4 : Return 10
            Case Else : Return 11
        End Select
    End Function

    Private Function KUBUN_MEI(ByVal intKUBUN As Integer, ByVal intDENKU As Integer, ByVal dblSURYO As Double) As String
        Return New String() {"期首", "仕入", "返品", "廃棄", "移動入", "移動出", "入庫", "出庫", "売上", "棚卸"}(KUBUN_RETSU(intKUBUN, intDENKU, dblSURYO) - 2)
    End Function

    Private Sub lvwZaikoList_Click(sender As Object, e As EventArgs) Handles lvwZaikoList.Click
        If lvwZaikoList.SelectedItems.Count = 0 Then Exit Sub
        timZAIKO.Enabled = True
    End Sub

    '選んだ商品の入出庫明細（日付順、残数つき）
    Private Sub timZAIKO_Tick(sender As Object, e As EventArgs) Handles timZAIKO.Tick
        timZAIKO.Enabled = False
        lvwNYUSYUKKO.Items.Clear()
        lblBIKO.Text = ""
        lblRIYU.Text = ""
        If lvwZaikoList.SelectedItems.Count = 0 Then Exit Sub
        Dim strJANCD As String = lvwZaikoList.SelectedItems(0).Text
        Try
            Dim dblZAN As Double = 0
            Dim RS As ADODB.Recordset = PARAM_EXECUTE("SELECT * FROM D_ZMEI WHERE D0010 = ? AND D0020 = ? AND D0030 <= ? ORDER BY D0030, D0040", strKISYU, strJANCD, strSYURYO)
            Do Until RS.EOF
                Dim dblSURYO As Double = Val(RS.Fields("D0060").Value & "")
                Dim dblTANKA As Double = Val(RS.Fields("D0070").Value & "")
                dblZAN += dblSURYO
                lvwNYUSYUKKO.Items.Add(New ListViewItem(New String() {
                    RS.Fields("D0030").Value & "",
                    KUBUN_MEI(Val(RS.Fields("D0040").Value & ""), Val(RS.Fields("D0050").Value & ""), dblSURYO),
                    If(dblSURYO > 0, dblSURYO.ToString("#,0"), ""),
                    If(dblSURYO < 0, (-dblSURYO).ToString("#,0"), ""),
                    dblZAN.ToString("#,0"),
                    dblTANKA.ToString("#,0.##"),
                    (Math.Abs(dblSURYO) * dblTANKA).ToString("#,0"),
                    RS.Fields("D0100").Value & "",
                    If(Val(RS.Fields("D0090").Value & "") = 0, "", RS.Fields("D0090").Value & ""),
                    RS.Fields("D0080").Value & "",
                    RS.Fields("D0120").Value & ""}))
                RS.MoveNext()
            Loop
            RS.Close()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "timZAIKO_Tick", ex.Message)
        End Try
    End Sub

    '明細を選ぶと伝票番号と区分（移動先）を表示する
    Private Sub lvwNYUSYUKKO_Click(sender As Object, e As EventArgs) Handles lvwNYUSYUKKO.Click
        If lvwNYUSYUKKO.SelectedItems.Count = 0 Then Exit Sub
        With lvwNYUSYUKKO.SelectedItems(0)
            lblBIKO.Text = .SubItems(7).Text
            lblRIYU.Text = .SubItems(1).Text & If(.SubItems(8).Text = "", "", "　移動先：" & .SubItems(8).Text)
        End With
    End Sub

    'タイトルのダブルクリック：表示中の期間の在庫明細を作り直す
    Private Sub lblHENKO_DoubleClick(sender As Object, e As EventArgs) Handles lblHENKO.DoubleClick
        If strKISYU = "" Then Exit Sub
        Call ZAIKO_MEISAI_SAKUSEI3("0", strKISYU, strSYURYO, "", "0")
        Call ZAIKO_ICHIRAN()
    End Sub

    Private Sub picHEMKOU_CLOSE_Click(sender As Object, e As EventArgs) Handles picHEMKOU_CLOSE.Click
        Me.Close()
    End Sub

    '在庫一覧の印刷（frm59帳票印刷）
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        Try
            SYS_PRINT_TITLE = "在庫履歴"
            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "横"
            SYS_PRINT_TITLE_ICHI = 0
            SYS_PRINT_HEADER = 1
            SYS_PRINT_KOUSU = lvwZaikoList.Columns.Count
            SYS_PRINT_GYOHABA = 5
            SYS_PRINT_GYOMAX = 30
            SYS_PRINT_JOKEN = Space(5) & "集計期間：" & lblSYUKEI.Text
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ReDim SYS_PRINT_SEIGYO(lvwZaikoList.Items.Count + 1)
            ReDim SYS_PRINT_GYOTB(lvwZaikoList.Items.Count + 1, SYS_PRINT_KOUSU)
            For K As Integer = 0 To SYS_PRINT_KOUSU - 1
                SYS_PRINT_KOUTB(K).KNAME = lvwZaikoList.Columns(K).Text
                SYS_PRINT_KOUTB(K).KSIZE = If(K = 1, 160, If(K = 0, 80, 40))
                SYS_PRINT_KOUTB(K).KTYPE = If(K >= 2, 1, 0)
            Next
            For I As Integer = 0 To lvwZaikoList.Items.Count - 1
                SYS_PRINT_SEIGYO(I) = "H"
                For K As Integer = 0 To SYS_PRINT_KOUSU - 1
                    SYS_PRINT_GYOTB(I, K) = lvwZaikoList.Items(I).SubItems(K).Text
                Next
            Next
            SYS_PRINT_SEIGYO(lvwZaikoList.Items.Count) = "H"
            SYS_PRINT_GYOSU = lvwZaikoList.Items.Count + 1
            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            Dim FRM0 As New frm01BACKFORM
            FRM0.ShowDialog()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
        End Try
    End Sub

End Class
