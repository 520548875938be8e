Partial Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm66売掛_請求書))
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnPREVIEW = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSSTNAM = New System.Windows.Forms.Label()
        Me.lblSIMEYM = New System.Windows.Forms.Label()
        Me.lblSCODE = New System.Windows.Forms.Label()
        Me.lblSNAME = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.lblJYOKEN2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picJYOKEN2_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOKEN2_OFF = New System.Windows.Forms.PictureBox()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.pnlKANJYA_SENTAKU = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblKCODE = New System.Windows.Forms.Label()
        Me.lblKANJYA = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSETTEI = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.picJYOKEN14_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOKEN14_OFF = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picJYOKEN13_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOKEN13_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picJYOKEN12_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOKEN12_OFF = New System.Windows.Forms.PictureBox()
        Me.lblNASHI = New System.Windows.Forms.Label()
        Me.picJYOKEN11_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOKEN11_OFF = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCSVFILE = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picJYOKEN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKANJYA_SENTAKU.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.picJYOKEN14_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN14_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN13_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN13_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN12_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN12_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN11_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN11_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(370, 410)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 69)
        Me.btnPRINT.TabIndex = 10123
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'btnPREVIEW
        '
        Me.btnPREVIEW.BackColor = System.Drawing.SystemColors.Control
        Me.btnPREVIEW.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPREVIEW.Image = CType(resources.GetObject("btnPREVIEW.Image"), System.Drawing.Image)
        Me.btnPREVIEW.Location = New System.Drawing.Point(510, 410)
        Me.btnPREVIEW.Name = "btnPREVIEW"
        Me.btnPREVIEW.Size = New System.Drawing.Size(120, 68)
        Me.btnPREVIEW.TabIndex = 10122
        Me.btnPREVIEW.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(700, 50)
        Me.Panel3.TabIndex = 10128
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(650, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(400, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "請求書印刷"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 516)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(698, 32)
        Me.StatusStrip1.TabIndex = 10129
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(670, 27)
        Me.lblERRMSG.Text = "Error Message"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(48, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 27)
        Me.Label8.TabIndex = 10187
        Me.Label8.Text = "請求年月"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(185, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 27)
        Me.Label3.TabIndex = 10186
        Me.Label3.Text = "コード"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSTNAM
        '
        Me.lblSSTNAM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSSTNAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSSTNAM.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSTNAM.ForeColor = System.Drawing.Color.Black
        Me.lblSSTNAM.Location = New System.Drawing.Point(250, 80)
        Me.lblSSTNAM.Name = "lblSSTNAM"
        Me.lblSSTNAM.Size = New System.Drawing.Size(389, 27)
        Me.lblSSTNAM.TabIndex = 10183
        Me.lblSSTNAM.Text = "施設名称"
        Me.lblSSTNAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSIMEYM
        '
        Me.lblSIMEYM.BackColor = System.Drawing.Color.White
        Me.lblSIMEYM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIMEYM.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIMEYM.ForeColor = System.Drawing.Color.Black
        Me.lblSIMEYM.Location = New System.Drawing.Point(48, 106)
        Me.lblSIMEYM.Name = "lblSIMEYM"
        Me.lblSIMEYM.Size = New System.Drawing.Size(131, 50)
        Me.lblSIMEYM.TabIndex = 10182
        Me.lblSIMEYM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSCODE
        '
        Me.lblSCODE.BackColor = System.Drawing.Color.White
        Me.lblSCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSCODE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSCODE.ForeColor = System.Drawing.Color.Black
        Me.lblSCODE.Location = New System.Drawing.Point(185, 106)
        Me.lblSCODE.Name = "lblSCODE"
        Me.lblSCODE.Size = New System.Drawing.Size(66, 50)
        Me.lblSCODE.TabIndex = 10181
        Me.lblSCODE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSNAME
        '
        Me.lblSNAME.BackColor = System.Drawing.Color.White
        Me.lblSNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSNAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSNAME.ForeColor = System.Drawing.Color.Black
        Me.lblSNAME.Location = New System.Drawing.Point(250, 106)
        Me.lblSNAME.Name = "lblSNAME"
        Me.lblSNAME.Size = New System.Drawing.Size(389, 50)
        Me.lblSNAME.TabIndex = 10178
        Me.lblSNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblSNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(90, 410)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10131
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'lblJYOKEN2
        '
        Me.lblJYOKEN2.AutoSize = True
        Me.lblJYOKEN2.BackColor = System.Drawing.Color.Transparent
        Me.lblJYOKEN2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOKEN2.ForeColor = System.Drawing.Color.Black
        Me.lblJYOKEN2.Location = New System.Drawing.Point(240, 20)
        Me.lblJYOKEN2.Name = "lblJYOKEN2"
        Me.lblJYOKEN2.Size = New System.Drawing.Size(69, 28)
        Me.lblJYOKEN2.TabIndex = 10200
        Me.lblJYOKEN2.Text = "しない"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 28)
        Me.Label2.TabIndex = 10199
        Me.Label2.Text = "の印刷"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 28)
        Me.Label4.TabIndex = 10198
        Me.Label4.Text = "患者毎の請求書"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picJYOKEN2_ON
        '
        Me.picJYOKEN2_ON.Image = CType(resources.GetObject("picJYOKEN2_ON.Image"), System.Drawing.Image)
        Me.picJYOKEN2_ON.Location = New System.Drawing.Point(172, 4)
        Me.picJYOKEN2_ON.Name = "picJYOKEN2_ON"
        Me.picJYOKEN2_ON.Size = New System.Drawing.Size(62, 62)
        Me.picJYOKEN2_ON.TabIndex = 10197
        Me.picJYOKEN2_ON.TabStop = False
        Me.picJYOKEN2_ON.Visible = False
        Me.picJYOKEN2_ON.WaitOnLoad = True
        '
        'picJYOKEN2_OFF
        '
        Me.picJYOKEN2_OFF.Image = CType(resources.GetObject("picJYOKEN2_OFF.Image"), System.Drawing.Image)
        Me.picJYOKEN2_OFF.Location = New System.Drawing.Point(172, 4)
        Me.picJYOKEN2_OFF.Name = "picJYOKEN2_OFF"
        Me.picJYOKEN2_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picJYOKEN2_OFF.TabIndex = 10196
        Me.picJYOKEN2_OFF.TabStop = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(600, 500)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(75, 23)
        Me.btnFOCUS.TabIndex = 0
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'pnlKANJYA_SENTAKU
        '
        Me.pnlKANJYA_SENTAKU.Controls.Add(Me.lblJYOKEN2)
        Me.pnlKANJYA_SENTAKU.Controls.Add(Me.Label2)
        Me.pnlKANJYA_SENTAKU.Controls.Add(Me.Label4)
        Me.pnlKANJYA_SENTAKU.Controls.Add(Me.picJYOKEN2_ON)
        Me.pnlKANJYA_SENTAKU.Controls.Add(Me.picJYOKEN2_OFF)
        Me.pnlKANJYA_SENTAKU.Location = New System.Drawing.Point(146, 243)
        Me.pnlKANJYA_SENTAKU.Name = "pnlKANJYA_SENTAKU"
        Me.pnlKANJYA_SENTAKU.Size = New System.Drawing.Size(402, 73)
        Me.pnlKANJYA_SENTAKU.TabIndex = 10201
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 27)
        Me.Label1.TabIndex = 10205
        Me.Label1.Text = "患者番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(133, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(321, 27)
        Me.Label5.TabIndex = 10204
        Me.Label5.Text = "患者名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKCODE
        '
        Me.lblKCODE.BackColor = System.Drawing.Color.White
        Me.lblKCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKCODE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKCODE.ForeColor = System.Drawing.Color.Black
        Me.lblKCODE.Location = New System.Drawing.Point(0, 26)
        Me.lblKCODE.Name = "lblKCODE"
        Me.lblKCODE.Size = New System.Drawing.Size(134, 40)
        Me.lblKCODE.TabIndex = 10203
        Me.lblKCODE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANJYA
        '
        Me.lblKANJYA.BackColor = System.Drawing.Color.White
        Me.lblKANJYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA.Location = New System.Drawing.Point(133, 26)
        Me.lblKANJYA.Name = "lblKANJYA"
        Me.lblKANJYA.Size = New System.Drawing.Size(321, 40)
        Me.lblKANJYA.TabIndex = 10202
        Me.lblKANJYA.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lblKCODE)
        Me.Panel2.Controls.Add(Me.lblKANJYA)
        Me.Panel2.Location = New System.Drawing.Point(185, 162)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(466, 72)
        Me.Panel2.TabIndex = 10206
        '
        'btnSETTEI
        '
        Me.btnSETTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnSETTEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSETTEI.Image = CType(resources.GetObject("btnSETTEI.Image"), System.Drawing.Image)
        Me.btnSETTEI.Location = New System.Drawing.Point(230, 410)
        Me.btnSETTEI.Name = "btnSETTEI"
        Me.btnSETTEI.Size = New System.Drawing.Size(120, 69)
        Me.btnSETTEI.TabIndex = 10208
        Me.btnSETTEI.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.picJYOKEN14_ON)
        Me.Panel4.Controls.Add(Me.picJYOKEN14_OFF)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.picJYOKEN13_ON)
        Me.Panel4.Controls.Add(Me.picJYOKEN13_OFF)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.picJYOKEN12_ON)
        Me.Panel4.Controls.Add(Me.picJYOKEN12_OFF)
        Me.Panel4.Controls.Add(Me.lblNASHI)
        Me.Panel4.Controls.Add(Me.picJYOKEN11_ON)
        Me.Panel4.Controls.Add(Me.picJYOKEN11_OFF)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(133, 323)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(505, 73)
        Me.Panel4.TabIndex = 10209
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(181, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 23)
        Me.Label11.TabIndex = 10254
        Me.Label11.Text = "負担金"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(397, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 23)
        Me.Label10.TabIndex = 10253
        Me.Label10.Text = "OTC一般品"
        '
        'picJYOKEN14_ON
        '
        Me.picJYOKEN14_ON.Image = CType(resources.GetObject("picJYOKEN14_ON.Image"), System.Drawing.Image)
        Me.picJYOKEN14_ON.Location = New System.Drawing.Point(360, 30)
        Me.picJYOKEN14_ON.Name = "picJYOKEN14_ON"
        Me.picJYOKEN14_ON.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN14_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN14_ON.TabIndex = 10252
        Me.picJYOKEN14_ON.TabStop = False
        Me.picJYOKEN14_ON.Visible = False
        Me.picJYOKEN14_ON.WaitOnLoad = True
        '
        'picJYOKEN14_OFF
        '
        Me.picJYOKEN14_OFF.Image = CType(resources.GetObject("picJYOKEN14_OFF.Image"), System.Drawing.Image)
        Me.picJYOKEN14_OFF.Location = New System.Drawing.Point(360, 30)
        Me.picJYOKEN14_OFF.Name = "picJYOKEN14_OFF"
        Me.picJYOKEN14_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN14_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN14_OFF.TabIndex = 10251
        Me.picJYOKEN14_OFF.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(292, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 23)
        Me.Label7.TabIndex = 10250
        Me.Label7.Text = "介護"
        '
        'picJYOKEN13_ON
        '
        Me.picJYOKEN13_ON.Image = CType(resources.GetObject("picJYOKEN13_ON.Image"), System.Drawing.Image)
        Me.picJYOKEN13_ON.Location = New System.Drawing.Point(255, 30)
        Me.picJYOKEN13_ON.Name = "picJYOKEN13_ON"
        Me.picJYOKEN13_ON.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN13_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN13_ON.TabIndex = 10249
        Me.picJYOKEN13_ON.TabStop = False
        Me.picJYOKEN13_ON.Visible = False
        Me.picJYOKEN13_ON.WaitOnLoad = True
        '
        'picJYOKEN13_OFF
        '
        Me.picJYOKEN13_OFF.Image = CType(resources.GetObject("picJYOKEN13_OFF.Image"), System.Drawing.Image)
        Me.picJYOKEN13_OFF.Location = New System.Drawing.Point(255, 30)
        Me.picJYOKEN13_OFF.Name = "picJYOKEN13_OFF"
        Me.picJYOKEN13_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN13_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN13_OFF.TabIndex = 10248
        Me.picJYOKEN13_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(182, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 23)
        Me.Label6.TabIndex = 10247
        Me.Label6.Text = "調剤"
        '
        'picJYOKEN12_ON
        '
        Me.picJYOKEN12_ON.Image = CType(resources.GetObject("picJYOKEN12_ON.Image"), System.Drawing.Image)
        Me.picJYOKEN12_ON.Location = New System.Drawing.Point(145, 30)
        Me.picJYOKEN12_ON.Name = "picJYOKEN12_ON"
        Me.picJYOKEN12_ON.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN12_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN12_ON.TabIndex = 10246
        Me.picJYOKEN12_ON.TabStop = False
        Me.picJYOKEN12_ON.Visible = False
        Me.picJYOKEN12_ON.WaitOnLoad = True
        '
        'picJYOKEN12_OFF
        '
        Me.picJYOKEN12_OFF.Image = CType(resources.GetObject("picJYOKEN12_OFF.Image"), System.Drawing.Image)
        Me.picJYOKEN12_OFF.Location = New System.Drawing.Point(145, 30)
        Me.picJYOKEN12_OFF.Name = "picJYOKEN12_OFF"
        Me.picJYOKEN12_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN12_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN12_OFF.TabIndex = 10245
        Me.picJYOKEN12_OFF.TabStop = False
        '
        'lblNASHI
        '
        Me.lblNASHI.AutoSize = True
        Me.lblNASHI.BackColor = System.Drawing.Color.Transparent
        Me.lblNASHI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNASHI.ForeColor = System.Drawing.Color.Black
        Me.lblNASHI.Location = New System.Drawing.Point(72, 34)
        Me.lblNASHI.Name = "lblNASHI"
        Me.lblNASHI.Size = New System.Drawing.Size(40, 23)
        Me.lblNASHI.TabIndex = 10244
        Me.lblNASHI.Text = "全て"
        '
        'picJYOKEN11_ON
        '
        Me.picJYOKEN11_ON.Image = CType(resources.GetObject("picJYOKEN11_ON.Image"), System.Drawing.Image)
        Me.picJYOKEN11_ON.Location = New System.Drawing.Point(35, 30)
        Me.picJYOKEN11_ON.Name = "picJYOKEN11_ON"
        Me.picJYOKEN11_ON.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN11_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN11_ON.TabIndex = 10243
        Me.picJYOKEN11_ON.TabStop = False
        Me.picJYOKEN11_ON.Visible = False
        Me.picJYOKEN11_ON.WaitOnLoad = True
        '
        'picJYOKEN11_OFF
        '
        Me.picJYOKEN11_OFF.Image = CType(resources.GetObject("picJYOKEN11_OFF.Image"), System.Drawing.Image)
        Me.picJYOKEN11_OFF.Location = New System.Drawing.Point(35, 30)
        Me.picJYOKEN11_OFF.Name = "picJYOKEN11_OFF"
        Me.picJYOKEN11_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picJYOKEN11_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN11_OFF.TabIndex = 10242
        Me.picJYOKEN11_OFF.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(7, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 28)
        Me.Label9.TabIndex = 10198
        Me.Label9.Text = "請求明細の選択"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCSVFILE
        '
        Me.btnCSVFILE.BackColor = System.Drawing.SystemColors.Control
        Me.btnCSVFILE.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCSVFILE.Image = CType(resources.GetObject("btnCSVFILE.Image"), System.Drawing.Image)
        Me.btnCSVFILE.Location = New System.Drawing.Point(229, 479)
        Me.btnCSVFILE.Name = "btnCSVFILE"
        Me.btnCSVFILE.Size = New System.Drawing.Size(120, 69)
        Me.btnCSVFILE.TabIndex = 10210
        Me.btnCSVFILE.UseVisualStyleBackColor = False
        Me.btnCSVFILE.Visible = False
        '
        'frm66売掛_請求書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(698, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCSVFILE)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btnSETTEI)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlKANJYA_SENTAKU)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSSTNAM)
        Me.Controls.Add(Me.lblSIMEYM)
        Me.Controls.Add(Me.lblSCODE)
        Me.Controls.Add(Me.lblSNAME)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.btnPREVIEW)
        Me.Controls.Add(Me.btnCANCEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm66売掛_請求書"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picJYOKEN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKANJYA_SENTAKU.ResumeLayout(False)
        Me.pnlKANJYA_SENTAKU.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.picJYOKEN14_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN14_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN13_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN13_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN12_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN12_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN11_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN11_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
