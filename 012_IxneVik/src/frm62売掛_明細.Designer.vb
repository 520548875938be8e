Partial Class frm62売掛_明細
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm62売掛_明細))
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblBARHD = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblHD_DATE = New System.Windows.Forms.Label()
        Me.lblSISETSU = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTENPO = New System.Windows.Forms.Label()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblKIN2 = New System.Windows.Forms.Label()
        Me.lblKIN1 = New System.Windows.Forms.Label()
        Me.lblSNAME = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblKCODE = New System.Windows.Forms.Label()
        Me.lblKNAME = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblHEAD2 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblHEAD4 = New System.Windows.Forms.Label()
        Me.lblKDATE = New System.Windows.Forms.Label()
        Me.lblRESNO = New System.Windows.Forms.Label()
        Me.lblGYONO = New System.Windows.Forms.Label()
        Me.lblNAIYO = New System.Windows.Forms.Label()
        Me.lblKAKKN = New System.Windows.Forms.Label()
        Me.lblNYUKN = New System.Windows.Forms.Label()
        Me.pnlHENKOU = New System.Windows.Forms.Panel()
        Me.lblSURYO = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtNAIYO = New System.Windows.Forms.TextBox()
        Me.txtKAIGO = New System.Windows.Forms.TextBox()
        Me.lblKAIGO = New System.Windows.Forms.Label()
        Me.lblHEAD3 = New System.Windows.Forms.Label()
        Me.lblHENKOU = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblJANCD = New System.Windows.Forms.Label()
        Me.lblHEAD1 = New System.Windows.Forms.Label()
        Me.btnZENKURI = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblKIN4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSIMEYM = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSSTNAM = New System.Windows.Forms.Label()
        Me.lblSCODE = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblHD_SYOHO = New System.Windows.Forms.Label()
        Me.btnYOKKURI = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnMODORU = New System.Windows.Forms.Button()
        Me.btnYOKKR2 = New System.Windows.Forms.Button()
        Me.btnKAIJYO = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDISP = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnKOSIN = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnKAJYO = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCOMMENT = New System.Windows.Forms.TextBox()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnKURICAN = New System.Windows.Forms.Button()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlHENKOU.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DimGray
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(1208, 228)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1, 274)
        Me.Label24.TabIndex = 10165
        Me.Label24.Text = "cv"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DimGray
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(996, 228)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1, 274)
        Me.Label23.TabIndex = 10164
        Me.Label23.Text = "cv"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(274, 207)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(323, 22)
        Me.Label16.TabIndex = 10158
        Me.Label16.Text = "請 求 明 細 内 容"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(144, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 22)
        Me.Label5.TabIndex = 10163
        Me.Label5.Text = "ﾚｼｰﾄNo"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBARHD
        '
        Me.lblBARHD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARHD.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD.Location = New System.Drawing.Point(1208, 207)
        Me.lblBARHD.Name = "lblBARHD"
        Me.lblBARHD.Size = New System.Drawing.Size(19, 22)
        Me.lblBARHD.TabIndex = 10162
        Me.lblBARHD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(1096, 207)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 22)
        Me.Label13.TabIndex = 10161
        Me.Label13.Text = "変更・削除"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(996, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 22)
        Me.Label14.TabIndex = 10160
        Me.Label14.Text = "入金金額"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(796, 207)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 22)
        Me.Label15.TabIndex = 10159
        Me.Label15.Text = "売掛金額"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHD_DATE
        '
        Me.lblHD_DATE.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHD_DATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHD_DATE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHD_DATE.ForeColor = System.Drawing.Color.Black
        Me.lblHD_DATE.Location = New System.Drawing.Point(40, 207)
        Me.lblHD_DATE.Name = "lblHD_DATE"
        Me.lblHD_DATE.Size = New System.Drawing.Size(105, 22)
        Me.lblHD_DATE.TabIndex = 10157
        Me.lblHD_DATE.Text = "調剤日/計上日"
        Me.lblHD_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSISETSU
        '
        Me.lblSISETSU.BackColor = System.Drawing.Color.Transparent
        Me.lblSISETSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU.ForeColor = System.Drawing.Color.Black
        Me.lblSISETSU.Location = New System.Drawing.Point(635, -33)
        Me.lblSISETSU.Name = "lblSISETSU"
        Me.lblSISETSU.Size = New System.Drawing.Size(350, 28)
        Me.lblSISETSU.TabIndex = 10143
        Me.lblSISETSU.Text = "SHISETSU"
        Me.lblSISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.SteelBlue
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(20, -35)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(300, 32)
        Me.lblTITLE.TabIndex = 10141
        Me.lblTITLE.Text = "患者　売掛明細"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(229, 228)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 274)
        Me.Label3.TabIndex = 10139
        Me.Label3.Text = "cv"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DimGray
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(896, 229)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 274)
        Me.Label2.TabIndex = 10138
        Me.Label2.Text = "cv"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DimGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(144, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 274)
        Me.Label9.TabIndex = 10136
        Me.Label9.Text = "cvc"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DimGray
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(274, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 274)
        Me.Label7.TabIndex = 10135
        Me.Label7.Text = "cv"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DimGray
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(746, 229)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 274)
        Me.Label6.TabIndex = 10134
        Me.Label6.Text = "cvc"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTENPO
        '
        Me.lblTENPO.BackColor = System.Drawing.Color.Transparent
        Me.lblTENPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENPO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENPO.ForeColor = System.Drawing.Color.Black
        Me.lblTENPO.Location = New System.Drawing.Point(348, -33)
        Me.lblTENPO.Name = "lblTENPO"
        Me.lblTENPO.Size = New System.Drawing.Size(259, 28)
        Me.lblTENPO.TabIndex = 10176
        Me.lblTENPO.Text = "TENPO"
        Me.lblTENPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(986, 679)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(87, 25)
        Me.btnFOCUS.TabIndex = 10178
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(1155, 580)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 10177
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1299, 50)
        Me.Panel3.TabIndex = 10179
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
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(50, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(408, 36)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "売掛管理／患者売掛明細"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1298, 30)
        Me.StatusStrip1.TabIndex = 10180
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(1000, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(100, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 22)
        Me.Label20.TabIndex = 10188
        Me.Label20.Text = "入金額"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 22)
        Me.Label19.TabIndex = 10187
        Me.Label19.Text = "売掛金額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIN2
        '
        Me.lblKIN2.BackColor = System.Drawing.Color.White
        Me.lblKIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN2.ForeColor = System.Drawing.Color.Black
        Me.lblKIN2.Location = New System.Drawing.Point(100, 21)
        Me.lblKIN2.Name = "lblKIN2"
        Me.lblKIN2.Size = New System.Drawing.Size(101, 30)
        Me.lblKIN2.TabIndex = 10183
        Me.lblKIN2.Text = "9,999,999"
        Me.lblKIN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN1
        '
        Me.lblKIN1.BackColor = System.Drawing.Color.White
        Me.lblKIN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN1.ForeColor = System.Drawing.Color.Black
        Me.lblKIN1.Location = New System.Drawing.Point(0, 21)
        Me.lblKIN1.Name = "lblKIN1"
        Me.lblKIN1.Size = New System.Drawing.Size(101, 30)
        Me.lblKIN1.TabIndex = 10182
        Me.lblKIN1.Text = "9,999,999"
        Me.lblKIN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSNAME
        '
        Me.lblSNAME.BackColor = System.Drawing.Color.White
        Me.lblSNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSNAME.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSNAME.ForeColor = System.Drawing.Color.Black
        Me.lblSNAME.Location = New System.Drawing.Point(233, 91)
        Me.lblSNAME.Name = "lblSNAME"
        Me.lblSNAME.Size = New System.Drawing.Size(330, 30)
        Me.lblSNAME.TabIndex = 10181
        Me.lblSNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblSNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 22)
        Me.Label17.TabIndex = 10192
        Me.Label17.Text = "患者コード"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(109, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(230, 22)
        Me.Label18.TabIndex = 10191
        Me.Label18.Text = "患者氏名"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKCODE
        '
        Me.lblKCODE.BackColor = System.Drawing.Color.White
        Me.lblKCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKCODE.ForeColor = System.Drawing.Color.Black
        Me.lblKCODE.Location = New System.Drawing.Point(9, 21)
        Me.lblKCODE.Name = "lblKCODE"
        Me.lblKCODE.Size = New System.Drawing.Size(101, 30)
        Me.lblKCODE.TabIndex = 10193
        Me.lblKCODE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKNAME
        '
        Me.lblKNAME.BackColor = System.Drawing.Color.White
        Me.lblKNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKNAME.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKNAME.ForeColor = System.Drawing.Color.Black
        Me.lblKNAME.Location = New System.Drawing.Point(109, 21)
        Me.lblKNAME.Name = "lblKNAME"
        Me.lblKNAME.Size = New System.Drawing.Size(230, 30)
        Me.lblKNAME.TabIndex = 10194
        Me.lblKNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(229, 207)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 22)
        Me.Label27.TabIndex = 10197
        Me.Label27.Text = "行No"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(189, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 22)
        Me.Label25.TabIndex = 10202
        Me.Label25.Text = "行No"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(234, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(323, 22)
        Me.Label28.TabIndex = 10199
        Me.Label28.Text = "請 求 明 細 内 容"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(104, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 22)
        Me.Label29.TabIndex = 10201
        Me.Label29.Text = "ﾚｼｰﾄNo"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEAD2
        '
        Me.lblHEAD2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEAD2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD2.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD2.Location = New System.Drawing.Point(755, 0)
        Me.lblHEAD2.Name = "lblHEAD2"
        Me.lblHEAD2.Size = New System.Drawing.Size(101, 22)
        Me.lblHEAD2.TabIndex = 10200
        Me.lblHEAD2.Text = "売掛金額"
        Me.lblHEAD2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(105, 22)
        Me.Label31.TabIndex = 10198
        Me.Label31.Text = "調剤日/計上日"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEAD4
        '
        Me.lblHEAD4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEAD4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD4.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD4.Location = New System.Drawing.Point(955, 0)
        Me.lblHEAD4.Name = "lblHEAD4"
        Me.lblHEAD4.Size = New System.Drawing.Size(101, 22)
        Me.lblHEAD4.TabIndex = 10203
        Me.lblHEAD4.Text = "入金金額"
        Me.lblHEAD4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKDATE
        '
        Me.lblKDATE.BackColor = System.Drawing.Color.White
        Me.lblKDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKDATE.ForeColor = System.Drawing.Color.Black
        Me.lblKDATE.Location = New System.Drawing.Point(0, 21)
        Me.lblKDATE.Name = "lblKDATE"
        Me.lblKDATE.Size = New System.Drawing.Size(105, 30)
        Me.lblKDATE.TabIndex = 10204
        Me.lblKDATE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRESNO
        '
        Me.lblRESNO.BackColor = System.Drawing.Color.White
        Me.lblRESNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRESNO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRESNO.ForeColor = System.Drawing.Color.Black
        Me.lblRESNO.Location = New System.Drawing.Point(104, 21)
        Me.lblRESNO.Name = "lblRESNO"
        Me.lblRESNO.Size = New System.Drawing.Size(86, 30)
        Me.lblRESNO.TabIndex = 10205
        Me.lblRESNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGYONO
        '
        Me.lblGYONO.BackColor = System.Drawing.Color.White
        Me.lblGYONO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGYONO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGYONO.ForeColor = System.Drawing.Color.Black
        Me.lblGYONO.Location = New System.Drawing.Point(189, 21)
        Me.lblGYONO.Name = "lblGYONO"
        Me.lblGYONO.Size = New System.Drawing.Size(46, 30)
        Me.lblGYONO.TabIndex = 10206
        Me.lblGYONO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNAIYO
        '
        Me.lblNAIYO.BackColor = System.Drawing.Color.White
        Me.lblNAIYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAIYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAIYO.ForeColor = System.Drawing.Color.Black
        Me.lblNAIYO.Location = New System.Drawing.Point(234, 21)
        Me.lblNAIYO.Name = "lblNAIYO"
        Me.lblNAIYO.Size = New System.Drawing.Size(323, 30)
        Me.lblNAIYO.TabIndex = 10207
        Me.lblNAIYO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAKKN
        '
        Me.lblKAKKN.BackColor = System.Drawing.Color.White
        Me.lblKAKKN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKKN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKKN.ForeColor = System.Drawing.Color.Black
        Me.lblKAKKN.Location = New System.Drawing.Point(755, 21)
        Me.lblKAKKN.Name = "lblKAKKN"
        Me.lblKAKKN.Size = New System.Drawing.Size(101, 30)
        Me.lblKAKKN.TabIndex = 10208
        Me.lblKAKKN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN
        '
        Me.lblNYUKN.BackColor = System.Drawing.Color.White
        Me.lblNYUKN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKN.Location = New System.Drawing.Point(955, 21)
        Me.lblNYUKN.Name = "lblNYUKN"
        Me.lblNYUKN.Size = New System.Drawing.Size(101, 30)
        Me.lblNYUKN.TabIndex = 10209
        Me.lblNYUKN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlHENKOU
        '
        Me.pnlHENKOU.Controls.Add(Me.lblSURYO)
        Me.pnlHENKOU.Controls.Add(Me.Label32)
        Me.pnlHENKOU.Controls.Add(Me.txtNAIYO)
        Me.pnlHENKOU.Controls.Add(Me.txtKAIGO)
        Me.pnlHENKOU.Controls.Add(Me.lblKAIGO)
        Me.pnlHENKOU.Controls.Add(Me.lblHEAD3)
        Me.pnlHENKOU.Controls.Add(Me.lblHENKOU)
        Me.pnlHENKOU.Controls.Add(Me.Label34)
        Me.pnlHENKOU.Controls.Add(Me.lblJANCD)
        Me.pnlHENKOU.Controls.Add(Me.lblHEAD1)
        Me.pnlHENKOU.Controls.Add(Me.lblNYUKN)
        Me.pnlHENKOU.Controls.Add(Me.lblKAKKN)
        Me.pnlHENKOU.Controls.Add(Me.lblNAIYO)
        Me.pnlHENKOU.Controls.Add(Me.lblGYONO)
        Me.pnlHENKOU.Controls.Add(Me.lblRESNO)
        Me.pnlHENKOU.Controls.Add(Me.lblKDATE)
        Me.pnlHENKOU.Controls.Add(Me.lblHEAD4)
        Me.pnlHENKOU.Controls.Add(Me.Label25)
        Me.pnlHENKOU.Controls.Add(Me.Label28)
        Me.pnlHENKOU.Controls.Add(Me.Label29)
        Me.pnlHENKOU.Controls.Add(Me.lblHEAD2)
        Me.pnlHENKOU.Controls.Add(Me.Label31)
        Me.pnlHENKOU.Location = New System.Drawing.Point(40, 508)
        Me.pnlHENKOU.Name = "pnlHENKOU"
        Me.pnlHENKOU.Size = New System.Drawing.Size(1187, 55)
        Me.pnlHENKOU.TabIndex = 10210
        '
        'lblSURYO
        '
        Me.lblSURYO.BackColor = System.Drawing.Color.White
        Me.lblSURYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSURYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSURYO.ForeColor = System.Drawing.Color.Black
        Me.lblSURYO.Location = New System.Drawing.Point(705, 21)
        Me.lblSURYO.Name = "lblSURYO"
        Me.lblSURYO.Size = New System.Drawing.Size(51, 30)
        Me.lblSURYO.TabIndex = 10251
        Me.lblSURYO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(705, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 22)
        Me.Label32.TabIndex = 10250
        Me.Label32.Text = "数量"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNAIYO
        '
        Me.txtNAIYO.BackColor = System.Drawing.Color.Khaki
        Me.txtNAIYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAIYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNAIYO.Location = New System.Drawing.Point(234, 21)
        Me.txtNAIYO.Name = "txtNAIYO"
        Me.txtNAIYO.Size = New System.Drawing.Size(323, 30)
        Me.txtNAIYO.TabIndex = 10232
        '
        'txtKAIGO
        '
        Me.txtKAIGO.BackColor = System.Drawing.Color.Khaki
        Me.txtKAIGO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAIGO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAIGO.Location = New System.Drawing.Point(855, 21)
        Me.txtKAIGO.Name = "txtKAIGO"
        Me.txtKAIGO.Size = New System.Drawing.Size(101, 30)
        Me.txtKAIGO.TabIndex = 10231
        Me.txtKAIGO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKAIGO
        '
        Me.lblKAIGO.BackColor = System.Drawing.Color.White
        Me.lblKAIGO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAIGO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAIGO.ForeColor = System.Drawing.Color.Black
        Me.lblKAIGO.Location = New System.Drawing.Point(855, 21)
        Me.lblKAIGO.Name = "lblKAIGO"
        Me.lblKAIGO.Size = New System.Drawing.Size(101, 30)
        Me.lblKAIGO.TabIndex = 10230
        Me.lblKAIGO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHEAD3
        '
        Me.lblHEAD3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEAD3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD3.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD3.Location = New System.Drawing.Point(855, 0)
        Me.lblHEAD3.Name = "lblHEAD3"
        Me.lblHEAD3.Size = New System.Drawing.Size(101, 22)
        Me.lblHEAD3.TabIndex = 10229
        Me.lblHEAD3.Text = "（ 介護保険 ）"
        Me.lblHEAD3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHENKOU
        '
        Me.lblHENKOU.BackColor = System.Drawing.Color.White
        Me.lblHENKOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHENKOU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHENKOU.ForeColor = System.Drawing.Color.Black
        Me.lblHENKOU.Location = New System.Drawing.Point(1055, 21)
        Me.lblHENKOU.Name = "lblHENKOU"
        Me.lblHENKOU.Size = New System.Drawing.Size(114, 30)
        Me.lblHENKOU.TabIndex = 10214
        Me.lblHENKOU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(1055, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(114, 22)
        Me.Label34.TabIndex = 10213
        Me.Label34.Text = "変更・削除"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJANCD
        '
        Me.lblJANCD.BackColor = System.Drawing.Color.White
        Me.lblJANCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJANCD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJANCD.ForeColor = System.Drawing.Color.Black
        Me.lblJANCD.Location = New System.Drawing.Point(556, 21)
        Me.lblJANCD.Name = "lblJANCD"
        Me.lblJANCD.Size = New System.Drawing.Size(150, 30)
        Me.lblJANCD.TabIndex = 10212
        Me.lblJANCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEAD1
        '
        Me.lblHEAD1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEAD1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD1.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD1.Location = New System.Drawing.Point(556, 0)
        Me.lblHEAD1.Name = "lblHEAD1"
        Me.lblHEAD1.Size = New System.Drawing.Size(150, 22)
        Me.lblHEAD1.TabIndex = 10211
        Me.lblHEAD1.Text = "処方箋番号／JANｺｰﾄﾞ"
        Me.lblHEAD1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnZENKURI
        '
        Me.btnZENKURI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnZENKURI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnZENKURI.ForeColor = System.Drawing.Color.White
        Me.btnZENKURI.Image = CType(resources.GetObject("btnZENKURI.Image"), System.Drawing.Image)
        Me.btnZENKURI.Location = New System.Drawing.Point(615, 580)
        Me.btnZENKURI.Name = "btnZENKURI"
        Me.btnZENKURI.Size = New System.Drawing.Size(120, 70)
        Me.btnZENKURI.TabIndex = 10210
        Me.btnZENKURI.Text = vbCrLf & "　"
        Me.btnZENKURI.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(200, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 22)
        Me.Label11.TabIndex = 10212
        Me.Label11.Text = "売掛残高"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIN4
        '
        Me.lblKIN4.BackColor = System.Drawing.Color.White
        Me.lblKIN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN4.ForeColor = System.Drawing.Color.Black
        Me.lblKIN4.Location = New System.Drawing.Point(200, 21)
        Me.lblKIN4.Name = "lblKIN4"
        Me.lblKIN4.Size = New System.Drawing.Size(101, 30)
        Me.lblKIN4.TabIndex = 10211
        Me.lblKIN4.Text = "9,999,999"
        Me.lblKIN4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(40, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 22)
        Me.Label12.TabIndex = 10214
        Me.Label12.Text = "請求締日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSIMEYM
        '
        Me.lblSIMEYM.BackColor = System.Drawing.Color.White
        Me.lblSIMEYM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIMEYM.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIMEYM.ForeColor = System.Drawing.Color.Black
        Me.lblSIMEYM.Location = New System.Drawing.Point(40, 91)
        Me.lblSIMEYM.Name = "lblSIMEYM"
        Me.lblSIMEYM.Size = New System.Drawing.Size(117, 30)
        Me.lblSIMEYM.TabIndex = 10213
        Me.lblSIMEYM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(166, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 22)
        Me.Label1.TabIndex = 10218
        Me.Label1.Text = "コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSTNAM
        '
        Me.lblSSTNAM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSSTNAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSSTNAM.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSTNAM.ForeColor = System.Drawing.Color.Black
        Me.lblSSTNAM.Location = New System.Drawing.Point(233, 70)
        Me.lblSSTNAM.Name = "lblSSTNAM"
        Me.lblSSTNAM.Size = New System.Drawing.Size(330, 22)
        Me.lblSSTNAM.TabIndex = 10217
        Me.lblSSTNAM.Text = "施設名称"
        Me.lblSSTNAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSCODE
        '
        Me.lblSCODE.BackColor = System.Drawing.Color.White
        Me.lblSCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSCODE.ForeColor = System.Drawing.Color.Black
        Me.lblSCODE.Location = New System.Drawing.Point(166, 91)
        Me.lblSCODE.Name = "lblSCODE"
        Me.lblSCODE.Size = New System.Drawing.Size(68, 30)
        Me.lblSCODE.TabIndex = 10216
        Me.lblSCODE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DimGray
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(596, 228)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 274)
        Me.Label8.TabIndex = 10219
        Me.Label8.Text = "cvc"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHD_SYOHO
        '
        Me.lblHD_SYOHO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHD_SYOHO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHD_SYOHO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHD_SYOHO.ForeColor = System.Drawing.Color.Black
        Me.lblHD_SYOHO.Location = New System.Drawing.Point(596, 207)
        Me.lblHD_SYOHO.Name = "lblHD_SYOHO"
        Me.lblHD_SYOHO.Size = New System.Drawing.Size(151, 22)
        Me.lblHD_SYOHO.TabIndex = 10220
        Me.lblHD_SYOHO.Text = "調剤日-受付No／JAN"
        Me.lblHD_SYOHO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnYOKKURI
        '
        Me.btnYOKKURI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnYOKKURI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYOKKURI.ForeColor = System.Drawing.Color.White
        Me.btnYOKKURI.Image = CType(resources.GetObject("btnYOKKURI.Image"), System.Drawing.Image)
        Me.btnYOKKURI.Location = New System.Drawing.Point(750, 580)
        Me.btnYOKKURI.Name = "btnYOKKURI"
        Me.btnYOKKURI.Size = New System.Drawing.Size(120, 70)
        Me.btnYOKKURI.TabIndex = 10221
        Me.btnYOKKURI.Text = "　"
        Me.btnYOKKURI.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(1169, 568)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10222
        Me.btnCANCEL.UseVisualStyleBackColor = False
        Me.btnCANCEL.Visible = False
        '
        'btnMODORU
        '
        Me.btnMODORU.BackColor = System.Drawing.Color.LightBlue
        Me.btnMODORU.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMODORU.Image = CType(resources.GetObject("btnMODORU.Image"), System.Drawing.Image)
        Me.btnMODORU.Location = New System.Drawing.Point(1187, 557)
        Me.btnMODORU.Name = "btnMODORU"
        Me.btnMODORU.Size = New System.Drawing.Size(120, 70)
        Me.btnMODORU.TabIndex = 10223
        Me.btnMODORU.UseVisualStyleBackColor = False
        Me.btnMODORU.Visible = False
        '
        'btnYOKKR2
        '
        Me.btnYOKKR2.BackColor = System.Drawing.Color.SteelBlue
        Me.btnYOKKR2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYOKKR2.ForeColor = System.Drawing.Color.White
        Me.btnYOKKR2.Image = CType(resources.GetObject("btnYOKKR2.Image"), System.Drawing.Image)
        Me.btnYOKKR2.Location = New System.Drawing.Point(760, 560)
        Me.btnYOKKR2.Name = "btnYOKKR2"
        Me.btnYOKKR2.Size = New System.Drawing.Size(120, 70)
        Me.btnYOKKR2.TabIndex = 10224
        Me.btnYOKKR2.Text = vbCrLf & "　"
        Me.btnYOKKR2.UseVisualStyleBackColor = False
        Me.btnYOKKR2.Visible = False
        '
        'btnKAIJYO
        '
        Me.btnKAIJYO.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKAIJYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAIJYO.ForeColor = System.Drawing.Color.White
        Me.btnKAIJYO.Image = CType(resources.GetObject("btnKAIJYO.Image"), System.Drawing.Image)
        Me.btnKAIJYO.Location = New System.Drawing.Point(770, 540)
        Me.btnKAIJYO.Name = "btnKAIJYO"
        Me.btnKAIJYO.Size = New System.Drawing.Size(120, 70)
        Me.btnKAIJYO.TabIndex = 10225
        Me.btnKAIJYO.Text = vbCrLf & "　"
        Me.btnKAIJYO.UseVisualStyleBackColor = False
        Me.btnKAIJYO.Visible = False
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.ForeColor = System.Drawing.Color.White
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(480, 580)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 10226
        Me.btnDELETE.Text = vbCrLf & "　"
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDISP)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Location = New System.Drawing.Point(1162, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(127, 56)
        Me.Panel1.TabIndex = 10227
        '
        'lblDISP
        '
        Me.lblDISP.BackColor = System.Drawing.Color.White
        Me.lblDISP.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDISP.ForeColor = System.Drawing.Color.Black
        Me.lblDISP.Location = New System.Drawing.Point(26, 32)
        Me.lblDISP.Name = "lblDISP"
        Me.lblDISP.Size = New System.Drawing.Size(83, 20)
        Me.lblDISP.TabIndex = 10188
        Me.lblDISP.Text = "売上計上日"
        Me.lblDISP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 30)
        Me.Label4.TabIndex = 10187
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 27)
        Me.Label22.TabIndex = 10186
        Me.Label22.Text = "表示基準"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(896, 207)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(101, 22)
        Me.Label35.TabIndex = 10228
        Me.Label35.Text = "（ 介護保険 ）"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.DimGray
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(1096, 228)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(1, 274)
        Me.Label36.TabIndex = 10229
        Me.Label36.Text = "cv"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKOSIN
        '
        Me.btnKOSIN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKOSIN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKOSIN.ForeColor = System.Drawing.Color.White
        Me.btnKOSIN.Image = CType(resources.GetObject("btnKOSIN.Image"), System.Drawing.Image)
        Me.btnKOSIN.Location = New System.Drawing.Point(1020, 580)
        Me.btnKOSIN.Name = "btnKOSIN"
        Me.btnKOSIN.Size = New System.Drawing.Size(120, 70)
        Me.btnKOSIN.TabIndex = 10230
        Me.btnKOSIN.Text = "　"
        Me.btnKOSIN.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(708, 69)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(276, 22)
        Me.Label38.TabIndex = 10231
        Me.Label38.Text = "●介護保険は売掛金額の内数です。"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(708, 98)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(324, 22)
        Me.Label39.TabIndex = 10232
        Me.Label39.Text = "●レセコンによっては介護保険負担金が調剤負担金に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(721, 117)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(311, 62)
        Me.Label40.TabIndex = 10233
        Me.Label40.Text = "含まれた状態になっていることがあります。その明細を選択して、介護保険負担金の金額を入力することで請求書での表示を分けることができます。"
        '
        'btnKAJYO
        '
        Me.btnKAJYO.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKAJYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAJYO.ForeColor = System.Drawing.Color.White
        Me.btnKAJYO.Image = CType(resources.GetObject("btnKAJYO.Image"), System.Drawing.Image)
        Me.btnKAJYO.Location = New System.Drawing.Point(885, 581)
        Me.btnKAJYO.Name = "btnKAJYO"
        Me.btnKAJYO.Size = New System.Drawing.Size(120, 70)
        Me.btnKAJYO.TabIndex = 10234
        Me.btnKAJYO.Text = "　"
        Me.btnKAJYO.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(40, 173)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(101, 30)
        Me.Label30.TabIndex = 10235
        Me.Label30.Text = "コメント"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCOMMENT
        '
        Me.txtCOMMENT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOMMENT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCOMMENT.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCOMMENT.Location = New System.Drawing.Point(140, 173)
        Me.txtCOMMENT.Name = "txtCOMMENT"
        Me.txtCOMMENT.Size = New System.Drawing.Size(530, 30)
        Me.txtCOMMENT.TabIndex = 10237
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(345, 580)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10245
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.lblKIN4)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.lblKIN2)
        Me.Panel2.Controls.Add(Me.lblKIN1)
        Me.Panel2.Location = New System.Drawing.Point(369, 123)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(313, 51)
        Me.Panel2.TabIndex = 10246
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblKNAME)
        Me.Panel4.Controls.Add(Me.lblKCODE)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Location = New System.Drawing.Point(31, 123)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(339, 51)
        Me.Panel4.TabIndex = 10247
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DimGray
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(796, 229)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1, 274)
        Me.Label21.TabIndex = 10248
        Me.Label21.Text = "cv"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(746, 207)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 22)
        Me.Label26.TabIndex = 10249
        Me.Label26.Text = "数量"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKURICAN
        '
        Me.btnKURICAN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKURICAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKURICAN.ForeColor = System.Drawing.Color.White
        Me.btnKURICAN.Image = CType(resources.GetObject("btnKURICAN.Image"), System.Drawing.Image)
        Me.btnKURICAN.Location = New System.Drawing.Point(780, 520)
        Me.btnKURICAN.Name = "btnKURICAN"
        Me.btnKURICAN.Size = New System.Drawing.Size(120, 70)
        Me.btnKURICAN.TabIndex = 10250
        Me.btnKURICAN.Text = vbCrLf & "　"
        Me.btnKURICAN.UseVisualStyleBackColor = False
        Me.btnKURICAN.Visible = False
        '
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(40, 228)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(1187, 274)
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
        Me.ColumnHeader12.Width = 103
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "名前"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 85
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 45
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Width = 320
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Width = 153
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 50
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 99
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader20.Width = 99
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 99
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Width = 113
        '
        'frm62売掛_明細
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1298, 698)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnYOKKURI)
        Me.Controls.Add(Me.btnYOKKR2)
        Me.Controls.Add(Me.btnKAIJYO)
        Me.Controls.Add(Me.btnKURICAN)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.txtCOMMENT)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.btnKAJYO)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.btnKOSIN)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnDELETE)
        Me.Controls.Add(Me.lblHD_SYOHO)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnZENKURI)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSSTNAM)
        Me.Controls.Add(Me.lblSCODE)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblSIMEYM)
        Me.Controls.Add(Me.pnlHENKOU)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblSNAME)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblBARHD)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblHD_DATE)
        Me.Controls.Add(Me.lblSISETSU)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTENPO)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnMODORU)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm62売掛_明細"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlHENKOU.ResumeLayout(False)
        Me.pnlHENKOU.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
