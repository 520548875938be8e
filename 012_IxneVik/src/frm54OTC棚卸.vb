''' <summary>
''' OTC stocktaking (仕入・在庫管理 F3/F12, SYS_TANA_TITLE "棚卸データ登録"): counted quantities are
''' entered into D_TANA (as frm94IMPORT's 棚卸データインポート and frm57スマホで棚卸 load them) and the
''' confirmation totals them by D_TANA_SYUKEI and books, on the stocktake day, the difference to the
''' book stock as 棚卸 rows (D0040 = 5) of the stock history D_ZMEI. The confirmed day is kept in
''' M_SYSF_TB(83) (PARA3, PARA4 "2"), which DENPYO_DATE_CHECK reads.
''' </summary>
Public Class frm54OTC棚卸
    Inherits System.Windows.Forms.Form
    Friend txtTANABI As New TextBox With {.Left = 20, .Top = 20, .Width = 110}
    Friend WithEvents txtJANCD As New TextBox With {.Left = 140, .Top = 20, .Width = 160}
    Friend WithEvents txtSURYO As New TextBox With {.Left = 310, .Top = 20, .Width = 70, .TextAlign = HorizontalAlignment.Right}
    Friend lblHINMEI As New Label With {.Left = 140, .Top = 48, .Width = 400}
    Friend lvwTANA As New ListView With {.Left = 20, .Top = 75, .Width = 560, .Height = 300, .View = View.Details, .FullRowSelect = True}
    Friend WithEvents btnKAKUTEI As New Button With {.Left = 370, .Top = 385, .Width = 100, .Text = "棚卸確定"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 480, .Top = 385, .Width = 100, .Text = "閉じる"}
    Friend lblERRMSG As New Label With {.Left = 20, .Top = 420, .Width = 560, .ForeColor = Color.Red}

    Public Sub New()
        Text = "OTC棚卸" : Width = 620 : Height = 490 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {txtTANABI, txtJANCD, txtSURYO, lblHINMEI, lvwTANA, btnKAKUTEI, btnCLOSE, lblERRMSG})
        For Each h As String In {"No", "ＪＡＮコード", "実棚数", "入力日"}
            lvwTANA.Columns.Add(h, 120)
        Next
        txtTANABI.Text = Now.ToString("yyyy/MM/dd")
    End Sub

    Private Sub frm54OTC棚卸_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TANA_HYOUJI()
    End Sub

    Private Sub TANA_HYOUJI()
        lvwTANA.Items.Clear()
        If D_TANA_GETALL(0) = False Then Exit Sub
        For i As Integer = 0 To D_TANA_CNT - 1
            lvwTANA.Items.Add(New ListViewItem(New String() {D_TANA_TB(i).D0010, D_TANA_TB(i).D0020, D_TANA_TB(i).D0030, D_TANA_TB(i).D0040}))
        Next
    End Sub

    Private Sub txtJANCD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJANCD.KeyPress
        Call OTC_JANCD_ENTER(e, txtJANCD, lblHINMEI, txtSURYO, lblERRMSG)
    End Sub

    Private Sub txtSURYO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSURYO.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        If lblHINMEI.Text = "" OrElse Not IsNumeric(txtSURYO.Text) Then
            lblERRMSG.Text = "実棚数を入力してください"
            Exit Sub
        End If
        ' The next No is the last loaded row's D0010 plus 1, or 1 when nothing is loaded. For
        ' example, rows 1 to 7 give 8. This depends on D_TANA_TB still holding what TANA_HYOUJI
        ' last read, with the highest number last.
        D_TANA.D0010 = If(D_TANA_CNT = 0, 1, D_TANA_TB(D_TANA_CNT - 1).D0010 + 1)
        D_TANA.D0020 = txtJANCD.Text
        D_TANA.D0030 = CInt(txtSURYO.Text)
        D_TANA.D0040 = Now.ToString("yyyyMMdd")
        D_TANA.D0050 = Now.ToString("HHmmss")
        D_TANA.D0060 = "0"
        D_TANA.D0070 = ""
        D_TANA.D0080 = 0
        ' The list is reloaded only when the insert succeeds, but the inputs are cleared either
        ' way.
        If D_TANA_INS() Then TANA_HYOUJI()
        txtJANCD.Text = "" : txtSURYO.Text = "" : lblHINMEI.Text = ""
        txtJANCD.Focus()
    End Sub

    Private Sub btnKAKUTEI_Click(sender As Object, e As EventArgs) Handles btnKAKUTEI.Click
        ' PARA1 is the period start date that keys both the totals and the D_ZMEI rows (D0010), so
        ' nothing runs without it.
        If Not IsDate(M_SYSF_TB(83).PARA1) Then
            lblERRMSG.Text = "ＯＴＣ在庫管理の期首日付が設定されていません"
            Exit Sub
        End If
        ' OrElse keeps CDate from seeing an invalid date. A valid date that DENPYO_DATE_CHECK
        ' flags (True) gets ERROR_MESSAGE_DATA instead.
        If Not IsDate(txtTANABI.Text) OrElse DENPYO_DATE_CHECK(CDate(txtTANABI.Text).ToString("yyyy/MM/dd")) Then
            lblERRMSG.Text = If(IsDate(txtTANABI.Text), ERROR_MESSAGE_DATA, "棚卸日付が不正です")
            Exit Sub
        End If
        Dim strTANABI As String = CDate(txtTANABI.Text).ToString("yyyy/MM/dd")
        Dim strKISYU As String = CDate(M_SYSF_TB(83).PARA1).ToString("yyyy/MM/dd")
        ' If either the totalling or the reading back of totals fails, the loop stops before any
        ' history row is touched.
        If D_TANA_SYUKEI(strKISYU, "1", strTANABI) = False OrElse D_TKEI_GETALL(strKISYU, "1") = False Then Exit Sub
        For i As Integer = 0 To D_TKEI_CNT - 1
            Dim strJANCD As String = D_TKEI_TB(i).D0040
            Dim intZAIKO As Integer = 0
            ' Book stock runs from the period start to the stocktake day, with both dates in
            ' yyyyMMdd form. It stays 0 when the call fails or returns no row.
            If GENZAI_ZAIKO_GET(Replace(strKISYU, "/", ""), Replace(strTANABI, "/", ""), 0, strJANCD, "", 0, 0, "1") AndAlso D_TZAI_CNT > 0 Then intZAIKO = D_TZAI_TB(0).ZAIKO
            ' Removing any earlier 棚卸 row for the same start, JAN code and day means confirming
            ' again replaces the adjustment rather than adding to it.
            PARAM_EXECUTE("DELETE FROM D_ZMEI WHERE D0010 = ? AND D0020 = ? AND D0030 = ? AND D0040 = 5", strKISYU, strJANCD, strTANABI)
            D_ZMEI.D0010 = strKISYU
            D_ZMEI.D0020 = strJANCD
            D_ZMEI.D0030 = strTANABI
            D_ZMEI.D0040 = 5
            D_ZMEI.D0050 = 0
            ' Counted minus book: a count of 12 against a book stock of 15 books -3.
            D_ZMEI.D0060 = D_TKEI_TB(i).D0050 - intZAIKO
            ' Unit cost comes from M_ITEM.D0060, or 0 when the item is not found.
            D_ZMEI.D0070 = If(M_ITEM_GET(strJANCD), M_ITEM.D0060, 0)
            D_ZMEI.D0080 = strTANABI
            D_ZMEI.D0090 = 0
            D_ZMEI.D0100 = ""
            D_ZMEI.D0110 = 0
            D_ZMEI.D0120 = SYS_EDATE
            Call D_ZMEI_INS()
        Next
        M_SYSF_TB(83).PARA3 = strTANABI
        M_SYSF_TB(83).PARA4 = "2"
        ' M_SYSF_UPD(0) writes from the one-row work array, so the updated setting is copied into
        ' W_SYSF_TB(0) first.
        W_SYSF_TB(0) = M_SYSF_TB(83)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        ' The entered counts are cleared only after the history and the setting are written; the
        ' list is then reloaded.
        Call D_TANA_DEL()
        TANA_HYOUJI()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
