Partial Class frm54OTC棚番登録
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm54OTC棚番登録))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnADD = New System.Windows.Forms.Button()
        Me.btnTDAN_UP = New System.Windows.Forms.Button()
        Me.btnTDAN_DWN = New System.Windows.Forms.Button()
        Me.btnTBAN_UP = New System.Windows.Forms.Button()
        Me.btnTBAN_DWN = New System.Windows.Forms.Button()
        Me.pnlTANAICHI = New System.Windows.Forms.Panel()
        Me.lblTANAICHI = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTANADAN = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblMODE2 = New System.Windows.Forms.Label()
        Me.pnlNAIYOU = New System.Windows.Forms.Panel()
        Me.pnlBUTTON = New System.Windows.Forms.Panel()
        Me.pnlIDO = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtIDO_DAN = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIDO_BAN = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnZAIUPD = New System.Windows.Forms.Button()
        Me.btnDANIDO = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.pnlSURYO = New System.Windows.Forms.Panel()
        Me.lblSURYO = New System.Windows.Forms.Label()
        Me.lblAIKO1 = New System.Windows.Forms.Label()
        Me.txtSURYO = New System.Windows.Forms.TextBox()
        Me.lblAIKO2 = New System.Windows.Forms.Label()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.txtJANCD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlSYOHIN = New System.Windows.Forms.Panel()
        Me.lblBUMON = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblSHIIRESAKI = New System.Windows.Forms.Label()
        Me.lblHINMEI = New System.Windows.Forms.Label()
        Me.lblGENKA = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblJANCD = New System.Windows.Forms.Label()
        Me.lblERRMSG2 = New System.Windows.Forms.Label()
        Me.txtTANABAN = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTANADAN = New System.Windows.Forms.Label()
        Me.lblTANABAN = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblMSG2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lvwTanaDataList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnlPFKEY = New System.Windows.Forms.Panel()
        Me.btnIMPORT = New System.Windows.Forms.Button()
        Me.btnCLEAR = New System.Windows.Forms.Button()
        Me.btnPRINT_MEISAI = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.lblZAIKO_NAME = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTANADATE = New System.Windows.Forms.Label()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.pnlREPDATE = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblPRDATE = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbPAGE = New System.Windows.Forms.ComboBox()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlTANAICHI.SuspendLayout()
        Me.pnlNAIYOU.SuspendLayout()
        Me.pnlBUTTON.SuspendLayout()
        Me.pnlIDO.SuspendLayout()
        Me.pnlSURYO.SuspendLayout()
        Me.pnlSYOHIN.SuspendLayout()
        Me.pnlPFKEY.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlREPDATE.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1365, 50)
        Me.Panel3.TabIndex = 10155
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(345, 5)
        Me.lblTITLE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(416, 45)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "棚番登録"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(67, 5)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(550, 45)
        Me.Label20.TabIndex = 4015
        Me.Label20.Text = "OTC・一般品在庫管理"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1316, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnADD)
        Me.Panel1.Controls.Add(Me.btnTDAN_UP)
        Me.Panel1.Controls.Add(Me.btnTDAN_DWN)
        Me.Panel1.Controls.Add(Me.btnTBAN_UP)
        Me.Panel1.Controls.Add(Me.btnTBAN_DWN)
        Me.Panel1.Controls.Add(Me.pnlTANAICHI)
        Me.Panel1.Controls.Add(Me.txtTANADAN)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lblMODE2)
        Me.Panel1.Controls.Add(Me.pnlNAIYOU)
        Me.Panel1.Controls.Add(Me.txtTANABAN)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblTANADAN)
        Me.Panel1.Controls.Add(Me.lblTANABAN)
        Me.Panel1.Location = New System.Drawing.Point(858, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(487, 427)
        Me.Panel1.TabIndex = 10262
        '
        'btnADD
        '
        Me.btnADD.BackColor = System.Drawing.Color.SteelBlue
        Me.btnADD.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnADD.ForeColor = System.Drawing.Color.White
        Me.btnADD.Location = New System.Drawing.Point(401, 48)
        Me.btnADD.Name = "btnADD"
        Me.btnADD.Size = New System.Drawing.Size(75, 35)
        Me.btnADD.TabIndex = 10283
        Me.btnADD.Text = "明細追加"
        Me.btnADD.UseVisualStyleBackColor = False
        '
        'btnTDAN_UP
        '
        Me.btnTDAN_UP.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTDAN_UP.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTDAN_UP.ForeColor = System.Drawing.Color.White
        Me.btnTDAN_UP.Location = New System.Drawing.Point(205, 48)
        Me.btnTDAN_UP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTDAN_UP.Name = "btnTDAN_UP"
        Me.btnTDAN_UP.Size = New System.Drawing.Size(33, 33)
        Me.btnTDAN_UP.TabIndex = 10280
        Me.btnTDAN_UP.Text = "＋"
        Me.btnTDAN_UP.UseVisualStyleBackColor = False
        '
        'btnTDAN_DWN
        '
        Me.btnTDAN_DWN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTDAN_DWN.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTDAN_DWN.ForeColor = System.Drawing.Color.White
        Me.btnTDAN_DWN.Location = New System.Drawing.Point(173, 48)
        Me.btnTDAN_DWN.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTDAN_DWN.Name = "btnTDAN_DWN"
        Me.btnTDAN_DWN.Size = New System.Drawing.Size(33, 33)
        Me.btnTDAN_DWN.TabIndex = 10279
        Me.btnTDAN_DWN.Text = "－"
        Me.btnTDAN_DWN.UseVisualStyleBackColor = False
        '
        'btnTBAN_UP
        '
        Me.btnTBAN_UP.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTBAN_UP.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTBAN_UP.ForeColor = System.Drawing.Color.White
        Me.btnTBAN_UP.Location = New System.Drawing.Point(205, 11)
        Me.btnTBAN_UP.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTBAN_UP.Name = "btnTBAN_UP"
        Me.btnTBAN_UP.Size = New System.Drawing.Size(33, 33)
        Me.btnTBAN_UP.TabIndex = 10278
        Me.btnTBAN_UP.Text = "＋"
        Me.btnTBAN_UP.UseVisualStyleBackColor = False
        '
        'btnTBAN_DWN
        '
        Me.btnTBAN_DWN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTBAN_DWN.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTBAN_DWN.ForeColor = System.Drawing.Color.White
        Me.btnTBAN_DWN.Location = New System.Drawing.Point(173, 11)
        Me.btnTBAN_DWN.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTBAN_DWN.Name = "btnTBAN_DWN"
        Me.btnTBAN_DWN.Size = New System.Drawing.Size(33, 33)
        Me.btnTBAN_DWN.TabIndex = 10277
        Me.btnTBAN_DWN.Text = "－"
        Me.btnTBAN_DWN.UseVisualStyleBackColor = False
        '
        'pnlTANAICHI
        '
        Me.pnlTANAICHI.Controls.Add(Me.lblTANAICHI)
        Me.pnlTANAICHI.Controls.Add(Me.Label4)
        Me.pnlTANAICHI.Location = New System.Drawing.Point(250, 49)
        Me.pnlTANAICHI.Name = "pnlTANAICHI"
        Me.pnlTANAICHI.Size = New System.Drawing.Size(146, 34)
        Me.pnlTANAICHI.TabIndex = 10189
        '
        'lblTANAICHI
        '
        Me.lblTANAICHI.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTANAICHI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANAICHI.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANAICHI.Location = New System.Drawing.Point(94, 0)
        Me.lblTANAICHI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTANAICHI.Name = "lblTANAICHI"
        Me.lblTANAICHI.Size = New System.Drawing.Size(50, 31)
        Me.lblTANAICHI.TabIndex = 10188
        Me.lblTANAICHI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 31)
        Me.Label4.TabIndex = 10187
        Me.Label4.Text = "棚位置"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTANADAN
        '
        Me.txtTANADAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTANADAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTANADAN.Location = New System.Drawing.Point(117, 49)
        Me.txtTANADAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTANADAN.MaxLength = 5
        Me.txtTANADAN.Name = "txtTANADAN"
        Me.txtTANADAN.Size = New System.Drawing.Size(50, 31)
        Me.txtTANADAN.TabIndex = 1
        Me.txtTANADAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(23, 49)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(92, 31)
        Me.Label19.TabIndex = 10185
        Me.Label19.Text = "棚段"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMODE2
        '
        Me.lblMODE2.BackColor = System.Drawing.Color.DarkSalmon
        Me.lblMODE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMODE2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMODE2.Location = New System.Drawing.Point(250, 12)
        Me.lblMODE2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMODE2.Name = "lblMODE2"
        Me.lblMODE2.Size = New System.Drawing.Size(92, 31)
        Me.lblMODE2.TabIndex = 10183
        Me.lblMODE2.Text = "追加"
        Me.lblMODE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlNAIYOU
        '
        Me.pnlNAIYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNAIYOU.Controls.Add(Me.pnlBUTTON)
        Me.pnlNAIYOU.Controls.Add(Me.pnlSURYO)
        Me.pnlNAIYOU.Controls.Add(Me.btnKENSAKU)
        Me.pnlNAIYOU.Controls.Add(Me.txtJANCD)
        Me.pnlNAIYOU.Controls.Add(Me.Label1)
        Me.pnlNAIYOU.Controls.Add(Me.pnlSYOHIN)
        Me.pnlNAIYOU.Controls.Add(Me.lblJANCD)
        Me.pnlNAIYOU.Controls.Add(Me.lblERRMSG2)
        Me.pnlNAIYOU.Location = New System.Drawing.Point(10, 89)
        Me.pnlNAIYOU.Name = "pnlNAIYOU"
        Me.pnlNAIYOU.Size = New System.Drawing.Size(463, 319)
        Me.pnlNAIYOU.TabIndex = 10174
        '
        'pnlBUTTON
        '
        Me.pnlBUTTON.Controls.Add(Me.pnlIDO)
        Me.pnlBUTTON.Controls.Add(Me.btnUP)
        Me.pnlBUTTON.Controls.Add(Me.btnDOWN)
        Me.pnlBUTTON.Controls.Add(Me.btnDELETE)
        Me.pnlBUTTON.Controls.Add(Me.btnZAIUPD)
        Me.pnlBUTTON.Controls.Add(Me.btnDANIDO)
        Me.pnlBUTTON.Controls.Add(Me.btnCANCEL)
        Me.pnlBUTTON.Location = New System.Drawing.Point(7, 154)
        Me.pnlBUTTON.Name = "pnlBUTTON"
        Me.pnlBUTTON.Size = New System.Drawing.Size(449, 160)
        Me.pnlBUTTON.TabIndex = 10187
        '
        'pnlIDO
        '
        Me.pnlIDO.Controls.Add(Me.Label31)
        Me.pnlIDO.Controls.Add(Me.txtIDO_DAN)
        Me.pnlIDO.Controls.Add(Me.Label2)
        Me.pnlIDO.Controls.Add(Me.txtIDO_BAN)
        Me.pnlIDO.Controls.Add(Me.Label17)
        Me.pnlIDO.Controls.Add(Me.Label26)
        Me.pnlIDO.Controls.Add(Me.Label30)
        Me.pnlIDO.Location = New System.Drawing.Point(304, 8)
        Me.pnlIDO.Name = "pnlIDO"
        Me.pnlIDO.Size = New System.Drawing.Size(123, 68)
        Me.pnlIDO.TabIndex = 10290
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Image = CType(resources.GetObject("Label31.Image"), System.Drawing.Image)
        Me.Label31.Location = New System.Drawing.Point(3, 4)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(33, 61)
        Me.Label31.TabIndex = 10289
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIDO_DAN
        '
        Me.txtIDO_DAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIDO_DAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIDO_DAN.Location = New System.Drawing.Point(76, 34)
        Me.txtIDO_DAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDO_DAN.MaxLength = 5
        Me.txtIDO_DAN.Name = "txtIDO_DAN"
        Me.txtIDO_DAN.Size = New System.Drawing.Size(45, 31)
        Me.txtIDO_DAN.TabIndex = 10284
        Me.txtIDO_DAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 31)
        Me.Label2.TabIndex = 10286
        Me.Label2.Text = "棚段"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIDO_BAN
        '
        Me.txtIDO_BAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIDO_BAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIDO_BAN.Location = New System.Drawing.Point(76, 4)
        Me.txtIDO_BAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIDO_BAN.MaxLength = 16
        Me.txtIDO_BAN.Name = "txtIDO_BAN"
        Me.txtIDO_BAN.Size = New System.Drawing.Size(45, 31)
        Me.txtIDO_BAN.TabIndex = 10283
        Me.txtIDO_BAN.Text = "123"
        Me.txtIDO_BAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(35, 4)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 31)
        Me.Label17.TabIndex = 10285
        Me.Label17.Text = "棚番"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(76, 34)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 31)
        Me.Label26.TabIndex = 10288
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(76, 4)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 31)
        Me.Label30.TabIndex = 10287
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.SystemColors.Control
        Me.btnUP.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Image = CType(resources.GetObject("btnUP.Image"), System.Drawing.Image)
        Me.btnUP.Location = New System.Drawing.Point(112, 6)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(80, 70)
        Me.btnUP.TabIndex = 10186
        Me.btnUP.TabStop = False
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.SystemColors.Control
        Me.btnDOWN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Image = CType(resources.GetObject("btnDOWN.Image"), System.Drawing.Image)
        Me.btnDOWN.Location = New System.Drawing.Point(27, 6)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(80, 70)
        Me.btnDOWN.TabIndex = 10185
        Me.btnDOWN.TabStop = False
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(167, 82)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(80, 70)
        Me.btnDELETE.TabIndex = 10169
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'btnZAIUPD
        '
        Me.btnZAIUPD.BackColor = System.Drawing.SystemColors.Control
        Me.btnZAIUPD.Image = CType(resources.GetObject("btnZAIUPD.Image"), System.Drawing.Image)
        Me.btnZAIUPD.Location = New System.Drawing.Point(307, 82)
        Me.btnZAIUPD.Name = "btnZAIUPD"
        Me.btnZAIUPD.Size = New System.Drawing.Size(120, 70)
        Me.btnZAIUPD.TabIndex = 10187
        Me.btnZAIUPD.UseVisualStyleBackColor = False
        '
        'btnDANIDO
        '
        Me.btnDANIDO.BackColor = System.Drawing.SystemColors.Control
        Me.btnDANIDO.Image = CType(resources.GetObject("btnDANIDO.Image"), System.Drawing.Image)
        Me.btnDANIDO.Location = New System.Drawing.Point(325, 87)
        Me.btnDANIDO.Name = "btnDANIDO"
        Me.btnDANIDO.Size = New System.Drawing.Size(120, 70)
        Me.btnDANIDO.TabIndex = 10188
        Me.btnDANIDO.UseVisualStyleBackColor = False
        Me.btnDANIDO.Visible = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(27, 82)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10171
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'pnlSURYO
        '
        Me.pnlSURYO.Controls.Add(Me.lblSURYO)
        Me.pnlSURYO.Controls.Add(Me.lblAIKO1)
        Me.pnlSURYO.Controls.Add(Me.txtSURYO)
        Me.pnlSURYO.Controls.Add(Me.lblAIKO2)
        Me.pnlSURYO.Location = New System.Drawing.Point(12, 113)
        Me.pnlSURYO.Name = "pnlSURYO"
        Me.pnlSURYO.Size = New System.Drawing.Size(444, 31)
        Me.pnlSURYO.TabIndex = 10184
        '
        'lblSURYO
        '
        Me.lblSURYO.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSURYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSURYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSURYO.Location = New System.Drawing.Point(94, 0)
        Me.lblSURYO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSURYO.Name = "lblSURYO"
        Me.lblSURYO.Size = New System.Drawing.Size(87, 31)
        Me.lblSURYO.TabIndex = 10189
        Me.lblSURYO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAIKO1
        '
        Me.lblAIKO1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblAIKO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAIKO1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAIKO1.Location = New System.Drawing.Point(0, 0)
        Me.lblAIKO1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAIKO1.Name = "lblAIKO1"
        Me.lblAIKO1.Size = New System.Drawing.Size(92, 31)
        Me.lblAIKO1.TabIndex = 10167
        Me.lblAIKO1.Text = "理論在庫数"
        Me.lblAIKO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSURYO
        '
        Me.txtSURYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSURYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSURYO.Location = New System.Drawing.Point(320, 0)
        Me.txtSURYO.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSURYO.MaxLength = 16
        Me.txtSURYO.Name = "txtSURYO"
        Me.txtSURYO.Size = New System.Drawing.Size(87, 31)
        Me.txtSURYO.TabIndex = 3
        Me.txtSURYO.Text = "12345"
        Me.txtSURYO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAIKO2
        '
        Me.lblAIKO2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblAIKO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAIKO2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAIKO2.Location = New System.Drawing.Point(226, 0)
        Me.lblAIKO2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAIKO2.Name = "lblAIKO2"
        Me.lblAIKO2.Size = New System.Drawing.Size(92, 31)
        Me.lblAIKO2.TabIndex = 10166
        Me.lblAIKO2.Text = "実在庫数"
        Me.lblAIKO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKENSAKU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.ForeColor = System.Drawing.Color.White
        Me.btnKENSAKU.Location = New System.Drawing.Point(324, 6)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(75, 35)
        Me.btnKENSAKU.TabIndex = 10183
        Me.btnKENSAKU.Text = "商品検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'txtJANCD
        '
        Me.txtJANCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJANCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJANCD.Location = New System.Drawing.Point(106, 8)
        Me.txtJANCD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJANCD.MaxLength = 16
        Me.txtJANCD.Name = "txtJANCD"
        Me.txtJANCD.Size = New System.Drawing.Size(210, 31)
        Me.txtJANCD.TabIndex = 2
        Me.txtJANCD.Text = "1234567890123456"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 31)
        Me.Label1.TabIndex = 10164
        Me.Label1.Text = "ＪＡＮコード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSYOHIN
        '
        Me.pnlSYOHIN.Controls.Add(Me.lblBUMON)
        Me.pnlSYOHIN.Controls.Add(Me.Label5)
        Me.pnlSYOHIN.Controls.Add(Me.Label27)
        Me.pnlSYOHIN.Controls.Add(Me.lblSHIIRESAKI)
        Me.pnlSYOHIN.Controls.Add(Me.lblHINMEI)
        Me.pnlSYOHIN.Controls.Add(Me.lblGENKA)
        Me.pnlSYOHIN.Controls.Add(Me.Label25)
        Me.pnlSYOHIN.Controls.Add(Me.Label24)
        Me.pnlSYOHIN.Controls.Add(Me.Label23)
        Me.pnlSYOHIN.Location = New System.Drawing.Point(7, 39)
        Me.pnlSYOHIN.Name = "pnlSYOHIN"
        Me.pnlSYOHIN.Size = New System.Drawing.Size(449, 72)
        Me.pnlSYOHIN.TabIndex = 10181
        '
        'lblBUMON
        '
        Me.lblBUMON.BackColor = System.Drawing.Color.Transparent
        Me.lblBUMON.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUMON.Location = New System.Drawing.Point(221, 24)
        Me.lblBUMON.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBUMON.Name = "lblBUMON"
        Me.lblBUMON.Size = New System.Drawing.Size(216, 18)
        Me.lblBUMON.TabIndex = 10181
        Me.lblBUMON.Text = "999"
        Me.lblBUMON.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(146, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 23)
        Me.Label5.TabIndex = 10182
        Me.Label5.Text = "円"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(158, 24)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 18)
        Me.Label27.TabIndex = 10180
        Me.Label27.Text = "部門："
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSHIIRESAKI
        '
        Me.lblSHIIRESAKI.BackColor = System.Drawing.Color.Transparent
        Me.lblSHIIRESAKI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHIIRESAKI.Location = New System.Drawing.Point(75, 45)
        Me.lblSHIIRESAKI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSHIIRESAKI.Name = "lblSHIIRESAKI"
        Me.lblSHIIRESAKI.Size = New System.Drawing.Size(340, 20)
        Me.lblSHIIRESAKI.TabIndex = 10179
        Me.lblSHIIRESAKI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblSHIIRESAKI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHINMEI
        '
        Me.lblHINMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblHINMEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI.Location = New System.Drawing.Point(75, 3)
        Me.lblHINMEI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHINMEI.Name = "lblHINMEI"
        Me.lblHINMEI.Size = New System.Drawing.Size(340, 20)
        Me.lblHINMEI.TabIndex = 10174
        Me.lblHINMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'lblGENKA
        '
        Me.lblGENKA.BackColor = System.Drawing.Color.Transparent
        Me.lblGENKA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGENKA.Location = New System.Drawing.Point(75, 24)
        Me.lblGENKA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGENKA.Name = "lblGENKA"
        Me.lblGENKA.Size = New System.Drawing.Size(75, 18)
        Me.lblGENKA.TabIndex = 10178
        Me.lblGENKA.Text = "999,999"
        Me.lblGENKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 45)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 18)
        Me.Label25.TabIndex = 10177
        Me.Label25.Text = "仕入先："
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 24)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 18)
        Me.Label24.TabIndex = 10176
        Me.Label24.Text = "原価："
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 3)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 18)
        Me.Label23.TabIndex = 10175
        Me.Label23.Text = "品名："
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJANCD
        '
        Me.lblJANCD.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJANCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJANCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJANCD.Location = New System.Drawing.Point(106, 8)
        Me.lblJANCD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJANCD.Name = "lblJANCD"
        Me.lblJANCD.Size = New System.Drawing.Size(210, 31)
        Me.lblJANCD.TabIndex = 10190
        Me.lblJANCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblERRMSG2
        '
        Me.lblERRMSG2.BackColor = System.Drawing.Color.Transparent
        Me.lblERRMSG2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG2.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG2.Location = New System.Drawing.Point(19, 123)
        Me.lblERRMSG2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblERRMSG2.Name = "lblERRMSG2"
        Me.lblERRMSG2.Size = New System.Drawing.Size(340, 20)
        Me.lblERRMSG2.TabIndex = 10191
        Me.lblERRMSG2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblERRMSG2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTANABAN
        '
        Me.txtTANABAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTANABAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTANABAN.Location = New System.Drawing.Point(117, 12)
        Me.txtTANABAN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTANABAN.MaxLength = 16
        Me.txtTANABAN.Name = "txtTANABAN"
        Me.txtTANABAN.Size = New System.Drawing.Size(50, 31)
        Me.txtTANABAN.TabIndex = 0
        Me.txtTANABAN.Text = "123"
        Me.txtTANABAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 12)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 31)
        Me.Label11.TabIndex = 3960
        Me.Label11.Text = "棚番"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTANADAN
        '
        Me.lblTANADAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTANADAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANADAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANADAN.Location = New System.Drawing.Point(117, 49)
        Me.lblTANADAN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTANADAN.Name = "lblTANADAN"
        Me.lblTANADAN.Size = New System.Drawing.Size(50, 31)
        Me.lblTANADAN.TabIndex = 10282
        Me.lblTANADAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANABAN
        '
        Me.lblTANABAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTANABAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANABAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANABAN.Location = New System.Drawing.Point(117, 12)
        Me.lblTANABAN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTANABAN.Name = "lblTANABAN"
        Me.lblTANABAN.Size = New System.Drawing.Size(50, 31)
        Me.lblTANABAN.TabIndex = 10281
        Me.lblTANABAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkGray
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(738, 158)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1, 530)
        Me.Label12.TabIndex = 10265
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(819, 137)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 21)
        Me.Label7.TabIndex = 10264
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(656, 137)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 21)
        Me.Label3.TabIndex = 10263
        Me.Label3.Text = "理論在庫数"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(314, 137)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(343, 21)
        Me.Label15.TabIndex = 10260
        Me.Label15.Text = "商　品　名"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(56, 137)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 21)
        Me.Label6.TabIndex = 10258
        Me.Label6.Text = "棚段"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(156, 137)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(159, 21)
        Me.Label13.TabIndex = 10257
        Me.Label13.Text = "ＪＡＮコード"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DarkGray
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(656, 158)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 530)
        Me.Label10.TabIndex = 10256
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(156, 158)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 530)
        Me.Label9.TabIndex = 10255
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkGray
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(314, 158)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 530)
        Me.Label8.TabIndex = 10254
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG2
        '
        Me.lblMSG2.AutoSize = True
        Me.lblMSG2.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG2.ForeColor = System.Drawing.Color.Black
        Me.lblMSG2.Location = New System.Drawing.Point(18, 117)
        Me.lblMSG2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMSG2.Name = "lblMSG2"
        Me.lblMSG2.Size = New System.Drawing.Size(115, 23)
        Me.lblMSG2.TabIndex = 10253
        Me.lblMSG2.Text = "棚番データ一覧"
        Me.lblMSG2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(96, 158)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 530)
        Me.Label28.TabIndex = 10252
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwTanaDataList
        '
        Me.lvwTanaDataList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader8, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvwTanaDataList.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwTanaDataList.FullRowSelect = True
        Me.lvwTanaDataList.GridLines = True
        Me.lvwTanaDataList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwTanaDataList.HideSelection = False
        Me.lvwTanaDataList.Location = New System.Drawing.Point(16, 157)
        Me.lvwTanaDataList.Margin = New System.Windows.Forms.Padding(4)
        Me.lvwTanaDataList.MultiSelect = False
        Me.lvwTanaDataList.Name = "lvwTanaDataList"
        Me.lvwTanaDataList.Size = New System.Drawing.Size(824, 532)
        Me.lvwTanaDataList.SmallImageList = Me.ImageList1
        Me.lvwTanaDataList.TabIndex = 10251
        Me.lvwTanaDataList.UseCompatibleStateImageBehavior = False
        Me.lvwTanaDataList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 38
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "999"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 39
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "123"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "1234567890123456"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 158
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.ColumnHeader5.Width = 342
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 84
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 82
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(96, 137)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(61, 21)
        Me.Label21.TabIndex = 10269
        Me.Label21.Text = "棚位置"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(16, 137)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 21)
        Me.Label14.TabIndex = 10270
        Me.Label14.Text = "棚番"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.DarkGray
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(56, 157)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 530)
        Me.Label22.TabIndex = 10271
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPFKEY
        '
        Me.pnlPFKEY.BackColor = System.Drawing.Color.Lavender
        Me.pnlPFKEY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPFKEY.Controls.Add(Me.btnIMPORT)
        Me.pnlPFKEY.Controls.Add(Me.btnCLEAR)
        Me.pnlPFKEY.Controls.Add(Me.btnPRINT_MEISAI)
        Me.pnlPFKEY.Controls.Add(Me.btnKAKUTEI)
        Me.pnlPFKEY.Location = New System.Drawing.Point(858, 570)
        Me.pnlPFKEY.Name = "pnlPFKEY"
        Me.pnlPFKEY.Size = New System.Drawing.Size(487, 118)
        Me.pnlPFKEY.TabIndex = 10272
        '
        'btnIMPORT
        '
        Me.btnIMPORT.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnIMPORT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMPORT.ForeColor = System.Drawing.Color.White
        Me.btnIMPORT.Image = CType(resources.GetObject("btnIMPORT.Image"), System.Drawing.Image)
        Me.btnIMPORT.Location = New System.Drawing.Point(10, 42)
        Me.btnIMPORT.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIMPORT.Name = "btnIMPORT"
        Me.btnIMPORT.Size = New System.Drawing.Size(120, 70)
        Me.btnIMPORT.TabIndex = 10241
        Me.btnIMPORT.UseVisualStyleBackColor = False
        '
        'btnCLEAR
        '
        Me.btnCLEAR.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnCLEAR.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR.ForeColor = System.Drawing.Color.White
        Me.btnCLEAR.Image = CType(resources.GetObject("btnCLEAR.Image"), System.Drawing.Image)
        Me.btnCLEAR.Location = New System.Drawing.Point(45, 21)
        Me.btnCLEAR.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCLEAR.Name = "btnCLEAR"
        Me.btnCLEAR.Size = New System.Drawing.Size(120, 70)
        Me.btnCLEAR.TabIndex = 10240
        Me.btnCLEAR.UseVisualStyleBackColor = False
        '
        'btnPRINT_MEISAI
        '
        Me.btnPRINT_MEISAI.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT_MEISAI.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT_MEISAI.Image = CType(resources.GetObject("btnPRINT_MEISAI.Image"), System.Drawing.Image)
        Me.btnPRINT_MEISAI.Location = New System.Drawing.Point(185, 21)
        Me.btnPRINT_MEISAI.Name = "btnPRINT_MEISAI"
        Me.btnPRINT_MEISAI.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT_MEISAI.TabIndex = 10192
        Me.btnPRINT_MEISAI.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(325, 21)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10193
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'lblZAIKO_NAME
        '
        Me.lblZAIKO_NAME.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblZAIKO_NAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZAIKO_NAME.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZAIKO_NAME.ForeColor = System.Drawing.Color.Black
        Me.lblZAIKO_NAME.Location = New System.Drawing.Point(738, 137)
        Me.lblZAIKO_NAME.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZAIKO_NAME.Name = "lblZAIKO_NAME"
        Me.lblZAIKO_NAME.Size = New System.Drawing.Size(83, 21)
        Me.lblZAIKO_NAME.TabIndex = 10274
        Me.lblZAIKO_NAME.Text = "在庫場所"
        Me.lblZAIKO_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.DarkGray
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(819, 158)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1, 530)
        Me.Label16.TabIndex = 10275
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1204, 85)
        Me.btnCLOSE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 39)
        Me.btnCLOSE.TabIndex = 10276
        Me.btnCLOSE.Text = "戻る (ESC)"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 728)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 38)
        Me.StatusStrip1.TabIndex = 10277
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 33)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTANADATE
        '
        Me.lblTANADATE.BackColor = System.Drawing.Color.White
        Me.lblTANADATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANADATE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANADATE.Location = New System.Drawing.Point(121, 75)
        Me.lblTANADATE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTANADATE.Name = "lblTANADATE"
        Me.lblTANADATE.Size = New System.Drawing.Size(167, 36)
        Me.lblTANADATE.TabIndex = 10279
        Me.lblTANADATE.Text = "2013/10/31"
        Me.lblTANADATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMSG1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.Location = New System.Drawing.Point(16, 75)
        Me.lblMSG1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(104, 36)
        Me.lblMSG1.TabIndex = 10278
        Me.lblMSG1.Text = "棚卸日"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlREPDATE
        '
        Me.pnlREPDATE.Controls.Add(Me.Label29)
        Me.pnlREPDATE.Controls.Add(Me.lblPRDATE)
        Me.pnlREPDATE.Controls.Add(Me.Label18)
        Me.pnlREPDATE.Controls.Add(Me.cmbPAGE)
        Me.pnlREPDATE.Location = New System.Drawing.Point(306, 73)
        Me.pnlREPDATE.Name = "pnlREPDATE"
        Me.pnlREPDATE.Size = New System.Drawing.Size(541, 39)
        Me.pnlREPDATE.TabIndex = 10280
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(369, 2)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 35)
        Me.Label29.TabIndex = 10281
        Me.Label29.Text = "ぺージ"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPRDATE
        '
        Me.lblPRDATE.BackColor = System.Drawing.Color.White
        Me.lblPRDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPRDATE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRDATE.Location = New System.Drawing.Point(144, 2)
        Me.lblPRDATE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPRDATE.Name = "lblPRDATE"
        Me.lblPRDATE.Size = New System.Drawing.Size(207, 35)
        Me.lblPRDATE.TabIndex = 10280
        Me.lblPRDATE.Text = "2013/10/31 10:20"
        Me.lblPRDATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 2)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 35)
        Me.Label18.TabIndex = 10279
        Me.Label18.Text = "棚卸表印刷日時"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbPAGE
        '
        Me.cmbPAGE.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPAGE.FormattingEnabled = True
        Me.cmbPAGE.Location = New System.Drawing.Point(443, 2)
        Me.cmbPAGE.Name = "cmbPAGE"
        Me.cmbPAGE.Size = New System.Drawing.Size(69, 35)
        Me.cmbPAGE.TabIndex = 10283
        '
        'frm54OTC棚番登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlREPDATE)
        Me.Controls.Add(Me.lblTANADATE)
        Me.Controls.Add(Me.lblMSG1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.pnlPFKEY)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblMSG2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lvwTanaDataList)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblZAIKO_NAME)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm54OTC棚番登録"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlTANAICHI.ResumeLayout(False)
        Me.pnlNAIYOU.ResumeLayout(False)
        Me.pnlNAIYOU.PerformLayout()
        Me.pnlBUTTON.ResumeLayout(False)
        Me.pnlIDO.ResumeLayout(False)
        Me.pnlIDO.PerformLayout()
        Me.pnlSURYO.ResumeLayout(False)
        Me.pnlSURYO.PerformLayout()
        Me.pnlSYOHIN.ResumeLayout(False)
        Me.pnlSYOHIN.PerformLayout()
        Me.pnlPFKEY.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlREPDATE.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
