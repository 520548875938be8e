<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm37Fenrador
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm37Fenrador))
        Me.timKESSAI = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picIMG = New System.Windows.Forms.PictureBox()
        Me.pnlQRCODE = New System.Windows.Forms.Panel()
        Me.btnLINEPAY = New System.Windows.Forms.Button()
        Me.btnWECHATPAY = New System.Windows.Forms.Button()
        Me.btnDBARAI = New System.Windows.Forms.Button()
        Me.btnMELPAY = New System.Windows.Forms.Button()
        Me.btnAUPAY = New System.Windows.Forms.Button()
        Me.btnRAKUTEN = New System.Windows.Forms.Button()
        Me.btnPAYPAY = New System.Windows.Forms.Button()
        Me.btnKAISHI = New System.Windows.Forms.Button()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAMOUNT = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picREI1 = New System.Windows.Forms.PictureBox()
        Me.lblMSG2 = New System.Windows.Forms.Label()
        Me.picREI2 = New System.Windows.Forms.PictureBox()
        Me.picREI3 = New System.Windows.Forms.PictureBox()
        Me.timTIMEOUT = New System.Windows.Forms.Timer(Me.components)
        Me.lblMSG3 = New System.Windows.Forms.Label()
        Me.txtQRCODE = New System.Windows.Forms.TextBox()
        Me.timPrintRetry = New System.Windows.Forms.Timer(Me.components)
        Me.timERROR = New System.Windows.Forms.Timer(Me.components)
        Me.timCHECK = New System.Windows.Forms.Timer(Me.components)
        Me.picREI0 = New System.Windows.Forms.PictureBox()
        Me.pnlKINGAKU = New System.Windows.Forms.Panel()
        Me.btnFenrador_Support = New System.Windows.Forms.Button()
        Me.timJIKKOU = New System.Windows.Forms.Timer(Me.components)
        Me.AxOPOSCAT1 = New AxOposCAT_SO.AxOPOSCAT()
        Me.AxOP = New AxOposCAT_FenradorCO.AxOPOSCAT_FENRADOR()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picIMG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlQRCODE.SuspendLayout()
        CType(Me.picREI1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKINGAKU.SuspendLayout()
        CType(Me.AxOPOSCAT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'timKESSAI
        '
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(899, 50)
        Me.Panel3.TabIndex = 4529
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(841, 5)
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
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Salmon
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(617, 395)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4537
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(898, 72)
        Me.StatusStrip1.TabIndex = 4539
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
        Me.picIMG.Location = New System.Drawing.Point(34, 181)
        Me.picIMG.Name = "picIMG"
        Me.picIMG.Size = New System.Drawing.Size(400, 280)
        Me.picIMG.TabIndex = 4540
        Me.picIMG.TabStop = False
        '
        'pnlQRCODE
        '
        Me.pnlQRCODE.Controls.Add(Me.btnLINEPAY)
        Me.pnlQRCODE.Controls.Add(Me.btnWECHATPAY)
        Me.pnlQRCODE.Controls.Add(Me.btnDBARAI)
        Me.pnlQRCODE.Controls.Add(Me.btnMELPAY)
        Me.pnlQRCODE.Controls.Add(Me.btnAUPAY)
        Me.pnlQRCODE.Controls.Add(Me.btnRAKUTEN)
        Me.pnlQRCODE.Controls.Add(Me.btnPAYPAY)
        Me.pnlQRCODE.Location = New System.Drawing.Point(460, 181)
        Me.pnlQRCODE.Name = "pnlQRCODE"
        Me.pnlQRCODE.Size = New System.Drawing.Size(394, 212)
        Me.pnlQRCODE.TabIndex = 4547
        '
        'btnLINEPAY
        '
        Me.btnLINEPAY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnLINEPAY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLINEPAY.ForeColor = System.Drawing.Color.White
        Me.btnLINEPAY.Image = CType(resources.GetObject("btnLINEPAY.Image"), System.Drawing.Image)
        Me.btnLINEPAY.Location = New System.Drawing.Point(267, -1)
        Me.btnLINEPAY.Name = "btnLINEPAY"
        Me.btnLINEPAY.Size = New System.Drawing.Size(120, 70)
        Me.btnLINEPAY.TabIndex = 4551
        Me.btnLINEPAY.UseVisualStyleBackColor = False
        '
        'btnWECHATPAY
        '
        Me.btnWECHATPAY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnWECHATPAY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnWECHATPAY.ForeColor = System.Drawing.Color.White
        Me.btnWECHATPAY.Image = CType(resources.GetObject("btnWECHATPAY.Image"), System.Drawing.Image)
        Me.btnWECHATPAY.Location = New System.Drawing.Point(1, 141)
        Me.btnWECHATPAY.Name = "btnWECHATPAY"
        Me.btnWECHATPAY.Size = New System.Drawing.Size(120, 70)
        Me.btnWECHATPAY.TabIndex = 4550
        Me.btnWECHATPAY.UseVisualStyleBackColor = False
        '
        'btnDBARAI
        '
        Me.btnDBARAI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnDBARAI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDBARAI.ForeColor = System.Drawing.Color.White
        Me.btnDBARAI.Image = CType(resources.GetObject("btnDBARAI.Image"), System.Drawing.Image)
        Me.btnDBARAI.Location = New System.Drawing.Point(1, 70)
        Me.btnDBARAI.Name = "btnDBARAI"
        Me.btnDBARAI.Size = New System.Drawing.Size(120, 70)
        Me.btnDBARAI.TabIndex = 4548
        Me.btnDBARAI.UseVisualStyleBackColor = False
        '
        'btnMELPAY
        '
        Me.btnMELPAY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnMELPAY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMELPAY.ForeColor = System.Drawing.Color.White
        Me.btnMELPAY.Image = CType(resources.GetObject("btnMELPAY.Image"), System.Drawing.Image)
        Me.btnMELPAY.Location = New System.Drawing.Point(134, 70)
        Me.btnMELPAY.Name = "btnMELPAY"
        Me.btnMELPAY.Size = New System.Drawing.Size(120, 70)
        Me.btnMELPAY.TabIndex = 4547
        Me.btnMELPAY.UseVisualStyleBackColor = False
        '
        'btnAUPAY
        '
        Me.btnAUPAY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnAUPAY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAUPAY.ForeColor = System.Drawing.Color.White
        Me.btnAUPAY.Image = CType(resources.GetObject("btnAUPAY.Image"), System.Drawing.Image)
        Me.btnAUPAY.Location = New System.Drawing.Point(267, 70)
        Me.btnAUPAY.Name = "btnAUPAY"
        Me.btnAUPAY.Size = New System.Drawing.Size(120, 70)
        Me.btnAUPAY.TabIndex = 4546
        Me.btnAUPAY.UseVisualStyleBackColor = False
        '
        'btnRAKUTEN
        '
        Me.btnRAKUTEN.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnRAKUTEN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRAKUTEN.ForeColor = System.Drawing.Color.White
        Me.btnRAKUTEN.Image = CType(resources.GetObject("btnRAKUTEN.Image"), System.Drawing.Image)
        Me.btnRAKUTEN.Location = New System.Drawing.Point(134, -1)
        Me.btnRAKUTEN.Name = "btnRAKUTEN"
        Me.btnRAKUTEN.Size = New System.Drawing.Size(120, 70)
        Me.btnRAKUTEN.TabIndex = 4545
        Me.btnRAKUTEN.UseVisualStyleBackColor = False
        '
        'btnPAYPAY
        '
        Me.btnPAYPAY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnPAYPAY.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPAYPAY.ForeColor = System.Drawing.Color.White
        Me.btnPAYPAY.Image = CType(resources.GetObject("btnPAYPAY.Image"), System.Drawing.Image)
        Me.btnPAYPAY.Location = New System.Drawing.Point(1, -1)
        Me.btnPAYPAY.Name = "btnPAYPAY"
        Me.btnPAYPAY.Size = New System.Drawing.Size(120, 70)
        Me.btnPAYPAY.TabIndex = 4544
        Me.btnPAYPAY.UseVisualStyleBackColor = False
        '
        'btnKAISHI
        '
        Me.btnKAISHI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKAISHI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAISHI.ForeColor = System.Drawing.Color.White
        Me.btnKAISHI.Image = CType(resources.GetObject("btnKAISHI.Image"), System.Drawing.Image)
        Me.btnKAISHI.Location = New System.Drawing.Point(750, 395)
        Me.btnKAISHI.Name = "btnKAISHI"
        Me.btnKAISHI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAISHI.TabIndex = 4548
        Me.btnKAISHI.UseVisualStyleBackColor = False
        '
        'lblMSG1
        '
        Me.lblMSG1.AutoSize = True
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG1.Location = New System.Drawing.Point(455, 84)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG1.Size = New System.Drawing.Size(335, 28)
        Me.lblMSG1.TabIndex = 4549
        Me.lblMSG1.Text = "電子マネーの種類を選んでください。"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'picREI1
        '
        Me.picREI1.Image = CType(resources.GetObject("picREI1.Image"), System.Drawing.Image)
        Me.picREI1.Location = New System.Drawing.Point(446, 471)
        Me.picREI1.Name = "picREI1"
        Me.picREI1.Size = New System.Drawing.Size(146, 180)
        Me.picREI1.TabIndex = 4553
        Me.picREI1.TabStop = False
        Me.picREI1.Visible = False
        '
        'lblMSG2
        '
        Me.lblMSG2.AutoSize = True
        Me.lblMSG2.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG2.Location = New System.Drawing.Point(455, 111)
        Me.lblMSG2.Name = "lblMSG2"
        Me.lblMSG2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG2.Size = New System.Drawing.Size(335, 28)
        Me.lblMSG2.TabIndex = 4554
        Me.lblMSG2.Text = "電子マネーの種類を選んでください。"
        Me.lblMSG2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picREI2
        '
        Me.picREI2.Image = CType(resources.GetObject("picREI2.Image"), System.Drawing.Image)
        Me.picREI2.Location = New System.Drawing.Point(598, 471)
        Me.picREI2.Name = "picREI2"
        Me.picREI2.Size = New System.Drawing.Size(146, 180)
        Me.picREI2.TabIndex = 4555
        Me.picREI2.TabStop = False
        Me.picREI2.Visible = False
        '
        'picREI3
        '
        Me.picREI3.Image = CType(resources.GetObject("picREI3.Image"), System.Drawing.Image)
        Me.picREI3.Location = New System.Drawing.Point(764, 471)
        Me.picREI3.Name = "picREI3"
        Me.picREI3.Size = New System.Drawing.Size(146, 180)
        Me.picREI3.TabIndex = 4556
        Me.picREI3.TabStop = False
        Me.picREI3.Visible = False
        '
        'timTIMEOUT
        '
        Me.timTIMEOUT.Interval = 60000
        '
        'lblMSG3
        '
        Me.lblMSG3.AutoSize = True
        Me.lblMSG3.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG3.Location = New System.Drawing.Point(455, 138)
        Me.lblMSG3.Name = "lblMSG3"
        Me.lblMSG3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG3.Size = New System.Drawing.Size(335, 28)
        Me.lblMSG3.TabIndex = 4557
        Me.lblMSG3.Text = "電子マネーの種類を選んでください。"
        Me.lblMSG3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQRCODE
        '
        Me.txtQRCODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtQRCODE.Location = New System.Drawing.Point(460, 66)
        Me.txtQRCODE.Name = "txtQRCODE"
        Me.txtQRCODE.Size = New System.Drawing.Size(348, 19)
        Me.txtQRCODE.TabIndex = 4558
        '
        'timERROR
        '
        Me.timERROR.Interval = 1000
        '
        'picREI0
        '
        Me.picREI0.Image = CType(resources.GetObject("picREI0.Image"), System.Drawing.Image)
        Me.picREI0.Location = New System.Drawing.Point(294, 471)
        Me.picREI0.Name = "picREI0"
        Me.picREI0.Size = New System.Drawing.Size(146, 180)
        Me.picREI0.TabIndex = 4559
        Me.picREI0.TabStop = False
        Me.picREI0.Visible = False
        '
        'pnlKINGAKU
        '
        Me.pnlKINGAKU.Controls.Add(Me.lblAMOUNT)
        Me.pnlKINGAKU.Controls.Add(Me.Label1)
        Me.pnlKINGAKU.Controls.Add(Me.Label2)
        Me.pnlKINGAKU.Location = New System.Drawing.Point(31, 92)
        Me.pnlKINGAKU.Name = "pnlKINGAKU"
        Me.pnlKINGAKU.Size = New System.Drawing.Size(407, 74)
        Me.pnlKINGAKU.TabIndex = 4560
        '
        'btnFenrador_Support
        '
        Me.btnFenrador_Support.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnFenrador_Support.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFenrador_Support.Image = CType(resources.GetObject("btnFenrador_Support.Image"), System.Drawing.Image)
        Me.btnFenrador_Support.Location = New System.Drawing.Point(542, 395)
        Me.btnFenrador_Support.Name = "btnFenrador_Support"
        Me.btnFenrador_Support.Size = New System.Drawing.Size(55, 70)
        Me.btnFenrador_Support.TabIndex = 4561
        Me.btnFenrador_Support.UseVisualStyleBackColor = False
        '
        'timJIKKOU
        '
        '
        'AxOPOSCAT1
        '
        Me.AxOPOSCAT1.Enabled = True
        Me.AxOPOSCAT1.Location = New System.Drawing.Point(242, 395)
        Me.AxOPOSCAT1.Name = "AxOPOSCAT1"
        Me.AxOPOSCAT1.Size = New System.Drawing.Size(192, 192)
        Me.AxOPOSCAT1.TabIndex = 4538
        '
        'AxOP
        '
        Me.AxOP.Enabled = True
        Me.AxOP.Location = New System.Drawing.Point(32, 395)
        Me.AxOP.Name = "AxOP"
        Me.AxOP.OcxState = CType(resources.GetObject("AxOP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOP.Size = New System.Drawing.Size(192, 192)
        Me.AxOP.TabIndex = 0
        '
        'frm37Fenrador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(898, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlQRCODE)
        Me.Controls.Add(Me.btnFenrador_Support)
        Me.Controls.Add(Me.pnlKINGAKU)
        Me.Controls.Add(Me.picREI0)
        Me.Controls.Add(Me.lblMSG3)
        Me.Controls.Add(Me.txtQRCODE)
        Me.Controls.Add(Me.picREI3)
        Me.Controls.Add(Me.picREI2)
        Me.Controls.Add(Me.picREI1)
        Me.Controls.Add(Me.lblMSG1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.AxOPOSCAT1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.AxOP)
        Me.Controls.Add(Me.picIMG)
        Me.Controls.Add(Me.btnKAISHI)
        Me.Controls.Add(Me.lblMSG2)
        Me.Controls.Add(Me.btnCANCEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm37Fenrador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picIMG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlQRCODE.ResumeLayout(False)
        CType(Me.picREI1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKINGAKU.ResumeLayout(False)
        CType(Me.AxOPOSCAT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AxOP As AxOposCAT_FenradorCO.AxOPOSCAT_FENRADOR
    Friend WithEvents timKESSAI As System.Windows.Forms.Timer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents AxOPOSCAT1 As AxOposCAT_SO.AxOPOSCAT
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picIMG As System.Windows.Forms.PictureBox
    Friend WithEvents pnlQRCODE As System.Windows.Forms.Panel
    Friend WithEvents btnPAYPAY As System.Windows.Forms.Button
    Friend WithEvents btnKAISHI As System.Windows.Forms.Button
    Public WithEvents lblMSG1 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblAMOUNT As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picREI1 As System.Windows.Forms.PictureBox
    Public WithEvents lblMSG2 As System.Windows.Forms.Label
    Friend WithEvents picREI2 As System.Windows.Forms.PictureBox
    Friend WithEvents picREI3 As System.Windows.Forms.PictureBox
    Friend WithEvents timTIMEOUT As System.Windows.Forms.Timer
    Public WithEvents lblMSG3 As System.Windows.Forms.Label
    Friend WithEvents txtQRCODE As System.Windows.Forms.TextBox
    Friend WithEvents btnRAKUTEN As System.Windows.Forms.Button
    Friend WithEvents btnDBARAI As System.Windows.Forms.Button
    Friend WithEvents btnMELPAY As System.Windows.Forms.Button
    Friend WithEvents btnAUPAY As System.Windows.Forms.Button
    Friend WithEvents timPrintRetry As System.Windows.Forms.Timer
    Friend WithEvents timERROR As System.Windows.Forms.Timer
    Friend WithEvents timCHECK As System.Windows.Forms.Timer
    Friend WithEvents picREI0 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlKINGAKU As System.Windows.Forms.Panel
    Friend WithEvents btnFenrador_Support As System.Windows.Forms.Button
    Friend WithEvents btnLINEPAY As Button
    Friend WithEvents btnWECHATPAY As Button
    Friend WithEvents timJIKKOU As Timer
End Class
