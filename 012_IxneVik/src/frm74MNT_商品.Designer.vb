Partial Class frm74MNT_商品
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm74MNT_商品))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnONRSVR_TOUROKU = New System.Windows.Forms.Button()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnBAIHEN = New System.Windows.Forms.Button()
        Me.pnlJYOGAI = New System.Windows.Forms.Panel()
        Me.chkJYOGAI = New System.Windows.Forms.CheckBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtKINOU04 = New System.Windows.Forms.TextBox()
        Me.txtBIKOU = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSETSUMEI = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnlHAKO = New System.Windows.Forms.Panel()
        Me.lblIRISU = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.txtHAKO = New System.Windows.Forms.TextBox()
        Me.lblHAKOMEI = New System.Windows.Forms.Label()
        Me.pnlGENKA = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtGENKA = New System.Windows.Forms.TextBox()
        Me.txtIRISU = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtHACHUSU = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtHACHUTEN = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmbSHIIRE = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.pnlBUNRUI3 = New System.Windows.Forms.Panel()
        Me.cmbBUNRUI3 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.pnlBUNRUI2 = New System.Windows.Forms.Panel()
        Me.cmbBUNRUI2 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtKINOU02 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpEDATE = New System.Windows.Forms.DateTimePicker()
        Me.dtpSDATE = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbBUNRUI = New System.Windows.Forms.ComboBox()
        Me.cmbBUMON = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblZEIRITSU = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtKINOU01 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtBAIKA = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKANA = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.txtKINOU03 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.pnlBAIKA2 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtTEIKA = New System.Windows.Forms.TextBox()
        Me.pnlBARA = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtBARA = New System.Windows.Forms.TextBox()
        Me.lblBARAMEI = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.pnlSIYOUBI = New System.Windows.Forms.Panel()
        Me.btnRIREKI = New System.Windows.Forms.Button()
        Me.lblSAISYU2 = New System.Windows.Forms.Label()
        Me.lblSURYO = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblSAISYU1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblBAIHEN_DATE = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtKENSAKU = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbBUMON2 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblKENSU = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnJAN_HENKO = New System.Windows.Forms.Button()
        Me.lblCD = New System.Windows.Forms.Label()
        Me.btnINSTORE = New System.Windows.Forms.Button()
        Me.btnINST_ADD = New System.Windows.Forms.Button()
        Me.lblSORT1 = New System.Windows.Forms.Label()
        Me.lblSORT2 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblJISSEKI = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cmbBUNRUI20 = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cmbBUNRUI22 = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.chkSYURYO = New System.Windows.Forms.CheckBox()
        Me.pnlBUNRUI22 = New System.Windows.Forms.Panel()
        Me.btnEXPORT = New System.Windows.Forms.Button()
        Me.btnIMPORT = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbJISSEKI = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.pnlJIKKOU = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.btnBCLIST = New System.Windows.Forms.Button()
        Me.btnSELFMEDI = New System.Windows.Forms.Button()
        Me.pnlKOSINCHU = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.timDIRECT = New System.Windows.Forms.Timer(Me.components)
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlJYOGAI.SuspendLayout()
        Me.pnlHAKO.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGENKA.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBUNRUI3.SuspendLayout()
        Me.pnlBUNRUI2.SuspendLayout()
        Me.pnlBAIKA2.SuspendLayout()
        Me.pnlBARA.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSIYOUBI.SuspendLayout()
        Me.pnlBUNRUI22.SuspendLayout()
        Me.pnlJIKKOU.SuspendLayout()
        Me.pnlKOSINCHU.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.btnONRSVR_TOUROKU)
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1365, 45)
        Me.Panel3.TabIndex = 4342
        '
        'btnONRSVR_TOUROKU
        '
        Me.btnONRSVR_TOUROKU.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnONRSVR_TOUROKU.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnONRSVR_TOUROKU.ForeColor = System.Drawing.Color.White
        Me.btnONRSVR_TOUROKU.Location = New System.Drawing.Point(1024, 4)
        Me.btnONRSVR_TOUROKU.Name = "btnONRSVR_TOUROKU"
        Me.btnONRSVR_TOUROKU.Size = New System.Drawing.Size(126, 36)
        Me.btnONRSVR_TOUROKU.TabIndex = 10264
        Me.btnONRSVR_TOUROKU.Text = "IxneVik サーバ登録"
        Me.btnONRSVR_TOUROKU.UseVisualStyleBackColor = False
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1306, 3)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10191
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "ＯＴＣ商品設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(770, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 21)
        Me.Label8.TabIndex = 4377
        Me.Label8.Text = "コード"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(916, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 512)
        Me.Label7.TabIndex = 4376
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(916, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 21)
        Me.Label5.TabIndex = 4369
        Me.Label5.Text = "商品名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1207, 63)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 4368
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 4375
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(900, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(477, 67)
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.lblUPDKBN.Size = New System.Drawing.Size(80, 30)
        Me.lblUPDKBN.TabIndex = 4373
        Me.lblUPDKBN.Text = "新規追加"
        Me.lblUPDKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHYOJI
        '
        Me.btnHYOJI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnHYOJI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHYOJI.Location = New System.Drawing.Point(317, 67)
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.btnHYOJI.Size = New System.Drawing.Size(74, 30)
        Me.btnHYOJI.TabIndex = 4367
        Me.btnHYOJI.Text = "表示"
        Me.btnHYOJI.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Controls.Add(Me.btnBAIHEN)
        Me.Panel1.Controls.Add(Me.pnlJYOGAI)
        Me.Panel1.Controls.Add(Me.txtKINOU04)
        Me.Panel1.Controls.Add(Me.txtBIKOU)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.txtSETSUMEI)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.pnlHAKO)
        Me.Panel1.Controls.Add(Me.pnlGENKA)
        Me.Panel1.Controls.Add(Me.txtIRISU)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.txtHACHUSU)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.txtHACHUTEN)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.cmbSHIIRE)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.lblMSG1)
        Me.Panel1.Controls.Add(Me.pnlBUNRUI3)
        Me.Panel1.Controls.Add(Me.pnlBUNRUI2)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtKINOU02)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.dtpEDATE)
        Me.Panel1.Controls.Add(Me.dtpSDATE)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cmbBUNRUI)
        Me.Panel1.Controls.Add(Me.cmbBUMON)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lblZEIRITSU)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtKINOU01)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtBAIKA)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtKANA)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnDELETE)
        Me.Panel1.Controls.Add(Me.btnCANCEL)
        Me.Panel1.Controls.Add(Me.btnUPDATE)
        Me.Panel1.Controls.Add(Me.txtNAME)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnTSUIKA)
        Me.Panel1.Controls.Add(Me.btnHENKO)
        Me.Panel1.Controls.Add(Me.txtKINOU03)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.pnlBAIKA2)
        Me.Panel1.Controls.Add(Me.pnlBARA)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.pnlSIYOUBI)
        Me.Panel1.Controls.Add(Me.lblBAIHEN_DATE)
        Me.Panel1.Location = New System.Drawing.Point(15, 115)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(745, 608)
        Me.Panel1.TabIndex = 4372
        '
        'btnBAIHEN
        '
        Me.btnBAIHEN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnBAIHEN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBAIHEN.Location = New System.Drawing.Point(622, 76)
        Me.btnBAIHEN.Name = "btnBAIHEN"
        Me.btnBAIHEN.Size = New System.Drawing.Size(116, 30)
        Me.btnBAIHEN.TabIndex = 10248
        Me.btnBAIHEN.Text = "売価変更予約"
        Me.btnBAIHEN.UseVisualStyleBackColor = False
        '
        'pnlJYOGAI
        '
        Me.pnlJYOGAI.Controls.Add(Me.chkJYOGAI)
        Me.pnlJYOGAI.Controls.Add(Me.Label63)
        Me.pnlJYOGAI.Controls.Add(Me.Label62)
        Me.pnlJYOGAI.Location = New System.Drawing.Point(533, 6)
        Me.pnlJYOGAI.Name = "pnlJYOGAI"
        Me.pnlJYOGAI.Size = New System.Drawing.Size(205, 38)
        Me.pnlJYOGAI.TabIndex = 10247
        Me.pnlJYOGAI.Visible = False
        '
        'chkJYOGAI
        '
        Me.chkJYOGAI.AutoSize = True
        Me.chkJYOGAI.BackColor = System.Drawing.Color.White
        Me.chkJYOGAI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkJYOGAI.Location = New System.Drawing.Point(144, 9)
        Me.chkJYOGAI.Name = "chkJYOGAI"
        Me.chkJYOGAI.Size = New System.Drawing.Size(51, 22)
        Me.chkJYOGAI.TabIndex = 10246
        Me.chkJYOGAI.Text = "する"
        Me.chkJYOGAI.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(135, 4)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(65, 30)
        Me.Label63.TabIndex = 10245
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.SteelBlue
        Me.Label62.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(3, 4)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(127, 30)
        Me.Label62.TabIndex = 10244
        Me.Label62.Text = "共通マスタから除外"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKINOU04
        '
        Me.txtKINOU04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKINOU04.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKINOU04.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKINOU04.Location = New System.Drawing.Point(125, 273)
        Me.txtKINOU04.MaxLength = 1
        Me.txtKINOU04.Multiline = True
        Me.txtKINOU04.Name = "txtKINOU04"
        Me.txtKINOU04.Size = New System.Drawing.Size(34, 30)
        Me.txtKINOU04.TabIndex = 10241
        Me.txtKINOU04.Text = "1"
        Me.txtKINOU04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBIKOU
        '
        Me.txtBIKOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBIKOU.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBIKOU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBIKOU.Location = New System.Drawing.Point(125, 409)
        Me.txtBIKOU.MaxLength = 250
        Me.txtBIKOU.Name = "txtBIKOU"
        Me.txtBIKOU.Size = New System.Drawing.Size(504, 20)
        Me.txtBIKOU.TabIndex = 10240
        Me.txtBIKOU.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(11, 409)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 20)
        Me.Label37.TabIndex = 10239
        Me.Label37.Text = "備　　考"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSETSUMEI
        '
        Me.txtSETSUMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSETSUMEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSETSUMEI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSETSUMEI.Location = New System.Drawing.Point(340, 222)
        Me.txtSETSUMEI.MaxLength = 250
        Me.txtSETSUMEI.Multiline = True
        Me.txtSETSUMEI.Name = "txtSETSUMEI"
        Me.txtSETSUMEI.Size = New System.Drawing.Size(383, 30)
        Me.txtSETSUMEI.TabIndex = 4382
        Me.txtSETSUMEI.Text = "ｱｱｱｱｱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "iiiii"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(282, 223)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 18)
        Me.Label22.TabIndex = 4383
        Me.Label22.Text = "文書URL"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlHAKO
        '
        Me.pnlHAKO.Controls.Add(Me.lblIRISU)
        Me.pnlHAKO.Controls.Add(Me.Label35)
        Me.pnlHAKO.Controls.Add(Me.PictureBox4)
        Me.pnlHAKO.Controls.Add(Me.txtHAKO)
        Me.pnlHAKO.Controls.Add(Me.lblHAKOMEI)
        Me.pnlHAKO.Location = New System.Drawing.Point(6, 372)
        Me.pnlHAKO.Name = "pnlHAKO"
        Me.pnlHAKO.Size = New System.Drawing.Size(545, 34)
        Me.pnlHAKO.TabIndex = 4381
        '
        'lblIRISU
        '
        Me.lblIRISU.AutoSize = True
        Me.lblIRISU.BackColor = System.Drawing.Color.Transparent
        Me.lblIRISU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIRISU.ForeColor = System.Drawing.Color.Black
        Me.lblIRISU.Location = New System.Drawing.Point(470, 7)
        Me.lblIRISU.Name = "lblIRISU"
        Me.lblIRISU.Size = New System.Drawing.Size(40, 24)
        Me.lblIRISU.TabIndex = 4379
        Me.lblIRISU.Text = "999"
        Me.lblIRISU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(416, 9)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 18)
        Me.Label35.TabIndex = 4378
        Me.Label35.Text = "箱入数："
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(108, 30)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 4376
        Me.PictureBox4.TabStop = False
        '
        'txtHAKO
        '
        Me.txtHAKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHAKO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHAKO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHAKO.Location = New System.Drawing.Point(119, 2)
        Me.txtHAKO.MaxLength = 16
        Me.txtHAKO.Name = "txtHAKO"
        Me.txtHAKO.Size = New System.Drawing.Size(155, 30)
        Me.txtHAKO.TabIndex = 4375
        Me.txtHAKO.Text = "9999999999999999"
        '
        'lblHAKOMEI
        '
        Me.lblHAKOMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblHAKOMEI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHAKOMEI.ForeColor = System.Drawing.Color.Black
        Me.lblHAKOMEI.Location = New System.Drawing.Point(280, -4)
        Me.lblHAKOMEI.Name = "lblHAKOMEI"
        Me.lblHAKOMEI.Size = New System.Drawing.Size(138, 43)
        Me.lblHAKOMEI.TabIndex = 4377
        Me.lblHAKOMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblHAKOMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlGENKA
        '
        Me.pnlGENKA.Controls.Add(Me.PictureBox1)
        Me.pnlGENKA.Controls.Add(Me.txtGENKA)
        Me.pnlGENKA.Location = New System.Drawing.Point(413, 76)
        Me.pnlGENKA.Name = "pnlGENKA"
        Me.pnlGENKA.Size = New System.Drawing.Size(205, 30)
        Me.pnlGENKA.TabIndex = 97
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 96
        Me.PictureBox1.TabStop = False
        '
        'txtGENKA
        '
        Me.txtGENKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGENKA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGENKA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGENKA.Location = New System.Drawing.Point(96, 0)
        Me.txtGENKA.MaxLength = 10
        Me.txtGENKA.Multiline = True
        Me.txtGENKA.Name = "txtGENKA"
        Me.txtGENKA.Size = New System.Drawing.Size(106, 30)
        Me.txtGENKA.TabIndex = 68
        Me.txtGENKA.Text = "999,999"
        Me.txtGENKA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIRISU
        '
        Me.txtIRISU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIRISU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIRISU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIRISU.Location = New System.Drawing.Point(125, 306)
        Me.txtIRISU.MaxLength = 3
        Me.txtIRISU.Multiline = True
        Me.txtIRISU.Name = "txtIRISU"
        Me.txtIRISU.Size = New System.Drawing.Size(53, 30)
        Me.txtIRISU.TabIndex = 88
        Me.txtIRISU.Text = "999"
        Me.txtIRISU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.SteelBlue
        Me.Label47.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(11, 306)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(107, 30)
        Me.Label47.TabIndex = 89
        Me.Label47.Text = "入   数"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHACHUSU
        '
        Me.txtHACHUSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHACHUSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHACHUSU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHACHUSU.Location = New System.Drawing.Point(259, 339)
        Me.txtHACHUSU.MaxLength = 3
        Me.txtHACHUSU.Multiline = True
        Me.txtHACHUSU.Name = "txtHACHUSU"
        Me.txtHACHUSU.Size = New System.Drawing.Size(53, 30)
        Me.txtHACHUSU.TabIndex = 86
        Me.txtHACHUSU.Text = "999"
        Me.txtHACHUSU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.SteelBlue
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(187, 339)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 30)
        Me.Label46.TabIndex = 87
        Me.Label46.Text = "発注数"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHACHUTEN
        '
        Me.txtHACHUTEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHACHUTEN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHACHUTEN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHACHUTEN.Location = New System.Drawing.Point(125, 339)
        Me.txtHACHUTEN.MaxLength = 3
        Me.txtHACHUTEN.Multiline = True
        Me.txtHACHUTEN.Name = "txtHACHUTEN"
        Me.txtHACHUTEN.Size = New System.Drawing.Size(53, 30)
        Me.txtHACHUTEN.TabIndex = 84
        Me.txtHACHUTEN.Text = "999"
        Me.txtHACHUTEN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.SteelBlue
        Me.Label45.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(11, 339)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(108, 30)
        Me.Label45.TabIndex = 85
        Me.Label45.Text = "発注点"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSHIIRE
        '
        Me.cmbSHIIRE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSHIIRE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSHIIRE.FormattingEnabled = True
        Me.cmbSHIIRE.Location = New System.Drawing.Point(429, 339)
        Me.cmbSHIIRE.Name = "cmbSHIIRE"
        Me.cmbSHIIRE.Size = New System.Drawing.Size(294, 31)
        Me.cmbSHIIRE.TabIndex = 82
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(333, 339)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 30)
        Me.Label44.TabIndex = 83
        Me.Label44.Text = "仕入先"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG1
        '
        Me.lblMSG1.AutoSize = True
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.Color.Red
        Me.lblMSG1.Location = New System.Drawing.Point(295, 48)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(295, 20)
        Me.lblMSG1.TabIndex = 81
        Me.lblMSG1.Text = "※商品名はＯＮレジサーバーから表示しています"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlBUNRUI3
        '
        Me.pnlBUNRUI3.Controls.Add(Me.cmbBUNRUI3)
        Me.pnlBUNRUI3.Controls.Add(Me.Label31)
        Me.pnlBUNRUI3.Location = New System.Drawing.Point(333, 175)
        Me.pnlBUNRUI3.Name = "pnlBUNRUI3"
        Me.pnlBUNRUI3.Size = New System.Drawing.Size(285, 32)
        Me.pnlBUNRUI3.TabIndex = 78
        '
        'cmbBUNRUI3
        '
        Me.cmbBUNRUI3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUNRUI3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUNRUI3.FormattingEnabled = True
        Me.cmbBUNRUI3.Location = New System.Drawing.Point(96, 0)
        Me.cmbBUNRUI3.Name = "cmbBUNRUI3"
        Me.cmbBUNRUI3.Size = New System.Drawing.Size(185, 31)
        Me.cmbBUNRUI3.TabIndex = 70
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 30)
        Me.Label31.TabIndex = 71
        Me.Label31.Text = "細分類"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBUNRUI2
        '
        Me.pnlBUNRUI2.Controls.Add(Me.cmbBUNRUI2)
        Me.pnlBUNRUI2.Controls.Add(Me.Label38)
        Me.pnlBUNRUI2.Location = New System.Drawing.Point(333, 142)
        Me.pnlBUNRUI2.Name = "pnlBUNRUI2"
        Me.pnlBUNRUI2.Size = New System.Drawing.Size(285, 34)
        Me.pnlBUNRUI2.TabIndex = 72
        '
        'cmbBUNRUI2
        '
        Me.cmbBUNRUI2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUNRUI2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUNRUI2.FormattingEnabled = True
        Me.cmbBUNRUI2.Location = New System.Drawing.Point(96, 0)
        Me.cmbBUNRUI2.Name = "cmbBUNRUI2"
        Me.cmbBUNRUI2.Size = New System.Drawing.Size(185, 31)
        Me.cmbBUNRUI2.TabIndex = 70
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.SteelBlue
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(90, 30)
        Me.Label38.TabIndex = 71
        Me.Label38.Text = "中分類"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(282, 206)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(416, 18)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "0:不要　1:要指導医薬品　2:第１類医薬品　3:濫用等のおそれのある医薬品"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(164, 212)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 24)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "販売時の説明（"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKINOU02
        '
        Me.txtKINOU02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKINOU02.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKINOU02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKINOU02.Location = New System.Drawing.Point(125, 209)
        Me.txtKINOU02.MaxLength = 1
        Me.txtKINOU02.Multiline = True
        Me.txtKINOU02.Name = "txtKINOU02"
        Me.txtKINOU02.Size = New System.Drawing.Size(34, 30)
        Me.txtKINOU02.TabIndex = 64
        Me.txtKINOU02.Text = "1"
        Me.txtKINOU02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(337, 434)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 24)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "～"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpEDATE
        '
        Me.dtpEDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEDATE.Location = New System.Drawing.Point(367, 431)
        Me.dtpEDATE.Name = "dtpEDATE"
        Me.dtpEDATE.Size = New System.Drawing.Size(209, 31)
        Me.dtpEDATE.TabIndex = 57
        '
        'dtpSDATE
        '
        Me.dtpSDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpSDATE.Location = New System.Drawing.Point(125, 431)
        Me.dtpSDATE.Name = "dtpSDATE"
        Me.dtpSDATE.Size = New System.Drawing.Size(209, 31)
        Me.dtpSDATE.TabIndex = 56
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(11, 432)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 30)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "使用期間"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBUNRUI
        '
        Me.cmbBUNRUI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUNRUI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUNRUI.FormattingEnabled = True
        Me.cmbBUNRUI.Location = New System.Drawing.Point(125, 142)
        Me.cmbBUNRUI.Name = "cmbBUNRUI"
        Me.cmbBUNRUI.Size = New System.Drawing.Size(185, 31)
        Me.cmbBUNRUI.TabIndex = 8
        '
        'cmbBUMON
        '
        Me.cmbBUMON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUMON.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUMON.FormattingEnabled = True
        Me.cmbBUMON.Location = New System.Drawing.Point(125, 108)
        Me.cmbBUMON.Name = "cmbBUMON"
        Me.cmbBUMON.Size = New System.Drawing.Size(185, 31)
        Me.cmbBUMON.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(333, 109)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 30)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "消費税率"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZEIRITSU
        '
        Me.lblZEIRITSU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblZEIRITSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIRITSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIRITSU.ForeColor = System.Drawing.Color.Black
        Me.lblZEIRITSU.Location = New System.Drawing.Point(429, 109)
        Me.lblZEIRITSU.Name = "lblZEIRITSU"
        Me.lblZEIRITSU.Size = New System.Drawing.Size(106, 30)
        Me.lblZEIRITSU.TabIndex = 53
        Me.lblZEIRITSU.Text = "外税　8%"
        Me.lblZEIRITSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(164, 180)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 24)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "値引禁止"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKINOU01
        '
        Me.txtKINOU01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKINOU01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKINOU01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKINOU01.Location = New System.Drawing.Point(125, 177)
        Me.txtKINOU01.MaxLength = 1
        Me.txtKINOU01.Multiline = True
        Me.txtKINOU01.Name = "txtKINOU01"
        Me.txtKINOU01.Size = New System.Drawing.Size(34, 30)
        Me.txtKINOU01.TabIndex = 9
        Me.txtKINOU01.Text = "1"
        Me.txtKINOU01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(11, 177)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 30)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "機能区分"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(11, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 30)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "商品分類"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(11, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 30)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "部門"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBAIKA
        '
        Me.txtBAIKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBAIKA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBAIKA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBAIKA.Location = New System.Drawing.Point(125, 76)
        Me.txtBAIKA.MaxLength = 10
        Me.txtBAIKA.Multiline = True
        Me.txtBAIKA.Name = "txtBAIKA"
        Me.txtBAIKA.Size = New System.Drawing.Size(106, 30)
        Me.txtBAIKA.TabIndex = 6
        Me.txtBAIKA.Text = "999,999"
        Me.txtBAIKA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(11, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 30)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "売価"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(66, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "(検索用)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKANA
        '
        Me.txtKANA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKANA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANA.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKANA.Location = New System.Drawing.Point(125, 43)
        Me.txtKANA.MaxLength = 20
        Me.txtKANA.Multiline = True
        Me.txtKANA.Name = "txtKANA"
        Me.txtKANA.Size = New System.Drawing.Size(150, 30)
        Me.txtKANA.TabIndex = 5
        Me.txtKANA.Text = "ｱｱｱｱｱ"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 30)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = " カナ名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(448, 514)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 12
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(318, 514)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 11
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(578, 514)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 10
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'txtNAME
        '
        Me.txtNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNAME.Location = New System.Drawing.Point(125, 10)
        Me.txtNAME.MaxLength = 30
        Me.txtNAME.Multiline = True
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(396, 30)
        Me.txtNAME.TabIndex = 4
        Me.txtNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(11, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "商品名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(592, 493)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 39
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(613, 473)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 40
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'txtKINOU03
        '
        Me.txtKINOU03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKINOU03.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKINOU03.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKINOU03.Location = New System.Drawing.Point(125, 241)
        Me.txtKINOU03.MaxLength = 1
        Me.txtKINOU03.Multiline = True
        Me.txtKINOU03.Name = "txtKINOU03"
        Me.txtKINOU03.Size = New System.Drawing.Size(34, 30)
        Me.txtKINOU03.TabIndex = 62
        Me.txtKINOU03.Text = "1"
        Me.txtKINOU03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(227, 184)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(108, 18)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "（0:無効 1:有効）"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlBAIKA2
        '
        Me.pnlBAIKA2.Controls.Add(Me.Label52)
        Me.pnlBAIKA2.Controls.Add(Me.txtTEIKA)
        Me.pnlBAIKA2.Location = New System.Drawing.Point(240, 76)
        Me.pnlBAIKA2.Name = "pnlBAIKA2"
        Me.pnlBAIKA2.Size = New System.Drawing.Size(170, 30)
        Me.pnlBAIKA2.TabIndex = 95
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.SteelBlue
        Me.Label52.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(0, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(56, 30)
        Me.Label52.TabIndex = 92
        Me.Label52.Text = "定価"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTEIKA
        '
        Me.txtTEIKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTEIKA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTEIKA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTEIKA.Location = New System.Drawing.Point(60, 0)
        Me.txtTEIKA.MaxLength = 10
        Me.txtTEIKA.Multiline = True
        Me.txtTEIKA.Name = "txtTEIKA"
        Me.txtTEIKA.Size = New System.Drawing.Size(106, 30)
        Me.txtTEIKA.TabIndex = 91
        Me.txtTEIKA.Text = "999,999"
        Me.txtTEIKA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlBARA
        '
        Me.pnlBARA.Controls.Add(Me.PictureBox3)
        Me.pnlBARA.Controls.Add(Me.txtBARA)
        Me.pnlBARA.Controls.Add(Me.lblBARAMEI)
        Me.pnlBARA.Location = New System.Drawing.Point(186, 305)
        Me.pnlBARA.Name = "pnlBARA"
        Me.pnlBARA.Size = New System.Drawing.Size(547, 32)
        Me.pnlBARA.TabIndex = 4380
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(108, 30)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 4373
        Me.PictureBox3.TabStop = False
        '
        'txtBARA
        '
        Me.txtBARA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBARA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBARA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBARA.Location = New System.Drawing.Point(115, 0)
        Me.txtBARA.MaxLength = 16
        Me.txtBARA.Name = "txtBARA"
        Me.txtBARA.Size = New System.Drawing.Size(155, 30)
        Me.txtBARA.TabIndex = 4371
        Me.txtBARA.Text = "9999999999999999"
        '
        'lblBARAMEI
        '
        Me.lblBARAMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblBARAMEI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARAMEI.ForeColor = System.Drawing.Color.Black
        Me.lblBARAMEI.Location = New System.Drawing.Point(277, 3)
        Me.lblBARAMEI.Name = "lblBARAMEI"
        Me.lblBARAMEI.Size = New System.Drawing.Size(258, 22)
        Me.lblBARAMEI.TabIndex = 4374
        Me.lblBARAMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblBARAMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(722, 212)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 24)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "）"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(164, 246)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 24)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "ｾﾙﾌﾒﾃﾞｨｹｰｼｮﾝ税制"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(297, 251)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 18)
        Me.Label43.TabIndex = 80
        Me.Label43.Text = "（0:対象外 1:対象）"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(165, 276)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(218, 24)
        Me.Label48.TabIndex = 10242
        Me.Label48.Text = "在庫管理画面・帳票への表示"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(373, 280)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 18)
        Me.Label49.TabIndex = 10243
        Me.Label49.Text = "（0:する 1:しない）"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSIYOUBI
        '
        Me.pnlSIYOUBI.Controls.Add(Me.btnRIREKI)
        Me.pnlSIYOUBI.Controls.Add(Me.lblSAISYU2)
        Me.pnlSIYOUBI.Controls.Add(Me.lblSURYO)
        Me.pnlSIYOUBI.Controls.Add(Me.Label42)
        Me.pnlSIYOUBI.Controls.Add(Me.Label53)
        Me.pnlSIYOUBI.Controls.Add(Me.lblSAISYU1)
        Me.pnlSIYOUBI.Controls.Add(Me.Label30)
        Me.pnlSIYOUBI.Location = New System.Drawing.Point(10, 465)
        Me.pnlSIYOUBI.Name = "pnlSIYOUBI"
        Me.pnlSIYOUBI.Size = New System.Drawing.Size(483, 53)
        Me.pnlSIYOUBI.TabIndex = 77
        '
        'btnRIREKI
        '
        Me.btnRIREKI.BackColor = System.Drawing.Color.DarkBlue
        Me.btnRIREKI.ForeColor = System.Drawing.Color.White
        Me.btnRIREKI.Location = New System.Drawing.Point(179, 26)
        Me.btnRIREKI.Name = "btnRIREKI"
        Me.btnRIREKI.Size = New System.Drawing.Size(42, 26)
        Me.btnRIREKI.TabIndex = 10247
        Me.btnRIREKI.Text = "履歴"
        Me.btnRIREKI.UseVisualStyleBackColor = False
        '
        'lblSAISYU2
        '
        Me.lblSAISYU2.BackColor = System.Drawing.Color.Transparent
        Me.lblSAISYU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSAISYU2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSAISYU2.ForeColor = System.Drawing.Color.Black
        Me.lblSAISYU2.Location = New System.Drawing.Point(361, 0)
        Me.lblSAISYU2.Name = "lblSAISYU2"
        Me.lblSAISYU2.Size = New System.Drawing.Size(106, 24)
        Me.lblSAISYU2.TabIndex = 76
        Me.lblSAISYU2.Text = "9999/99/99"
        Me.lblSAISYU2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSURYO
        '
        Me.lblSURYO.BackColor = System.Drawing.Color.Transparent
        Me.lblSURYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSURYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSURYO.ForeColor = System.Drawing.Color.Black
        Me.lblSURYO.Location = New System.Drawing.Point(115, 27)
        Me.lblSURYO.Name = "lblSURYO"
        Me.lblSURYO.Size = New System.Drawing.Size(64, 24)
        Me.lblSURYO.TabIndex = 10245
        Me.lblSURYO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.Label42.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(250, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(108, 24)
        Me.Label42.TabIndex = 75
        Me.Label42.Text = "最終棚卸日"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.SteelBlue
        Me.Label53.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(1, 27)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(108, 24)
        Me.Label53.TabIndex = 10244
        Me.Label53.Text = "販売数(1年)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSAISYU1
        '
        Me.lblSAISYU1.BackColor = System.Drawing.Color.Transparent
        Me.lblSAISYU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSAISYU1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSAISYU1.ForeColor = System.Drawing.Color.Black
        Me.lblSAISYU1.Location = New System.Drawing.Point(115, 0)
        Me.lblSAISYU1.Name = "lblSAISYU1"
        Me.lblSAISYU1.Size = New System.Drawing.Size(106, 24)
        Me.lblSAISYU1.TabIndex = 74
        Me.lblSAISYU1.Text = "9999/99/99"
        Me.lblSAISYU1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(1, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(108, 24)
        Me.Label30.TabIndex = 73
        Me.Label30.Text = "最終売上日"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBAIHEN_DATE
        '
        Me.lblBAIHEN_DATE.AutoSize = True
        Me.lblBAIHEN_DATE.BackColor = System.Drawing.Color.Transparent
        Me.lblBAIHEN_DATE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAIHEN_DATE.ForeColor = System.Drawing.Color.Red
        Me.lblBAIHEN_DATE.Location = New System.Drawing.Point(636, 104)
        Me.lblBAIHEN_DATE.Name = "lblBAIHEN_DATE"
        Me.lblBAIHEN_DATE.Size = New System.Drawing.Size(87, 20)
        Me.lblBAIHEN_DATE.TabIndex = 10249
        Me.lblBAIHEN_DATE.Text = "yyyy/MM/dd"
        Me.lblBAIHEN_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(15, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1330, 2)
        Me.Label3.TabIndex = 4371
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCODE
        '
        Me.txtCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCODE.Location = New System.Drawing.Point(140, 67)
        Me.txtCODE.MaxLength = 16
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Size = New System.Drawing.Size(155, 30)
        Me.txtCODE.TabIndex = 4366
        Me.txtCODE.Text = "9999999999999999"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 4370
        Me.Label2.Text = "商品コード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKENSAKU
        '
        Me.txtKENSAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKENSAKU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKENSAKU.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKENSAKU.Location = New System.Drawing.Point(879, 151)
        Me.txtKENSAKU.MaxLength = 10
        Me.txtKENSAKU.Multiline = True
        Me.txtKENSAKU.Name = "txtKENSAKU"
        Me.txtKENSAKU.Size = New System.Drawing.Size(56, 26)
        Me.txtKENSAKU.TabIndex = 55
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Image = CType(resources.GetObject("Label12.Image"), System.Drawing.Image)
        Me.Label12.Location = New System.Drawing.Point(837, 151)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 28)
        Me.Label12.TabIndex = 56
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKENSAKU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.ForeColor = System.Drawing.Color.White
        Me.btnKENSAKU.Location = New System.Drawing.Point(937, 150)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(46, 32)
        Me.btnKENSAKU.TabIndex = 4378
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(770, 116)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 28)
        Me.Label13.TabIndex = 4379
        Me.Label13.Text = "部門選択"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBUMON2
        '
        Me.cmbBUMON2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUMON2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUMON2.FormattingEnabled = True
        Me.cmbBUMON2.Location = New System.Drawing.Point(837, 117)
        Me.cmbBUMON2.Name = "cmbBUMON2"
        Me.cmbBUMON2.Size = New System.Drawing.Size(119, 26)
        Me.cmbBUMON2.TabIndex = 55
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(1165, 208)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1, 512)
        Me.Label24.TabIndex = 4380
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(1165, 188)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 21)
        Me.Label25.TabIndex = 4381
        Me.Label25.Text = "部門"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(836, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(121, 28)
        Me.Label26.TabIndex = 4382
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(1237, 188)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 21)
        Me.Label33.TabIndex = 4389
        Me.Label33.Text = "ｾﾙﾌ"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(1319, 188)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 21)
        Me.Label27.TabIndex = 4392
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.SteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(1206, 208)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(1, 512)
        Me.Label34.TabIndex = 4393
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(1269, 208)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(1, 512)
        Me.Label36.TabIndex = 4395
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(771, 150)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(27, 11)
        Me.Label39.TabIndex = 10191
        Me.Label39.Text = "件数"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKENSU
        '
        Me.lblKENSU.BackColor = System.Drawing.Color.Transparent
        Me.lblKENSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU.ForeColor = System.Drawing.Color.Black
        Me.lblKENSU.Location = New System.Drawing.Point(770, 161)
        Me.lblKENSU.Name = "lblKENSU"
        Me.lblKENSU.Size = New System.Drawing.Size(60, 18)
        Me.lblKENSU.TabIndex = 10192
        Me.lblKENSU.Text = "9999"
        Me.lblKENSU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(1237, 208)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(1, 512)
        Me.Label40.TabIndex = 10194
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(1206, 188)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 21)
        Me.Label29.TabIndex = 10195
        Me.Label29.Text = "販"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnPRINT.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.ForeColor = System.Drawing.Color.White
        Me.btnPRINT.Location = New System.Drawing.Point(687, 63)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(130, 36)
        Me.btnPRINT.TabIndex = 10196
        Me.btnPRINT.Text = "一覧表印刷（F4）"
        Me.btnPRINT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'btnJAN_HENKO
        '
        Me.btnJAN_HENKO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnJAN_HENKO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnJAN_HENKO.Location = New System.Drawing.Point(346, 87)
        Me.btnJAN_HENKO.Name = "btnJAN_HENKO"
        Me.btnJAN_HENKO.Size = New System.Drawing.Size(128, 30)
        Me.btnJAN_HENKO.TabIndex = 10198
        Me.btnJAN_HENKO.Text = "商品コードの変更"
        Me.btnJAN_HENKO.UseVisualStyleBackColor = False
        '
        'lblCD
        '
        Me.lblCD.AutoSize = True
        Me.lblCD.BackColor = System.Drawing.Color.Transparent
        Me.lblCD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCD.ForeColor = System.Drawing.Color.Black
        Me.lblCD.Location = New System.Drawing.Point(295, 70)
        Me.lblCD.Name = "lblCD"
        Me.lblCD.Size = New System.Drawing.Size(19, 23)
        Me.lblCD.TabIndex = 10199
        Me.lblCD.Text = "9"
        Me.lblCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnINSTORE
        '
        Me.btnINSTORE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnINSTORE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnINSTORE.ForeColor = System.Drawing.Color.White
        Me.btnINSTORE.Location = New System.Drawing.Point(985, 150)
        Me.btnINSTORE.Name = "btnINSTORE"
        Me.btnINSTORE.Size = New System.Drawing.Size(74, 32)
        Me.btnINSTORE.TabIndex = 10200
        Me.btnINSTORE.Text = "ｲﾝｽﾄｱ検索"
        Me.btnINSTORE.UseVisualStyleBackColor = False
        '
        'btnINST_ADD
        '
        Me.btnINST_ADD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnINST_ADD.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnINST_ADD.Location = New System.Drawing.Point(400, 67)
        Me.btnINST_ADD.Name = "btnINST_ADD"
        Me.btnINST_ADD.Size = New System.Drawing.Size(74, 30)
        Me.btnINST_ADD.TabIndex = 10201
        Me.btnINST_ADD.Text = "ｲﾝｽﾄｱ表示"
        Me.btnINST_ADD.UseVisualStyleBackColor = False
        '
        'lblSORT1
        '
        Me.lblSORT1.AutoSize = True
        Me.lblSORT1.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSORT1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSORT1.ForeColor = System.Drawing.Color.Black
        Me.lblSORT1.Location = New System.Drawing.Point(892, 189)
        Me.lblSORT1.Name = "lblSORT1"
        Me.lblSORT1.Size = New System.Drawing.Size(20, 18)
        Me.lblSORT1.TabIndex = 10239
        Me.lblSORT1.Text = "▼"
        Me.lblSORT1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSORT2
        '
        Me.lblSORT2.AutoSize = True
        Me.lblSORT2.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSORT2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSORT2.ForeColor = System.Drawing.Color.Black
        Me.lblSORT2.Location = New System.Drawing.Point(1139, 190)
        Me.lblSORT2.Name = "lblSORT2"
        Me.lblSORT2.Size = New System.Drawing.Size(20, 18)
        Me.lblSORT2.TabIndex = 10240
        Me.lblSORT2.Text = "▼"
        Me.lblSORT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.SteelBlue
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(1319, 209)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(1, 512)
        Me.Label50.TabIndex = 10241
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJISSEKI
        '
        Me.lblJISSEKI.BackColor = System.Drawing.Color.SteelBlue
        Me.lblJISSEKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJISSEKI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJISSEKI.ForeColor = System.Drawing.Color.White
        Me.lblJISSEKI.Location = New System.Drawing.Point(1269, 188)
        Me.lblJISSEKI.Name = "lblJISSEKI"
        Me.lblJISSEKI.Size = New System.Drawing.Size(51, 21)
        Me.lblJISSEKI.TabIndex = 10242
        Me.lblJISSEKI.Text = "販売数"
        Me.lblJISSEKI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.SteelBlue
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(962, 116)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(64, 28)
        Me.Label56.TabIndex = 10244
        Me.Label56.Text = "商品分類"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.SteelBlue
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(1, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(64, 28)
        Me.Label58.TabIndex = 10247
        Me.Label58.Text = "中分類"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBUNRUI20
        '
        Me.cmbBUNRUI20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUNRUI20.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUNRUI20.FormattingEnabled = True
        Me.cmbBUNRUI20.Location = New System.Drawing.Point(1029, 117)
        Me.cmbBUNRUI20.Name = "cmbBUNRUI20"
        Me.cmbBUNRUI20.Size = New System.Drawing.Size(119, 26)
        Me.cmbBUNRUI20.TabIndex = 10248
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.White
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(1028, 116)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(121, 28)
        Me.Label55.TabIndex = 10249
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBUNRUI22
        '
        Me.cmbBUNRUI22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUNRUI22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUNRUI22.FormattingEnabled = True
        Me.cmbBUNRUI22.Location = New System.Drawing.Point(68, 1)
        Me.cmbBUNRUI22.Name = "cmbBUNRUI22"
        Me.cmbBUNRUI22.Size = New System.Drawing.Size(121, 26)
        Me.cmbBUNRUI22.TabIndex = 10250
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(67, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(123, 28)
        Me.Label57.TabIndex = 10251
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.SteelBlue
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Image = CType(resources.GetObject("Label59.Image"), System.Drawing.Image)
        Me.Label59.Location = New System.Drawing.Point(1194, 151)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(67, 28)
        Me.Label59.TabIndex = 10252
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.White
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(1264, 151)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(70, 28)
        Me.Label60.TabIndex = 10253
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSYURYO
        '
        Me.chkSYURYO.AutoSize = True
        Me.chkSYURYO.BackColor = System.Drawing.Color.White
        Me.chkSYURYO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSYURYO.Location = New System.Drawing.Point(1268, 155)
        Me.chkSYURYO.Name = "chkSYURYO"
        Me.chkSYURYO.Size = New System.Drawing.Size(63, 22)
        Me.chkSYURYO.TabIndex = 10254
        Me.chkSYURYO.Text = "しない"
        Me.chkSYURYO.UseVisualStyleBackColor = False
        '
        'pnlBUNRUI22
        '
        Me.pnlBUNRUI22.Controls.Add(Me.cmbBUNRUI22)
        Me.pnlBUNRUI22.Controls.Add(Me.Label57)
        Me.pnlBUNRUI22.Controls.Add(Me.Label58)
        Me.pnlBUNRUI22.Location = New System.Drawing.Point(1153, 116)
        Me.pnlBUNRUI22.Name = "pnlBUNRUI22"
        Me.pnlBUNRUI22.Size = New System.Drawing.Size(195, 28)
        Me.pnlBUNRUI22.TabIndex = 10255
        Me.pnlBUNRUI22.Visible = False
        '
        'btnEXPORT
        '
        Me.btnEXPORT.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnEXPORT.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEXPORT.ForeColor = System.Drawing.Color.White
        Me.btnEXPORT.Location = New System.Drawing.Point(1022, 63)
        Me.btnEXPORT.Name = "btnEXPORT"
        Me.btnEXPORT.Size = New System.Drawing.Size(85, 36)
        Me.btnEXPORT.TabIndex = 10256
        Me.btnEXPORT.Text = "エクスポート"
        Me.btnEXPORT.UseVisualStyleBackColor = False
        '
        'btnIMPORT
        '
        Me.btnIMPORT.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnIMPORT.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMPORT.ForeColor = System.Drawing.Color.White
        Me.btnIMPORT.Location = New System.Drawing.Point(1105, 63)
        Me.btnIMPORT.Name = "btnIMPORT"
        Me.btnIMPORT.Size = New System.Drawing.Size(85, 36)
        Me.btnIMPORT.TabIndex = 10257
        Me.btnIMPORT.Text = "インポート"
        Me.btnIMPORT.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(1065, 151)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 28)
        Me.Label41.TabIndex = 10258
        Me.Label41.Text = "実績表示"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbJISSEKI
        '
        Me.cmbJISSEKI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJISSEKI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbJISSEKI.FormattingEnabled = True
        Me.cmbJISSEKI.Location = New System.Drawing.Point(1132, 152)
        Me.cmbJISSEKI.Name = "cmbJISSEKI"
        Me.cmbJISSEKI.Size = New System.Drawing.Size(48, 26)
        Me.cmbJISSEKI.TabIndex = 10259
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(1131, 151)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(50, 28)
        Me.Label54.TabIndex = 10260
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlJIKKOU
        '
        Me.pnlJIKKOU.BackColor = System.Drawing.Color.Yellow
        Me.pnlJIKKOU.Controls.Add(Me.Label51)
        Me.pnlJIKKOU.Location = New System.Drawing.Point(569, 67)
        Me.pnlJIKKOU.Name = "pnlJIKKOU"
        Me.pnlJIKKOU.Size = New System.Drawing.Size(100, 30)
        Me.pnlJIKKOU.TabIndex = 72
        Me.pnlJIKKOU.Visible = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(13, 33)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(240, 36)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "インポート中"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBCLIST
        '
        Me.btnBCLIST.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnBCLIST.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBCLIST.ForeColor = System.Drawing.Color.White
        Me.btnBCLIST.Location = New System.Drawing.Point(823, 63)
        Me.btnBCLIST.Name = "btnBCLIST"
        Me.btnBCLIST.Size = New System.Drawing.Size(130, 36)
        Me.btnBCLIST.TabIndex = 10261
        Me.btnBCLIST.Text = "プライスカード印刷"
        Me.btnBCLIST.UseVisualStyleBackColor = False
        '
        'btnSELFMEDI
        '
        Me.btnSELFMEDI.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnSELFMEDI.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSELFMEDI.ForeColor = System.Drawing.Color.White
        Me.btnSELFMEDI.Image = CType(resources.GetObject("btnSELFMEDI.Image"), System.Drawing.Image)
        Me.btnSELFMEDI.Location = New System.Drawing.Point(959, 63)
        Me.btnSELFMEDI.Name = "btnSELFMEDI"
        Me.btnSELFMEDI.Size = New System.Drawing.Size(56, 36)
        Me.btnSELFMEDI.TabIndex = 10262
        Me.btnSELFMEDI.UseVisualStyleBackColor = False
        '
        'pnlKOSINCHU
        '
        Me.pnlKOSINCHU.BackColor = System.Drawing.Color.Yellow
        Me.pnlKOSINCHU.Controls.Add(Me.Label61)
        Me.pnlKOSINCHU.Controls.Add(Me.Label28)
        Me.pnlKOSINCHU.Location = New System.Drawing.Point(795, 323)
        Me.pnlKOSINCHU.Name = "pnlKOSINCHU"
        Me.pnlKOSINCHU.Size = New System.Drawing.Size(300, 120)
        Me.pnlKOSINCHU.TabIndex = 10263
        Me.pnlKOSINCHU.Visible = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(30, 60)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(240, 40)
        Me.Label61.TabIndex = 10244
        Me.Label61.Text = "しばらくお待ちください"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(30, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(240, 40)
        Me.Label28.TabIndex = 10243
        Me.Label28.Text = "更新中です"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(770, 208)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(569, 512)
        Me.lvwICHIRAN.TabIndex = 10264
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = False
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "コード"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 145
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "名前"
        Me.ColumnHeader8.Width = 250
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 31
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Width = 32
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 50
        '
        'frm74MNT_商品
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlKOSINCHU)
        Me.Controls.Add(Me.btnSELFMEDI)
        Me.Controls.Add(Me.btnBCLIST)
        Me.Controls.Add(Me.pnlJIKKOU)
        Me.Controls.Add(Me.cmbJISSEKI)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.btnIMPORT)
        Me.Controls.Add(Me.btnEXPORT)
        Me.Controls.Add(Me.pnlBUNRUI22)
        Me.Controls.Add(Me.lblKENSU)
        Me.Controls.Add(Me.chkSYURYO)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.cmbBUNRUI20)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.lblJISSEKI)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.lblSORT2)
        Me.Controls.Add(Me.lblSORT1)
        Me.Controls.Add(Me.btnINST_ADD)
        Me.Controls.Add(Me.btnINSTORE)
        Me.Controls.Add(Me.lblCD)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cmbBUMON2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnKENSAKU)
        Me.Controls.Add(Me.txtKENSAKU)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblUPDKBN)
        Me.Controls.Add(Me.btnHYOJI)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtCODE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnJAN_HENKO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm74MNT_商品"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlJYOGAI.ResumeLayout(False)
        Me.pnlJYOGAI.PerformLayout()
        Me.pnlHAKO.ResumeLayout(False)
        Me.pnlHAKO.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGENKA.ResumeLayout(False)
        Me.pnlGENKA.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBUNRUI3.ResumeLayout(False)
        Me.pnlBUNRUI2.ResumeLayout(False)
        Me.pnlBAIKA2.ResumeLayout(False)
        Me.pnlBAIKA2.PerformLayout()
        Me.pnlBARA.ResumeLayout(False)
        Me.pnlBARA.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSIYOUBI.ResumeLayout(False)
        Me.pnlBUNRUI22.ResumeLayout(False)
        Me.pnlJIKKOU.ResumeLayout(False)
        Me.pnlKOSINCHU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
