<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm72MNT_部門集計区分
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "部門集計区分マスタ"
        Me.Label1.Text = "集計区分コード"
        Me.Label2.Text = "集計区分名"
        Me.Name = "frm72MNT_部門集計区分"
        Me.Text = "部門集計区分マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
