''' <summary>
''' Ordering (frm00MAIN picHACYU): the items whose stock (GENZAI_ZAIKO_GET) has fallen to their order
''' point (M_ITEM.D0180) are listed with their order quantity (M_ITEM.D0190); 発注 writes the order
''' as a CSV file (supplier, JAN code, name, stock, quantity) to SYS_FIL_PATH\HACYU_yyyyMMddHHmmss.csv.
''' </summary>
Public Class frm88発注
    Inherits System.Windows.Forms.Form
    Friend lvwHACYU As New ListView With {.Left = 20, .Top = 20, .Width = 640, .Height = 380, .View = View.Details, .FullRowSelect = True}
    Friend WithEvents btnHACYU As New Button With {.Left = 450, .Top = 410, .Width = 100, .Text = "発注"}
    Friend WithEvents btnCLOSE As New Button With {.Left = 560, .Top = 410, .Width = 100, .Text = "閉じる"}
    Friend lblERRMSG As New Label With {.Left = 20, .Top = 415, .Width = 420}

    Public Sub New()
        Text = "発注" : Width = 700 : Height = 490 : StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {lvwHACYU, btnHACYU, btnCLOSE, lblERRMSG})
        For Each h As String In {"仕入先", "ＪＡＮコード", "商品名", "在庫数", "発注数"}
            lvwHACYU.Columns.Add(h, If(h = "商品名", 220, 100))
        Next
    End Sub

    Private Sub frm88発注_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not IsDate(M_SYSF_TB(83).PARA1) Then Exit Sub
        If GENZAI_ZAIKO_GET(CDate(M_SYSF_TB(83).PARA1).ToString("yyyyMMdd"), Now.ToString("yyyyMMdd")) = False Then Exit Sub
        For i As Integer = 0 To D_TZAI_CNT - 1
            With D_TZAI_TB(i)
                If IsNumeric(.M0180) AndAlso Val(.M0190) > 0 AndAlso .ZAIKO <= Val(.M0180) Then
                    lvwHACYU.Items.Add(New ListViewItem(New String() {.M0150, .JANCD, .M0020, .ZAIKO, Val(.M0190)}))
                End If
            End With
        Next
    End Sub

    Private Sub btnHACYU_Click(sender As Object, e As EventArgs) Handles btnHACYU.Click
        If lvwHACYU.Items.Count = 0 Then Exit Sub
        Dim strFILE As String = SYS_FIL_PATH & "\HACYU_" & Now.ToString("yyyyMMddHHmmss") & ".csv"
        Using sw As New System.IO.StreamWriter(strFILE, False, System.Text.Encoding.GetEncoding("shift_jis"))
            For Each it As ListViewItem In lvwHACYU.Items
                sw.WriteLine(String.Join(",", it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
            Next
        End Using
        lblERRMSG.Text = strFILE
    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Me.Close()
    End Sub
End Class
