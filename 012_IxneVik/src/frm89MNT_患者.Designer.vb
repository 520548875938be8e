<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm89MNT_患者
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "患者マスタ"
        Me.Label1.Text = "患者コード"
        Me.txtCODE.MaxLength = 8
        Me.Label2.Text = "患者名"
        Me.txtNAME.MaxLength = 30
        Me.lblSUB2.Text = "カナ氏名"
        Me.lblSUB2.Visible = True
        Me.txtSUB2.Visible = True
        Me.Name = "frm89MNT_患者"
        Me.Text = "患者マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
