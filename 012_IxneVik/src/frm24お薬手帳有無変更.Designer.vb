<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm24お薬手帳有無変更
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm24お薬手帳有無変更))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnPREVIEW = New System.Windows.Forms.Button()
        Me.picARI1_ON = New System.Windows.Forms.PictureBox()
        Me.picARI1_OFF = New System.Windows.Forms.PictureBox()
        Me.picNASHI1_ON = New System.Windows.Forms.PictureBox()
        Me.picNASHI1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblJYOTAI1 = New System.Windows.Forms.Label()
        Me.lblNASHI = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblIRYOKIKAN = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblSINRYOKA = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblKNAME = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblUKENO = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblKANJA = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCDATE = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picARI4_ON = New System.Windows.Forms.PictureBox()
        Me.picNASHI4_ON = New System.Windows.Forms.PictureBox()
        Me.lblTENSU4 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.picNASHI4_OFF = New System.Windows.Forms.PictureBox()
        Me.picARI4_OFF = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblJYOTAI4 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.picARI3_ON = New System.Windows.Forms.PictureBox()
        Me.picNASHI3_ON = New System.Windows.Forms.PictureBox()
        Me.picARI2_ON = New System.Windows.Forms.PictureBox()
        Me.picNASHI2_ON = New System.Windows.Forms.PictureBox()
        Me.lblTENSU3 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.picNASHI3_OFF = New System.Windows.Forms.PictureBox()
        Me.picARI3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblTENSU2 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.picNASHI2_OFF = New System.Windows.Forms.PictureBox()
        Me.picARI2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblTENSU1 = New System.Windows.Forms.Label()
        Me.lblNASHI1 = New System.Windows.Forms.Label()
        Me.lblARI1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblJYOTAI3 = New System.Windows.Forms.Label()
        Me.lblJYOTAI2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblRES_GOKEI = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRES_FUTAN = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblHEN_GOKEI = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblHEN_FUTAN = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblHEN_HENKO = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblRES_RITSU = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picARI1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARI1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.picARI4_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI4_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI4_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARI4_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARI3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARI2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARI3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNASHI2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARI2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1206, 50)
        Me.Panel3.TabIndex = 4127
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1156, 5)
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
        Me.lblTITLE.Size = New System.Drawing.Size(273, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "レジでできる算定変更"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1205, 30)
        Me.StatusStrip1.TabIndex = 4128
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUPDATE
        '
        Me.btnUPDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(1050, 450)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 4130
        Me.btnUPDATE.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(630, 450)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4129
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnPREVIEW
        '
        Me.btnPREVIEW.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPREVIEW.Image = CType(resources.GetObject("btnPREVIEW.Image"), System.Drawing.Image)
        Me.btnPREVIEW.Location = New System.Drawing.Point(910, 450)
        Me.btnPREVIEW.Name = "btnPREVIEW"
        Me.btnPREVIEW.Size = New System.Drawing.Size(120, 70)
        Me.btnPREVIEW.TabIndex = 4131
        Me.btnPREVIEW.UseVisualStyleBackColor = True
        '
        'picARI1_ON
        '
        Me.picARI1_ON.Image = CType(resources.GetObject("picARI1_ON.Image"), System.Drawing.Image)
        Me.picARI1_ON.Location = New System.Drawing.Point(411, 7)
        Me.picARI1_ON.Name = "picARI1_ON"
        Me.picARI1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picARI1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI1_ON.TabIndex = 10190
        Me.picARI1_ON.TabStop = False
        Me.picARI1_ON.WaitOnLoad = True
        '
        'picARI1_OFF
        '
        Me.picARI1_OFF.Image = CType(resources.GetObject("picARI1_OFF.Image"), System.Drawing.Image)
        Me.picARI1_OFF.Location = New System.Drawing.Point(411, 7)
        Me.picARI1_OFF.Name = "picARI1_OFF"
        Me.picARI1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picARI1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI1_OFF.TabIndex = 10189
        Me.picARI1_OFF.TabStop = False
        '
        'picNASHI1_ON
        '
        Me.picNASHI1_ON.Image = CType(resources.GetObject("picNASHI1_ON.Image"), System.Drawing.Image)
        Me.picNASHI1_ON.Location = New System.Drawing.Point(550, 7)
        Me.picNASHI1_ON.Name = "picNASHI1_ON"
        Me.picNASHI1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI1_ON.TabIndex = 10186
        Me.picNASHI1_ON.TabStop = False
        Me.picNASHI1_ON.Visible = False
        Me.picNASHI1_ON.WaitOnLoad = True
        '
        'picNASHI1_OFF
        '
        Me.picNASHI1_OFF.Image = CType(resources.GetObject("picNASHI1_OFF.Image"), System.Drawing.Image)
        Me.picNASHI1_OFF.Location = New System.Drawing.Point(550, 7)
        Me.picNASHI1_OFF.Name = "picNASHI1_OFF"
        Me.picNASHI1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI1_OFF.TabIndex = 10185
        Me.picNASHI1_OFF.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(20, 463)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(535, 23)
        Me.Label22.TabIndex = 10192
        Me.Label22.Text = "※この変更はレジだけの変更です。必ずレセコンでの変更も行ってください。"
        '
        'lblJYOTAI1
        '
        Me.lblJYOTAI1.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI1.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI1.Location = New System.Drawing.Point(235, 15)
        Me.lblJYOTAI1.Name = "lblJYOTAI1"
        Me.lblJYOTAI1.Size = New System.Drawing.Size(155, 28)
        Me.lblJYOTAI1.TabIndex = 10191
        Me.lblJYOTAI1.Text = "あり（43点）"
        Me.lblJYOTAI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNASHI
        '
        Me.lblNASHI.AutoSize = True
        Me.lblNASHI.BackColor = System.Drawing.Color.Transparent
        Me.lblNASHI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNASHI.ForeColor = System.Drawing.Color.Black
        Me.lblNASHI.Location = New System.Drawing.Point(616, 8)
        Me.lblNASHI.Name = "lblNASHI"
        Me.lblNASHI.Size = New System.Drawing.Size(50, 28)
        Me.lblNASHI.TabIndex = 10193
        Me.lblNASHI.Text = "なし"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblIRYOKIKAN)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.lblSINRYOKA)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.lblKNAME)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.lblUKENO)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.lblKANJA)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblCDATE)
        Me.Panel1.Location = New System.Drawing.Point(19, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(798, 88)
        Me.Panel1.TabIndex = 10196
        '
        'lblIRYOKIKAN
        '
        Me.lblIRYOKIKAN.AutoSize = True
        Me.lblIRYOKIKAN.BackColor = System.Drawing.Color.Transparent
        Me.lblIRYOKIKAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIRYOKIKAN.ForeColor = System.Drawing.Color.Black
        Me.lblIRYOKIKAN.Location = New System.Drawing.Point(98, 51)
        Me.lblIRYOKIKAN.Name = "lblIRYOKIKAN"
        Me.lblIRYOKIKAN.Size = New System.Drawing.Size(58, 24)
        Me.lblIRYOKIKAN.TabIndex = 10206
        Me.lblIRYOKIKAN.Text = "患者名"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(10, 51)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 24)
        Me.Label42.TabIndex = 10205
        Me.Label42.Text = "医療機関："
        '
        'lblSINRYOKA
        '
        Me.lblSINRYOKA.AutoSize = True
        Me.lblSINRYOKA.BackColor = System.Drawing.Color.Transparent
        Me.lblSINRYOKA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSINRYOKA.ForeColor = System.Drawing.Color.Black
        Me.lblSINRYOKA.Location = New System.Drawing.Point(600, 51)
        Me.lblSINRYOKA.Name = "lblSINRYOKA"
        Me.lblSINRYOKA.Size = New System.Drawing.Size(54, 24)
        Me.lblSINRYOKA.TabIndex = 10204
        Me.lblSINRYOKA.Text = "9999"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(510, 51)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(90, 24)
        Me.Label53.TabIndex = 10203
        Me.Label53.Text = "診療科　："
        '
        'lblKNAME
        '
        Me.lblKNAME.AutoSize = True
        Me.lblKNAME.BackColor = System.Drawing.Color.Transparent
        Me.lblKNAME.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKNAME.ForeColor = System.Drawing.Color.Black
        Me.lblKNAME.Location = New System.Drawing.Point(98, 24)
        Me.lblKNAME.Name = "lblKNAME"
        Me.lblKNAME.Size = New System.Drawing.Size(69, 28)
        Me.lblKNAME.TabIndex = 10202
        Me.lblKNAME.Text = "患者名"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(10, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 24)
        Me.Label28.TabIndex = 10201
        Me.Label28.Text = "患者氏名："
        '
        'lblUKENO
        '
        Me.lblUKENO.AutoSize = True
        Me.lblUKENO.BackColor = System.Drawing.Color.Transparent
        Me.lblUKENO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO.ForeColor = System.Drawing.Color.Black
        Me.lblUKENO.Location = New System.Drawing.Point(600, 27)
        Me.lblUKENO.Name = "lblUKENO"
        Me.lblUKENO.Size = New System.Drawing.Size(54, 24)
        Me.lblUKENO.TabIndex = 10200
        Me.lblUKENO.Text = "9999"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(510, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 24)
        Me.Label27.TabIndex = 10198
        Me.Label27.Text = "受付番号："
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(510, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 24)
        Me.Label16.TabIndex = 10197
        Me.Label16.Text = "調剤日付："
        '
        'lblKANJA
        '
        Me.lblKANJA.AutoSize = True
        Me.lblKANJA.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJA.ForeColor = System.Drawing.Color.Black
        Me.lblKANJA.Location = New System.Drawing.Point(100, 3)
        Me.lblKANJA.Name = "lblKANJA"
        Me.lblKANJA.Size = New System.Drawing.Size(65, 24)
        Me.lblKANJA.TabIndex = 10196
        Me.lblKANJA.Text = "99999"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 24)
        Me.Label3.TabIndex = 10195
        Me.Label3.Text = "患者番号："
        '
        'lblCDATE
        '
        Me.lblCDATE.AutoSize = True
        Me.lblCDATE.BackColor = System.Drawing.Color.Transparent
        Me.lblCDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCDATE.ForeColor = System.Drawing.Color.Black
        Me.lblCDATE.Location = New System.Drawing.Point(600, 3)
        Me.lblCDATE.Name = "lblCDATE"
        Me.lblCDATE.Size = New System.Drawing.Size(118, 24)
        Me.lblCDATE.TabIndex = 10199
        Me.lblCDATE.Text = "9999/99/99"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(932, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(102, 47)
        Me.Label37.TabIndex = 10220
        Me.Label37.Text = "合計金額"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(712, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 27)
        Me.Label13.TabIndex = 10219
        Me.Label13.Text = "変更点数"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.picARI4_ON)
        Me.Panel4.Controls.Add(Me.picNASHI4_ON)
        Me.Panel4.Controls.Add(Me.lblTENSU4)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.picNASHI4_OFF)
        Me.Panel4.Controls.Add(Me.picARI4_OFF)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.lblJYOTAI4)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label51)
        Me.Panel4.Controls.Add(Me.picARI3_ON)
        Me.Panel4.Controls.Add(Me.picNASHI3_ON)
        Me.Panel4.Controls.Add(Me.picARI2_ON)
        Me.Panel4.Controls.Add(Me.picNASHI2_ON)
        Me.Panel4.Controls.Add(Me.picARI1_ON)
        Me.Panel4.Controls.Add(Me.picNASHI1_ON)
        Me.Panel4.Controls.Add(Me.lblTENSU3)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.picNASHI3_OFF)
        Me.Panel4.Controls.Add(Me.picARI3_OFF)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.lblTENSU2)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.picNASHI2_OFF)
        Me.Panel4.Controls.Add(Me.picARI2_OFF)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.lblTENSU1)
        Me.Panel4.Controls.Add(Me.lblNASHI1)
        Me.Panel4.Controls.Add(Me.lblARI1)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.lblNASHI)
        Me.Panel4.Controls.Add(Me.picNASHI1_OFF)
        Me.Panel4.Controls.Add(Me.picARI1_OFF)
        Me.Panel4.Controls.Add(Me.lblJYOTAI3)
        Me.Panel4.Controls.Add(Me.lblJYOTAI2)
        Me.Panel4.Controls.Add(Me.lblJYOTAI1)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Location = New System.Drawing.Point(19, 193)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(798, 233)
        Me.Panel4.TabIndex = 10218
        '
        'picARI4_ON
        '
        Me.picARI4_ON.Image = CType(resources.GetObject("picARI4_ON.Image"), System.Drawing.Image)
        Me.picARI4_ON.Location = New System.Drawing.Point(411, 181)
        Me.picARI4_ON.Name = "picARI4_ON"
        Me.picARI4_ON.Size = New System.Drawing.Size(48, 48)
        Me.picARI4_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI4_ON.TabIndex = 10258
        Me.picARI4_ON.TabStop = False
        Me.picARI4_ON.WaitOnLoad = True
        '
        'picNASHI4_ON
        '
        Me.picNASHI4_ON.Image = CType(resources.GetObject("picNASHI4_ON.Image"), System.Drawing.Image)
        Me.picNASHI4_ON.Location = New System.Drawing.Point(550, 181)
        Me.picNASHI4_ON.Name = "picNASHI4_ON"
        Me.picNASHI4_ON.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI4_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI4_ON.TabIndex = 10256
        Me.picNASHI4_ON.TabStop = False
        Me.picNASHI4_ON.Visible = False
        Me.picNASHI4_ON.WaitOnLoad = True
        '
        'lblTENSU4
        '
        Me.lblTENSU4.BackColor = System.Drawing.Color.White
        Me.lblTENSU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENSU4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENSU4.ForeColor = System.Drawing.Color.Black
        Me.lblTENSU4.Location = New System.Drawing.Point(693, 174)
        Me.lblTENSU4.Name = "lblTENSU4"
        Me.lblTENSU4.Size = New System.Drawing.Size(105, 59)
        Me.lblTENSU4.TabIndex = 10264
        Me.lblTENSU4.Text = "0点"
        Me.lblTENSU4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(602, 205)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 24)
        Me.Label20.TabIndex = 10263
        Me.Label20.Text = "（0点）"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(462, 205)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(85, 24)
        Me.Label26.TabIndex = 10262
        Me.Label26.Text = "（30点）"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(479, 182)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 28)
        Me.Label29.TabIndex = 10260
        Me.Label29.Text = "あり"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(616, 182)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 28)
        Me.Label30.TabIndex = 10259
        Me.Label30.Text = "なし"
        '
        'picNASHI4_OFF
        '
        Me.picNASHI4_OFF.Image = CType(resources.GetObject("picNASHI4_OFF.Image"), System.Drawing.Image)
        Me.picNASHI4_OFF.Location = New System.Drawing.Point(550, 181)
        Me.picNASHI4_OFF.Name = "picNASHI4_OFF"
        Me.picNASHI4_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI4_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI4_OFF.TabIndex = 10255
        Me.picNASHI4_OFF.TabStop = False
        '
        'picARI4_OFF
        '
        Me.picARI4_OFF.Image = CType(resources.GetObject("picARI4_OFF.Image"), System.Drawing.Image)
        Me.picARI4_OFF.Location = New System.Drawing.Point(411, 181)
        Me.picARI4_OFF.Name = "picARI4_OFF"
        Me.picARI4_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picARI4_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI4_OFF.TabIndex = 10257
        Me.picARI4_OFF.TabStop = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(395, 174)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(299, 59)
        Me.Label35.TabIndex = 10261
        '
        'lblJYOTAI4
        '
        Me.lblJYOTAI4.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI4.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI4.Location = New System.Drawing.Point(235, 191)
        Me.lblJYOTAI4.Name = "lblJYOTAI4"
        Me.lblJYOTAI4.Size = New System.Drawing.Size(155, 28)
        Me.lblJYOTAI4.TabIndex = 10254
        Me.lblJYOTAI4.Text = "あり（30点）"
        Me.lblJYOTAI4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(229, 174)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(167, 59)
        Me.Label39.TabIndex = 10253
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.White
        Me.Label49.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(15, 191)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(145, 28)
        Me.Label49.TabIndex = 10250
        Me.Label49.Text = "吸入薬指導加算"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.White
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(0, 174)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(230, 59)
        Me.Label51.TabIndex = 10251
        '
        'picARI3_ON
        '
        Me.picARI3_ON.Image = CType(resources.GetObject("picARI3_ON.Image"), System.Drawing.Image)
        Me.picARI3_ON.Location = New System.Drawing.Point(411, 123)
        Me.picARI3_ON.Name = "picARI3_ON"
        Me.picARI3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picARI3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI3_ON.TabIndex = 10243
        Me.picARI3_ON.TabStop = False
        Me.picARI3_ON.WaitOnLoad = True
        '
        'picNASHI3_ON
        '
        Me.picNASHI3_ON.Image = CType(resources.GetObject("picNASHI3_ON.Image"), System.Drawing.Image)
        Me.picNASHI3_ON.Location = New System.Drawing.Point(550, 123)
        Me.picNASHI3_ON.Name = "picNASHI3_ON"
        Me.picNASHI3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI3_ON.TabIndex = 10241
        Me.picNASHI3_ON.TabStop = False
        Me.picNASHI3_ON.Visible = False
        Me.picNASHI3_ON.WaitOnLoad = True
        '
        'picARI2_ON
        '
        Me.picARI2_ON.Image = CType(resources.GetObject("picARI2_ON.Image"), System.Drawing.Image)
        Me.picARI2_ON.Location = New System.Drawing.Point(411, 65)
        Me.picARI2_ON.Name = "picARI2_ON"
        Me.picARI2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picARI2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI2_ON.TabIndex = 10230
        Me.picARI2_ON.TabStop = False
        Me.picARI2_ON.WaitOnLoad = True
        '
        'picNASHI2_ON
        '
        Me.picNASHI2_ON.Image = CType(resources.GetObject("picNASHI2_ON.Image"), System.Drawing.Image)
        Me.picNASHI2_ON.Location = New System.Drawing.Point(550, 65)
        Me.picNASHI2_ON.Name = "picNASHI2_ON"
        Me.picNASHI2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI2_ON.TabIndex = 10228
        Me.picNASHI2_ON.TabStop = False
        Me.picNASHI2_ON.Visible = False
        Me.picNASHI2_ON.WaitOnLoad = True
        '
        'lblTENSU3
        '
        Me.lblTENSU3.BackColor = System.Drawing.Color.White
        Me.lblTENSU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENSU3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENSU3.ForeColor = System.Drawing.Color.Black
        Me.lblTENSU3.Location = New System.Drawing.Point(693, 116)
        Me.lblTENSU3.Name = "lblTENSU3"
        Me.lblTENSU3.Size = New System.Drawing.Size(105, 59)
        Me.lblTENSU3.TabIndex = 10249
        Me.lblTENSU3.Text = "0点"
        Me.lblTENSU3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(602, 147)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(85, 24)
        Me.Label43.TabIndex = 10248
        Me.Label43.Text = "（0点）"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.White
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(462, 147)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(85, 24)
        Me.Label44.TabIndex = 10247
        Me.Label44.Text = "（10点）"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(479, 124)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 28)
        Me.Label45.TabIndex = 10245
        Me.Label45.Text = "あり"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(616, 124)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(50, 28)
        Me.Label46.TabIndex = 10244
        Me.Label46.Text = "なし"
        '
        'picNASHI3_OFF
        '
        Me.picNASHI3_OFF.Image = CType(resources.GetObject("picNASHI3_OFF.Image"), System.Drawing.Image)
        Me.picNASHI3_OFF.Location = New System.Drawing.Point(550, 123)
        Me.picNASHI3_OFF.Name = "picNASHI3_OFF"
        Me.picNASHI3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI3_OFF.TabIndex = 10240
        Me.picNASHI3_OFF.TabStop = False
        '
        'picARI3_OFF
        '
        Me.picARI3_OFF.Image = CType(resources.GetObject("picARI3_OFF.Image"), System.Drawing.Image)
        Me.picARI3_OFF.Location = New System.Drawing.Point(411, 123)
        Me.picARI3_OFF.Name = "picARI3_OFF"
        Me.picARI3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picARI3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI3_OFF.TabIndex = 10242
        Me.picARI3_OFF.TabStop = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.White
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(395, 116)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(299, 59)
        Me.Label47.TabIndex = 10246
        '
        'lblTENSU2
        '
        Me.lblTENSU2.BackColor = System.Drawing.Color.White
        Me.lblTENSU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENSU2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENSU2.ForeColor = System.Drawing.Color.Black
        Me.lblTENSU2.Location = New System.Drawing.Point(693, 58)
        Me.lblTENSU2.Name = "lblTENSU2"
        Me.lblTENSU2.Size = New System.Drawing.Size(105, 59)
        Me.lblTENSU2.TabIndex = 10236
        Me.lblTENSU2.Text = "0点"
        Me.lblTENSU2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(602, 89)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 24)
        Me.Label31.TabIndex = 10235
        Me.Label31.Text = "（0点）"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(462, 89)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 24)
        Me.Label32.TabIndex = 10234
        Me.Label32.Text = "（12点）"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(479, 66)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 28)
        Me.Label33.TabIndex = 10232
        Me.Label33.Text = "あり"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(616, 66)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(50, 28)
        Me.Label34.TabIndex = 10231
        Me.Label34.Text = "なし"
        '
        'picNASHI2_OFF
        '
        Me.picNASHI2_OFF.Image = CType(resources.GetObject("picNASHI2_OFF.Image"), System.Drawing.Image)
        Me.picNASHI2_OFF.Location = New System.Drawing.Point(550, 65)
        Me.picNASHI2_OFF.Name = "picNASHI2_OFF"
        Me.picNASHI2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picNASHI2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNASHI2_OFF.TabIndex = 10227
        Me.picNASHI2_OFF.TabStop = False
        '
        'picARI2_OFF
        '
        Me.picARI2_OFF.Image = CType(resources.GetObject("picARI2_OFF.Image"), System.Drawing.Image)
        Me.picARI2_OFF.Location = New System.Drawing.Point(411, 65)
        Me.picARI2_OFF.Name = "picARI2_OFF"
        Me.picARI2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picARI2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picARI2_OFF.TabIndex = 10229
        Me.picARI2_OFF.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.White
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(395, 58)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(299, 59)
        Me.Label38.TabIndex = 10233
        '
        'lblTENSU1
        '
        Me.lblTENSU1.BackColor = System.Drawing.Color.White
        Me.lblTENSU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENSU1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENSU1.ForeColor = System.Drawing.Color.Black
        Me.lblTENSU1.Location = New System.Drawing.Point(693, 0)
        Me.lblTENSU1.Name = "lblTENSU1"
        Me.lblTENSU1.Size = New System.Drawing.Size(105, 59)
        Me.lblTENSU1.TabIndex = 10221
        Me.lblTENSU1.Text = "43点"
        Me.lblTENSU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNASHI1
        '
        Me.lblNASHI1.BackColor = System.Drawing.Color.White
        Me.lblNASHI1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNASHI1.ForeColor = System.Drawing.Color.Black
        Me.lblNASHI1.Location = New System.Drawing.Point(602, 31)
        Me.lblNASHI1.Name = "lblNASHI1"
        Me.lblNASHI1.Size = New System.Drawing.Size(85, 24)
        Me.lblNASHI1.TabIndex = 10220
        Me.lblNASHI1.Text = "（57点）"
        Me.lblNASHI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblARI1
        '
        Me.lblARI1.BackColor = System.Drawing.Color.White
        Me.lblARI1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblARI1.ForeColor = System.Drawing.Color.Black
        Me.lblARI1.Location = New System.Drawing.Point(462, 31)
        Me.lblARI1.Name = "lblARI1"
        Me.lblARI1.Size = New System.Drawing.Size(85, 24)
        Me.lblARI1.TabIndex = 10219
        Me.lblARI1.Text = "（43点）"
        Me.lblARI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(479, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 28)
        Me.Label23.TabIndex = 10211
        Me.Label23.Text = "あり"
        '
        'lblJYOTAI3
        '
        Me.lblJYOTAI3.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI3.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI3.Location = New System.Drawing.Point(235, 133)
        Me.lblJYOTAI3.Name = "lblJYOTAI3"
        Me.lblJYOTAI3.Size = New System.Drawing.Size(155, 28)
        Me.lblJYOTAI3.TabIndex = 10209
        Me.lblJYOTAI3.Text = "あり（10点）"
        Me.lblJYOTAI3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJYOTAI2
        '
        Me.lblJYOTAI2.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI2.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI2.Location = New System.Drawing.Point(235, 74)
        Me.lblJYOTAI2.Name = "lblJYOTAI2"
        Me.lblJYOTAI2.Size = New System.Drawing.Size(154, 28)
        Me.lblJYOTAI2.TabIndex = 10208
        Me.lblJYOTAI2.Text = "なし（  0点）"
        Me.lblJYOTAI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(229, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 59)
        Me.Label10.TabIndex = 10205
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(229, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(167, 59)
        Me.Label12.TabIndex = 10206
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(229, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(167, 59)
        Me.Label14.TabIndex = 10207
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(91, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 23)
        Me.Label11.TabIndex = 10204
        Me.Label11.Text = "（ハイリスク薬）"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(61, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 23)
        Me.Label8.TabIndex = 10202
        Me.Label8.Text = "（６歳未満の乳幼児）"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(202, 28)
        Me.Label7.TabIndex = 10199
        Me.Label7.Text = "特定薬剤管理指導加算"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(15, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 28)
        Me.Label6.TabIndex = 10198
        Me.Label6.Text = "乳幼児服薬指導加算"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 28)
        Me.Label5.TabIndex = 10197
        Me.Label5.Text = "お薬手帳"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 59)
        Me.Label1.TabIndex = 10200
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 59)
        Me.Label4.TabIndex = 10201
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(230, 59)
        Me.Label9.TabIndex = 10203
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.White
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(395, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(299, 59)
        Me.Label24.TabIndex = 10212
        '
        'lblRES_GOKEI
        '
        Me.lblRES_GOKEI.BackColor = System.Drawing.Color.White
        Me.lblRES_GOKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRES_GOKEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRES_GOKEI.ForeColor = System.Drawing.Color.Black
        Me.lblRES_GOKEI.Location = New System.Drawing.Point(1033, 74)
        Me.lblRES_GOKEI.Name = "lblRES_GOKEI"
        Me.lblRES_GOKEI.Size = New System.Drawing.Size(152, 47)
        Me.lblRES_GOKEI.TabIndex = 10226
        Me.lblRES_GOKEI.Text = "41円"
        Me.lblRES_GOKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(414, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(299, 27)
        Me.Label19.TabIndex = 10217
        Me.Label19.Text = "変　更"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(248, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(167, 27)
        Me.Label18.TabIndex = 10210
        Me.Label18.Text = "レセコン"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(19, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(230, 27)
        Me.Label15.TabIndex = 10206
        Me.Label15.Text = "算定変更項目"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(20, 437)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(505, 23)
        Me.Label48.TabIndex = 10198
        Me.Label48.Text = "※プレビューでは変更内容を保存しません。【変更】を押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(932, 166)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 47)
        Me.Label2.TabIndex = 10253
        Me.Label2.Text = "負担金"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRES_FUTAN
        '
        Me.lblRES_FUTAN.BackColor = System.Drawing.Color.White
        Me.lblRES_FUTAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRES_FUTAN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRES_FUTAN.ForeColor = System.Drawing.Color.Black
        Me.lblRES_FUTAN.Location = New System.Drawing.Point(1033, 166)
        Me.lblRES_FUTAN.Name = "lblRES_FUTAN"
        Me.lblRES_FUTAN.Size = New System.Drawing.Size(152, 47)
        Me.lblRES_FUTAN.TabIndex = 10254
        Me.lblRES_FUTAN.Text = "41円"
        Me.lblRES_FUTAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(932, 212)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 47)
        Me.Label17.TabIndex = 10255
        Me.Label17.Text = "合計金額"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEN_GOKEI
        '
        Me.lblHEN_GOKEI.BackColor = System.Drawing.Color.White
        Me.lblHEN_GOKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEN_GOKEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEN_GOKEI.ForeColor = System.Drawing.Color.Black
        Me.lblHEN_GOKEI.Location = New System.Drawing.Point(1033, 212)
        Me.lblHEN_GOKEI.Name = "lblHEN_GOKEI"
        Me.lblHEN_GOKEI.Size = New System.Drawing.Size(152, 47)
        Me.lblHEN_GOKEI.TabIndex = 10256
        Me.lblHEN_GOKEI.Text = "41円"
        Me.lblHEN_GOKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(932, 258)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(102, 47)
        Me.Label25.TabIndex = 10257
        Me.Label25.Text = "負担金"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEN_FUTAN
        '
        Me.lblHEN_FUTAN.BackColor = System.Drawing.Color.White
        Me.lblHEN_FUTAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEN_FUTAN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEN_FUTAN.ForeColor = System.Drawing.Color.Black
        Me.lblHEN_FUTAN.Location = New System.Drawing.Point(1033, 258)
        Me.lblHEN_FUTAN.Name = "lblHEN_FUTAN"
        Me.lblHEN_FUTAN.Size = New System.Drawing.Size(152, 47)
        Me.lblHEN_FUTAN.TabIndex = 10258
        Me.lblHEN_FUTAN.Text = "41円"
        Me.lblHEN_FUTAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(836, 304)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(198, 47)
        Me.Label21.TabIndex = 10259
        Me.Label21.Text = "　変更金額(差額）"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEN_HENKO
        '
        Me.lblHEN_HENKO.BackColor = System.Drawing.Color.White
        Me.lblHEN_HENKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEN_HENKO.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEN_HENKO.ForeColor = System.Drawing.Color.Black
        Me.lblHEN_HENKO.Location = New System.Drawing.Point(1033, 304)
        Me.lblHEN_HENKO.Name = "lblHEN_HENKO"
        Me.lblHEN_HENKO.Size = New System.Drawing.Size(152, 47)
        Me.lblHEN_HENKO.TabIndex = 10260
        Me.lblHEN_HENKO.Text = "41円"
        Me.lblHEN_HENKO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(836, 74)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(97, 139)
        Me.Label40.TabIndex = 10261
        Me.Label40.Text = "レセコン"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(932, 120)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(102, 47)
        Me.Label41.TabIndex = 10262
        Me.Label41.Text = "負担率"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRES_RITSU
        '
        Me.lblRES_RITSU.BackColor = System.Drawing.Color.White
        Me.lblRES_RITSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRES_RITSU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRES_RITSU.ForeColor = System.Drawing.Color.Black
        Me.lblRES_RITSU.Location = New System.Drawing.Point(1033, 120)
        Me.lblRES_RITSU.Name = "lblRES_RITSU"
        Me.lblRES_RITSU.Size = New System.Drawing.Size(152, 47)
        Me.lblRES_RITSU.TabIndex = 10263
        Me.lblRES_RITSU.Text = "41円"
        Me.lblRES_RITSU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(836, 212)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(97, 93)
        Me.Label50.TabIndex = 10264
        Me.Label50.Text = "変更後"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPRINT
        '
        Me.btnPRINT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(770, 450)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10265
        Me.btnPRINT.UseVisualStyleBackColor = True
        '
        'frm24お薬手帳有無変更
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1205, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblRES_RITSU)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblHEN_HENKO)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblHEN_FUTAN)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblHEN_GOKEI)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblRES_FUTAN)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btnUPDATE)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnPREVIEW)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.lblRES_GOKEI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm24お薬手帳有無変更"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picARI1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARI1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.picARI4_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI4_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI4_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARI4_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARI3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARI2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARI3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNASHI2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARI2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents btnUPDATE As Button
    Public WithEvents btnCANCEL As Button
    Friend WithEvents btnPREVIEW As Button
    Friend WithEvents picARI1_ON As PictureBox
    Friend WithEvents picARI1_OFF As PictureBox
    Friend WithEvents picNASHI1_ON As PictureBox
    Friend WithEvents picNASHI1_OFF As PictureBox
    Friend WithEvents Label22 As Label
    Friend WithEvents lblJYOTAI1 As Label
    Friend WithEvents lblNASHI As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblTENSU3 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents picARI3_ON As PictureBox
    Friend WithEvents picNASHI3_ON As PictureBox
    Friend WithEvents picNASHI3_OFF As PictureBox
    Friend WithEvents picARI3_OFF As PictureBox
    Friend WithEvents Label47 As Label
    Friend WithEvents lblTENSU2 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents picARI2_ON As PictureBox
    Friend WithEvents picNASHI2_ON As PictureBox
    Friend WithEvents picNASHI2_OFF As PictureBox
    Friend WithEvents picARI2_OFF As PictureBox
    Friend WithEvents Label38 As Label
    Friend WithEvents lblRES_GOKEI As Label
    Friend WithEvents lblTENSU1 As Label
    Friend WithEvents lblNASHI1 As Label
    Friend WithEvents lblARI1 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents lblJYOTAI3 As Label
    Friend WithEvents lblJYOTAI2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblRES_FUTAN As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblHEN_GOKEI As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents lblHEN_FUTAN As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents lblHEN_HENKO As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents lblRES_RITSU As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents picARI4_ON As PictureBox
    Friend WithEvents picNASHI4_ON As PictureBox
    Friend WithEvents lblTENSU4 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents picNASHI4_OFF As PictureBox
    Friend WithEvents picARI4_OFF As PictureBox
    Friend WithEvents Label35 As Label
    Friend WithEvents lblJYOTAI4 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents lblUKENO As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lblKANJA As Label
    Friend WithEvents lblCDATE As Label
    Friend WithEvents lblKNAME As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents btnPRINT As Button
    Friend WithEvents lblIRYOKIKAN As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents lblSINRYOKA As Label
    Friend WithEvents Label53 As Label
End Class
