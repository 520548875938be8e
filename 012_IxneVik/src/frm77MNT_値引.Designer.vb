<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm77MNT_値引
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Text = "値引・割引マスタ"
        Me.Label1.Text = "値引コード"
        Me.lblSUB.Text = "区分"
        Me.lblSUB.Visible = True
        Me.txtSUB.Visible = True
        Me.lvwICHIRAN.Columns(3).Text = "区分"
        Me.Label2.Text = "名称"
        Me.lblSUB2.Text = "金額・率"
        Me.lblSUB2.Visible = True
        Me.txtSUB2.Visible = True
        Me.Name = "frm77MNT_値引"
        Me.Text = "値引・割引マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
