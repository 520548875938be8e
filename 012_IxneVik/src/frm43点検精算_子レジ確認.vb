''' <summary>
''' 子レジ確認：親レジの精算の前に、当営業日に開設したレジ（OPEN_REGI_GET）と精算状況を一覧する。
''' 「精算する」は子レジ未精算のまま親レジの精算へ進む（SYS_KYOSEI_SEISAN = 1）、「戻る」はやめる（0）。
''' </summary>
Public Class frm43点検精算_子レジ確認
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTITLE As New Label With {.Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleCenter, .Text = "子レジの精算状況"}
    Friend WithEvents lvwREGI As New ListView With {.Left = 10, .Top = 50, .Width = 460, .Height = 220, .View = View.Details, .FullRowSelect = True}
    Friend WithEvents lblMSG As New Label With {.Left = 10, .Top = 278, .Width = 460}
    Friend WithEvents btnSEISAN As New Button With {.Left = 10, .Top = 305, .Width = 220, .Height = 45, .Text = "精算する（F12）"}
    Friend WithEvents btnCANCEL As New Button With {.Left = 250, .Top = 305, .Width = 220, .Height = 45, .Text = "戻る（Esc）"}

    Public Sub New()
        Me.Text = "子レジ確認"
        Me.ClientSize = New Size(480, 360)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        lvwREGI.Columns.Add("レジ", 60) : lvwREGI.Columns.Add("開設", 60)
        lvwREGI.Columns.Add("開設日時", 150) : lvwREGI.Columns.Add("精算", 170)
        Me.Controls.AddRange({lblTITLE, lvwREGI, lblMSG, btnSEISAN, btnCANCEL})
    End Sub

    Private Sub frm43_Load(sender As Object, e As EventArgs) Handles Me.Load
        SYS_KYOSEI_SEISAN = 0
        lvwREGI.Items.Clear()
        Dim intMI As Integer = 0
        If OPEN_REGI_GET(SYS_EDATE) Then
            For i As Integer = 0 To OPEN_REGI_CNT - 1
                With OPEN_REGI_TB(i)
                    Dim strOYA As String = If(.D0020 = Val(M_SYSF_TB(4).PARA4), "（親）", "")
                    If .D0070 = "" And strOYA = "" Then intMI += 1
                    lvwREGI.Items.Add(New ListViewItem({.D0020 & strOYA, CStr(.D0025), .D0030, If(.D0070 = "", "未精算", "精算済")}))
                End With
            Next
        End If
        lblMSG.Text = If(intMI = 0, "未精算の子レジはありません。", "未精算の子レジが " & intMI & " 台あります。")
    End Sub

    Private Sub frm43_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape : btnCANCEL_Click(sender, e)
            Case Keys.F12, Keys.Add : btnSEISAN_Click(sender, e)
        End Select
    End Sub

    Private Sub btnSEISAN_Click(sender As Object, e As EventArgs) Handles btnSEISAN.Click
        SYS_KYOSEI_SEISAN = 1
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        SYS_KYOSEI_SEISAN = 0
        Me.Close()
    End Sub
End Class
