<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm33pCAT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm33pCAT))
        Me.picJYOTAI6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblHOHOU = New System.Windows.Forms.Label()
        Me.lblSYORI = New System.Windows.Forms.Label()
        Me.picJYOTAI4 = New System.Windows.Forms.PictureBox()
        Me.picJYOTAI3 = New System.Windows.Forms.PictureBox()
        Me.picJYOTAI2 = New System.Windows.Forms.PictureBox()
        Me.btnDRANONOR = New System.Windows.Forms.Button()
        Me.picJYOTAI1 = New System.Windows.Forms.PictureBox()
        Me.lblKINGAKU = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlHOHOU = New System.Windows.Forms.Panel()
        Me.btnNEXT = New System.Windows.Forms.Button()
        Me.pnlKAISU = New System.Windows.Forms.Panel()
        Me.lblKAISU = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKAISU = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picHOHOU2_ON = New System.Windows.Forms.PictureBox()
        Me.picHOHOU2_OFF = New System.Windows.Forms.PictureBox()
        Me.picHOHOU1_ON = New System.Windows.Forms.PictureBox()
        Me.picHOHOU1_OFF = New System.Windows.Forms.PictureBox()
        Me.picHOHOU3_ON = New System.Windows.Forms.PictureBox()
        Me.picHOHOU3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnRETRY = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnEND = New System.Windows.Forms.Button()
        Me.timCLOSE = New System.Windows.Forms.Timer(Me.components)
        Me.timOPEN = New System.Windows.Forms.Timer(Me.components)
        Me.dranoNor = New AxtorbeLix.AxpCATWebConnectorActiveX()
        Me.timTIMEOUT = New System.Windows.Forms.Timer(Me.components)
        Me.timXBTN = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.picJYOTAI6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOTAI4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOTAI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOTAI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOTAI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHOHOU.SuspendLayout()
        Me.pnlKAISU.SuspendLayout()
        CType(Me.picHOHOU2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOHOU2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOHOU1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOHOU1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOHOU3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOHOU3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dranoNor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picJYOTAI6
        '
        Me.picJYOTAI6.Image = CType(resources.GetObject("picJYOTAI6.Image"), System.Drawing.Image)
        Me.picJYOTAI6.Location = New System.Drawing.Point(622, 133)
        Me.picJYOTAI6.Name = "picJYOTAI6"
        Me.picJYOTAI6.Size = New System.Drawing.Size(25, 60)
        Me.picJYOTAI6.TabIndex = 4541
        Me.picJYOTAI6.TabStop = False
        Me.picJYOTAI6.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(596, 67)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(25, 60)
        Me.PictureBox2.TabIndex = 4540
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'lblHOHOU
        '
        Me.lblHOHOU.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHOHOU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOHOU.ForeColor = System.Drawing.Color.Black
        Me.lblHOHOU.Location = New System.Drawing.Point(334, 70)
        Me.lblHOHOU.Name = "lblHOHOU"
        Me.lblHOHOU.Size = New System.Drawing.Size(187, 45)
        Me.lblHOHOU.TabIndex = 4539
        Me.lblHOHOU.Text = "一括払い"
        Me.lblHOHOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSYORI
        '
        Me.lblSYORI.BackColor = System.Drawing.Color.LightGray
        Me.lblSYORI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYORI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYORI.ForeColor = System.Drawing.Color.Black
        Me.lblSYORI.Location = New System.Drawing.Point(426, 19)
        Me.lblSYORI.Name = "lblSYORI"
        Me.lblSYORI.Size = New System.Drawing.Size(142, 32)
        Me.lblSYORI.TabIndex = 4538
        Me.lblSYORI.Text = "売上"
        Me.lblSYORI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picJYOTAI4
        '
        Me.picJYOTAI4.Image = CType(resources.GetObject("picJYOTAI4.Image"), System.Drawing.Image)
        Me.picJYOTAI4.Location = New System.Drawing.Point(595, 133)
        Me.picJYOTAI4.Name = "picJYOTAI4"
        Me.picJYOTAI4.Size = New System.Drawing.Size(25, 60)
        Me.picJYOTAI4.TabIndex = 4537
        Me.picJYOTAI4.TabStop = False
        Me.picJYOTAI4.Visible = False
        '
        'picJYOTAI3
        '
        Me.picJYOTAI3.Image = CType(resources.GetObject("picJYOTAI3.Image"), System.Drawing.Image)
        Me.picJYOTAI3.Location = New System.Drawing.Point(569, 133)
        Me.picJYOTAI3.Name = "picJYOTAI3"
        Me.picJYOTAI3.Size = New System.Drawing.Size(25, 60)
        Me.picJYOTAI3.TabIndex = 4536
        Me.picJYOTAI3.TabStop = False
        Me.picJYOTAI3.Visible = False
        '
        'picJYOTAI2
        '
        Me.picJYOTAI2.Image = CType(resources.GetObject("picJYOTAI2.Image"), System.Drawing.Image)
        Me.picJYOTAI2.Location = New System.Drawing.Point(543, 133)
        Me.picJYOTAI2.Name = "picJYOTAI2"
        Me.picJYOTAI2.Size = New System.Drawing.Size(25, 60)
        Me.picJYOTAI2.TabIndex = 4535
        Me.picJYOTAI2.TabStop = False
        Me.picJYOTAI2.Visible = False
        '
        'btnDRANONOR
        '
        Me.btnDRANONOR.BackColor = System.Drawing.Color.White
        Me.btnDRANONOR.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDRANONOR.Image = CType(resources.GetObject("btnDRANONOR.Image"), System.Drawing.Image)
        Me.btnDRANONOR.Location = New System.Drawing.Point(487, 133)
        Me.btnDRANONOR.Name = "btnDRANONOR"
        Me.btnDRANONOR.Size = New System.Drawing.Size(30, 60)
        Me.btnDRANONOR.TabIndex = 4534
        Me.btnDRANONOR.UseVisualStyleBackColor = False
        Me.btnDRANONOR.Visible = False
        '
        'picJYOTAI1
        '
        Me.picJYOTAI1.Image = CType(resources.GetObject("picJYOTAI1.Image"), System.Drawing.Image)
        Me.picJYOTAI1.Location = New System.Drawing.Point(517, 133)
        Me.picJYOTAI1.Name = "picJYOTAI1"
        Me.picJYOTAI1.Size = New System.Drawing.Size(25, 60)
        Me.picJYOTAI1.TabIndex = 4533
        Me.picJYOTAI1.TabStop = False
        Me.picJYOTAI1.Visible = False
        '
        'lblKINGAKU
        '
        Me.lblKINGAKU.BackColor = System.Drawing.Color.White
        Me.lblKINGAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU.ForeColor = System.Drawing.Color.Black
        Me.lblKINGAKU.Location = New System.Drawing.Point(115, 70)
        Me.lblKINGAKU.Name = "lblKINGAKU"
        Me.lblKINGAKU.Size = New System.Drawing.Size(185, 46)
        Me.lblKINGAKU.TabIndex = 4532
        Me.lblKINGAKU.Text = "1,000,000"
        Me.lblKINGAKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(25, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 45)
        Me.Label5.TabIndex = 4531
        Me.Label5.Text = "金額"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlHOHOU
        '
        Me.pnlHOHOU.BackColor = System.Drawing.Color.White
        Me.pnlHOHOU.Controls.Add(Me.btnNEXT)
        Me.pnlHOHOU.Controls.Add(Me.pnlKAISU)
        Me.pnlHOHOU.Controls.Add(Me.Label10)
        Me.pnlHOHOU.Controls.Add(Me.Label7)
        Me.pnlHOHOU.Controls.Add(Me.picHOHOU2_ON)
        Me.pnlHOHOU.Controls.Add(Me.picHOHOU2_OFF)
        Me.pnlHOHOU.Controls.Add(Me.picHOHOU1_ON)
        Me.pnlHOHOU.Controls.Add(Me.picHOHOU1_OFF)
        Me.pnlHOHOU.Controls.Add(Me.picHOHOU3_ON)
        Me.pnlHOHOU.Controls.Add(Me.picHOHOU3_OFF)
        Me.pnlHOHOU.Controls.Add(Me.Label13)
        Me.pnlHOHOU.Controls.Add(Me.Label23)
        Me.pnlHOHOU.Controls.Add(Me.Label15)
        Me.pnlHOHOU.Controls.Add(Me.Label16)
        Me.pnlHOHOU.Location = New System.Drawing.Point(25, 133)
        Me.pnlHOHOU.Name = "pnlHOHOU"
        Me.pnlHOHOU.Size = New System.Drawing.Size(460, 262)
        Me.pnlHOHOU.TabIndex = 4530
        '
        'btnNEXT
        '
        Me.btnNEXT.BackColor = System.Drawing.Color.Salmon
        Me.btnNEXT.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNEXT.Image = CType(resources.GetObject("btnNEXT.Image"), System.Drawing.Image)
        Me.btnNEXT.Location = New System.Drawing.Point(297, 175)
        Me.btnNEXT.Name = "btnNEXT"
        Me.btnNEXT.Size = New System.Drawing.Size(120, 70)
        Me.btnNEXT.TabIndex = 10201
        Me.btnNEXT.UseVisualStyleBackColor = False
        '
        'pnlKAISU
        '
        Me.pnlKAISU.Controls.Add(Me.lblKAISU)
        Me.pnlKAISU.Controls.Add(Me.Label8)
        Me.pnlKAISU.Controls.Add(Me.txtKAISU)
        Me.pnlKAISU.Controls.Add(Me.Label9)
        Me.pnlKAISU.Location = New System.Drawing.Point(25, 149)
        Me.pnlKAISU.Name = "pnlKAISU"
        Me.pnlKAISU.Size = New System.Drawing.Size(250, 100)
        Me.pnlKAISU.TabIndex = 4515
        '
        'lblKAISU
        '
        Me.lblKAISU.AutoSize = True
        Me.lblKAISU.BackColor = System.Drawing.Color.Transparent
        Me.lblKAISU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISU.ForeColor = System.Drawing.Color.Black
        Me.lblKAISU.Location = New System.Drawing.Point(118, 52)
        Me.lblKAISU.Name = "lblKAISU"
        Me.lblKAISU.Size = New System.Drawing.Size(126, 28)
        Me.lblKAISU.TabIndex = 10200
        Me.lblKAISU.Text = "（２回まで）"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 25)
        Me.Label8.TabIndex = 10197
        Me.Label8.Text = "分割回数"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKAISU
        '
        Me.txtKAISU.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAISU.Location = New System.Drawing.Point(15, 47)
        Me.txtKAISU.MaxLength = 2
        Me.txtKAISU.Name = "txtKAISU"
        Me.txtKAISU.Size = New System.Drawing.Size(70, 39)
        Me.txtKAISU.TabIndex = 10198
        Me.txtKAISU.Text = "1"
        Me.txtKAISU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(91, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 28)
        Me.Label9.TabIndex = 10199
        Me.Label9.Text = "回"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(13, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(259, 28)
        Me.Label10.TabIndex = 10200
        Me.Label10.Text = "支払方法を選んでください。"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(28, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 25)
        Me.Label7.TabIndex = 10196
        Me.Label7.Text = "支払方法"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picHOHOU2_ON
        '
        Me.picHOHOU2_ON.Image = CType(resources.GetObject("picHOHOU2_ON.Image"), System.Drawing.Image)
        Me.picHOHOU2_ON.Location = New System.Drawing.Point(162, 95)
        Me.picHOHOU2_ON.Name = "picHOHOU2_ON"
        Me.picHOHOU2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOHOU2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOHOU2_ON.TabIndex = 10194
        Me.picHOHOU2_ON.TabStop = False
        Me.picHOHOU2_ON.WaitOnLoad = True
        '
        'picHOHOU2_OFF
        '
        Me.picHOHOU2_OFF.Image = CType(resources.GetObject("picHOHOU2_OFF.Image"), System.Drawing.Image)
        Me.picHOHOU2_OFF.Location = New System.Drawing.Point(162, 85)
        Me.picHOHOU2_OFF.Name = "picHOHOU2_OFF"
        Me.picHOHOU2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOHOU2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOHOU2_OFF.TabIndex = 10193
        Me.picHOHOU2_OFF.TabStop = False
        '
        'picHOHOU1_ON
        '
        Me.picHOHOU1_ON.Image = CType(resources.GetObject("picHOHOU1_ON.Image"), System.Drawing.Image)
        Me.picHOHOU1_ON.Location = New System.Drawing.Point(40, 95)
        Me.picHOHOU1_ON.Name = "picHOHOU1_ON"
        Me.picHOHOU1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOHOU1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOHOU1_ON.TabIndex = 10190
        Me.picHOHOU1_ON.TabStop = False
        Me.picHOHOU1_ON.Visible = False
        Me.picHOHOU1_ON.WaitOnLoad = True
        '
        'picHOHOU1_OFF
        '
        Me.picHOHOU1_OFF.Image = CType(resources.GetObject("picHOHOU1_OFF.Image"), System.Drawing.Image)
        Me.picHOHOU1_OFF.Location = New System.Drawing.Point(40, 85)
        Me.picHOHOU1_OFF.Name = "picHOHOU1_OFF"
        Me.picHOHOU1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOHOU1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOHOU1_OFF.TabIndex = 10189
        Me.picHOHOU1_OFF.TabStop = False
        '
        'picHOHOU3_ON
        '
        Me.picHOHOU3_ON.Image = CType(resources.GetObject("picHOHOU3_ON.Image"), System.Drawing.Image)
        Me.picHOHOU3_ON.Location = New System.Drawing.Point(284, 95)
        Me.picHOHOU3_ON.Name = "picHOHOU3_ON"
        Me.picHOHOU3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOHOU3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOHOU3_ON.TabIndex = 10186
        Me.picHOHOU3_ON.TabStop = False
        Me.picHOHOU3_ON.Visible = False
        Me.picHOHOU3_ON.WaitOnLoad = True
        '
        'picHOHOU3_OFF
        '
        Me.picHOHOU3_OFF.Image = CType(resources.GetObject("picHOHOU3_OFF.Image"), System.Drawing.Image)
        Me.picHOHOU3_OFF.Location = New System.Drawing.Point(284, 85)
        Me.picHOHOU3_OFF.Name = "picHOHOU3_OFF"
        Me.picHOHOU3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOHOU3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOHOU3_OFF.TabIndex = 10185
        Me.picHOHOU3_OFF.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(214, 97)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 28)
        Me.Label13.TabIndex = 10187
        Me.Label13.Text = "分割"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(92, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 28)
        Me.Label23.TabIndex = 10195
        Me.Label23.Text = "一括"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(340, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 28)
        Me.Label15.TabIndex = 10192
        Me.Label15.Text = "ビング"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(340, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 28)
        Me.Label16.TabIndex = 10191
        Me.Label16.Text = "リボル"
        '
        'btnRETRY
        '
        Me.btnRETRY.BackColor = System.Drawing.Color.Salmon
        Me.btnRETRY.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRETRY.Image = CType(resources.GetObject("btnRETRY.Image"), System.Drawing.Image)
        Me.btnRETRY.Location = New System.Drawing.Point(501, 204)
        Me.btnRETRY.Name = "btnRETRY"
        Me.btnRETRY.Size = New System.Drawing.Size(120, 70)
        Me.btnRETRY.TabIndex = 4528
        Me.btnRETRY.UseVisualStyleBackColor = False
        Me.btnRETRY.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(640, 50)
        Me.Panel3.TabIndex = 4527
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(584, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10203
        Me.picHELP.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(80, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10202
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(115, 8)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(300, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "クレジットカード支払い"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 438)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(638, 60)
        Me.StatusStrip1.TabIndex = 4526
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 55)
        Me.lblERRMSG.Text = "カードリーダー接続中"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Salmon
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(501, 308)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4525
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnEND
        '
        Me.btnEND.BackColor = System.Drawing.Color.Salmon
        Me.btnEND.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEND.Image = CType(resources.GetObject("btnEND.Image"), System.Drawing.Image)
        Me.btnEND.Location = New System.Drawing.Point(527, 287)
        Me.btnEND.Name = "btnEND"
        Me.btnEND.Size = New System.Drawing.Size(120, 70)
        Me.btnEND.TabIndex = 4529
        Me.btnEND.UseVisualStyleBackColor = False
        Me.btnEND.Visible = False
        '
        'timCLOSE
        '
        Me.timCLOSE.Interval = 4000
        '
        'dranoNor
        '
        Me.dranoNor.Enabled = True
        Me.dranoNor.Location = New System.Drawing.Point(546, 70)
        Me.dranoNor.Name = "dranoNor"
        Me.dranoNor.OcxState = CType(resources.GetObject("dranoNor.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dranoNor.Size = New System.Drawing.Size(32, 32)
        Me.dranoNor.TabIndex = 1
        '
        'timTIMEOUT
        '
        Me.timTIMEOUT.Interval = 20000
        '
        'timXBTN
        '
        Me.timXBTN.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(30, 403)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(464, 28)
        Me.Label1.TabIndex = 10201
        Me.Label1.Text = "★ DRANONOR サポートセンター　【 0570-070-789 】"
        '
        'frm33pCAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(638, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picJYOTAI6)
        Me.Controls.Add(Me.dranoNor)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblHOHOU)
        Me.Controls.Add(Me.lblSYORI)
        Me.Controls.Add(Me.picJYOTAI4)
        Me.Controls.Add(Me.picJYOTAI3)
        Me.Controls.Add(Me.picJYOTAI2)
        Me.Controls.Add(Me.btnDRANONOR)
        Me.Controls.Add(Me.picJYOTAI1)
        Me.Controls.Add(Me.lblKINGAKU)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pnlHOHOU)
        Me.Controls.Add(Me.btnRETRY)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnEND)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm33pCAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.picJYOTAI6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOTAI4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOTAI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOTAI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOTAI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHOHOU.ResumeLayout(False)
        Me.pnlHOHOU.PerformLayout()
        Me.pnlKAISU.ResumeLayout(False)
        Me.pnlKAISU.PerformLayout()
        CType(Me.picHOHOU2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOHOU2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOHOU1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOHOU1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOHOU3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOHOU3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dranoNor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picJYOTAI6 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblHOHOU As Label
    Friend WithEvents lblSYORI As Label
    Friend WithEvents picJYOTAI4 As PictureBox
    Friend WithEvents picJYOTAI3 As PictureBox
    Friend WithEvents picJYOTAI2 As PictureBox
    Friend WithEvents btnDRANONOR As Button
    Friend WithEvents picJYOTAI1 As PictureBox
    Friend WithEvents lblKINGAKU As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents pnlHOHOU As Panel
    Friend WithEvents btnNEXT As Button
    Friend WithEvents pnlKAISU As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents txtKAISU As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents picHOHOU2_ON As PictureBox
    Friend WithEvents picHOHOU2_OFF As PictureBox
    Friend WithEvents picHOHOU1_ON As PictureBox
    Friend WithEvents picHOHOU1_OFF As PictureBox
    Friend WithEvents picHOHOU3_ON As PictureBox
    Friend WithEvents picHOHOU3_OFF As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents btnRETRY As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents dranoNor As AxtorbeLix.AxpCATWebConnectorActiveX
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnEND As Button
    Friend WithEvents timCLOSE As Timer
    Friend WithEvents timOPEN As Timer
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblKAISU As Label
    Friend WithEvents timTIMEOUT As Timer
    Friend WithEvents timXBTN As Timer
    Friend WithEvents Label1 As Label
End Class
