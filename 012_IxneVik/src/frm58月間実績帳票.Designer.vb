Partial Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm58月間実績帳票))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grpJYOKEN2 = New System.Windows.Forms.GroupBox()
        Me.pnlSHISETSU = New System.Windows.Forms.Panel()
        Me.lblSHISETSU = New System.Windows.Forms.Label()
        Me.cmbSHISETSU = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlKURIKOSHI = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKURIKOSHI = New System.Windows.Forms.TextBox()
        Me.pnlKUBUN = New System.Windows.Forms.Panel()
        Me.radALL = New System.Windows.Forms.RadioButton()
        Me.radHIDUKE = New System.Windows.Forms.RadioButton()
        Me.radNENGETSU = New System.Windows.Forms.RadioButton()
        Me.radTOUJITSU = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.pnlKIKAN = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlNENGETSU_TO = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbYYMM2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbYYMM1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlDATE = New System.Windows.Forms.Panel()
        Me.txtDATE1 = New System.Windows.Forms.DateTimePicker()
        Me.lblDATE = New System.Windows.Forms.Label()
        Me.lblDATE1 = New System.Windows.Forms.Label()
        Me.pnlDATE2 = New System.Windows.Forms.Panel()
        Me.txtDATE2 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDATE2 = New System.Windows.Forms.Label()
        Me.pnlJITEN = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbYYMM_MATSU = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkTEST = New System.Windows.Forms.CheckBox()
        Me.btnEXPORT = New System.Windows.Forms.Button()
        Me.btnPREVIEW = New System.Windows.Forms.Button()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.chkTOPSIZE = New System.Windows.Forms.CheckBox()
        Me.lblBAI1 = New System.Windows.Forms.Label()
        Me.lblBAI2 = New System.Windows.Forms.Label()
        Me.lblBAI3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.grpJYOKEN2.SuspendLayout()
        Me.pnlSHISETSU.SuspendLayout()
        Me.pnlKURIKOSHI.SuspendLayout()
        Me.pnlKUBUN.SuspendLayout()
        Me.pnlKIKAN.SuspendLayout()
        Me.pnlNENGETSU_TO.SuspendLayout()
        Me.pnlDATE.SuspendLayout()
        Me.pnlDATE2.SuspendLayout()
        Me.pnlJITEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 54)
        Me.Panel1.TabIndex = 4013
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(630, 7)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(87, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "帳票名"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(67, 316)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4015
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 411)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(678, 30)
        Me.StatusStrip1.TabIndex = 4016
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpJYOKEN2
        '
        Me.grpJYOKEN2.Controls.Add(Me.pnlSHISETSU)
        Me.grpJYOKEN2.Controls.Add(Me.pnlKURIKOSHI)
        Me.grpJYOKEN2.Controls.Add(Me.pnlKUBUN)
        Me.grpJYOKEN2.Controls.Add(Me.pnlKIKAN)
        Me.grpJYOKEN2.Controls.Add(Me.pnlDATE)
        Me.grpJYOKEN2.Controls.Add(Me.pnlJITEN)
        Me.grpJYOKEN2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpJYOKEN2.Location = New System.Drawing.Point(37, 93)
        Me.grpJYOKEN2.Name = "grpJYOKEN2"
        Me.grpJYOKEN2.Size = New System.Drawing.Size(600, 188)
        Me.grpJYOKEN2.TabIndex = 4020
        Me.grpJYOKEN2.TabStop = False
        Me.grpJYOKEN2.Text = "レポート作成条件"
        '
        'pnlSHISETSU
        '
        Me.pnlSHISETSU.Controls.Add(Me.lblSHISETSU)
        Me.pnlSHISETSU.Controls.Add(Me.cmbSHISETSU)
        Me.pnlSHISETSU.Controls.Add(Me.Label12)
        Me.pnlSHISETSU.Location = New System.Drawing.Point(28, 154)
        Me.pnlSHISETSU.Name = "pnlSHISETSU"
        Me.pnlSHISETSU.Size = New System.Drawing.Size(475, 42)
        Me.pnlSHISETSU.TabIndex = 3882
        Me.pnlSHISETSU.Visible = False
        '
        'lblSHISETSU
        '
        Me.lblSHISETSU.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSHISETSU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHISETSU.ForeColor = System.Drawing.Color.White
        Me.lblSHISETSU.Location = New System.Drawing.Point(11, 5)
        Me.lblSHISETSU.Name = "lblSHISETSU"
        Me.lblSHISETSU.Size = New System.Drawing.Size(120, 34)
        Me.lblSHISETSU.TabIndex = 3853
        Me.lblSHISETSU.Text = "施設"
        Me.lblSHISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSHISETSU
        '
        Me.cmbSHISETSU.BackColor = System.Drawing.Color.White
        Me.cmbSHISETSU.DropDownHeight = 260
        Me.cmbSHISETSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSHISETSU.DropDownWidth = 135
        Me.cmbSHISETSU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSHISETSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSHISETSU.FormattingEnabled = True
        Me.cmbSHISETSU.IntegralHeight = False
        Me.cmbSHISETSU.ItemHeight = 24
        Me.cmbSHISETSU.Location = New System.Drawing.Point(138, 6)
        Me.cmbSHISETSU.Name = "cmbSHISETSU"
        Me.cmbSHISETSU.Size = New System.Drawing.Size(316, 32)
        Me.cmbSHISETSU.TabIndex = 3868
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(136, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(321, 35)
        Me.Label12.TabIndex = 3869
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKURIKOSHI
        '
        Me.pnlKURIKOSHI.Controls.Add(Me.Label6)
        Me.pnlKURIKOSHI.Controls.Add(Me.txtKURIKOSHI)
        Me.pnlKURIKOSHI.Location = New System.Drawing.Point(509, 154)
        Me.pnlKURIKOSHI.Name = "pnlKURIKOSHI"
        Me.pnlKURIKOSHI.Size = New System.Drawing.Size(300, 42)
        Me.pnlKURIKOSHI.TabIndex = 3881
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(11, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 34)
        Me.Label6.TabIndex = 3853
        Me.Label6.Text = "繰越金額"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKURIKOSHI
        '
        Me.txtKURIKOSHI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKURIKOSHI.Location = New System.Drawing.Point(136, 4)
        Me.txtKURIKOSHI.Name = "txtKURIKOSHI"
        Me.txtKURIKOSHI.Size = New System.Drawing.Size(142, 36)
        Me.txtKURIKOSHI.TabIndex = 3873
        Me.txtKURIKOSHI.Text = "453285"
        Me.txtKURIKOSHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlKUBUN
        '
        Me.pnlKUBUN.Controls.Add(Me.radALL)
        Me.pnlKUBUN.Controls.Add(Me.radHIDUKE)
        Me.pnlKUBUN.Controls.Add(Me.radNENGETSU)
        Me.pnlKUBUN.Controls.Add(Me.radTOUJITSU)
        Me.pnlKUBUN.Controls.Add(Me.Label3)
        Me.pnlKUBUN.Controls.Add(Me.lblKUBUN)
        Me.pnlKUBUN.Location = New System.Drawing.Point(28, 74)
        Me.pnlKUBUN.Name = "pnlKUBUN"
        Me.pnlKUBUN.Size = New System.Drawing.Size(506, 42)
        Me.pnlKUBUN.TabIndex = 3880
        Me.pnlKUBUN.Visible = False
        '
        'radALL
        '
        Me.radALL.AutoSize = True
        Me.radALL.BackColor = System.Drawing.Color.White
        Me.radALL.Location = New System.Drawing.Point(232, 9)
        Me.radALL.Name = "radALL"
        Me.radALL.Size = New System.Drawing.Size(60, 28)
        Me.radALL.TabIndex = 3875
        Me.radALL.TabStop = True
        Me.radALL.Text = "全て"
        Me.radALL.UseVisualStyleBackColor = False
        Me.radALL.Visible = False
        '
        'radHIDUKE
        '
        Me.radHIDUKE.AutoSize = True
        Me.radHIDUKE.BackColor = System.Drawing.Color.White
        Me.radHIDUKE.Location = New System.Drawing.Point(405, 9)
        Me.radHIDUKE.Name = "radHIDUKE"
        Me.radHIDUKE.Size = New System.Drawing.Size(92, 28)
        Me.radHIDUKE.TabIndex = 3874
        Me.radHIDUKE.TabStop = True
        Me.radHIDUKE.Text = "日付指定"
        Me.radHIDUKE.UseVisualStyleBackColor = False
        '
        'radNENGETSU
        '
        Me.radNENGETSU.AutoSize = True
        Me.radNENGETSU.BackColor = System.Drawing.Color.White
        Me.radNENGETSU.Location = New System.Drawing.Point(293, 9)
        Me.radNENGETSU.Name = "radNENGETSU"
        Me.radNENGETSU.Size = New System.Drawing.Size(92, 28)
        Me.radNENGETSU.TabIndex = 3873
        Me.radNENGETSU.TabStop = True
        Me.radNENGETSU.Text = "年月指定"
        Me.radNENGETSU.UseVisualStyleBackColor = False
        '
        'radTOUJITSU
        '
        Me.radTOUJITSU.AutoSize = True
        Me.radTOUJITSU.BackColor = System.Drawing.Color.White
        Me.radTOUJITSU.Checked = True
        Me.radTOUJITSU.Location = New System.Drawing.Point(166, 9)
        Me.radTOUJITSU.Name = "radTOUJITSU"
        Me.radTOUJITSU.Size = New System.Drawing.Size(76, 28)
        Me.radTOUJITSU.TabIndex = 3872
        Me.radTOUJITSU.TabStop = True
        Me.radTOUJITSU.Text = "当日分"
        Me.radTOUJITSU.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(137, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 36)
        Me.Label3.TabIndex = 3871
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKUBUN
        '
        Me.lblKUBUN.BackColor = System.Drawing.Color.SteelBlue
        Me.lblKUBUN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.White
        Me.lblKUBUN.Location = New System.Drawing.Point(11, 5)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.Size = New System.Drawing.Size(120, 34)
        Me.lblKUBUN.TabIndex = 3853
        Me.lblKUBUN.Text = "集計区分"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKIKAN
        '
        Me.pnlKIKAN.Controls.Add(Me.Label5)
        Me.pnlKIKAN.Controls.Add(Me.pnlNENGETSU_TO)
        Me.pnlKIKAN.Controls.Add(Me.cmbYYMM1)
        Me.pnlKIKAN.Controls.Add(Me.Label2)
        Me.pnlKIKAN.Location = New System.Drawing.Point(28, 43)
        Me.pnlKIKAN.Name = "pnlKIKAN"
        Me.pnlKIKAN.Size = New System.Drawing.Size(506, 42)
        Me.pnlKIKAN.TabIndex = 3879
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(11, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 34)
        Me.Label5.TabIndex = 3853
        Me.Label5.Text = "集計年月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlNENGETSU_TO
        '
        Me.pnlNENGETSU_TO.Controls.Add(Me.Label9)
        Me.pnlNENGETSU_TO.Controls.Add(Me.cmbYYMM2)
        Me.pnlNENGETSU_TO.Controls.Add(Me.Label8)
        Me.pnlNENGETSU_TO.Location = New System.Drawing.Point(281, 4)
        Me.pnlNENGETSU_TO.Name = "pnlNENGETSU_TO"
        Me.pnlNENGETSU_TO.Size = New System.Drawing.Size(185, 40)
        Me.pnlNENGETSU_TO.TabIndex = 3878
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 21)
        Me.Label9.TabIndex = 3871
        Me.Label9.Text = "～"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbYYMM2
        '
        Me.cmbYYMM2.BackColor = System.Drawing.Color.White
        Me.cmbYYMM2.DropDownHeight = 260
        Me.cmbYYMM2.DropDownWidth = 135
        Me.cmbYYMM2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbYYMM2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbYYMM2.FormattingEnabled = True
        Me.cmbYYMM2.IntegralHeight = False
        Me.cmbYYMM2.ItemHeight = 24
        Me.cmbYYMM2.Location = New System.Drawing.Point(34, 2)
        Me.cmbYYMM2.Name = "cmbYYMM2"
        Me.cmbYYMM2.Size = New System.Drawing.Size(140, 32)
        Me.cmbYYMM2.TabIndex = 3872
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(32, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 36)
        Me.Label8.TabIndex = 3873
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbYYMM1
        '
        Me.cmbYYMM1.BackColor = System.Drawing.Color.White
        Me.cmbYYMM1.DropDownHeight = 260
        Me.cmbYYMM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYYMM1.DropDownWidth = 135
        Me.cmbYYMM1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbYYMM1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbYYMM1.FormattingEnabled = True
        Me.cmbYYMM1.IntegralHeight = False
        Me.cmbYYMM1.ItemHeight = 24
        Me.cmbYYMM1.Location = New System.Drawing.Point(138, 7)
        Me.cmbYYMM1.Name = "cmbYYMM1"
        Me.cmbYYMM1.Size = New System.Drawing.Size(140, 32)
        Me.cmbYYMM1.TabIndex = 3868
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(136, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 36)
        Me.Label2.TabIndex = 3869
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDATE
        '
        Me.pnlDATE.Controls.Add(Me.txtDATE1)
        Me.pnlDATE.Controls.Add(Me.lblDATE)
        Me.pnlDATE.Controls.Add(Me.lblDATE1)
        Me.pnlDATE.Controls.Add(Me.pnlDATE2)
        Me.pnlDATE.Location = New System.Drawing.Point(28, 115)
        Me.pnlDATE.Name = "pnlDATE"
        Me.pnlDATE.Size = New System.Drawing.Size(560, 42)
        Me.pnlDATE.TabIndex = 3880
        Me.pnlDATE.Visible = False
        '
        'txtDATE1
        '
        Me.txtDATE1.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE1.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.txtDATE1.Location = New System.Drawing.Point(136, 4)
        Me.txtDATE1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtDATE1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtDATE1.Name = "txtDATE1"
        Me.txtDATE1.Size = New System.Drawing.Size(184, 33)
        Me.txtDATE1.TabIndex = 10083
        '
        'lblDATE
        '
        Me.lblDATE.BackColor = System.Drawing.Color.SteelBlue
        Me.lblDATE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE.ForeColor = System.Drawing.Color.White
        Me.lblDATE.Location = New System.Drawing.Point(11, 5)
        Me.lblDATE.Name = "lblDATE"
        Me.lblDATE.Size = New System.Drawing.Size(120, 34)
        Me.lblDATE.TabIndex = 3853
        Me.lblDATE.Text = "集計日付"
        Me.lblDATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDATE1
        '
        Me.lblDATE1.BackColor = System.Drawing.Color.LightGray
        Me.lblDATE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDATE1.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.lblDATE1.ForeColor = System.Drawing.Color.Black
        Me.lblDATE1.Location = New System.Drawing.Point(136, 4)
        Me.lblDATE1.Name = "lblDATE1"
        Me.lblDATE1.Size = New System.Drawing.Size(184, 33)
        Me.lblDATE1.TabIndex = 10087
        Me.lblDATE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDATE2
        '
        Me.pnlDATE2.Controls.Add(Me.txtDATE2)
        Me.pnlDATE2.Controls.Add(Me.Label10)
        Me.pnlDATE2.Controls.Add(Me.lblDATE2)
        Me.pnlDATE2.Location = New System.Drawing.Point(318, 3)
        Me.pnlDATE2.Name = "pnlDATE2"
        Me.pnlDATE2.Size = New System.Drawing.Size(223, 38)
        Me.pnlDATE2.TabIndex = 10086
        '
        'txtDATE2
        '
        Me.txtDATE2.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE2.Font = New System.Drawing.Font("メイリオ", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE2.Location = New System.Drawing.Point(34, 1)
        Me.txtDATE2.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtDATE2.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtDATE2.Name = "txtDATE2"
        Me.txtDATE2.Size = New System.Drawing.Size(184, 33)
        Me.txtDATE2.TabIndex = 10085
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 28)
        Me.Label10.TabIndex = 10084
        Me.Label10.Text = "～"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDATE2
        '
        Me.lblDATE2.BackColor = System.Drawing.Color.LightGray
        Me.lblDATE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDATE2.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.lblDATE2.ForeColor = System.Drawing.Color.Black
        Me.lblDATE2.Location = New System.Drawing.Point(34, 1)
        Me.lblDATE2.Name = "lblDATE2"
        Me.lblDATE2.Size = New System.Drawing.Size(184, 33)
        Me.lblDATE2.TabIndex = 10088
        Me.lblDATE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlJITEN
        '
        Me.pnlJITEN.Controls.Add(Me.Label1)
        Me.pnlJITEN.Controls.Add(Me.cmbYYMM_MATSU)
        Me.pnlJITEN.Controls.Add(Me.Label11)
        Me.pnlJITEN.Location = New System.Drawing.Point(28, 26)
        Me.pnlJITEN.Name = "pnlJITEN"
        Me.pnlJITEN.Size = New System.Drawing.Size(506, 42)
        Me.pnlJITEN.TabIndex = 3883
        Me.pnlJITEN.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 34)
        Me.Label1.TabIndex = 3853
        Me.Label1.Text = "集計年月"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbYYMM_MATSU
        '
        Me.cmbYYMM_MATSU.BackColor = System.Drawing.Color.White
        Me.cmbYYMM_MATSU.DropDownHeight = 260
        Me.cmbYYMM_MATSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYYMM_MATSU.DropDownWidth = 135
        Me.cmbYYMM_MATSU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbYYMM_MATSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbYYMM_MATSU.FormattingEnabled = True
        Me.cmbYYMM_MATSU.IntegralHeight = False
        Me.cmbYYMM_MATSU.ItemHeight = 24
        Me.cmbYYMM_MATSU.Location = New System.Drawing.Point(138, 7)
        Me.cmbYYMM_MATSU.Name = "cmbYYMM_MATSU"
        Me.cmbYYMM_MATSU.Size = New System.Drawing.Size(140, 32)
        Me.cmbYYMM_MATSU.TabIndex = 3868
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(136, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 36)
        Me.Label11.TabIndex = 3869
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkTEST
        '
        Me.chkTEST.AutoSize = True
        Me.chkTEST.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTEST.Location = New System.Drawing.Point(232, 70)
        Me.chkTEST.Name = "chkTEST"
        Me.chkTEST.Size = New System.Drawing.Size(109, 28)
        Me.chkTEST.TabIndex = 3881
        Me.chkTEST.Text = "テスト印刷"
        Me.chkTEST.UseVisualStyleBackColor = True
        Me.chkTEST.Visible = False
        '
        'btnEXPORT
        '
        Me.btnEXPORT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEXPORT.Image = CType(resources.GetObject("btnEXPORT.Image"), System.Drawing.Image)
        Me.btnEXPORT.Location = New System.Drawing.Point(207, 316)
        Me.btnEXPORT.Name = "btnEXPORT"
        Me.btnEXPORT.Size = New System.Drawing.Size(120, 70)
        Me.btnEXPORT.TabIndex = 4019
        Me.btnEXPORT.UseVisualStyleBackColor = True
        Me.btnEXPORT.Visible = False
        '
        'btnPREVIEW
        '
        Me.btnPREVIEW.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPREVIEW.Image = CType(resources.GetObject("btnPREVIEW.Image"), System.Drawing.Image)
        Me.btnPREVIEW.Location = New System.Drawing.Point(487, 316)
        Me.btnPREVIEW.Name = "btnPREVIEW"
        Me.btnPREVIEW.Size = New System.Drawing.Size(120, 70)
        Me.btnPREVIEW.TabIndex = 4018
        Me.btnPREVIEW.UseVisualStyleBackColor = True
        '
        'btnPRINT
        '
        Me.btnPRINT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(347, 316)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 4017
        Me.btnPRINT.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'chkTOPSIZE
        '
        Me.chkTOPSIZE.AutoSize = True
        Me.chkTOPSIZE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTOPSIZE.Location = New System.Drawing.Point(357, 70)
        Me.chkTOPSIZE.Name = "chkTOPSIZE"
        Me.chkTOPSIZE.Size = New System.Drawing.Size(93, 28)
        Me.chkTOPSIZE.TabIndex = 3882
        Me.chkTOPSIZE.Text = "開始位置"
        Me.chkTOPSIZE.UseVisualStyleBackColor = True
        Me.chkTOPSIZE.Visible = False
        '
        'lblBAI1
        '
        Me.lblBAI1.BackColor = System.Drawing.Color.SteelBlue
        Me.lblBAI1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAI1.ForeColor = System.Drawing.Color.Black
        Me.lblBAI1.Location = New System.Drawing.Point(490, 290)
        Me.lblBAI1.Name = "lblBAI1"
        Me.lblBAI1.Size = New System.Drawing.Size(37, 18)
        Me.lblBAI1.TabIndex = 4021
        Me.lblBAI1.Text = "×1"
        Me.lblBAI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBAI2
        '
        Me.lblBAI2.BackColor = System.Drawing.Color.SteelBlue
        Me.lblBAI2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAI2.ForeColor = System.Drawing.Color.Black
        Me.lblBAI2.Location = New System.Drawing.Point(529, 290)
        Me.lblBAI2.Name = "lblBAI2"
        Me.lblBAI2.Size = New System.Drawing.Size(37, 18)
        Me.lblBAI2.TabIndex = 4022
        Me.lblBAI2.Text = "×1.5"
        Me.lblBAI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBAI3
        '
        Me.lblBAI3.BackColor = System.Drawing.Color.SteelBlue
        Me.lblBAI3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAI3.ForeColor = System.Drawing.Color.Black
        Me.lblBAI3.Location = New System.Drawing.Point(568, 290)
        Me.lblBAI3.Name = "lblBAI3"
        Me.lblBAI3.Size = New System.Drawing.Size(37, 18)
        Me.lblBAI3.TabIndex = 4023
        Me.lblBAI3.Text = "×2"
        Me.lblBAI3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm58月間実績帳票
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(678, 441)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblBAI3)
        Me.Controls.Add(Me.lblBAI2)
        Me.Controls.Add(Me.lblBAI1)
        Me.Controls.Add(Me.chkTOPSIZE)
        Me.Controls.Add(Me.chkTEST)
        Me.Controls.Add(Me.grpJYOKEN2)
        Me.Controls.Add(Me.btnEXPORT)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnPREVIEW)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm58月間実績帳票"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpJYOKEN2.ResumeLayout(False)
        Me.pnlSHISETSU.ResumeLayout(False)
        Me.pnlKURIKOSHI.ResumeLayout(False)
        Me.pnlKURIKOSHI.PerformLayout()
        Me.pnlKUBUN.ResumeLayout(False)
        Me.pnlKUBUN.PerformLayout()
        Me.pnlKIKAN.ResumeLayout(False)
        Me.pnlNENGETSU_TO.ResumeLayout(False)
        Me.pnlNENGETSU_TO.PerformLayout()
        Me.pnlDATE.ResumeLayout(False)
        Me.pnlDATE2.ResumeLayout(False)
        Me.pnlJITEN.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
