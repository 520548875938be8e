<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm76MNT_施設
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "施設マスタ"
        Me.Label1.Text = "施設コード"
        Me.txtCODE.MaxLength = 3
        Me.Label2.Text = "施設名"
        Me.txtNAME.MaxLength = 30
        Me.Name = "frm76MNT_施設"
        Me.Text = "施設マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
