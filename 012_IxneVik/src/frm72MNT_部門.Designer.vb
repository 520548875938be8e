<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm72MNT_部門
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "部門マスタ"
        Me.Label1.Text = "部門コード"
        Me.lvwICHIRAN.Columns(3).Text = "税率"
        Me.Label2.Text = "部門名"
        Me.lblSUB2.Text = "税区分"
        Me.lblSUB2.Visible = True
        Me.txtSUB2.Visible = True
        Me.lblSUB3.Text = "税率"
        Me.lblSUB3.Visible = True
        Me.txtSUB3.Visible = True
        Me.Name = "frm72MNT_部門"
        Me.Text = "部門マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
