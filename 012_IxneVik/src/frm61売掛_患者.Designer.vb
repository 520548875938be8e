Partial Class frm61売掛_患者
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm61売掛_患者))
        Me.lblSCODE = New System.Windows.Forms.Label()
        Me.lblKIN3 = New System.Windows.Forms.Label()
        Me.lblKIN2 = New System.Windows.Forms.Label()
        Me.lblSNAME = New System.Windows.Forms.Label()
        Me.lblSIMEYM = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblSSTNAM = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBARHD = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTATEBAR = New System.Windows.Forms.Label()
        Me.btnMEISAI = New System.Windows.Forms.Button()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnSEIKYU = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblKIN4 = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblNINZU = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSETSUMEI = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDISP = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.picDISP_ON = New System.Windows.Forms.PictureBox()
        Me.picDISP_OFF = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.picFUKUSU_ON = New System.Windows.Forms.PictureBox()
        Me.picFUKUSU_OFF = New System.Windows.Forms.PictureBox()
        Me.btnALL_SELECT = New System.Windows.Forms.Button()
        Me.lblKAKOZAN = New System.Windows.Forms.Label()
        Me.lblKAKOSEN = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnKURIKOSHI = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnSIMEBI = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnCHOSEI = New System.Windows.Forms.Button()
        Me.btnKURIKOSHI_DEL = New System.Windows.Forms.Button()
        Me.btnCHOSEI_DEL = New System.Windows.Forms.Button()
        Me.btnCHOSEI_ADD = New System.Windows.Forms.Button()
        Me.btnKURIKOSHI_ADD = New System.Windows.Forms.Button()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.btnSAIKEISAN = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnZENHYOUJI = New System.Windows.Forms.Button()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.btnKANA50 = New System.Windows.Forms.Button()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnKANA45 = New System.Windows.Forms.Button()
        Me.btnKANA40 = New System.Windows.Forms.Button()
        Me.btnKANA35 = New System.Windows.Forms.Button()
        Me.btnKANA30 = New System.Windows.Forms.Button()
        Me.btnKANA25 = New System.Windows.Forms.Button()
        Me.btnKANA20 = New System.Windows.Forms.Button()
        Me.btnKANA15 = New System.Windows.Forms.Button()
        Me.btnKANA10 = New System.Windows.Forms.Button()
        Me.btnKANA05 = New System.Windows.Forms.Button()
        Me.btnKANA49 = New System.Windows.Forms.Button()
        Me.btnKANA44 = New System.Windows.Forms.Button()
        Me.btnKANA39 = New System.Windows.Forms.Button()
        Me.btnKANA34 = New System.Windows.Forms.Button()
        Me.btnKANA29 = New System.Windows.Forms.Button()
        Me.btnKANA24 = New System.Windows.Forms.Button()
        Me.btnKANA19 = New System.Windows.Forms.Button()
        Me.btnKANA14 = New System.Windows.Forms.Button()
        Me.btnKANA09 = New System.Windows.Forms.Button()
        Me.btnKANA04 = New System.Windows.Forms.Button()
        Me.btnKANA48 = New System.Windows.Forms.Button()
        Me.btnKANA43 = New System.Windows.Forms.Button()
        Me.btnKANA38 = New System.Windows.Forms.Button()
        Me.btnKANA33 = New System.Windows.Forms.Button()
        Me.btnKANA28 = New System.Windows.Forms.Button()
        Me.btnKANA23 = New System.Windows.Forms.Button()
        Me.btnKANA18 = New System.Windows.Forms.Button()
        Me.btnKANA13 = New System.Windows.Forms.Button()
        Me.btnKANA08 = New System.Windows.Forms.Button()
        Me.btnKANA03 = New System.Windows.Forms.Button()
        Me.btnKANA47 = New System.Windows.Forms.Button()
        Me.btnKANA42 = New System.Windows.Forms.Button()
        Me.btnKANA37 = New System.Windows.Forms.Button()
        Me.btnKANA32 = New System.Windows.Forms.Button()
        Me.btnKANA27 = New System.Windows.Forms.Button()
        Me.btnKANA22 = New System.Windows.Forms.Button()
        Me.btnKANA17 = New System.Windows.Forms.Button()
        Me.btnKANA12 = New System.Windows.Forms.Button()
        Me.btnKANA07 = New System.Windows.Forms.Button()
        Me.btnKANA02 = New System.Windows.Forms.Button()
        Me.btnKANA46 = New System.Windows.Forms.Button()
        Me.btnKANA41 = New System.Windows.Forms.Button()
        Me.btnKANA36 = New System.Windows.Forms.Button()
        Me.btnKANA31 = New System.Windows.Forms.Button()
        Me.btnKANA26 = New System.Windows.Forms.Button()
        Me.btnKANA21 = New System.Windows.Forms.Button()
        Me.btnKANA16 = New System.Windows.Forms.Button()
        Me.btnKANA11 = New System.Windows.Forms.Button()
        Me.btnKANA06 = New System.Windows.Forms.Button()
        Me.btnKANA01 = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout
        CType(Me.picHELP,System.ComponentModel.ISupportInitialize).BeginInit
        Me.StatusStrip1.SuspendLayout
        Me.Panel1.SuspendLayout
        CType(Me.picDISP_ON,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picDISP_OFF,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picFUKUSU_ON,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picFUKUSU_OFF,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel2.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.SuspendLayout
        '
        'lblSCODE
        '
        Me.lblSCODE.BackColor = System.Drawing.Color.White
        Me.lblSCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblSCODE.ForeColor = System.Drawing.Color.Black
        Me.lblSCODE.Location = New System.Drawing.Point(166, 96)
        Me.lblSCODE.Name = "lblSCODE"
        Me.lblSCODE.Size = New System.Drawing.Size(68, 30)
        Me.lblSCODE.TabIndex = 10123
        Me.lblSCODE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN3
        '
        Me.lblKIN3.BackColor = System.Drawing.Color.White
        Me.lblKIN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblKIN3.ForeColor = System.Drawing.Color.Black
        Me.lblKIN3.Location = New System.Drawing.Point(710, 96)
        Me.lblKIN3.Name = "lblKIN3"
        Me.lblKIN3.Size = New System.Drawing.Size(101, 30)
        Me.lblKIN3.TabIndex = 10118
        Me.lblKIN3.Text = "9,999,999"
        Me.lblKIN3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN2
        '
        Me.lblKIN2.BackColor = System.Drawing.Color.White
        Me.lblKIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblKIN2.ForeColor = System.Drawing.Color.Black
        Me.lblKIN2.Location = New System.Drawing.Point(610, 96)
        Me.lblKIN2.Name = "lblKIN2"
        Me.lblKIN2.Size = New System.Drawing.Size(101, 30)
        Me.lblKIN2.TabIndex = 10117
        Me.lblKIN2.Text = "9,999,999"
        Me.lblKIN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSNAME
        '
        Me.lblSNAME.BackColor = System.Drawing.Color.White
        Me.lblSNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSNAME.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblSNAME.ForeColor = System.Drawing.Color.Black
        Me.lblSNAME.Location = New System.Drawing.Point(232, 96)
        Me.lblSNAME.Name = "lblSNAME"
        Me.lblSNAME.Size = New System.Drawing.Size(330, 30)
        Me.lblSNAME.TabIndex = 10100
        Me.lblSNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblSNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSIMEYM
        '
        Me.lblSIMEYM.BackColor = System.Drawing.Color.White
        Me.lblSIMEYM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIMEYM.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblSIMEYM.ForeColor = System.Drawing.Color.Black
        Me.lblSIMEYM.Location = New System.Drawing.Point(40, 96)
        Me.lblSIMEYM.Name = "lblSIMEYM"
        Me.lblSIMEYM.Size = New System.Drawing.Size(117, 30)
        Me.lblSIMEYM.TabIndex = 10134
        Me.lblSIMEYM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1299, 50)
        Me.Panel3.TabIndex = 10144
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"),System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1250, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = false
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(302, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "売掛管理／患者一覧"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(166, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 27)
        Me.Label3.TabIndex = 10151
        Me.Label3.Text = "コード"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(710, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 27)
        Me.Label20.TabIndex = 10148
        Me.Label20.Text = "入金額"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(610, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 27)
        Me.Label19.TabIndex = 10147
        Me.Label19.Text = "売掛金額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSTNAM
        '
        Me.lblSSTNAM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSSTNAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSSTNAM.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblSSTNAM.ForeColor = System.Drawing.Color.Black
        Me.lblSSTNAM.Location = New System.Drawing.Point(232, 70)
        Me.lblSSTNAM.Name = "lblSSTNAM"
        Me.lblSSTNAM.Size = New System.Drawing.Size(330, 27)
        Me.lblSSTNAM.TabIndex = 10145
        Me.lblSSTNAM.Text = "施設名称"
        Me.lblSSTNAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(40, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 27)
        Me.Label8.TabIndex = 10152
        Me.Label8.Text = "請求締日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(439, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 354)
        Me.Label4.TabIndex = 10167
        Me.Label4.Text = "cv"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(338, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 27)
        Me.Label2.TabIndex = 10166
        Me.Label2.Text = "患者コード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBARHD
        '
        Me.lblBARHD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblBARHD.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD.Location = New System.Drawing.Point(922, 163)
        Me.lblBARHD.Name = "lblBARHD"
        Me.lblBARHD.Size = New System.Drawing.Size(22, 27)
        Me.lblBARHD.TabIndex = 10165
        Me.lblBARHD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(589, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 27)
        Me.Label7.TabIndex = 10162
        Me.Label7.Text = "入金額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(489, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 27)
        Me.Label9.TabIndex = 10161
        Me.Label9.Text = "売掛金額"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(80, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(259, 27)
        Me.Label11.TabIndex = 10160
        Me.Label11.Text = "患者氏名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.DimGray
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(338, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1, 354)
        Me.Label14.TabIndex = 10157
        Me.Label14.Text = "cvc"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.DimGray
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(589, 189)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1, 354)
        Me.Label15.TabIndex = 10156
        Me.Label15.Text = "cv"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTATEBAR
        '
        Me.lblTATEBAR.BackColor = System.Drawing.Color.DimGray
        Me.lblTATEBAR.ForeColor = System.Drawing.Color.White
        Me.lblTATEBAR.Location = New System.Drawing.Point(689, 189)
        Me.lblTATEBAR.Name = "lblTATEBAR"
        Me.lblTATEBAR.Size = New System.Drawing.Size(1, 354)
        Me.lblTATEBAR.TabIndex = 10155
        Me.lblTATEBAR.Text = "cv"
        Me.lblTATEBAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMEISAI
        '
        Me.btnMEISAI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMEISAI.Enabled = false
        Me.btnMEISAI.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnMEISAI.Image = CType(resources.GetObject("btnMEISAI.Image"),System.Drawing.Image)
        Me.btnMEISAI.Location = New System.Drawing.Point(750, 570)
        Me.btnMEISAI.Name = "btnMEISAI"
        Me.btnMEISAI.Size = New System.Drawing.Size(120, 70)
        Me.btnMEISAI.TabIndex = 10171
        Me.btnMEISAI.UseVisualStyleBackColor = false
        '
        'btnNYUKIN
        '
        Me.btnNYUKIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNYUKIN.Enabled = false
        Me.btnNYUKIN.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnNYUKIN.Image = CType(resources.GetObject("btnNYUKIN.Image"),System.Drawing.Image)
        Me.btnNYUKIN.Location = New System.Drawing.Point(1020, 570)
        Me.btnNYUKIN.Name = "btnNYUKIN"
        Me.btnNYUKIN.Size = New System.Drawing.Size(120, 70)
        Me.btnNYUKIN.TabIndex = 10170
        Me.btnNYUKIN.UseVisualStyleBackColor = false
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"),System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(1155, 570)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 10169
        Me.btnCLOSE.UseVisualStyleBackColor = false
        '
        'btnSEIKYU
        '
        Me.btnSEIKYU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSEIKYU.Enabled = false
        Me.btnSEIKYU.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnSEIKYU.Image = CType(resources.GetObject("btnSEIKYU.Image"),System.Drawing.Image)
        Me.btnSEIKYU.Location = New System.Drawing.Point(885, 570)
        Me.btnSEIKYU.Name = "btnSEIKYU"
        Me.btnSEIKYU.Size = New System.Drawing.Size(120, 70)
        Me.btnSEIKYU.TabIndex = 10168
        Me.btnSEIKYU.UseVisualStyleBackColor = false
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1298, 30)
        Me.StatusStrip1.TabIndex = 10172
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = false
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(933, 651)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(87, 25)
        Me.btnFOCUS.TabIndex = 10173
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = true
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(689, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 27)
        Me.Label5.TabIndex = 10174
        Me.Label5.Text = "売掛残高"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DimGray
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(789, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 354)
        Me.Label6.TabIndex = 10175
        Me.Label6.Text = "cv"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(810, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 27)
        Me.Label10.TabIndex = 10177
        Me.Label10.Text = "売掛残高"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIN4
        '
        Me.lblKIN4.BackColor = System.Drawing.Color.White
        Me.lblKIN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblKIN4.ForeColor = System.Drawing.Color.Black
        Me.lblKIN4.Location = New System.Drawing.Point(810, 96)
        Me.lblKIN4.Name = "lblKIN4"
        Me.lblKIN4.Size = New System.Drawing.Size(101, 30)
        Me.lblKIN4.TabIndex = 10176
        Me.lblKIN4.Text = "9,999,999"
        Me.lblKIN4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = true
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(956, 543)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(320, 23)
        Me.lblMSG.TabIndex = 10178
        Me.lblMSG.Text = "機能ボタンは 患者 を選ぶと有効になります。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"),System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(561, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 27)
        Me.Label16.TabIndex = 10182
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNINZU
        '
        Me.lblNINZU.BackColor = System.Drawing.Color.White
        Me.lblNINZU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNINZU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblNINZU.ForeColor = System.Drawing.Color.Black
        Me.lblNINZU.Location = New System.Drawing.Point(561, 96)
        Me.lblNINZU.Name = "lblNINZU"
        Me.lblNINZU.Size = New System.Drawing.Size(51, 30)
        Me.lblNINZU.TabIndex = 10183
        Me.lblNINZU.Text = "99"
        Me.lblNINZU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DimGray
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(80, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 354)
        Me.Label1.TabIndex = 10184
        Me.Label1.Text = "cvc"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(40, 163)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 27)
        Me.Label12.TabIndex = 10185
        Me.Label12.Text = "No"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.DimGray
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(489, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1, 354)
        Me.Label17.TabIndex = 10187
        Me.Label17.Text = "cv"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(439, 163)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 27)
        Me.Label13.TabIndex = 10188
        Me.Label13.Text = "件数"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSETSUMEI
        '
        Me.lblSETSUMEI.AutoSize = true
        Me.lblSETSUMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblSETSUMEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblSETSUMEI.ForeColor = System.Drawing.Color.Black
        Me.lblSETSUMEI.Location = New System.Drawing.Point(43, 131)
        Me.lblSETSUMEI.Name = "lblSETSUMEI"
        Me.lblSETSUMEI.Size = New System.Drawing.Size(696, 28)
        Me.lblSETSUMEI.TabIndex = 10189
        Me.lblSETSUMEI.Text = "患者を選んで【売掛明細】【請求書印刷】又は【売掛入金】を押してください。"
        Me.lblSETSUMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDISP)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Location = New System.Drawing.Point(1162, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(127, 56)
        Me.Panel1.TabIndex = 10191
        '
        'lblDISP
        '
        Me.lblDISP.BackColor = System.Drawing.Color.White
        Me.lblDISP.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblDISP.ForeColor = System.Drawing.Color.Black
        Me.lblDISP.Location = New System.Drawing.Point(26, 32)
        Me.lblDISP.Name = "lblDISP"
        Me.lblDISP.Size = New System.Drawing.Size(83, 20)
        Me.lblDISP.TabIndex = 10188
        Me.lblDISP.Text = "売上計上日"
        Me.lblDISP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(0, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 30)
        Me.Label18.TabIndex = 10187
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(115, 27)
        Me.Label21.TabIndex = 10186
        Me.Label21.Text = "表示基準"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(849, 134)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(235, 23)
        Me.Label22.TabIndex = 10237
        Me.Label22.Text = "売掛・入金の無い患者を表示する"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picDISP_ON
        '
        Me.picDISP_ON.Image = CType(resources.GetObject("picDISP_ON.Image"),System.Drawing.Image)
        Me.picDISP_ON.Location = New System.Drawing.Point(820, 129)
        Me.picDISP_ON.Name = "picDISP_ON"
        Me.picDISP_ON.Size = New System.Drawing.Size(30, 30)
        Me.picDISP_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDISP_ON.TabIndex = 10235
        Me.picDISP_ON.TabStop = false
        Me.picDISP_ON.Visible = false
        Me.picDISP_ON.WaitOnLoad = true
        '
        'picDISP_OFF
        '
        Me.picDISP_OFF.Image = CType(resources.GetObject("picDISP_OFF.Image"),System.Drawing.Image)
        Me.picDISP_OFF.Location = New System.Drawing.Point(820, 129)
        Me.picDISP_OFF.Name = "picDISP_OFF"
        Me.picDISP_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picDISP_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDISP_OFF.TabIndex = 10234
        Me.picDISP_OFF.TabStop = false
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(42, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(100, 23)
        Me.Label23.TabIndex = 10240
        Me.Label23.Text = "複数の患者を"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picFUKUSU_ON
        '
        Me.picFUKUSU_ON.Image = CType(resources.GetObject("picFUKUSU_ON.Image"),System.Drawing.Image)
        Me.picFUKUSU_ON.Location = New System.Drawing.Point(8, 5)
        Me.picFUKUSU_ON.Name = "picFUKUSU_ON"
        Me.picFUKUSU_ON.Size = New System.Drawing.Size(30, 30)
        Me.picFUKUSU_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFUKUSU_ON.TabIndex = 10239
        Me.picFUKUSU_ON.TabStop = false
        Me.picFUKUSU_ON.Visible = false
        Me.picFUKUSU_ON.WaitOnLoad = true
        '
        'picFUKUSU_OFF
        '
        Me.picFUKUSU_OFF.Image = CType(resources.GetObject("picFUKUSU_OFF.Image"),System.Drawing.Image)
        Me.picFUKUSU_OFF.Location = New System.Drawing.Point(8, 5)
        Me.picFUKUSU_OFF.Name = "picFUKUSU_OFF"
        Me.picFUKUSU_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picFUKUSU_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFUKUSU_OFF.TabIndex = 10238
        Me.picFUKUSU_OFF.TabStop = false
        '
        'btnALL_SELECT
        '
        Me.btnALL_SELECT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnALL_SELECT.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnALL_SELECT.ForeColor = System.Drawing.Color.White
        Me.btnALL_SELECT.Location = New System.Drawing.Point(7, 46)
        Me.btnALL_SELECT.Name = "btnALL_SELECT"
        Me.btnALL_SELECT.Size = New System.Drawing.Size(112, 27)
        Me.btnALL_SELECT.TabIndex = 10241
        Me.btnALL_SELECT.Text = "全て選択する"
        Me.btnALL_SELECT.UseVisualStyleBackColor = false
        Me.btnALL_SELECT.Visible = false
        '
        'lblKAKOZAN
        '
        Me.lblKAKOZAN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKAKOZAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKOZAN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblKAKOZAN.ForeColor = System.Drawing.Color.Black
        Me.lblKAKOZAN.Location = New System.Drawing.Point(789, 163)
        Me.lblKAKOZAN.Name = "lblKAKOZAN"
        Me.lblKAKOZAN.Size = New System.Drawing.Size(99, 27)
        Me.lblKAKOZAN.TabIndex = 10242
        Me.lblKAKOZAN.Text = "過去売掛残高"
        Me.lblKAKOZAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAKOSEN
        '
        Me.lblKAKOSEN.BackColor = System.Drawing.Color.DimGray
        Me.lblKAKOSEN.ForeColor = System.Drawing.Color.White
        Me.lblKAKOSEN.Location = New System.Drawing.Point(887, 190)
        Me.lblKAKOSEN.Name = "lblKAKOSEN"
        Me.lblKAKOSEN.Size = New System.Drawing.Size(1, 354)
        Me.lblKAKOSEN.TabIndex = 10243
        Me.lblKAKOSEN.Text = "cv"
        Me.lblKAKOSEN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"),System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(345, 570)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10244
        Me.btnPRINT.UseVisualStyleBackColor = false
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(887, 163)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 27)
        Me.Label24.TabIndex = 10245
        Me.Label24.Text = "引落"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.DimGray
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(922, 189)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1, 354)
        Me.Label25.TabIndex = 10246
        Me.Label25.Text = "cv"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKURIKOSHI
        '
        Me.btnKURIKOSHI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKURIKOSHI.Enabled = false
        Me.btnKURIKOSHI.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKURIKOSHI.Image = CType(resources.GetObject("btnKURIKOSHI.Image"),System.Drawing.Image)
        Me.btnKURIKOSHI.Location = New System.Drawing.Point(615, 570)
        Me.btnKURIKOSHI.Name = "btnKURIKOSHI"
        Me.btnKURIKOSHI.Size = New System.Drawing.Size(120, 70)
        Me.btnKURIKOSHI.TabIndex = 10247
        Me.btnKURIKOSHI.UseVisualStyleBackColor = false
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(42, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(70, 23)
        Me.Label26.TabIndex = 10248
        Me.Label26.Text = "選択する"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSIMEBI
        '
        Me.btnSIMEBI.BackColor = System.Drawing.SystemColors.Control
        Me.btnSIMEBI.Enabled = false
        Me.btnSIMEBI.Image = CType(resources.GetObject("btnSIMEBI.Image"),System.Drawing.Image)
        Me.btnSIMEBI.Location = New System.Drawing.Point(480, 570)
        Me.btnSIMEBI.Name = "btnSIMEBI"
        Me.btnSIMEBI.Size = New System.Drawing.Size(120, 70)
        Me.btnSIMEBI.TabIndex = 10249
        Me.btnSIMEBI.UseVisualStyleBackColor = false
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnALL_SELECT)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.picFUKUSU_ON)
        Me.Panel2.Controls.Add(Me.picFUKUSU_OFF)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Location = New System.Drawing.Point(36, 545)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(145, 76)
        Me.Panel2.TabIndex = 10250
        '
        'btnCHOSEI
        '
        Me.btnCHOSEI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCHOSEI.Enabled = false
        Me.btnCHOSEI.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnCHOSEI.Image = CType(resources.GetObject("btnCHOSEI.Image"),System.Drawing.Image)
        Me.btnCHOSEI.Location = New System.Drawing.Point(210, 571)
        Me.btnCHOSEI.Name = "btnCHOSEI"
        Me.btnCHOSEI.Size = New System.Drawing.Size(120, 70)
        Me.btnCHOSEI.TabIndex = 10251
        Me.btnCHOSEI.UseVisualStyleBackColor = false
        '
        'btnKURIKOSHI_DEL
        '
        Me.btnKURIKOSHI_DEL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKURIKOSHI_DEL.Enabled = false
        Me.btnKURIKOSHI_DEL.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKURIKOSHI_DEL.Image = CType(resources.GetObject("btnKURIKOSHI_DEL.Image"),System.Drawing.Image)
        Me.btnKURIKOSHI_DEL.Location = New System.Drawing.Point(633, 557)
        Me.btnKURIKOSHI_DEL.Name = "btnKURIKOSHI_DEL"
        Me.btnKURIKOSHI_DEL.Size = New System.Drawing.Size(120, 70)
        Me.btnKURIKOSHI_DEL.TabIndex = 10252
        Me.btnKURIKOSHI_DEL.UseVisualStyleBackColor = false
        Me.btnKURIKOSHI_DEL.Visible = false
        '
        'btnCHOSEI_DEL
        '
        Me.btnCHOSEI_DEL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCHOSEI_DEL.Enabled = false
        Me.btnCHOSEI_DEL.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnCHOSEI_DEL.Image = CType(resources.GetObject("btnCHOSEI_DEL.Image"),System.Drawing.Image)
        Me.btnCHOSEI_DEL.Location = New System.Drawing.Point(232, 553)
        Me.btnCHOSEI_DEL.Name = "btnCHOSEI_DEL"
        Me.btnCHOSEI_DEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCHOSEI_DEL.TabIndex = 10253
        Me.btnCHOSEI_DEL.UseVisualStyleBackColor = false
        Me.btnCHOSEI_DEL.Visible = false
        '
        'btnCHOSEI_ADD
        '
        Me.btnCHOSEI_ADD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCHOSEI_ADD.Enabled = false
        Me.btnCHOSEI_ADD.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnCHOSEI_ADD.Image = CType(resources.GetObject("btnCHOSEI_ADD.Image"),System.Drawing.Image)
        Me.btnCHOSEI_ADD.Location = New System.Drawing.Point(221, 562)
        Me.btnCHOSEI_ADD.Name = "btnCHOSEI_ADD"
        Me.btnCHOSEI_ADD.Size = New System.Drawing.Size(120, 70)
        Me.btnCHOSEI_ADD.TabIndex = 10254
        Me.btnCHOSEI_ADD.UseVisualStyleBackColor = false
        Me.btnCHOSEI_ADD.Visible = false
        '
        'btnKURIKOSHI_ADD
        '
        Me.btnKURIKOSHI_ADD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKURIKOSHI_ADD.Enabled = false
        Me.btnKURIKOSHI_ADD.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKURIKOSHI_ADD.Image = CType(resources.GetObject("btnKURIKOSHI_ADD.Image"),System.Drawing.Image)
        Me.btnKURIKOSHI_ADD.Location = New System.Drawing.Point(624, 564)
        Me.btnKURIKOSHI_ADD.Name = "btnKURIKOSHI_ADD"
        Me.btnKURIKOSHI_ADD.Size = New System.Drawing.Size(120, 70)
        Me.btnKURIKOSHI_ADD.TabIndex = 10255
        Me.btnKURIKOSHI_ADD.UseVisualStyleBackColor = false
        Me.btnKURIKOSHI_ADD.Visible = false
        '
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lvwICHIRAN.GridLines = true
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(40, 189)
        Me.lvwICHIRAN.MultiSelect = false
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(904, 355)
        Me.lvwICHIRAN.TabIndex = 10256
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = false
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
        Me.ColumnHeader12.Width = 40
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "名前"
        Me.ColumnHeader13.Width = 257
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 100
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 51
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 100
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 99
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Width = 35
        '
        'btnSAIKEISAN
        '
        Me.btnSAIKEISAN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSAIKEISAN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnSAIKEISAN.ForeColor = System.Drawing.Color.White
        Me.btnSAIKEISAN.Location = New System.Drawing.Point(933, 70)
        Me.btnSAIKEISAN.Name = "btnSAIKEISAN"
        Me.btnSAIKEISAN.Size = New System.Drawing.Size(100, 56)
        Me.btnSAIKEISAN.TabIndex = 10259
        Me.btnSAIKEISAN.Text = "過去売掛残高" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再計算"
        Me.btnSAIKEISAN.UseVisualStyleBackColor = false
        Me.btnSAIKEISAN.Visible = false
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnZENHYOUJI)
        Me.Panel4.Controls.Add(Me.txtINDATA)
        Me.Panel4.Controls.Add(Me.lblMSG1)
        Me.Panel4.Controls.Add(Me.btnKANA50)
        Me.Panel4.Controls.Add(Me.btnKENSAKU)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.btnKANA45)
        Me.Panel4.Controls.Add(Me.btnKANA40)
        Me.Panel4.Controls.Add(Me.btnKANA35)
        Me.Panel4.Controls.Add(Me.btnKANA30)
        Me.Panel4.Controls.Add(Me.btnKANA25)
        Me.Panel4.Controls.Add(Me.btnKANA20)
        Me.Panel4.Controls.Add(Me.btnKANA15)
        Me.Panel4.Controls.Add(Me.btnKANA10)
        Me.Panel4.Controls.Add(Me.btnKANA05)
        Me.Panel4.Controls.Add(Me.btnKANA49)
        Me.Panel4.Controls.Add(Me.btnKANA44)
        Me.Panel4.Controls.Add(Me.btnKANA39)
        Me.Panel4.Controls.Add(Me.btnKANA34)
        Me.Panel4.Controls.Add(Me.btnKANA29)
        Me.Panel4.Controls.Add(Me.btnKANA24)
        Me.Panel4.Controls.Add(Me.btnKANA19)
        Me.Panel4.Controls.Add(Me.btnKANA14)
        Me.Panel4.Controls.Add(Me.btnKANA09)
        Me.Panel4.Controls.Add(Me.btnKANA04)
        Me.Panel4.Controls.Add(Me.btnKANA48)
        Me.Panel4.Controls.Add(Me.btnKANA43)
        Me.Panel4.Controls.Add(Me.btnKANA38)
        Me.Panel4.Controls.Add(Me.btnKANA33)
        Me.Panel4.Controls.Add(Me.btnKANA28)
        Me.Panel4.Controls.Add(Me.btnKANA23)
        Me.Panel4.Controls.Add(Me.btnKANA18)
        Me.Panel4.Controls.Add(Me.btnKANA13)
        Me.Panel4.Controls.Add(Me.btnKANA08)
        Me.Panel4.Controls.Add(Me.btnKANA03)
        Me.Panel4.Controls.Add(Me.btnKANA47)
        Me.Panel4.Controls.Add(Me.btnKANA42)
        Me.Panel4.Controls.Add(Me.btnKANA37)
        Me.Panel4.Controls.Add(Me.btnKANA32)
        Me.Panel4.Controls.Add(Me.btnKANA27)
        Me.Panel4.Controls.Add(Me.btnKANA22)
        Me.Panel4.Controls.Add(Me.btnKANA17)
        Me.Panel4.Controls.Add(Me.btnKANA12)
        Me.Panel4.Controls.Add(Me.btnKANA07)
        Me.Panel4.Controls.Add(Me.btnKANA02)
        Me.Panel4.Controls.Add(Me.btnKANA46)
        Me.Panel4.Controls.Add(Me.btnKANA41)
        Me.Panel4.Controls.Add(Me.btnKANA36)
        Me.Panel4.Controls.Add(Me.btnKANA31)
        Me.Panel4.Controls.Add(Me.btnKANA26)
        Me.Panel4.Controls.Add(Me.btnKANA21)
        Me.Panel4.Controls.Add(Me.btnKANA16)
        Me.Panel4.Controls.Add(Me.btnKANA11)
        Me.Panel4.Controls.Add(Me.btnKANA06)
        Me.Panel4.Controls.Add(Me.btnKANA01)
        Me.Panel4.Location = New System.Drawing.Point(950, 163)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(344, 261)
        Me.Panel4.TabIndex = 10261
        '
        'btnZENHYOUJI
        '
        Me.btnZENHYOUJI.BackColor = System.Drawing.Color.LightGreen
        Me.btnZENHYOUJI.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnZENHYOUJI.Location = New System.Drawing.Point(268, 37)
        Me.btnZENHYOUJI.Name = "btnZENHYOUJI"
        Me.btnZENHYOUJI.Size = New System.Drawing.Size(65, 37)
        Me.btnZENHYOUJI.TabIndex = 10158
        Me.btnZENHYOUJI.Text = "全表示"
        Me.btnZENHYOUJI.UseVisualStyleBackColor = false
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtINDATA.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(63, 37)
        Me.txtINDATA.MaxLength = 16
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(136, 36)
        Me.txtINDATA.TabIndex = 0
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.lblMSG1.ForeColor = System.Drawing.Color.Black
        Me.lblMSG1.Location = New System.Drawing.Point(5, 43)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(77, 24)
        Me.lblMSG1.TabIndex = 4466
        Me.lblMSG1.Text = "カナ名"
        '
        'btnKANA50
        '
        Me.btnKANA50.BackColor = System.Drawing.SystemColors.Control
        Me.btnKANA50.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA50.ForeColor = System.Drawing.Color.White
        Me.btnKANA50.Location = New System.Drawing.Point(6, 214)
        Me.btnKANA50.Name = "btnKANA50"
        Me.btnKANA50.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA50.TabIndex = 49
        Me.btnKANA50.UseVisualStyleBackColor = false
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.LightGreen
        Me.btnKENSAKU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKENSAKU.Location = New System.Drawing.Point(205, 37)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(58, 37)
        Me.btnKENSAKU.TabIndex = 4434
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = false
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(3, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(88, 28)
        Me.Label27.TabIndex = 10157
        Me.Label27.Text = "患者絞込"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKANA45
        '
        Me.btnKANA45.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA45.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA45.ForeColor = System.Drawing.Color.White
        Me.btnKANA45.Location = New System.Drawing.Point(39, 214)
        Me.btnKANA45.Name = "btnKANA45"
        Me.btnKANA45.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA45.TabIndex = 48
        Me.btnKANA45.Text = "ﾛ"
        Me.btnKANA45.UseVisualStyleBackColor = false
        '
        'btnKANA40
        '
        Me.btnKANA40.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA40.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA40.ForeColor = System.Drawing.Color.White
        Me.btnKANA40.Location = New System.Drawing.Point(72, 214)
        Me.btnKANA40.Name = "btnKANA40"
        Me.btnKANA40.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA40.TabIndex = 47
        Me.btnKANA40.Text = "ﾖ"
        Me.btnKANA40.UseVisualStyleBackColor = false
        '
        'btnKANA35
        '
        Me.btnKANA35.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA35.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA35.ForeColor = System.Drawing.Color.White
        Me.btnKANA35.Location = New System.Drawing.Point(105, 214)
        Me.btnKANA35.Name = "btnKANA35"
        Me.btnKANA35.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA35.TabIndex = 46
        Me.btnKANA35.Text = "ﾓ"
        Me.btnKANA35.UseVisualStyleBackColor = false
        '
        'btnKANA30
        '
        Me.btnKANA30.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA30.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA30.ForeColor = System.Drawing.Color.White
        Me.btnKANA30.Location = New System.Drawing.Point(138, 214)
        Me.btnKANA30.Name = "btnKANA30"
        Me.btnKANA30.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA30.TabIndex = 45
        Me.btnKANA30.Text = "ﾎ"
        Me.btnKANA30.UseVisualStyleBackColor = false
        '
        'btnKANA25
        '
        Me.btnKANA25.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA25.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA25.ForeColor = System.Drawing.Color.White
        Me.btnKANA25.Location = New System.Drawing.Point(171, 214)
        Me.btnKANA25.Name = "btnKANA25"
        Me.btnKANA25.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA25.TabIndex = 44
        Me.btnKANA25.Text = "ﾉ"
        Me.btnKANA25.UseVisualStyleBackColor = false
        '
        'btnKANA20
        '
        Me.btnKANA20.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA20.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA20.ForeColor = System.Drawing.Color.White
        Me.btnKANA20.Location = New System.Drawing.Point(204, 214)
        Me.btnKANA20.Name = "btnKANA20"
        Me.btnKANA20.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA20.TabIndex = 43
        Me.btnKANA20.Text = "ﾄ"
        Me.btnKANA20.UseVisualStyleBackColor = false
        '
        'btnKANA15
        '
        Me.btnKANA15.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA15.ForeColor = System.Drawing.Color.White
        Me.btnKANA15.Location = New System.Drawing.Point(237, 214)
        Me.btnKANA15.Name = "btnKANA15"
        Me.btnKANA15.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA15.TabIndex = 42
        Me.btnKANA15.Text = "ｿ"
        Me.btnKANA15.UseVisualStyleBackColor = false
        '
        'btnKANA10
        '
        Me.btnKANA10.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA10.ForeColor = System.Drawing.Color.White
        Me.btnKANA10.Location = New System.Drawing.Point(270, 214)
        Me.btnKANA10.Name = "btnKANA10"
        Me.btnKANA10.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA10.TabIndex = 41
        Me.btnKANA10.Text = "ｺ"
        Me.btnKANA10.UseVisualStyleBackColor = false
        '
        'btnKANA05
        '
        Me.btnKANA05.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA05.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA05.ForeColor = System.Drawing.Color.White
        Me.btnKANA05.Location = New System.Drawing.Point(303, 214)
        Me.btnKANA05.Name = "btnKANA05"
        Me.btnKANA05.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA05.TabIndex = 40
        Me.btnKANA05.Text = "ｵ"
        Me.btnKANA05.UseVisualStyleBackColor = false
        '
        'btnKANA49
        '
        Me.btnKANA49.BackColor = System.Drawing.SystemColors.Control
        Me.btnKANA49.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA49.ForeColor = System.Drawing.Color.White
        Me.btnKANA49.Location = New System.Drawing.Point(6, 183)
        Me.btnKANA49.Name = "btnKANA49"
        Me.btnKANA49.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA49.TabIndex = 39
        Me.btnKANA49.UseVisualStyleBackColor = false
        '
        'btnKANA44
        '
        Me.btnKANA44.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA44.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA44.ForeColor = System.Drawing.Color.White
        Me.btnKANA44.Location = New System.Drawing.Point(39, 183)
        Me.btnKANA44.Name = "btnKANA44"
        Me.btnKANA44.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA44.TabIndex = 38
        Me.btnKANA44.Text = "ﾚ"
        Me.btnKANA44.UseVisualStyleBackColor = false
        '
        'btnKANA39
        '
        Me.btnKANA39.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA39.Location = New System.Drawing.Point(72, 183)
        Me.btnKANA39.Name = "btnKANA39"
        Me.btnKANA39.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA39.TabIndex = 37
        Me.btnKANA39.UseVisualStyleBackColor = true
        '
        'btnKANA34
        '
        Me.btnKANA34.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA34.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA34.ForeColor = System.Drawing.Color.White
        Me.btnKANA34.Location = New System.Drawing.Point(105, 183)
        Me.btnKANA34.Name = "btnKANA34"
        Me.btnKANA34.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA34.TabIndex = 36
        Me.btnKANA34.Text = "ﾒ"
        Me.btnKANA34.UseVisualStyleBackColor = false
        '
        'btnKANA29
        '
        Me.btnKANA29.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA29.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA29.ForeColor = System.Drawing.Color.White
        Me.btnKANA29.Location = New System.Drawing.Point(138, 183)
        Me.btnKANA29.Name = "btnKANA29"
        Me.btnKANA29.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA29.TabIndex = 35
        Me.btnKANA29.Text = "ﾍ"
        Me.btnKANA29.UseVisualStyleBackColor = false
        '
        'btnKANA24
        '
        Me.btnKANA24.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA24.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA24.ForeColor = System.Drawing.Color.White
        Me.btnKANA24.Location = New System.Drawing.Point(171, 183)
        Me.btnKANA24.Name = "btnKANA24"
        Me.btnKANA24.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA24.TabIndex = 34
        Me.btnKANA24.Text = "ﾈ"
        Me.btnKANA24.UseVisualStyleBackColor = false
        '
        'btnKANA19
        '
        Me.btnKANA19.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA19.ForeColor = System.Drawing.Color.White
        Me.btnKANA19.Location = New System.Drawing.Point(204, 183)
        Me.btnKANA19.Name = "btnKANA19"
        Me.btnKANA19.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA19.TabIndex = 33
        Me.btnKANA19.Text = "ﾃ"
        Me.btnKANA19.UseVisualStyleBackColor = false
        '
        'btnKANA14
        '
        Me.btnKANA14.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA14.ForeColor = System.Drawing.Color.White
        Me.btnKANA14.Location = New System.Drawing.Point(237, 183)
        Me.btnKANA14.Name = "btnKANA14"
        Me.btnKANA14.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA14.TabIndex = 32
        Me.btnKANA14.Text = "ｾ"
        Me.btnKANA14.UseVisualStyleBackColor = false
        '
        'btnKANA09
        '
        Me.btnKANA09.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA09.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA09.ForeColor = System.Drawing.Color.White
        Me.btnKANA09.Location = New System.Drawing.Point(270, 183)
        Me.btnKANA09.Name = "btnKANA09"
        Me.btnKANA09.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA09.TabIndex = 31
        Me.btnKANA09.Text = "ｹ"
        Me.btnKANA09.UseVisualStyleBackColor = false
        '
        'btnKANA04
        '
        Me.btnKANA04.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA04.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA04.ForeColor = System.Drawing.Color.White
        Me.btnKANA04.Location = New System.Drawing.Point(303, 183)
        Me.btnKANA04.Name = "btnKANA04"
        Me.btnKANA04.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA04.TabIndex = 30
        Me.btnKANA04.Text = "ｴ"
        Me.btnKANA04.UseVisualStyleBackColor = false
        '
        'btnKANA48
        '
        Me.btnKANA48.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA48.Location = New System.Drawing.Point(6, 152)
        Me.btnKANA48.Name = "btnKANA48"
        Me.btnKANA48.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA48.TabIndex = 29
        Me.btnKANA48.UseVisualStyleBackColor = true
        '
        'btnKANA43
        '
        Me.btnKANA43.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA43.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA43.ForeColor = System.Drawing.Color.White
        Me.btnKANA43.Location = New System.Drawing.Point(39, 152)
        Me.btnKANA43.Name = "btnKANA43"
        Me.btnKANA43.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA43.TabIndex = 28
        Me.btnKANA43.Text = "ﾙ"
        Me.btnKANA43.UseVisualStyleBackColor = false
        '
        'btnKANA38
        '
        Me.btnKANA38.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA38.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA38.ForeColor = System.Drawing.Color.White
        Me.btnKANA38.Location = New System.Drawing.Point(72, 152)
        Me.btnKANA38.Name = "btnKANA38"
        Me.btnKANA38.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA38.TabIndex = 27
        Me.btnKANA38.Text = "ﾕ"
        Me.btnKANA38.UseVisualStyleBackColor = false
        '
        'btnKANA33
        '
        Me.btnKANA33.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA33.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA33.ForeColor = System.Drawing.Color.White
        Me.btnKANA33.Location = New System.Drawing.Point(105, 152)
        Me.btnKANA33.Name = "btnKANA33"
        Me.btnKANA33.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA33.TabIndex = 26
        Me.btnKANA33.Text = "ﾑ"
        Me.btnKANA33.UseVisualStyleBackColor = false
        '
        'btnKANA28
        '
        Me.btnKANA28.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA28.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA28.ForeColor = System.Drawing.Color.White
        Me.btnKANA28.Location = New System.Drawing.Point(138, 152)
        Me.btnKANA28.Name = "btnKANA28"
        Me.btnKANA28.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA28.TabIndex = 25
        Me.btnKANA28.Text = "ﾌ"
        Me.btnKANA28.UseVisualStyleBackColor = false
        '
        'btnKANA23
        '
        Me.btnKANA23.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA23.ForeColor = System.Drawing.Color.White
        Me.btnKANA23.Location = New System.Drawing.Point(171, 152)
        Me.btnKANA23.Name = "btnKANA23"
        Me.btnKANA23.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA23.TabIndex = 24
        Me.btnKANA23.Text = "ﾇ"
        Me.btnKANA23.UseVisualStyleBackColor = false
        '
        'btnKANA18
        '
        Me.btnKANA18.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA18.ForeColor = System.Drawing.Color.White
        Me.btnKANA18.Location = New System.Drawing.Point(204, 152)
        Me.btnKANA18.Name = "btnKANA18"
        Me.btnKANA18.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA18.TabIndex = 23
        Me.btnKANA18.Text = "ﾂ"
        Me.btnKANA18.UseVisualStyleBackColor = false
        '
        'btnKANA13
        '
        Me.btnKANA13.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA13.ForeColor = System.Drawing.Color.White
        Me.btnKANA13.Location = New System.Drawing.Point(237, 152)
        Me.btnKANA13.Name = "btnKANA13"
        Me.btnKANA13.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA13.TabIndex = 22
        Me.btnKANA13.Text = "ｽ"
        Me.btnKANA13.UseVisualStyleBackColor = false
        '
        'btnKANA08
        '
        Me.btnKANA08.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA08.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA08.ForeColor = System.Drawing.Color.White
        Me.btnKANA08.Location = New System.Drawing.Point(270, 152)
        Me.btnKANA08.Name = "btnKANA08"
        Me.btnKANA08.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA08.TabIndex = 21
        Me.btnKANA08.Text = "ｸ"
        Me.btnKANA08.UseVisualStyleBackColor = false
        '
        'btnKANA03
        '
        Me.btnKANA03.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA03.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA03.ForeColor = System.Drawing.Color.White
        Me.btnKANA03.Location = New System.Drawing.Point(303, 152)
        Me.btnKANA03.Name = "btnKANA03"
        Me.btnKANA03.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA03.TabIndex = 20
        Me.btnKANA03.Text = "ｳ"
        Me.btnKANA03.UseVisualStyleBackColor = false
        '
        'btnKANA47
        '
        Me.btnKANA47.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA47.Location = New System.Drawing.Point(6, 121)
        Me.btnKANA47.Name = "btnKANA47"
        Me.btnKANA47.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA47.TabIndex = 19
        Me.btnKANA47.UseVisualStyleBackColor = true
        '
        'btnKANA42
        '
        Me.btnKANA42.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA42.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA42.ForeColor = System.Drawing.Color.White
        Me.btnKANA42.Location = New System.Drawing.Point(39, 121)
        Me.btnKANA42.Name = "btnKANA42"
        Me.btnKANA42.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA42.TabIndex = 18
        Me.btnKANA42.Text = "ﾘ"
        Me.btnKANA42.UseVisualStyleBackColor = false
        '
        'btnKANA37
        '
        Me.btnKANA37.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA37.Location = New System.Drawing.Point(72, 121)
        Me.btnKANA37.Name = "btnKANA37"
        Me.btnKANA37.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA37.TabIndex = 17
        Me.btnKANA37.UseVisualStyleBackColor = true
        '
        'btnKANA32
        '
        Me.btnKANA32.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA32.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA32.ForeColor = System.Drawing.Color.White
        Me.btnKANA32.Location = New System.Drawing.Point(105, 121)
        Me.btnKANA32.Name = "btnKANA32"
        Me.btnKANA32.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA32.TabIndex = 16
        Me.btnKANA32.Text = "ﾐ"
        Me.btnKANA32.UseVisualStyleBackColor = false
        '
        'btnKANA27
        '
        Me.btnKANA27.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA27.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA27.ForeColor = System.Drawing.Color.White
        Me.btnKANA27.Location = New System.Drawing.Point(138, 121)
        Me.btnKANA27.Name = "btnKANA27"
        Me.btnKANA27.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA27.TabIndex = 15
        Me.btnKANA27.Text = "ﾋ"
        Me.btnKANA27.UseVisualStyleBackColor = false
        '
        'btnKANA22
        '
        Me.btnKANA22.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA22.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA22.ForeColor = System.Drawing.Color.White
        Me.btnKANA22.Location = New System.Drawing.Point(171, 121)
        Me.btnKANA22.Name = "btnKANA22"
        Me.btnKANA22.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA22.TabIndex = 14
        Me.btnKANA22.Text = "ﾆ"
        Me.btnKANA22.UseVisualStyleBackColor = false
        '
        'btnKANA17
        '
        Me.btnKANA17.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA17.ForeColor = System.Drawing.Color.White
        Me.btnKANA17.Location = New System.Drawing.Point(204, 121)
        Me.btnKANA17.Name = "btnKANA17"
        Me.btnKANA17.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA17.TabIndex = 13
        Me.btnKANA17.Text = "ﾁ"
        Me.btnKANA17.UseVisualStyleBackColor = false
        '
        'btnKANA12
        '
        Me.btnKANA12.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA12.ForeColor = System.Drawing.Color.White
        Me.btnKANA12.Location = New System.Drawing.Point(237, 121)
        Me.btnKANA12.Name = "btnKANA12"
        Me.btnKANA12.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA12.TabIndex = 12
        Me.btnKANA12.Text = "ｼ"
        Me.btnKANA12.UseVisualStyleBackColor = false
        '
        'btnKANA07
        '
        Me.btnKANA07.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA07.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA07.ForeColor = System.Drawing.Color.White
        Me.btnKANA07.Location = New System.Drawing.Point(270, 121)
        Me.btnKANA07.Name = "btnKANA07"
        Me.btnKANA07.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA07.TabIndex = 11
        Me.btnKANA07.Text = "ｷ"
        Me.btnKANA07.UseVisualStyleBackColor = false
        '
        'btnKANA02
        '
        Me.btnKANA02.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA02.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA02.ForeColor = System.Drawing.Color.White
        Me.btnKANA02.Location = New System.Drawing.Point(303, 121)
        Me.btnKANA02.Name = "btnKANA02"
        Me.btnKANA02.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA02.TabIndex = 10
        Me.btnKANA02.Text = "ｲ"
        Me.btnKANA02.UseVisualStyleBackColor = false
        '
        'btnKANA46
        '
        Me.btnKANA46.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA46.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA46.ForeColor = System.Drawing.Color.White
        Me.btnKANA46.Location = New System.Drawing.Point(6, 90)
        Me.btnKANA46.Name = "btnKANA46"
        Me.btnKANA46.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA46.TabIndex = 9
        Me.btnKANA46.Text = "ﾜ"
        Me.btnKANA46.UseVisualStyleBackColor = false
        '
        'btnKANA41
        '
        Me.btnKANA41.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA41.ForeColor = System.Drawing.Color.White
        Me.btnKANA41.Location = New System.Drawing.Point(39, 90)
        Me.btnKANA41.Name = "btnKANA41"
        Me.btnKANA41.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA41.TabIndex = 8
        Me.btnKANA41.Text = "ﾗ"
        Me.btnKANA41.UseVisualStyleBackColor = false
        '
        'btnKANA36
        '
        Me.btnKANA36.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA36.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA36.ForeColor = System.Drawing.Color.White
        Me.btnKANA36.Location = New System.Drawing.Point(72, 90)
        Me.btnKANA36.Name = "btnKANA36"
        Me.btnKANA36.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA36.TabIndex = 7
        Me.btnKANA36.Text = "ﾔ"
        Me.btnKANA36.UseVisualStyleBackColor = false
        '
        'btnKANA31
        '
        Me.btnKANA31.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA31.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA31.ForeColor = System.Drawing.Color.White
        Me.btnKANA31.Location = New System.Drawing.Point(105, 90)
        Me.btnKANA31.Name = "btnKANA31"
        Me.btnKANA31.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA31.TabIndex = 6
        Me.btnKANA31.Text = "ﾏ"
        Me.btnKANA31.UseVisualStyleBackColor = false
        '
        'btnKANA26
        '
        Me.btnKANA26.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA26.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA26.ForeColor = System.Drawing.Color.White
        Me.btnKANA26.Location = New System.Drawing.Point(138, 90)
        Me.btnKANA26.Name = "btnKANA26"
        Me.btnKANA26.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA26.TabIndex = 5
        Me.btnKANA26.Text = "ﾊ"
        Me.btnKANA26.UseVisualStyleBackColor = false
        '
        'btnKANA21
        '
        Me.btnKANA21.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA21.ForeColor = System.Drawing.Color.White
        Me.btnKANA21.Location = New System.Drawing.Point(171, 90)
        Me.btnKANA21.Name = "btnKANA21"
        Me.btnKANA21.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA21.TabIndex = 4
        Me.btnKANA21.Text = "ﾅ"
        Me.btnKANA21.UseVisualStyleBackColor = false
        '
        'btnKANA16
        '
        Me.btnKANA16.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA16.ForeColor = System.Drawing.Color.White
        Me.btnKANA16.Location = New System.Drawing.Point(204, 90)
        Me.btnKANA16.Name = "btnKANA16"
        Me.btnKANA16.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA16.TabIndex = 3
        Me.btnKANA16.Text = "ﾀ"
        Me.btnKANA16.UseVisualStyleBackColor = false
        '
        'btnKANA11
        '
        Me.btnKANA11.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA11.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA11.ForeColor = System.Drawing.Color.White
        Me.btnKANA11.Location = New System.Drawing.Point(237, 90)
        Me.btnKANA11.Name = "btnKANA11"
        Me.btnKANA11.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA11.TabIndex = 2
        Me.btnKANA11.Text = "ｻ"
        Me.btnKANA11.UseVisualStyleBackColor = false
        '
        'btnKANA06
        '
        Me.btnKANA06.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA06.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA06.ForeColor = System.Drawing.Color.White
        Me.btnKANA06.Location = New System.Drawing.Point(270, 90)
        Me.btnKANA06.Name = "btnKANA06"
        Me.btnKANA06.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA06.TabIndex = 1
        Me.btnKANA06.Text = "ｶ"
        Me.btnKANA06.UseVisualStyleBackColor = false
        '
        'btnKANA01
        '
        Me.btnKANA01.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA01.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(128,Byte))
        Me.btnKANA01.ForeColor = System.Drawing.Color.White
        Me.btnKANA01.Location = New System.Drawing.Point(303, 90)
        Me.btnKANA01.Name = "btnKANA01"
        Me.btnKANA01.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA01.TabIndex = 0
        Me.btnKANA01.Text = "ｱ"
        Me.btnKANA01.UseVisualStyleBackColor = false
        '
        'frm61売掛_患者
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1298, 698)
        Me.ControlBox = false
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btnSAIKEISAN)
        Me.Controls.Add(Me.btnCHOSEI)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSIMEBI)
        Me.Controls.Add(Me.btnKURIKOSHI)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.lblKAKOSEN)
        Me.Controls.Add(Me.lblKAKOZAN)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.picDISP_ON)
        Me.Controls.Add(Me.picDISP_OFF)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblSETSUMEI)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNINZU)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblKIN4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnMEISAI)
        Me.Controls.Add(Me.btnNYUKIN)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnSEIKYU)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblBARHD)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblTATEBAR)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblSSTNAM)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblSIMEYM)
        Me.Controls.Add(Me.lblSCODE)
        Me.Controls.Add(Me.lblKIN3)
        Me.Controls.Add(Me.lblKIN2)
        Me.Controls.Add(Me.lblSNAME)
        Me.Controls.Add(Me.btnCHOSEI_ADD)
        Me.Controls.Add(Me.btnCHOSEI_DEL)
        Me.Controls.Add(Me.btnKURIKOSHI_ADD)
        Me.Controls.Add(Me.btnKURIKOSHI_DEL)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.Name = "frm61売掛_患者"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        CType(Me.picHELP,System.ComponentModel.ISupportInitialize).EndInit
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        CType(Me.picDISP_ON,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picDISP_OFF,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picFUKUSU_ON,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picFUKUSU_OFF,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
