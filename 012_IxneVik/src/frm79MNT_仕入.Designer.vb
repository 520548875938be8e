<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm79MNT_仕入
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "仕入先マスタ"
        Me.Label1.Text = "仕入先コード"
        Me.txtCODE.MaxLength = 6
        Me.Label2.Text = "仕入先名"
        Me.txtNAME.MaxLength = 30
        Me.Name = "frm79MNT_仕入"
        Me.Text = "仕入先マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
