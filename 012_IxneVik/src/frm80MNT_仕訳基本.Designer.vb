<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm80MNT_仕訳基本
    Inherits frm7xMNT_BASE

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBUMON = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBGNAME = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKARI = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtKARIHO = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKASHI = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKASHIHO = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.Label4.Name = "Label4"
        Me.txtBUMON.Name = "txtBUMON"
        Me.Label5.Name = "Label5"
        Me.txtBGNAME.Name = "txtBGNAME"
        Me.Label6.Name = "Label6"
        Me.txtKARI.Name = "txtKARI"
        Me.Label7.Name = "Label7"
        Me.txtKARIHO.Name = "txtKARIHO"
        Me.Label8.Name = "Label8"
        Me.txtKASHI.Name = "txtKASHI"
        Me.Label9.Name = "Label9"
        Me.txtKASHIHO.Name = "txtKASHIHO"
        Me.lblTITLE.Text = "仕訳基本設定"
        Me.lblSUB.Location = New System.Drawing.Point(12, 60)
        Me.lblSUB.Size = New System.Drawing.Size(70, 24)
        Me.lblSUB.Text = "種類"
        Me.lblSUB.Visible = True
        Me.txtSUB.Location = New System.Drawing.Point(82, 57)
        Me.txtSUB.MaxLength = 6
        Me.txtSUB.TabIndex = 1
        Me.txtSUB.Visible = True
        Me.Label1.Location = New System.Drawing.Point(157, 60)
        Me.Label1.Size = New System.Drawing.Size(70, 24)
        Me.Label1.Text = "コード"
        Me.txtCODE.Location = New System.Drawing.Point(227, 57)
        Me.txtCODE.MaxLength = 6
        Me.txtCODE.Size = New System.Drawing.Size(80, 24)
        Me.Label4.Location = New System.Drawing.Point(322, 60)
        Me.Label4.Size = New System.Drawing.Size(70, 24)
        Me.Label4.Text = "部門"
        Me.txtBUMON.Location = New System.Drawing.Point(392, 57)
        Me.txtBUMON.MaxLength = 6
        Me.txtBUMON.Size = New System.Drawing.Size(80, 24)
        Me.txtBUMON.TabIndex = 3
        Me.btnHYOJI.Location = New System.Drawing.Point(487, 54)
        Me.lvwICHIRAN.Columns.Clear()
        Me.lvwICHIRAN.Columns.Add("", 0)
        Me.lvwICHIRAN.Columns.Add("種類", 50)
        Me.lvwICHIRAN.Columns.Add("コード", 60)
        Me.lvwICHIRAN.Columns.Add("部門", 60)
        Me.lvwICHIRAN.Columns.Add("摘要", 150)
        Me.lvwICHIRAN.Columns.Add("科目グループ", 150)
        Me.lvwICHIRAN.Columns.Add("借方科目", 100)
        Me.lvwICHIRAN.Columns.Add("貸方科目", 100)
        Me.lvwICHIRAN.Size = New System.Drawing.Size(700, 440)
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.txtBGNAME, Me.Label6, Me.txtKARI, Me.Label7, Me.txtKARIHO, Me.Label8, Me.txtKASHI, Me.Label9, Me.txtKASHIHO})
        Me.Panel1.Location = New System.Drawing.Point(725, 95)
        Me.Panel1.Size = New System.Drawing.Size(400, 360)
        Me.Label2.Text = "摘要"
        Me.txtNAME.MaxLength = 40
        Me.Label5.Location = New System.Drawing.Point(10, 90)
        Me.Label5.Size = New System.Drawing.Size(120, 24)
        Me.Label5.Text = "科目グループ"
        Me.txtBGNAME.Location = New System.Drawing.Point(130, 87)
        Me.txtBGNAME.MaxLength = 40
        Me.txtBGNAME.Size = New System.Drawing.Size(260, 24)
        Me.txtBGNAME.TabIndex = 3
        Me.Label6.Location = New System.Drawing.Point(10, 130)
        Me.Label6.Size = New System.Drawing.Size(120, 24)
        Me.Label6.Text = "借方科目"
        Me.txtKARI.Location = New System.Drawing.Point(130, 127)
        Me.txtKARI.MaxLength = 40
        Me.txtKARI.Size = New System.Drawing.Size(260, 24)
        Me.txtKARI.TabIndex = 4
        Me.Label7.Location = New System.Drawing.Point(10, 170)
        Me.Label7.Size = New System.Drawing.Size(120, 24)
        Me.Label7.Text = "借方補助"
        Me.txtKARIHO.Location = New System.Drawing.Point(130, 167)
        Me.txtKARIHO.MaxLength = 40
        Me.txtKARIHO.Size = New System.Drawing.Size(260, 24)
        Me.txtKARIHO.TabIndex = 5
        Me.Label8.Location = New System.Drawing.Point(10, 210)
        Me.Label8.Size = New System.Drawing.Size(120, 24)
        Me.Label8.Text = "貸方科目"
        Me.txtKASHI.Location = New System.Drawing.Point(130, 207)
        Me.txtKASHI.MaxLength = 40
        Me.txtKASHI.Size = New System.Drawing.Size(260, 24)
        Me.txtKASHI.TabIndex = 6
        Me.Label9.Location = New System.Drawing.Point(10, 250)
        Me.Label9.Size = New System.Drawing.Size(120, 24)
        Me.Label9.Text = "貸方補助"
        Me.txtKASHIHO.Location = New System.Drawing.Point(130, 247)
        Me.txtKASHIHO.MaxLength = 40
        Me.txtKASHIHO.Size = New System.Drawing.Size(260, 24)
        Me.txtKASHIHO.TabIndex = 7
        Me.btnUPDATE.Location = New System.Drawing.Point(10, 300)
        Me.btnUPDATE.TabIndex = 8
        Me.btnDELETE.Location = New System.Drawing.Point(140, 300)
        Me.btnCANCEL.Location = New System.Drawing.Point(270, 300)
        Me.btnCLOSE.Location = New System.Drawing.Point(1005, 9)
        Me.ClientSize = New System.Drawing.Size(1140, 580)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.txtBUMON})
        Me.Name = "frm80MNT_仕訳基本"
        Me.Text = "仕訳基本設定"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBUMON As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBGNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKARI As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKARIHO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKASHI As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtKASHIHO As System.Windows.Forms.TextBox
End Class
