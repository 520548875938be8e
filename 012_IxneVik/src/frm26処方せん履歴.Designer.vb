Partial Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm26処方せん履歴))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picHELP = New System.Windows.Forms.PictureBox
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.btnCLOSE = New System.Windows.Forms.Button
        Me.btnDOWN = New System.Windows.Forms.Button
        Me.btnUP = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblRIYU10 = New System.Windows.Forms.Label
        Me.lblRIYU9 = New System.Windows.Forms.Label
        Me.lblRIYU8 = New System.Windows.Forms.Label
        Me.lblRIYU7 = New System.Windows.Forms.Label
        Me.lblRIYU6 = New System.Windows.Forms.Label
        Me.lblRIYU5 = New System.Windows.Forms.Label
        Me.lblRIYU4 = New System.Windows.Forms.Label
        Me.lblRIYU3 = New System.Windows.Forms.Label
        Me.lblRIYU2 = New System.Windows.Forms.Label
        Me.lblRIYU1 = New System.Windows.Forms.Label
        Me.lblKAKE_NYUKIN = New System.Windows.Forms.Label
        Me.lblMISYU1 = New System.Windows.Forms.Label
        Me.lblMISYU2 = New System.Windows.Forms.Label
        Me.lblMISYU3 = New System.Windows.Forms.Label
        Me.lblMISYU4 = New System.Windows.Forms.Label
        Me.lblMISYU5 = New System.Windows.Forms.Label
        Me.lblMISYU6 = New System.Windows.Forms.Label
        Me.lblMISYU7 = New System.Windows.Forms.Label
        Me.lblMISYU8 = New System.Windows.Forms.Label
        Me.lblMISYU9 = New System.Windows.Forms.Label
        Me.lblMISYU0 = New System.Windows.Forms.Label
        Me.lblNYUKIN = New System.Windows.Forms.Label
        Me.lblNYUKN1 = New System.Windows.Forms.Label
        Me.lblNYUKN2 = New System.Windows.Forms.Label
        Me.lblNYUKN3 = New System.Windows.Forms.Label
        Me.lblNYUKN4 = New System.Windows.Forms.Label
        Me.lblNYUKN5 = New System.Windows.Forms.Label
        Me.lblNYUKN6 = New System.Windows.Forms.Label
        Me.lblNYUKN7 = New System.Windows.Forms.Label
        Me.lblNYUKN8 = New System.Windows.Forms.Label
        Me.lblNYUKN9 = New System.Windows.Forms.Label
        Me.lblNYUKN10 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblBIKOU1 = New System.Windows.Forms.Label
        Me.lblBIKOU2 = New System.Windows.Forms.Label
        Me.lblBIKOU3 = New System.Windows.Forms.Label
        Me.lblBIKOU4 = New System.Windows.Forms.Label
        Me.lblBIKOU5 = New System.Windows.Forms.Label
        Me.lblBIKOU6 = New System.Windows.Forms.Label
        Me.lblBIKOU7 = New System.Windows.Forms.Label
        Me.lblBIKOU8 = New System.Windows.Forms.Label
        Me.lblBIKOU9 = New System.Windows.Forms.Label
        Me.lblBIKOU10 = New System.Windows.Forms.Label
        Me.lblUKETM1 = New System.Windows.Forms.Label
        Me.lblUKETM2 = New System.Windows.Forms.Label
        Me.lblUKETM3 = New System.Windows.Forms.Label
        Me.lblUKETM4 = New System.Windows.Forms.Label
        Me.lblUKETM5 = New System.Windows.Forms.Label
        Me.lblUKETM6 = New System.Windows.Forms.Label
        Me.lblUKETM7 = New System.Windows.Forms.Label
        Me.lblUKETM8 = New System.Windows.Forms.Label
        Me.lblUKETM9 = New System.Windows.Forms.Label
        Me.lblUKETM10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblUKENO1 = New System.Windows.Forms.Label
        Me.lblCYODT1 = New System.Windows.Forms.Label
        Me.lblFUTAN1 = New System.Windows.Forms.Label
        Me.lblUKENO2 = New System.Windows.Forms.Label
        Me.lblCYODT2 = New System.Windows.Forms.Label
        Me.lblFUTAN2 = New System.Windows.Forms.Label
        Me.lblUKENO3 = New System.Windows.Forms.Label
        Me.lblCYODT3 = New System.Windows.Forms.Label
        Me.lblFUTAN3 = New System.Windows.Forms.Label
        Me.lblUKENO4 = New System.Windows.Forms.Label
        Me.lblCYODT4 = New System.Windows.Forms.Label
        Me.lblFUTAN4 = New System.Windows.Forms.Label
        Me.lblUKENO5 = New System.Windows.Forms.Label
        Me.lblCYODT5 = New System.Windows.Forms.Label
        Me.lblFUTAN5 = New System.Windows.Forms.Label
        Me.lblUKENO6 = New System.Windows.Forms.Label
        Me.lblCYODT6 = New System.Windows.Forms.Label
        Me.lblFUTAN6 = New System.Windows.Forms.Label
        Me.lblUKENO7 = New System.Windows.Forms.Label
        Me.lblCYODT7 = New System.Windows.Forms.Label
        Me.lblFUTAN7 = New System.Windows.Forms.Label
        Me.lblUKENO8 = New System.Windows.Forms.Label
        Me.lblCYODT8 = New System.Windows.Forms.Label
        Me.lblFUTAN8 = New System.Windows.Forms.Label
        Me.lblUKENO9 = New System.Windows.Forms.Label
        Me.lblCYODT9 = New System.Windows.Forms.Label
        Me.lblFUTAN9 = New System.Windows.Forms.Label
        Me.lblUKENO10 = New System.Windows.Forms.Label
        Me.lblCYODT10 = New System.Windows.Forms.Label
        Me.lblFUTAN10 = New System.Windows.Forms.Label
        Me.lblUKEDT1 = New System.Windows.Forms.Label
        Me.lblUKEDT2 = New System.Windows.Forms.Label
        Me.lblUKEDT3 = New System.Windows.Forms.Label
        Me.lblUKEDT4 = New System.Windows.Forms.Label
        Me.lblUKEDT5 = New System.Windows.Forms.Label
        Me.lblUKEDT6 = New System.Windows.Forms.Label
        Me.lblUKEDT7 = New System.Windows.Forms.Label
        Me.lblUKEDT8 = New System.Windows.Forms.Label
        Me.lblUKEDT9 = New System.Windows.Forms.Label
        Me.lblUKEDT10 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnFOCUS = New System.Windows.Forms.Button
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.lblKKANA = New System.Windows.Forms.Label
        Me.lblKNAME = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblKANJA = New System.Windows.Forms.Label
        Me.lblPAGE = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblSEIBETSU = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblBDAY = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblSISETSU = New System.Windows.Forms.Label
        Me.pnlSISETSU = New System.Windows.Forms.Panel
        Me.lblTAISYO = New System.Windows.Forms.Label
        Me.pnlKANJYA = New System.Windows.Forms.Panel
        Me.btnRIREKI = New System.Windows.Forms.Button
        Me.lblKAKE = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblBIKO27 = New System.Windows.Forms.Label
        Me.lblBIKO215 = New System.Windows.Forms.Label
        Me.lblBIKO214 = New System.Windows.Forms.Label
        Me.lblBIKO213 = New System.Windows.Forms.Label
        Me.lblBIKO212 = New System.Windows.Forms.Label
        Me.lblBIKO211 = New System.Windows.Forms.Label
        Me.lblBIKO210 = New System.Windows.Forms.Label
        Me.lblBIKO29 = New System.Windows.Forms.Label
        Me.lblBIKO28 = New System.Windows.Forms.Label
        Me.lblBIKO26 = New System.Windows.Forms.Label
        Me.lblBIKO25 = New System.Windows.Forms.Label
        Me.lblBIKO24 = New System.Windows.Forms.Label
        Me.lblBIKO23 = New System.Windows.Forms.Label
        Me.lblBIKO22 = New System.Windows.Forms.Label
        Me.lblBIKO21 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblREKRNO13 = New System.Windows.Forms.Label
        Me.lblREKRNO15 = New System.Windows.Forms.Label
        Me.lblREKRNO10 = New System.Windows.Forms.Label
        Me.lblREKRNO14 = New System.Windows.Forms.Label
        Me.lblREKRNO09 = New System.Windows.Forms.Label
        Me.lblREKRNO08 = New System.Windows.Forms.Label
        Me.lblREKRNO12 = New System.Windows.Forms.Label
        Me.lblREKRNO07 = New System.Windows.Forms.Label
        Me.lblREKRNO11 = New System.Windows.Forms.Label
        Me.lblREKRNO06 = New System.Windows.Forms.Label
        Me.lblREKRNO05 = New System.Windows.Forms.Label
        Me.lblREKRNO04 = New System.Windows.Forms.Label
        Me.lblREKRNO03 = New System.Windows.Forms.Label
        Me.lblREKRNO02 = New System.Windows.Forms.Label
        Me.lblREKRNO01 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblREKKAK13 = New System.Windows.Forms.Label
        Me.lblREKKBN15 = New System.Windows.Forms.Label
        Me.lblREKKBN10 = New System.Windows.Forms.Label
        Me.lblREKKAK15 = New System.Windows.Forms.Label
        Me.lblREKKAK10 = New System.Windows.Forms.Label
        Me.lblREKNYU15 = New System.Windows.Forms.Label
        Me.lblREKNYU10 = New System.Windows.Forms.Label
        Me.lblREKTIM15 = New System.Windows.Forms.Label
        Me.lblREKTIM10 = New System.Windows.Forms.Label
        Me.lblREKFTN15 = New System.Windows.Forms.Label
        Me.lblREKFTN10 = New System.Windows.Forms.Label
        Me.lblREKDAT15 = New System.Windows.Forms.Label
        Me.lblREKDAT10 = New System.Windows.Forms.Label
        Me.lblREKKBN14 = New System.Windows.Forms.Label
        Me.lblREKKBN09 = New System.Windows.Forms.Label
        Me.lblREKKAK14 = New System.Windows.Forms.Label
        Me.lblREKKAK09 = New System.Windows.Forms.Label
        Me.lblREKNYU14 = New System.Windows.Forms.Label
        Me.lblREKNYU09 = New System.Windows.Forms.Label
        Me.lblREKTIM14 = New System.Windows.Forms.Label
        Me.lblREKTIM09 = New System.Windows.Forms.Label
        Me.lblREKFTN14 = New System.Windows.Forms.Label
        Me.lblREKFTN09 = New System.Windows.Forms.Label
        Me.lblREKDAT14 = New System.Windows.Forms.Label
        Me.lblREKDAT09 = New System.Windows.Forms.Label
        Me.lblREKKBN13 = New System.Windows.Forms.Label
        Me.lblREKKBN08 = New System.Windows.Forms.Label
        Me.lblREKKAK08 = New System.Windows.Forms.Label
        Me.lblREKNYU13 = New System.Windows.Forms.Label
        Me.lblREKNYU08 = New System.Windows.Forms.Label
        Me.lblREKTIM13 = New System.Windows.Forms.Label
        Me.lblREKTIM08 = New System.Windows.Forms.Label
        Me.lblREKFTN13 = New System.Windows.Forms.Label
        Me.lblREKFTN08 = New System.Windows.Forms.Label
        Me.lblREKDAT13 = New System.Windows.Forms.Label
        Me.lblREKDAT08 = New System.Windows.Forms.Label
        Me.lblREKKBN12 = New System.Windows.Forms.Label
        Me.lblREKKBN07 = New System.Windows.Forms.Label
        Me.lblREKKAK12 = New System.Windows.Forms.Label
        Me.lblREKKAK07 = New System.Windows.Forms.Label
        Me.lblREKNYU12 = New System.Windows.Forms.Label
        Me.lblREKNYU07 = New System.Windows.Forms.Label
        Me.lblREKTIM12 = New System.Windows.Forms.Label
        Me.lblREKTIM07 = New System.Windows.Forms.Label
        Me.lblREKFTN12 = New System.Windows.Forms.Label
        Me.lblREKFTN07 = New System.Windows.Forms.Label
        Me.lblREKDAT12 = New System.Windows.Forms.Label
        Me.lblREKDAT07 = New System.Windows.Forms.Label
        Me.lblREKKBN11 = New System.Windows.Forms.Label
        Me.lblREKKBN06 = New System.Windows.Forms.Label
        Me.lblREKKAK11 = New System.Windows.Forms.Label
        Me.lblREKKAK06 = New System.Windows.Forms.Label
        Me.lblREKNYU11 = New System.Windows.Forms.Label
        Me.lblREKNYU06 = New System.Windows.Forms.Label
        Me.lblREKTIM11 = New System.Windows.Forms.Label
        Me.lblREKTIM06 = New System.Windows.Forms.Label
        Me.lblREKFTN11 = New System.Windows.Forms.Label
        Me.lblREKFTN06 = New System.Windows.Forms.Label
        Me.lblREKDAT11 = New System.Windows.Forms.Label
        Me.lblREKDAT06 = New System.Windows.Forms.Label
        Me.lblREKKBN05 = New System.Windows.Forms.Label
        Me.lblREKKAK05 = New System.Windows.Forms.Label
        Me.lblREKNYU05 = New System.Windows.Forms.Label
        Me.lblREKTIM05 = New System.Windows.Forms.Label
        Me.lblREKFTN05 = New System.Windows.Forms.Label
        Me.lblREKDAT05 = New System.Windows.Forms.Label
        Me.lblREKKBN04 = New System.Windows.Forms.Label
        Me.lblREKKAK04 = New System.Windows.Forms.Label
        Me.lblREKNYU04 = New System.Windows.Forms.Label
        Me.lblREKTIM04 = New System.Windows.Forms.Label
        Me.lblREKFTN04 = New System.Windows.Forms.Label
        Me.lblREKDAT04 = New System.Windows.Forms.Label
        Me.lblREKKBN03 = New System.Windows.Forms.Label
        Me.lblREKKAK03 = New System.Windows.Forms.Label
        Me.lblREKNYU03 = New System.Windows.Forms.Label
        Me.lblREKTIM03 = New System.Windows.Forms.Label
        Me.lblREKFTN03 = New System.Windows.Forms.Label
        Me.lblREKDAT03 = New System.Windows.Forms.Label
        Me.lblREKKBN02 = New System.Windows.Forms.Label
        Me.lblREKKAK02 = New System.Windows.Forms.Label
        Me.lblREKNYU02 = New System.Windows.Forms.Label
        Me.lblREKTIM02 = New System.Windows.Forms.Label
        Me.lblREKFTN02 = New System.Windows.Forms.Label
        Me.lblREKDAT02 = New System.Windows.Forms.Label
        Me.lblREKKBN01 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblREKKAK01 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblREKNYU01 = New System.Windows.Forms.Label
        Me.lblREKTIM01 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblREKFTN01 = New System.Windows.Forms.Label
        Me.lblREKDAT01 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblPAGE2 = New System.Windows.Forms.Label
        Me.btnDOWN2 = New System.Windows.Forms.Button
        Me.btnUP2 = New System.Windows.Forms.Button
        Me.btnKAKE_RESET = New System.Windows.Forms.Button
        Me.lblUKEDT_SAKI = New System.Windows.Forms.Label
        Me.lblUKEDT_MOTO = New System.Windows.Forms.Label
        Me.lblFUTAN_SAKI = New System.Windows.Forms.Label
        Me.lblCYODT_SAKI = New System.Windows.Forms.Label
        Me.lblUKENO_SAKI = New System.Windows.Forms.Label
        Me.lblFUTAN_MOTO = New System.Windows.Forms.Label
        Me.lblCYODT_MOTO = New System.Windows.Forms.Label
        Me.lblUKENO_MOTO = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.lblUKETM_SAKI = New System.Windows.Forms.Label
        Me.lblUKETM_MOTO = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.lblNYUKN_SAKI = New System.Windows.Forms.Label
        Me.lblNYUKN_MOTO = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblMISYU_SAKI = New System.Windows.Forms.Label
        Me.lblMISYU_MOTO = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblHENKO_MSG = New System.Windows.Forms.Label
        Me.lblGUIDE2 = New System.Windows.Forms.Label
        Me.lblGUIDE1 = New System.Windows.Forms.Label
        Me.btnRZPT_TORIKESHI = New System.Windows.Forms.Button
        Me.btnKAKE_KEIJYOU = New System.Windows.Forms.Button
        Me.btnKAKEDEL = New System.Windows.Forms.Button
        Me.btnNYUKIN_TORIKESHI = New System.Windows.Forms.Button
        Me.btnKAKE_RESET2 = New System.Windows.Forms.Button
        Me.timMEMO = New System.Windows.Forms.Timer(Me.components)
        Me.btnMEMO = New System.Windows.Forms.Button
        Me.pnlHYOUJI = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.picHYOUJI_ON = New System.Windows.Forms.PictureBox
        Me.picHYOUJI_OFF = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlSISETSU.SuspendLayout()
        Me.pnlKANJYA.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlHYOUJI.SuspendLayout()
        CType(Me.picHYOUJI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHYOUJI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1366, 50)
        Me.Panel1.TabIndex = 10164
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
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(207, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "処方せん履歴照会"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(1200, 640)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 10167
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.Color.LightBlue
        Me.btnDOWN.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(8, 30)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(80, 56)
        Me.btnDOWN.TabIndex = 10171
        Me.btnDOWN.Text = "▼"
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.Color.LightBlue
        Me.btnUP.Enabled = False
        Me.btnUP.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Location = New System.Drawing.Point(100, 30)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(80, 56)
        Me.btnUP.TabIndex = 10170
        Me.btnUP.Text = "▲"
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblRIYU10)
        Me.Panel2.Controls.Add(Me.lblRIYU9)
        Me.Panel2.Controls.Add(Me.lblRIYU8)
        Me.Panel2.Controls.Add(Me.lblRIYU7)
        Me.Panel2.Controls.Add(Me.lblRIYU6)
        Me.Panel2.Controls.Add(Me.lblRIYU5)
        Me.Panel2.Controls.Add(Me.lblRIYU4)
        Me.Panel2.Controls.Add(Me.lblRIYU3)
        Me.Panel2.Controls.Add(Me.lblRIYU2)
        Me.Panel2.Controls.Add(Me.lblRIYU1)
        Me.Panel2.Controls.Add(Me.lblKAKE_NYUKIN)
        Me.Panel2.Controls.Add(Me.lblMISYU1)
        Me.Panel2.Controls.Add(Me.lblMISYU2)
        Me.Panel2.Controls.Add(Me.lblMISYU3)
        Me.Panel2.Controls.Add(Me.lblMISYU4)
        Me.Panel2.Controls.Add(Me.lblMISYU5)
        Me.Panel2.Controls.Add(Me.lblMISYU6)
        Me.Panel2.Controls.Add(Me.lblMISYU7)
        Me.Panel2.Controls.Add(Me.lblMISYU8)
        Me.Panel2.Controls.Add(Me.lblMISYU9)
        Me.Panel2.Controls.Add(Me.lblMISYU0)
        Me.Panel2.Controls.Add(Me.lblNYUKIN)
        Me.Panel2.Controls.Add(Me.lblNYUKN1)
        Me.Panel2.Controls.Add(Me.lblNYUKN2)
        Me.Panel2.Controls.Add(Me.lblNYUKN3)
        Me.Panel2.Controls.Add(Me.lblNYUKN4)
        Me.Panel2.Controls.Add(Me.lblNYUKN5)
        Me.Panel2.Controls.Add(Me.lblNYUKN6)
        Me.Panel2.Controls.Add(Me.lblNYUKN7)
        Me.Panel2.Controls.Add(Me.lblNYUKN8)
        Me.Panel2.Controls.Add(Me.lblNYUKN9)
        Me.Panel2.Controls.Add(Me.lblNYUKN10)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.lblBIKOU1)
        Me.Panel2.Controls.Add(Me.lblBIKOU2)
        Me.Panel2.Controls.Add(Me.lblBIKOU3)
        Me.Panel2.Controls.Add(Me.lblBIKOU4)
        Me.Panel2.Controls.Add(Me.lblBIKOU5)
        Me.Panel2.Controls.Add(Me.lblBIKOU6)
        Me.Panel2.Controls.Add(Me.lblBIKOU7)
        Me.Panel2.Controls.Add(Me.lblBIKOU8)
        Me.Panel2.Controls.Add(Me.lblBIKOU9)
        Me.Panel2.Controls.Add(Me.lblBIKOU10)
        Me.Panel2.Controls.Add(Me.lblUKETM1)
        Me.Panel2.Controls.Add(Me.lblUKETM2)
        Me.Panel2.Controls.Add(Me.lblUKETM3)
        Me.Panel2.Controls.Add(Me.lblUKETM4)
        Me.Panel2.Controls.Add(Me.lblUKETM5)
        Me.Panel2.Controls.Add(Me.lblUKETM6)
        Me.Panel2.Controls.Add(Me.lblUKETM7)
        Me.Panel2.Controls.Add(Me.lblUKETM8)
        Me.Panel2.Controls.Add(Me.lblUKETM9)
        Me.Panel2.Controls.Add(Me.lblUKETM10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.lblUKENO1)
        Me.Panel2.Controls.Add(Me.lblCYODT1)
        Me.Panel2.Controls.Add(Me.lblFUTAN1)
        Me.Panel2.Controls.Add(Me.lblUKENO2)
        Me.Panel2.Controls.Add(Me.lblCYODT2)
        Me.Panel2.Controls.Add(Me.lblFUTAN2)
        Me.Panel2.Controls.Add(Me.lblUKENO3)
        Me.Panel2.Controls.Add(Me.lblCYODT3)
        Me.Panel2.Controls.Add(Me.lblFUTAN3)
        Me.Panel2.Controls.Add(Me.lblUKENO4)
        Me.Panel2.Controls.Add(Me.lblCYODT4)
        Me.Panel2.Controls.Add(Me.lblFUTAN4)
        Me.Panel2.Controls.Add(Me.lblUKENO5)
        Me.Panel2.Controls.Add(Me.lblCYODT5)
        Me.Panel2.Controls.Add(Me.lblFUTAN5)
        Me.Panel2.Controls.Add(Me.lblUKENO6)
        Me.Panel2.Controls.Add(Me.lblCYODT6)
        Me.Panel2.Controls.Add(Me.lblFUTAN6)
        Me.Panel2.Controls.Add(Me.lblUKENO7)
        Me.Panel2.Controls.Add(Me.lblCYODT7)
        Me.Panel2.Controls.Add(Me.lblFUTAN7)
        Me.Panel2.Controls.Add(Me.lblUKENO8)
        Me.Panel2.Controls.Add(Me.lblCYODT8)
        Me.Panel2.Controls.Add(Me.lblFUTAN8)
        Me.Panel2.Controls.Add(Me.lblUKENO9)
        Me.Panel2.Controls.Add(Me.lblCYODT9)
        Me.Panel2.Controls.Add(Me.lblFUTAN9)
        Me.Panel2.Controls.Add(Me.lblUKENO10)
        Me.Panel2.Controls.Add(Me.lblCYODT10)
        Me.Panel2.Controls.Add(Me.lblFUTAN10)
        Me.Panel2.Controls.Add(Me.lblUKEDT1)
        Me.Panel2.Controls.Add(Me.lblUKEDT2)
        Me.Panel2.Controls.Add(Me.lblUKEDT3)
        Me.Panel2.Controls.Add(Me.lblUKEDT4)
        Me.Panel2.Controls.Add(Me.lblUKEDT5)
        Me.Panel2.Controls.Add(Me.lblUKEDT6)
        Me.Panel2.Controls.Add(Me.lblUKEDT7)
        Me.Panel2.Controls.Add(Me.lblUKEDT8)
        Me.Panel2.Controls.Add(Me.lblUKEDT9)
        Me.Panel2.Controls.Add(Me.lblUKEDT10)
        Me.Panel2.Location = New System.Drawing.Point(342, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(806, 147)
        Me.Panel2.TabIndex = 10172
        '
        'lblRIYU10
        '
        Me.lblRIYU10.BackColor = System.Drawing.Color.White
        Me.lblRIYU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU10.Location = New System.Drawing.Point(328, 448)
        Me.lblRIYU10.Name = "lblRIYU10"
        Me.lblRIYU10.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU10.TabIndex = 10231
        Me.lblRIYU10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU9
        '
        Me.lblRIYU9.BackColor = System.Drawing.Color.White
        Me.lblRIYU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU9.Location = New System.Drawing.Point(328, 404)
        Me.lblRIYU9.Name = "lblRIYU9"
        Me.lblRIYU9.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU9.TabIndex = 10231
        Me.lblRIYU9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU8
        '
        Me.lblRIYU8.BackColor = System.Drawing.Color.White
        Me.lblRIYU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU8.Location = New System.Drawing.Point(328, 360)
        Me.lblRIYU8.Name = "lblRIYU8"
        Me.lblRIYU8.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU8.TabIndex = 10231
        Me.lblRIYU8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU7
        '
        Me.lblRIYU7.BackColor = System.Drawing.Color.White
        Me.lblRIYU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU7.Location = New System.Drawing.Point(328, 316)
        Me.lblRIYU7.Name = "lblRIYU7"
        Me.lblRIYU7.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU7.TabIndex = 10231
        Me.lblRIYU7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU6
        '
        Me.lblRIYU6.BackColor = System.Drawing.Color.White
        Me.lblRIYU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU6.Location = New System.Drawing.Point(328, 272)
        Me.lblRIYU6.Name = "lblRIYU6"
        Me.lblRIYU6.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU6.TabIndex = 10233
        Me.lblRIYU6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU5
        '
        Me.lblRIYU5.BackColor = System.Drawing.Color.White
        Me.lblRIYU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU5.Location = New System.Drawing.Point(328, 228)
        Me.lblRIYU5.Name = "lblRIYU5"
        Me.lblRIYU5.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU5.TabIndex = 10231
        Me.lblRIYU5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU4
        '
        Me.lblRIYU4.BackColor = System.Drawing.Color.White
        Me.lblRIYU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU4.Location = New System.Drawing.Point(328, 184)
        Me.lblRIYU4.Name = "lblRIYU4"
        Me.lblRIYU4.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU4.TabIndex = 10232
        Me.lblRIYU4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU3
        '
        Me.lblRIYU3.BackColor = System.Drawing.Color.White
        Me.lblRIYU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU3.Location = New System.Drawing.Point(328, 140)
        Me.lblRIYU3.Name = "lblRIYU3"
        Me.lblRIYU3.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU3.TabIndex = 10231
        Me.lblRIYU3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU2
        '
        Me.lblRIYU2.BackColor = System.Drawing.Color.White
        Me.lblRIYU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU2.Location = New System.Drawing.Point(328, 96)
        Me.lblRIYU2.Name = "lblRIYU2"
        Me.lblRIYU2.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU2.TabIndex = 10230
        Me.lblRIYU2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYU1
        '
        Me.lblRIYU1.BackColor = System.Drawing.Color.White
        Me.lblRIYU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU1.Location = New System.Drawing.Point(328, 52)
        Me.lblRIYU1.Name = "lblRIYU1"
        Me.lblRIYU1.Size = New System.Drawing.Size(477, 17)
        Me.lblRIYU1.TabIndex = 10229
        Me.lblRIYU1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAKE_NYUKIN
        '
        Me.lblKAKE_NYUKIN.BackColor = System.Drawing.Color.PaleGreen
        Me.lblKAKE_NYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKE_NYUKIN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKE_NYUKIN.ForeColor = System.Drawing.Color.Black
        Me.lblKAKE_NYUKIN.Location = New System.Drawing.Point(566, -1)
        Me.lblKAKE_NYUKIN.Name = "lblKAKE_NYUKIN"
        Me.lblKAKE_NYUKIN.Size = New System.Drawing.Size(120, 24)
        Me.lblKAKE_NYUKIN.TabIndex = 3981
        Me.lblKAKE_NYUKIN.Text = "売掛金額"
        Me.lblKAKE_NYUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMISYU1
        '
        Me.lblMISYU1.BackColor = System.Drawing.Color.White
        Me.lblMISYU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU1.Location = New System.Drawing.Point(566, 24)
        Me.lblMISYU1.Name = "lblMISYU1"
        Me.lblMISYU1.Size = New System.Drawing.Size(120, 29)
        Me.lblMISYU1.TabIndex = 3971
        Me.lblMISYU1.Text = "9"
        Me.lblMISYU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU2
        '
        Me.lblMISYU2.BackColor = System.Drawing.Color.White
        Me.lblMISYU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU2.Location = New System.Drawing.Point(566, 68)
        Me.lblMISYU2.Name = "lblMISYU2"
        Me.lblMISYU2.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU2.TabIndex = 3972
        Me.lblMISYU2.Text = "9"
        Me.lblMISYU2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU3
        '
        Me.lblMISYU3.BackColor = System.Drawing.Color.White
        Me.lblMISYU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU3.Location = New System.Drawing.Point(566, 112)
        Me.lblMISYU3.Name = "lblMISYU3"
        Me.lblMISYU3.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU3.TabIndex = 3973
        Me.lblMISYU3.Text = "9"
        Me.lblMISYU3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU4
        '
        Me.lblMISYU4.BackColor = System.Drawing.Color.White
        Me.lblMISYU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU4.Location = New System.Drawing.Point(566, 156)
        Me.lblMISYU4.Name = "lblMISYU4"
        Me.lblMISYU4.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU4.TabIndex = 3974
        Me.lblMISYU4.Text = "9"
        Me.lblMISYU4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU5
        '
        Me.lblMISYU5.BackColor = System.Drawing.Color.White
        Me.lblMISYU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU5.Location = New System.Drawing.Point(566, 200)
        Me.lblMISYU5.Name = "lblMISYU5"
        Me.lblMISYU5.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU5.TabIndex = 3975
        Me.lblMISYU5.Text = "9"
        Me.lblMISYU5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU6
        '
        Me.lblMISYU6.BackColor = System.Drawing.Color.White
        Me.lblMISYU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU6.Location = New System.Drawing.Point(566, 244)
        Me.lblMISYU6.Name = "lblMISYU6"
        Me.lblMISYU6.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU6.TabIndex = 3976
        Me.lblMISYU6.Text = "9"
        Me.lblMISYU6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU7
        '
        Me.lblMISYU7.BackColor = System.Drawing.Color.White
        Me.lblMISYU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU7.Location = New System.Drawing.Point(566, 288)
        Me.lblMISYU7.Name = "lblMISYU7"
        Me.lblMISYU7.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU7.TabIndex = 3977
        Me.lblMISYU7.Text = "9"
        Me.lblMISYU7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU8
        '
        Me.lblMISYU8.BackColor = System.Drawing.Color.White
        Me.lblMISYU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU8.Location = New System.Drawing.Point(566, 332)
        Me.lblMISYU8.Name = "lblMISYU8"
        Me.lblMISYU8.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU8.TabIndex = 3978
        Me.lblMISYU8.Text = "9"
        Me.lblMISYU8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU9
        '
        Me.lblMISYU9.BackColor = System.Drawing.Color.White
        Me.lblMISYU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU9.Location = New System.Drawing.Point(566, 376)
        Me.lblMISYU9.Name = "lblMISYU9"
        Me.lblMISYU9.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU9.TabIndex = 3979
        Me.lblMISYU9.Text = "9"
        Me.lblMISYU9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU0
        '
        Me.lblMISYU0.BackColor = System.Drawing.Color.White
        Me.lblMISYU0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU0.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU0.Location = New System.Drawing.Point(566, 420)
        Me.lblMISYU0.Name = "lblMISYU0"
        Me.lblMISYU0.Size = New System.Drawing.Size(120, 45)
        Me.lblMISYU0.TabIndex = 3980
        Me.lblMISYU0.Text = "9"
        Me.lblMISYU0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKIN
        '
        Me.lblNYUKIN.BackColor = System.Drawing.Color.PaleGreen
        Me.lblNYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKIN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKIN.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKIN.Location = New System.Drawing.Point(447, -1)
        Me.lblNYUKIN.Name = "lblNYUKIN"
        Me.lblNYUKIN.Size = New System.Drawing.Size(120, 24)
        Me.lblNYUKIN.TabIndex = 3939
        Me.lblNYUKIN.Text = "入金金額"
        Me.lblNYUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNYUKN1
        '
        Me.lblNYUKN1.BackColor = System.Drawing.Color.White
        Me.lblNYUKN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN1.Location = New System.Drawing.Point(447, 24)
        Me.lblNYUKN1.Name = "lblNYUKN1"
        Me.lblNYUKN1.Size = New System.Drawing.Size(120, 29)
        Me.lblNYUKN1.TabIndex = 3929
        Me.lblNYUKN1.Text = "9,999,999"
        Me.lblNYUKN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN2
        '
        Me.lblNYUKN2.BackColor = System.Drawing.Color.White
        Me.lblNYUKN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN2.Location = New System.Drawing.Point(447, 68)
        Me.lblNYUKN2.Name = "lblNYUKN2"
        Me.lblNYUKN2.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN2.TabIndex = 3930
        Me.lblNYUKN2.Text = "9,999,999"
        Me.lblNYUKN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN3
        '
        Me.lblNYUKN3.BackColor = System.Drawing.Color.White
        Me.lblNYUKN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN3.Location = New System.Drawing.Point(447, 112)
        Me.lblNYUKN3.Name = "lblNYUKN3"
        Me.lblNYUKN3.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN3.TabIndex = 3931
        Me.lblNYUKN3.Text = "9,999,999"
        Me.lblNYUKN3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN4
        '
        Me.lblNYUKN4.BackColor = System.Drawing.Color.White
        Me.lblNYUKN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN4.Location = New System.Drawing.Point(447, 156)
        Me.lblNYUKN4.Name = "lblNYUKN4"
        Me.lblNYUKN4.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN4.TabIndex = 3932
        Me.lblNYUKN4.Text = "9,999,999"
        Me.lblNYUKN4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN5
        '
        Me.lblNYUKN5.BackColor = System.Drawing.Color.White
        Me.lblNYUKN5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN5.Location = New System.Drawing.Point(447, 200)
        Me.lblNYUKN5.Name = "lblNYUKN5"
        Me.lblNYUKN5.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN5.TabIndex = 3933
        Me.lblNYUKN5.Text = "9,999,999"
        Me.lblNYUKN5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN6
        '
        Me.lblNYUKN6.BackColor = System.Drawing.Color.White
        Me.lblNYUKN6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN6.Location = New System.Drawing.Point(447, 244)
        Me.lblNYUKN6.Name = "lblNYUKN6"
        Me.lblNYUKN6.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN6.TabIndex = 3934
        Me.lblNYUKN6.Text = "9,999,999"
        Me.lblNYUKN6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN7
        '
        Me.lblNYUKN7.BackColor = System.Drawing.Color.White
        Me.lblNYUKN7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN7.Location = New System.Drawing.Point(447, 288)
        Me.lblNYUKN7.Name = "lblNYUKN7"
        Me.lblNYUKN7.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN7.TabIndex = 3935
        Me.lblNYUKN7.Text = "9,999,999"
        Me.lblNYUKN7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN8
        '
        Me.lblNYUKN8.BackColor = System.Drawing.Color.White
        Me.lblNYUKN8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN8.Location = New System.Drawing.Point(447, 332)
        Me.lblNYUKN8.Name = "lblNYUKN8"
        Me.lblNYUKN8.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN8.TabIndex = 3936
        Me.lblNYUKN8.Text = "9,999,999"
        Me.lblNYUKN8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN9
        '
        Me.lblNYUKN9.BackColor = System.Drawing.Color.White
        Me.lblNYUKN9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN9.Location = New System.Drawing.Point(447, 376)
        Me.lblNYUKN9.Name = "lblNYUKN9"
        Me.lblNYUKN9.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN9.TabIndex = 3937
        Me.lblNYUKN9.Text = "9,999,999"
        Me.lblNYUKN9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN10
        '
        Me.lblNYUKN10.BackColor = System.Drawing.Color.White
        Me.lblNYUKN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN10.Location = New System.Drawing.Point(447, 420)
        Me.lblNYUKN10.Name = "lblNYUKN10"
        Me.lblNYUKN10.Size = New System.Drawing.Size(120, 45)
        Me.lblNYUKN10.TabIndex = 3938
        Me.lblNYUKN10.Text = "9,999,999"
        Me.lblNYUKN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.PaleGreen
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(685, -1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 24)
        Me.Label17.TabIndex = 3928
        Me.Label17.Text = "備考"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBIKOU1
        '
        Me.lblBIKOU1.BackColor = System.Drawing.Color.White
        Me.lblBIKOU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU1.Location = New System.Drawing.Point(685, 24)
        Me.lblBIKOU1.Name = "lblBIKOU1"
        Me.lblBIKOU1.Size = New System.Drawing.Size(120, 29)
        Me.lblBIKOU1.TabIndex = 3918
        Me.lblBIKOU1.Text = "ＫＫＫ"
        Me.lblBIKOU1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU2
        '
        Me.lblBIKOU2.BackColor = System.Drawing.Color.White
        Me.lblBIKOU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU2.Location = New System.Drawing.Point(685, 68)
        Me.lblBIKOU2.Name = "lblBIKOU2"
        Me.lblBIKOU2.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU2.TabIndex = 3919
        Me.lblBIKOU2.Text = "ＫＫＫ"
        Me.lblBIKOU2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU3
        '
        Me.lblBIKOU3.BackColor = System.Drawing.Color.White
        Me.lblBIKOU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU3.Location = New System.Drawing.Point(685, 112)
        Me.lblBIKOU3.Name = "lblBIKOU3"
        Me.lblBIKOU3.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU3.TabIndex = 3920
        Me.lblBIKOU3.Text = "ＫＫＫ"
        Me.lblBIKOU3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU4
        '
        Me.lblBIKOU4.BackColor = System.Drawing.Color.White
        Me.lblBIKOU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU4.Location = New System.Drawing.Point(685, 156)
        Me.lblBIKOU4.Name = "lblBIKOU4"
        Me.lblBIKOU4.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU4.TabIndex = 3921
        Me.lblBIKOU4.Text = "ＫＫＫ"
        Me.lblBIKOU4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU5
        '
        Me.lblBIKOU5.BackColor = System.Drawing.Color.White
        Me.lblBIKOU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU5.Location = New System.Drawing.Point(685, 200)
        Me.lblBIKOU5.Name = "lblBIKOU5"
        Me.lblBIKOU5.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU5.TabIndex = 3922
        Me.lblBIKOU5.Text = "ＫＫＫ"
        Me.lblBIKOU5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU6
        '
        Me.lblBIKOU6.BackColor = System.Drawing.Color.White
        Me.lblBIKOU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU6.Location = New System.Drawing.Point(685, 244)
        Me.lblBIKOU6.Name = "lblBIKOU6"
        Me.lblBIKOU6.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU6.TabIndex = 3923
        Me.lblBIKOU6.Text = "ＫＫＫ"
        Me.lblBIKOU6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU7
        '
        Me.lblBIKOU7.BackColor = System.Drawing.Color.White
        Me.lblBIKOU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU7.Location = New System.Drawing.Point(685, 288)
        Me.lblBIKOU7.Name = "lblBIKOU7"
        Me.lblBIKOU7.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU7.TabIndex = 3924
        Me.lblBIKOU7.Text = "ＫＫＫ"
        Me.lblBIKOU7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU8
        '
        Me.lblBIKOU8.BackColor = System.Drawing.Color.White
        Me.lblBIKOU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU8.Location = New System.Drawing.Point(685, 332)
        Me.lblBIKOU8.Name = "lblBIKOU8"
        Me.lblBIKOU8.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU8.TabIndex = 3925
        Me.lblBIKOU8.Text = "ＫＫＫ"
        Me.lblBIKOU8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU9
        '
        Me.lblBIKOU9.BackColor = System.Drawing.Color.White
        Me.lblBIKOU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU9.Location = New System.Drawing.Point(685, 376)
        Me.lblBIKOU9.Name = "lblBIKOU9"
        Me.lblBIKOU9.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU9.TabIndex = 3926
        Me.lblBIKOU9.Text = "ＫＫＫ"
        Me.lblBIKOU9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU10
        '
        Me.lblBIKOU10.BackColor = System.Drawing.Color.White
        Me.lblBIKOU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU10.Location = New System.Drawing.Point(685, 420)
        Me.lblBIKOU10.Name = "lblBIKOU10"
        Me.lblBIKOU10.Size = New System.Drawing.Size(120, 45)
        Me.lblBIKOU10.TabIndex = 3927
        Me.lblBIKOU10.Text = "ＫＫＫ"
        Me.lblBIKOU10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUKETM1
        '
        Me.lblUKETM1.BackColor = System.Drawing.Color.White
        Me.lblUKETM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM1.Location = New System.Drawing.Point(259, 24)
        Me.lblUKETM1.Name = "lblUKETM1"
        Me.lblUKETM1.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM1.TabIndex = 3907
        Me.lblUKETM1.Text = "99:99"
        Me.lblUKETM1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM2
        '
        Me.lblUKETM2.BackColor = System.Drawing.Color.White
        Me.lblUKETM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM2.Location = New System.Drawing.Point(259, 68)
        Me.lblUKETM2.Name = "lblUKETM2"
        Me.lblUKETM2.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM2.TabIndex = 3908
        Me.lblUKETM2.Text = "99:99"
        Me.lblUKETM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM3
        '
        Me.lblUKETM3.BackColor = System.Drawing.Color.White
        Me.lblUKETM3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM3.Location = New System.Drawing.Point(259, 112)
        Me.lblUKETM3.Name = "lblUKETM3"
        Me.lblUKETM3.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM3.TabIndex = 3909
        Me.lblUKETM3.Text = "99:99"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
