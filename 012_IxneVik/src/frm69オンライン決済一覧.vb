''' <summary>
''' オンライン決済一覧（レジ点検・精算 F12）：オンライン決済の請求明細（D_OLSK、D_OLSK_GETALL）を一覧する。
''' 「未送信」= 送信要求のない明細、「送信要求」= 送信要求（D0080 = "1"）の明細、「変更」= 変更区分（D0170 = "1"）も含める。
''' </summary>
Public Class frm69オンライン決済一覧
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTITLE As New Label With {.Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleCenter, .Text = "オンライン決済一覧"}
    Friend WithEvents chkKBN1 As New CheckBox With {.Left = 10, .Top = 48, .Width = 100, .Text = "未送信", .Checked = True}
    Friend WithEvents chkKBN2 As New CheckBox With {.Left = 120, .Top = 48, .Width = 100, .Text = "送信要求", .Checked = True}
    Friend WithEvents chkKBN3 As New CheckBox With {.Left = 230, .Top = 48, .Width = 100, .Text = "変更", .Checked = True}
    Friend WithEvents lvwOLSK As New ListView With {.Left = 10, .Top = 78, .Width = 760, .Height = 380, .View = View.Details, .FullRowSelect = True}
    Friend WithEvents btnCANCEL As New Button With {.Left = 600, .Top = 466, .Width = 170, .Height = 45, .Text = "戻る（Esc）"}

    Public Sub New()
        Me.Text = "オンライン決済一覧"
        Me.ClientSize = New Size(780, 520)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.KeyPreview = True
        For Each C As String In {"管理番号", "行", "発生日付", "計上日付", "商品コード", "明細名称", "数量", "送信要求", "変更"}
            lvwOLSK.Columns.Add(C, If(C = "明細名称", 200, 70))
        Next
        Me.Controls.AddRange({lblTITLE, chkKBN1, chkKBN2, chkKBN3, lvwOLSK, btnCANCEL})
    End Sub

    Private Sub frm69_Load(sender As Object, e As EventArgs) Handles Me.Load
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name
        Call ICHIRAN_HYOUJI()
    End Sub

    Private Sub frm69_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub chkKBN_CheckedChanged(sender As Object, e As EventArgs) Handles chkKBN1.CheckedChanged, chkKBN2.CheckedChanged, chkKBN3.CheckedChanged
        Call ICHIRAN_HYOUJI()
    End Sub

    Private Sub ICHIRAN_HYOUJI()
        lvwOLSK.Items.Clear()
        If D_OLSK_GETALL(chkKBN1.Checked, chkKBN2.Checked, chkKBN3.Checked) = False Then Exit Sub
        For i As Integer = 0 To D_OLSK_CNT - 1
            With D_OLSK_TB(i)
                lvwOLSK.Items.Add(New ListViewItem({ .D0010, CStr(.D0020), CStr(.D0050) & .D0060, .D0100, .D0110, .D0120, .D0130,
                                                     If(.D0080 = "1", "要求", ""), If(.D0170 = "1", "変更", "")}))
            End With
        Next
    End Sub

    Private Sub frm69_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then btnCANCEL_Click(sender, e)
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
