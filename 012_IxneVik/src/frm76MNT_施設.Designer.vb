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
        Me.lvwICHIRAN.Columns(3).Text = "締日"
        Me.lblSUB2.Text = "締日"
        Me.lblSUB2.Visible = True
        Me.cmbSIME = New System.Windows.Forms.ComboBox()
        Me.cmbSIME.Name = "cmbSIME"
        Me.cmbSIME.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSIME.Items.AddRange(New Object() {"5日", "10日", "15日", "20日", "25日", "月末", "5日 20日", "10日 25日", "15日 月末"})
        Me.cmbSIME.Location = New System.Drawing.Point(130, 87)
        Me.cmbSIME.Size = New System.Drawing.Size(260, 24)
        Me.Panel1.Controls.Add(Me.cmbSIME)
        Me.lblSUB3.Text = "個別請求(1)"
        Me.lblSUB3.Visible = True
        Me.txtSUB3.MaxLength = 1
        Me.txtSUB3.Visible = True
        Me.Name = "frm76MNT_施設"
        Me.Text = "施設マスタ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents cmbSIME As System.Windows.Forms.ComboBox
End Class
