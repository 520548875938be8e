<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm75MNT_理由
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "理由マスタ"
        Me.Label1.Text = "理由コード"
        Me.lblSUB.Text = "区分"
        Me.lblSUB.Visible = True
        Me.txtSUB.Visible = True
        Me.lvwICHIRAN.Columns(3).Text = "区分"
        Me.Label2.Text = "理由"
        Me.txtNAME.MaxLength = 30
        Me.Name = "frm75MNT_理由"
        Me.Text = "理由マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
