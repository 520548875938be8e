<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm37Vescaセルフ決済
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm37Vescaセルフ決済))
        Me.pnlQRCODE = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picWECHATPAY = New System.Windows.Forms.PictureBox()
        Me.picALIPAY = New System.Windows.Forms.PictureBox()
        Me.picAUPAY = New System.Windows.Forms.PictureBox()
        Me.picMELPAY = New System.Windows.Forms.PictureBox()
        Me.picDBARAI = New System.Windows.Forms.PictureBox()
        Me.picLINEPAY = New System.Windows.Forms.PictureBox()
        Me.picRAKUTEN = New System.Windows.Forms.PictureBox()
        Me.picPAYPAY = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAMOUNT = New System.Windows.Forms.Label()
        Me.picREI0 = New System.Windows.Forms.PictureBox()
        Me.txtQRCODE = New System.Windows.Forms.TextBox()
        Me.picREI3 = New System.Windows.Forms.PictureBox()
        Me.picREI2 = New System.Windows.Forms.PictureBox()
        Me.picREI1 = New System.Windows.Forms.PictureBox()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.picIMG = New System.Windows.Forms.PictureBox()
        Me.btnKAISHI = New System.Windows.Forms.Button()
        Me.timKESSAI = New System.Windows.Forms.Timer(Me.components)
        Me.timTIMEOUT = New System.Windows.Forms.Timer(Me.components)
        Me.timPrintRetry = New System.Windows.Forms.Timer(Me.components)
        Me.timERROR = New System.Windows.Forms.Timer(Me.components)
        Me.timCHECK = New System.Windows.Forms.Timer(Me.components)
        Me.timJIKKOU = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblURIMEI = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlElectronicMoney = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picWAON = New System.Windows.Forms.PictureBox()
        Me.picNANACO = New System.Windows.Forms.PictureBox()
        Me.picEDY = New System.Windows.Forms.PictureBox()
        Me.picKOUTSU = New System.Windows.Forms.PictureBox()
        Me.picQUICPay = New System.Windows.Forms.PictureBox()
        Me.picID = New System.Windows.Forms.PictureBox()
        Me.picPITAPA = New System.Windows.Forms.PictureBox()
        Me.picCANCEL = New System.Windows.Forms.PictureBox()
        Me.picP400_CANCEL = New System.Windows.Forms.PictureBox()
        Me.picP400_CREDIT = New System.Windows.Forms.PictureBox()
        Me.AxOPOSCAT1 = New AxOposCAT_SO.AxOPOSCAT()
        Me.AxOP = New AxOposCAT_FenradorCO.AxOPOSCAT_FENRADOR()
        Me.picSELECT_BRAND = New System.Windows.Forms.PictureBox()
        Me.pnlQRCODE.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picWECHATPAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picALIPAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAUPAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMELPAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDBARAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLINEPAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRAKUTEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPAYPAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picIMG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlElectronicMoney.SuspendLayout()
        CType(Me.picWAON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNANACO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEDY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKOUTSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picQUICPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPITAPA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCANCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picP400_CANCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picP400_CREDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxOPOSCAT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxOP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSELECT_BRAND, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlQRCODE
        '
        Me.pnlQRCODE.Controls.Add(Me.Panel1)
        Me.pnlQRCODE.Controls.Add(Me.Label3)
        Me.pnlQRCODE.Controls.Add(Me.Label4)
        Me.pnlQRCODE.Location = New System.Drawing.Point(917, 308)
        Me.pnlQRCODE.Name = "pnlQRCODE"
        Me.pnlQRCODE.Size = New System.Drawing.Size(166, 114)
        Me.pnlQRCODE.TabIndex = 10325
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.picWECHATPAY)
        Me.Panel1.Controls.Add(Me.picALIPAY)
        Me.Panel1.Controls.Add(Me.picAUPAY)
        Me.Panel1.Controls.Add(Me.picMELPAY)
        Me.Panel1.Controls.Add(Me.picDBARAI)
        Me.Panel1.Controls.Add(Me.picLINEPAY)
        Me.Panel1.Controls.Add(Me.picRAKUTEN)
        Me.Panel1.Controls.Add(Me.picPAYPAY)
        Me.Panel1.Location = New System.Drawing.Point(303, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(645, 340)
        Me.Panel1.TabIndex = 10333
        '
        'picWECHATPAY
        '
        Me.picWECHATPAY.Image = CType(resources.GetObject("picWECHATPAY.Image"), System.Drawing.Image)
        Me.picWECHATPAY.Location = New System.Drawing.Point(487, 173)
        Me.picWECHATPAY.Name = "picWECHATPAY"
        Me.picWECHATPAY.Size = New System.Drawing.Size(150, 160)
        Me.picWECHATPAY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWECHATPAY.TabIndex = 10352
        Me.picWECHATPAY.TabStop = False
        '
        'picALIPAY
        '
        Me.picALIPAY.Image = CType(resources.GetObject("picALIPAY.Image"), System.Drawing.Image)
        Me.picALIPAY.Location = New System.Drawing.Point(327, 173)
        Me.picALIPAY.Name = "picALIPAY"
        Me.picALIPAY.Size = New System.Drawing.Size(150, 160)
        Me.picALIPAY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picALIPAY.TabIndex = 10351
        Me.picALIPAY.TabStop = False
        '
        'picAUPAY
        '
        Me.picAUPAY.Image = CType(resources.GetObject("picAUPAY.Image"), System.Drawing.Image)
        Me.picAUPAY.Location = New System.Drawing.Point(167, 173)
        Me.picAUPAY.Name = "picAUPAY"
        Me.picAUPAY.Size = New System.Drawing.Size(150, 160)
        Me.picAUPAY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAUPAY.TabIndex = 10350
        Me.picAUPAY.TabStop = False
        '
        'picMELPAY
        '
        Me.picMELPAY.Image = CType(resources.GetObject("picMELPAY.Image"), System.Drawing.Image)
        Me.picMELPAY.Location = New System.Drawing.Point(7, 173)
        Me.picMELPAY.Name = "picMELPAY"
        Me.picMELPAY.Size = New System.Drawing.Size(150, 160)
        Me.picMELPAY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMELPAY.TabIndex = 10349
        Me.picMELPAY.TabStop = False
        '
        'picDBARAI
        '
        Me.picDBARAI.Image = CType(resources.GetObject("picDBARAI.Image"), System.Drawing.Image)
        Me.picDBARAI.Location = New System.Drawing.Point(487, 7)
        Me.picDBARAI.Name = "picDBARAI"
        Me.picDBARAI.Size = New System.Drawing.Size(150, 160)
        Me.picDBARAI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDBARAI.TabIndex = 10348
        Me.picDBARAI.TabStop = False
        '
        'picLINEPAY
        '
        Me.picLINEPAY.Image = CType(resources.GetObject("picLINEPAY.Image"), System.Drawing.Image)
        Me.picLINEPAY.Location = New System.Drawing.Point(327, 7)
        Me.picLINEPAY.Name = "picLINEPAY"
        Me.picLINEPAY.Size = New System.Drawing.Size(150, 160)
        Me.picLINEPAY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLINEPAY.TabIndex = 10347
        Me.picLINEPAY.TabStop = False
        '
        'picRAKUTEN
        '
        Me.picRAKUTEN.Image = CType(resources.GetObject("picRAKUTEN.Image"), System.Drawing.Image)
        Me.picRAKUTEN.Location = New System.Drawing.Point(167, 7)
        Me.picRAKUTEN.Name = "picRAKUTEN"
        Me.picRAKUTEN.Size = New System.Drawing.Size(150, 160)
        Me.picRAKUTEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRAKUTEN.TabIndex = 10346
        Me.picRAKUTEN.TabStop = False
        '
        'picPAYPAY
        '
        Me.picPAYPAY.Image = CType(resources.GetObject("picPAYPAY.Image"), System.Drawing.Image)
        Me.picPAYPAY.Location = New System.Drawing.Point(7, 7)
        Me.picPAYPAY.Name = "picPAYPAY"
        Me.picPAYPAY.Size = New System.Drawing.Size(150, 160)
        Me.picPAYPAY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPAYPAY.TabIndex = 10345
        Me.picPAYPAY.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(252, 44)
        Me.Label3.TabIndex = 10332
        Me.Label3.Text = "選んでください。"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(268, 44)
        Me.Label4.TabIndex = 10331
        Me.Label4.Text = "QRコードの種類を"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAMOUNT
        '
        Me.lblAMOUNT.BackColor = System.Drawing.Color.White
        Me.lblAMOUNT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAMOUNT.Font = New System.Drawing.Font("MS UI Gothic", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAMOUNT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAMOUNT.Location = New System.Drawing.Point(224, 6)
        Me.lblAMOUNT.Name = "lblAMOUNT"
        Me.lblAMOUNT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAMOUNT.Size = New System.Drawing.Size(347, 68)
        Me.lblAMOUNT.TabIndex = 4551
        Me.lblAMOUNT.Text = "9,999,999"
        Me.lblAMOUNT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picREI0
        '
        Me.picREI0.Image = CType(resources.GetObject("picREI0.Image"), System.Drawing.Image)
        Me.picREI0.Location = New System.Drawing.Point(300, 577)
        Me.picREI0.Name = "picREI0"
        Me.picREI0.Size = New System.Drawing.Size(146, 180)
        Me.picREI0.TabIndex = 10334
        Me.picREI0.TabStop = False
        Me.picREI0.Visible = False
        '
        'txtQRCODE
        '
        Me.txtQRCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQRCODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtQRCODE.Location = New System.Drawing.Point(21, 75)
        Me.txtQRCODE.Name = "txtQRCODE"
        Me.txtQRCODE.Size = New System.Drawing.Size(308, 19)
        Me.txtQRCODE.TabIndex = 10333
        '
        'picREI3
        '
        Me.picREI3.Image = CType(resources.GetObject("picREI3.Image"), System.Drawing.Image)
        Me.picREI3.Location = New System.Drawing.Point(750, 577)
        Me.picREI3.Name = "picREI3"
        Me.picREI3.Size = New System.Drawing.Size(146, 180)
        Me.picREI3.TabIndex = 10331
        Me.picREI3.TabStop = False
        Me.picREI3.Visible = False
        '
        'picREI2
        '
        Me.picREI2.Image = CType(resources.GetObject("picREI2.Image"), System.Drawing.Image)
        Me.picREI2.Location = New System.Drawing.Point(600, 577)
        Me.picREI2.Name = "picREI2"
        Me.picREI2.Size = New System.Drawing.Size(146, 180)
        Me.picREI2.TabIndex = 10330
        Me.picREI2.TabStop = False
        Me.picREI2.Visible = False
        '
        'picREI1
        '
        Me.picREI1.Image = CType(resources.GetObject("picREI1.Image"), System.Drawing.Image)
        Me.picREI1.Location = New System.Drawing.Point(450, 577)
        Me.picREI1.Name = "picREI1"
        Me.picREI1.Size = New System.Drawing.Size(146, 180)
        Me.picREI1.TabIndex = 10328
        Me.picREI1.TabStop = False
        Me.picREI1.Visible = False
        '
        'lblMSG1
        '
        Me.lblMSG1.AutoSize = True
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG1.Location = New System.Drawing.Point(191, 173)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG1.Size = New System.Drawing.Size(687, 44)
        Me.lblMSG1.TabIndex = 10327
        Me.lblMSG1.Text = "スマホに表示したバーコードを読取装置にかざして"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.SteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 606)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(998, 72)
        Me.StatusStrip1.TabIndex = 10323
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
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(1000, 50)
        Me.Panel3.TabIndex = 10320
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(28, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(545, 48)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "クレジットカード決済"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picIMG
        '
        Me.picIMG.Image = CType(resources.GetObject("picIMG.Image"), System.Drawing.Image)
        Me.picIMG.Location = New System.Drawing.Point(90, 230)
        Me.picIMG.Name = "picIMG"
        Me.picIMG.Size = New System.Drawing.Size(850, 280)
        Me.picIMG.TabIndex = 10324
        Me.picIMG.TabStop = False
        '
        'btnKAISHI
        '
        Me.btnKAISHI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKAISHI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAISHI.ForeColor = System.Drawing.Color.White
        Me.btnKAISHI.Image = CType(resources.GetObject("btnKAISHI.Image"), System.Drawing.Image)
        Me.btnKAISHI.Location = New System.Drawing.Point(65, 395)
        Me.btnKAISHI.Name = "btnKAISHI"
        Me.btnKAISHI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAISHI.TabIndex = 10326
        Me.btnKAISHI.UseVisualStyleBackColor = False
        '
        'timKESSAI
        '
        '
        'timTIMEOUT
        '
        Me.timTIMEOUT.Interval = 60000
        '
        'timPrintRetry
        '
        '
        'timERROR
        '
        Me.timERROR.Interval = 1000
        '
        'timCHECK
        '
        '
        'timJIKKOU
        '
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblAMOUNT)
        Me.Panel2.Controls.Add(Me.lblURIMEI)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Location = New System.Drawing.Point(337, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(634, 83)
        Me.Panel2.TabIndex = 10338
        '
        'lblURIMEI
        '
        Me.lblURIMEI.BackColor = System.Drawing.Color.LightBlue
        Me.lblURIMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblURIMEI.Location = New System.Drawing.Point(16, 19)
        Me.lblURIMEI.Name = "lblURIMEI"
        Me.lblURIMEI.Size = New System.Drawing.Size(132, 45)
        Me.lblURIMEI.TabIndex = 10
        Me.lblURIMEI.Text = "お会計額"
        Me.lblURIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(610, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'pnlElectronicMoney
        '
        Me.pnlElectronicMoney.Controls.Add(Me.Label2)
        Me.pnlElectronicMoney.Controls.Add(Me.Label1)
        Me.pnlElectronicMoney.Controls.Add(Me.picWAON)
        Me.pnlElectronicMoney.Controls.Add(Me.picNANACO)
        Me.pnlElectronicMoney.Controls.Add(Me.picEDY)
        Me.pnlElectronicMoney.Controls.Add(Me.picKOUTSU)
        Me.pnlElectronicMoney.Controls.Add(Me.picQUICPay)
        Me.pnlElectronicMoney.Controls.Add(Me.picID)
        Me.pnlElectronicMoney.Controls.Add(Me.picPITAPA)
        Me.pnlElectronicMoney.Location = New System.Drawing.Point(917, 173)
        Me.pnlElectronicMoney.Name = "pnlElectronicMoney"
        Me.pnlElectronicMoney.Size = New System.Drawing.Size(166, 114)
        Me.pnlElectronicMoney.TabIndex = 10339
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(252, 44)
        Me.Label2.TabIndex = 10330
        Me.Label2.Text = "選んでください。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(281, 44)
        Me.Label1.TabIndex = 10328
        Me.Label1.Text = "電子マネーの種類を"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picWAON
        '
        Me.picWAON.Image = CType(resources.GetObject("picWAON.Image"), System.Drawing.Image)
        Me.picWAON.Location = New System.Drawing.Point(792, 13)
        Me.picWAON.Name = "picWAON"
        Me.picWAON.Size = New System.Drawing.Size(150, 160)
        Me.picWAON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWAON.TabIndex = 10348
        Me.picWAON.TabStop = False
        '
        'picNANACO
        '
        Me.picNANACO.Image = CType(resources.GetObject("picNANACO.Image"), System.Drawing.Image)
        Me.picNANACO.Location = New System.Drawing.Point(632, 13)
        Me.picNANACO.Name = "picNANACO"
        Me.picNANACO.Size = New System.Drawing.Size(150, 160)
        Me.picNANACO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNANACO.TabIndex = 10347
        Me.picNANACO.TabStop = False
        '
        'picEDY
        '
        Me.picEDY.Image = CType(resources.GetObject("picEDY.Image"), System.Drawing.Image)
        Me.picEDY.Location = New System.Drawing.Point(472, 13)
        Me.picEDY.Name = "picEDY"
        Me.picEDY.Size = New System.Drawing.Size(150, 160)
        Me.picEDY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEDY.TabIndex = 10346
        Me.picEDY.TabStop = False
        '
        'picKOUTSU
        '
        Me.picKOUTSU.Image = CType(resources.GetObject("picKOUTSU.Image"), System.Drawing.Image)
        Me.picKOUTSU.Location = New System.Drawing.Point(312, 13)
        Me.picKOUTSU.Name = "picKOUTSU"
        Me.picKOUTSU.Size = New System.Drawing.Size(150, 160)
        Me.picKOUTSU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKOUTSU.TabIndex = 10345
        Me.picKOUTSU.TabStop = False
        '
        'picQUICPay
        '
        Me.picQUICPay.Image = CType(resources.GetObject("picQUICPay.Image"), System.Drawing.Image)
        Me.picQUICPay.Location = New System.Drawing.Point(632, 179)
        Me.picQUICPay.Name = "picQUICPay"
        Me.picQUICPay.Size = New System.Drawing.Size(150, 160)
        Me.picQUICPay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQUICPay.TabIndex = 10351
        Me.picQUICPay.TabStop = False
        '
        'picID
        '
        Me.picID.Image = CType(resources.GetObject("picID.Image"), System.Drawing.Image)
        Me.picID.Location = New System.Drawing.Point(472, 179)
        Me.picID.Name = "picID"
        Me.picID.Size = New System.Drawing.Size(150, 160)
        Me.picID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picID.TabIndex = 10350
        Me.picID.TabStop = False
        '
        'picPITAPA
        '
        Me.picPITAPA.Image = CType(resources.GetObject("picPITAPA.Image"), System.Drawing.Image)
        Me.picPITAPA.Location = New System.Drawing.Point(312, 179)
        Me.picPITAPA.Name = "picPITAPA"
        Me.picPITAPA.Size = New System.Drawing.Size(150, 160)
        Me.picPITAPA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPITAPA.TabIndex = 10349
        Me.picPITAPA.TabStop = False
        '
        'picCANCEL
        '
        Me.picCANCEL.Image = CType(resources.GetObject("picCANCEL.Image"), System.Drawing.Image)
        Me.picCANCEL.Location = New System.Drawing.Point(797, 516)
        Me.picCANCEL.Name = "picCANCEL"
        Me.picCANCEL.Size = New System.Drawing.Size(150, 80)
        Me.picCANCEL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCANCEL.TabIndex = 10341
        Me.picCANCEL.TabStop = False
        '
        'picP400_CANCEL
        '
        Me.picP400_CANCEL.Image = CType(resources.GetObject("picP400_CANCEL.Image"), System.Drawing.Image)
        Me.picP400_CANCEL.Location = New System.Drawing.Point(300, 516)
        Me.picP400_CANCEL.Name = "picP400_CANCEL"
        Me.picP400_CANCEL.Size = New System.Drawing.Size(647, 75)
        Me.picP400_CANCEL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picP400_CANCEL.TabIndex = 10342
        Me.picP400_CANCEL.TabStop = False
        Me.picP400_CANCEL.Visible = False
        '
        'picP400_CREDIT
        '
        Me.picP400_CREDIT.Image = CType(resources.GetObject("picP400_CREDIT.Image"), System.Drawing.Image)
        Me.picP400_CREDIT.Location = New System.Drawing.Point(28, 155)
        Me.picP400_CREDIT.Name = "picP400_CREDIT"
        Me.picP400_CREDIT.Size = New System.Drawing.Size(200, 75)
        Me.picP400_CREDIT.TabIndex = 10343
        Me.picP400_CREDIT.TabStop = False
        Me.picP400_CREDIT.Visible = False
        '
        'AxOPOSCAT1
        '
        Me.AxOPOSCAT1.Enabled = True
        Me.AxOPOSCAT1.Location = New System.Drawing.Point(243, 501)
        Me.AxOPOSCAT1.Name = "AxOPOSCAT1"
        Me.AxOPOSCAT1.Size = New System.Drawing.Size(192, 192)
        Me.AxOPOSCAT1.TabIndex = 10322
        '
        'AxOP
        '
        Me.AxOP.Enabled = True
        Me.AxOP.Location = New System.Drawing.Point(33, 501)
        Me.AxOP.Name = "AxOP"
        Me.AxOP.OcxState = CType(resources.GetObject("AxOP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOP.Size = New System.Drawing.Size(192, 192)
        Me.AxOP.TabIndex = 10319
        '
        'picSELECT_BRAND
        '
        Me.picSELECT_BRAND.Image = CType(resources.GetObject("picSELECT_BRAND.Image"), System.Drawing.Image)
        Me.picSELECT_BRAND.Location = New System.Drawing.Point(50, 230)
        Me.picSELECT_BRAND.Name = "picSELECT_BRAND"
        Me.picSELECT_BRAND.Size = New System.Drawing.Size(150, 160)
        Me.picSELECT_BRAND.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSELECT_BRAND.TabIndex = 10344
        Me.picSELECT_BRAND.TabStop = False
        '
        'frm37Vescaセルフ決済
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 678)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlElectronicMoney)
        Me.Controls.Add(Me.pnlQRCODE)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.picREI0)
        Me.Controls.Add(Me.txtQRCODE)
        Me.Controls.Add(Me.picREI3)
        Me.Controls.Add(Me.picREI2)
        Me.Controls.Add(Me.picREI1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.AxOPOSCAT1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.AxOP)
        Me.Controls.Add(Me.btnKAISHI)
        Me.Controls.Add(Me.picCANCEL)
        Me.Controls.Add(Me.picP400_CANCEL)
        Me.Controls.Add(Me.picP400_CREDIT)
        Me.Controls.Add(Me.lblMSG1)
        Me.Controls.Add(Me.picSELECT_BRAND)
        Me.Controls.Add(Me.picIMG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(12, 84)
        Me.Name = "frm37Vescaセルフ決済"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlQRCODE.ResumeLayout(False)
        Me.pnlQRCODE.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picWECHATPAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picALIPAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAUPAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMELPAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDBARAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLINEPAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRAKUTEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPAYPAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picIMG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlElectronicMoney.ResumeLayout(False)
        Me.pnlElectronicMoney.PerformLayout()
        CType(Me.picWAON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNANACO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEDY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKOUTSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picQUICPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPITAPA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCANCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picP400_CANCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picP400_CREDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxOPOSCAT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxOP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSELECT_BRAND, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlQRCODE As Panel
    Public WithEvents lblAMOUNT As Label
    Friend WithEvents picREI0 As PictureBox
    Friend WithEvents txtQRCODE As TextBox
    Friend WithEvents picREI3 As PictureBox
    Friend WithEvents picREI2 As PictureBox
    Friend WithEvents picREI1 As PictureBox
    Public WithEvents lblMSG1 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents AxOPOSCAT1 As AxOposCAT_SO.AxOPOSCAT
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents AxOP As AxOposCAT_FenradorCO.AxOPOSCAT_FENRADOR
    Friend WithEvents picIMG As PictureBox
    Friend WithEvents btnKAISHI As Button
    Friend WithEvents timKESSAI As Timer
    Friend WithEvents timTIMEOUT As Timer
    Friend WithEvents timPrintRetry As Timer
    Friend WithEvents timERROR As Timer
    Friend WithEvents timCHECK As Timer
    Friend WithEvents timJIKKOU As Timer
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblURIMEI As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents pnlElectronicMoney As Panel
    Public WithEvents Label1 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents picCANCEL As PictureBox
    Friend WithEvents picP400_CANCEL As PictureBox
    Friend WithEvents picP400_CREDIT As PictureBox
    Friend WithEvents picSELECT_BRAND As PictureBox
    Friend WithEvents picWECHATPAY As PictureBox
    Friend WithEvents picALIPAY As PictureBox
    Friend WithEvents picAUPAY As PictureBox
    Friend WithEvents picMELPAY As PictureBox
    Friend WithEvents picDBARAI As PictureBox
    Friend WithEvents picLINEPAY As PictureBox
    Friend WithEvents picRAKUTEN As PictureBox
    Friend WithEvents picPAYPAY As PictureBox
    Friend WithEvents picWAON As PictureBox
    Friend WithEvents picNANACO As PictureBox
    Friend WithEvents picEDY As PictureBox
    Friend WithEvents picKOUTSU As PictureBox
    Friend WithEvents picQUICPay As PictureBox
    Friend WithEvents picID As PictureBox
    Friend WithEvents picPITAPA As PictureBox
End Class
