''' <summary>
''' OTC stock in/out (仕入・在庫管理 F8): lines of item code and quantity, in (入庫) or out (出庫), are
''' written to D_IOSU as frm94IMPORT's 入出庫データインポート writes them (D0040 "1" in / "2" out,
''' out quantities negative, D0080 "0") and confirmed into the stock history D_ZMEI by D_IOSU_KAKUTEI.
''' </summary>
Public Class frm54OTC入出庫
    Inherits System.Windows.Forms.Form
    Friend WithEvents cmbKUBUN As New ComboBox With {.Left = 20, .Top = 20, .Width = 100, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents txtJANCD As New TextBox With {.Left = 130, .Top = 20, .Width = 160}
    Friend WithEvents txtSURYO As New TextBox With {.Left = 300, .Top = 20, .Width = 60, .TextAlign = HorizontalAlignment.Right}
    Friend txtRIYU As New TextBox With {.Left = 370, .Top = 20, .Width = 200}
    Friend lblHINMEI As New Label With {.Left = 130, .Top = 48, .Width = 440}
    Friend lvwMEISAI As New ListView With {.Left = 20, .Top = 75, .Width = 550, .Height = 300, .View = View.Details, .FullRowSelect = True}
    Friend WithEvents btnTOUROKU As New Button With {.Left = 360, .Top = 385, .Width = 100, .Text = "登録"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 470, .Top = 385, .Width = 100, .Text = "閉じる"}
    Friend lblERRMSG As New Label With {.Left = 20, .Top = 420, .Width = 550, .ForeColor = Color.Red}

    Public Sub New()
        Text = "OTC入出庫" : Width = 610 : Height = 490 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {cmbKUBUN, txtJANCD, txtSURYO, txtRIYU, lblHINMEI, lvwMEISAI, btnTOUROKU, btnCLOSE, lblERRMSG})
        cmbKUBUN.Items.AddRange({"入庫", "出庫"})
        cmbKUBUN.SelectedIndex = 0
        For Each h As String In {"区分", "ＪＡＮコード", "商品名", "数量", "原価", "理由"}
            lvwMEISAI.Columns.Add(h, 90)
        Next
    End Sub

    Private Sub txtJANCD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJANCD.KeyPress
        Call OTC_JANCD_ENTER(e, txtJANCD, lblHINMEI, txtSURYO, lblERRMSG)
    End Sub

    Private Sub txtSURYO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSURYO.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        If lblHINMEI.Text = "" OrElse Not IsNumeric(txtSURYO.Text) OrElse CInt(txtSURYO.Text) = 0 Then
            lblERRMSG.Text = "数量を入力してください"
            Exit Sub
        End If
        lvwMEISAI.Items.Add(New ListViewItem(New String() {cmbKUBUN.Text, txtJANCD.Text, lblHINMEI.Text, CInt(txtSURYO.Text), M_ITEM.D0060, txtRIYU.Text}))
        txtJANCD.Text = "" : txtSURYO.Text = "" : lblHINMEI.Text = ""
        txtJANCD.Focus()
    End Sub

    Private Sub btnTOUROKU_Click(sender As Object, e As EventArgs) Handles btnTOUROKU.Click
        If lvwMEISAI.Items.Count = 0 Then Exit Sub
        Dim intNO As Integer = D_IOSU_GET_INDEX()
        For Each it As ListViewItem In lvwMEISAI.Items
            D_IOSU.D0010 = intNO
            intNO += 1
            D_IOSU.D0020 = SYS_EDATE
            D_IOSU.D0030 = it.SubItems(1).Text
            D_IOSU.D0040 = If(it.Text = "出庫", "2", "1")
            D_IOSU.D0050 = CInt(it.SubItems(3).Text) * If(it.Text = "出庫", -1, 1)
            D_IOSU.D0060 = Now.ToString("yyyyMMdd")
            D_IOSU.D0070 = Now.ToString("HHmmss")
            D_IOSU.D0080 = "0"
            D_IOSU.D0090 = 0
            D_IOSU.D0100 = 0
            D_IOSU.D0110 = 0
            D_IOSU.D0120 = CInt(Val(it.SubItems(4).Text))
            D_IOSU.D0130 = ""
            D_IOSU.D0140 = it.SubItems(5).Text
            If D_IOSU_INS() = False Then Exit Sub
        Next
        If D_IOSU_KAKUTEI() Then lvwMEISAI.Items.Clear()
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
