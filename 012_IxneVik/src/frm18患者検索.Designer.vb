Partial Class frm18患者検索
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm18患者検索))
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.lblKANJYA07 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblKANJYA06 = New System.Windows.Forms.Label()
        Me.lblKANJYA05 = New System.Windows.Forms.Label()
        Me.lblKANJYA04 = New System.Windows.Forms.Label()
        Me.lblKANJYA03 = New System.Windows.Forms.Label()
        Me.lblKANJYA02 = New System.Windows.Forms.Label()
        Me.lblKANJYA01 = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblKANJYA10 = New System.Windows.Forms.Label()
        Me.lblKANJYA09 = New System.Windows.Forms.Label()
        Me.lblKANJYA08 = New System.Windows.Forms.Label()
        Me.lblKANA01 = New System.Windows.Forms.Label()
        Me.lblKANA02 = New System.Windows.Forms.Label()
        Me.lblKANA03 = New System.Windows.Forms.Label()
        Me.lblKANA04 = New System.Windows.Forms.Label()
        Me.lblKANA05 = New System.Windows.Forms.Label()
        Me.lblKANA06 = New System.Windows.Forms.Label()
        Me.lblKANA07 = New System.Windows.Forms.Label()
        Me.lblKANA08 = New System.Windows.Forms.Label()
        Me.lblKANA09 = New System.Windows.Forms.Label()
        Me.lblKANA10 = New System.Windows.Forms.Label()
        Me.lblPAGE = New System.Windows.Forms.Label()
        Me.lblKANID01 = New System.Windows.Forms.Label()
        Me.lblKANID02 = New System.Windows.Forms.Label()
        Me.lblKANID03 = New System.Windows.Forms.Label()
        Me.lblKANID04 = New System.Windows.Forms.Label()
        Me.lblKANID05 = New System.Windows.Forms.Label()
        Me.lblKANID06 = New System.Windows.Forms.Label()
        Me.lblKANID07 = New System.Windows.Forms.Label()
        Me.lblKANID08 = New System.Windows.Forms.Label()
        Me.lblKANID09 = New System.Windows.Forms.Label()
        Me.lblKANID10 = New System.Windows.Forms.Label()
        Me.lblBDAY01 = New System.Windows.Forms.Label()
        Me.lblBDAY02 = New System.Windows.Forms.Label()
        Me.lblBDAY03 = New System.Windows.Forms.Label()
        Me.lblBDAY04 = New System.Windows.Forms.Label()
        Me.lblBDAY05 = New System.Windows.Forms.Label()
        Me.lblBDAY06 = New System.Windows.Forms.Label()
        Me.lblBDAY07 = New System.Windows.Forms.Label()
        Me.lblBDAY08 = New System.Windows.Forms.Label()
        Me.lblBDAY09 = New System.Windows.Forms.Label()
        Me.lblBDAY10 = New System.Windows.Forms.Label()
        Me.btnBARCDSET = New System.Windows.Forms.Button()
        Me.picBARCD01 = New System.Windows.Forms.PictureBox()
        Me.picBARCD02 = New System.Windows.Forms.PictureBox()
        Me.picBARCD03 = New System.Windows.Forms.PictureBox()
        Me.picBARCD04 = New System.Windows.Forms.PictureBox()
        Me.picBARCD05 = New System.Windows.Forms.PictureBox()
        Me.picBARCD06 = New System.Windows.Forms.PictureBox()
        Me.picBARCD07 = New System.Windows.Forms.PictureBox()
        Me.picBARCD08 = New System.Windows.Forms.PictureBox()
        Me.picBARCD09 = New System.Windows.Forms.PictureBox()
        Me.picBARCD10 = New System.Windows.Forms.PictureBox()
        Me.btnPOINT = New System.Windows.Forms.Button()
        Me.btnRIREKI = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.picJYOEN0_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOEN0_OFF = New System.Windows.Forms.PictureBox()
        Me.btnKENSAKU_KAIJO = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnKANA50 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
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
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.picJYOEN1_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOEN1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlJYOKEN = New System.Windows.Forms.Panel()
        Me.pnlYYMM = New System.Windows.Forms.Panel()
        Me.txtINDD = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtINMM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.picJYOEN2_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOEN2_OFF = New System.Windows.Forms.PictureBox()
        Me.lblHDMSG = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBARCD10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN0_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN0_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picJYOEN1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlJYOKEN.SuspendLayout()
        Me.pnlYYMM.SuspendLayout()
        CType(Me.picJYOEN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(705, 650)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(72, 18)
        Me.btnFOCUS.TabIndex = 4483
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 656)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(836, 30)
        Me.StatusStrip1.TabIndex = 4484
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
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.Color.YellowGreen
        Me.btnDOWN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(411, 466)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(57, 48)
        Me.btnDOWN.TabIndex = 10179
        Me.btnDOWN.Text = "次頁"
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.Color.YellowGreen
        Me.btnUP.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Location = New System.Drawing.Point(411, 416)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(57, 48)
        Me.btnUP.TabIndex = 10178
        Me.btnUP.Text = "前頁"
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'lblKANJYA07
        '
        Me.lblKANJYA07.BackColor = System.Drawing.Color.White
        Me.lblKANJYA07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA07.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA07.Location = New System.Drawing.Point(19, 429)
        Me.lblKANJYA07.Name = "lblKANJYA07"
        Me.lblKANJYA07.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA07.TabIndex = 10172
        Me.lblKANJYA07.Text = "Label15"
        Me.lblKANJYA07.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(382, 23)
        Me.Label9.TabIndex = 10171
        Me.Label9.Text = "患　者　一　覧"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANJYA06
        '
        Me.lblKANJYA06.BackColor = System.Drawing.Color.White
        Me.lblKANJYA06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA06.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA06.Location = New System.Drawing.Point(19, 378)
        Me.lblKANJYA06.Name = "lblKANJYA06"
        Me.lblKANJYA06.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA06.TabIndex = 10170
        Me.lblKANJYA06.Text = "Label8"
        Me.lblKANJYA06.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA05
        '
        Me.lblKANJYA05.BackColor = System.Drawing.Color.White
        Me.lblKANJYA05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA05.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA05.Location = New System.Drawing.Point(19, 327)
        Me.lblKANJYA05.Name = "lblKANJYA05"
        Me.lblKANJYA05.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA05.TabIndex = 10169
        Me.lblKANJYA05.Text = "Label7"
        Me.lblKANJYA05.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA04
        '
        Me.lblKANJYA04.BackColor = System.Drawing.Color.White
        Me.lblKANJYA04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA04.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA04.Location = New System.Drawing.Point(19, 276)
        Me.lblKANJYA04.Name = "lblKANJYA04"
        Me.lblKANJYA04.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA04.TabIndex = 10168
        Me.lblKANJYA04.Text = "Label6"
        Me.lblKANJYA04.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA03
        '
        Me.lblKANJYA03.BackColor = System.Drawing.Color.White
        Me.lblKANJYA03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA03.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA03.Location = New System.Drawing.Point(19, 225)
        Me.lblKANJYA03.Name = "lblKANJYA03"
        Me.lblKANJYA03.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA03.TabIndex = 10167
        Me.lblKANJYA03.Text = "Label5"
        Me.lblKANJYA03.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA02
        '
        Me.lblKANJYA02.BackColor = System.Drawing.Color.White
        Me.lblKANJYA02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA02.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA02.Location = New System.Drawing.Point(19, 174)
        Me.lblKANJYA02.Name = "lblKANJYA02"
        Me.lblKANJYA02.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA02.TabIndex = 10166
        Me.lblKANJYA02.Text = "Label4"
        Me.lblKANJYA02.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA01
        '
        Me.lblKANJYA01.BackColor = System.Drawing.Color.White
        Me.lblKANJYA01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA01.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA01.Location = New System.Drawing.Point(19, 123)
        Me.lblKANJYA01.Name = "lblKANJYA01"
        Me.lblKANJYA01.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA01.TabIndex = 10165
        Me.lblKANJYA01.Text = "Label1"
        Me.lblKANJYA01.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(426, 563)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10163
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Enabled = False
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(706, 563)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10162
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(851, 50)
        Me.Panel3.TabIndex = 10161
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(792, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(471, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "患者検索"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA10
        '
        Me.lblKANJYA10.BackColor = System.Drawing.Color.White
        Me.lblKANJYA10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA10.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA10.Location = New System.Drawing.Point(19, 582)
        Me.lblKANJYA10.Name = "lblKANJYA10"
        Me.lblKANJYA10.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA10.TabIndex = 10182
        Me.lblKANJYA10.Text = "Label15"
        Me.lblKANJYA10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA09
        '
        Me.lblKANJYA09.BackColor = System.Drawing.Color.White
        Me.lblKANJYA09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA09.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA09.Location = New System.Drawing.Point(19, 531)
        Me.lblKANJYA09.Name = "lblKANJYA09"
        Me.lblKANJYA09.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA09.TabIndex = 10181
        Me.lblKANJYA09.Text = "Label8"
        Me.lblKANJYA09.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANJYA08
        '
        Me.lblKANJYA08.BackColor = System.Drawing.Color.White
        Me.lblKANJYA08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA08.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA08.Location = New System.Drawing.Point(19, 480)
        Me.lblKANJYA08.Name = "lblKANJYA08"
        Me.lblKANJYA08.Size = New System.Drawing.Size(382, 52)
        Me.lblKANJYA08.TabIndex = 10180
        Me.lblKANJYA08.Text = "Label7"
        Me.lblKANJYA08.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA01
        '
        Me.lblKANA01.BackColor = System.Drawing.Color.White
        Me.lblKANA01.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA01.Location = New System.Drawing.Point(27, 126)
        Me.lblKANA01.Name = "lblKANA01"
        Me.lblKANA01.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA01.TabIndex = 10184
        Me.lblKANA01.Text = "Label1"
        Me.lblKANA01.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA02
        '
        Me.lblKANA02.BackColor = System.Drawing.Color.White
        Me.lblKANA02.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA02.Location = New System.Drawing.Point(27, 177)
        Me.lblKANA02.Name = "lblKANA02"
        Me.lblKANA02.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA02.TabIndex = 10185
        Me.lblKANA02.Text = "Label1"
        Me.lblKANA02.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA03
        '
        Me.lblKANA03.BackColor = System.Drawing.Color.White
        Me.lblKANA03.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA03.Location = New System.Drawing.Point(27, 228)
        Me.lblKANA03.Name = "lblKANA03"
        Me.lblKANA03.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA03.TabIndex = 10186
        Me.lblKANA03.Text = "Label1"
        Me.lblKANA03.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA04
        '
        Me.lblKANA04.BackColor = System.Drawing.Color.White
        Me.lblKANA04.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA04.Location = New System.Drawing.Point(27, 279)
        Me.lblKANA04.Name = "lblKANA04"
        Me.lblKANA04.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA04.TabIndex = 10187
        Me.lblKANA04.Text = "Label1"
        Me.lblKANA04.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA05
        '
        Me.lblKANA05.BackColor = System.Drawing.Color.White
        Me.lblKANA05.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA05.Location = New System.Drawing.Point(27, 330)
        Me.lblKANA05.Name = "lblKANA05"
        Me.lblKANA05.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA05.TabIndex = 10188
        Me.lblKANA05.Text = "Label1"
        Me.lblKANA05.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA06
        '
        Me.lblKANA06.BackColor = System.Drawing.Color.White
        Me.lblKANA06.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA06.Location = New System.Drawing.Point(27, 381)
        Me.lblKANA06.Name = "lblKANA06"
        Me.lblKANA06.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA06.TabIndex = 10189
        Me.lblKANA06.Text = "Label1"
        Me.lblKANA06.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA07
        '
        Me.lblKANA07.BackColor = System.Drawing.Color.White
        Me.lblKANA07.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA07.Location = New System.Drawing.Point(27, 432)
        Me.lblKANA07.Name = "lblKANA07"
        Me.lblKANA07.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA07.TabIndex = 10190
        Me.lblKANA07.Text = "Label1"
        Me.lblKANA07.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA08
        '
        Me.lblKANA08.BackColor = System.Drawing.Color.White
        Me.lblKANA08.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA08.Location = New System.Drawing.Point(27, 483)
        Me.lblKANA08.Name = "lblKANA08"
        Me.lblKANA08.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA08.TabIndex = 10191
        Me.lblKANA08.Text = "Label1"
        Me.lblKANA08.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA09
        '
        Me.lblKANA09.BackColor = System.Drawing.Color.White
        Me.lblKANA09.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA09.Location = New System.Drawing.Point(27, 534)
        Me.lblKANA09.Name = "lblKANA09"
        Me.lblKANA09.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA09.TabIndex = 10192
        Me.lblKANA09.Text = "Label1"
        Me.lblKANA09.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA10
        '
        Me.lblKANA10.BackColor = System.Drawing.Color.White
        Me.lblKANA10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA10.Location = New System.Drawing.Point(27, 585)
        Me.lblKANA10.Name = "lblKANA10"
        Me.lblKANA10.Size = New System.Drawing.Size(207, 19)
        Me.lblKANA10.TabIndex = 10193
        Me.lblKANA10.Text = "Label1"
        Me.lblKANA10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPAGE
        '
        Me.lblPAGE.BackColor = System.Drawing.Color.White
        Me.lblPAGE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE.Location = New System.Drawing.Point(335, 638)
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Size = New System.Drawing.Size(64, 19)
        Me.lblPAGE.TabIndex = 10194
        Me.lblPAGE.Text = "1 / 1"
        Me.lblPAGE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID01
        '
        Me.lblKANID01.BackColor = System.Drawing.Color.White
        Me.lblKANID01.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID01.Location = New System.Drawing.Point(263, 152)
        Me.lblKANID01.Name = "lblKANID01"
        Me.lblKANID01.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID01.TabIndex = 10195
        Me.lblKANID01.Text = "123456789"
        Me.lblKANID01.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID02
        '
        Me.lblKANID02.BackColor = System.Drawing.Color.White
        Me.lblKANID02.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID02.Location = New System.Drawing.Point(263, 203)
        Me.lblKANID02.Name = "lblKANID02"
        Me.lblKANID02.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID02.TabIndex = 10196
        Me.lblKANID02.Text = "123456789"
        Me.lblKANID02.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID03
        '
        Me.lblKANID03.BackColor = System.Drawing.Color.White
        Me.lblKANID03.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID03.Location = New System.Drawing.Point(263, 254)
        Me.lblKANID03.Name = "lblKANID03"
        Me.lblKANID03.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID03.TabIndex = 10197
        Me.lblKANID03.Text = "123456789"
        Me.lblKANID03.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID04
        '
        Me.lblKANID04.BackColor = System.Drawing.Color.White
        Me.lblKANID04.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID04.Location = New System.Drawing.Point(263, 305)
        Me.lblKANID04.Name = "lblKANID04"
        Me.lblKANID04.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID04.TabIndex = 10198
        Me.lblKANID04.Text = "123456789"
        Me.lblKANID04.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID05
        '
        Me.lblKANID05.BackColor = System.Drawing.Color.White
        Me.lblKANID05.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID05.Location = New System.Drawing.Point(263, 356)
        Me.lblKANID05.Name = "lblKANID05"
        Me.lblKANID05.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID05.TabIndex = 10199
        Me.lblKANID05.Text = "123456789"
        Me.lblKANID05.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID06
        '
        Me.lblKANID06.BackColor = System.Drawing.Color.White
        Me.lblKANID06.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID06.Location = New System.Drawing.Point(263, 407)
        Me.lblKANID06.Name = "lblKANID06"
        Me.lblKANID06.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID06.TabIndex = 10200
        Me.lblKANID06.Text = "123456789"
        Me.lblKANID06.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID07
        '
        Me.lblKANID07.BackColor = System.Drawing.Color.White
        Me.lblKANID07.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID07.Location = New System.Drawing.Point(263, 458)
        Me.lblKANID07.Name = "lblKANID07"
        Me.lblKANID07.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID07.TabIndex = 10201
        Me.lblKANID07.Text = "123456789"
        Me.lblKANID07.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID08
        '
        Me.lblKANID08.BackColor = System.Drawing.Color.White
        Me.lblKANID08.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID08.Location = New System.Drawing.Point(263, 509)
        Me.lblKANID08.Name = "lblKANID08"
        Me.lblKANID08.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID08.TabIndex = 10202
        Me.lblKANID08.Text = "123456789"
        Me.lblKANID08.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID09
        '
        Me.lblKANID09.BackColor = System.Drawing.Color.White
        Me.lblKANID09.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID09.Location = New System.Drawing.Point(263, 560)
        Me.lblKANID09.Name = "lblKANID09"
        Me.lblKANID09.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID09.TabIndex = 10203
        Me.lblKANID09.Text = "123456789"
        Me.lblKANID09.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANID10
        '
        Me.lblKANID10.BackColor = System.Drawing.Color.White
        Me.lblKANID10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID10.Location = New System.Drawing.Point(263, 611)
        Me.lblKANID10.Name = "lblKANID10"
        Me.lblKANID10.Size = New System.Drawing.Size(135, 19)
        Me.lblKANID10.TabIndex = 10204
        Me.lblKANID10.Text = "123456789"
        Me.lblKANID10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY01
        '
        Me.lblBDAY01.BackColor = System.Drawing.Color.White
        Me.lblBDAY01.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY01.Location = New System.Drawing.Point(263, 127)
        Me.lblBDAY01.Name = "lblBDAY01"
        Me.lblBDAY01.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY01.TabIndex = 10205
        Me.lblBDAY01.Text = "S99/99/99"
        Me.lblBDAY01.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY02
        '
        Me.lblBDAY02.BackColor = System.Drawing.Color.White
        Me.lblBDAY02.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY02.Location = New System.Drawing.Point(263, 178)
        Me.lblBDAY02.Name = "lblBDAY02"
        Me.lblBDAY02.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY02.TabIndex = 10206
        Me.lblBDAY02.Text = "S99/99/99"
        Me.lblBDAY02.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY03
        '
        Me.lblBDAY03.BackColor = System.Drawing.Color.White
        Me.lblBDAY03.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY03.Location = New System.Drawing.Point(263, 229)
        Me.lblBDAY03.Name = "lblBDAY03"
        Me.lblBDAY03.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY03.TabIndex = 10207
        Me.lblBDAY03.Text = "S99/99/99"
        Me.lblBDAY03.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY04
        '
        Me.lblBDAY04.BackColor = System.Drawing.Color.White
        Me.lblBDAY04.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY04.Location = New System.Drawing.Point(263, 280)
        Me.lblBDAY04.Name = "lblBDAY04"
        Me.lblBDAY04.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY04.TabIndex = 10208
        Me.lblBDAY04.Text = "S99/99/99"
        Me.lblBDAY04.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY05
        '
        Me.lblBDAY05.BackColor = System.Drawing.Color.White
        Me.lblBDAY05.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY05.Location = New System.Drawing.Point(263, 331)
        Me.lblBDAY05.Name = "lblBDAY05"
        Me.lblBDAY05.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY05.TabIndex = 10209
        Me.lblBDAY05.Text = "S99/99/99"
        Me.lblBDAY05.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY06
        '
        Me.lblBDAY06.BackColor = System.Drawing.Color.White
        Me.lblBDAY06.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY06.Location = New System.Drawing.Point(263, 382)
        Me.lblBDAY06.Name = "lblBDAY06"
        Me.lblBDAY06.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY06.TabIndex = 10210
        Me.lblBDAY06.Text = "S99/99/99"
        Me.lblBDAY06.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY07
        '
        Me.lblBDAY07.BackColor = System.Drawing.Color.White
        Me.lblBDAY07.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY07.Location = New System.Drawing.Point(263, 433)
        Me.lblBDAY07.Name = "lblBDAY07"
        Me.lblBDAY07.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY07.TabIndex = 10211
        Me.lblBDAY07.Text = "S99/99/99"
        Me.lblBDAY07.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY08
        '
        Me.lblBDAY08.BackColor = System.Drawing.Color.White
        Me.lblBDAY08.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY08.Location = New System.Drawing.Point(263, 484)
        Me.lblBDAY08.Name = "lblBDAY08"
        Me.lblBDAY08.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY08.TabIndex = 10212
        Me.lblBDAY08.Text = "S99/99/99"
        Me.lblBDAY08.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY09
        '
        Me.lblBDAY09.BackColor = System.Drawing.Color.White
        Me.lblBDAY09.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY09.Location = New System.Drawing.Point(263, 535)
        Me.lblBDAY09.Name = "lblBDAY09"
        Me.lblBDAY09.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY09.TabIndex = 10213
        Me.lblBDAY09.Text = "S99/99/99"
        Me.lblBDAY09.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBDAY10
        '
        Me.lblBDAY10.BackColor = System.Drawing.Color.White
        Me.lblBDAY10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY10.Location = New System.Drawing.Point(263, 586)
        Me.lblBDAY10.Name = "lblBDAY10"
        Me.lblBDAY10.Size = New System.Drawing.Size(80, 19)
        Me.lblBDAY10.TabIndex = 10214
        Me.lblBDAY10.Text = "S99/99/99"
        Me.lblBDAY10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnBARCDSET
        '
        Me.btnBARCDSET.BackColor = System.Drawing.SystemColors.Control
        Me.btnBARCDSET.Enabled = False
        Me.btnBARCDSET.Image = CType(resources.GetObject("btnBARCDSET.Image"), System.Drawing.Image)
        Me.btnBARCDSET.Location = New System.Drawing.Point(566, 563)
        Me.btnBARCDSET.Name = "btnBARCDSET"
        Me.btnBARCDSET.Size = New System.Drawing.Size(120, 70)
        Me.btnBARCDSET.TabIndex = 10215
        Me.btnBARCDSET.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBARCDSET.UseVisualStyleBackColor = False
        '
        'picBARCD01
        '
        Me.picBARCD01.Image = CType(resources.GetObject("picBARCD01.Image"), System.Drawing.Image)
        Me.picBARCD01.Location = New System.Drawing.Point(359, 127)
        Me.picBARCD01.Name = "picBARCD01"
        Me.picBARCD01.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD01.TabIndex = 10217
        Me.picBARCD01.TabStop = False
        '
        'picBARCD02
        '
        Me.picBARCD02.Image = CType(resources.GetObject("picBARCD02.Image"), System.Drawing.Image)
        Me.picBARCD02.Location = New System.Drawing.Point(359, 178)
        Me.picBARCD02.Name = "picBARCD02"
        Me.picBARCD02.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD02.TabIndex = 10218
        Me.picBARCD02.TabStop = False
        '
        'picBARCD03
        '
        Me.picBARCD03.Image = CType(resources.GetObject("picBARCD03.Image"), System.Drawing.Image)
        Me.picBARCD03.Location = New System.Drawing.Point(359, 229)
        Me.picBARCD03.Name = "picBARCD03"
        Me.picBARCD03.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD03.TabIndex = 10219
        Me.picBARCD03.TabStop = False
        '
        'picBARCD04
        '
        Me.picBARCD04.Image = CType(resources.GetObject("picBARCD04.Image"), System.Drawing.Image)
        Me.picBARCD04.Location = New System.Drawing.Point(359, 280)
        Me.picBARCD04.Name = "picBARCD04"
        Me.picBARCD04.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD04.TabIndex = 10220
        Me.picBARCD04.TabStop = False
        '
        'picBARCD05
        '
        Me.picBARCD05.Image = CType(resources.GetObject("picBARCD05.Image"), System.Drawing.Image)
        Me.picBARCD05.Location = New System.Drawing.Point(359, 331)
        Me.picBARCD05.Name = "picBARCD05"
        Me.picBARCD05.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD05.TabIndex = 10221
        Me.picBARCD05.TabStop = False
        '
        'picBARCD06
        '
        Me.picBARCD06.Image = CType(resources.GetObject("picBARCD06.Image"), System.Drawing.Image)
        Me.picBARCD06.Location = New System.Drawing.Point(359, 382)
        Me.picBARCD06.Name = "picBARCD06"
        Me.picBARCD06.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD06.TabIndex = 10222
        Me.picBARCD06.TabStop = False
        '
        'picBARCD07
        '
        Me.picBARCD07.Image = CType(resources.GetObject("picBARCD07.Image"), System.Drawing.Image)
        Me.picBARCD07.Location = New System.Drawing.Point(359, 433)
        Me.picBARCD07.Name = "picBARCD07"
        Me.picBARCD07.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD07.TabIndex = 10223
        Me.picBARCD07.TabStop = False
        '
        'picBARCD08
        '
        Me.picBARCD08.Image = CType(resources.GetObject("picBARCD08.Image"), System.Drawing.Image)
        Me.picBARCD08.Location = New System.Drawing.Point(359, 484)
        Me.picBARCD08.Name = "picBARCD08"
        Me.picBARCD08.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD08.TabIndex = 10224
        Me.picBARCD08.TabStop = False
        '
        'picBARCD09
        '
        Me.picBARCD09.Image = CType(resources.GetObject("picBARCD09.Image"), System.Drawing.Image)
        Me.picBARCD09.Location = New System.Drawing.Point(359, 535)
        Me.picBARCD09.Name = "picBARCD09"
        Me.picBARCD09.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD09.TabIndex = 10225
        Me.picBARCD09.TabStop = False
        '
        'picBARCD10
        '
        Me.picBARCD10.Image = CType(resources.GetObject("picBARCD10.Image"), System.Drawing.Image)
        Me.picBARCD10.Location = New System.Drawing.Point(359, 586)
        Me.picBARCD10.Name = "picBARCD10"
        Me.picBARCD10.Size = New System.Drawing.Size(30, 23)
        Me.picBARCD10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD10.TabIndex = 10226
        Me.picBARCD10.TabStop = False
        '
        'btnPOINT
        '
        Me.btnPOINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPOINT.Image = CType(resources.GetObject("btnPOINT.Image"), System.Drawing.Image)
        Me.btnPOINT.Location = New System.Drawing.Point(718, 548)
        Me.btnPOINT.Name = "btnPOINT"
        Me.btnPOINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPOINT.TabIndex = 10227
        Me.btnPOINT.UseVisualStyleBackColor = False
        Me.btnPOINT.Visible = False
        '
        'btnRIREKI
        '
        Me.btnRIREKI.BackColor = System.Drawing.SystemColors.Control
        Me.btnRIREKI.Image = CType(resources.GetObject("btnRIREKI.Image"), System.Drawing.Image)
        Me.btnRIREKI.Location = New System.Drawing.Point(730, 533)
        Me.btnRIREKI.Name = "btnRIREKI"
        Me.btnRIREKI.Size = New System.Drawing.Size(120, 70)
        Me.btnRIREKI.TabIndex = 10228
        Me.btnRIREKI.UseVisualStyleBackColor = False
        Me.btnRIREKI.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(10, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 24)
        Me.Label25.TabIndex = 10244
        Me.Label25.Text = "患者番号"
        '
        'picJYOEN0_ON
        '
        Me.picJYOEN0_ON.Image = CType(resources.GetObject("picJYOEN0_ON.Image"), System.Drawing.Image)
        Me.picJYOEN0_ON.Location = New System.Drawing.Point(20, 40)
        Me.picJYOEN0_ON.Name = "picJYOEN0_ON"
        Me.picJYOEN0_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN0_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN0_ON.TabIndex = 10243
        Me.picJYOEN0_ON.TabStop = False
        Me.picJYOEN0_ON.Visible = False
        Me.picJYOEN0_ON.WaitOnLoad = True
        '
        'picJYOEN0_OFF
        '
        Me.picJYOEN0_OFF.Image = CType(resources.GetObject("picJYOEN0_OFF.Image"), System.Drawing.Image)
        Me.picJYOEN0_OFF.Location = New System.Drawing.Point(20, 40)
        Me.picJYOEN0_OFF.Name = "picJYOEN0_OFF"
        Me.picJYOEN0_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN0_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN0_OFF.TabIndex = 10242
        Me.picJYOEN0_OFF.TabStop = False
        '
        'btnKENSAKU_KAIJO
        '
        Me.btnKENSAKU_KAIJO.BackColor = System.Drawing.Color.LightGreen
        Me.btnKENSAKU_KAIJO.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU_KAIJO.Location = New System.Drawing.Point(267, 137)
        Me.btnKENSAKU_KAIJO.Name = "btnKENSAKU_KAIJO"
        Me.btnKENSAKU_KAIJO.Size = New System.Drawing.Size(60, 53)
        Me.btnKENSAKU_KAIJO.TabIndex = 10238
        Me.btnKENSAKU_KAIJO.Text = "検索" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "解除"
        Me.btnKENSAKU_KAIJO.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnKANA50)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.btnKANA45)
        Me.Panel1.Controls.Add(Me.btnKANA40)
        Me.Panel1.Controls.Add(Me.btnKANA35)
        Me.Panel1.Controls.Add(Me.btnKANA30)
        Me.Panel1.Controls.Add(Me.btnKANA25)
        Me.Panel1.Controls.Add(Me.btnKANA20)
        Me.Panel1.Controls.Add(Me.btnKANA15)
        Me.Panel1.Controls.Add(Me.btnKANA10)
        Me.Panel1.Controls.Add(Me.btnKANA05)
        Me.Panel1.Controls.Add(Me.btnKANA49)
        Me.Panel1.Controls.Add(Me.btnKANA44)
        Me.Panel1.Controls.Add(Me.btnKANA39)
        Me.Panel1.Controls.Add(Me.btnKANA34)
        Me.Panel1.Controls.Add(Me.btnKANA29)
        Me.Panel1.Controls.Add(Me.btnKANA24)
        Me.Panel1.Controls.Add(Me.btnKANA19)
        Me.Panel1.Controls.Add(Me.btnKANA14)
        Me.Panel1.Controls.Add(Me.btnKANA09)
        Me.Panel1.Controls.Add(Me.btnKANA04)
        Me.Panel1.Controls.Add(Me.btnKANA48)
        Me.Panel1.Controls.Add(Me.btnKANA43)
        Me.Panel1.Controls.Add(Me.btnKANA38)
        Me.Panel1.Controls.Add(Me.btnKANA33)
        Me.Panel1.Controls.Add(Me.btnKANA28)
        Me.Panel1.Controls.Add(Me.btnKANA23)
        Me.Panel1.Controls.Add(Me.btnKANA18)
        Me.Panel1.Controls.Add(Me.btnKANA13)
        Me.Panel1.Controls.Add(Me.btnKANA08)
        Me.Panel1.Controls.Add(Me.btnKANA03)
        Me.Panel1.Controls.Add(Me.btnKANA47)
        Me.Panel1.Controls.Add(Me.btnKANA42)
        Me.Panel1.Controls.Add(Me.btnKANA37)
        Me.Panel1.Controls.Add(Me.btnKANA32)
        Me.Panel1.Controls.Add(Me.btnKANA27)
        Me.Panel1.Controls.Add(Me.btnKANA22)
        Me.Panel1.Controls.Add(Me.btnKANA17)
        Me.Panel1.Controls.Add(Me.btnKANA12)
        Me.Panel1.Controls.Add(Me.btnKANA07)
        Me.Panel1.Controls.Add(Me.btnKANA02)
        Me.Panel1.Controls.Add(Me.btnKANA46)
        Me.Panel1.Controls.Add(Me.btnKANA41)
        Me.Panel1.Controls.Add(Me.btnKANA36)
        Me.Panel1.Controls.Add(Me.btnKANA31)
        Me.Panel1.Controls.Add(Me.btnKANA26)
        Me.Panel1.Controls.Add(Me.btnKANA21)
        Me.Panel1.Controls.Add(Me.btnKANA16)
        Me.Panel1.Controls.Add(Me.btnKANA11)
        Me.Panel1.Controls.Add(Me.btnKANA06)
        Me.Panel1.Controls.Add(Me.btnKANA01)
        Me.Panel1.Location = New System.Drawing.Point(480, 317)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(344, 195)
        Me.Panel1.TabIndex = 10240
        '
        'btnKANA50
        '
        Me.btnKANA50.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA50.Location = New System.Drawing.Point(5, 154)
        Me.btnKANA50.Name = "btnKANA50"
        Me.btnKANA50.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA50.TabIndex = 49
        Me.btnKANA50.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(3, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(88, 28)
        Me.Label10.TabIndex = 10157
        Me.Label10.Text = "患者絞込"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKANA45
        '
        Me.btnKANA45.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA45.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA45.ForeColor = System.Drawing.Color.White
        Me.btnKANA45.Location = New System.Drawing.Point(38, 154)
        Me.btnKANA45.Name = "btnKANA45"
        Me.btnKANA45.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA45.TabIndex = 48
        Me.btnKANA45.Text = "ﾛ"
        Me.btnKANA45.UseVisualStyleBackColor = False
        '
        'btnKANA40
        '
        Me.btnKANA40.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA40.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA40.ForeColor = System.Drawing.Color.White
        Me.btnKANA40.Location = New System.Drawing.Point(71, 154)
        Me.btnKANA40.Name = "btnKANA40"
        Me.btnKANA40.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA40.TabIndex = 47
        Me.btnKANA40.Text = "ﾖ"
        Me.btnKANA40.UseVisualStyleBackColor = False
        '
        'btnKANA35
        '
        Me.btnKANA35.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA35.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA35.ForeColor = System.Drawing.Color.White
        Me.btnKANA35.Location = New System.Drawing.Point(104, 154)
        Me.btnKANA35.Name = "btnKANA35"
        Me.btnKANA35.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA35.TabIndex = 46
        Me.btnKANA35.Text = "ﾓ"
        Me.btnKANA35.UseVisualStyleBackColor = False
        '
        'btnKANA30
        '
        Me.btnKANA30.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA30.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA30.ForeColor = System.Drawing.Color.White
        Me.btnKANA30.Location = New System.Drawing.Point(137, 154)
        Me.btnKANA30.Name = "btnKANA30"
        Me.btnKANA30.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA30.TabIndex = 45
        Me.btnKANA30.Text = "ﾎ"
        Me.btnKANA30.UseVisualStyleBackColor = False
        '
        'btnKANA25
        '
        Me.btnKANA25.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA25.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA25.ForeColor = System.Drawing.Color.White
        Me.btnKANA25.Location = New System.Drawing.Point(170, 154)
        Me.btnKANA25.Name = "btnKANA25"
        Me.btnKANA25.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA25.TabIndex = 44
        Me.btnKANA25.Text = "ﾉ"
        Me.btnKANA25.UseVisualStyleBackColor = False
        '
        'btnKANA20
        '
        Me.btnKANA20.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA20.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA20.ForeColor = System.Drawing.Color.White
        Me.btnKANA20.Location = New System.Drawing.Point(203, 154)
        Me.btnKANA20.Name = "btnKANA20"
        Me.btnKANA20.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA20.TabIndex = 43
        Me.btnKANA20.Text = "ﾄ"
        Me.btnKANA20.UseVisualStyleBackColor = False
        '
        'btnKANA15
        '
        Me.btnKANA15.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA15.ForeColor = System.Drawing.Color.White
        Me.btnKANA15.Location = New System.Drawing.Point(236, 154)
        Me.btnKANA15.Name = "btnKANA15"
        Me.btnKANA15.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA15.TabIndex = 42
        Me.btnKANA15.Text = "ｿ"
        Me.btnKANA15.UseVisualStyleBackColor = False
        '
        'btnKANA10
        '
        Me.btnKANA10.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA10.ForeColor = System.Drawing.Color.White
        Me.btnKANA10.Location = New System.Drawing.Point(269, 154)
        Me.btnKANA10.Name = "btnKANA10"
        Me.btnKANA10.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA10.TabIndex = 41
        Me.btnKANA10.Text = "ｺ"
        Me.btnKANA10.UseVisualStyleBackColor = False
        '
        'btnKANA05
        '
        Me.btnKANA05.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA05.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA05.ForeColor = System.Drawing.Color.White
        Me.btnKANA05.Location = New System.Drawing.Point(302, 154)
        Me.btnKANA05.Name = "btnKANA05"
        Me.btnKANA05.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA05.TabIndex = 40
        Me.btnKANA05.Text = "ｵ"
        Me.btnKANA05.UseVisualStyleBackColor = False
        '
        'btnKANA49
        '
        Me.btnKANA49.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA49.Location = New System.Drawing.Point(5, 123)
        Me.btnKANA49.Name = "btnKANA49"
        Me.btnKANA49.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA49.TabIndex = 39
        Me.btnKANA49.UseVisualStyleBackColor = True
        '
        'btnKANA44
        '
        Me.btnKANA44.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA44.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA44.ForeColor = System.Drawing.Color.White
        Me.btnKANA44.Location = New System.Drawing.Point(38, 123)
        Me.btnKANA44.Name = "btnKANA44"
        Me.btnKANA44.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA44.TabIndex = 38
        Me.btnKANA44.Text = "ﾚ"
        Me.btnKANA44.UseVisualStyleBackColor = False
        '
        'btnKANA39
        '
        Me.btnKANA39.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA39.Location = New System.Drawing.Point(71, 123)
        Me.btnKANA39.Name = "btnKANA39"
        Me.btnKANA39.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA39.TabIndex = 37
        Me.btnKANA39.UseVisualStyleBackColor = True
        '
        'btnKANA34
        '
        Me.btnKANA34.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA34.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA34.ForeColor = System.Drawing.Color.White
        Me.btnKANA34.Location = New System.Drawing.Point(104, 123)
        Me.btnKANA34.Name = "btnKANA34"
        Me.btnKANA34.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA34.TabIndex = 36
        Me.btnKANA34.Text = "ﾒ"
        Me.btnKANA34.UseVisualStyleBackColor = False
        '
        'btnKANA29
        '
        Me.btnKANA29.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA29.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA29.ForeColor = System.Drawing.Color.White
        Me.btnKANA29.Location = New System.Drawing.Point(137, 123)
        Me.btnKANA29.Name = "btnKANA29"
        Me.btnKANA29.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA29.TabIndex = 35
        Me.btnKANA29.Text = "ﾍ"
        Me.btnKANA29.UseVisualStyleBackColor = False
        '
        'btnKANA24
        '
        Me.btnKANA24.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA24.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA24.ForeColor = System.Drawing.Color.White
        Me.btnKANA24.Location = New System.Drawing.Point(170, 123)
        Me.btnKANA24.Name = "btnKANA24"
        Me.btnKANA24.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA24.TabIndex = 34
        Me.btnKANA24.Text = "ﾈ"
        Me.btnKANA24.UseVisualStyleBackColor = False
        '
        'btnKANA19
        '
        Me.btnKANA19.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA19.ForeColor = System.Drawing.Color.White
        Me.btnKANA19.Location = New System.Drawing.Point(203, 123)
        Me.btnKANA19.Name = "btnKANA19"
        Me.btnKANA19.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA19.TabIndex = 33
        Me.btnKANA19.Text = "ﾃ"
        Me.btnKANA19.UseVisualStyleBackColor = False
        '
        'btnKANA14
        '
        Me.btnKANA14.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA14.ForeColor = System.Drawing.Color.White
        Me.btnKANA14.Location = New System.Drawing.Point(236, 123)
        Me.btnKANA14.Name = "btnKANA14"
        Me.btnKANA14.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA14.TabIndex = 32
        Me.btnKANA14.Text = "ｾ"
        Me.btnKANA14.UseVisualStyleBackColor = False
        '
        'btnKANA09
        '
        Me.btnKANA09.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA09.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA09.ForeColor = System.Drawing.Color.White
        Me.btnKANA09.Location = New System.Drawing.Point(269, 123)
        Me.btnKANA09.Name = "btnKANA09"
        Me.btnKANA09.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA09.TabIndex = 31
        Me.btnKANA09.Text = "ｹ"
        Me.btnKANA09.UseVisualStyleBackColor = False
        '
        'btnKANA04
        '
        Me.btnKANA04.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA04.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA04.ForeColor = System.Drawing.Color.White
        Me.btnKANA04.Location = New System.Drawing.Point(302, 123)
        Me.btnKANA04.Name = "btnKANA04"
        Me.btnKANA04.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA04.TabIndex = 30
        Me.btnKANA04.Text = "ｴ"
        Me.btnKANA04.UseVisualStyleBackColor = False
        '
        'btnKANA48
        '
        Me.btnKANA48.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA48.Location = New System.Drawing.Point(5, 92)
        Me.btnKANA48.Name = "btnKANA48"
        Me.btnKANA48.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA48.TabIndex = 29
        Me.btnKANA48.UseVisualStyleBackColor = True
        '
        'btnKANA43
        '
        Me.btnKANA43.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA43.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA43.ForeColor = System.Drawing.Color.White
        Me.btnKANA43.Location = New System.Drawing.Point(38, 92)
        Me.btnKANA43.Name = "btnKANA43"
        Me.btnKANA43.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA43.TabIndex = 28
        Me.btnKANA43.Text = "ﾙ"
        Me.btnKANA43.UseVisualStyleBackColor = False
        '
        'btnKANA38
        '
        Me.btnKANA38.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA38.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA38.ForeColor = System.Drawing.Color.White
        Me.btnKANA38.Location = New System.Drawing.Point(71, 92)
        Me.btnKANA38.Name = "btnKANA38"
        Me.btnKANA38.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA38.TabIndex = 27
        Me.btnKANA38.Text = "ﾕ"
        Me.btnKANA38.UseVisualStyleBackColor = False
        '
        'btnKANA33
        '
        Me.btnKANA33.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA33.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA33.ForeColor = System.Drawing.Color.White
        Me.btnKANA33.Location = New System.Drawing.Point(104, 92)
        Me.btnKANA33.Name = "btnKANA33"
        Me.btnKANA33.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA33.TabIndex = 26
        Me.btnKANA33.Text = "ﾑ"
        Me.btnKANA33.UseVisualStyleBackColor = False
        '
        'btnKANA28
        '
        Me.btnKANA28.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA28.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA28.ForeColor = System.Drawing.Color.White
        Me.btnKANA28.Location = New System.Drawing.Point(137, 92)
        Me.btnKANA28.Name = "btnKANA28"
        Me.btnKANA28.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA28.TabIndex = 25
        Me.btnKANA28.Text = "ﾌ"
        Me.btnKANA28.UseVisualStyleBackColor = False
        '
        'btnKANA23
        '
        Me.btnKANA23.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA23.ForeColor = System.Drawing.Color.White
        Me.btnKANA23.Location = New System.Drawing.Point(170, 92)
        Me.btnKANA23.Name = "btnKANA23"
        Me.btnKANA23.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA23.TabIndex = 24
        Me.btnKANA23.Text = "ﾇ"
        Me.btnKANA23.UseVisualStyleBackColor = False
        '
        'btnKANA18
        '
        Me.btnKANA18.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA18.ForeColor = System.Drawing.Color.White
        Me.btnKANA18.Location = New System.Drawing.Point(203, 92)
        Me.btnKANA18.Name = "btnKANA18"
        Me.btnKANA18.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA18.TabIndex = 23
        Me.btnKANA18.Text = "ﾂ"
        Me.btnKANA18.UseVisualStyleBackColor = False
        '
        'btnKANA13
        '
        Me.btnKANA13.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA13.ForeColor = System.Drawing.Color.White
        Me.btnKANA13.Location = New System.Drawing.Point(236, 92)
        Me.btnKANA13.Name = "btnKANA13"
        Me.btnKANA13.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA13.TabIndex = 22
        Me.btnKANA13.Text = "ｽ"
        Me.btnKANA13.UseVisualStyleBackColor = False
        '
        'btnKANA08
        '
        Me.btnKANA08.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA08.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA08.ForeColor = System.Drawing.Color.White
        Me.btnKANA08.Location = New System.Drawing.Point(269, 92)
        Me.btnKANA08.Name = "btnKANA08"
        Me.btnKANA08.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA08.TabIndex = 21
        Me.btnKANA08.Text = "ｸ"
        Me.btnKANA08.UseVisualStyleBackColor = False
        '
        'btnKANA03
        '
        Me.btnKANA03.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA03.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA03.ForeColor = System.Drawing.Color.White
        Me.btnKANA03.Location = New System.Drawing.Point(302, 92)
        Me.btnKANA03.Name = "btnKANA03"
        Me.btnKANA03.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA03.TabIndex = 20
        Me.btnKANA03.Text = "ｳ"
        Me.btnKANA03.UseVisualStyleBackColor = False
        '
        'btnKANA47
        '
        Me.btnKANA47.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA47.Location = New System.Drawing.Point(5, 61)
        Me.btnKANA47.Name = "btnKANA47"
        Me.btnKANA47.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA47.TabIndex = 19
        Me.btnKANA47.UseVisualStyleBackColor = True
        '
        'btnKANA42
        '
        Me.btnKANA42.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA42.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA42.ForeColor = System.Drawing.Color.White
        Me.btnKANA42.Location = New System.Drawing.Point(38, 61)
        Me.btnKANA42.Name = "btnKANA42"
        Me.btnKANA42.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA42.TabIndex = 18
        Me.btnKANA42.Text = "ﾘ"
        Me.btnKANA42.UseVisualStyleBackColor = False
        '
        'btnKANA37
        '
        Me.btnKANA37.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA37.Location = New System.Drawing.Point(71, 61)
        Me.btnKANA37.Name = "btnKANA37"
        Me.btnKANA37.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA37.TabIndex = 17
        Me.btnKANA37.UseVisualStyleBackColor = True
        '
        'btnKANA32
        '
        Me.btnKANA32.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA32.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA32.ForeColor = System.Drawing.Color.White
        Me.btnKANA32.Location = New System.Drawing.Point(104, 61)
        Me.btnKANA32.Name = "btnKANA32"
        Me.btnKANA32.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA32.TabIndex = 16
        Me.btnKANA32.Text = "ﾐ"
        Me.btnKANA32.UseVisualStyleBackColor = False
        '
        'btnKANA27
        '
        Me.btnKANA27.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA27.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA27.ForeColor = System.Drawing.Color.White
        Me.btnKANA27.Location = New System.Drawing.Point(137, 61)
        Me.btnKANA27.Name = "btnKANA27"
        Me.btnKANA27.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA27.TabIndex = 15
        Me.btnKANA27.Text = "ﾋ"
        Me.btnKANA27.UseVisualStyleBackColor = False
        '
        'btnKANA22
        '
        Me.btnKANA22.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA22.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA22.ForeColor = System.Drawing.Color.White
        Me.btnKANA22.Location = New System.Drawing.Point(170, 61)
        Me.btnKANA22.Name = "btnKANA22"
        Me.btnKANA22.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA22.TabIndex = 14
        Me.btnKANA22.Text = "ﾆ"
        Me.btnKANA22.UseVisualStyleBackColor = False
        '
        'btnKANA17
        '
        Me.btnKANA17.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA17.ForeColor = System.Drawing.Color.White
        Me.btnKANA17.Location = New System.Drawing.Point(203, 61)
        Me.btnKANA17.Name = "btnKANA17"
        Me.btnKANA17.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA17.TabIndex = 13
        Me.btnKANA17.Text = "ﾁ"
        Me.btnKANA17.UseVisualStyleBackColor = False
        '
        'btnKANA12
        '
        Me.btnKANA12.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA12.ForeColor = System.Drawing.Color.White
        Me.btnKANA12.Location = New System.Drawing.Point(236, 61)
        Me.btnKANA12.Name = "btnKANA12"
        Me.btnKANA12.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA12.TabIndex = 12
        Me.btnKANA12.Text = "ｼ"
        Me.btnKANA12.UseVisualStyleBackColor = False
        '
        'btnKANA07
        '
        Me.btnKANA07.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA07.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA07.ForeColor = System.Drawing.Color.White
        Me.btnKANA07.Location = New System.Drawing.Point(269, 61)
        Me.btnKANA07.Name = "btnKANA07"
        Me.btnKANA07.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA07.TabIndex = 11
        Me.btnKANA07.Text = "ｷ"
        Me.btnKANA07.UseVisualStyleBackColor = False
        '
        'btnKANA02
        '
        Me.btnKANA02.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA02.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA02.ForeColor = System.Drawing.Color.White
        Me.btnKANA02.Location = New System.Drawing.Point(302, 61)
        Me.btnKANA02.Name = "btnKANA02"
        Me.btnKANA02.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA02.TabIndex = 10
        Me.btnKANA02.Text = "ｲ"
        Me.btnKANA02.UseVisualStyleBackColor = False
        '
        'btnKANA46
        '
        Me.btnKANA46.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA46.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA46.ForeColor = System.Drawing.Color.White
        Me.btnKANA46.Location = New System.Drawing.Point(5, 30)
        Me.btnKANA46.Name = "btnKANA46"
        Me.btnKANA46.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA46.TabIndex = 9
        Me.btnKANA46.Text = "ﾜ"
        Me.btnKANA46.UseVisualStyleBackColor = False
        '
        'btnKANA41
        '
        Me.btnKANA41.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA41.ForeColor = System.Drawing.Color.White
        Me.btnKANA41.Location = New System.Drawing.Point(38, 30)
        Me.btnKANA41.Name = "btnKANA41"
        Me.btnKANA41.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA41.TabIndex = 8
        Me.btnKANA41.Text = "ﾗ"
        Me.btnKANA41.UseVisualStyleBackColor = False
        '
        'btnKANA36
        '
        Me.btnKANA36.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA36.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA36.ForeColor = System.Drawing.Color.White
        Me.btnKANA36.Location = New System.Drawing.Point(71, 30)
        Me.btnKANA36.Name = "btnKANA36"
        Me.btnKANA36.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA36.TabIndex = 7
        Me.btnKANA36.Text = "ﾔ"
        Me.btnKANA36.UseVisualStyleBackColor = False
        '
        'btnKANA31
        '
        Me.btnKANA31.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA31.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA31.ForeColor = System.Drawing.Color.White
        Me.btnKANA31.Location = New System.Drawing.Point(104, 30)
        Me.btnKANA31.Name = "btnKANA31"
        Me.btnKANA31.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA31.TabIndex = 6
        Me.btnKANA31.Text = "ﾏ"
        Me.btnKANA31.UseVisualStyleBackColor = False
        '
        'btnKANA26
        '
        Me.btnKANA26.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA26.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA26.ForeColor = System.Drawing.Color.White
        Me.btnKANA26.Location = New System.Drawing.Point(137, 30)
        Me.btnKANA26.Name = "btnKANA26"
        Me.btnKANA26.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA26.TabIndex = 5
        Me.btnKANA26.Text = "ﾊ"
        Me.btnKANA26.UseVisualStyleBackColor = False
        '
        'btnKANA21
        '
        Me.btnKANA21.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA21.ForeColor = System.Drawing.Color.White
        Me.btnKANA21.Location = New System.Drawing.Point(170, 30)
        Me.btnKANA21.Name = "btnKANA21"
        Me.btnKANA21.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA21.TabIndex = 4
        Me.btnKANA21.Text = "ﾅ"
        Me.btnKANA21.UseVisualStyleBackColor = False
        '
        'btnKANA16
        '
        Me.btnKANA16.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA16.ForeColor = System.Drawing.Color.White
        Me.btnKANA16.Location = New System.Drawing.Point(203, 30)
        Me.btnKANA16.Name = "btnKANA16"
        Me.btnKANA16.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA16.TabIndex = 3
        Me.btnKANA16.Text = "ﾀ"
        Me.btnKANA16.UseVisualStyleBackColor = False
        '
        'btnKANA11
        '
        Me.btnKANA11.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA11.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA11.ForeColor = System.Drawing.Color.White
        Me.btnKANA11.Location = New System.Drawing.Point(236, 30)
        Me.btnKANA11.Name = "btnKANA11"
        Me.btnKANA11.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA11.TabIndex = 2
        Me.btnKANA11.Text = "ｻ"
        Me.btnKANA11.UseVisualStyleBackColor = False
        '
        'btnKANA06
        '
        Me.btnKANA06.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA06.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA06.ForeColor = System.Drawing.Color.White
        Me.btnKANA06.Location = New System.Drawing.Point(269, 30)
        Me.btnKANA06.Name = "btnKANA06"
        Me.btnKANA06.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA06.TabIndex = 1
        Me.btnKANA06.Text = "ｶ"
        Me.btnKANA06.UseVisualStyleBackColor = False
        '
        'btnKANA01
        '
        Me.btnKANA01.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA01.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA01.ForeColor = System.Drawing.Color.White
        Me.btnKANA01.Location = New System.Drawing.Point(302, 30)
        Me.btnKANA01.Name = "btnKANA01"
        Me.btnKANA01.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA01.TabIndex = 0
        Me.btnKANA01.Text = "ｱ"
        Me.btnKANA01.UseVisualStyleBackColor = False
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(15, 44)
        Me.txtINDATA.MaxLength = 10
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(118, 29)
        Me.txtINDATA.TabIndex = 0
        Me.txtINDATA.Text = "19641015"
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.LightGreen
        Me.btnKENSAKU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.Location = New System.Drawing.Point(165, 32)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(58, 53)
        Me.btnKENSAKU.TabIndex = 4434
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 51)
        Me.Label1.TabIndex = 3960
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(100, 6)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 24)
        Me.Label63.TabIndex = 10235
        Me.Label63.Text = "カナ名"
        '
        'picJYOEN1_ON
        '
        Me.picJYOEN1_ON.Image = CType(resources.GetObject("picJYOEN1_ON.Image"), System.Drawing.Image)
        Me.picJYOEN1_ON.Location = New System.Drawing.Point(105, 40)
        Me.picJYOEN1_ON.Name = "picJYOEN1_ON"
        Me.picJYOEN1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN1_ON.TabIndex = 10232
        Me.picJYOEN1_ON.TabStop = False
        Me.picJYOEN1_ON.Visible = False
        Me.picJYOEN1_ON.WaitOnLoad = True
        '
        'picJYOEN1_OFF
        '
        Me.picJYOEN1_OFF.Image = CType(resources.GetObject("picJYOEN1_OFF.Image"), System.Drawing.Image)
        Me.picJYOEN1_OFF.Location = New System.Drawing.Point(104, 40)
        Me.picJYOEN1_OFF.Name = "picJYOEN1_OFF"
        Me.picJYOEN1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN1_OFF.TabIndex = 10231
        Me.picJYOEN1_OFF.TabStop = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(480, 66)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(344, 28)
        Me.Label32.TabIndex = 10230
        Me.Label32.Text = "検索条件"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.picJYOEN0_ON)
        Me.Panel2.Controls.Add(Me.picJYOEN0_OFF)
        Me.Panel2.Controls.Add(Me.btnKENSAKU_KAIJO)
        Me.Panel2.Controls.Add(Me.pnlJYOKEN)
        Me.Panel2.Controls.Add(Me.Label64)
        Me.Panel2.Controls.Add(Me.Label63)
        Me.Panel2.Controls.Add(Me.picJYOEN2_ON)
        Me.Panel2.Controls.Add(Me.picJYOEN2_OFF)
        Me.Panel2.Controls.Add(Me.picJYOEN1_ON)
        Me.Panel2.Controls.Add(Me.picJYOEN1_OFF)
        Me.Panel2.Location = New System.Drawing.Point(480, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 207)
        Me.Panel2.TabIndex = 10245
        '
        'pnlJYOKEN
        '
        Me.pnlJYOKEN.Controls.Add(Me.pnlYYMM)
        Me.pnlJYOKEN.Controls.Add(Me.lblMSG1)
        Me.pnlJYOKEN.Controls.Add(Me.txtINDATA)
        Me.pnlJYOKEN.Controls.Add(Me.btnKENSAKU)
        Me.pnlJYOKEN.Controls.Add(Me.Label1)
        Me.pnlJYOKEN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlJYOKEN.Location = New System.Drawing.Point(25, 105)
        Me.pnlJYOKEN.Name = "pnlJYOKEN"
        Me.pnlJYOKEN.Size = New System.Drawing.Size(232, 88)
        Me.pnlJYOKEN.TabIndex = 10237
        Me.pnlJYOKEN.Visible = False
        '
        'pnlYYMM
        '
        Me.pnlYYMM.Controls.Add(Me.txtINDD)
        Me.pnlYYMM.Controls.Add(Me.Label6)
        Me.pnlYYMM.Controls.Add(Me.Label8)
        Me.pnlYYMM.Controls.Add(Me.txtINMM)
        Me.pnlYYMM.Controls.Add(Me.Label3)
        Me.pnlYYMM.Controls.Add(Me.Label4)
        Me.pnlYYMM.Location = New System.Drawing.Point(187, 3)
        Me.pnlYYMM.Name = "pnlYYMM"
        Me.pnlYYMM.Size = New System.Drawing.Size(160, 59)
        Me.pnlYYMM.TabIndex = 4473
        '
        'txtINDD
        '
        Me.txtINDD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDD.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDD.Location = New System.Drawing.Point(88, 11)
        Me.txtINDD.MaxLength = 2
        Me.txtINDD.Name = "txtINDD"
        Me.txtINDD.Size = New System.Drawing.Size(38, 29)
        Me.txtINDD.TabIndex = 2
        Me.txtINDD.Text = "99"
        Me.txtINDD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(81, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 51)
        Me.Label6.TabIndex = 4470
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(134, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 23)
        Me.Label8.TabIndex = 4472
        Me.Label8.Text = "日"
        '
        'txtINMM
        '
        Me.txtINMM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINMM.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINMM.Location = New System.Drawing.Point(11, 11)
        Me.txtINMM.MaxLength = 2
        Me.txtINMM.Name = "txtINMM"
        Me.txtINMM.Size = New System.Drawing.Size(38, 29)
        Me.txtINMM.TabIndex = 1
        Me.txtINMM.Text = "99"
        Me.txtINMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 51)
        Me.Label3.TabIndex = 4467
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(57, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 23)
        Me.Label4.TabIndex = 4469
        Me.Label4.Text = "月"
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.Color.Black
        Me.lblMSG1.Location = New System.Drawing.Point(12, 3)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(239, 24)
        Me.lblMSG1.TabIndex = 4466
        Me.lblMSG1.Text = "カナ名"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(176, 6)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(74, 24)
        Me.Label64.TabIndex = 10236
        Me.Label64.Text = "生年月日"
        '
        'picJYOEN2_ON
        '
        Me.picJYOEN2_ON.Image = CType(resources.GetObject("picJYOEN2_ON.Image"), System.Drawing.Image)
        Me.picJYOEN2_ON.Location = New System.Drawing.Point(190, 40)
        Me.picJYOEN2_ON.Name = "picJYOEN2_ON"
        Me.picJYOEN2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN2_ON.TabIndex = 10234
        Me.picJYOEN2_ON.TabStop = False
        Me.picJYOEN2_ON.Visible = False
        Me.picJYOEN2_ON.WaitOnLoad = True
        '
        'picJYOEN2_OFF
        '
        Me.picJYOEN2_OFF.Image = CType(resources.GetObject("picJYOEN2_OFF.Image"), System.Drawing.Image)
        Me.picJYOEN2_OFF.Location = New System.Drawing.Point(190, 40)
        Me.picJYOEN2_OFF.Name = "picJYOEN2_OFF"
        Me.picJYOEN2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN2_OFF.TabIndex = 10233
        Me.picJYOEN2_OFF.TabStop = False
        '
        'lblHDMSG
        '
        Me.lblHDMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblHDMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHDMSG.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHDMSG.ForeColor = System.Drawing.Color.Black
        Me.lblHDMSG.Location = New System.Drawing.Point(17, 64)
        Me.lblHDMSG.Name = "lblHDMSG"
        Me.lblHDMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHDMSG.Size = New System.Drawing.Size(446, 28)
        Me.lblHDMSG.TabIndex = 10229
        Me.lblHDMSG.Text = "患者絞込"
        Me.lblHDMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm18患者検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(836, 686)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lblHDMSG)
        Me.Controls.Add(Me.picBARCD10)
        Me.Controls.Add(Me.picBARCD09)
        Me.Controls.Add(Me.picBARCD08)
        Me.Controls.Add(Me.picBARCD07)
        Me.Controls.Add(Me.picBARCD06)
        Me.Controls.Add(Me.picBARCD05)
        Me.Controls.Add(Me.picBARCD04)
        Me.Controls.Add(Me.picBARCD03)
        Me.Controls.Add(Me.picBARCD02)
        Me.Controls.Add(Me.picBARCD01)
        Me.Controls.Add(Me.btnBARCDSET)
        Me.Controls.Add(Me.lblBDAY10)
        Me.Controls.Add(Me.lblBDAY09)
        Me.Controls.Add(Me.lblBDAY08)
        Me.Controls.Add(Me.lblBDAY07)
        Me.Controls.Add(Me.lblBDAY06)
        Me.Controls.Add(Me.lblBDAY05)
        Me.Controls.Add(Me.lblBDAY04)
        Me.Controls.Add(Me.lblBDAY03)
        Me.Controls.Add(Me.lblBDAY02)
        Me.Controls.Add(Me.lblBDAY01)
        Me.Controls.Add(Me.lblKANID10)
        Me.Controls.Add(Me.lblKANID09)
        Me.Controls.Add(Me.lblKANID08)
        Me.Controls.Add(Me.lblKANID07)
        Me.Controls.Add(Me.lblKANID06)
        Me.Controls.Add(Me.lblKANID05)
        Me.Controls.Add(Me.lblKANID04)
        Me.Controls.Add(Me.lblKANID03)
        Me.Controls.Add(Me.lblKANID02)
        Me.Controls.Add(Me.lblKANID01)
        Me.Controls.Add(Me.lblPAGE)
        Me.Controls.Add(Me.lblKANA10)
        Me.Controls.Add(Me.lblKANA09)
        Me.Controls.Add(Me.lblKANA08)
        Me.Controls.Add(Me.lblKANA07)
        Me.Controls.Add(Me.lblKANA06)
        Me.Controls.Add(Me.lblKANA05)
        Me.Controls.Add(Me.lblKANA04)
        Me.Controls.Add(Me.lblKANA03)
        Me.Controls.Add(Me.lblKANA02)
        Me.Controls.Add(Me.lblKANA01)
        Me.Controls.Add(Me.lblKANJYA10)
        Me.Controls.Add(Me.lblKANJYA09)
        Me.Controls.Add(Me.lblKANJYA08)
        Me.Controls.Add(Me.btnDOWN)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.lblKANJYA07)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblKANJYA06)
        Me.Controls.Add(Me.lblKANJYA05)
        Me.Controls.Add(Me.lblKANJYA04)
        Me.Controls.Add(Me.lblKANJYA03)
        Me.Controls.Add(Me.lblKANJYA02)
        Me.Controls.Add(Me.lblKANJYA01)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnPOINT)
        Me.Controls.Add(Me.btnRIREKI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm18患者検索"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBARCD10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN0_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN0_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picJYOEN1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlJYOKEN.ResumeLayout(False)
        Me.pnlJYOKEN.PerformLayout()
        Me.pnlYYMM.ResumeLayout(False)
        Me.pnlYYMM.PerformLayout()
        CType(Me.picJYOEN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
