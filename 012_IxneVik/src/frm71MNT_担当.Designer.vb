<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm71MNT_担当
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "担当者マスタ"
        Me.Label1.Text = "担当者コード"
        Me.Label2.Text = "担当者名"
        Me.lblSUB2.Text = "暗証番号"
        Me.lblSUB2.Visible = True
        Me.txtSUB2.Visible = True
        Me.Name = "frm71MNT_担当"
        Me.Text = "担当者マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
