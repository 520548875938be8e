Partial Class frm23処方せん選択
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm23処方せん選択))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblDSPMODE1 = New System.Windows.Forms.Label()
        Me.lblPAGE = New System.Windows.Forms.Label()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnSENTAKU = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblHOKEN1 = New System.Windows.Forms.Label()
        Me.lblHOKEN2 = New System.Windows.Forms.Label()
        Me.lblHOKEN3 = New System.Windows.Forms.Label()
        Me.lblHOKEN4 = New System.Windows.Forms.Label()
        Me.lblHOKEN5 = New System.Windows.Forms.Label()
        Me.lblHOKEN6 = New System.Windows.Forms.Label()
        Me.lblHOKEN7 = New System.Windows.Forms.Label()
        Me.lblHOKEN8 = New System.Windows.Forms.Label()
        Me.lblHOKEN9 = New System.Windows.Forms.Label()
        Me.lblHOKEN10 = New System.Windows.Forms.Label()
        Me.pnlMEMO10 = New System.Windows.Forms.Panel()
        Me.picMEMO10 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO9 = New System.Windows.Forms.Panel()
        Me.picMEMO9 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO8 = New System.Windows.Forms.Panel()
        Me.picMEMO8 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO7 = New System.Windows.Forms.Panel()
        Me.picMEMO7 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO6 = New System.Windows.Forms.Panel()
        Me.picMEMO6 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO5 = New System.Windows.Forms.Panel()
        Me.picMEMO5 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO4 = New System.Windows.Forms.Panel()
        Me.picMEMO4 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO3 = New System.Windows.Forms.Panel()
        Me.picMEMO3 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO2 = New System.Windows.Forms.Panel()
        Me.picMEMO2 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO1 = New System.Windows.Forms.Panel()
        Me.picMEMO1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblHeaderKNO = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlTECYO1 = New System.Windows.Forms.Panel()
        Me.lblSANT1 = New System.Windows.Forms.Label()
        Me.picTECYO1 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO10 = New System.Windows.Forms.Panel()
        Me.lblSANT10 = New System.Windows.Forms.Label()
        Me.picTECYO10 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO9 = New System.Windows.Forms.Panel()
        Me.lblSANT9 = New System.Windows.Forms.Label()
        Me.picTECYO9 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO8 = New System.Windows.Forms.Panel()
        Me.lblSANT8 = New System.Windows.Forms.Label()
        Me.picTECYO8 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO7 = New System.Windows.Forms.Panel()
        Me.lblSANT7 = New System.Windows.Forms.Label()
        Me.picTECYO7 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO6 = New System.Windows.Forms.Panel()
        Me.lblSANT6 = New System.Windows.Forms.Label()
        Me.picTECYO6 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO5 = New System.Windows.Forms.Panel()
        Me.lblSANT5 = New System.Windows.Forms.Label()
        Me.picTECYO5 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO4 = New System.Windows.Forms.Panel()
        Me.lblSANT4 = New System.Windows.Forms.Label()
        Me.picTECYO4 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO3 = New System.Windows.Forms.Panel()
        Me.lblSANT3 = New System.Windows.Forms.Label()
        Me.picTECYO3 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO2 = New System.Windows.Forms.Panel()
        Me.lblSANT2 = New System.Windows.Forms.Label()
        Me.picTECYO2 = New System.Windows.Forms.PictureBox()
        Me.lblNAMKA1 = New System.Windows.Forms.Label()
        Me.lblNAMKA2 = New System.Windows.Forms.Label()
        Me.lblNAMKA3 = New System.Windows.Forms.Label()
        Me.lblNAMKA4 = New System.Windows.Forms.Label()
        Me.lblNAMKA5 = New System.Windows.Forms.Label()
        Me.lblNAMKA6 = New System.Windows.Forms.Label()
        Me.lblNAMKA7 = New System.Windows.Forms.Label()
        Me.lblNAMKA8 = New System.Windows.Forms.Label()
        Me.lblNAMKA9 = New System.Windows.Forms.Label()
        Me.lblNAMKA10 = New System.Windows.Forms.Label()
        Me.lblKEIJO1 = New System.Windows.Forms.Label()
        Me.lblKEIJO2 = New System.Windows.Forms.Label()
        Me.lblKEIJO3 = New System.Windows.Forms.Label()
        Me.lblKEIJO4 = New System.Windows.Forms.Label()
        Me.lblKEIJO5 = New System.Windows.Forms.Label()
        Me.lblKEIJO6 = New System.Windows.Forms.Label()
        Me.lblKEIJO7 = New System.Windows.Forms.Label()
        Me.lblKEIJO8 = New System.Windows.Forms.Label()
        Me.lblKEIJO9 = New System.Windows.Forms.Label()
        Me.lblKEIJO10 = New System.Windows.Forms.Label()
        Me.lblBIKOU1 = New System.Windows.Forms.Label()
        Me.lblBIKOU2 = New System.Windows.Forms.Label()
        Me.lblBIKOU3 = New System.Windows.Forms.Label()
        Me.lblBIKOU4 = New System.Windows.Forms.Label()
        Me.lblBIKOU5 = New System.Windows.Forms.Label()
        Me.lblBIKOU6 = New System.Windows.Forms.Label()
        Me.lblBIKOU7 = New System.Windows.Forms.Label()
        Me.lblBIKOU8 = New System.Windows.Forms.Label()
        Me.lblBIKOU9 = New System.Windows.Forms.Label()
        Me.lblBIKOU10 = New System.Windows.Forms.Label()
        Me.lblSEXKB1 = New System.Windows.Forms.Label()
        Me.lblSEXKB2 = New System.Windows.Forms.Label()
        Me.lblSEXKB3 = New System.Windows.Forms.Label()
        Me.lblSEXKB4 = New System.Windows.Forms.Label()
        Me.lblSEXKB5 = New System.Windows.Forms.Label()
        Me.lblSEXKB6 = New System.Windows.Forms.Label()
        Me.lblSEXKB7 = New System.Windows.Forms.Label()
        Me.lblSEXKB8 = New System.Windows.Forms.Label()
        Me.lblSEXKB9 = New System.Windows.Forms.Label()
        Me.lblSEXKB10 = New System.Windows.Forms.Label()
        Me.lblUKENO1 = New System.Windows.Forms.Label()
        Me.lblKANID1 = New System.Windows.Forms.Label()
        Me.lblKANNA1 = New System.Windows.Forms.Label()
        Me.lblBADAY1 = New System.Windows.Forms.Label()
        Me.lblCYODT1 = New System.Windows.Forms.Label()
        Me.lblMISYU1 = New System.Windows.Forms.Label()
        Me.lblUKENO2 = New System.Windows.Forms.Label()
        Me.lblKANID2 = New System.Windows.Forms.Label()
        Me.lblKANNA2 = New System.Windows.Forms.Label()
        Me.lblBADAY2 = New System.Windows.Forms.Label()
        Me.lblCYODT2 = New System.Windows.Forms.Label()
        Me.lblMISYU2 = New System.Windows.Forms.Label()
        Me.lblUKENO3 = New System.Windows.Forms.Label()
        Me.lblKANID3 = New System.Windows.Forms.Label()
        Me.lblKANNA3 = New System.Windows.Forms.Label()
        Me.lblBADAY3 = New System.Windows.Forms.Label()
        Me.lblCYODT3 = New System.Windows.Forms.Label()
        Me.lblMISYU3 = New System.Windows.Forms.Label()
        Me.lblUKENO4 = New System.Windows.Forms.Label()
        Me.lblKANID4 = New System.Windows.Forms.Label()
        Me.lblKANNA4 = New System.Windows.Forms.Label()
        Me.lblBADAY4 = New System.Windows.Forms.Label()
        Me.lblCYODT4 = New System.Windows.Forms.Label()
        Me.lblMISYU4 = New System.Windows.Forms.Label()
        Me.lblUKENO5 = New System.Windows.Forms.Label()
        Me.lblKANID5 = New System.Windows.Forms.Label()
        Me.lblKANNA5 = New System.Windows.Forms.Label()
        Me.lblBADAY5 = New System.Windows.Forms.Label()
        Me.lblCYODT5 = New System.Windows.Forms.Label()
        Me.lblMISYU5 = New System.Windows.Forms.Label()
        Me.lblUKENO6 = New System.Windows.Forms.Label()
        Me.lblKANID6 = New System.Windows.Forms.Label()
        Me.lblKANNA6 = New System.Windows.Forms.Label()
        Me.lblBADAY6 = New System.Windows.Forms.Label()
        Me.lblCYODT6 = New System.Windows.Forms.Label()
        Me.lblMISYU6 = New System.Windows.Forms.Label()
        Me.lblUKENO7 = New System.Windows.Forms.Label()
        Me.lblKANID7 = New System.Windows.Forms.Label()
        Me.lblKANNA7 = New System.Windows.Forms.Label()
        Me.lblBADAY7 = New System.Windows.Forms.Label()
        Me.lblCYODT7 = New System.Windows.Forms.Label()
        Me.lblMISYU7 = New System.Windows.Forms.Label()
        Me.lblUKENO8 = New System.Windows.Forms.Label()
        Me.lblKANID8 = New System.Windows.Forms.Label()
        Me.lblKANNA8 = New System.Windows.Forms.Label()
        Me.lblBADAY8 = New System.Windows.Forms.Label()
        Me.lblCYODT8 = New System.Windows.Forms.Label()
        Me.lblMISYU8 = New System.Windows.Forms.Label()
        Me.lblUKENO9 = New System.Windows.Forms.Label()
        Me.lblKANID9 = New System.Windows.Forms.Label()
        Me.lblKANNA9 = New System.Windows.Forms.Label()
        Me.lblBADAY9 = New System.Windows.Forms.Label()
        Me.lblCYODT9 = New System.Windows.Forms.Label()
        Me.lblMISYU9 = New System.Windows.Forms.Label()
        Me.lblUKENO10 = New System.Windows.Forms.Label()
        Me.lblKANID10 = New System.Windows.Forms.Label()
        Me.lblKANNA10 = New System.Windows.Forms.Label()
        Me.lblBADAY10 = New System.Windows.Forms.Label()
        Me.lblCYODT10 = New System.Windows.Forms.Label()
        Me.lblMISYU10 = New System.Windows.Forms.Label()
        Me.lblNAMBK1 = New System.Windows.Forms.Label()
        Me.lblNAMBK2 = New System.Windows.Forms.Label()
        Me.lblNAMBK3 = New System.Windows.Forms.Label()
        Me.lblNAMBK4 = New System.Windows.Forms.Label()
        Me.lblNAMBK5 = New System.Windows.Forms.Label()
        Me.lblNAMBK6 = New System.Windows.Forms.Label()
        Me.lblNAMBK7 = New System.Windows.Forms.Label()
        Me.lblNAMBK8 = New System.Windows.Forms.Label()
        Me.lblNAMBK9 = New System.Windows.Forms.Label()
        Me.lblNAMBK10 = New System.Windows.Forms.Label()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.picNYUKIN_ON = New System.Windows.Forms.PictureBox()
        Me.picNYUKIN_OFF = New System.Windows.Forms.PictureBox()
        Me.lblMEMO = New System.Windows.Forms.Label()
        Me.pnlMEMOMSG = New System.Windows.Forms.Panel()
        Me.lblEND = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.timMEMO = New System.Windows.Forms.Timer(Me.components)
        Me.picSANT_OFF = New System.Windows.Forms.PictureBox()
        Me.picSANT_ON = New System.Windows.Forms.PictureBox()
        Me.btnICHIBU = New System.Windows.Forms.Button()
        Me.btnGOUKEI = New System.Windows.Forms.Button()
        Me.lblKAKE = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pnlMEMO10.SuspendLayout()
        CType(Me.picMEMO10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO9.SuspendLayout()
        CType(Me.picMEMO9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO8.SuspendLayout()
        CType(Me.picMEMO8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO7.SuspendLayout()
        CType(Me.picMEMO7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO6.SuspendLayout()
        CType(Me.picMEMO6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO5.SuspendLayout()
        CType(Me.picMEMO5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO4.SuspendLayout()
        CType(Me.picMEMO4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO3.SuspendLayout()
        CType(Me.picMEMO3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO2.SuspendLayout()
        CType(Me.picMEMO2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO1.SuspendLayout()
        CType(Me.picMEMO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO1.SuspendLayout()
        CType(Me.picTECYO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO10.SuspendLayout()
        CType(Me.picTECYO10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO9.SuspendLayout()
        CType(Me.picTECYO9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO8.SuspendLayout()
        CType(Me.picTECYO8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO7.SuspendLayout()
        CType(Me.picTECYO7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO6.SuspendLayout()
        CType(Me.picTECYO6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO5.SuspendLayout()
        CType(Me.picTECYO5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO4.SuspendLayout()
        CType(Me.picTECYO4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO3.SuspendLayout()
        CType(Me.picTECYO3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO2.SuspendLayout()
        CType(Me.picTECYO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNYUKIN_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNYUKIN_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMOMSG.SuspendLayout()
        CType(Me.picSANT_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSANT_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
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
        'lblDSPMODE1
        '
        Me.lblDSPMODE1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblDSPMODE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDSPMODE1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDSPMODE1.Location = New System.Drawing.Point(16, 67)
        Me.lblDSPMODE1.Name = "lblDSPMODE1"
        Me.lblDSPMODE1.Size = New System.Drawing.Size(298, 53)
        Me.lblDSPMODE1.TabIndex = 4480
        Me.lblDSPMODE1.Text = "選択した調剤負担金一覧"
        Me.lblDSPMODE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPAGE
        '
        Me.lblPAGE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPAGE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE.ForeColor = System.Drawing.Color.Black
        Me.lblPAGE.Location = New System.Drawing.Point(677, 76)
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Size = New System.Drawing.Size(125, 37)
        Me.lblPAGE.TabIndex = 4478
        Me.lblPAGE.Text = "1 / 2"
        Me.lblPAGE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.Color.LightBlue
        Me.btnDOWN.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(825, 66)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(80, 53)
        Me.btnDOWN.TabIndex = 4477
        Me.btnDOWN.Text = "▼"
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.Color.LightBlue
        Me.btnUP.Enabled = False
        Me.btnUP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Location = New System.Drawing.Point(917, 66)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(80, 53)
        Me.btnUP.TabIndex = 4476
        Me.btnUP.Text = "▲"
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1366, 50)
        Me.Panel1.TabIndex = 4475
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1316, 5)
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
        Me.lblTITLE.Size = New System.Drawing.Size(292, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "調剤負担金照会"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(1088, 635)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 1
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnSENTAKU
        '
        Me.btnSENTAKU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSENTAKU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSENTAKU.Image = CType(resources.GetObject("btnSENTAKU.Image"), System.Drawing.Image)
        Me.btnSENTAKU.Location = New System.Drawing.Point(1220, 635)
        Me.btnSENTAKU.Name = "btnSENTAKU"
        Me.btnSENTAKU.Size = New System.Drawing.Size(120, 70)
        Me.btnSENTAKU.TabIndex = 0
        Me.btnSENTAKU.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.lblHOKEN1)
        Me.Panel4.Controls.Add(Me.lblHOKEN2)
        Me.Panel4.Controls.Add(Me.lblHOKEN3)
        Me.Panel4.Controls.Add(Me.lblHOKEN4)
        Me.Panel4.Controls.Add(Me.lblHOKEN5)
        Me.Panel4.Controls.Add(Me.lblHOKEN6)
        Me.Panel4.Controls.Add(Me.lblHOKEN7)
        Me.Panel4.Controls.Add(Me.lblHOKEN8)
        Me.Panel4.Controls.Add(Me.lblHOKEN9)
        Me.Panel4.Controls.Add(Me.lblHOKEN10)
        Me.Panel4.Controls.Add(Me.pnlMEMO10)
        Me.Panel4.Controls.Add(Me.pnlMEMO9)
        Me.Panel4.Controls.Add(Me.pnlMEMO8)
        Me.Panel4.Controls.Add(Me.pnlMEMO7)
        Me.Panel4.Controls.Add(Me.pnlMEMO6)
        Me.Panel4.Controls.Add(Me.pnlMEMO5)
        Me.Panel4.Controls.Add(Me.pnlMEMO4)
        Me.Panel4.Controls.Add(Me.pnlMEMO3)
        Me.Panel4.Controls.Add(Me.pnlMEMO2)
        Me.Panel4.Controls.Add(Me.pnlMEMO1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.lblHeaderKNO)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.pnlTECYO1)
        Me.Panel4.Controls.Add(Me.pnlTECYO10)
        Me.Panel4.Controls.Add(Me.pnlTECYO9)
        Me.Panel4.Controls.Add(Me.pnlTECYO8)
        Me.Panel4.Controls.Add(Me.pnlTECYO7)
        Me.Panel4.Controls.Add(Me.pnlTECYO6)
        Me.Panel4.Controls.Add(Me.pnlTECYO5)
        Me.Panel4.Controls.Add(Me.pnlTECYO4)
        Me.Panel4.Controls.Add(Me.pnlTECYO3)
        Me.Panel4.Controls.Add(Me.pnlTECYO2)
        Me.Panel4.Controls.Add(Me.lblNAMKA1)
        Me.Panel4.Controls.Add(Me.lblNAMKA2)
        Me.Panel4.Controls.Add(Me.lblNAMKA3)
        Me.Panel4.Controls.Add(Me.lblNAMKA4)
        Me.Panel4.Controls.Add(Me.lblNAMKA5)
        Me.Panel4.Controls.Add(Me.lblNAMKA6)
        Me.Panel4.Controls.Add(Me.lblNAMKA7)
        Me.Panel4.Controls.Add(Me.lblNAMKA8)
        Me.Panel4.Controls.Add(Me.lblNAMKA9)
        Me.Panel4.Controls.Add(Me.lblNAMKA10)
        Me.Panel4.Controls.Add(Me.lblKEIJO1)
        Me.Panel4.Controls.Add(Me.lblKEIJO2)
        Me.Panel4.Controls.Add(Me.lblKEIJO3)
        Me.Panel4.Controls.Add(Me.lblKEIJO4)
        Me.Panel4.Controls.Add(Me.lblKEIJO5)
        Me.Panel4.Controls.Add(Me.lblKEIJO6)
        Me.Panel4.Controls.Add(Me.lblKEIJO7)
        Me.Panel4.Controls.Add(Me.lblKEIJO8)
        Me.Panel4.Controls.Add(Me.lblKEIJO9)
        Me.Panel4.Controls.Add(Me.lblKEIJO10)
        Me.Panel4.Controls.Add(Me.lblBIKOU1)
        Me.Panel4.Controls.Add(Me.lblBIKOU2)
        Me.Panel4.Controls.Add(Me.lblBIKOU3)
        Me.Panel4.Controls.Add(Me.lblBIKOU4)
        Me.Panel4.Controls.Add(Me.lblBIKOU5)
        Me.Panel4.Controls.Add(Me.lblBIKOU6)
        Me.Panel4.Controls.Add(Me.lblBIKOU7)
        Me.Panel4.Controls.Add(Me.lblBIKOU8)
        Me.Panel4.Controls.Add(Me.lblBIKOU9)
        Me.Panel4.Controls.Add(Me.lblBIKOU10)
        Me.Panel4.Controls.Add(Me.lblSEXKB1)
        Me.Panel4.Controls.Add(Me.lblSEXKB2)
        Me.Panel4.Controls.Add(Me.lblSEXKB3)
        Me.Panel4.Controls.Add(Me.lblSEXKB4)
        Me.Panel4.Controls.Add(Me.lblSEXKB5)
        Me.Panel4.Controls.Add(Me.lblSEXKB6)
        Me.Panel4.Controls.Add(Me.lblSEXKB7)
        Me.Panel4.Controls.Add(Me.lblSEXKB8)
        Me.Panel4.Controls.Add(Me.lblSEXKB9)
        Me.Panel4.Controls.Add(Me.lblSEXKB10)
        Me.Panel4.Controls.Add(Me.lblUKENO1)
        Me.Panel4.Controls.Add(Me.lblKANID1)
        Me.Panel4.Controls.Add(Me.lblKANNA1)
        Me.Panel4.Controls.Add(Me.lblBADAY1)
        Me.Panel4.Controls.Add(Me.lblCYODT1)
        Me.Panel4.Controls.Add(Me.lblMISYU1)
        Me.Panel4.Controls.Add(Me.lblUKENO2)
        Me.Panel4.Controls.Add(Me.lblKANID2)
        Me.Panel4.Controls.Add(Me.lblKANNA2)
        Me.Panel4.Controls.Add(Me.lblBADAY2)
        Me.Panel4.Controls.Add(Me.lblCYODT2)
        Me.Panel4.Controls.Add(Me.lblMISYU2)
        Me.Panel4.Controls.Add(Me.lblUKENO3)
        Me.Panel4.Controls.Add(Me.lblKANID3)
        Me.Panel4.Controls.Add(Me.lblKANNA3)
        Me.Panel4.Controls.Add(Me.lblBADAY3)
        Me.Panel4.Controls.Add(Me.lblCYODT3)
        Me.Panel4.Controls.Add(Me.lblMISYU3)
        Me.Panel4.Controls.Add(Me.lblUKENO4)
        Me.Panel4.Controls.Add(Me.lblKANID4)
        Me.Panel4.Controls.Add(Me.lblKANNA4)
        Me.Panel4.Controls.Add(Me.lblBADAY4)
        Me.Panel4.Controls.Add(Me.lblCYODT4)
        Me.Panel4.Controls.Add(Me.lblMISYU4)
        Me.Panel4.Controls.Add(Me.lblUKENO5)
        Me.Panel4.Controls.Add(Me.lblKANID5)
        Me.Panel4.Controls.Add(Me.lblKANNA5)
        Me.Panel4.Controls.Add(Me.lblBADAY5)
        Me.Panel4.Controls.Add(Me.lblCYODT5)
        Me.Panel4.Controls.Add(Me.lblMISYU5)
        Me.Panel4.Controls.Add(Me.lblUKENO6)
        Me.Panel4.Controls.Add(Me.lblKANID6)
        Me.Panel4.Controls.Add(Me.lblKANNA6)
        Me.Panel4.Controls.Add(Me.lblBADAY6)
        Me.Panel4.Controls.Add(Me.lblCYODT6)
        Me.Panel4.Controls.Add(Me.lblMISYU6)
        Me.Panel4.Controls.Add(Me.lblUKENO7)
        Me.Panel4.Controls.Add(Me.lblKANID7)
        Me.Panel4.Controls.Add(Me.lblKANNA7)
        Me.Panel4.Controls.Add(Me.lblBADAY7)
        Me.Panel4.Controls.Add(Me.lblCYODT7)
        Me.Panel4.Controls.Add(Me.lblMISYU7)
        Me.Panel4.Controls.Add(Me.lblUKENO8)
        Me.Panel4.Controls.Add(Me.lblKANID8)
        Me.Panel4.Controls.Add(Me.lblKANNA8)
        Me.Panel4.Controls.Add(Me.lblBADAY8)
        Me.Panel4.Controls.Add(Me.lblCYODT8)
        Me.Panel4.Controls.Add(Me.lblMISYU8)
        Me.Panel4.Controls.Add(Me.lblUKENO9)
        Me.Panel4.Controls.Add(Me.lblKANID9)
        Me.Panel4.Controls.Add(Me.lblKANNA9)
        Me.Panel4.Controls.Add(Me.lblBADAY9)
        Me.Panel4.Controls.Add(Me.lblCYODT9)
        Me.Panel4.Controls.Add(Me.lblMISYU9)
        Me.Panel4.Controls.Add(Me.lblUKENO10)
        Me.Panel4.Controls.Add(Me.lblKANID10)
        Me.Panel4.Controls.Add(Me.lblKANNA10)
        Me.Panel4.Controls.Add(Me.lblBADAY10)
        Me.Panel4.Controls.Add(Me.lblCYODT10)
        Me.Panel4.Controls.Add(Me.lblMISYU10)
        Me.Panel4.Controls.Add(Me.lblNAMBK1)
        Me.Panel4.Controls.Add(Me.lblNAMBK2)
        Me.Panel4.Controls.Add(Me.lblNAMBK3)
        Me.Panel4.Controls.Add(Me.lblNAMBK4)
        Me.Panel4.Controls.Add(Me.lblNAMBK5)
        Me.Panel4.Controls.Add(Me.lblNAMBK6)
        Me.Panel4.Controls.Add(Me.lblNAMBK7)
        Me.Panel4.Controls.Add(Me.lblNAMBK8)
        Me.Panel4.Controls.Add(Me.lblNAMBK9)
        Me.Panel4.Controls.Add(Me.lblNAMBK10)
        Me.Panel4.Location = New System.Drawing.Point(16, 128)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(993, 567)
        Me.Panel4.TabIndex = 10163
        '
        'lblHOKEN1
        '
        Me.lblHOKEN1.BackColor = System.Drawing.Color.White
        Me.lblHOKEN1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN1.Location = New System.Drawing.Point(412, 28)
        Me.lblHOKEN1.Name = "lblHOKEN1"
        Me.lblHOKEN1.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN1.TabIndex = 10221
        Me.lblHOKEN1.Text = "社保"
        Me.lblHOKEN1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN2
        '
        Me.lblHOKEN2.BackColor = System.Drawing.Color.White
        Me.lblHOKEN2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN2.Location = New System.Drawing.Point(412, 81)
        Me.lblHOKEN2.Name = "lblHOKEN2"
        Me.lblHOKEN2.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN2.TabIndex = 10220
        Me.lblHOKEN2.Text = "社保"
        Me.lblHOKEN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN3
        '
        Me.lblHOKEN3.BackColor = System.Drawing.Color.White
        Me.lblHOKEN3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN3.Location = New System.Drawing.Point(412, 135)
        Me.lblHOKEN3.Name = "lblHOKEN3"
        Me.lblHOKEN3.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN3.TabIndex = 10219
        Me.lblHOKEN3.Text = "社保"
        Me.lblHOKEN3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN4
        '
        Me.lblHOKEN4.BackColor = System.Drawing.Color.White
        Me.lblHOKEN4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN4.Location = New System.Drawing.Point(412, 189)
        Me.lblHOKEN4.Name = "lblHOKEN4"
        Me.lblHOKEN4.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN4.TabIndex = 10218
        Me.lblHOKEN4.Text = "社保"
        Me.lblHOKEN4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN5
        '
        Me.lblHOKEN5.BackColor = System.Drawing.Color.White
        Me.lblHOKEN5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN5.Location = New System.Drawing.Point(412, 243)
        Me.lblHOKEN5.Name = "lblHOKEN5"
        Me.lblHOKEN5.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN5.TabIndex = 10217
        Me.lblHOKEN5.Text = "社保"
        Me.lblHOKEN5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN6
        '
        Me.lblHOKEN6.BackColor = System.Drawing.Color.White
        Me.lblHOKEN6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN6.Location = New System.Drawing.Point(412, 297)
        Me.lblHOKEN6.Name = "lblHOKEN6"
        Me.lblHOKEN6.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN6.TabIndex = 10216
        Me.lblHOKEN6.Text = "社保"
        Me.lblHOKEN6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN7
        '
        Me.lblHOKEN7.BackColor = System.Drawing.Color.White
        Me.lblHOKEN7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN7.Location = New System.Drawing.Point(412, 351)
        Me.lblHOKEN7.Name = "lblHOKEN7"
        Me.lblHOKEN7.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN7.TabIndex = 10215
        Me.lblHOKEN7.Text = "社保"
        Me.lblHOKEN7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN8
        '
        Me.lblHOKEN8.BackColor = System.Drawing.Color.White
        Me.lblHOKEN8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN8.Location = New System.Drawing.Point(412, 405)
        Me.lblHOKEN8.Name = "lblHOKEN8"
        Me.lblHOKEN8.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN8.TabIndex = 10214
        Me.lblHOKEN8.Text = "社保"
        Me.lblHOKEN8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN9
        '
        Me.lblHOKEN9.BackColor = System.Drawing.Color.White
        Me.lblHOKEN9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN9.Location = New System.Drawing.Point(412, 458)
        Me.lblHOKEN9.Name = "lblHOKEN9"
        Me.lblHOKEN9.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN9.TabIndex = 10213
        Me.lblHOKEN9.Text = "社保"
        Me.lblHOKEN9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN10
        '
        Me.lblHOKEN10.BackColor = System.Drawing.Color.White
        Me.lblHOKEN10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN10.Location = New System.Drawing.Point(412, 513)
        Me.lblHOKEN10.Name = "lblHOKEN10"
        Me.lblHOKEN10.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN10.TabIndex = 10212
        Me.lblHOKEN10.Text = "社保"
        Me.lblHOKEN10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMEMO10
        '
        Me.pnlMEMO10.Controls.Add(Me.picMEMO10)
        Me.pnlMEMO10.Location = New System.Drawing.Point(956, 520)
        Me.pnlMEMO10.Name = "pnlMEMO10"
        Me.pnlMEMO10.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO10.TabIndex = 10190
        '
        'picMEMO10
        '
        Me.picMEMO10.Image = CType(resources.GetObject("picMEMO10.Image"), System.Drawing.Image)
        Me.picMEMO10.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO10.Name = "picMEMO10"
        Me.picMEMO10.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO10.TabIndex = 1
        Me.picMEMO10.TabStop = False
        '
        'pnlMEMO9
        '
        Me.pnlMEMO9.Controls.Add(Me.picMEMO9)
        Me.pnlMEMO9.Location = New System.Drawing.Point(956, 466)
        Me.pnlMEMO9.Name = "pnlMEMO9"
        Me.pnlMEMO9.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO9.TabIndex = 10191
        '
        'picMEMO9
        '
        Me.picMEMO9.Image = CType(resources.GetObject("picMEMO9.Image"), System.Drawing.Image)
        Me.picMEMO9.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO9.Name = "picMEMO9"
        Me.picMEMO9.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO9.TabIndex = 1
        Me.picMEMO9.TabStop = False
        '
        'pnlMEMO8
        '
        Me.pnlMEMO8.Controls.Add(Me.picMEMO8)
        Me.pnlMEMO8.Location = New System.Drawing.Point(956, 412)
        Me.pnlMEMO8.Name = "pnlMEMO8"
        Me.pnlMEMO8.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO8.TabIndex = 10192
        '
        'picMEMO8
        '
        Me.picMEMO8.Image = CType(resources.GetObject("picMEMO8.Image"), System.Drawing.Image)
        Me.picMEMO8.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO8.Name = "picMEMO8"
        Me.picMEMO8.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO8.TabIndex = 1
        Me.picMEMO8.TabStop = False
        '
        'pnlMEMO7
        '
        Me.pnlMEMO7.Controls.Add(Me.picMEMO7)
        Me.pnlMEMO7.Location = New System.Drawing.Point(956, 358)
        Me.pnlMEMO7.Name = "pnlMEMO7"
        Me.pnlMEMO7.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO7.TabIndex = 10193
        '
        'picMEMO7
        '
        Me.picMEMO7.Image = CType(resources.GetObject("picMEMO7.Image"), System.Drawing.Image)
        Me.picMEMO7.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO7.Name = "picMEMO7"
        Me.picMEMO7.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO7.TabIndex = 1
        Me.picMEMO7.TabStop = False
        '
        'pnlMEMO6
        '
        Me.pnlMEMO6.Controls.Add(Me.picMEMO6)
        Me.pnlMEMO6.Location = New System.Drawing.Point(956, 304)
        Me.pnlMEMO6.Name = "pnlMEMO6"
        Me.pnlMEMO6.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO6.TabIndex = 10194
        '
        'picMEMO6
        '
        Me.picMEMO6.Image = CType(resources.GetObject("picMEMO6.Image"), System.Drawing.Image)
        Me.picMEMO6.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO6.Name = "picMEMO6"
        Me.picMEMO6.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO6.TabIndex = 1
        Me.picMEMO6.TabStop = False
        '
        'pnlMEMO5
        '
        Me.pnlMEMO5.Controls.Add(Me.picMEMO5)
        Me.pnlMEMO5.Location = New System.Drawing.Point(956, 250)
        Me.pnlMEMO5.Name = "pnlMEMO5"
        Me.pnlMEMO5.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO5.TabIndex = 10195
        '
        'picMEMO5
        '
        Me.picMEMO5.Image = CType(resources.GetObject("picMEMO5.Image"), System.Drawing.Image)
        Me.picMEMO5.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO5.Name = "picMEMO5"
        Me.picMEMO5.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO5.TabIndex = 1
        Me.picMEMO5.TabStop = False
        '
        'pnlMEMO4
        '
        Me.pnlMEMO4.Controls.Add(Me.picMEMO4)
        Me.pnlMEMO4.Location = New System.Drawing.Point(956, 196)
        Me.pnlMEMO4.Name = "pnlMEMO4"
        Me.pnlMEMO4.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO4.TabIndex = 10196
        '
        'picMEMO4
        '
        Me.picMEMO4.Image = CType(resources.GetObject("picMEMO4.Image"), System.Drawing.Image)
        Me.picMEMO4.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO4.Name = "picMEMO4"
        Me.picMEMO4.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO4.TabIndex = 1
        Me.picMEMO4.TabStop = False
        '
        'pnlMEMO3
        '
        Me.pnlMEMO3.Controls.Add(Me.picMEMO3)
        Me.pnlMEMO3.Location = New System.Drawing.Point(956, 142)
        Me.pnlMEMO3.Name = "pnlMEMO3"
        Me.pnlMEMO3.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO3.TabIndex = 10189
        '
        'picMEMO3
        '
        Me.picMEMO3.Image = CType(resources.GetObject("picMEMO3.Image"), System.Drawing.Image)
        Me.picMEMO3.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO3.Name = "picMEMO3"
        Me.picMEMO3.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO3.TabIndex = 1
        Me.picMEMO3.TabStop = False
        '
        'pnlMEMO2
        '
        Me.pnlMEMO2.Controls.Add(Me.picMEMO2)
        Me.pnlMEMO2.Location = New System.Drawing.Point(956, 88)
        Me.pnlMEMO2.Name = "pnlMEMO2"
        Me.pnlMEMO2.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO2.TabIndex = 10188
        '
        'picMEMO2
        '
        Me.picMEMO2.Image = CType(resources.GetObject("picMEMO2.Image"), System.Drawing.Image)
        Me.picMEMO2.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO2.Name = "picMEMO2"
        Me.picMEMO2.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO2.TabIndex = 1
        Me.picMEMO2.TabStop = False
        '
        'pnlMEMO1
        '
        Me.pnlMEMO1.Controls.Add(Me.picMEMO1)
        Me.pnlMEMO1.Location = New System.Drawing.Point(956, 34)
        Me.pnlMEMO1.Name = "pnlMEMO1"
        Me.pnlMEMO1.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO1.TabIndex = 10187
        '
        'picMEMO1
        '
        Me.picMEMO1.Image = CType(resources.GetObject("picMEMO1.Image"), System.Drawing.Image)
        Me.picMEMO1.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO1.Name = "picMEMO1"
        Me.picMEMO1.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO1.TabIndex = 0
        Me.picMEMO1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(802, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 24)
        Me.Label1.TabIndex = 10186
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(683, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 24)
        Me.Label29.TabIndex = 3939
        Me.Label29.Text = "過去未収額"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(842, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 24)
        Me.Label17.TabIndex = 3928
        Me.Label17.Text = "施設名"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 24)
        Me.Label9.TabIndex = 3886
        Me.Label9.Text = "調剤日"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(232, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(220, 24)
        Me.Label11.TabIndex = 3884
        Me.Label11.Text = "氏　　名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(485, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 24)
        Me.Label12.TabIndex = 3885
        Me.Label12.Text = "生年月日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(564, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 24)
        Me.Label24.TabIndex = 3887
        Me.Label24.Text = "本日未収金額"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderKNO
        '
        Me.lblHeaderKNO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHeaderKNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeaderKNO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHeaderKNO.ForeColor = System.Drawing.Color.Black
        Me.lblHeaderKNO.Location = New System.Drawing.Point(143, 0)
        Me.lblHeaderKNO.Name = "lblHeaderKNO"
        Me.lblHeaderKNO.Size = New System.Drawing.Size(90, 24)
        Me.lblHeaderKNO.TabIndex = 3883
        Me.lblHeaderKNO.Text = "患者番号"
        Me.lblHeaderKNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(80, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 24)
        Me.Label7.TabIndex = 3906
        Me.Label7.Text = "受付番号"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(447, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 24)
        Me.Label5.TabIndex = 3917
        Me.Label5.Text = "性別"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTECYO1
        '
        Me.pnlTECYO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO1.Controls.Add(Me.lblSANT1)
        Me.pnlTECYO1.Controls.Add(Me.picTECYO1)
        Me.pnlTECYO1.Location = New System.Drawing.Point(802, 25)
        Me.pnlTECYO1.Name = "pnlTECYO1"
        Me.pnlTECYO1.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO1.TabIndex = 10185
        '
        'lblSANT1
        '
        Me.lblSANT1.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT1.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT1.Name = "lblSANT1"
        Me.lblSANT1.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT1.TabIndex = 10197
        Me.lblSANT1.Text = "+999"
        Me.lblSANT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO1
        '
        Me.picTECYO1.Image = CType(resources.GetObject("picTECYO1.Image"), System.Drawing.Image)
        Me.picTECYO1.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO1.Name = "picTECYO1"
        Me.picTECYO1.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO1.TabIndex = 10175
        Me.picTECYO1.TabStop = False
        '
        'pnlTECYO10
        '
        Me.pnlTECYO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO10.Controls.Add(Me.lblSANT10)
        Me.pnlTECYO10.Controls.Add(Me.picTECYO10)
        Me.pnlTECYO10.Location = New System.Drawing.Point(802, 511)
        Me.pnlTECYO10.Name = "pnlTECYO10"
        Me.pnlTECYO10.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO10.TabIndex = 10184
        '
        'lblSANT10
        '
        Me.lblSANT10.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT10.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT10.Name = "lblSANT10"
        Me.lblSANT10.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT10.TabIndex = 10206
        Me.lblSANT10.Text = "+99"
        Me.lblSANT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO10
        '
        Me.picTECYO10.Image = CType(resources.GetObject("picTECYO10.Image"), System.Drawing.Image)
        Me.picTECYO10.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO10.Name = "picTECYO10"
        Me.picTECYO10.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO10.TabIndex = 3982
        Me.picTECYO10.TabStop = False
        '
        'pnlTECYO9
        '
        Me.pnlTECYO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO9.Controls.Add(Me.lblSANT9)
        Me.pnlTECYO9.Controls.Add(Me.picTECYO9)
        Me.pnlTECYO9.Location = New System.Drawing.Point(802, 457)
        Me.pnlTECYO9.Name = "pnlTECYO9"
        Me.pnlTECYO9.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO9.TabIndex = 10183
        '
        'lblSANT9
        '
        Me.lblSANT9.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT9.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT9.Name = "lblSANT9"
        Me.lblSANT9.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT9.TabIndex = 10205
        Me.lblSANT9.Text = "+99"
        Me.lblSANT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO9
        '
        Me.picTECYO9.Image = CType(resources.GetObject("picTECYO9.Image"), System.Drawing.Image)
        Me.picTECYO9.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO9.Name = "picTECYO9"
        Me.picTECYO9.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO9.TabIndex = 3982
        Me.picTECYO9.TabStop = False
        '
        'pnlTECYO8
        '
        Me.pnlTECYO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO8.Controls.Add(Me.lblSANT8)
        Me.pnlTECYO8.Controls.Add(Me.picTECYO8)
        Me.pnlTECYO8.Location = New System.Drawing.Point(802, 403)
        Me.pnlTECYO8.Name = "pnlTECYO8"
        Me.pnlTECYO8.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO8.TabIndex = 10182
        '
        'lblSANT8
        '
        Me.lblSANT8.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT8.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT8.Name = "lblSANT8"
        Me.lblSANT8.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT8.TabIndex = 10204
        Me.lblSANT8.Text = "+99"
        Me.lblSANT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO8
        '
        Me.picTECYO8.Image = CType(resources.GetObject("picTECYO8.Image"), System.Drawing.Image)
        Me.picTECYO8.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO8.Name = "picTECYO8"
        Me.picTECYO8.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO8.TabIndex = 3982
        Me.picTECYO8.TabStop = False
        '
        'pnlTECYO7
        '
        Me.pnlTECYO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO7.Controls.Add(Me.lblSANT7)
        Me.pnlTECYO7.Controls.Add(Me.picTECYO7)
        Me.pnlTECYO7.Location = New System.Drawing.Point(802, 349)
        Me.pnlTECYO7.Name = "pnlTECYO7"
        Me.pnlTECYO7.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO7.TabIndex = 10181
        '
        'lblSANT7
        '
        Me.lblSANT7.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT7.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT7.Name = "lblSANT7"
        Me.lblSANT7.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT7.TabIndex = 10203
        Me.lblSANT7.Text = "+99"
        Me.lblSANT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO7
        '
        Me.picTECYO7.Image = CType(resources.GetObject("picTECYO7.Image"), System.Drawing.Image)
        Me.picTECYO7.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO7.Name = "picTECYO7"
        Me.picTECYO7.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO7.TabIndex = 3982
        Me.picTECYO7.TabStop = False
        '
        'pnlTECYO6
        '
        Me.pnlTECYO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO6.Controls.Add(Me.lblSANT6)
        Me.pnlTECYO6.Controls.Add(Me.picTECYO6)
        Me.pnlTECYO6.Location = New System.Drawing.Point(802, 295)
        Me.pnlTECYO6.Name = "pnlTECYO6"
        Me.pnlTECYO6.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO6.TabIndex = 10180
        '
        'lblSANT6
        '
        Me.lblSANT6.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT6.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT6.Name = "lblSANT6"
        Me.lblSANT6.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT6.TabIndex = 10202
        Me.lblSANT6.Text = "+99"
        Me.lblSANT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO6
        '
        Me.picTECYO6.Image = CType(resources.GetObject("picTECYO6.Image"), System.Drawing.Image)
        Me.picTECYO6.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO6.Name = "picTECYO6"
        Me.picTECYO6.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO6.TabIndex = 3982
        Me.picTECYO6.TabStop = False
        '
        'pnlTECYO5
        '
        Me.pnlTECYO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO5.Controls.Add(Me.lblSANT5)
        Me.pnlTECYO5.Controls.Add(Me.picTECYO5)
        Me.pnlTECYO5.Location = New System.Drawing.Point(802, 241)
        Me.pnlTECYO5.Name = "pnlTECYO5"
        Me.pnlTECYO5.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO5.TabIndex = 10179
        '
        'lblSANT5
        '
        Me.lblSANT5.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT5.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT5.Name = "lblSANT5"
        Me.lblSANT5.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT5.TabIndex = 10201
        Me.lblSANT5.Text = "+99"
        Me.lblSANT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO5
        '
        Me.picTECYO5.Image = CType(resources.GetObject("picTECYO5.Image"), System.Drawing.Image)
        Me.picTECYO5.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO5.Name = "picTECYO5"
        Me.picTECYO5.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO5.TabIndex = 3982
        Me.picTECYO5.TabStop = False
        '
        'pnlTECYO4
        '
        Me.pnlTECYO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO4.Controls.Add(Me.lblSANT4)
        Me.pnlTECYO4.Controls.Add(Me.picTECYO4)
        Me.pnlTECYO4.Location = New System.Drawing.Point(802, 187)
        Me.pnlTECYO4.Name = "pnlTECYO4"
        Me.pnlTECYO4.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO4.TabIndex = 10178
        '
        'lblSANT4
        '
        Me.lblSANT4.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT4.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT4.Name = "lblSANT4"
        Me.lblSANT4.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT4.TabIndex = 10200
        Me.lblSANT4.Text = "+99"
        Me.lblSANT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO4
        '
        Me.picTECYO4.Image = CType(resources.GetObject("picTECYO4.Image"), System.Drawing.Image)
        Me.picTECYO4.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO4.Name = "picTECYO4"
        Me.picTECYO4.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO4.TabIndex = 3982
        Me.picTECYO4.TabStop = False
        '
        'pnlTECYO3
        '
        Me.pnlTECYO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO3.Controls.Add(Me.lblSANT3)
        Me.pnlTECYO3.Controls.Add(Me.picTECYO3)
        Me.pnlTECYO3.Location = New System.Drawing.Point(802, 133)
        Me.pnlTECYO3.Name = "pnlTECYO3"
        Me.pnlTECYO3.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO3.TabIndex = 10177
        '
        'lblSANT3
        '
        Me.lblSANT3.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT3.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT3.Name = "lblSANT3"
        Me.lblSANT3.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT3.TabIndex = 10199
        Me.lblSANT3.Text = "+99"
        Me.lblSANT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO3
        '
        Me.picTECYO3.Image = CType(resources.GetObject("picTECYO3.Image"), System.Drawing.Image)
        Me.picTECYO3.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO3.Name = "picTECYO3"
        Me.picTECYO3.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO3.TabIndex = 3982
        Me.picTECYO3.TabStop = False
        '
        'pnlTECYO2
        '
        Me.pnlTECYO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO2.Controls.Add(Me.lblSANT2)
        Me.pnlTECYO2.Controls.Add(Me.picTECYO2)
        Me.pnlTECYO2.Location = New System.Drawing.Point(802, 79)
        Me.pnlTECYO2.Name = "pnlTECYO2"
        Me.pnlTECYO2.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO2.TabIndex = 10176
        '
        'lblSANT2
        '
        Me.lblSANT2.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT2.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT2.Name = "lblSANT2"
        Me.lblSANT2.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT2.TabIndex = 10198
        Me.lblSANT2.Text = "+99"
        Me.lblSANT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO2
        '
        Me.picTECYO2.Image = CType(resources.GetObject("picTECYO2.Image"), System.Drawing.Image)
        Me.picTECYO2.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO2.Name = "picTECYO2"
        Me.picTECYO2.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO2.TabIndex = 3982
        Me.picTECYO2.TabStop = False
        '
        'lblNAMKA1
        '
        Me.lblNAMKA1.BackColor = System.Drawing.Color.White
        Me.lblNAMKA1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA1.Location = New System.Drawing.Point(238, 34)
        Me.lblNAMKA1.Name = "lblNAMKA1"
        Me.lblNAMKA1.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA1.TabIndex = 3950
        Me.lblNAMKA1.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA2
        '
        Me.lblNAMKA2.BackColor = System.Drawing.Color.White
        Me.lblNAMKA2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA2.Location = New System.Drawing.Point(238, 86)
        Me.lblNAMKA2.Name = "lblNAMKA2"
        Me.lblNAMKA2.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA2.TabIndex = 3951
        Me.lblNAMKA2.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA3
        '
        Me.lblNAMKA3.BackColor = System.Drawing.Color.White
        Me.lblNAMKA3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA3.Location = New System.Drawing.Point(238, 139)
        Me.lblNAMKA3.Name = "lblNAMKA3"
        Me.lblNAMKA3.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA3.TabIndex = 3952
        Me.lblNAMKA3.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA4
        '
        Me.lblNAMKA4.BackColor = System.Drawing.Color.White
        Me.lblNAMKA4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA4.Location = New System.Drawing.Point(238, 192)
        Me.lblNAMKA4.Name = "lblNAMKA4"
        Me.lblNAMKA4.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA4.TabIndex = 3953
        Me.lblNAMKA4.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA5
        '
        Me.lblNAMKA5.BackColor = System.Drawing.Color.White
        Me.lblNAMKA5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA5.Location = New System.Drawing.Point(238, 247)
        Me.lblNAMKA5.Name = "lblNAMKA5"
        Me.lblNAMKA5.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA5.TabIndex = 3954
        Me.lblNAMKA5.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA6
        '
        Me.lblNAMKA6.BackColor = System.Drawing.Color.White
        Me.lblNAMKA6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA6.Location = New System.Drawing.Point(238, 300)
        Me.lblNAMKA6.Name = "lblNAMKA6"
        Me.lblNAMKA6.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA6.TabIndex = 3955
        Me.lblNAMKA6.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA7
        '
        Me.lblNAMKA7.BackColor = System.Drawing.Color.White
        Me.lblNAMKA7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA7.Location = New System.Drawing.Point(238, 355)
        Me.lblNAMKA7.Name = "lblNAMKA7"
        Me.lblNAMKA7.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA7.TabIndex = 3956
        Me.lblNAMKA7.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA8
        '
        Me.lblNAMKA8.BackColor = System.Drawing.Color.White
        Me.lblNAMKA8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA8.Location = New System.Drawing.Point(238, 409)
        Me.lblNAMKA8.Name = "lblNAMKA8"
        Me.lblNAMKA8.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA8.TabIndex = 3957
        Me.lblNAMKA8.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA9
        '
        Me.lblNAMKA9.BackColor = System.Drawing.Color.White
        Me.lblNAMKA9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA9.Location = New System.Drawing.Point(238, 463)
        Me.lblNAMKA9.Name = "lblNAMKA9"
        Me.lblNAMKA9.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA9.TabIndex = 3958
        Me.lblNAMKA9.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA10
        '
        Me.lblNAMKA10.BackColor = System.Drawing.Color.White
        Me.lblNAMKA10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA10.Location = New System.Drawing.Point(238, 517)
        Me.lblNAMKA10.Name = "lblNAMKA10"
        Me.lblNAMKA10.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA10.TabIndex = 3959
        Me.lblNAMKA10.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKEIJO1
        '
        Me.lblKEIJO1.BackColor = System.Drawing.Color.White
        Me.lblKEIJO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO1.Location = New System.Drawing.Point(683, 25)
        Me.lblKEIJO1.Name = "lblKEIJO1"
        Me.lblKEIJO1.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO1.TabIndex = 3929
        Me.lblKEIJO1.Text = "9,999,999"
        Me.lblKEIJO1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO2
        '
        Me.lblKEIJO2.BackColor = System.Drawing.Color.White
        Me.lblKEIJO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO2.Location = New System.Drawing.Point(683, 79)
        Me.lblKEIJO2.Name = "lblKEIJO2"
        Me.lblKEIJO2.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO2.TabIndex = 3930
        Me.lblKEIJO2.Text = "9,999,999"
        Me.lblKEIJO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKEIJO3
        '
        Me.lblKEIJO3.BackColor = System.Drawing.Color.White
        Me.lblKEIJO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO3.Location = New System.Drawing.Point(683, 133)
        Me.lblKEIJO3.Name = "lblKEIJO3"
        Me.lblKEIJO3.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO3.TabIndex = 3931
        Me.lblKEIJO3.Text = "9,999,999"
        Me.lblKEIJO3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO4
        '
        Me.lblKEIJO4.BackColor = System.Drawing.Color.White
        Me.lblKEIJO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO4.Location = New System.Drawing.Point(683, 187)
        Me.lblKEIJO4.Name = "lblKEIJO4"
        Me.lblKEIJO4.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO4.TabIndex = 3932
        Me.lblKEIJO4.Text = "9,999,999"
        Me.lblKEIJO4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO5
        '
        Me.lblKEIJO5.BackColor = System.Drawing.Color.White
        Me.lblKEIJO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO5.Location = New System.Drawing.Point(683, 241)
        Me.lblKEIJO5.Name = "lblKEIJO5"
        Me.lblKEIJO5.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO5.TabIndex = 3933
        Me.lblKEIJO5.Text = "9,999,999"
        Me.lblKEIJO5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO6
        '
        Me.lblKEIJO6.BackColor = System.Drawing.Color.White
        Me.lblKEIJO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO6.Location = New System.Drawing.Point(683, 295)
        Me.lblKEIJO6.Name = "lblKEIJO6"
        Me.lblKEIJO6.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO6.TabIndex = 3934
        Me.lblKEIJO6.Text = "9,999,999"
        Me.lblKEIJO6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO7
        '
        Me.lblKEIJO7.BackColor = System.Drawing.Color.White
        Me.lblKEIJO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO7.Location = New System.Drawing.Point(683, 349)
        Me.lblKEIJO7.Name = "lblKEIJO7"
        Me.lblKEIJO7.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO7.TabIndex = 3935
        Me.lblKEIJO7.Text = "9,999,999"
        Me.lblKEIJO7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO8
        '
        Me.lblKEIJO8.BackColor = System.Drawing.Color.White
        Me.lblKEIJO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO8.Location = New System.Drawing.Point(683, 403)
        Me.lblKEIJO8.Name = "lblKEIJO8"
        Me.lblKEIJO8.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO8.TabIndex = 3936
        Me.lblKEIJO8.Text = "9,999,999"
        Me.lblKEIJO8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO9
        '
        Me.lblKEIJO9.BackColor = System.Drawing.Color.White
        Me.lblKEIJO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO9.Location = New System.Drawing.Point(683, 457)
        Me.lblKEIJO9.Name = "lblKEIJO9"
        Me.lblKEIJO9.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO9.TabIndex = 3937
        Me.lblKEIJO9.Text = "9,999,999"
        Me.lblKEIJO9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO10
        '
        Me.lblKEIJO10.BackColor = System.Drawing.Color.White
        Me.lblKEIJO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO10.Location = New System.Drawing.Point(683, 511)
        Me.lblKEIJO10.Name = "lblKEIJO10"
        Me.lblKEIJO10.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO10.TabIndex = 3938
        Me.lblKEIJO10.Text = "9,999,999"
        Me.lblKEIJO10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBIKOU1
        '
        Me.lblBIKOU1.BackColor = System.Drawing.Color.White
        Me.lblBIKOU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU1.Location = New System.Drawing.Point(842, 25)
        Me.lblBIKOU1.Name = "lblBIKOU1"
        Me.lblBIKOU1.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU1.TabIndex = 3918
        Me.lblBIKOU1.Text = "施設名"
        Me.lblBIKOU1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU2
        '
        Me.lblBIKOU2.BackColor = System.Drawing.Color.White
        Me.lblBIKOU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU2.Location = New System.Drawing.Point(842, 79)
        Me.lblBIKOU2.Name = "lblBIKOU2"
        Me.lblBIKOU2.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU2.TabIndex = 3919
        Me.lblBIKOU2.Text = "施設名"
        Me.lblBIKOU2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU3
        '
        Me.lblBIKOU3.BackColor = System.Drawing.Color.White
        Me.lblBIKOU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU3.Location = New System.Drawing.Point(842, 133)
        Me.lblBIKOU3.Name = "lblBIKOU3"
        Me.lblBIKOU3.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU3.TabIndex = 3920
        Me.lblBIKOU3.Text = "施設名"
        Me.lblBIKOU3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU4
        '
        Me.lblBIKOU4.BackColor = System.Drawing.Color.White
        Me.lblBIKOU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU4.Location = New System.Drawing.Point(842, 187)
        Me.lblBIKOU4.Name = "lblBIKOU4"
        Me.lblBIKOU4.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU4.TabIndex = 3921
        Me.lblBIKOU4.Text = "施設名"
        Me.lblBIKOU4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU5
        '
        Me.lblBIKOU5.BackColor = System.Drawing.Color.White
        Me.lblBIKOU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU5.Location = New System.Drawing.Point(842, 241)
        Me.lblBIKOU5.Name = "lblBIKOU5"
        Me.lblBIKOU5.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU5.TabIndex = 3922
        Me.lblBIKOU5.Text = "施設名"
        Me.lblBIKOU5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU6
        '
        Me.lblBIKOU6.BackColor = System.Drawing.Color.White
        Me.lblBIKOU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU6.Location = New System.Drawing.Point(842, 295)
        Me.lblBIKOU6.Name = "lblBIKOU6"
        Me.lblBIKOU6.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU6.TabIndex = 3923
        Me.lblBIKOU6.Text = "施設名"
        Me.lblBIKOU6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU7
        '
        Me.lblBIKOU7.BackColor = System.Drawing.Color.White
        Me.lblBIKOU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU7.Location = New System.Drawing.Point(842, 349)
        Me.lblBIKOU7.Name = "lblBIKOU7"
        Me.lblBIKOU7.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU7.TabIndex = 3924
        Me.lblBIKOU7.Text = "施設名"
        Me.lblBIKOU7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU8
        '
        Me.lblBIKOU8.BackColor = System.Drawing.Color.White
        Me.lblBIKOU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU8.Location = New System.Drawing.Point(842, 403)
        Me.lblBIKOU8.Name = "lblBIKOU8"
        Me.lblBIKOU8.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU8.TabIndex = 3925
        Me.lblBIKOU8.Text = "施設名"
        Me.lblBIKOU8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU9
        '
        Me.lblBIKOU9.BackColor = System.Drawing.Color.White
        Me.lblBIKOU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU9.Location = New System.Drawing.Point(842, 457)
        Me.lblBIKOU9.Name = "lblBIKOU9"
        Me.lblBIKOU9.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU9.TabIndex = 3926
        Me.lblBIKOU9.Text = "施設名"
        Me.lblBIKOU9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU10
        '
        Me.lblBIKOU10.BackColor = System.Drawing.Color.White
        Me.lblBIKOU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU10.Location = New System.Drawing.Point(842, 511)
        Me.lblBIKOU10.Name = "lblBIKOU10"
        Me.lblBIKOU10.Size = New System.Drawing.Size(150, 55)
        Me.lblBIKOU10.TabIndex = 3927
        Me.lblBIKOU10.Text = "施設名"
        Me.lblBIKOU10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSEXKB1
        '
        Me.lblSEXKB1.BackColor = System.Drawing.Color.White
        Me.lblSEXKB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB1.Location = New System.Drawing.Point(451, 25)
        Me.lblSEXKB1.Name = "lblSEXKB1"
        Me.lblSEXKB1.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB1.TabIndex = 3907
        Me.lblSEXKB1.Text = "男"
        Me.lblSEXKB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB2
        '
        Me.lblSEXKB2.BackColor = System.Drawing.Color.White
        Me.lblSEXKB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB2.Location = New System.Drawing.Point(451, 79)
        Me.lblSEXKB2.Name = "lblSEXKB2"
        Me.lblSEXKB2.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB2.TabIndex = 3908
        Me.lblSEXKB2.Text = "男"
        Me.lblSEXKB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB3
        '
        Me.lblSEXKB3.BackColor = System.Drawing.Color.White
        Me.lblSEXKB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB3.Location = New System.Drawing.Point(451, 133)
        Me.lblSEXKB3.Name = "lblSEXKB3"
        Me.lblSEXKB3.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB3.TabIndex = 3909
        Me.lblSEXKB3.Text = "男"
        Me.lblSEXKB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB4
        '
        Me.lblSEXKB4.BackColor = System.Drawing.Color.White
        Me.lblSEXKB4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB4.Location = New System.Drawing.Point(451, 187)
        Me.lblSEXKB4.Name = "lblSEXKB4"
        Me.lblSEXKB4.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB4.TabIndex = 3910
        Me.lblSEXKB4.Text = "男"
        Me.lblSEXKB4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB5
        '
        Me.lblSEXKB5.BackColor = System.Drawing.Color.White
        Me.lblSEXKB5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB5.Location = New System.Drawing.Point(451, 241)
        Me.lblSEXKB5.Name = "lblSEXKB5"
        Me.lblSEXKB5.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB5.TabIndex = 3911
        Me.lblSEXKB5.Text = "男"
        Me.lblSEXKB5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB6
        '
        Me.lblSEXKB6.BackColor = System.Drawing.Color.White
        Me.lblSEXKB6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB6.Location = New System.Drawing.Point(451, 295)
        Me.lblSEXKB6.Name = "lblSEXKB6"
        Me.lblSEXKB6.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB6.TabIndex = 3912
        Me.lblSEXKB6.Text = "男"
        Me.lblSEXKB6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB7
        '
        Me.lblSEXKB7.BackColor = System.Drawing.Color.White
        Me.lblSEXKB7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB7.Location = New System.Drawing.Point(451, 349)
        Me.lblSEXKB7.Name = "lblSEXKB7"
        Me.lblSEXKB7.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB7.TabIndex = 3913
        Me.lblSEXKB7.Text = "男"
        Me.lblSEXKB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB8
        '
        Me.lblSEXKB8.BackColor = System.Drawing.Color.White
        Me.lblSEXKB8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB8.Location = New System.Drawing.Point(451, 403)
        Me.lblSEXKB8.Name = "lblSEXKB8"
        Me.lblSEXKB8.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB8.TabIndex = 3914
        Me.lblSEXKB8.Text = "男"
        Me.lblSEXKB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB9
        '
        Me.lblSEXKB9.BackColor = System.Drawing.Color.White
        Me.lblSEXKB9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB9.Location = New System.Drawing.Point(451, 457)
        Me.lblSEXKB9.Name = "lblSEXKB9"
        Me.lblSEXKB9.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB9.TabIndex = 3915
        Me.lblSEXKB9.Text = "男"
        Me.lblSEXKB9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB10
        '
        Me.lblSEXKB10.BackColor = System.Drawing.Color.White
        Me.lblSEXKB10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB10.Location = New System.Drawing.Point(451, 511)
        Me.lblSEXKB10.Name = "lblSEXKB10"
        Me.lblSEXKB10.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB10.TabIndex = 3916
        Me.lblSEXKB10.Text = "男"
        Me.lblSEXKB10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUKENO1
        '
        Me.lblUKENO1.BackColor = System.Drawing.Color.White
        Me.lblUKENO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO1.Location = New System.Drawing.Point(84, 25)
        Me.lblUKENO1.Name = "lblUKENO1"
        Me.lblUKENO1.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO1.TabIndex = 4
        Me.lblUKENO1.Text = "9999"
        Me.lblUKENO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID1
        '
        Me.lblKANID1.BackColor = System.Drawing.Color.White
        Me.lblKANID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID1.Location = New System.Drawing.Point(143, 25)
        Me.lblKANID1.Name = "lblKANID1"
        Me.lblKANID1.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID1.TabIndex = 0
        Me.lblKANID1.Text = "1234567"
        Me.lblKANID1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA1
        '
        Me.lblKANNA1.BackColor = System.Drawing.Color.White
        Me.lblKANNA1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA1.Location = New System.Drawing.Point(236, 49)
        Me.lblKANNA1.Name = "lblKANNA1"
        Me.lblKANNA1.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA1.TabIndex = 1
        Me.lblKANNA1.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY1
        '
        Me.lblBADAY1.BackColor = System.Drawing.Color.White
        Me.lblBADAY1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY1.Location = New System.Drawing.Point(485, 25)
        Me.lblBADAY1.Name = "lblBADAY1"
        Me.lblBADAY1.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY1.TabIndex = 60
        Me.lblBADAY1.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT1
        '
        Me.lblCYODT1.BackColor = System.Drawing.Color.PeachPuff
        Me.lblCYODT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT1.Location = New System.Drawing.Point(0, 25)
        Me.lblCYODT1.Name = "lblCYODT1"
        Me.lblCYODT1.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT1.TabIndex = 2
        Me.lblCYODT1.Text = "99月99日"
        Me.lblCYODT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU1
        '
        Me.lblMISYU1.BackColor = System.Drawing.Color.White
        Me.lblMISYU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU1.Location = New System.Drawing.Point(564, 25)
        Me.lblMISYU1.Name = "lblMISYU1"
        Me.lblMISYU1.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU1.TabIndex = 3
        Me.lblMISYU1.Text = "9,999,999"
        Me.lblMISYU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO2
        '
        Me.lblUKENO2.BackColor = System.Drawing.Color.White
        Me.lblUKENO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO2.Location = New System.Drawing.Point(84, 79)
        Me.lblUKENO2.Name = "lblUKENO2"
        Me.lblUKENO2.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO2.TabIndex = 9
        Me.lblUKENO2.Text = "9999"
        Me.lblUKENO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID2
        '
        Me.lblKANID2.BackColor = System.Drawing.Color.White
        Me.lblKANID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID2.Location = New System.Drawing.Point(143, 79)
        Me.lblKANID2.Name = "lblKANID2"
        Me.lblKANID2.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID2.TabIndex = 5
        Me.lblKANID2.Text = "1234567"
        Me.lblKANID2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA2
        '
        Me.lblKANNA2.BackColor = System.Drawing.Color.White
        Me.lblKANNA2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA2.Location = New System.Drawing.Point(236, 103)
        Me.lblKANNA2.Name = "lblKANNA2"
        Me.lblKANNA2.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA2.TabIndex = 6
        Me.lblKANNA2.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY2
        '
        Me.lblBADAY2.BackColor = System.Drawing.Color.White
        Me.lblBADAY2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY2.Location = New System.Drawing.Point(485, 79)
        Me.lblBADAY2.Name = "lblBADAY2"
        Me.lblBADAY2.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY2.TabIndex = 61
        Me.lblBADAY2.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT2
        '
        Me.lblCYODT2.BackColor = System.Drawing.Color.White
        Me.lblCYODT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT2.Location = New System.Drawing.Point(0, 79)
        Me.lblCYODT2.Name = "lblCYODT2"
        Me.lblCYODT2.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT2.TabIndex = 7
        Me.lblCYODT2.Text = "99月99日"
        Me.lblCYODT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU2
        '
        Me.lblMISYU2.BackColor = System.Drawing.Color.White
        Me.lblMISYU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU2.Location = New System.Drawing.Point(564, 79)
        Me.lblMISYU2.Name = "lblMISYU2"
        Me.lblMISYU2.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU2.TabIndex = 8
        Me.lblMISYU2.Text = "9,999,999"
        Me.lblMISYU2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO3
        '
        Me.lblUKENO3.BackColor = System.Drawing.Color.White
        Me.lblUKENO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO3.Location = New System.Drawing.Point(84, 133)
        Me.lblUKENO3.Name = "lblUKENO3"
        Me.lblUKENO3.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO3.TabIndex = 14
        Me.lblUKENO3.Text = "9999"
        Me.lblUKENO3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID3
        '
        Me.lblKANID3.BackColor = System.Drawing.Color.White
        Me.lblKANID3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID3.Location = New System.Drawing.Point(143, 133)
        Me.lblKANID3.Name = "lblKANID3"
        Me.lblKANID3.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID3.TabIndex = 10
        Me.lblKANID3.Text = "1234567"
        Me.lblKANID3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA3
        '
        Me.lblKANNA3.BackColor = System.Drawing.Color.White
        Me.lblKANNA3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA3.Location = New System.Drawing.Point(236, 157)
        Me.lblKANNA3.Name = "lblKANNA3"
        Me.lblKANNA3.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA3.TabIndex = 11
        Me.lblKANNA3.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY3
        '
        Me.lblBADAY3.BackColor = System.Drawing.Color.White
        Me.lblBADAY3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY3.Location = New System.Drawing.Point(485, 133)
        Me.lblBADAY3.Name = "lblBADAY3"
        Me.lblBADAY3.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY3.TabIndex = 62
        Me.lblBADAY3.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT3
        '
        Me.lblCYODT3.BackColor = System.Drawing.Color.White
        Me.lblCYODT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT3.Location = New System.Drawing.Point(0, 133)
        Me.lblCYODT3.Name = "lblCYODT3"
        Me.lblCYODT3.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT3.TabIndex = 12
        Me.lblCYODT3.Text = "99月99日"
        Me.lblCYODT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU3
        '
        Me.lblMISYU3.BackColor = System.Drawing.Color.White
        Me.lblMISYU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU3.Location = New System.Drawing.Point(564, 133)
        Me.lblMISYU3.Name = "lblMISYU3"
        Me.lblMISYU3.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU3.TabIndex = 13
        Me.lblMISYU3.Text = "9,999,999"
        Me.lblMISYU3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO4
        '
        Me.lblUKENO4.BackColor = System.Drawing.Color.White
        Me.lblUKENO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO4.Location = New System.Drawing.Point(84, 187)
        Me.lblUKENO4.Name = "lblUKENO4"
        Me.lblUKENO4.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO4.TabIndex = 19
        Me.lblUKENO4.Text = "9999"
        Me.lblUKENO4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID4
        '
        Me.lblKANID4.BackColor = System.Drawing.Color.White
        Me.lblKANID4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID4.Location = New System.Drawing.Point(143, 187)
        Me.lblKANID4.Name = "lblKANID4"
        Me.lblKANID4.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID4.TabIndex = 15
        Me.lblKANID4.Text = "1234567"
        Me.lblKANID4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA4
        '
        Me.lblKANNA4.BackColor = System.Drawing.Color.White
        Me.lblKANNA4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA4.Location = New System.Drawing.Point(236, 211)
        Me.lblKANNA4.Name = "lblKANNA4"
        Me.lblKANNA4.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA4.TabIndex = 16
        Me.lblKANNA4.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY4
        '
        Me.lblBADAY4.BackColor = System.Drawing.Color.White
        Me.lblBADAY4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY4.Location = New System.Drawing.Point(485, 187)
        Me.lblBADAY4.Name = "lblBADAY4"
        Me.lblBADAY4.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY4.TabIndex = 63
        Me.lblBADAY4.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT4
        '
        Me.lblCYODT4.BackColor = System.Drawing.Color.White
        Me.lblCYODT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT4.Location = New System.Drawing.Point(0, 187)
        Me.lblCYODT4.Name = "lblCYODT4"
        Me.lblCYODT4.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT4.TabIndex = 17
        Me.lblCYODT4.Text = "99月99日"
        Me.lblCYODT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU4
        '
        Me.lblMISYU4.BackColor = System.Drawing.Color.White
        Me.lblMISYU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU4.Location = New System.Drawing.Point(564, 187)
        Me.lblMISYU4.Name = "lblMISYU4"
        Me.lblMISYU4.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU4.TabIndex = 18
        Me.lblMISYU4.Text = "9,999,999"
        Me.lblMISYU4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO5
        '
        Me.lblUKENO5.BackColor = System.Drawing.Color.White
        Me.lblUKENO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO5.Location = New System.Drawing.Point(84, 241)
        Me.lblUKENO5.Name = "lblUKENO5"
        Me.lblUKENO5.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO5.TabIndex = 24
        Me.lblUKENO5.Text = "9999"
        Me.lblUKENO5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID5
        '
        Me.lblKANID5.BackColor = System.Drawing.Color.White
        Me.lblKANID5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID5.Location = New System.Drawing.Point(143, 241)
        Me.lblKANID5.Name = "lblKANID5"
        Me.lblKANID5.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID5.TabIndex = 20
        Me.lblKANID5.Text = "1234567"
        Me.lblKANID5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA5
        '
        Me.lblKANNA5.BackColor = System.Drawing.Color.White
        Me.lblKANNA5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA5.Location = New System.Drawing.Point(236, 265)
        Me.lblKANNA5.Name = "lblKANNA5"
        Me.lblKANNA5.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA5.TabIndex = 21
        Me.lblKANNA5.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY5
        '
        Me.lblBADAY5.BackColor = System.Drawing.Color.White
        Me.lblBADAY5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY5.Location = New System.Drawing.Point(485, 241)
        Me.lblBADAY5.Name = "lblBADAY5"
        Me.lblBADAY5.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY5.TabIndex = 64
        Me.lblBADAY5.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT5
        '
        Me.lblCYODT5.BackColor = System.Drawing.Color.White
        Me.lblCYODT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT5.Location = New System.Drawing.Point(0, 241)
        Me.lblCYODT5.Name = "lblCYODT5"
        Me.lblCYODT5.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT5.TabIndex = 22
        Me.lblCYODT5.Text = "99月99日"
        Me.lblCYODT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU5
        '
        Me.lblMISYU5.BackColor = System.Drawing.Color.White
        Me.lblMISYU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU5.Location = New System.Drawing.Point(564, 241)
        Me.lblMISYU5.Name = "lblMISYU5"
        Me.lblMISYU5.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU5.TabIndex = 23
        Me.lblMISYU5.Text = "9,999,999"
        Me.lblMISYU5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO6
        '
        Me.lblUKENO6.BackColor = System.Drawing.Color.White
        Me.lblUKENO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO6.Location = New System.Drawing.Point(84, 295)
        Me.lblUKENO6.Name = "lblUKENO6"
        Me.lblUKENO6.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO6.TabIndex = 29
        Me.lblUKENO6.Text = "9999"
        Me.lblUKENO6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID6
        '
        Me.lblKANID6.BackColor = System.Drawing.Color.White
        Me.lblKANID6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID6.Location = New System.Drawing.Point(143, 295)
        Me.lblKANID6.Name = "lblKANID6"
        Me.lblKANID6.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID6.TabIndex = 25
        Me.lblKANID6.Text = "1234567"
        Me.lblKANID6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA6
        '
        Me.lblKANNA6.BackColor = System.Drawing.Color.White
        Me.lblKANNA6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA6.Location = New System.Drawing.Point(236, 319)
        Me.lblKANNA6.Name = "lblKANNA6"
        Me.lblKANNA6.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA6.TabIndex = 26
        Me.lblKANNA6.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY6
        '
        Me.lblBADAY6.BackColor = System.Drawing.Color.White
        Me.lblBADAY6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY6.Location = New System.Drawing.Point(485, 295)
        Me.lblBADAY6.Name = "lblBADAY6"
        Me.lblBADAY6.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY6.TabIndex = 65
        Me.lblBADAY6.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT6
        '
        Me.lblCYODT6.BackColor = System.Drawing.Color.White
        Me.lblCYODT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT6.Location = New System.Drawing.Point(0, 295)
        Me.lblCYODT6.Name = "lblCYODT6"
        Me.lblCYODT6.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT6.TabIndex = 27
        Me.lblCYODT6.Text = "99月99日"
        Me.lblCYODT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU6
        '
        Me.lblMISYU6.BackColor = System.Drawing.Color.White
        Me.lblMISYU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU6.Location = New System.Drawing.Point(564, 295)
        Me.lblMISYU6.Name = "lblMISYU6"
        Me.lblMISYU6.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU6.TabIndex = 28
        Me.lblMISYU6.Text = "9,999,999"
        Me.lblMISYU6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO7
        '
        Me.lblUKENO7.BackColor = System.Drawing.Color.White
        Me.lblUKENO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO7.Location = New System.Drawing.Point(84, 349)
        Me.lblUKENO7.Name = "lblUKENO7"
        Me.lblUKENO7.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO7.TabIndex = 34
        Me.lblUKENO7.Text = "9999"
        Me.lblUKENO7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID7
        '
        Me.lblKANID7.BackColor = System.Drawing.Color.White
        Me.lblKANID7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID7.Location = New System.Drawing.Point(143, 349)
        Me.lblKANID7.Name = "lblKANID7"
        Me.lblKANID7.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID7.TabIndex = 30
        Me.lblKANID7.Text = "1234567"
        Me.lblKANID7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA7
        '
        Me.lblKANNA7.BackColor = System.Drawing.Color.White
        Me.lblKANNA7.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA7.Location = New System.Drawing.Point(236, 373)
        Me.lblKANNA7.Name = "lblKANNA7"
        Me.lblKANNA7.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA7.TabIndex = 31
        Me.lblKANNA7.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY7
        '
        Me.lblBADAY7.BackColor = System.Drawing.Color.White
        Me.lblBADAY7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY7.Location = New System.Drawing.Point(485, 349)
        Me.lblBADAY7.Name = "lblBADAY7"
        Me.lblBADAY7.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY7.TabIndex = 66
        Me.lblBADAY7.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT7
        '
        Me.lblCYODT7.BackColor = System.Drawing.Color.White
        Me.lblCYODT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT7.Location = New System.Drawing.Point(0, 349)
        Me.lblCYODT7.Name = "lblCYODT7"
        Me.lblCYODT7.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT7.TabIndex = 32
        Me.lblCYODT7.Text = "99月99日"
        Me.lblCYODT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU7
        '
        Me.lblMISYU7.BackColor = System.Drawing.Color.White
        Me.lblMISYU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU7.Location = New System.Drawing.Point(564, 349)
        Me.lblMISYU7.Name = "lblMISYU7"
        Me.lblMISYU7.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU7.TabIndex = 33
        Me.lblMISYU7.Text = "9,999,999"
        Me.lblMISYU7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO8
        '
        Me.lblUKENO8.BackColor = System.Drawing.Color.White
        Me.lblUKENO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO8.Location = New System.Drawing.Point(84, 403)
        Me.lblUKENO8.Name = "lblUKENO8"
        Me.lblUKENO8.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO8.TabIndex = 39
        Me.lblUKENO8.Text = "9999"
        Me.lblUKENO8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID8
        '
        Me.lblKANID8.BackColor = System.Drawing.Color.White
        Me.lblKANID8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID8.Location = New System.Drawing.Point(143, 403)
        Me.lblKANID8.Name = "lblKANID8"
        Me.lblKANID8.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID8.TabIndex = 35
        Me.lblKANID8.Text = "1234567"
        Me.lblKANID8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA8
        '
        Me.lblKANNA8.BackColor = System.Drawing.Color.White
        Me.lblKANNA8.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA8.Location = New System.Drawing.Point(236, 427)
        Me.lblKANNA8.Name = "lblKANNA8"
        Me.lblKANNA8.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA8.TabIndex = 36
        Me.lblKANNA8.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY8
        '
        Me.lblBADAY8.BackColor = System.Drawing.Color.White
        Me.lblBADAY8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY8.Location = New System.Drawing.Point(485, 403)
        Me.lblBADAY8.Name = "lblBADAY8"
        Me.lblBADAY8.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY8.TabIndex = 67
        Me.lblBADAY8.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT8
        '
        Me.lblCYODT8.BackColor = System.Drawing.Color.White
        Me.lblCYODT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT8.Location = New System.Drawing.Point(0, 403)
        Me.lblCYODT8.Name = "lblCYODT8"
        Me.lblCYODT8.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT8.TabIndex = 37
        Me.lblCYODT8.Text = "99月99日"
        Me.lblCYODT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU8
        '
        Me.lblMISYU8.BackColor = System.Drawing.Color.White
        Me.lblMISYU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU8.Location = New System.Drawing.Point(564, 403)
        Me.lblMISYU8.Name = "lblMISYU8"
        Me.lblMISYU8.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU8.TabIndex = 38
        Me.lblMISYU8.Text = "9,999,999"
        Me.lblMISYU8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO9
        '
        Me.lblUKENO9.BackColor = System.Drawing.Color.White
        Me.lblUKENO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO9.Location = New System.Drawing.Point(84, 457)
        Me.lblUKENO9.Name = "lblUKENO9"
        Me.lblUKENO9.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO9.TabIndex = 44
        Me.lblUKENO9.Text = "9999"
        Me.lblUKENO9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID9
        '
        Me.lblKANID9.BackColor = System.Drawing.Color.White
        Me.lblKANID9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID9.Location = New System.Drawing.Point(143, 457)
        Me.lblKANID9.Name = "lblKANID9"
        Me.lblKANID9.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID9.TabIndex = 40
        Me.lblKANID9.Text = "1234567"
        Me.lblKANID9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA9
        '
        Me.lblKANNA9.BackColor = System.Drawing.Color.White
        Me.lblKANNA9.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA9.Location = New System.Drawing.Point(236, 481)
        Me.lblKANNA9.Name = "lblKANNA9"
        Me.lblKANNA9.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA9.TabIndex = 41
        Me.lblKANNA9.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY9
        '
        Me.lblBADAY9.BackColor = System.Drawing.Color.White
        Me.lblBADAY9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY9.Location = New System.Drawing.Point(485, 457)
        Me.lblBADAY9.Name = "lblBADAY9"
        Me.lblBADAY9.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY9.TabIndex = 68
        Me.lblBADAY9.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT9
        '
        Me.lblCYODT9.BackColor = System.Drawing.Color.White
        Me.lblCYODT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT9.Location = New System.Drawing.Point(0, 457)
        Me.lblCYODT9.Name = "lblCYODT9"
        Me.lblCYODT9.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT9.TabIndex = 42
        Me.lblCYODT9.Text = "99月99日"
        Me.lblCYODT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU9
        '
        Me.lblMISYU9.BackColor = System.Drawing.Color.White
        Me.lblMISYU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU9.Location = New System.Drawing.Point(564, 457)
        Me.lblMISYU9.Name = "lblMISYU9"
        Me.lblMISYU9.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU9.TabIndex = 43
        Me.lblMISYU9.Text = "9,999,999"
        Me.lblMISYU9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO10
        '
        Me.lblUKENO10.BackColor = System.Drawing.Color.White
        Me.lblUKENO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO10.Location = New System.Drawing.Point(84, 511)
        Me.lblUKENO10.Name = "lblUKENO10"
        Me.lblUKENO10.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO10.TabIndex = 59
        Me.lblUKENO10.Text = "9999"
        Me.lblUKENO10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID10
        '
        Me.lblKANID10.BackColor = System.Drawing.Color.White
        Me.lblKANID10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID10.Location = New System.Drawing.Point(143, 511)
        Me.lblKANID10.Name = "lblKANID10"
        Me.lblKANID10.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID10.TabIndex = 55
        Me.lblKANID10.Text = "1234567"
        Me.lblKANID10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA10
        '
        Me.lblKANNA10.BackColor = System.Drawing.Color.White
        Me.lblKANNA10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA10.Location = New System.Drawing.Point(237, 533)
        Me.lblKANNA10.Name = "lblKANNA10"
        Me.lblKANNA10.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA10.TabIndex = 56
        Me.lblKANNA10.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY10
        '
        Me.lblBADAY10.BackColor = System.Drawing.Color.White
        Me.lblBADAY10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY10.Location = New System.Drawing.Point(485, 511)
        Me.lblBADAY10.Name = "lblBADAY10"
        Me.lblBADAY10.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY10.TabIndex = 71
        Me.lblBADAY10.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT10
        '
        Me.lblCYODT10.BackColor = System.Drawing.Color.White
        Me.lblCYODT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT10.Location = New System.Drawing.Point(0, 511)
        Me.lblCYODT10.Name = "lblCYODT10"
        Me.lblCYODT10.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT10.TabIndex = 57
        Me.lblCYODT10.Text = "99月99日"
        Me.lblCYODT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU10
        '
        Me.lblMISYU10.BackColor = System.Drawing.Color.White
        Me.lblMISYU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU10.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU10.Location = New System.Drawing.Point(564, 511)
        Me.lblMISYU10.Name = "lblMISYU10"
        Me.lblMISYU10.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU10.TabIndex = 58
        Me.lblMISYU10.Text = "9,999,999"
        Me.lblMISYU10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNAMBK1
        '
        Me.lblNAMBK1.BackColor = System.Drawing.Color.White
        Me.lblNAMBK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK1.Location = New System.Drawing.Point(232, 25)
        Me.lblNAMBK1.Name = "lblNAMBK1"
        Me.lblNAMBK1.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK1.TabIndex = 3940
        Me.lblNAMBK1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK2
        '
        Me.lblNAMBK2.BackColor = System.Drawing.Color.White
        Me.lblNAMBK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK2.Location = New System.Drawing.Point(232, 79)
        Me.lblNAMBK2.Name = "lblNAMBK2"
        Me.lblNAMBK2.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK2.TabIndex = 3941
        Me.lblNAMBK2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK3
        '
        Me.lblNAMBK3.BackColor = System.Drawing.Color.White
        Me.lblNAMBK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK3.Location = New System.Drawing.Point(232, 133)
        Me.lblNAMBK3.Name = "lblNAMBK3"
        Me.lblNAMBK3.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK3.TabIndex = 3942
        Me.lblNAMBK3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK4
        '
        Me.lblNAMBK4.BackColor = System.Drawing.Color.White
        Me.lblNAMBK4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK4.Location = New System.Drawing.Point(232, 187)
        Me.lblNAMBK4.Name = "lblNAMBK4"
        Me.lblNAMBK4.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK4.TabIndex = 3943
        Me.lblNAMBK4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK5
        '
        Me.lblNAMBK5.BackColor = System.Drawing.Color.White
        Me.lblNAMBK5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK5.Location = New System.Drawing.Point(232, 241)
        Me.lblNAMBK5.Name = "lblNAMBK5"
        Me.lblNAMBK5.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK5.TabIndex = 3944
        Me.lblNAMBK5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK6
        '
        Me.lblNAMBK6.BackColor = System.Drawing.Color.White
        Me.lblNAMBK6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK6.Location = New System.Drawing.Point(232, 295)
        Me.lblNAMBK6.Name = "lblNAMBK6"
        Me.lblNAMBK6.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK6.TabIndex = 3945
        Me.lblNAMBK6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK7
        '
        Me.lblNAMBK7.BackColor = System.Drawing.Color.White
        Me.lblNAMBK7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK7.Location = New System.Drawing.Point(232, 349)
        Me.lblNAMBK7.Name = "lblNAMBK7"
        Me.lblNAMBK7.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK7.TabIndex = 3946
        Me.lblNAMBK7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK8
        '
        Me.lblNAMBK8.BackColor = System.Drawing.Color.White
        Me.lblNAMBK8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK8.Location = New System.Drawing.Point(232, 403)
        Me.lblNAMBK8.Name = "lblNAMBK8"
        Me.lblNAMBK8.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK8.TabIndex = 3947
        Me.lblNAMBK8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK9
        '
        Me.lblNAMBK9.BackColor = System.Drawing.Color.White
        Me.lblNAMBK9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK9.Location = New System.Drawing.Point(232, 457)
        Me.lblNAMBK9.Name = "lblNAMBK9"
        Me.lblNAMBK9.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK9.TabIndex = 3948
        Me.lblNAMBK9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK10
        '
        Me.lblNAMBK10.BackColor = System.Drawing.Color.White
        Me.lblNAMBK10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK10.Location = New System.Drawing.Point(232, 511)
        Me.lblNAMBK10.Name = "lblNAMBK10"
        Me.lblNAMBK10.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK10.TabIndex = 3949
        Me.lblNAMBK10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timSTART
        '
        Me.timSTART.Interval = 500
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(381, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 28)
        Me.Label14.TabIndex = 10167
        Me.Label14.Text = "表示"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(363, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 28)
        Me.Label13.TabIndex = 10166
        Me.Label13.Text = "入金済"
        '
        'picNYUKIN_ON
        '
        Me.picNYUKIN_ON.Image = CType(resources.GetObject("picNYUKIN_ON.Image"), System.Drawing.Image)
        Me.picNYUKIN_ON.Location = New System.Drawing.Point(432, 69)
        Me.picNYUKIN_ON.Name = "picNYUKIN_ON"
        Me.picNYUKIN_ON.Size = New System.Drawing.Size(48, 48)
        Me.picNYUKIN_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNYUKIN_ON.TabIndex = 10165
        Me.picNYUKIN_ON.TabStop = False
        Me.picNYUKIN_ON.Visible = False
        Me.picNYUKIN_ON.WaitOnLoad = True
        '
        'picNYUKIN_OFF
        '
        Me.picNYUKIN_OFF.ErrorImage = Nothing
        Me.picNYUKIN_OFF.Image = CType(resources.GetObject("picNYUKIN_OFF.Image"), System.Drawing.Image)
        Me.picNYUKIN_OFF.Location = New System.Drawing.Point(432, 69)
        Me.picNYUKIN_OFF.Name = "picNYUKIN_OFF"
        Me.picNYUKIN_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picNYUKIN_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNYUKIN_OFF.TabIndex = 10164
        Me.picNYUKIN_OFF.TabStop = False
        '
        'lblMEMO
        '
        Me.lblMEMO.BackColor = System.Drawing.Color.White
        Me.lblMEMO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMEMO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMEMO.Location = New System.Drawing.Point(3, 22)
        Me.lblMEMO.Name = "lblMEMO"
        Me.lblMEMO.Size = New System.Drawing.Size(336, 69)
        Me.lblMEMO.TabIndex = 10195
        Me.lblMEMO.Text = "Label27"
        '
        'pnlMEMOMSG
        '
        Me.pnlMEMOMSG.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlMEMOMSG.Controls.Add(Me.lblEND)
        Me.pnlMEMOMSG.Controls.Add(Me.Label2)
        Me.pnlMEMOMSG.Controls.Add(Me.lblMEMO)
        Me.pnlMEMOMSG.Location = New System.Drawing.Point(1015, 286)
        Me.pnlMEMOMSG.Name = "pnlMEMOMSG"
        Me.pnlMEMOMSG.Size = New System.Drawing.Size(342, 94)
        Me.pnlMEMOMSG.TabIndex = 10198
        Me.pnlMEMOMSG.Visible = False
        '
        'lblEND
        '
        Me.lblEND.BackColor = System.Drawing.Color.Red
        Me.lblEND.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEND.ForeColor = System.Drawing.Color.White
        Me.lblEND.Location = New System.Drawing.Point(320, 4)
        Me.lblEND.Name = "lblEND"
        Me.lblEND.Size = New System.Drawing.Size(15, 15)
        Me.lblEND.TabIndex = 10197
        Me.lblEND.Text = "X"
        Me.lblEND.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 10196
        Me.Label2.Text = "MEMO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timMEMO
        '
        Me.timMEMO.Interval = 5000
        '
        'picSANT_OFF
        '
        Me.picSANT_OFF.Image = CType(resources.GetObject("picSANT_OFF.Image"), System.Drawing.Image)
        Me.picSANT_OFF.Location = New System.Drawing.Point(1318, 71)
        Me.picSANT_OFF.Name = "picSANT_OFF"
        Me.picSANT_OFF.Size = New System.Drawing.Size(32, 32)
        Me.picSANT_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSANT_OFF.TabIndex = 10196
        Me.picSANT_OFF.TabStop = False
        Me.picSANT_OFF.Visible = False
        '
        'picSANT_ON
        '
        Me.picSANT_ON.Image = CType(resources.GetObject("picSANT_ON.Image"), System.Drawing.Image)
        Me.picSANT_ON.Location = New System.Drawing.Point(1318, 115)
        Me.picSANT_ON.Name = "picSANT_ON"
        Me.picSANT_ON.Size = New System.Drawing.Size(32, 32)
        Me.picSANT_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSANT_ON.TabIndex = 10197
        Me.picSANT_ON.TabStop = False
        Me.picSANT_ON.Visible = False
        '
        'btnICHIBU
        '
        Me.btnICHIBU.BackColor = System.Drawing.Color.YellowGreen
        Me.btnICHIBU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnICHIBU.Location = New System.Drawing.Point(1220, 570)
        Me.btnICHIBU.Name = "btnICHIBU"
        Me.btnICHIBU.Size = New System.Drawing.Size(120, 60)
        Me.btnICHIBU.TabIndex = 10203
        Me.btnICHIBU.Text = "一部入金"
        Me.btnICHIBU.UseVisualStyleBackColor = False
        '
        'btnGOUKEI
        '
        Me.btnGOUKEI.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnGOUKEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGOUKEI.ForeColor = System.Drawing.Color.White
        Me.btnGOUKEI.Location = New System.Drawing.Point(1220, 468)
        Me.btnGOUKEI.Name = "btnGOUKEI"
        Me.btnGOUKEI.Size = New System.Drawing.Size(120, 60)
        Me.btnGOUKEI.TabIndex = 10204
        Me.btnGOUKEI.Text = "合計 請求票" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "印刷"
        Me.btnGOUKEI.UseVisualStyleBackColor = False
        '
        'lblKAKE
        '
        Me.lblKAKE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblKAKE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKE.Location = New System.Drawing.Point(1015, 99)
        Me.lblKAKE.Name = "lblKAKE"
        Me.lblKAKE.Size = New System.Drawing.Size(24, 21)
        Me.lblKAKE.TabIndex = 10205
        Me.lblKAKE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKAKE.Visible = False
        '
        'frm23処方せん選択
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblKAKE)
        Me.Controls.Add(Me.btnGOUKEI)
        Me.Controls.Add(Me.btnICHIBU)
        Me.Controls.Add(Me.pnlMEMOMSG)
        Me.Controls.Add(Me.picSANT_ON)
        Me.Controls.Add(Me.picSANT_OFF)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnSENTAKU)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblDSPMODE1)
        Me.Controls.Add(Me.lblPAGE)
        Me.Controls.Add(Me.btnDOWN)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.picNYUKIN_ON)
        Me.Controls.Add(Me.picNYUKIN_OFF)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm23処方せん選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.pnlMEMO10.ResumeLayout(False)
        Me.pnlMEMO10.PerformLayout()
        CType(Me.picMEMO10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO9.ResumeLayout(False)
        Me.pnlMEMO9.PerformLayout()
        CType(Me.picMEMO9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO8.ResumeLayout(False)
        Me.pnlMEMO8.PerformLayout()
        CType(Me.picMEMO8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO7.ResumeLayout(False)
        Me.pnlMEMO7.PerformLayout()
        CType(Me.picMEMO7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO6.ResumeLayout(False)
        Me.pnlMEMO6.PerformLayout()
        CType(Me.picMEMO6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO5.ResumeLayout(False)
        Me.pnlMEMO5.PerformLayout()
        CType(Me.picMEMO5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO4.ResumeLayout(False)
        Me.pnlMEMO4.PerformLayout()
        CType(Me.picMEMO4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO3.ResumeLayout(False)
        Me.pnlMEMO3.PerformLayout()
        CType(Me.picMEMO3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO2.ResumeLayout(False)
        Me.pnlMEMO2.PerformLayout()
        CType(Me.picMEMO2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO1.ResumeLayout(False)
        Me.pnlMEMO1.PerformLayout()
        CType(Me.picMEMO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO1.ResumeLayout(False)
        Me.pnlTECYO1.PerformLayout()
        CType(Me.picTECYO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO10.ResumeLayout(False)
        Me.pnlTECYO10.PerformLayout()
        CType(Me.picTECYO10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO9.ResumeLayout(False)
        Me.pnlTECYO9.PerformLayout()
        CType(Me.picTECYO9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO8.ResumeLayout(False)
        Me.pnlTECYO8.PerformLayout()
        CType(Me.picTECYO8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO7.ResumeLayout(False)
        Me.pnlTECYO7.PerformLayout()
        CType(Me.picTECYO7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO6.ResumeLayout(False)
        Me.pnlTECYO6.PerformLayout()
        CType(Me.picTECYO6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO5.ResumeLayout(False)
        Me.pnlTECYO5.PerformLayout()
        CType(Me.picTECYO5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO4.ResumeLayout(False)
        Me.pnlTECYO4.PerformLayout()
        CType(Me.picTECYO4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO3.ResumeLayout(False)
        Me.pnlTECYO3.PerformLayout()
        CType(Me.picTECYO3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO2.ResumeLayout(False)
        Me.pnlTECYO2.PerformLayout()
        CType(Me.picTECYO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNYUKIN_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNYUKIN_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMOMSG.ResumeLayout(False)
        Me.pnlMEMOMSG.PerformLayout()
        CType(Me.picSANT_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSANT_ON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
