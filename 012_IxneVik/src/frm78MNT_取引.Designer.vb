<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm78MNT_取引
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "取引先マスタ"
        Me.Label1.Text = "取引先コード"
        Me.txtCODE.MaxLength = 6
        Me.Label2.Text = "取引先名"
        Me.txtNAME.MaxLength = 30
        Me.lblSUB2.Text = "カナ名"
        Me.lblSUB2.Visible = True
        Me.txtSUB2.Visible = True
        Me.Name = "frm78MNT_取引"
        Me.Text = "取引先マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
