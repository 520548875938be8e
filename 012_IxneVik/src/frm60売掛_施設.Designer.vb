Partial Class frm60売掛_施設
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm60売掛_施設))
        Me.btnSEIKYU = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblBARHD = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblSSTNAM = New System.Windows.Forms.Label()
        Me.cmbSIMEYM = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTATEBAR = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnKANJYA = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbSIMEBI = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSETSUMEI = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblKAKOZAN = New System.Windows.Forms.Label()
        Me.lblKAKOSEN = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnKOUFURI = New System.Windows.Forms.Button()
        Me.btnSIMEBI = New System.Windows.Forms.Button()
        Me.btnMEISAI = New System.Windows.Forms.Button()
        Me.btnKANJYA2 = New System.Windows.Forms.Button()
        Me.btnKOUFURI_NYUKIN = New System.Windows.Forms.Button()
        Me.pnlJYOKEN = New System.Windows.Forms.Panel()
        Me.btnCHECK = New System.Windows.Forms.Button()
        Me.btnKAKEZAN = New System.Windows.Forms.Button()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSAIKEISAN = New System.Windows.Forms.Button()
        Me.lblKOUSIN = New System.Windows.Forms.Label()
        Me.btnCHOUSEI = New System.Windows.Forms.Button()
        Me.pnlRECOVER = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlJYOKEN.SuspendLayout()
        Me.pnlRECOVER.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSEIKYU
        '
        Me.btnSEIKYU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSEIKYU.Enabled = False
        Me.btnSEIKYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSEIKYU.Image = CType(resources.GetObject("btnSEIKYU.Image"), System.Drawing.Image)
        Me.btnSEIKYU.Location = New System.Drawing.Point(885, 570)
        Me.btnSEIKYU.Name = "btnSEIKYU"
        Me.btnSEIKYU.Size = New System.Drawing.Size(120, 70)
        Me.btnSEIKYU.TabIndex = 4066
        Me.btnSEIKYU.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(443, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 361)
        Me.Label4.TabIndex = 4065
        Me.Label4.Text = "cv"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBARHD
        '
        Me.lblBARHD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARHD.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD.Location = New System.Drawing.Point(950, 149)
        Me.lblBARHD.Name = "lblBARHD"
        Me.lblBARHD.Size = New System.Drawing.Size(22, 27)
        Me.lblBARHD.TabIndex = 4062
        Me.lblBARHD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(752, 149)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 27)
        Me.Label21.TabIndex = 4060
        Me.Label21.Text = "売掛残高"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(653, 149)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 27)
        Me.Label20.TabIndex = 4059
        Me.Label20.Text = "入金額"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(553, 149)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 27)
        Me.Label19.TabIndex = 4058
        Me.Label19.Text = "売掛金額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSTNAM
        '
        Me.lblSSTNAM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSSTNAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSSTNAM.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSTNAM.ForeColor = System.Drawing.Color.Black
        Me.lblSSTNAM.Location = New System.Drawing.Point(85, 149)
        Me.lblSSTNAM.Name = "lblSSTNAM"
        Me.lblSSTNAM.Size = New System.Drawing.Size(359, 27)
        Me.lblSSTNAM.TabIndex = 4056
        Me.lblSSTNAM.Text = "施設名称"
        Me.lblSSTNAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSIMEYM
        '
        Me.cmbSIMEYM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSIMEYM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSIMEYM.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSIMEYM.FormattingEnabled = True
        Me.cmbSIMEYM.Location = New System.Drawing.Point(380, 7)
        Me.cmbSIMEYM.Name = "cmbSIMEYM"
        Me.cmbSIMEYM.Size = New System.Drawing.Size(128, 31)
        Me.cmbSIMEYM.TabIndex = 4054
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(378, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 33)
        Me.Label14.TabIndex = 4053
        Me.Label14.Text = "c"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DimGray
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(851, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 361)
        Me.Label10.TabIndex = 4051
        Me.Label10.Text = "cvc"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DimGray
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(653, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1, 361)
        Me.Label5.TabIndex = 4048
        Me.Label5.Text = "cv"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTATEBAR
        '
        Me.lblTATEBAR.BackColor = System.Drawing.Color.DimGray
        Me.lblTATEBAR.ForeColor = System.Drawing.Color.White
        Me.lblTATEBAR.Location = New System.Drawing.Point(752, 175)
        Me.lblTATEBAR.Name = "lblTATEBAR"
        Me.lblTATEBAR.Size = New System.Drawing.Size(1, 361)
        Me.lblTATEBAR.TabIndex = 4047
        Me.lblTATEBAR.Text = "cv"
        Me.lblTATEBAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 50)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(267, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 33)
        Me.Label17.TabIndex = 4043
        Me.Label17.Text = "請求日"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1298, 30)
        Me.StatusStrip1.TabIndex = 4473
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(1155, 570)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 4474
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(975, 668)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(75, 23)
        Me.btnFOCUS.TabIndex = 0
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1299, 50)
        Me.Panel3.TabIndex = 4479
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1250, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(295, 36)
        Me.lblTITLE.TabIndex = 4011
        Me.lblTITLE.Text = "売掛管理／施設一覧"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNYUKIN
        '
        Me.btnNYUKIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNYUKIN.Enabled = False
        Me.btnNYUKIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNYUKIN.Image = CType(resources.GetObject("btnNYUKIN.Image"), System.Drawing.Image)
        Me.btnNYUKIN.Location = New System.Drawing.Point(1020, 570)
        Me.btnNYUKIN.Name = "btnNYUKIN"
        Me.btnNYUKIN.Size = New System.Drawing.Size(120, 70)
        Me.btnNYUKIN.TabIndex = 4480
        Me.btnNYUKIN.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DimGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(85, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 361)
        Me.Label9.TabIndex = 4050
        Me.Label9.Text = "cvc"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(40, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 27)
        Me.Label1.TabIndex = 4064
        Me.Label1.Text = "コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKANJYA
        '
        Me.btnKANJYA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKANJYA.Enabled = False
        Me.btnKANJYA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANJYA.Image = CType(resources.GetObject("btnKANJYA.Image"), System.Drawing.Image)
        Me.btnKANJYA.Location = New System.Drawing.Point(750, 570)
        Me.btnKANJYA.Name = "btnKANJYA"
        Me.btnKANJYA.Size = New System.Drawing.Size(120, 70)
        Me.btnKANJYA.TabIndex = 4481
        Me.btnKANJYA.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(553, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 361)
        Me.Label3.TabIndex = 4483
        Me.Label3.Text = "cv"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(503, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 27)
        Me.Label6.TabIndex = 4484
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(956, 543)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(320, 23)
        Me.Label7.TabIndex = 10179
        Me.Label7.Text = "機能ボタンは 施設 を選ぶと有効になります。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(443, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 27)
        Me.Label2.TabIndex = 10180
        Me.Label2.Text = "締日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DimGray
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(503, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 361)
        Me.Label8.TabIndex = 10181
        Me.Label8.Text = "cv"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSIMEBI
        '
        Me.cmbSIMEBI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSIMEBI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSIMEBI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSIMEBI.FormattingEnabled = True
        Me.cmbSIMEBI.Location = New System.Drawing.Point(120, 7)
        Me.cmbSIMEBI.Name = "cmbSIMEBI"
        Me.cmbSIMEBI.Size = New System.Drawing.Size(128, 31)
        Me.cmbSIMEBI.TabIndex = 10184
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(118, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 33)
        Me.Label11.TabIndex = 10183
        Me.Label11.Text = "c"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(7, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 33)
        Me.Label12.TabIndex = 10182
        Me.Label12.Text = "締日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSETSUMEI
        '
        Me.lblSETSUMEI.AutoSize = True
        Me.lblSETSUMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblSETSUMEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSETSUMEI.ForeColor = System.Drawing.Color.Black
        Me.lblSETSUMEI.Location = New System.Drawing.Point(43, 116)
        Me.lblSETSUMEI.Name = "lblSETSUMEI"
        Me.lblSETSUMEI.Size = New System.Drawing.Size(468, 28)
        Me.lblSETSUMEI.TabIndex = 10185
        Me.lblSETSUMEI.Text = "締日と請求年月日を選ぶと対象の施設を表示します。"
        Me.lblSETSUMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.White
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(9, 30)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(86, 22)
        Me.RadioButton1.TabIndex = 10188
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "売上計上日"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.White
        Me.RadioButton2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(9, 49)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(62, 22)
        Me.RadioButton2.TabIndex = 10189
        Me.RadioButton2.Text = "調剤日"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Location = New System.Drawing.Point(1162, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(127, 74)
        Me.Panel2.TabIndex = 10192
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 27)
        Me.Label16.TabIndex = 10186
        Me.Label16.Text = "表示基準"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(0, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 48)
        Me.Label18.TabIndex = 10187
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAKOZAN
        '
        Me.lblKAKOZAN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKAKOZAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKOZAN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKOZAN.ForeColor = System.Drawing.Color.Black
        Me.lblKAKOZAN.Location = New System.Drawing.Point(851, 149)
        Me.lblKAKOZAN.Name = "lblKAKOZAN"
        Me.lblKAKOZAN.Size = New System.Drawing.Size(100, 27)
        Me.lblKAKOZAN.TabIndex = 10193
        Me.lblKAKOZAN.Text = "過去売掛残高"
        Me.lblKAKOZAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAKOSEN
        '
        Me.lblKAKOSEN.BackColor = System.Drawing.Color.DimGray
        Me.lblKAKOSEN.ForeColor = System.Drawing.Color.White
        Me.lblKAKOSEN.Location = New System.Drawing.Point(950, 175)
        Me.lblKAKOSEN.Name = "lblKAKOSEN"
        Me.lblKAKOSEN.Size = New System.Drawing.Size(1, 361)
        Me.lblKAKOSEN.TabIndex = 10194
        Me.lblKAKOSEN.Text = "cvc"
        Me.lblKAKOSEN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Enabled = False
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(480, 570)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10245
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'btnKOUFURI
        '
        Me.btnKOUFURI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKOUFURI.Enabled = False
        Me.btnKOUFURI.Image = CType(resources.GetObject("btnKOUFURI.Image"), System.Drawing.Image)
        Me.btnKOUFURI.Location = New System.Drawing.Point(210, 570)
        Me.btnKOUFURI.Name = "btnKOUFURI"
        Me.btnKOUFURI.Size = New System.Drawing.Size(120, 70)
        Me.btnKOUFURI.TabIndex = 10246
        Me.btnKOUFURI.UseVisualStyleBackColor = False
        '
        'btnSIMEBI
        '
        Me.btnSIMEBI.BackColor = System.Drawing.SystemColors.Control
        Me.btnSIMEBI.Enabled = False
        Me.btnSIMEBI.Image = CType(resources.GetObject("btnSIMEBI.Image"), System.Drawing.Image)
        Me.btnSIMEBI.Location = New System.Drawing.Point(615, 570)
        Me.btnSIMEBI.Name = "btnSIMEBI"
        Me.btnSIMEBI.Size = New System.Drawing.Size(120, 70)
        Me.btnSIMEBI.TabIndex = 10247
        Me.btnSIMEBI.UseVisualStyleBackColor = False
        '
        'btnMEISAI
        '
        Me.btnMEISAI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMEISAI.Enabled = False
        Me.btnMEISAI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMEISAI.Image = CType(resources.GetObject("btnMEISAI.Image"), System.Drawing.Image)
        Me.btnMEISAI.Location = New System.Drawing.Point(844, 646)
        Me.btnMEISAI.Name = "btnMEISAI"
        Me.btnMEISAI.Size = New System.Drawing.Size(120, 70)
        Me.btnMEISAI.TabIndex = 10248
        Me.btnMEISAI.UseVisualStyleBackColor = False
        Me.btnMEISAI.Visible = False
        '
        'btnKANJYA2
        '
        Me.btnKANJYA2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKANJYA2.Enabled = False
        Me.btnKANJYA2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANJYA2.Image = CType(resources.GetObject("btnKANJYA2.Image"), System.Drawing.Image)
        Me.btnKANJYA2.Location = New System.Drawing.Point(750, 646)
        Me.btnKANJYA2.Name = "btnKANJYA2"
        Me.btnKANJYA2.Size = New System.Drawing.Size(120, 70)
        Me.btnKANJYA2.TabIndex = 10249
        Me.btnKANJYA2.UseVisualStyleBackColor = False
        Me.btnKANJYA2.Visible = False
        '
        'btnKOUFURI_NYUKIN
        '
        Me.btnKOUFURI_NYUKIN.BackColor = System.Drawing.SystemColors.Control
        Me.btnKOUFURI_NYUKIN.Enabled = False
        Me.btnKOUFURI_NYUKIN.Image = CType(resources.GetObject("btnKOUFURI_NYUKIN.Image"), System.Drawing.Image)
        Me.btnKOUFURI_NYUKIN.Location = New System.Drawing.Point(345, 570)
        Me.btnKOUFURI_NYUKIN.Name = "btnKOUFURI_NYUKIN"
        Me.btnKOUFURI_NYUKIN.Size = New System.Drawing.Size(120, 70)
        Me.btnKOUFURI_NYUKIN.TabIndex = 10250
        Me.btnKOUFURI_NYUKIN.UseVisualStyleBackColor = False
        '
        'pnlJYOKEN
        '
        Me.pnlJYOKEN.Controls.Add(Me.cmbSIMEBI)
        Me.pnlJYOKEN.Controls.Add(Me.Label11)
        Me.pnlJYOKEN.Controls.Add(Me.Label12)
        Me.pnlJYOKEN.Controls.Add(Me.cmbSIMEYM)
        Me.pnlJYOKEN.Controls.Add(Me.Label14)
        Me.pnlJYOKEN.Controls.Add(Me.Label17)
        Me.pnlJYOKEN.Location = New System.Drawing.Point(33, 67)
        Me.pnlJYOKEN.Name = "pnlJYOKEN"
        Me.pnlJYOKEN.Size = New System.Drawing.Size(520, 44)
        Me.pnlJYOKEN.TabIndex = 10251
        '
        'btnCHECK
        '
        Me.btnCHECK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCHECK.Enabled = False
        Me.btnCHECK.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCHECK.Image = CType(resources.GetObject("btnCHECK.Image"), System.Drawing.Image)
        Me.btnCHECK.Location = New System.Drawing.Point(1155, 467)
        Me.btnCHECK.Name = "btnCHECK"
        Me.btnCHECK.Size = New System.Drawing.Size(120, 70)
        Me.btnCHECK.TabIndex = 10252
        Me.btnCHECK.UseVisualStyleBackColor = False
        '
        'btnKAKEZAN
        '
        Me.btnKAKEZAN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKAKEZAN.Enabled = False
        Me.btnKAKEZAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKEZAN.Image = CType(resources.GetObject("btnKAKEZAN.Image"), System.Drawing.Image)
        Me.btnKAKEZAN.Location = New System.Drawing.Point(1155, 377)
        Me.btnKAKEZAN.Name = "btnKAKEZAN"
        Me.btnKAKEZAN.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKEZAN.TabIndex = 10253
        Me.btnKAKEZAN.UseVisualStyleBackColor = False
        '
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(40, 175)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(932, 361)
        Me.lvwICHIRAN.SmallImageList = Me.ImageList1
        Me.lvwICHIRAN.TabIndex = 10257
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = False
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "コード"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 45
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "名前"
        Me.ColumnHeader13.Width = 357
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 50
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 99
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 99
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 99
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 99
        '
        'btnSAIKEISAN
        '
        Me.btnSAIKEISAN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSAIKEISAN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSAIKEISAN.ForeColor = System.Drawing.Color.White
        Me.btnSAIKEISAN.Location = New System.Drawing.Point(171, 1)
        Me.btnSAIKEISAN.Name = "btnSAIKEISAN"
        Me.btnSAIKEISAN.Size = New System.Drawing.Size(120, 48)
        Me.btnSAIKEISAN.TabIndex = 10258
        Me.btnSAIKEISAN.Text = "過去売掛残高" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再計算"
        Me.btnSAIKEISAN.UseVisualStyleBackColor = False
        Me.btnSAIKEISAN.Visible = False
        '
        'lblKOUSIN
        '
        Me.lblKOUSIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblKOUSIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUSIN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOUSIN.Location = New System.Drawing.Point(401, 278)
        Me.lblKOUSIN.Name = "lblKOUSIN"
        Me.lblKOUSIN.Size = New System.Drawing.Size(396, 143)
        Me.lblKOUSIN.TabIndex = 10259
        Me.lblKOUSIN.Text = "過去の売掛残高" & Global.Microsoft.VisualBasic.ChrW(12288) & "更新中"
        Me.lblKOUSIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKOUSIN.Visible = False
        '
        'btnCHOUSEI
        '
        Me.btnCHOUSEI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCHOUSEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCHOUSEI.ForeColor = System.Drawing.Color.White
        Me.btnCHOUSEI.Location = New System.Drawing.Point(297, 1)
        Me.btnCHOUSEI.Name = "btnCHOUSEI"
        Me.btnCHOUSEI.Size = New System.Drawing.Size(120, 48)
        Me.btnCHOUSEI.TabIndex = 10260
        Me.btnCHOUSEI.Text = "売掛残高" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "強制消込"
        Me.btnCHOUSEI.UseVisualStyleBackColor = False
        Me.btnCHOUSEI.Visible = False
        '
        'pnlRECOVER
        '
        Me.pnlRECOVER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRECOVER.Controls.Add(Me.Button1)
        Me.pnlRECOVER.Controls.Add(Me.btnCHOUSEI)
        Me.pnlRECOVER.Controls.Add(Me.btnSAIKEISAN)
        Me.pnlRECOVER.Location = New System.Drawing.Point(582, 64)
        Me.pnlRECOVER.Name = "pnlRECOVER"
        Me.pnlRECOVER.Size = New System.Drawing.Size(438, 52)
        Me.pnlRECOVER.TabIndex = 10261
        Me.pnlRECOVER.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(29, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 48)
        Me.Button1.TabIndex = 10259
        Me.Button1.Text = "売掛入金明細" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リカバリ"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frm60売掛_施設
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1298, 698)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlRECOVER)
        Me.Controls.Add(Me.lblKOUSIN)
        Me.Controls.Add(Me.btnKAKEZAN)
        Me.Controls.Add(Me.btnCHECK)
        Me.Controls.Add(Me.pnlJYOKEN)
        Me.Controls.Add(Me.btnKOUFURI_NYUKIN)
        Me.Controls.Add(Me.btnSIMEBI)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.lblKAKOSEN)
        Me.Controls.Add(Me.lblKAKOZAN)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblSETSUMEI)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnKANJYA)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnSEIKYU)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblBARHD)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblSSTNAM)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTATEBAR)
        Me.Controls.Add(Me.btnNYUKIN)
        Me.Controls.Add(Me.btnKOUFURI)
        Me.Controls.Add(Me.btnMEISAI)
        Me.Controls.Add(Me.btnKANJYA2)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm60売掛_施設"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlJYOKEN.ResumeLayout(False)
        Me.pnlRECOVER.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
