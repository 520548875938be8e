Partial Class frm04釣銭準備金登録
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm04釣銭準備金登録))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.btnAllCLEAR = New System.Windows.Forms.Button()
        Me.txtKINSYUKEI = New System.Windows.Forms.TextBox()
        Me.txtMAISU_6 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_7 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_8 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_9 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_5 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_4 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_3 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_2 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_1 = New System.Windows.Forms.TextBox()
        Me.txtMAISU_0 = New System.Windows.Forms.TextBox()
        Me.lblKINSYUKEI = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_9 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_8 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_7 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_6 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_5 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_4 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_3 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_2 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_1 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_0 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblTOTAL2 = New System.Windows.Forms.Label()
        Me.lblKINTTL = New System.Windows.Forms.Label()
        Me.lblMAISU_9 = New System.Windows.Forms.Label()
        Me.lblMAISU_8 = New System.Windows.Forms.Label()
        Me.lblMAISU_7 = New System.Windows.Forms.Label()
        Me.lblMAISU_6 = New System.Windows.Forms.Label()
        Me.lblMAISU_5 = New System.Windows.Forms.Label()
        Me.lblMAISU_4 = New System.Windows.Forms.Label()
        Me.lblMAISU_3 = New System.Windows.Forms.Label()
        Me.lblMAISU_2 = New System.Windows.Forms.Label()
        Me.lblMAISU_1 = New System.Windows.Forms.Label()
        Me.lblMAISU_0 = New System.Windows.Forms.Label()
        Me.lblKINSYU_9 = New System.Windows.Forms.Label()
        Me.lblKINSYU_8 = New System.Windows.Forms.Label()
        Me.lblKINSYU_7 = New System.Windows.Forms.Label()
        Me.lblKINSYU_6 = New System.Windows.Forms.Label()
        Me.lblKINSYU_5 = New System.Windows.Forms.Label()
        Me.lblKINSYU_4 = New System.Windows.Forms.Label()
        Me.lblKINSYU_3 = New System.Windows.Forms.Label()
        Me.lblKINSYU_2 = New System.Windows.Forms.Label()
        Me.lblKINSYU_1 = New System.Windows.Forms.Label()
        Me.lblKINSYU_0 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblMAITTL = New System.Windows.Forms.Label()
        Me.lblCash0 = New System.Windows.Forms.Label()
        Me.lblCash1 = New System.Windows.Forms.Label()
        Me.lblCash2 = New System.Windows.Forms.Label()
        Me.lblCash3 = New System.Windows.Forms.Label()
        Me.lblCash4 = New System.Windows.Forms.Label()
        Me.lblCash5 = New System.Windows.Forms.Label()
        Me.lblCash6 = New System.Windows.Forms.Label()
        Me.lblCash7 = New System.Windows.Forms.Label()
        Me.lblCash8 = New System.Windows.Forms.Label()
        Me.lblCash9 = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.btnDRAWER = New System.Windows.Forms.Button()
        Me.btnHOZON = New System.Windows.Forms.Button()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.picTENKEY = New System.Windows.Forms.PictureBox()
        Me.picGOUKEI = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picSEL1_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.picSEL2_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picSEL3_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPRINT = New System.Windows.Forms.Label()
        Me.picPRINT_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT_OFF = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnSELF_ZAI = New System.Windows.Forms.Button()
        Me.lblMAITTL2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picGOUKEI_ON = New System.Windows.Forms.PictureBox()
        Me.picGOUKEI_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlGOUKEI = New System.Windows.Forms.Panel()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTENKEY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGOUKEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picGOUKEI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGOUKEI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGOUKEI.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(758, 30)
        Me.StatusStrip1.TabIndex = 3762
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
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(465, 460)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 12
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(605, 460)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 11
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'btnAllCLEAR
        '
        Me.btnAllCLEAR.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAllCLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAllCLEAR.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllCLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAllCLEAR.Location = New System.Drawing.Point(465, 287)
        Me.btnAllCLEAR.Name = "btnAllCLEAR"
        Me.btnAllCLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAllCLEAR.Size = New System.Drawing.Size(120, 65)
        Me.btnAllCLEAR.TabIndex = 13
        Me.btnAllCLEAR.Text = "入力枚数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリア"
        Me.btnAllCLEAR.UseVisualStyleBackColor = False
        '
        'txtKINSYUKEI
        '
        Me.txtKINSYUKEI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtKINSYUKEI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtKINSYUKEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKINSYUKEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtKINSYUKEI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKINSYUKEI.Location = New System.Drawing.Point(197, 468)
        Me.txtKINSYUKEI.MaxLength = 7
        Me.txtKINSYUKEI.Name = "txtKINSYUKEI"
        Me.txtKINSYUKEI.Size = New System.Drawing.Size(176, 27)
        Me.txtKINSYUKEI.TabIndex = 10
        Me.txtKINSYUKEI.Text = "1,083,800"
        Me.txtKINSYUKEI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_6
        '
        Me.txtMAISU_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_6.Location = New System.Drawing.Point(194, 334)
        Me.txtMAISU_6.MaxLength = 3
        Me.txtMAISU_6.Name = "txtMAISU_6"
        Me.txtMAISU_6.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_6.TabIndex = 6
        Me.txtMAISU_6.Text = "50"
        Me.txtMAISU_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_7
        '
        Me.txtMAISU_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_7.Location = New System.Drawing.Point(194, 367)
        Me.txtMAISU_7.MaxLength = 3
        Me.txtMAISU_7.Name = "txtMAISU_7"
        Me.txtMAISU_7.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_7.TabIndex = 7
        Me.txtMAISU_7.Text = "100"
        Me.txtMAISU_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_8
        '
        Me.txtMAISU_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_8.Location = New System.Drawing.Point(194, 400)
        Me.txtMAISU_8.MaxLength = 3
        Me.txtMAISU_8.Name = "txtMAISU_8"
        Me.txtMAISU_8.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_8.TabIndex = 8
        Me.txtMAISU_8.Text = "50"
        Me.txtMAISU_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_9
        '
        Me.txtMAISU_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_9.Location = New System.Drawing.Point(194, 433)
        Me.txtMAISU_9.MaxLength = 3
        Me.txtMAISU_9.Name = "txtMAISU_9"
        Me.txtMAISU_9.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_9.TabIndex = 9
        Me.txtMAISU_9.Text = "50"
        Me.txtMAISU_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_5
        '
        Me.txtMAISU_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_5.Location = New System.Drawing.Point(194, 301)
        Me.txtMAISU_5.MaxLength = 3
        Me.txtMAISU_5.Name = "txtMAISU_5"
        Me.txtMAISU_5.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_5.TabIndex = 5
        Me.txtMAISU_5.Text = "100"
        Me.txtMAISU_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_4
        '
        Me.txtMAISU_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_4.Location = New System.Drawing.Point(194, 268)
        Me.txtMAISU_4.MaxLength = 3
        Me.txtMAISU_4.Name = "txtMAISU_4"
        Me.txtMAISU_4.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_4.TabIndex = 4
        Me.txtMAISU_4.Text = "20"
        Me.txtMAISU_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_3
        '
        Me.txtMAISU_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_3.Location = New System.Drawing.Point(194, 235)
        Me.txtMAISU_3.MaxLength = 3
        Me.txtMAISU_3.Name = "txtMAISU_3"
        Me.txtMAISU_3.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_3.TabIndex = 3
        Me.txtMAISU_3.Text = "50"
        Me.txtMAISU_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_2
        '
        Me.txtMAISU_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_2.Location = New System.Drawing.Point(194, 202)
        Me.txtMAISU_2.MaxLength = 3
        Me.txtMAISU_2.Name = "txtMAISU_2"
        Me.txtMAISU_2.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_2.TabIndex = 2
        Me.txtMAISU_2.Text = "0"
        Me.txtMAISU_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_1
        '
        Me.txtMAISU_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_1.Location = New System.Drawing.Point(194, 169)
        Me.txtMAISU_1.MaxLength = 3
        Me.txtMAISU_1.Name = "txtMAISU_1"
        Me.txtMAISU_1.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_1.TabIndex = 1
        Me.txtMAISU_1.Text = "3"
        Me.txtMAISU_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_0
        '
        Me.txtMAISU_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_0.Location = New System.Drawing.Point(194, 136)
        Me.txtMAISU_0.MaxLength = 3
        Me.txtMAISU_0.Name = "txtMAISU_0"
        Me.txtMAISU_0.Size = New System.Drawing.Size(56, 27)
        Me.txtMAISU_0.TabIndex = 0
        Me.txtMAISU_0.Text = "0"
        Me.txtMAISU_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKINSYUKEI
        '
        Me.lblKINSYUKEI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYUKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYUKEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYUKEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYUKEI.Location = New System.Drawing.Point(190, 464)
        Me.lblKINSYUKEI.Name = "lblKINSYUKEI"
        Me.lblKINSYUKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYUKEI.Size = New System.Drawing.Size(188, 34)
        Me.lblKINSYUKEI.TabIndex = 3948
        Me.lblKINSYUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_9
        '
        Me.lblKINGAKU2_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_9.Location = New System.Drawing.Point(253, 429)
        Me.lblKINGAKU2_9.Name = "lblKINGAKU2_9"
        Me.lblKINGAKU2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_9.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_9.TabIndex = 3947
        Me.lblKINGAKU2_9.Text = "50"
        Me.lblKINGAKU2_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_8
        '
        Me.lblKINGAKU2_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_8.Location = New System.Drawing.Point(253, 396)
        Me.lblKINGAKU2_8.Name = "lblKINGAKU2_8"
        Me.lblKINGAKU2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_8.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_8.TabIndex = 3946
        Me.lblKINGAKU2_8.Text = "250"
        Me.lblKINGAKU2_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_7
        '
        Me.lblKINGAKU2_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_7.Location = New System.Drawing.Point(253, 363)
        Me.lblKINGAKU2_7.Name = "lblKINGAKU2_7"
        Me.lblKINGAKU2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_7.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_7.TabIndex = 3945
        Me.lblKINGAKU2_7.Text = "1,000"
        Me.lblKINGAKU2_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_6
        '
        Me.lblKINGAKU2_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_6.Location = New System.Drawing.Point(253, 330)
        Me.lblKINGAKU2_6.Name = "lblKINGAKU2_6"
        Me.lblKINGAKU2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_6.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_6.TabIndex = 3944
        Me.lblKINGAKU2_6.Text = "2,500"
        Me.lblKINGAKU2_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_5
        '
        Me.lblKINGAKU2_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_5.Location = New System.Drawing.Point(253, 297)
        Me.lblKINGAKU2_5.Name = "lblKINGAKU2_5"
        Me.lblKINGAKU2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_5.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_5.TabIndex = 3943
        Me.lblKINGAKU2_5.Text = "10,000"
        Me.lblKINGAKU2_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_4
        '
        Me.lblKINGAKU2_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_4.Location = New System.Drawing.Point(253, 264)
        Me.lblKINGAKU2_4.Name = "lblKINGAKU2_4"
        Me.lblKINGAKU2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_4.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_4.TabIndex = 3942
        Me.lblKINGAKU2_4.Text = "10,000"
        Me.lblKINGAKU2_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_3
        '
        Me.lblKINGAKU2_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_3.Location = New System.Drawing.Point(253, 231)
        Me.lblKINGAKU2_3.Name = "lblKINGAKU2_3"
        Me.lblKINGAKU2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_3.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_3.TabIndex = 3941
        Me.lblKINGAKU2_3.Text = "50,000"
        Me.lblKINGAKU2_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_2
        '
        Me.lblKINGAKU2_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_2.Location = New System.Drawing.Point(253, 198)
        Me.lblKINGAKU2_2.Name = "lblKINGAKU2_2"
        Me.lblKINGAKU2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_2.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_2.TabIndex = 3940
        Me.lblKINGAKU2_2.Text = "0"
        Me.lblKINGAKU2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_1
        '
        Me.lblKINGAKU2_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_1.Location = New System.Drawing.Point(253, 165)
        Me.lblKINGAKU2_1.Name = "lblKINGAKU2_1"
        Me.lblKINGAKU2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_1.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_1.TabIndex = 3939
        Me.lblKINGAKU2_1.Text = "10,000"
        Me.lblKINGAKU2_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_0
        '
        Me.lblKINGAKU2_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_0.Location = New System.Drawing.Point(253, 132)
        Me.lblKINGAKU2_0.Name = "lblKINGAKU2_0"
        Me.lblKINGAKU2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_0.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_0.TabIndex = 3937
        Me.lblKINGAKU2_0.Text = "0"
        Me.lblKINGAKU2_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(253, 109)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(125, 22)
        Me.Label46.TabIndex = 3938
        Me.Label46.Text = "金額"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTOTAL2
        '
        Me.lblTOTAL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTOTAL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTOTAL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTOTAL2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTOTAL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTOTAL2.Location = New System.Drawing.Point(28, 464)
        Me.lblTOTAL2.Name = "lblTOTAL2"
        Me.lblTOTAL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTOTAL2.Size = New System.Drawing.Size(163, 34)
        Me.lblTOTAL2.TabIndex = 3924
        Me.lblTOTAL2.Text = "合計"
        Me.lblTOTAL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINTTL
        '
        Me.lblKINTTL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKINTTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINTTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINTTL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINTTL.ForeColor = System.Drawing.Color.Black
        Me.lblKINTTL.Location = New System.Drawing.Point(28, 109)
        Me.lblKINTTL.Name = "lblKINTTL"
        Me.lblKINTTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINTTL.Size = New System.Drawing.Size(100, 22)
        Me.lblKINTTL.TabIndex = 3926
        Me.lblKINTTL.Text = "金種"
        Me.lblKINTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAISU_9
        '
        Me.lblMAISU_9.BackColor = System.Drawing.Color.White
        Me.lblMAISU_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_9.Location = New System.Drawing.Point(190, 429)
        Me.lblMAISU_9.Name = "lblMAISU_9"
        Me.lblMAISU_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_9.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_9.TabIndex = 3958
        Me.lblMAISU_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_8
        '
        Me.lblMAISU_8.BackColor = System.Drawing.Color.White
        Me.lblMAISU_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_8.Location = New System.Drawing.Point(190, 396)
        Me.lblMAISU_8.Name = "lblMAISU_8"
        Me.lblMAISU_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_8.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_8.TabIndex = 3957
        Me.lblMAISU_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_7
        '
        Me.lblMAISU_7.BackColor = System.Drawing.Color.White
        Me.lblMAISU_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_7.Location = New System.Drawing.Point(190, 363)
        Me.lblMAISU_7.Name = "lblMAISU_7"
        Me.lblMAISU_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_7.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_7.TabIndex = 3956
        Me.lblMAISU_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_6
        '
        Me.lblMAISU_6.BackColor = System.Drawing.Color.White
        Me.lblMAISU_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_6.Location = New System.Drawing.Point(190, 330)
        Me.lblMAISU_6.Name = "lblMAISU_6"
        Me.lblMAISU_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_6.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_6.TabIndex = 3955
        Me.lblMAISU_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_5
        '
        Me.lblMAISU_5.BackColor = System.Drawing.Color.White
        Me.lblMAISU_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_5.Location = New System.Drawing.Point(190, 297)
        Me.lblMAISU_5.Name = "lblMAISU_5"
        Me.lblMAISU_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_5.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_5.TabIndex = 3954
        Me.lblMAISU_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_4
        '
        Me.lblMAISU_4.BackColor = System.Drawing.Color.White
        Me.lblMAISU_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_4.Location = New System.Drawing.Point(190, 264)
        Me.lblMAISU_4.Name = "lblMAISU_4"
        Me.lblMAISU_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_4.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_4.TabIndex = 3953
        Me.lblMAISU_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_3
        '
        Me.lblMAISU_3.BackColor = System.Drawing.Color.White
        Me.lblMAISU_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_3.Location = New System.Drawing.Point(190, 231)
        Me.lblMAISU_3.Name = "lblMAISU_3"
        Me.lblMAISU_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_3.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_3.TabIndex = 3952
        Me.lblMAISU_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_2
        '
        Me.lblMAISU_2.BackColor = System.Drawing.Color.White
        Me.lblMAISU_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_2.Location = New System.Drawing.Point(190, 198)
        Me.lblMAISU_2.Name = "lblMAISU_2"
        Me.lblMAISU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_2.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_2.TabIndex = 3951
        Me.lblMAISU_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_1
        '
        Me.lblMAISU_1.BackColor = System.Drawing.Color.White
        Me.lblMAISU_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_1.Location = New System.Drawing.Point(190, 165)
        Me.lblMAISU_1.Name = "lblMAISU_1"
        Me.lblMAISU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_1.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_1.TabIndex = 3950
        Me.lblMAISU_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAISU_0
        '
        Me.lblMAISU_0.BackColor = System.Drawing.Color.White
        Me.lblMAISU_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAISU_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAISU_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAISU_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAISU_0.Location = New System.Drawing.Point(190, 132)
        Me.lblMAISU_0.Name = "lblMAISU_0"
        Me.lblMAISU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAISU_0.Size = New System.Drawing.Size(64, 34)
        Me.lblMAISU_0.TabIndex = 3949
        Me.lblMAISU_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_9
        '
        Me.lblKINSYU_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_9.Location = New System.Drawing.Point(28, 429)
        Me.lblKINSYU_9.Name = "lblKINSYU_9"
        Me.lblKINSYU_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_9.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_9.TabIndex = 3983
        Me.lblKINSYU_9.Text = "1"
        Me.lblKINSYU_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_8
        '
        Me.lblKINSYU_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_8.Location = New System.Drawing.Point(28, 396)
        Me.lblKINSYU_8.Name = "lblKINSYU_8"
        Me.lblKINSYU_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_8.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_8.TabIndex = 3982
        Me.lblKINSYU_8.Text = "5"
        Me.lblKINSYU_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_7
        '
        Me.lblKINSYU_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_7.Location = New System.Drawing.Point(28, 363)
        Me.lblKINSYU_7.Name = "lblKINSYU_7"
        Me.lblKINSYU_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_7.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_7.TabIndex = 3981
        Me.lblKINSYU_7.Text = "10"
        Me.lblKINSYU_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_6
        '
        Me.lblKINSYU_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_6.Location = New System.Drawing.Point(28, 330)
        Me.lblKINSYU_6.Name = "lblKINSYU_6"
        Me.lblKINSYU_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_6.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_6.TabIndex = 3980
        Me.lblKINSYU_6.Text = "50"
        Me.lblKINSYU_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_5
        '
        Me.lblKINSYU_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_5.Location = New System.Drawing.Point(28, 297)
        Me.lblKINSYU_5.Name = "lblKINSYU_5"
        Me.lblKINSYU_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_5.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_5.TabIndex = 3979
        Me.lblKINSYU_5.Text = "100"
        Me.lblKINSYU_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_4
        '
        Me.lblKINSYU_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_4.Location = New System.Drawing.Point(28, 264)
        Me.lblKINSYU_4.Name = "lblKINSYU_4"
        Me.lblKINSYU_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_4.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_4.TabIndex = 3978
        Me.lblKINSYU_4.Text = "500"
        Me.lblKINSYU_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_3
        '
        Me.lblKINSYU_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_3.Location = New System.Drawing.Point(28, 231)
        Me.lblKINSYU_3.Name = "lblKINSYU_3"
        Me.lblKINSYU_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_3.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_3.TabIndex = 3977
        Me.lblKINSYU_3.Text = "1,000"
        Me.lblKINSYU_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_2
        '
        Me.lblKINSYU_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_2.Location = New System.Drawing.Point(28, 198)
        Me.lblKINSYU_2.Name = "lblKINSYU_2"
        Me.lblKINSYU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_2.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_2.TabIndex = 3976
        Me.lblKINSYU_2.Text = "2,000"
        Me.lblKINSYU_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_1
        '
        Me.lblKINSYU_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_1.Location = New System.Drawing.Point(28, 165)
        Me.lblKINSYU_1.Name = "lblKINSYU_1"
        Me.lblKINSYU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_1.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_1.TabIndex = 3975
        Me.lblKINSYU_1.Text = "5,000"
        Me.lblKINSYU_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_0
        '
        Me.lblKINSYU_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_0.Location = New System.Drawing.Point(28, 132)
        Me.lblKINSYU_0.Name = "lblKINSYU_0"
        Me.lblKINSYU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_0.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_0.TabIndex = 3973
        Me.lblKINSYU_0.Text = "10,000"
        Me.lblKINSYU_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 50)
        Me.Panel1.TabIndex = 4012
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(710, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10219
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
        Me.lblTITLE.Size = New System.Drawing.Size(207, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "つり銭準備金登録"
        '
        'lblMAITTL
        '
        Me.lblMAITTL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL.Location = New System.Drawing.Point(190, 109)
        Me.lblMAITTL.Name = "lblMAITTL"
        Me.lblMAITTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL.TabIndex = 4014
        Me.lblMAITTL.Text = "枚数"
        Me.lblMAITTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCash0
        '
        Me.lblCash0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash0.Location = New System.Drawing.Point(127, 132)
        Me.lblCash0.Name = "lblCash0"
        Me.lblCash0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash0.Size = New System.Drawing.Size(64, 34)
        Me.lblCash0.TabIndex = 4015
        Me.lblCash0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash1
        '
        Me.lblCash1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash1.Location = New System.Drawing.Point(127, 165)
        Me.lblCash1.Name = "lblCash1"
        Me.lblCash1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash1.Size = New System.Drawing.Size(64, 34)
        Me.lblCash1.TabIndex = 4017
        Me.lblCash1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash2
        '
        Me.lblCash2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash2.Location = New System.Drawing.Point(127, 198)
        Me.lblCash2.Name = "lblCash2"
        Me.lblCash2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash2.Size = New System.Drawing.Size(64, 34)
        Me.lblCash2.TabIndex = 4018
        Me.lblCash2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash3
        '
        Me.lblCash3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash3.Location = New System.Drawing.Point(127, 231)
        Me.lblCash3.Name = "lblCash3"
        Me.lblCash3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash3.Size = New System.Drawing.Size(64, 34)
        Me.lblCash3.TabIndex = 4019
        Me.lblCash3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash4
        '
        Me.lblCash4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash4.Location = New System.Drawing.Point(127, 264)
        Me.lblCash4.Name = "lblCash4"
        Me.lblCash4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash4.Size = New System.Drawing.Size(64, 34)
        Me.lblCash4.TabIndex = 4020
        Me.lblCash4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash5
        '
        Me.lblCash5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash5.Location = New System.Drawing.Point(127, 297)
        Me.lblCash5.Name = "lblCash5"
        Me.lblCash5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash5.Size = New System.Drawing.Size(64, 34)
        Me.lblCash5.TabIndex = 4021
        Me.lblCash5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash6
        '
        Me.lblCash6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash6.Location = New System.Drawing.Point(127, 330)
        Me.lblCash6.Name = "lblCash6"
        Me.lblCash6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash6.Size = New System.Drawing.Size(64, 34)
        Me.lblCash6.TabIndex = 4022
        Me.lblCash6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash7
        '
        Me.lblCash7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash7.Location = New System.Drawing.Point(127, 363)
        Me.lblCash7.Name = "lblCash7"
        Me.lblCash7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash7.Size = New System.Drawing.Size(64, 34)
        Me.lblCash7.TabIndex = 4023
        Me.lblCash7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash8
        '
        Me.lblCash8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash8.Location = New System.Drawing.Point(127, 396)
        Me.lblCash8.Name = "lblCash8"
        Me.lblCash8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash8.Size = New System.Drawing.Size(64, 34)
        Me.lblCash8.TabIndex = 4024
        Me.lblCash8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash9
        '
        Me.lblCash9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash9.Location = New System.Drawing.Point(127, 429)
        Me.lblCash9.Name = "lblCash9"
        Me.lblCash9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash9.Size = New System.Drawing.Size(64, 34)
        Me.lblCash9.TabIndex = 4025
        Me.lblCash9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(28, 75)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG.Size = New System.Drawing.Size(354, 28)
        Me.lblMSG.TabIndex = 4307
        Me.lblMSG.Text = "開設時の現金在高を入力してください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDRAWER
        '
        Me.btnDRAWER.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDRAWER.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDRAWER.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDRAWER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDRAWER.Location = New System.Drawing.Point(465, 357)
        Me.btnDRAWER.Name = "btnDRAWER"
        Me.btnDRAWER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDRAWER.Size = New System.Drawing.Size(120, 65)
        Me.btnDRAWER.TabIndex = 15
        Me.btnDRAWER.Text = "ドロアを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "開く"
        Me.btnDRAWER.UseVisualStyleBackColor = False
        '
        'btnHOZON
        '
        Me.btnHOZON.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.btnHOZON.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHOZON.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHOZON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHOZON.Location = New System.Drawing.Point(605, 287)
        Me.btnHOZON.Name = "btnHOZON"
        Me.btnHOZON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHOZON.Size = New System.Drawing.Size(120, 65)
        Me.btnHOZON.TabIndex = 14
        Me.btnHOZON.Text = "入力枚数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保存"
        Me.btnHOZON.UseVisualStyleBackColor = False
        '
        'timSTART
        '
        '
        'picTENKEY
        '
        Me.picTENKEY.Image = CType(resources.GetObject("picTENKEY.Image"), System.Drawing.Image)
        Me.picTENKEY.Location = New System.Drawing.Point(393, 134)
        Me.picTENKEY.Name = "picTENKEY"
        Me.picTENKEY.Size = New System.Drawing.Size(44, 56)
        Me.picTENKEY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY.TabIndex = 10218
        Me.picTENKEY.TabStop = False
        '
        'picGOUKEI
        '
        Me.picGOUKEI.Image = CType(resources.GetObject("picGOUKEI.Image"), System.Drawing.Image)
        Me.picGOUKEI.Location = New System.Drawing.Point(393, 464)
        Me.picGOUKEI.Name = "picGOUKEI"
        Me.picGOUKEI.Size = New System.Drawing.Size(44, 56)
        Me.picGOUKEI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGOUKEI.TabIndex = 10219
        Me.picGOUKEI.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(164, 28)
        Me.Label2.TabIndex = 10220
        Me.Label2.Text = "初期表示値の選択"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picSEL1_ON
        '
        Me.picSEL1_ON.Image = CType(resources.GetObject("picSEL1_ON.Image"), System.Drawing.Image)
        Me.picSEL1_ON.Location = New System.Drawing.Point(13, 36)
        Me.picSEL1_ON.Name = "picSEL1_ON"
        Me.picSEL1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL1_ON.TabIndex = 10222
        Me.picSEL1_ON.TabStop = False
        Me.picSEL1_ON.Visible = False
        Me.picSEL1_ON.WaitOnLoad = True
        '
        'picSEL1_OFF
        '
        Me.picSEL1_OFF.Image = CType(resources.GetObject("picSEL1_OFF.Image"), System.Drawing.Image)
        Me.picSEL1_OFF.Location = New System.Drawing.Point(13, 36)
        Me.picSEL1_OFF.Name = "picSEL1_OFF"
        Me.picSEL1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL1_OFF.TabIndex = 10221
        Me.picSEL1_OFF.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(67, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(126, 28)
        Me.Label21.TabIndex = 10223
        Me.Label21.Text = "保存した枚数"
        '
        'picSEL2_ON
        '
        Me.picSEL2_ON.Image = CType(resources.GetObject("picSEL2_ON.Image"), System.Drawing.Image)
        Me.picSEL2_ON.Location = New System.Drawing.Point(13, 91)
        Me.picSEL2_ON.Name = "picSEL2_ON"
        Me.picSEL2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL2_ON.TabIndex = 10225
        Me.picSEL2_ON.TabStop = False
        Me.picSEL2_ON.Visible = False
        Me.picSEL2_ON.WaitOnLoad = True
        '
        'picSEL2_OFF
        '
        Me.picSEL2_OFF.Image = CType(resources.GetObject("picSEL2_OFF.Image"), System.Drawing.Image)
        Me.picSEL2_OFF.Location = New System.Drawing.Point(13, 91)
        Me.picSEL2_OFF.Name = "picSEL2_OFF"
        Me.picSEL2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL2_OFF.TabIndex = 10224
        Me.picSEL2_OFF.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(67, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 28)
        Me.Label3.TabIndex = 10226
        Me.Label3.Text = "前回精算時の枚数"
        '
        'picSEL3_ON
        '
        Me.picSEL3_ON.Image = CType(resources.GetObject("picSEL3_ON.Image"), System.Drawing.Image)
        Me.picSEL3_ON.Location = New System.Drawing.Point(13, 145)
        Me.picSEL3_ON.Name = "picSEL3_ON"
        Me.picSEL3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL3_ON.TabIndex = 10228
        Me.picSEL3_ON.TabStop = False
        Me.picSEL3_ON.Visible = False
        Me.picSEL3_ON.WaitOnLoad = True
        '
        'picSEL3_OFF
        '
        Me.picSEL3_OFF.Image = CType(resources.GetObject("picSEL3_OFF.Image"), System.Drawing.Image)
        Me.picSEL3_OFF.Location = New System.Drawing.Point(13, 145)
        Me.picSEL3_OFF.Name = "picSEL3_OFF"
        Me.picSEL3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL3_OFF.TabIndex = 10227
        Me.picSEL3_OFF.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(67, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 28)
        Me.Label5.TabIndex = 10229
        Me.Label5.Text = "表示しない"
        '
        'lblPRINT
        '
        Me.lblPRINT.AutoSize = True
        Me.lblPRINT.BackColor = System.Drawing.Color.Transparent
        Me.lblPRINT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRINT.ForeColor = System.Drawing.Color.Black
        Me.lblPRINT.Location = New System.Drawing.Point(155, 514)
        Me.lblPRINT.Name = "lblPRINT"
        Me.lblPRINT.Size = New System.Drawing.Size(70, 23)
        Me.lblPRINT.TabIndex = 10232
        Me.lblPRINT.Text = "印刷する"
        '
        'picPRINT_ON
        '
        Me.picPRINT_ON.Image = CType(resources.GetObject("picPRINT_ON.Image"), System.Drawing.Image)
        Me.picPRINT_ON.Location = New System.Drawing.Point(118, 510)
        Me.picPRINT_ON.Name = "picPRINT_ON"
        Me.picPRINT_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_ON.TabIndex = 10231
        Me.picPRINT_ON.TabStop = False
        Me.picPRINT_ON.Visible = False
        Me.picPRINT_ON.WaitOnLoad = True
        '
        'picPRINT_OFF
        '
        Me.picPRINT_OFF.Image = CType(resources.GetObject("picPRINT_OFF.Image"), System.Drawing.Image)
        Me.picPRINT_OFF.Location = New System.Drawing.Point(118, 510)
        Me.picPRINT_OFF.Name = "picPRINT_OFF"
        Me.picPRINT_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_OFF.TabIndex = 10230
        Me.picPRINT_OFF.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(40, 506)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(70, 23)
        Me.Label7.TabIndex = 10233
        Me.Label7.Text = "レシート"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSELF_ZAI
        '
        Me.btnSELF_ZAI.BackColor = System.Drawing.Color.Tomato
        Me.btnSELF_ZAI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSELF_ZAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSELF_ZAI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSELF_ZAI.Location = New System.Drawing.Point(605, 357)
        Me.btnSELF_ZAI.Name = "btnSELF_ZAI"
        Me.btnSELF_ZAI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSELF_ZAI.Size = New System.Drawing.Size(120, 65)
        Me.btnSELF_ZAI.TabIndex = 10234
        Me.btnSELF_ZAI.Text = "自動釣銭機" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "在高取得"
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
        Me.lblMAITTL2.Location = New System.Drawing.Point(127, 109)
        Me.lblMAITTL2.Name = "lblMAITTL2"
        Me.lblMAITTL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL2.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL2.TabIndex = 10235
        Me.lblMAITTL2.Text = "入金機"
        Me.lblMAITTL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.picSEL3_ON)
        Me.Panel2.Controls.Add(Me.picSEL2_ON)
        Me.Panel2.Controls.Add(Me.picSEL1_ON)
        Me.Panel2.Controls.Add(Me.picSEL3_OFF)
        Me.Panel2.Controls.Add(Me.picSEL2_OFF)
        Me.Panel2.Controls.Add(Me.picSEL1_OFF)
        Me.Panel2.Location = New System.Drawing.Point(452, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(272, 206)
        Me.Panel2.TabIndex = 10236
        '
        'picGOUKEI_ON
        '
        Me.picGOUKEI_ON.Image = CType(resources.GetObject("picGOUKEI_ON.Image"), System.Drawing.Image)
        Me.picGOUKEI_ON.Location = New System.Drawing.Point(85, 5)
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
        Me.picGOUKEI_OFF.Location = New System.Drawing.Point(85, 5)
        Me.picGOUKEI_OFF.Name = "picGOUKEI_OFF"
        Me.picGOUKEI_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picGOUKEI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGOUKEI_OFF.TabIndex = 10237
        Me.picGOUKEI_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(69, 523)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(40, 23)
        Me.Label6.TabIndex = 10241
        Me.Label6.Text = "印刷"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(25, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(55, 23)
        Me.Label8.TabIndex = 10243
        Me.Label8.Text = "で入力"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(70, 23)
        Me.Label9.TabIndex = 10242
        Me.Label9.Text = "合計金額"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlGOUKEI
        '
        Me.pnlGOUKEI.Controls.Add(Me.Label8)
        Me.pnlGOUKEI.Controls.Add(Me.Label9)
        Me.pnlGOUKEI.Controls.Add(Me.picGOUKEI_ON)
        Me.pnlGOUKEI.Controls.Add(Me.picGOUKEI_OFF)
        Me.pnlGOUKEI.Location = New System.Drawing.Point(247, 505)
        Me.pnlGOUKEI.Name = "pnlGOUKEI"
        Me.pnlGOUKEI.Size = New System.Drawing.Size(131, 47)
        Me.pnlGOUKEI.TabIndex = 10244
        '
        'frm04釣銭準備金登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(758, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlGOUKEI)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblKINTTL)
        Me.Controls.Add(Me.lblMAITTL2)
        Me.Controls.Add(Me.btnSELF_ZAI)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblPRINT)
        Me.Controls.Add(Me.picPRINT_ON)
        Me.Controls.Add(Me.picPRINT_OFF)
        Me.Controls.Add(Me.picGOUKEI)
        Me.Controls.Add(Me.picTENKEY)
        Me.Controls.Add(Me.btnHOZON)
        Me.Controls.Add(Me.btnDRAWER)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.lblKINSYU_9)
        Me.Controls.Add(Me.lblKINSYU_8)
        Me.Controls.Add(Me.lblKINSYU_7)
        Me.Controls.Add(Me.lblKINSYU_6)
        Me.Controls.Add(Me.lblKINSYU_5)
        Me.Controls.Add(Me.lblKINSYU_4)
        Me.Controls.Add(Me.lblKINSYU_3)
        Me.Controls.Add(Me.lblKINSYU_2)
        Me.Controls.Add(Me.lblKINSYU_1)
        Me.Controls.Add(Me.lblKINSYU_0)
        Me.Controls.Add(Me.lblMAITTL)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtKINSYUKEI)
        Me.Controls.Add(Me.txtMAISU_6)
        Me.Controls.Add(Me.txtMAISU_7)
        Me.Controls.Add(Me.txtMAISU_8)
        Me.Controls.Add(Me.txtMAISU_9)
        Me.Controls.Add(Me.txtMAISU_5)
        Me.Controls.Add(Me.txtMAISU_4)
        Me.Controls.Add(Me.txtMAISU_3)
        Me.Controls.Add(Me.txtMAISU_2)
        Me.Controls.Add(Me.txtMAISU_1)
        Me.Controls.Add(Me.txtMAISU_0)
        Me.Controls.Add(Me.lblKINSYUKEI)
        Me.Controls.Add(Me.lblKINGAKU2_9)
        Me.Controls.Add(Me.lblKINGAKU2_8)
        Me.Controls.Add(Me.lblKINGAKU2_7)
        Me.Controls.Add(Me.lblKINGAKU2_6)
        Me.Controls.Add(Me.lblKINGAKU2_5)
        Me.Controls.Add(Me.lblKINGAKU2_4)
        Me.Controls.Add(Me.lblKINGAKU2_3)
        Me.Controls.Add(Me.lblKINGAKU2_2)
        Me.Controls.Add(Me.lblKINGAKU2_1)
        Me.Controls.Add(Me.lblKINGAKU2_0)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.lblTOTAL2)
        Me.Controls.Add(Me.lblMAISU_9)
        Me.Controls.Add(Me.lblMAISU_8)
        Me.Controls.Add(Me.lblMAISU_7)
        Me.Controls.Add(Me.lblMAISU_6)
        Me.Controls.Add(Me.lblMAISU_5)
        Me.Controls.Add(Me.lblMAISU_4)
        Me.Controls.Add(Me.lblMAISU_3)
        Me.Controls.Add(Me.lblMAISU_2)
        Me.Controls.Add(Me.lblMAISU_1)
        Me.Controls.Add(Me.lblMAISU_0)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.btnAllCLEAR)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblCash0)
        Me.Controls.Add(Me.lblCash1)
        Me.Controls.Add(Me.lblCash2)
        Me.Controls.Add(Me.lblCash3)
        Me.Controls.Add(Me.lblCash4)
        Me.Controls.Add(Me.lblCash5)
        Me.Controls.Add(Me.lblCash6)
        Me.Controls.Add(Me.lblCash7)
        Me.Controls.Add(Me.lblCash8)
        Me.Controls.Add(Me.lblCash9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm04釣銭準備金登録"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTENKEY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGOUKEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picGOUKEI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGOUKEI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGOUKEI.ResumeLayout(False)
        Me.pnlGOUKEI.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
