<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm38Stera
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm38Stera))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.pnlKINGAKU = New System.Windows.Forms.Panel()
        Me.lblAMOUNT = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMSG3 = New System.Windows.Forms.Label()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.lblMSG2 = New System.Windows.Forms.Label()
        Me.picREI0 = New System.Windows.Forms.PictureBox()
        Me.picREI3 = New System.Windows.Forms.PictureBox()
        Me.picREI2 = New System.Windows.Forms.PictureBox()
        Me.picREI1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picIMG = New System.Windows.Forms.PictureBox()
        Me.btnKAISHI = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.timKESSAI = New System.Windows.Forms.Timer(Me.components)
        Me.timTIMEOUT = New System.Windows.Forms.Timer(Me.components)
        Me.timPrintRetry = New System.Windows.Forms.Timer(Me.components)
        Me.timCHECK = New System.Windows.Forms.Timer(Me.components)
        Me.timERROR = New System.Windows.Forms.Timer(Me.components)
        Me.pnlEPAYCODE = New System.Windows.Forms.Panel()
        Me.btnWAON = New System.Windows.Forms.Button()
        Me.btnNANACO = New System.Windows.Forms.Button()
        Me.btnQUICPAY = New System.Windows.Forms.Button()
        Me.btnEDY = New System.Windows.Forms.Button()
        Me.btnID = New System.Windows.Forms.Button()
        Me.btnKOTSU = New System.Windows.Forms.Button()
        Me.btnPITAPA = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblKUBUN1 = New System.Windows.Forms.Label()
        Me.lblKUBUN2 = New System.Windows.Forms.Label()
        Me.lblKUBUN3 = New System.Windows.Forms.Label()
        Me.pnlTORIKESHI = New System.Windows.Forms.Panel()
        Me.lblVALUE5 = New System.Windows.Forms.Label()
        Me.lblKUBUN5 = New System.Windows.Forms.Label()
        Me.lblVALUE4 = New System.Windows.Forms.Label()
        Me.lblKUBUN4 = New System.Windows.Forms.Label()
        Me.lblVALUE2 = New System.Windows.Forms.Label()
        Me.lblVALUE1 = New System.Windows.Forms.Label()
        Me.lblVALUE3 = New System.Windows.Forms.Label()
        Me.AxOP = New AxOposCAT_CCO.AxOPOSCAT()
        Me.picREI1H = New System.Windows.Forms.PictureBox()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKINGAKU.SuspendLayout()
        CType(Me.picREI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picIMG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEPAYCODE.SuspendLayout()
        Me.pnlTORIKESHI.SuspendLayout()
        CType(Me.AxOP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI1H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(1000, 50)
        Me.Panel3.TabIndex = 4530
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(945, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10203
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(28, 11)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(374, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "クレジット"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlKINGAKU
        '
        Me.pnlKINGAKU.Controls.Add(Me.lblAMOUNT)
        Me.pnlKINGAKU.Controls.Add(Me.Label1)
        Me.pnlKINGAKU.Controls.Add(Me.Label2)
        Me.pnlKINGAKU.Location = New System.Drawing.Point(31, 92)
        Me.pnlKINGAKU.Name = "pnlKINGAKU"
        Me.pnlKINGAKU.Size = New System.Drawing.Size(407, 74)
        Me.pnlKINGAKU.TabIndex = 4561
        '
        'lblAMOUNT
        '
        Me.lblAMOUNT.BackColor = System.Drawing.Color.White
        Me.lblAMOUNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAMOUNT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAMOUNT.Font = New System.Drawing.Font("メイリオ", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAMOUNT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAMOUNT.Location = New System.Drawing.Point(119, 0)
        Me.lblAMOUNT.Name = "lblAMOUNT"
        Me.lblAMOUNT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAMOUNT.Size = New System.Drawing.Size(274, 62)
        Me.lblAMOUNT.TabIndex = 4551
        Me.lblAMOUNT.Text = "9,999,999"
        Me.lblAMOUNT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(115, 62)
        Me.Label1.TabIndex = 4550
        Me.Label1.Text = "決済金額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DimGray
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(384, 62)
        Me.Label2.TabIndex = 4552
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG3
        '
        Me.lblMSG3.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG3.Location = New System.Drawing.Point(462, 138)
        Me.lblMSG3.Name = "lblMSG3"
        Me.lblMSG3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG3.Size = New System.Drawing.Size(522, 28)
        Me.lblMSG3.TabIndex = 4564
        Me.lblMSG3.Text = "電子マネーの種類を選んでください。"
        Me.lblMSG3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG1.Location = New System.Drawing.Point(462, 84)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG1.Size = New System.Drawing.Size(522, 28)
        Me.lblMSG1.TabIndex = 4562
        Me.lblMSG1.Text = "電子マネーの種類を選んでください。"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMSG2
        '
        Me.lblMSG2.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG2.Location = New System.Drawing.Point(462, 111)
        Me.lblMSG2.Name = "lblMSG2"
        Me.lblMSG2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG2.Size = New System.Drawing.Size(522, 28)
        Me.lblMSG2.TabIndex = 4563
        Me.lblMSG2.Text = "電子マネーの種類を選んでください。"
        Me.lblMSG2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picREI0
        '
        Me.picREI0.Image = CType(resources.GetObject("picREI0.Image"), System.Drawing.Image)
        Me.picREI0.Location = New System.Drawing.Point(308, 470)
        Me.picREI0.Name = "picREI0"
        Me.picREI0.Size = New System.Drawing.Size(80, 180)
        Me.picREI0.TabIndex = 4576
        Me.picREI0.TabStop = False
        Me.picREI0.Visible = False
        '
        'picREI3
        '
        Me.picREI3.Image = CType(resources.GetObject("picREI3.Image"), System.Drawing.Image)
        Me.picREI3.Location = New System.Drawing.Point(784, 471)
        Me.picREI3.Name = "picREI3"
        Me.picREI3.Size = New System.Drawing.Size(80, 180)
        Me.picREI3.TabIndex = 4575
        Me.picREI3.TabStop = False
        Me.picREI3.Visible = False
        '
        'picREI2
        '
        Me.picREI2.Image = CType(resources.GetObject("picREI2.Image"), System.Drawing.Image)
        Me.picREI2.Location = New System.Drawing.Point(632, 470)
        Me.picREI2.Name = "picREI2"
        Me.picREI2.Size = New System.Drawing.Size(80, 180)
        Me.picREI2.TabIndex = 4574
        Me.picREI2.TabStop = False
        Me.picREI2.Visible = False
        '
        'picREI1
        '
        Me.picREI1.Image = CType(resources.GetObject("picREI1.Image"), System.Drawing.Image)
        Me.picREI1.Location = New System.Drawing.Point(460, 470)
        Me.picREI1.Name = "picREI1"
        Me.picREI1.Size = New System.Drawing.Size(80, 180)
        Me.picREI1.TabIndex = 4573
        Me.picREI1.TabStop = False
        Me.picREI1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(998, 72)
        Me.StatusStrip1.TabIndex = 4569
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(880, 67)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picIMG
        '
        Me.picIMG.Image = CType(resources.GetObject("picIMG.Image"), System.Drawing.Image)
        Me.picIMG.Location = New System.Drawing.Point(34, 180)
        Me.picIMG.Name = "picIMG"
        Me.picIMG.Size = New System.Drawing.Size(500, 280)
        Me.picIMG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIMG.TabIndex = 4570
        Me.picIMG.TabStop = False
        '
        'btnKAISHI
        '
        Me.btnKAISHI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKAISHI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAISHI.ForeColor = System.Drawing.Color.White
        Me.btnKAISHI.Image = CType(resources.GetObject("btnKAISHI.Image"), System.Drawing.Image)
        Me.btnKAISHI.Location = New System.Drawing.Point(835, 395)
        Me.btnKAISHI.Name = "btnKAISHI"
        Me.btnKAISHI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAISHI.TabIndex = 4572
        Me.btnKAISHI.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Salmon
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(702, 395)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4567
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'timKESSAI
        '
        '
        'timTIMEOUT
        '
        Me.timTIMEOUT.Interval = 180000
        '
        'timCHECK
        '
        '
        'timERROR
        '
        Me.timERROR.Interval = 1000
        '
        'pnlEPAYCODE
        '
        Me.pnlEPAYCODE.Controls.Add(Me.btnWAON)
        Me.pnlEPAYCODE.Controls.Add(Me.btnNANACO)
        Me.pnlEPAYCODE.Controls.Add(Me.btnQUICPAY)
        Me.pnlEPAYCODE.Controls.Add(Me.btnEDY)
        Me.pnlEPAYCODE.Controls.Add(Me.btnID)
        Me.pnlEPAYCODE.Controls.Add(Me.btnKOTSU)
        Me.pnlEPAYCODE.Controls.Add(Me.btnPITAPA)
        Me.pnlEPAYCODE.Location = New System.Drawing.Point(916, 153)
        Me.pnlEPAYCODE.Name = "pnlEPAYCODE"
        Me.pnlEPAYCODE.Size = New System.Drawing.Size(394, 216)
        Me.pnlEPAYCODE.TabIndex = 4580
        '
        'btnWAON
        '
        Me.btnWAON.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnWAON.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnWAON.ForeColor = System.Drawing.Color.White
        Me.btnWAON.Image = CType(resources.GetObject("btnWAON.Image"), System.Drawing.Image)
        Me.btnWAON.Location = New System.Drawing.Point(1, 71)
        Me.btnWAON.Name = "btnWAON"
        Me.btnWAON.Size = New System.Drawing.Size(120, 70)
        Me.btnWAON.TabIndex = 4548
        Me.btnWAON.UseVisualStyleBackColor = False
        '
        'btnNANACO
        '
        Me.btnNANACO.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnNANACO.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNANACO.ForeColor = System.Drawing.Color.White
        Me.btnNANACO.Image = CType(resources.GetObject("btnNANACO.Image"), System.Drawing.Image)
        Me.btnNANACO.Location = New System.Drawing.Point(134, 71)
        Me.btnNANACO.Name = "btnNANACO"
        Me.btnNANACO.Size = New System.Drawing.Size(120, 70)
        Me.btnNANACO.TabIndex = 4547
        Me.btnNANACO.UseVisualStyleBackColor = False
        '
        'btnQUICPAY
        '
        Me.btnQUICPAY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnQUICPAY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnQUICPAY.ForeColor = System.Drawing.Color.White
        Me.btnQUICPAY.Image = CType(resources.GetObject("btnQUICPAY.Image"), System.Drawing.Image)
        Me.btnQUICPAY.Location = New System.Drawing.Point(267, 71)
        Me.btnQUICPAY.Name = "btnQUICPAY"
        Me.btnQUICPAY.Size = New System.Drawing.Size(120, 70)
        Me.btnQUICPAY.TabIndex = 4546
        Me.btnQUICPAY.UseVisualStyleBackColor = False
        '
        'btnEDY
        '
        Me.btnEDY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnEDY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEDY.ForeColor = System.Drawing.Color.White
        Me.btnEDY.Image = CType(resources.GetObject("btnEDY.Image"), System.Drawing.Image)
        Me.btnEDY.Location = New System.Drawing.Point(267, 0)
        Me.btnEDY.Name = "btnEDY"
        Me.btnEDY.Size = New System.Drawing.Size(120, 70)
        Me.btnEDY.TabIndex = 4545
        Me.btnEDY.UseVisualStyleBackColor = False
        '
        'btnID
        '
        Me.btnID.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnID.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnID.ForeColor = System.Drawing.Color.White
        Me.btnID.Image = CType(resources.GetObject("btnID.Image"), System.Drawing.Image)
        Me.btnID.Location = New System.Drawing.Point(1, 0)
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(120, 70)
        Me.btnID.TabIndex = 4544
        Me.btnID.UseVisualStyleBackColor = False
        '
        'btnKOTSU
        '
        Me.btnKOTSU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKOTSU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKOTSU.ForeColor = System.Drawing.Color.White
        Me.btnKOTSU.Image = CType(resources.GetObject("btnKOTSU.Image"), System.Drawing.Image)
        Me.btnKOTSU.Location = New System.Drawing.Point(134, 0)
        Me.btnKOTSU.Name = "btnKOTSU"
        Me.btnKOTSU.Size = New System.Drawing.Size(120, 70)
        Me.btnKOTSU.TabIndex = 4536
        Me.btnKOTSU.UseVisualStyleBackColor = False
        '
        'btnPITAPA
        '
        Me.btnPITAPA.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnPITAPA.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPITAPA.ForeColor = System.Drawing.Color.White
        Me.btnPITAPA.Image = CType(resources.GetObject("btnPITAPA.Image"), System.Drawing.Image)
        Me.btnPITAPA.Location = New System.Drawing.Point(1, 142)
        Me.btnPITAPA.Name = "btnPITAPA"
        Me.btnPITAPA.Size = New System.Drawing.Size(120, 70)
        Me.btnPITAPA.TabIndex = 4542
        Me.btnPITAPA.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(364, 28)
        Me.Label3.TabIndex = 4581
        Me.Label3.Text = "店舗側の画面で以下を入力してください"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKUBUN1
        '
        Me.lblKUBUN1.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKUBUN1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKUBUN1.Location = New System.Drawing.Point(6, 40)
        Me.lblKUBUN1.Name = "lblKUBUN1"
        Me.lblKUBUN1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKUBUN1.Size = New System.Drawing.Size(160, 28)
        Me.lblKUBUN1.TabIndex = 4582
        Me.lblKUBUN1.Text = "取消/返品対象："
        Me.lblKUBUN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKUBUN2
        '
        Me.lblKUBUN2.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKUBUN2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKUBUN2.Location = New System.Drawing.Point(6, 70)
        Me.lblKUBUN2.Name = "lblKUBUN2"
        Me.lblKUBUN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKUBUN2.Size = New System.Drawing.Size(160, 28)
        Me.lblKUBUN2.TabIndex = 4583
        Me.lblKUBUN2.Text = "カード番号："
        Me.lblKUBUN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKUBUN3
        '
        Me.lblKUBUN3.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKUBUN3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKUBUN3.Location = New System.Drawing.Point(6, 100)
        Me.lblKUBUN3.Name = "lblKUBUN3"
        Me.lblKUBUN3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKUBUN3.Size = New System.Drawing.Size(160, 28)
        Me.lblKUBUN3.TabIndex = 4584
        Me.lblKUBUN3.Text = "伝票番号："
        Me.lblKUBUN3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTORIKESHI
        '
        Me.pnlTORIKESHI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTORIKESHI.Controls.Add(Me.lblVALUE5)
        Me.pnlTORIKESHI.Controls.Add(Me.lblKUBUN5)
        Me.pnlTORIKESHI.Controls.Add(Me.lblVALUE4)
        Me.pnlTORIKESHI.Controls.Add(Me.lblKUBUN4)
        Me.pnlTORIKESHI.Controls.Add(Me.lblVALUE2)
        Me.pnlTORIKESHI.Controls.Add(Me.Label3)
        Me.pnlTORIKESHI.Controls.Add(Me.lblVALUE1)
        Me.pnlTORIKESHI.Controls.Add(Me.lblVALUE3)
        Me.pnlTORIKESHI.Controls.Add(Me.lblKUBUN2)
        Me.pnlTORIKESHI.Controls.Add(Me.lblKUBUN1)
        Me.pnlTORIKESHI.Controls.Add(Me.lblKUBUN3)
        Me.pnlTORIKESHI.Location = New System.Drawing.Point(550, 180)
        Me.pnlTORIKESHI.Name = "pnlTORIKESHI"
        Me.pnlTORIKESHI.Size = New System.Drawing.Size(413, 209)
        Me.pnlTORIKESHI.TabIndex = 4585
        '
        'lblVALUE5
        '
        Me.lblVALUE5.BackColor = System.Drawing.Color.Transparent
        Me.lblVALUE5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVALUE5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVALUE5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVALUE5.Location = New System.Drawing.Point(156, 159)
        Me.lblVALUE5.Name = "lblVALUE5"
        Me.lblVALUE5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVALUE5.Size = New System.Drawing.Size(238, 28)
        Me.lblVALUE5.TabIndex = 4592
        Me.lblVALUE5.Text = "＊＊＊＊＊"
        Me.lblVALUE5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKUBUN5
        '
        Me.lblKUBUN5.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKUBUN5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKUBUN5.Location = New System.Drawing.Point(6, 159)
        Me.lblKUBUN5.Name = "lblKUBUN5"
        Me.lblKUBUN5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKUBUN5.Size = New System.Drawing.Size(160, 28)
        Me.lblKUBUN5.TabIndex = 4591
        Me.lblKUBUN5.Text = "＊＊＊："
        Me.lblKUBUN5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVALUE4
        '
        Me.lblVALUE4.BackColor = System.Drawing.Color.Transparent
        Me.lblVALUE4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVALUE4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVALUE4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVALUE4.Location = New System.Drawing.Point(156, 129)
        Me.lblVALUE4.Name = "lblVALUE4"
        Me.lblVALUE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVALUE4.Size = New System.Drawing.Size(238, 28)
        Me.lblVALUE4.TabIndex = 4590
        Me.lblVALUE4.Text = "一括払い"
        Me.lblVALUE4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKUBUN4
        '
        Me.lblKUBUN4.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKUBUN4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKUBUN4.Location = New System.Drawing.Point(6, 129)
        Me.lblKUBUN4.Name = "lblKUBUN4"
        Me.lblKUBUN4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKUBUN4.Size = New System.Drawing.Size(160, 28)
        Me.lblKUBUN4.TabIndex = 4589
        Me.lblKUBUN4.Text = "支払区分："
        Me.lblKUBUN4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVALUE2
        '
        Me.lblVALUE2.BackColor = System.Drawing.Color.Transparent
        Me.lblVALUE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVALUE2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVALUE2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVALUE2.Location = New System.Drawing.Point(156, 70)
        Me.lblVALUE2.Name = "lblVALUE2"
        Me.lblVALUE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVALUE2.Size = New System.Drawing.Size(238, 28)
        Me.lblVALUE2.TabIndex = 4587
        Me.lblVALUE2.Text = "************1234"
        Me.lblVALUE2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVALUE1
        '
        Me.lblVALUE1.BackColor = System.Drawing.Color.Transparent
        Me.lblVALUE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVALUE1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVALUE1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVALUE1.Location = New System.Drawing.Point(156, 40)
        Me.lblVALUE1.Name = "lblVALUE1"
        Me.lblVALUE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVALUE1.Size = New System.Drawing.Size(238, 28)
        Me.lblVALUE1.TabIndex = 4586
        Me.lblVALUE1.Text = "売上"
        Me.lblVALUE1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVALUE3
        '
        Me.lblVALUE3.BackColor = System.Drawing.Color.Transparent
        Me.lblVALUE3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVALUE3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVALUE3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVALUE3.Location = New System.Drawing.Point(156, 100)
        Me.lblVALUE3.Name = "lblVALUE3"
        Me.lblVALUE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVALUE3.Size = New System.Drawing.Size(238, 28)
        Me.lblVALUE3.TabIndex = 4588
        Me.lblVALUE3.Text = "01234"
        Me.lblVALUE3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AxOP
        '
        Me.AxOP.Enabled = True
        Me.AxOP.Location = New System.Drawing.Point(34, 470)
        Me.AxOP.Name = "AxOP"
        Me.AxOP.OcxState = CType(resources.GetObject("AxOP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOP.Size = New System.Drawing.Size(192, 192)
        Me.AxOP.TabIndex = 4579
        '
        'picREI1H
        '
        Me.picREI1H.Image = CType(resources.GetObject("picREI1H.Image"), System.Drawing.Image)
        Me.picREI1H.Location = New System.Drawing.Point(544, 470)
        Me.picREI1H.Name = "picREI1H"
        Me.picREI1H.Size = New System.Drawing.Size(80, 180)
        Me.picREI1H.TabIndex = 4586
        Me.picREI1H.TabStop = False
        Me.picREI1H.Visible = False
        '
        'frm38Stera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(998, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnKAISHI)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.picREI1H)
        Me.Controls.Add(Me.pnlEPAYCODE)
        Me.Controls.Add(Me.AxOP)
        Me.Controls.Add(Me.picREI0)
        Me.Controls.Add(Me.picREI3)
        Me.Controls.Add(Me.picREI2)
        Me.Controls.Add(Me.picREI1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.picIMG)
        Me.Controls.Add(Me.lblMSG3)
        Me.Controls.Add(Me.lblMSG1)
        Me.Controls.Add(Me.lblMSG2)
        Me.Controls.Add(Me.pnlKINGAKU)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlTORIKESHI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm38Stera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKINGAKU.ResumeLayout(False)
        CType(Me.picREI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picIMG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEPAYCODE.ResumeLayout(False)
        Me.pnlTORIKESHI.ResumeLayout(False)
        CType(Me.AxOP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI1H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents pnlKINGAKU As System.Windows.Forms.Panel
    Public WithEvents lblAMOUNT As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblMSG3 As System.Windows.Forms.Label
    Public WithEvents lblMSG1 As System.Windows.Forms.Label
    Public WithEvents lblMSG2 As System.Windows.Forms.Label
    Friend WithEvents picREI0 As System.Windows.Forms.PictureBox
    Friend WithEvents picREI3 As System.Windows.Forms.PictureBox
    Friend WithEvents picREI2 As System.Windows.Forms.PictureBox
    Friend WithEvents picREI1 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picIMG As System.Windows.Forms.PictureBox
    Friend WithEvents btnKAISHI As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents timKESSAI As System.Windows.Forms.Timer
    Friend WithEvents timTIMEOUT As System.Windows.Forms.Timer
    Friend WithEvents timPrintRetry As System.Windows.Forms.Timer
    Friend WithEvents timCHECK As System.Windows.Forms.Timer
    Friend WithEvents timERROR As System.Windows.Forms.Timer
    Friend WithEvents AxOP As AxOposCAT_CCO.AxOPOSCAT
    Friend WithEvents pnlEPAYCODE As System.Windows.Forms.Panel
    Friend WithEvents btnWAON As System.Windows.Forms.Button
    Friend WithEvents btnNANACO As System.Windows.Forms.Button
    Friend WithEvents btnQUICPAY As System.Windows.Forms.Button
    Friend WithEvents btnEDY As System.Windows.Forms.Button
    Friend WithEvents btnID As System.Windows.Forms.Button
    Friend WithEvents btnKOTSU As System.Windows.Forms.Button
    Friend WithEvents btnPITAPA As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblKUBUN1 As System.Windows.Forms.Label
    Public WithEvents lblKUBUN2 As System.Windows.Forms.Label
    Public WithEvents lblKUBUN3 As System.Windows.Forms.Label
    Friend WithEvents pnlTORIKESHI As System.Windows.Forms.Panel
    Public WithEvents lblVALUE2 As System.Windows.Forms.Label
    Public WithEvents lblVALUE1 As System.Windows.Forms.Label
    Public WithEvents lblVALUE3 As System.Windows.Forms.Label
    Public WithEvents lblVALUE5 As System.Windows.Forms.Label
    Public WithEvents lblKUBUN5 As System.Windows.Forms.Label
    Public WithEvents lblVALUE4 As System.Windows.Forms.Label
    Public WithEvents lblKUBUN4 As System.Windows.Forms.Label
    Friend WithEvents picREI1H As System.Windows.Forms.PictureBox
End Class
