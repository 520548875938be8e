<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm72MNT_分類
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "分類マスタ"
        Me.Label1.Text = "分類コード"
        Me.Label2.Text = "分類名"
        Me.Name = "frm72MNT_分類"
        Me.Text = "分類マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
