Partial Class Frm41点検精算_現金在高
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm41点検精算_現金在高))
        Me.btnAllCLEAR = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.picHELP = New System.Windows.Forms.PictureBox
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnKAKUTEI = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblKINSYU110 = New System.Windows.Forms.Label
        Me.lblKINSYU109 = New System.Windows.Forms.Label
        Me.lblKINTTL1 = New System.Windows.Forms.Label
        Me.lblKINSYU108 = New System.Windows.Forms.Label
        Me.lblKINSYU101 = New System.Windows.Forms.Label
        Me.lblKINSYU107 = New System.Windows.Forms.Label
        Me.lblKINSYU106 = New System.Windows.Forms.Label
        Me.lblKINSYU102 = New System.Windows.Forms.Label
        Me.lblKINSYU105 = New System.Windows.Forms.Label
        Me.lblKINSYU103 = New System.Windows.Forms.Label
        Me.lblKINSYU104 = New System.Windows.Forms.Label
        Me.txtGOUKEI1 = New System.Windows.Forms.TextBox
        Me.lblKABUSOKU = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblRIRONDAKA = New System.Windows.Forms.Label
        Me.btnDRAWER = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtMAI207 = New System.Windows.Forms.TextBox
        Me.txtMAI208 = New System.Windows.Forms.TextBox
        Me.btnCANCEL = New System.Windows.Forms.Button
        Me.txtMAI209 = New System.Windows.Forms.TextBox
        Me.txtMAI210 = New System.Windows.Forms.TextBox
        Me.txtMAI206 = New System.Windows.Forms.TextBox
        Me.lblMAI101 = New System.Windows.Forms.Label
        Me.txtMAI205 = New System.Windows.Forms.TextBox
        Me.lblMAI102 = New System.Windows.Forms.Label
        Me.txtMAI204 = New System.Windows.Forms.TextBox
        Me.lblMAI103 = New System.Windows.Forms.Label
        Me.txtMAI203 = New System.Windows.Forms.TextBox
        Me.lblMAI104 = New System.Windows.Forms.Label
        Me.txtMAI202 = New System.Windows.Forms.TextBox
        Me.lblMAI105 = New System.Windows.Forms.Label
        Me.txtMAI201 = New System.Windows.Forms.TextBox
        Me.lblMAI106 = New System.Windows.Forms.Label
        Me.lblMAI107 = New System.Windows.Forms.Label
        Me.lblKIN110 = New System.Windows.Forms.Label
        Me.lblMAI108 = New System.Windows.Forms.Label
        Me.lblKIN109 = New System.Windows.Forms.Label
        Me.lblMAI109 = New System.Windows.Forms.Label
        Me.lblKIN108 = New System.Windows.Forms.Label
        Me.lblMAI110 = New System.Windows.Forms.Label
        Me.lblKIN107 = New System.Windows.Forms.Label
        Me.lblKIN106 = New System.Windows.Forms.Label
        Me.lblKIN105 = New System.Windows.Forms.Label
        Me.lblKIN104 = New System.Windows.Forms.Label
        Me.lblKIN103 = New System.Windows.Forms.Label
        Me.lblKIN102 = New System.Windows.Forms.Label
        Me.lblKIN101 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblMAITTL1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtGINKOU = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMAI307 = New System.Windows.Forms.TextBox
        Me.txtMAI308 = New System.Windows.Forms.TextBox
        Me.txtMAI309 = New System.Windows.Forms.TextBox
        Me.txtMAI310 = New System.Windows.Forms.TextBox
        Me.txtMAI306 = New System.Windows.Forms.TextBox
        Me.txtMAI305 = New System.Windows.Forms.TextBox
        Me.txtMAI304 = New System.Windows.Forms.TextBox
        Me.txtMAI303 = New System.Windows.Forms.TextBox
        Me.txtMAI302 = New System.Windows.Forms.TextBox
        Me.txtMAI301 = New System.Windows.Forms.TextBox
        Me.lblKIN210 = New System.Windows.Forms.Label
        Me.lblKIN209 = New System.Windows.Forms.Label
        Me.lblKIN208 = New System.Windows.Forms.Label
        Me.lblKIN207 = New System.Windows.Forms.Label
        Me.lblKIN206 = New System.Windows.Forms.Label
        Me.lblKIN205 = New System.Windows.Forms.Label
        Me.lblKIN204 = New System.Windows.Forms.Label
        Me.lblKIN203 = New System.Windows.Forms.Label
        Me.lblKIN202 = New System.Windows.Forms.Label
        Me.lblKIN201 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblMAITTL3 = New System.Windows.Forms.Label
        Me.lblKINSYU210 = New System.Windows.Forms.Label
        Me.lblKINSYU209 = New System.Windows.Forms.Label
        Me.lblKINTTL2 = New System.Windows.Forms.Label
        Me.lblKINSYU208 = New System.Windows.Forms.Label
        Me.lblKINSYU201 = New System.Windows.Forms.Label
        Me.lblKINSYU207 = New System.Windows.Forms.Label
        Me.lblKINSYU206 = New System.Windows.Forms.Label
        Me.lblKINSYU202 = New System.Windows.Forms.Label
        Me.lblKINSYU205 = New System.Windows.Forms.Label
        Me.lblKINSYU203 = New System.Windows.Forms.Label
        Me.lblKINSYU204 = New System.Windows.Forms.Label
        Me.lblKAISYU = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.lblMAI410 = New System.Windows.Forms.Label
        Me.lblMAI409 = New System.Windows.Forms.Label
        Me.lblMAI408 = New System.Windows.Forms.Label
        Me.lblMAI407 = New System.Windows.Forms.Label
        Me.lblMAI406 = New System.Windows.Forms.Label
        Me.lblMAI405 = New System.Windows.Forms.Label
        Me.lblMAI404 = New System.Windows.Forms.Label
        Me.lblMAI403 = New System.Windows.Forms.Label
        Me.lblMAI402 = New System.Windows.Forms.Label
        Me.lblMAI401 = New System.Windows.Forms.Label
        Me.lblKURIKOSHI = New System.Windows.Forms.Label
        Me.lblGINKOU = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblEIGYOU = New System.Windows.Forms.Label
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.lblWAIT = New System.Windows.Forms.Label
        Me.lblKIJUN10 = New System.Windows.Forms.Label
        Me.lblKIJUN09 = New System.Windows.Forms.Label
        Me.lblKIJUN08 = New System.Windows.Forms.Label
        Me.lblKIJUN07 = New System.Windows.Forms.Label
        Me.lblKIJUN06 = New System.Windows.Forms.Label
        Me.lblKIJUN05 = New System.Windows.Forms.Label
        Me.lblKIJUN04 = New System.Windows.Forms.Label
        Me.lblKIJUN03 = New System.Windows.Forms.Label
        Me.lblKIJUN02 = New System.Windows.Forms.Label
        Me.lblKIJUN01 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.btnGINKOU = New System.Windows.Forms.Button
        Me.picTENKEY2 = New System.Windows.Forms.PictureBox
        Me.picTENKEY1 = New System.Windows.Forms.PictureBox
        Me.picTENKEY3 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtMAI507 = New System.Windows.Forms.TextBox
        Me.txtMAI508 = New System.Windows.Forms.TextBox
        Me.txtMAI509 = New System.Windows.Forms.TextBox
        Me.txtMAI510 = New System.Windows.Forms.TextBox
        Me.txtMAI506 = New System.Windows.Forms.TextBox
        Me.txtMAI505 = New System.Windows.Forms.TextBox
        Me.txtMAI504 = New System.Windows.Forms.TextBox
        Me.txtMAI503 = New System.Windows.Forms.TextBox
        Me.txtMAI502 = New System.Windows.Forms.TextBox
        Me.txtMAI501 = New System.Windows.Forms.TextBox
        Me.lblMAI301 = New System.Windows.Forms.Label
        Me.lblMAI302 = New System.Windows.Forms.Label
        Me.lblMAI303 = New System.Windows.Forms.Label
        Me.lblMAI304 = New System.Windows.Forms.Label
        Me.lblMAI305 = New System.Windows.Forms.Label
        Me.lblMAI306 = New System.Windows.Forms.Label
        Me.lblMAI307 = New System.Windows.Forms.Label
        Me.lblMAI308 = New System.Windows.Forms.Label
        Me.lblMAI309 = New System.Windows.Forms.Label
        Me.lblMAI310 = New System.Windows.Forms.Label
        Me.lblMAI501 = New System.Windows.Forms.Label
        Me.lblMAI502 = New System.Windows.Forms.Label
        Me.lblMAI503 = New System.Windows.Forms.Label
        Me.lblMAI504 = New System.Windows.Forms.Label
        Me.lblMAI505 = New System.Windows.Forms.Label
        Me.lblMAI506 = New System.Windows.Forms.Label
        Me.lblMAI507 = New System.Windows.Forms.Label
        Me.lblMAI508 = New System.Windows.Forms.Label
        Me.lblMAI509 = New System.Windows.Forms.Label
        Me.lblMAI510 = New System.Windows.Forms.Label
        Me.btnKIJYUN = New System.Windows.Forms.Button
        Me.lblMAITTL4 = New System.Windows.Forms.Label
        Me.pnlKAISETSU = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblKAISETSU = New System.Windows.Forms.Label
        Me.lblTSURISEN = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblNYUSYUKIN = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnSELF_ZAI = New System.Windows.Forms.Button
        Me.lblMAITTL2 = New System.Windows.Forms.Label
        Me.timMODORI = New System.Windows.Forms.Timer(Me.components)
        Me.btnTSURISEN = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnlGOUKEI = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.picGOUKEI_ON = New System.Windows.Forms.PictureBox
        Me.picGOUKEI_OFF = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.picKIJYUN_ON = New System.Windows.Forms.PictureBox
        Me.picKIJYUN_OFF = New System.Windows.Forms.PictureBox
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picTENKEY2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTENKEY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTENKEY3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlKAISETSU.SuspendLayout()
        Me.pnlGOUKEI.SuspendLayout()
        CType(Me.picGOUKEI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGOUKEI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picKIJYUN_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKIJYUN_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAllCLEAR
        '
        Me.btnAllCLEAR.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAllCLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAllCLEAR.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllCLEAR.ForeColor = System.Drawing.Color.White
        Me.btnAllCLEAR.Location = New System.Drawing.Point(954, 207)
        Me.btnAllCLEAR.Name = "btnAllCLEAR"
        Me.btnAllCLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAllCLEAR.Size = New System.Drawing.Size(120, 65)
        Me.btnAllCLEAR.TabIndex = 4407
        Me.btnAllCLEAR.Text = "入力枚数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリア"
        Me.btnAllCLEAR.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1100, 50)
        Me.Panel3.TabIndex = 4406
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1050, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10220
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(231, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "レジ現金在高登録"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(18, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(354, 28)
        Me.Label5.TabIndex = 4405
        Me.Label5.Text = "精算時の現金在高を入力してください。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.BackgroundImage = CType(resources.GetObject("btnKAKUTEI.BackgroundImage"), System.Drawing.Image)
        Me.btnKAKUTEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKAKUTEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(953, 500)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 4404
        Me.btnKAKUTEI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 598)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1098, 30)
        Me.StatusStrip1.TabIndex = 4403
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKINSYU110
        '
        Me.lblKINSYU110.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU110.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU110.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU110.Location = New System.Drawing.Point(20, 404)
        Me.lblKINSYU110.Name = "lblKINSYU110"
        Me.lblKINSYU110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU110.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU110.TabIndex = 4366
        Me.lblKINSYU110.Text = "1"
        Me.lblKINSYU110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU109
        '
        Me.lblKINSYU109.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU109.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU109.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU109.Location = New System.Drawing.Point(20, 377)
        Me.lblKINSYU109.Name = "lblKINSYU109"
        Me.lblKINSYU109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU109.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU109.TabIndex = 4365
        Me.lblKINSYU109.Text = "5"
        Me.lblKINSYU109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINTTL1
        '
        Me.lblKINTTL1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKINTTL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINTTL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINTTL1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINTTL1.ForeColor = System.Drawing.Color.Black
        Me.lblKINTTL1.Location = New System.Drawing.Point(20, 138)
        Me.lblKINTTL1.Name = "lblKINTTL1"
        Me.lblKINTTL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINTTL1.Size = New System.Drawing.Size(85, 22)
        Me.lblKINTTL1.TabIndex = 4357
        Me.lblKINTTL1.Text = "金種"
        Me.lblKINTTL1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKINSYU108
        '
        Me.lblKINSYU108.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU108.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU108.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU108.Location = New System.Drawing.Point(20, 350)
        Me.lblKINSYU108.Name = "lblKINSYU108"
        Me.lblKINSYU108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU108.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU108.TabIndex = 4364
        Me.lblKINSYU108.Text = "10"
        Me.lblKINSYU108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU101
        '
        Me.lblKINSYU101.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU101.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU101.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU101.Location = New System.Drawing.Point(20, 161)
        Me.lblKINSYU101.Name = "lblKINSYU101"
        Me.lblKINSYU101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU101.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU101.TabIndex = 4356
        Me.lblKINSYU101.Text = "10,000"
        Me.lblKINSYU101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU107
        '
        Me.lblKINSYU107.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU107.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU107.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU107.Location = New System.Drawing.Point(20, 323)
        Me.lblKINSYU107.Name = "lblKINSYU107"
        Me.lblKINSYU107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU107.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU107.TabIndex = 4363
        Me.lblKINSYU107.Text = "50"
        Me.lblKINSYU107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU106
        '
        Me.lblKINSYU106.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU106.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU106.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU106.Location = New System.Drawing.Point(20, 296)
        Me.lblKINSYU106.Name = "lblKINSYU106"
        Me.lblKINSYU106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU106.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU106.TabIndex = 4362
        Me.lblKINSYU106.Text = "100"
        Me.lblKINSYU106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU102
        '
        Me.lblKINSYU102.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU102.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU102.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU102.Location = New System.Drawing.Point(20, 188)
        Me.lblKINSYU102.Name = "lblKINSYU102"
        Me.lblKINSYU102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU102.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU102.TabIndex = 4358
        Me.lblKINSYU102.Text = "5,000"
        Me.lblKINSYU102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU105
        '
        Me.lblKINSYU105.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU105.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU105.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU105.Location = New System.Drawing.Point(20, 269)
        Me.lblKINSYU105.Name = "lblKINSYU105"
        Me.lblKINSYU105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU105.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU105.TabIndex = 4361
        Me.lblKINSYU105.Text = "500"
        Me.lblKINSYU105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU103
        '
        Me.lblKINSYU103.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU103.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU103.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU103.Location = New System.Drawing.Point(20, 215)
        Me.lblKINSYU103.Name = "lblKINSYU103"
        Me.lblKINSYU103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU103.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU103.TabIndex = 4359
        Me.lblKINSYU103.Text = "2,000"
        Me.lblKINSYU103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU104
        '
        Me.lblKINSYU104.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU104.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU104.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU104.Location = New System.Drawing.Point(20, 242)
        Me.lblKINSYU104.Name = "lblKINSYU104"
        Me.lblKINSYU104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU104.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU104.TabIndex = 4360
        Me.lblKINSYU104.Text = "1,000"
        Me.lblKINSYU104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGOUKEI1
        '
        Me.txtGOUKEI1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGOUKEI1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGOUKEI1.Location = New System.Drawing.Point(231, 438)
        Me.txtGOUKEI1.MaxLength = 8
        Me.txtGOUKEI1.Name = "txtGOUKEI1"
        Me.txtGOUKEI1.Size = New System.Drawing.Size(116, 21)
        Me.txtGOUKEI1.TabIndex = 4352
        Me.txtGOUKEI1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKABUSOKU
        '
        Me.lblKABUSOKU.BackColor = System.Drawing.Color.LightCyan
        Me.lblKABUSOKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKABUSOKU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKABUSOKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKABUSOKU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKABUSOKU.Location = New System.Drawing.Point(229, 535)
        Me.lblKABUSOKU.Name = "lblKABUSOKU"
        Me.lblKABUSOKU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKABUSOKU.Size = New System.Drawing.Size(125, 31)
        Me.lblKABUSOKU.TabIndex = 4391
        Me.lblKABUSOKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Pink
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(20, 535)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(210, 31)
        Me.Label16.TabIndex = 4390
        Me.Label16.Text = "過不足③=①-②"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRIRONDAKA
        '
        Me.lblRIRONDAKA.BackColor = System.Drawing.Color.LightCyan
        Me.lblRIRONDAKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIRONDAKA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRIRONDAKA.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIRONDAKA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRIRONDAKA.Location = New System.Drawing.Point(229, 505)
        Me.lblRIRONDAKA.Name = "lblRIRONDAKA"
        Me.lblRIRONDAKA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRIRONDAKA.Size = New System.Drawing.Size(125, 31)
        Me.lblRIRONDAKA.TabIndex = 4389
        Me.lblRIRONDAKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDRAWER
        '
        Me.btnDRAWER.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnDRAWER.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDRAWER.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDRAWER.ForeColor = System.Drawing.Color.White
        Me.btnDRAWER.Location = New System.Drawing.Point(953, 277)
        Me.btnDRAWER.Name = "btnDRAWER"
        Me.btnDRAWER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDRAWER.Size = New System.Drawing.Size(120, 65)
        Me.btnDRAWER.TabIndex = 4354
        Me.btnDRAWER.Text = "ドロアを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "開く"
        Me.btnDRAWER.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(20, 463)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(210, 73)
        Me.Label15.TabIndex = 4388
        Me.Label15.Text = "レジ理論在高②"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtMAI207
        '
        Me.txtMAI207.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI207.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI207.Location = New System.Drawing.Point(169, 326)
        Me.txtMAI207.MaxLength = 3
        Me.txtMAI207.Name = "txtMAI207"
        Me.txtMAI207.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI207.TabIndex = 4347
        Me.txtMAI207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI208
        '
        Me.txtMAI208.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI208.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI208.Location = New System.Drawing.Point(169, 353)
        Me.txtMAI208.MaxLength = 3
        Me.txtMAI208.Name = "txtMAI208"
        Me.txtMAI208.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI208.TabIndex = 4348
        Me.txtMAI208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(820, 500)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4353
        Me.btnCANCEL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'txtMAI209
        '
        Me.txtMAI209.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI209.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI209.Location = New System.Drawing.Point(169, 380)
        Me.txtMAI209.MaxLength = 3
        Me.txtMAI209.Name = "txtMAI209"
        Me.txtMAI209.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI209.TabIndex = 4349
        Me.txtMAI209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI210
        '
        Me.txtMAI210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI210.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI210.Location = New System.Drawing.Point(169, 407)
        Me.txtMAI210.MaxLength = 3
        Me.txtMAI210.Name = "txtMAI210"
        Me.txtMAI210.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI210.TabIndex = 4350
        Me.txtMAI210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI206
        '
        Me.txtMAI206.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI206.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI206.Location = New System.Drawing.Point(169, 299)
        Me.txtMAI206.MaxLength = 3
        Me.txtMAI206.Name = "txtMAI206"
        Me.txtMAI206.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI206.TabIndex = 4346
        Me.txtMAI206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI101
        '
        Me.lblMAI101.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI101.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI101.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI101.Location = New System.Drawing.Point(104, 161)
        Me.lblMAI101.Name = "lblMAI101"
        Me.lblMAI101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI101.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI101.TabIndex = 4392
        Me.lblMAI101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI205
        '
        Me.txtMAI205.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI205.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI205.Location = New System.Drawing.Point(169, 272)
        Me.txtMAI205.MaxLength = 3
        Me.txtMAI205.Name = "txtMAI205"
        Me.txtMAI205.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI205.TabIndex = 4345
        Me.txtMAI205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI102
        '
        Me.lblMAI102.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI102.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI102.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI102.Location = New System.Drawing.Point(104, 188)
        Me.lblMAI102.Name = "lblMAI102"
        Me.lblMAI102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI102.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI102.TabIndex = 4394
        Me.lblMAI102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI204
        '
        Me.txtMAI204.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI204.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI204.Location = New System.Drawing.Point(169, 245)
        Me.txtMAI204.MaxLength = 3
        Me.txtMAI204.Name = "txtMAI204"
        Me.txtMAI204.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI204.TabIndex = 4344
        Me.txtMAI204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI103
        '
        Me.lblMAI103.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI103.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI103.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI103.Location = New System.Drawing.Point(104, 215)
        Me.lblMAI103.Name = "lblMAI103"
        Me.lblMAI103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI103.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI103.TabIndex = 4395
        Me.lblMAI103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI203
        '
        Me.txtMAI203.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI203.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI203.Location = New System.Drawing.Point(169, 218)
        Me.txtMAI203.MaxLength = 3
        Me.txtMAI203.Name = "txtMAI203"
        Me.txtMAI203.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI203.TabIndex = 4343
        Me.txtMAI203.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI104
        '
        Me.lblMAI104.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI104.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI104.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI104.Location = New System.Drawing.Point(104, 242)
        Me.lblMAI104.Name = "lblMAI104"
        Me.lblMAI104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI104.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI104.TabIndex = 4396
        Me.lblMAI104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI202
        '
        Me.txtMAI202.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI202.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI202.Location = New System.Drawing.Point(169, 191)
        Me.txtMAI202.MaxLength = 3
        Me.txtMAI202.Name = "txtMAI202"
        Me.txtMAI202.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI202.TabIndex = 4342
        Me.txtMAI202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI105
        '
        Me.lblMAI105.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI105.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI105.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI105.Location = New System.Drawing.Point(104, 269)
        Me.lblMAI105.Name = "lblMAI105"
        Me.lblMAI105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI105.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI105.TabIndex = 4397
        Me.lblMAI105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI201
        '
        Me.txtMAI201.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI201.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI201.Location = New System.Drawing.Point(169, 164)
        Me.txtMAI201.MaxLength = 3
        Me.txtMAI201.Name = "txtMAI201"
        Me.txtMAI201.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI201.TabIndex = 4341
        Me.txtMAI201.Text = "1"
        Me.txtMAI201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI106
        '
        Me.lblMAI106.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI106.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI106.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI106.Location = New System.Drawing.Point(104, 296)
        Me.lblMAI106.Name = "lblMAI106"
        Me.lblMAI106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI106.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI106.TabIndex = 4398
        Me.lblMAI106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI107
        '
        Me.lblMAI107.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI107.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI107.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI107.Location = New System.Drawing.Point(104, 323)
        Me.lblMAI107.Name = "lblMAI107"
        Me.lblMAI107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI107.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI107.TabIndex = 4399
        Me.lblMAI107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN110
        '
        Me.lblKIN110.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN110.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN110.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN110.Location = New System.Drawing.Point(230, 404)
        Me.lblKIN110.Name = "lblKIN110"
        Me.lblKIN110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN110.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN110.TabIndex = 4378
        Me.lblKIN110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI108
        '
        Me.lblMAI108.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI108.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI108.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI108.Location = New System.Drawing.Point(104, 350)
        Me.lblMAI108.Name = "lblMAI108"
        Me.lblMAI108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI108.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI108.TabIndex = 4400
        Me.lblMAI108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN109
        '
        Me.lblKIN109.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN109.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN109.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN109.Location = New System.Drawing.Point(230, 377)
        Me.lblKIN109.Name = "lblKIN109"
        Me.lblKIN109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN109.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN109.TabIndex = 4377
        Me.lblKIN109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI109
        '
        Me.lblMAI109.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI109.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI109.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI109.Location = New System.Drawing.Point(104, 377)
        Me.lblMAI109.Name = "lblMAI109"
        Me.lblMAI109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI109.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI109.TabIndex = 4401
        Me.lblMAI109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN108
        '
        Me.lblKIN108.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN108.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN108.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN108.Location = New System.Drawing.Point(230, 350)
        Me.lblKIN108.Name = "lblKIN108"
        Me.lblKIN108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN108.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN108.TabIndex = 4376
        Me.lblKIN108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI110
        '
        Me.lblMAI110.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI110.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI110.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI110.Location = New System.Drawing.Point(104, 404)
        Me.lblMAI110.Name = "lblMAI110"
        Me.lblMAI110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI110.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI110.TabIndex = 4402
        Me.lblMAI110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN107
        '
        Me.lblKIN107.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN107.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN107.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN107.Location = New System.Drawing.Point(230, 323)
        Me.lblKIN107.Name = "lblKIN107"
        Me.lblKIN107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN107.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN107.TabIndex = 4375
        Me.lblKIN107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN106
        '
        Me.lblKIN106.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN106.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN106.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN106.Location = New System.Drawing.Point(230, 296)
        Me.lblKIN106.Name = "lblKIN106"
        Me.lblKIN106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN106.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN106.TabIndex = 4374
        Me.lblKIN106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN105
        '
        Me.lblKIN105.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN105.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN105.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN105.Location = New System.Drawing.Point(230, 269)
        Me.lblKIN105.Name = "lblKIN105"
        Me.lblKIN105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN105.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN105.TabIndex = 4373
        Me.lblKIN105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN104
        '
        Me.lblKIN104.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN104.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN104.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN104.Location = New System.Drawing.Point(230, 242)
        Me.lblKIN104.Name = "lblKIN104"
        Me.lblKIN104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN104.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN104.TabIndex = 4372
        Me.lblKIN104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN103
        '
        Me.lblKIN103.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN103.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN103.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN103.Location = New System.Drawing.Point(230, 215)
        Me.lblKIN103.Name = "lblKIN103"
        Me.lblKIN103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN103.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN103.TabIndex = 4371
        Me.lblKIN103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN102
        '
        Me.lblKIN102.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN102.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN102.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN102.Location = New System.Drawing.Point(230, 188)
        Me.lblKIN102.Name = "lblKIN102"
        Me.lblKIN102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN102.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN102.TabIndex = 4370
        Me.lblKIN102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN101
        '
        Me.lblKIN101.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN101.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN101.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN101.Location = New System.Drawing.Point(230, 161)
        Me.lblKIN101.Name = "lblKIN101"
        Me.lblKIN101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN101.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN101.TabIndex = 4368
        Me.lblKIN101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(230, 138)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(125, 22)
        Me.Label44.TabIndex = 4369
        Me.Label44.Text = "金額"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAITTL1
        '
        Me.lblMAITTL1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL1.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL1.Location = New System.Drawing.Point(167, 138)
        Me.lblMAITTL1.Name = "lblMAITTL1"
        Me.lblMAITTL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL1.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL1.TabIndex = 4367
        Me.lblMAITTL1.Text = "枚数"
        Me.lblMAITTL1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(20, 433)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(210, 31)
        Me.Label14.TabIndex = 4355
        Me.Label14.Text = "現金在高合計①"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGINKOU
        '
        Me.txtGINKOU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGINKOU.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGINKOU.Location = New System.Drawing.Point(214, 363)
        Me.txtGINKOU.MaxLength = 8
        Me.txtGINKOU.Name = "txtGINKOU"
        Me.txtGINKOU.Size = New System.Drawing.Size(117, 21)
        Me.txtGINKOU.TabIndex = 4408
        Me.txtGINKOU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(2, 358)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(211, 31)
        Me.Label1.TabIndex = 4409
        Me.Label1.Text = "銀行口座入金④"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(2, 388)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(211, 31)
        Me.Label4.TabIndex = 4411
        Me.Label4.Text = "翌日繰越額①-④"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI307
        '
        Me.txtMAI307.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI307.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI307.Location = New System.Drawing.Point(151, 251)
        Me.txtMAI307.MaxLength = 3
        Me.txtMAI307.Name = "txtMAI307"
        Me.txtMAI307.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI307.TabIndex = 4418
        Me.txtMAI307.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI308
        '
        Me.txtMAI308.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI308.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI308.Location = New System.Drawing.Point(151, 278)
        Me.txtMAI308.MaxLength = 3
        Me.txtMAI308.Name = "txtMAI308"
        Me.txtMAI308.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI308.TabIndex = 4419
        Me.txtMAI308.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI309
        '
        Me.txtMAI309.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI309.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI309.Location = New System.Drawing.Point(151, 305)
        Me.txtMAI309.MaxLength = 3
        Me.txtMAI309.Name = "txtMAI309"
        Me.txtMAI309.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI309.TabIndex = 4420
        Me.txtMAI309.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI310
        '
        Me.txtMAI310.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI310.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI310.Location = New System.Drawing.Point(151, 332)
        Me.txtMAI310.MaxLength = 3
        Me.txtMAI310.Name = "txtMAI310"
        Me.txtMAI310.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI310.TabIndex = 4421
        Me.txtMAI310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI306
        '
        Me.txtMAI306.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI306.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI306.Location = New System.Drawing.Point(151, 224)
        Me.txtMAI306.MaxLength = 3
        Me.txtMAI306.Name = "txtMAI306"
        Me.txtMAI306.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI306.TabIndex = 4417
        Me.txtMAI306.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI305
        '
        Me.txtMAI305.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI305.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI305.Location = New System.Drawing.Point(151, 197)
        Me.txtMAI305.MaxLength = 3
        Me.txtMAI305.Name = "txtMAI305"
        Me.txtMAI305.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI305.TabIndex = 4416
        Me.txtMAI305.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI304
        '
        Me.txtMAI304.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI304.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI304.Location = New System.Drawing.Point(151, 170)
        Me.txtMAI304.MaxLength = 3
        Me.txtMAI304.Name = "txtMAI304"
        Me.txtMAI304.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI304.TabIndex = 4415
        Me.txtMAI304.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI303
        '
        Me.txtMAI303.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI303.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI303.Location = New System.Drawing.Point(151, 143)
        Me.txtMAI303.MaxLength = 3
        Me.txtMAI303.Name = "txtMAI303"
        Me.txtMAI303.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI303.TabIndex = 4414
        Me.txtMAI303.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI302
        '
        Me.txtMAI302.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI302.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI302.Location = New System.Drawing.Point(151, 116)
        Me.txtMAI302.MaxLength = 3
        Me.txtMAI302.Name = "txtMAI302"
        Me.txtMAI302.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI302.TabIndex = 4413
        Me.txtMAI302.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI301
        '
        Me.txtMAI301.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI301.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI301.Location = New System.Drawing.Point(151, 89)
        Me.txtMAI301.MaxLength = 3
        Me.txtMAI301.Name = "txtMAI301"
        Me.txtMAI301.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI301.TabIndex = 4412
        Me.txtMAI301.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKIN210
        '
        Me.lblKIN210.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN210.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN210.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN210.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN210.Location = New System.Drawing.Point(212, 329)
        Me.lblKIN210.Name = "lblKIN210"
        Me.lblKIN210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN210.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN210.TabIndex = 4433
        Me.lblKIN210.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN209
        '
        Me.lblKIN209.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN209.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN209.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN209.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN209.Location = New System.Drawing.Point(212, 302)
        Me.lblKIN209.Name = "lblKIN209"
        Me.lblKIN209.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN209.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN209.TabIndex = 4432
        Me.lblKIN209.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN208
        '
        Me.lblKIN208.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN208.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN208.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN208.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN208.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN208.Location = New System.Drawing.Point(212, 275)
        Me.lblKIN208.Name = "lblKIN208"
        Me.lblKIN208.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN208.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN208.TabIndex = 4431
        Me.lblKIN208.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN207
        '
        Me.lblKIN207.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN207.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN207.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN207.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN207.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN207.Location = New System.Drawing.Point(212, 248)
        Me.lblKIN207.Name = "lblKIN207"
        Me.lblKIN207.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN207.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN207.TabIndex = 4430
        Me.lblKIN207.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN206
        '
        Me.lblKIN206.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN206.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN206.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN206.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN206.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN206.Location = New System.Drawing.Point(212, 221)
        Me.lblKIN206.Name = "lblKIN206"
        Me.lblKIN206.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN206.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN206.TabIndex = 4429
        Me.lblKIN206.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN205
        '
        Me.lblKIN205.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN205.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN205.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN205.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN205.Location = New System.Drawing.Point(212, 194)
        Me.lblKIN205.Name = "lblKIN205"
        Me.lblKIN205.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN205.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN205.TabIndex = 4428
        Me.lblKIN205.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN204
        '
        Me.lblKIN204.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN204.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN204.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN204.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN204.Location = New System.Drawing.Point(212, 167)
        Me.lblKIN204.Name = "lblKIN204"
        Me.lblKIN204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN204.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN204.TabIndex = 4427
        Me.lblKIN204.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN203
        '
        Me.lblKIN203.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN203.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN203.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN203.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN203.Location = New System.Drawing.Point(212, 140)
        Me.lblKIN203.Name = "lblKIN203"
        Me.lblKIN203.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN203.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN203.TabIndex = 4426
        Me.lblKIN203.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN202
        '
        Me.lblKIN202.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN202.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN202.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN202.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN202.Location = New System.Drawing.Point(212, 113)
        Me.lblKIN202.Name = "lblKIN202"
        Me.lblKIN202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN202.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN202.TabIndex = 4425
        Me.lblKIN202.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN201
        '
        Me.lblKIN201.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN201.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN201.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN201.Location = New System.Drawing.Point(212, 86)
        Me.lblKIN201.Name = "lblKIN201"
        Me.lblKIN201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN201.Size = New System.Drawing.Size(125, 28)
        Me.lblKIN201.TabIndex = 4423
        Me.lblKIN201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(212, 63)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(125, 22)
        Me.Label19.TabIndex = 4424
        Me.Label19.Text = "金額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAITTL3
        '
        Me.lblMAITTL3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL3.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL3.Location = New System.Drawing.Point(149, 63)
        Me.lblMAITTL3.Name = "lblMAITTL3"
        Me.lblMAITTL3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL3.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL3.TabIndex = 4422
        Me.lblMAITTL3.Text = "出金枚数"
        Me.lblMAITTL3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKINSYU210
        '
        Me.lblKINSYU210.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU210.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU210.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU210.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU210.Location = New System.Drawing.Point(2, 329)
        Me.lblKINSYU210.Name = "lblKINSYU210"
        Me.lblKINSYU210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU210.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU210.TabIndex = 4444
        Me.lblKINSYU210.Text = "1"
        Me.lblKINSYU210.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU209
        '
        Me.lblKINSYU209.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU209.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU209.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU209.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU209.Location = New System.Drawing.Point(2, 302)
        Me.lblKINSYU209.Name = "lblKINSYU209"
        Me.lblKINSYU209.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU209.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU209.TabIndex = 4443
        Me.lblKINSYU209.Text = "5"
        Me.lblKINSYU209.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINTTL2
        '
        Me.lblKINTTL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKINTTL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINTTL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINTTL2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINTTL2.ForeColor = System.Drawing.Color.Black
        Me.lblKINTTL2.Location = New System.Drawing.Point(2, 63)
        Me.lblKINTTL2.Name = "lblKINTTL2"
        Me.lblKINTTL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINTTL2.Size = New System.Drawing.Size(85, 22)
        Me.lblKINTTL2.TabIndex = 4435
        Me.lblKINTTL2.Text = "金種"
        Me.lblKINTTL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKINSYU208
        '
        Me.lblKINSYU208.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU208.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU208.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU208.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU208.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU208.Location = New System.Drawing.Point(2, 275)
        Me.lblKINSYU208.Name = "lblKINSYU208"
        Me.lblKINSYU208.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU208.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU208.TabIndex = 4442
        Me.lblKINSYU208.Text = "10"
        Me.lblKINSYU208.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU201
        '
        Me.lblKINSYU201.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU201.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU201.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU201.Location = New System.Drawing.Point(2, 86)
        Me.lblKINSYU201.Name = "lblKINSYU201"
        Me.lblKINSYU201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU201.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU201.TabIndex = 4434
        Me.lblKINSYU201.Text = "10,000"
        Me.lblKINSYU201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU207
        '
        Me.lblKINSYU207.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU207.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU207.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU207.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU207.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU207.Location = New System.Drawing.Point(2, 248)
        Me.lblKINSYU207.Name = "lblKINSYU207"
        Me.lblKINSYU207.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU207.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU207.TabIndex = 4441
        Me.lblKINSYU207.Text = "50"
        Me.lblKINSYU207.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU206
        '
        Me.lblKINSYU206.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU206.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU206.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU206.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU206.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU206.Location = New System.Drawing.Point(2, 221)
        Me.lblKINSYU206.Name = "lblKINSYU206"
        Me.lblKINSYU206.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU206.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU206.TabIndex = 4440
        Me.lblKINSYU206.Text = "100"
        Me.lblKINSYU206.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU202
        '
        Me.lblKINSYU202.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU202.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU202.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU202.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU202.Location = New System.Drawing.Point(2, 113)
        Me.lblKINSYU202.Name = "lblKINSYU202"
        Me.lblKINSYU202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU202.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU202.TabIndex = 4436
        Me.lblKINSYU202.Text = "5,000"
        Me.lblKINSYU202.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU205
        '
        Me.lblKINSYU205.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU205.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU205.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU205.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU205.Location = New System.Drawing.Point(2, 194)
        Me.lblKINSYU205.Name = "lblKINSYU205"
        Me.lblKINSYU205.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU205.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU205.TabIndex = 4439
        Me.lblKINSYU205.Text = "500"
        Me.lblKINSYU205.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU203
        '
        Me.lblKINSYU203.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU203.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU203.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU203.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU203.Location = New System.Drawing.Point(2, 140)
        Me.lblKINSYU203.Name = "lblKINSYU203"
        Me.lblKINSYU203.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU203.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU203.TabIndex = 4437
        Me.lblKINSYU203.Text = "2,000"
        Me.lblKINSYU203.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU204
        '
        Me.lblKINSYU204.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKINSYU204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU204.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU204.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU204.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU204.Location = New System.Drawing.Point(2, 167)
        Me.lblKINSYU204.Name = "lblKINSYU204"
        Me.lblKINSYU204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU204.Size = New System.Drawing.Size(85, 28)
        Me.lblKINSYU204.TabIndex = 4438
        Me.lblKINSYU204.Text = "1,000"
        Me.lblKINSYU204.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKAISYU
        '
        Me.lblKAISYU.AutoSize = True
        Me.lblKAISYU.BackColor = System.Drawing.Color.Transparent
        Me.lblKAISYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKAISYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISYU.ForeColor = System.Drawing.Color.Black
        Me.lblKAISYU.Location = New System.Drawing.Point(31, 38)
        Me.lblKAISYU.Name = "lblKAISYU"
        Me.lblKAISYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKAISYU.Size = New System.Drawing.Size(234, 24)
        Me.lblKAISYU.TabIndex = 4445
        Me.lblKAISYU.Text = "銀行口座入金額（中間回収額）"
        Me.lblKAISYU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(3, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(32, 16)
        Me.Label33.TabIndex = 4446
        Me.Label33.Text = "(2)"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(20, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(32, 16)
        Me.Label34.TabIndex = 4448
        Me.Label34.Text = "(1)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(48, 112)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(106, 24)
        Me.Label35.TabIndex = 4447
        Me.Label35.Text = "現金在高登録"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(336, 63)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(67, 22)
        Me.Label48.TabIndex = 4459
        Me.Label48.Text = "繰越枚数"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAI410
        '
        Me.lblMAI410.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI410.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI410.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI410.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI410.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI410.Location = New System.Drawing.Point(336, 329)
        Me.lblMAI410.Name = "lblMAI410"
        Me.lblMAI410.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI410.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI410.TabIndex = 4469
        Me.lblMAI410.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI409
        '
        Me.lblMAI409.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI409.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI409.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI409.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI409.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI409.Location = New System.Drawing.Point(336, 302)
        Me.lblMAI409.Name = "lblMAI409"
        Me.lblMAI409.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI409.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI409.TabIndex = 4468
        Me.lblMAI409.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI408
        '
        Me.lblMAI408.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI408.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI408.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI408.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI408.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI408.Location = New System.Drawing.Point(336, 275)
        Me.lblMAI408.Name = "lblMAI408"
        Me.lblMAI408.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI408.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI408.TabIndex = 4467
        Me.lblMAI408.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI407
        '
        Me.lblMAI407.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI407.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI407.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI407.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI407.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI407.Location = New System.Drawing.Point(336, 248)
        Me.lblMAI407.Name = "lblMAI407"
        Me.lblMAI407.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI407.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI407.TabIndex = 4466
        Me.lblMAI407.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI406
        '
        Me.lblMAI406.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI406.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI406.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI406.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI406.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI406.Location = New System.Drawing.Point(336, 221)
        Me.lblMAI406.Name = "lblMAI406"
        Me.lblMAI406.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI406.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI406.TabIndex = 4465
        Me.lblMAI406.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI405
        '
        Me.lblMAI405.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI405.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI405.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI405.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI405.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI405.Location = New System.Drawing.Point(336, 194)
        Me.lblMAI405.Name = "lblMAI405"
        Me.lblMAI405.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI405.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI405.TabIndex = 4464
        Me.lblMAI405.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI404
        '
        Me.lblMAI404.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI404.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI404.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI404.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI404.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI404.Location = New System.Drawing.Point(336, 167)
        Me.lblMAI404.Name = "lblMAI404"
        Me.lblMAI404.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI404.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI404.TabIndex = 4463
        Me.lblMAI404.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI403
        '
        Me.lblMAI403.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI403.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI403.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI403.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI403.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI403.Location = New System.Drawing.Point(336, 140)
        Me.lblMAI403.Name = "lblMAI403"
        Me.lblMAI403.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI403.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI403.TabIndex = 4462
        Me.lblMAI403.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI402
        '
        Me.lblMAI402.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI402.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI402.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI402.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI402.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI402.Location = New System.Drawing.Point(336, 113)
        Me.lblMAI402.Name = "lblMAI402"
        Me.lblMAI402.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI402.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI402.TabIndex = 4461
        Me.lblMAI402.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI401
        '
        Me.lblMAI401.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI401.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI401.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI401.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI401.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI401.Location = New System.Drawing.Point(336, 86)
        Me.lblMAI401.Name = "lblMAI401"
        Me.lblMAI401.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI401.Size = New System.Drawing.Size(67, 28)
        Me.lblMAI401.TabIndex = 4460
        Me.lblMAI401.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKURIKOSHI
        '
        Me.lblKURIKOSHI.BackColor = System.Drawing.Color.LightCyan
        Me.lblKURIKOSHI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKURIKOSHI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKURIKOSHI.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKURIKOSHI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKURIKOSHI.Location = New System.Drawing.Point(212, 388)
        Me.lblKURIKOSHI.Name = "lblKURIKOSHI"
        Me.lblKURIKOSHI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKURIKOSHI.Size = New System.Drawing.Size(125, 31)
        Me.lblKURIKOSHI.TabIndex = 4470
        Me.lblKURIKOSHI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGINKOU
        '
        Me.lblGINKOU.BackColor = System.Drawing.Color.White
        Me.lblGINKOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGINKOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGINKOU.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGINKOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGINKOU.Location = New System.Drawing.Point(212, 358)
        Me.lblGINKOU.Name = "lblGINKOU"
        Me.lblGINKOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGINKOU.Size = New System.Drawing.Size(125, 31)
        Me.lblGINKOU.TabIndex = 4471
        Me.lblGINKOU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(229, 433)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(125, 31)
        Me.Label7.TabIndex = 4472
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(170, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 28)
        Me.Label8.TabIndex = 4479
        Me.Label8.Text = "営業日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEIGYOU
        '
        Me.lblEIGYOU.BackColor = System.Drawing.Color.AliceBlue
        Me.lblEIGYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEIGYOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEIGYOU.Location = New System.Drawing.Point(256, 2)
        Me.lblEIGYOU.Name = "lblEIGYOU"
        Me.lblEIGYOU.Size = New System.Drawing.Size(147, 28)
        Me.lblEIGYOU.TabIndex = 4478
        Me.lblEIGYOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timSTART
        '
        '
        'lblWAIT
        '
        Me.lblWAIT.BackColor = System.Drawing.Color.PaleGreen
        Me.lblWAIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWAIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWAIT.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWAIT.ForeColor = System.Drawing.Color.Navy
        Me.lblWAIT.Location = New System.Drawing.Point(371, 269)
        Me.lblWAIT.Name = "lblWAIT"
        Me.lblWAIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWAIT.Size = New System.Drawing.Size(450, 66)
        Me.lblWAIT.TabIndex = 4406
        Me.lblWAIT.Text = "集計中　しばらくお待ちください"
        Me.lblWAIT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIJUN10
        '
        Me.lblKIJUN10.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN10.Location = New System.Drawing.Point(405, 329)
        Me.lblKIJUN10.Name = "lblKIJUN10"
        Me.lblKIJUN10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN10.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN10.TabIndex = 4490
        Me.lblKIJUN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN09
        '
        Me.lblKIJUN09.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN09.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN09.Location = New System.Drawing.Point(405, 302)
        Me.lblKIJUN09.Name = "lblKIJUN09"
        Me.lblKIJUN09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN09.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN09.TabIndex = 4489
        Me.lblKIJUN09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN08
        '
        Me.lblKIJUN08.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN08.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN08.Location = New System.Drawing.Point(405, 275)
        Me.lblKIJUN08.Name = "lblKIJUN08"
        Me.lblKIJUN08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN08.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN08.TabIndex = 4488
        Me.lblKIJUN08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN07
        '
        Me.lblKIJUN07.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN07.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN07.Location = New System.Drawing.Point(405, 248)
        Me.lblKIJUN07.Name = "lblKIJUN07"
        Me.lblKIJUN07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN07.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN07.TabIndex = 4487
        Me.lblKIJUN07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN06
        '
        Me.lblKIJUN06.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN06.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN06.Location = New System.Drawing.Point(405, 221)
        Me.lblKIJUN06.Name = "lblKIJUN06"
        Me.lblKIJUN06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN06.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN06.TabIndex = 4486
        Me.lblKIJUN06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN05
        '
        Me.lblKIJUN05.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN05.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN05.Location = New System.Drawing.Point(405, 194)
        Me.lblKIJUN05.Name = "lblKIJUN05"
        Me.lblKIJUN05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN05.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN05.TabIndex = 4485
        Me.lblKIJUN05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN04
        '
        Me.lblKIJUN04.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN04.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN04.Location = New System.Drawing.Point(405, 167)
        Me.lblKIJUN04.Name = "lblKIJUN04"
        Me.lblKIJUN04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN04.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN04.TabIndex = 4484
        Me.lblKIJUN04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN03
        '
        Me.lblKIJUN03.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN03.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN03.Location = New System.Drawing.Point(405, 140)
        Me.lblKIJUN03.Name = "lblKIJUN03"
        Me.lblKIJUN03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN03.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN03.TabIndex = 4483
        Me.lblKIJUN03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN02
        '
        Me.lblKIJUN02.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN02.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN02.Location = New System.Drawing.Point(405, 113)
        Me.lblKIJUN02.Name = "lblKIJUN02"
        Me.lblKIJUN02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN02.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN02.TabIndex = 4482
        Me.lblKIJUN02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIJUN01
        '
        Me.lblKIJUN01.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIJUN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIJUN01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIJUN01.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIJUN01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIJUN01.Location = New System.Drawing.Point(405, 86)
        Me.lblKIJUN01.Name = "lblKIJUN01"
        Me.lblKIJUN01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIJUN01.Size = New System.Drawing.Size(67, 28)
        Me.lblKIJUN01.TabIndex = 4481
        Me.lblKIJUN01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(405, 63)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(67, 22)
        Me.Label38.TabIndex = 4480
        Me.Label38.Text = "基準枚数"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGINKOU
        '
        Me.btnGINKOU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnGINKOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGINKOU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGINKOU.ForeColor = System.Drawing.Color.White
        Me.btnGINKOU.Location = New System.Drawing.Point(953, 347)
        Me.btnGINKOU.Name = "btnGINKOU"
        Me.btnGINKOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnGINKOU.Size = New System.Drawing.Size(120, 65)
        Me.btnGINKOU.TabIndex = 4491
        Me.btnGINKOU.Text = "基準枚数以外" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "銀行へ入金"
        Me.btnGINKOU.UseVisualStyleBackColor = False
        '
        'picTENKEY2
        '
        Me.picTENKEY2.Image = CType(resources.GetObject("picTENKEY2.Image"), System.Drawing.Image)
        Me.picTENKEY2.Location = New System.Drawing.Point(478, 65)
        Me.picTENKEY2.Name = "picTENKEY2"
        Me.picTENKEY2.Size = New System.Drawing.Size(44, 56)
        Me.picTENKEY2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY2.TabIndex = 10219
        Me.picTENKEY2.TabStop = False
        '
        'picTENKEY1
        '
        Me.picTENKEY1.Image = CType(resources.GetObject("picTENKEY1.Image"), System.Drawing.Image)
        Me.picTENKEY1.Location = New System.Drawing.Point(360, 138)
        Me.picTENKEY1.Name = "picTENKEY1"
        Me.picTENKEY1.Size = New System.Drawing.Size(44, 56)
        Me.picTENKEY1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY1.TabIndex = 10220
        Me.picTENKEY1.TabStop = False
        '
        'picTENKEY3
        '
        Me.picTENKEY3.Image = CType(resources.GetObject("picTENKEY3.Image"), System.Drawing.Image)
        Me.picTENKEY3.Location = New System.Drawing.Point(360, 431)
        Me.picTENKEY3.Name = "picTENKEY3"
        Me.picTENKEY3.Size = New System.Drawing.Size(44, 56)
        Me.picTENKEY3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY3.TabIndex = 10221
        Me.picTENKEY3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblKINSYU205)
        Me.Panel1.Controls.Add(Me.lblKINSYU210)
        Me.Panel1.Controls.Add(Me.lblKINSYU209)
        Me.Panel1.Controls.Add(Me.lblKINSYU208)
        Me.Panel1.Controls.Add(Me.lblKINSYU207)
        Me.Panel1.Controls.Add(Me.lblKINSYU206)
        Me.Panel1.Controls.Add(Me.lblKINSYU201)
        Me.Panel1.Controls.Add(Me.lblKINSYU202)
        Me.Panel1.Controls.Add(Me.lblKINSYU203)
        Me.Panel1.Controls.Add(Me.lblKINSYU204)
        Me.Panel1.Controls.Add(Me.txtMAI507)
        Me.Panel1.Controls.Add(Me.txtMAI508)
        Me.Panel1.Controls.Add(Me.txtMAI509)
        Me.Panel1.Controls.Add(Me.txtMAI510)
        Me.Panel1.Controls.Add(Me.txtMAI506)
        Me.Panel1.Controls.Add(Me.txtMAI505)
        Me.Panel1.Controls.Add(Me.txtMAI504)
        Me.Panel1.Controls.Add(Me.txtMAI503)
        Me.Panel1.Controls.Add(Me.txtMAI502)
        Me.Panel1.Controls.Add(Me.txtMAI501)
        Me.Panel1.Controls.Add(Me.txtMAI307)
        Me.Panel1.Controls.Add(Me.txtMAI308)
        Me.Panel1.Controls.Add(Me.txtMAI309)
        Me.Panel1.Controls.Add(Me.txtMAI310)
        Me.Panel1.Controls.Add(Me.txtMAI306)
        Me.Panel1.Controls.Add(Me.txtMAI305)
        Me.Panel1.Controls.Add(Me.txtMAI304)
        Me.Panel1.Controls.Add(Me.txtMAI303)
        Me.Panel1.Controls.Add(Me.txtMAI302)
        Me.Panel1.Controls.Add(Me.txtMAI301)
        Me.Panel1.Controls.Add(Me.lblMAI301)
        Me.Panel1.Controls.Add(Me.lblMAI302)
        Me.Panel1.Controls.Add(Me.lblMAI303)
        Me.Panel1.Controls.Add(Me.lblMAI304)
        Me.Panel1.Controls.Add(Me.lblMAI305)
        Me.Panel1.Controls.Add(Me.lblMAI306)
        Me.Panel1.Controls.Add(Me.lblMAI307)
        Me.Panel1.Controls.Add(Me.lblMAI308)
        Me.Panel1.Controls.Add(Me.lblMAI309)
        Me.Panel1.Controls.Add(Me.lblMAI310)
        Me.Panel1.Controls.Add(Me.lblMAI501)
        Me.Panel1.Controls.Add(Me.lblMAI502)
        Me.Panel1.Controls.Add(Me.lblMAI503)
        Me.Panel1.Controls.Add(Me.lblMAI504)
        Me.Panel1.Controls.Add(Me.lblMAI505)
        Me.Panel1.Controls.Add(Me.lblMAI506)
        Me.Panel1.Controls.Add(Me.lblMAI507)
        Me.Panel1.Controls.Add(Me.lblMAI508)
        Me.Panel1.Controls.Add(Me.lblMAI509)
        Me.Panel1.Controls.Add(Me.lblMAI510)
        Me.Panel1.Controls.Add(Me.btnKIJYUN)
        Me.Panel1.Controls.Add(Me.lblKINTTL2)
        Me.Panel1.Controls.Add(Me.lblMAITTL4)
        Me.Panel1.Controls.Add(Me.picTENKEY2)
        Me.Panel1.Controls.Add(Me.lblKIJUN10)
        Me.Panel1.Controls.Add(Me.lblKIJUN09)
        Me.Panel1.Controls.Add(Me.lblKIJUN08)
        Me.Panel1.Controls.Add(Me.lblKIJUN07)
        Me.Panel1.Controls.Add(Me.lblKIJUN06)
        Me.Panel1.Controls.Add(Me.lblKIJUN05)
        Me.Panel1.Controls.Add(Me.lblKIJUN04)
        Me.Panel1.Controls.Add(Me.lblKIJUN03)
        Me.Panel1.Controls.Add(Me.lblKIJUN02)
        Me.Panel1.Controls.Add(Me.lblKIJUN01)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lblEIGYOU)
        Me.Panel1.Controls.Add(Me.txtGINKOU)
        Me.Panel1.Controls.Add(Me.lblGINKOU)
        Me.Panel1.Controls.Add(Me.lblKURIKOSHI)
        Me.Panel1.Controls.Add(Me.lblMAI410)
        Me.Panel1.Controls.Add(Me.lblMAI409)
        Me.Panel1.Controls.Add(Me.lblMAI408)
        Me.Panel1.Controls.Add(Me.lblMAI407)
        Me.Panel1.Controls.Add(Me.lblMAI406)
        Me.Panel1.Controls.Add(Me.lblMAI405)
        Me.Panel1.Controls.Add(Me.lblMAI404)
        Me.Panel1.Controls.Add(Me.lblMAI403)
        Me.Panel1.Controls.Add(Me.lblMAI402)
        Me.Panel1.Controls.Add(Me.lblMAI401)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.lblKIN210)
        Me.Panel1.Controls.Add(Me.lblKIN209)
        Me.Panel1.Controls.Add(Me.lblKIN208)
        Me.Panel1.Controls.Add(Me.lblKIN207)
        Me.Panel1.Controls.Add(Me.lblKIN206)
        Me.Panel1.Controls.Add(Me.lblKIN205)
        Me.Panel1.Controls.Add(Me.lblKIN204)
        Me.Panel1.Controls.Add(Me.lblKIN203)
        Me.Panel1.Controls.Add(Me.lblKIN202)
        Me.Panel1.Controls.Add(Me.lblKIN201)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lblMAITTL3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblKAISYU)
        Me.Panel1.Location = New System.Drawing.Point(418, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(525, 420)
        Me.Panel1.TabIndex = 10222
        '
        'txtMAI507
        '
        Me.txtMAI507.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI507.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI507.Location = New System.Drawing.Point(88, 251)
        Me.txtMAI507.MaxLength = 3
        Me.txtMAI507.Name = "txtMAI507"
        Me.txtMAI507.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI507.TabIndex = 10226
        Me.txtMAI507.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI508
        '
        Me.txtMAI508.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI508.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI508.Location = New System.Drawing.Point(88, 278)
        Me.txtMAI508.MaxLength = 3
        Me.txtMAI508.Name = "txtMAI508"
        Me.txtMAI508.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI508.TabIndex = 10227
        Me.txtMAI508.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI509
        '
        Me.txtMAI509.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI509.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI509.Location = New System.Drawing.Point(88, 305)
        Me.txtMAI509.MaxLength = 3
        Me.txtMAI509.Name = "txtMAI509"
        Me.txtMAI509.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI509.TabIndex = 10228
        Me.txtMAI509.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI510
        '
        Me.txtMAI510.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI510.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI510.Location = New System.Drawing.Point(88, 332)
        Me.txtMAI510.MaxLength = 3
        Me.txtMAI510.Name = "txtMAI510"
        Me.txtMAI510.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI510.TabIndex = 10229
        Me.txtMAI510.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI506
        '
        Me.txtMAI506.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI506.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI506.Location = New System.Drawing.Point(88, 224)
        Me.txtMAI506.MaxLength = 3
        Me.txtMAI506.Name = "txtMAI506"
        Me.txtMAI506.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI506.TabIndex = 10225
        Me.txtMAI506.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI505
        '
        Me.txtMAI505.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI505.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI505.Location = New System.Drawing.Point(88, 197)
        Me.txtMAI505.MaxLength = 3
        Me.txtMAI505.Name = "txtMAI505"
        Me.txtMAI505.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI505.TabIndex = 10224
        Me.txtMAI505.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI504
        '
        Me.txtMAI504.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI504.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI504.Location = New System.Drawing.Point(88, 170)
        Me.txtMAI504.MaxLength = 3
        Me.txtMAI504.Name = "txtMAI504"
        Me.txtMAI504.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI504.TabIndex = 10223
        Me.txtMAI504.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI503
        '
        Me.txtMAI503.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI503.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI503.Location = New System.Drawing.Point(88, 143)
        Me.txtMAI503.MaxLength = 3
        Me.txtMAI503.Name = "txtMAI503"
        Me.txtMAI503.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI503.TabIndex = 10222
        Me.txtMAI503.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI502
        '
        Me.txtMAI502.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI502.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI502.Location = New System.Drawing.Point(88, 116)
        Me.txtMAI502.MaxLength = 3
        Me.txtMAI502.Name = "txtMAI502"
        Me.txtMAI502.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI502.TabIndex = 10221
        Me.txtMAI502.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI501
        '
        Me.txtMAI501.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAI501.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI501.Location = New System.Drawing.Point(88, 89)
        Me.txtMAI501.MaxLength = 3
        Me.txtMAI501.Name = "txtMAI501"
        Me.txtMAI501.Size = New System.Drawing.Size(60, 21)
        Me.txtMAI501.TabIndex = 10220
        Me.txtMAI501.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMAI301
        '
        Me.lblMAI301.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI301.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI301.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI301.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI301.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI301.Location = New System.Drawing.Point(149, 86)
        Me.lblMAI301.Name = "lblMAI301"
        Me.lblMAI301.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI301.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI301.TabIndex = 10242
        Me.lblMAI301.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI302
        '
        Me.lblMAI302.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI302.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI302.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI302.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI302.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI302.Location = New System.Drawing.Point(149, 113)
        Me.lblMAI302.Name = "lblMAI302"
        Me.lblMAI302.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI302.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI302.TabIndex = 10243
        Me.lblMAI302.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI303
        '
        Me.lblMAI303.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI303.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI303.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI303.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI303.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI303.Location = New System.Drawing.Point(149, 140)
        Me.lblMAI303.Name = "lblMAI303"
        Me.lblMAI303.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI303.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI303.TabIndex = 10244
        Me.lblMAI303.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI304
        '
        Me.lblMAI304.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI304.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI304.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI304.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI304.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI304.Location = New System.Drawing.Point(149, 167)
        Me.lblMAI304.Name = "lblMAI304"
        Me.lblMAI304.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI304.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI304.TabIndex = 10245
        Me.lblMAI304.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI305
        '
        Me.lblMAI305.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI305.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI305.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI305.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI305.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI305.Location = New System.Drawing.Point(149, 194)
        Me.lblMAI305.Name = "lblMAI305"
        Me.lblMAI305.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI305.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI305.TabIndex = 10246
        Me.lblMAI305.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI306
        '
        Me.lblMAI306.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI306.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI306.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI306.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI306.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI306.Location = New System.Drawing.Point(149, 221)
        Me.lblMAI306.Name = "lblMAI306"
        Me.lblMAI306.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI306.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI306.TabIndex = 10247
        Me.lblMAI306.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI307
        '
        Me.lblMAI307.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI307.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI307.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI307.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI307.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI307.Location = New System.Drawing.Point(149, 248)
        Me.lblMAI307.Name = "lblMAI307"
        Me.lblMAI307.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI307.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI307.TabIndex = 10248
        Me.lblMAI307.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI308
        '
        Me.lblMAI308.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI308.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI308.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI308.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI308.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI308.Location = New System.Drawing.Point(149, 275)
        Me.lblMAI308.Name = "lblMAI308"
        Me.lblMAI308.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI308.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI308.TabIndex = 10249
        Me.lblMAI308.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI309
        '
        Me.lblMAI309.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI309.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI309.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI309.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI309.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI309.Location = New System.Drawing.Point(149, 302)
        Me.lblMAI309.Name = "lblMAI309"
        Me.lblMAI309.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI309.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI309.TabIndex = 10250
        Me.lblMAI309.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI310
        '
        Me.lblMAI310.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI310.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI310.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI310.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI310.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI310.Location = New System.Drawing.Point(149, 329)
        Me.lblMAI310.Name = "lblMAI310"
        Me.lblMAI310.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI310.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI310.TabIndex = 10251
        Me.lblMAI310.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI501
        '
        Me.lblMAI501.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI501.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI501.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI501.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI501.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI501.Location = New System.Drawing.Point(86, 86)
        Me.lblMAI501.Name = "lblMAI501"
        Me.lblMAI501.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI501.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI501.TabIndex = 10232
        Me.lblMAI501.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI502
        '
        Me.lblMAI502.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI502.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI502.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI502.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI502.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI502.Location = New System.Drawing.Point(86, 113)
        Me.lblMAI502.Name = "lblMAI502"
        Me.lblMAI502.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI502.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI502.TabIndex = 10233
        Me.lblMAI502.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI503
        '
        Me.lblMAI503.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI503.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI503.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI503.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI503.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI503.Location = New System.Drawing.Point(86, 140)
        Me.lblMAI503.Name = "lblMAI503"
        Me.lblMAI503.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI503.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI503.TabIndex = 10234
        Me.lblMAI503.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI504
        '
        Me.lblMAI504.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI504.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI504.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI504.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI504.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI504.Location = New System.Drawing.Point(86, 167)
        Me.lblMAI504.Name = "lblMAI504"
        Me.lblMAI504.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI504.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI504.TabIndex = 10235
        Me.lblMAI504.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI505
        '
        Me.lblMAI505.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI505.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI505.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI505.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI505.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI505.Location = New System.Drawing.Point(86, 194)
        Me.lblMAI505.Name = "lblMAI505"
        Me.lblMAI505.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI505.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI505.TabIndex = 10236
        Me.lblMAI505.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI506
        '
        Me.lblMAI506.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI506.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI506.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI506.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI506.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI506.Location = New System.Drawing.Point(86, 221)
        Me.lblMAI506.Name = "lblMAI506"
        Me.lblMAI506.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI506.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI506.TabIndex = 10237
        Me.lblMAI506.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI507
        '
        Me.lblMAI507.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI507.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI507.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI507.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI507.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI507.Location = New System.Drawing.Point(86, 248)
        Me.lblMAI507.Name = "lblMAI507"
        Me.lblMAI507.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI507.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI507.TabIndex = 10238
        Me.lblMAI507.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI508
        '
        Me.lblMAI508.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI508.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI508.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI508.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI508.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI508.Location = New System.Drawing.Point(86, 275)
        Me.lblMAI508.Name = "lblMAI508"
        Me.lblMAI508.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI508.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI508.TabIndex = 10239
        Me.lblMAI508.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI509
        '
        Me.lblMAI509.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI509.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI509.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI509.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI509.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI509.Location = New System.Drawing.Point(86, 302)
        Me.lblMAI509.Name = "lblMAI509"
        Me.lblMAI509.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI509.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI509.TabIndex = 10240
        Me.lblMAI509.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAI510
        '
        Me.lblMAI510.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAI510.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAI510.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAI510.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAI510.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAI510.Location = New System.Drawing.Point(86, 329)
        Me.lblMAI510.Name = "lblMAI510"
        Me.lblMAI510.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAI510.Size = New System.Drawing.Size(64, 28)
        Me.lblMAI510.TabIndex = 10241
        Me.lblMAI510.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnKIJYUN
        '
        Me.btnKIJYUN.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKIJYUN.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKIJYUN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKIJYUN.ForeColor = System.Drawing.Color.White
        Me.btnKIJYUN.Location = New System.Drawing.Point(402, 358)
        Me.btnKIJYUN.Name = "btnKIJYUN"
        Me.btnKIJYUN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKIJYUN.Size = New System.Drawing.Size(120, 31)
        Me.btnKIJYUN.TabIndex = 10231
        Me.btnKIJYUN.Text = "基準枚数 設定"
        Me.btnKIJYUN.UseVisualStyleBackColor = False
        '
        'lblMAITTL4
        '
        Me.lblMAITTL4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL4.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL4.Location = New System.Drawing.Point(86, 63)
        Me.lblMAITTL4.Name = "lblMAITTL4"
        Me.lblMAITTL4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL4.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL4.TabIndex = 10230
        Me.lblMAITTL4.Text = "出金枚数"
        Me.lblMAITTL4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKAISETSU
        '
        Me.pnlKAISETSU.Controls.Add(Me.Label3)
        Me.pnlKAISETSU.Controls.Add(Me.lblKAISETSU)
        Me.pnlKAISETSU.Location = New System.Drawing.Point(951, 75)
        Me.pnlKAISETSU.Name = "pnlKAISETSU"
        Me.pnlKAISETSU.Size = New System.Drawing.Size(137, 40)
        Me.pnlKAISETSU.TabIndex = 10223
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 28)
        Me.Label3.TabIndex = 4481
        Me.Label3.Text = "開設No"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAISETSU
        '
        Me.lblKAISETSU.BackColor = System.Drawing.Color.AliceBlue
        Me.lblKAISETSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAISETSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISETSU.Location = New System.Drawing.Point(78, 2)
        Me.lblKAISETSU.Name = "lblKAISETSU"
        Me.lblKAISETSU.Size = New System.Drawing.Size(50, 28)
        Me.lblKAISETSU.TabIndex = 4480
        Me.lblKAISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTSURISEN
        '
        Me.lblTSURISEN.BackColor = System.Drawing.Color.LightCyan
        Me.lblTSURISEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTSURISEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTSURISEN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTSURISEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTSURISEN.Location = New System.Drawing.Point(229, 463)
        Me.lblTSURISEN.Name = "lblTSURISEN"
        Me.lblTSURISEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTSURISEN.Size = New System.Drawing.Size(125, 22)
        Me.lblTSURISEN.TabIndex = 10226
        Me.lblTSURISEN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(119, 463)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(111, 22)
        Me.Label10.TabIndex = 10225
        Me.Label10.Text = "釣銭準備金"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUSYUKIN
        '
        Me.lblNYUSYUKIN.BackColor = System.Drawing.Color.LightCyan
        Me.lblNYUSYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUSYUKIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNYUSYUKIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUSYUKIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNYUSYUKIN.Location = New System.Drawing.Point(229, 484)
        Me.lblNYUSYUKIN.Name = "lblNYUSYUKIN"
        Me.lblNYUSYUKIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNYUSYUKIN.Size = New System.Drawing.Size(125, 22)
        Me.lblNYUSYUKIN.TabIndex = 10228
        Me.lblNYUSYUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(119, 484)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(111, 22)
        Me.Label12.TabIndex = 10227
        Me.Label12.Text = "当日現金出納額"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSELF_ZAI
        '
        Me.btnSELF_ZAI.BackColor = System.Drawing.Color.Tomato
        Me.btnSELF_ZAI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSELF_ZAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSELF_ZAI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSELF_ZAI.Location = New System.Drawing.Point(954, 417)
        Me.btnSELF_ZAI.Name = "btnSELF_ZAI"
        Me.btnSELF_ZAI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSELF_ZAI.Size = New System.Drawing.Size(120, 65)
        Me.btnSELF_ZAI.TabIndex = 10235
        Me.btnSELF_ZAI.Text = "セルフ入金機" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "在高取得"
        Me.btnSELF_ZAI.UseVisualStyleBackColor = False
        Me.btnSELF_ZAI.Visible = False
        '
        'lblMAITTL2
        '
        Me.lblMAITTL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL2.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL2.Location = New System.Drawing.Point(104, 138)
        Me.lblMAITTL2.Name = "lblMAITTL2"
        Me.lblMAITTL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL2.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL2.TabIndex = 10238
        Me.lblMAITTL2.Text = "枚数"
        Me.lblMAITTL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timMODORI
        '
        Me.timMODORI.Interval = 50
        '
        'btnTSURISEN
        '
        Me.btnTSURISEN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnTSURISEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTSURISEN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTSURISEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTSURISEN.Location = New System.Drawing.Point(954, 137)
        Me.btnTSURISEN.Name = "btnTSURISEN"
        Me.btnTSURISEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTSURISEN.Size = New System.Drawing.Size(120, 65)
        Me.btnTSURISEN.TabIndex = 10239
        Me.btnTSURISEN.Text = "釣銭準備金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "訂　正"
        Me.btnTSURISEN.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(167, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(64, 28)
        Me.Label2.TabIndex = 10240
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(167, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(64, 28)
        Me.Label9.TabIndex = 10241
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(167, 215)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(64, 28)
        Me.Label11.TabIndex = 10242
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(167, 242)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(64, 28)
        Me.Label13.TabIndex = 10243
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(167, 269)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(64, 28)
        Me.Label17.TabIndex = 10244
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(167, 296)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(64, 28)
        Me.Label18.TabIndex = 10245
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(167, 323)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(64, 28)
        Me.Label20.TabIndex = 10246
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(167, 350)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(64, 28)
        Me.Label21.TabIndex = 10247
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(167, 377)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(64, 28)
        Me.Label22.TabIndex = 10248
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(167, 404)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(64, 28)
        Me.Label23.TabIndex = 10249
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlGOUKEI
        '
        Me.pnlGOUKEI.Controls.Add(Me.picGOUKEI_ON)
        Me.pnlGOUKEI.Controls.Add(Me.picGOUKEI_OFF)
        Me.pnlGOUKEI.Controls.Add(Me.Label24)
        Me.pnlGOUKEI.Controls.Add(Me.Label25)
        Me.pnlGOUKEI.Location = New System.Drawing.Point(588, 500)
        Me.pnlGOUKEI.Name = "pnlGOUKEI"
        Me.pnlGOUKEI.Size = New System.Drawing.Size(201, 42)
        Me.pnlGOUKEI.TabIndex = 10250
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(10, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(85, 23)
        Me.Label24.TabIndex = 10243
        Me.Label24.Text = "金額で入力"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(10, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(145, 23)
        Me.Label25.TabIndex = 10242
        Me.Label25.Text = "銀行口座入金を合計"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picGOUKEI_ON
        '
        Me.picGOUKEI_ON.Image = CType(resources.GetObject("picGOUKEI_ON.Image"), System.Drawing.Image)
        Me.picGOUKEI_ON.Location = New System.Drawing.Point(158, 5)
        Me.picGOUKEI_ON.Name = "picGOUKEI_ON"
        Me.picGOUKEI_ON.Size = New System.Drawing.Size(30, 30)
        Me.picGOUKEI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGOUKEI_ON.TabIndex = 10238
        Me.picGOUKEI_ON.TabStop = False
        Me.picGOUKEI_ON.Visible = False
        Me.picGOUKEI_ON.WaitOnLoad = True
        '
        'picGOUKEI_OFF
        '
        Me.picGOUKEI_OFF.Image = CType(resources.GetObject("picGOUKEI_OFF.Image"), System.Drawing.Image)
        Me.picGOUKEI_OFF.Location = New System.Drawing.Point(158, 5)
        Me.picGOUKEI_OFF.Name = "picGOUKEI_OFF"
        Me.picGOUKEI_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picGOUKEI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGOUKEI_OFF.TabIndex = 10237
        Me.picGOUKEI_OFF.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.picKIJYUN_ON)
        Me.Panel2.Controls.Add(Me.picKIJYUN_OFF)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Location = New System.Drawing.Point(588, 548)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(201, 42)
        Me.Panel2.TabIndex = 10251
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.TabIndex = 10243
        Me.Label6.Text = "釣銭額と一致する"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(10, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(145, 23)
        Me.Label26.TabIndex = 10242
        Me.Label26.Text = "翌日繰越額が基準の"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picKIJYUN_ON
        '
        Me.picKIJYUN_ON.Image = CType(resources.GetObject("picKIJYUN_ON.Image"), System.Drawing.Image)
        Me.picKIJYUN_ON.Location = New System.Drawing.Point(159, 5)
        Me.picKIJYUN_ON.Name = "picKIJYUN_ON"
        Me.picKIJYUN_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKIJYUN_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKIJYUN_ON.TabIndex = 10238
        Me.picKIJYUN_ON.TabStop = False
        Me.picKIJYUN_ON.Visible = False
        Me.picKIJYUN_ON.WaitOnLoad = True
        '
        'picKIJYUN_OFF
        '
        Me.picKIJYUN_OFF.Image = CType(resources.GetObject("picKIJYUN_OFF.Image"), System.Drawing.Image)
        Me.picKIJYUN_OFF.Location = New System.Drawing.Point(159, 5)
        Me.picKIJYUN_OFF.Name = "picKIJYUN_OFF"
        Me.picKIJYUN_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKIJYUN_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKIJYUN_OFF.TabIndex = 10237
        Me.picKIJYUN_OFF.TabStop = False
        '
        'Frm41点検精算_現金在高
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1098, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlGOUKEI)
        Me.Controls.Add(Me.txtMAI207)
        Me.Controls.Add(Me.txtMAI208)
        Me.Controls.Add(Me.txtMAI209)
        Me.Controls.Add(Me.txtMAI210)
        Me.Controls.Add(Me.txtMAI206)
        Me.Controls.Add(Me.txtMAI205)
        Me.Controls.Add(Me.txtMAI204)
        Me.Controls.Add(Me.txtMAI203)
        Me.Controls.Add(Me.txtMAI202)
        Me.Controls.Add(Me.txtMAI201)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.btnTSURISEN)
        Me.Controls.Add(Me.lblKINTTL1)
        Me.Controls.Add(Me.lblMAITTL2)
        Me.Controls.Add(Me.btnSELF_ZAI)
        Me.Controls.Add(Me.lblNYUSYUKIN)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblTSURISEN)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnlKAISETSU)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picTENKEY3)
        Me.Controls.Add(Me.picTENKEY1)
        Me.Controls.Add(Me.btnGINKOU)
        Me.Controls.Add(Me.txtGOUKEI1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblKINSYU110)
        Me.Controls.Add(Me.lblKINSYU109)
        Me.Controls.Add(Me.lblKINSYU108)
        Me.Controls.Add(Me.lblKINSYU101)
        Me.Controls.Add(Me.lblKINSYU107)
        Me.Controls.Add(Me.lblKINSYU106)
        Me.Controls.Add(Me.lblKINSYU102)
        Me.Controls.Add(Me.lblKINSYU105)
        Me.Controls.Add(Me.lblKINSYU103)
        Me.Controls.Add(Me.lblKINSYU104)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.btnAllCLEAR)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblKABUSOKU)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblRIRONDAKA)
        Me.Controls.Add(Me.btnDRAWER)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.lblMAI101)
        Me.Controls.Add(Me.lblMAI102)
        Me.Controls.Add(Me.lblMAI103)
        Me.Controls.Add(Me.lblMAI104)
        Me.Controls.Add(Me.lblMAI105)
        Me.Controls.Add(Me.lblMAI106)
        Me.Controls.Add(Me.lblMAI107)
        Me.Controls.Add(Me.lblKIN110)
        Me.Controls.Add(Me.lblMAI108)
        Me.Controls.Add(Me.lblKIN109)
        Me.Controls.Add(Me.lblMAI109)
        Me.Controls.Add(Me.lblKIN108)
        Me.Controls.Add(Me.lblMAI110)
        Me.Controls.Add(Me.lblKIN107)
        Me.Controls.Add(Me.lblKIN106)
        Me.Controls.Add(Me.lblKIN105)
        Me.Controls.Add(Me.lblKIN104)
        Me.Controls.Add(Me.lblKIN103)
        Me.Controls.Add(Me.lblKIN102)
        Me.Controls.Add(Me.lblKIN101)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblMAITTL1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblWAIT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "Frm41点検精算_現金在高"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picTENKEY2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTENKEY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTENKEY3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlKAISETSU.ResumeLayout(False)
        Me.pnlGOUKEI.ResumeLayout(False)
        Me.pnlGOUKEI.PerformLayout()
        CType(Me.picGOUKEI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGOUKEI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picKIJYUN_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKIJYUN_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
