<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm11売掛_施設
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm11売掛_施設))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSISETSU1 = New System.Windows.Forms.Label()
        Me.lblSISETSU2 = New System.Windows.Forms.Label()
        Me.lblSISETSU3 = New System.Windows.Forms.Label()
        Me.lblSISETSU4 = New System.Windows.Forms.Label()
        Me.lblSISETSU5 = New System.Windows.Forms.Label()
        Me.lblSISETSU6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSISETSU7 = New System.Windows.Forms.Label()
        Me.lblCODE7 = New System.Windows.Forms.Label()
        Me.lblCODE6 = New System.Windows.Forms.Label()
        Me.lblCODE5 = New System.Windows.Forms.Label()
        Me.lblCODE4 = New System.Windows.Forms.Label()
        Me.lblCODE3 = New System.Windows.Forms.Label()
        Me.lblCODE2 = New System.Windows.Forms.Label()
        Me.lblCODE1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnKANJYA = New System.Windows.Forms.Button()
        Me.btnSISETSU = New System.Windows.Forms.Button()
        Me.lblSISETSU8 = New System.Windows.Forms.Label()
        Me.lblCODE8 = New System.Windows.Forms.Label()
        Me.btnNEXT = New System.Windows.Forms.Button()
        Me.btnBACK = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.txtKENSAKU = New System.Windows.Forms.TextBox()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnF9SISETSU = New System.Windows.Forms.Button()
        Me.btnF9KOJIN = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(850, 50)
        Me.Panel3.TabIndex = 4339
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(800, 5)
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
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "売掛施設選択"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(400, 563)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10135
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(848, 30)
        Me.StatusStrip1.TabIndex = 10136
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU1
        '
        Me.lblSISETSU1.BackColor = System.Drawing.Color.White
        Me.lblSISETSU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU1.Location = New System.Drawing.Point(107, 145)
        Me.lblSISETSU1.Name = "lblSISETSU1"
        Me.lblSISETSU1.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU1.TabIndex = 10137
        Me.lblSISETSU1.Text = "1"
        Me.lblSISETSU1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU2
        '
        Me.lblSISETSU2.BackColor = System.Drawing.Color.White
        Me.lblSISETSU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU2.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU2.Location = New System.Drawing.Point(107, 193)
        Me.lblSISETSU2.Name = "lblSISETSU2"
        Me.lblSISETSU2.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU2.TabIndex = 10138
        Me.lblSISETSU2.Text = "2"
        Me.lblSISETSU2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU3
        '
        Me.lblSISETSU3.BackColor = System.Drawing.Color.White
        Me.lblSISETSU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU3.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU3.Location = New System.Drawing.Point(107, 241)
        Me.lblSISETSU3.Name = "lblSISETSU3"
        Me.lblSISETSU3.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU3.TabIndex = 10139
        Me.lblSISETSU3.Text = "3"
        Me.lblSISETSU3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU4
        '
        Me.lblSISETSU4.BackColor = System.Drawing.Color.White
        Me.lblSISETSU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU4.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU4.Location = New System.Drawing.Point(107, 289)
        Me.lblSISETSU4.Name = "lblSISETSU4"
        Me.lblSISETSU4.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU4.TabIndex = 10140
        Me.lblSISETSU4.Text = "4"
        Me.lblSISETSU4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU5
        '
        Me.lblSISETSU5.BackColor = System.Drawing.Color.White
        Me.lblSISETSU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU5.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU5.Location = New System.Drawing.Point(107, 337)
        Me.lblSISETSU5.Name = "lblSISETSU5"
        Me.lblSISETSU5.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU5.TabIndex = 10141
        Me.lblSISETSU5.Text = "5"
        Me.lblSISETSU5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU6
        '
        Me.lblSISETSU6.BackColor = System.Drawing.Color.White
        Me.lblSISETSU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU6.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU6.Location = New System.Drawing.Point(107, 385)
        Me.lblSISETSU6.Name = "lblSISETSU6"
        Me.lblSISETSU6.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU6.TabIndex = 10142
        Me.lblSISETSU6.Text = "6"
        Me.lblSISETSU6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(50, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(745, 23)
        Me.Label9.TabIndex = 10143
        Me.Label9.Text = "施　設　一　覧"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(46, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(371, 31)
        Me.Label1.TabIndex = 10144
        Me.Label1.Text = "施設又は在宅患者を選んでください。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU7
        '
        Me.lblSISETSU7.BackColor = System.Drawing.Color.White
        Me.lblSISETSU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU7.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU7.Location = New System.Drawing.Point(107, 433)
        Me.lblSISETSU7.Name = "lblSISETSU7"
        Me.lblSISETSU7.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU7.TabIndex = 10163
        Me.lblSISETSU7.Text = "7"
        Me.lblSISETSU7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCODE7
        '
        Me.lblCODE7.BackColor = System.Drawing.Color.White
        Me.lblCODE7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE7.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE7.Location = New System.Drawing.Point(50, 433)
        Me.lblCODE7.Name = "lblCODE7"
        Me.lblCODE7.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE7.TabIndex = 10170
        Me.lblCODE7.Text = "999"
        Me.lblCODE7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE6
        '
        Me.lblCODE6.BackColor = System.Drawing.Color.White
        Me.lblCODE6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE6.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE6.Location = New System.Drawing.Point(50, 385)
        Me.lblCODE6.Name = "lblCODE6"
        Me.lblCODE6.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE6.TabIndex = 10169
        Me.lblCODE6.Text = "6"
        Me.lblCODE6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE5
        '
        Me.lblCODE5.BackColor = System.Drawing.Color.White
        Me.lblCODE5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE5.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE5.Location = New System.Drawing.Point(50, 337)
        Me.lblCODE5.Name = "lblCODE5"
        Me.lblCODE5.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE5.TabIndex = 10168
        Me.lblCODE5.Text = "5"
        Me.lblCODE5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE4
        '
        Me.lblCODE4.BackColor = System.Drawing.Color.White
        Me.lblCODE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE4.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE4.Location = New System.Drawing.Point(50, 289)
        Me.lblCODE4.Name = "lblCODE4"
        Me.lblCODE4.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE4.TabIndex = 10167
        Me.lblCODE4.Text = "4"
        Me.lblCODE4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE3
        '
        Me.lblCODE3.BackColor = System.Drawing.Color.White
        Me.lblCODE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE3.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE3.Location = New System.Drawing.Point(50, 241)
        Me.lblCODE3.Name = "lblCODE3"
        Me.lblCODE3.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE3.TabIndex = 10166
        Me.lblCODE3.Text = "3"
        Me.lblCODE3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE2
        '
        Me.lblCODE2.BackColor = System.Drawing.Color.White
        Me.lblCODE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE2.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE2.Location = New System.Drawing.Point(50, 193)
        Me.lblCODE2.Name = "lblCODE2"
        Me.lblCODE2.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE2.TabIndex = 10165
        Me.lblCODE2.Text = "2"
        Me.lblCODE2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE1
        '
        Me.lblCODE1.BackColor = System.Drawing.Color.White
        Me.lblCODE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE1.Location = New System.Drawing.Point(50, 145)
        Me.lblCODE1.Name = "lblCODE1"
        Me.lblCODE1.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE1.TabIndex = 10164
        Me.lblCODE1.Text = "1"
        Me.lblCODE1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(745, 385)
        Me.Label2.TabIndex = 10171
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKANJYA
        '
        Me.btnKANJYA.BackColor = System.Drawing.SystemColors.Control
        Me.btnKANJYA.Image = CType(resources.GetObject("btnKANJYA.Image"), System.Drawing.Image)
        Me.btnKANJYA.Location = New System.Drawing.Point(680, 563)
        Me.btnKANJYA.Name = "btnKANJYA"
        Me.btnKANJYA.Size = New System.Drawing.Size(120, 70)
        Me.btnKANJYA.TabIndex = 10172
        Me.btnKANJYA.UseVisualStyleBackColor = False
        '
        'btnSISETSU
        '
        Me.btnSISETSU.BackColor = System.Drawing.SystemColors.Control
        Me.btnSISETSU.Image = CType(resources.GetObject("btnSISETSU.Image"), System.Drawing.Image)
        Me.btnSISETSU.Location = New System.Drawing.Point(540, 563)
        Me.btnSISETSU.Name = "btnSISETSU"
        Me.btnSISETSU.Size = New System.Drawing.Size(120, 70)
        Me.btnSISETSU.TabIndex = 10173
        Me.btnSISETSU.UseVisualStyleBackColor = False
        '
        'lblSISETSU8
        '
        Me.lblSISETSU8.BackColor = System.Drawing.Color.White
        Me.lblSISETSU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU8.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU8.Location = New System.Drawing.Point(107, 481)
        Me.lblSISETSU8.Name = "lblSISETSU8"
        Me.lblSISETSU8.Size = New System.Drawing.Size(688, 49)
        Me.lblSISETSU8.TabIndex = 10174
        Me.lblSISETSU8.Text = "7"
        Me.lblSISETSU8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCODE8
        '
        Me.lblCODE8.BackColor = System.Drawing.Color.White
        Me.lblCODE8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE8.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE8.Location = New System.Drawing.Point(50, 481)
        Me.lblCODE8.Name = "lblCODE8"
        Me.lblCODE8.Size = New System.Drawing.Size(58, 49)
        Me.lblCODE8.TabIndex = 10175
        Me.lblCODE8.Text = "999"
        Me.lblCODE8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNEXT
        '
        Me.btnNEXT.BackColor = System.Drawing.Color.YellowGreen
        Me.btnNEXT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNEXT.Location = New System.Drawing.Point(170, 563)
        Me.btnNEXT.Name = "btnNEXT"
        Me.btnNEXT.Size = New System.Drawing.Size(100, 51)
        Me.btnNEXT.TabIndex = 10177
        Me.btnNEXT.Text = "次頁"
        Me.btnNEXT.UseVisualStyleBackColor = False
        '
        'btnBACK
        '
        Me.btnBACK.BackColor = System.Drawing.Color.YellowGreen
        Me.btnBACK.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBACK.Location = New System.Drawing.Point(50, 563)
        Me.btnBACK.Name = "btnBACK"
        Me.btnBACK.Size = New System.Drawing.Size(100, 51)
        Me.btnBACK.TabIndex = 10176
        Me.btnBACK.Text = "前頁"
        Me.btnBACK.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(723, 668)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(72, 18)
        Me.btnFOCUS.TabIndex = 10178
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'txtKENSAKU
        '
        Me.txtKENSAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKENSAKU.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKENSAKU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKENSAKU.Location = New System.Drawing.Point(553, 75)
        Me.txtKENSAKU.Name = "txtKENSAKU"
        Me.txtKENSAKU.Size = New System.Drawing.Size(182, 39)
        Me.txtKENSAKU.TabIndex = 0
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKENSAKU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.ForeColor = System.Drawing.Color.White
        Me.btnKENSAKU.Location = New System.Drawing.Point(737, 74)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(57, 40)
        Me.btnKENSAKU.TabIndex = 10180
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(491, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(58, 24)
        Me.Label3.TabIndex = 10181
        Me.Label3.Text = "施設名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(491, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(58, 24)
        Me.Label4.TabIndex = 10182
        Me.Label4.Text = "絞込み"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnF9SISETSU
        '
        Me.btnF9SISETSU.BackColor = System.Drawing.SystemColors.Control
        Me.btnF9SISETSU.Image = CType(resources.GetObject("btnF9SISETSU.Image"), System.Drawing.Image)
        Me.btnF9SISETSU.Location = New System.Drawing.Point(556, 540)
        Me.btnF9SISETSU.Name = "btnF9SISETSU"
        Me.btnF9SISETSU.Size = New System.Drawing.Size(120, 70)
        Me.btnF9SISETSU.TabIndex = 10183
        Me.btnF9SISETSU.UseVisualStyleBackColor = False
        Me.btnF9SISETSU.Visible = False
        '
        'btnF9KOJIN
        '
        Me.btnF9KOJIN.BackColor = System.Drawing.SystemColors.Control
        Me.btnF9KOJIN.Image = CType(resources.GetObject("btnF9KOJIN.Image"), System.Drawing.Image)
        Me.btnF9KOJIN.Location = New System.Drawing.Point(576, 517)
        Me.btnF9KOJIN.Name = "btnF9KOJIN"
        Me.btnF9KOJIN.Size = New System.Drawing.Size(120, 70)
        Me.btnF9KOJIN.TabIndex = 10184
        Me.btnF9KOJIN.UseVisualStyleBackColor = False
        Me.btnF9KOJIN.Visible = False
        '
        'frm11売掛_施設
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(848, 698)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSISETSU)
        Me.Controls.Add(Me.btnF9SISETSU)
        Me.Controls.Add(Me.btnF9KOJIN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnKENSAKU)
        Me.Controls.Add(Me.txtKENSAKU)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.btnNEXT)
        Me.Controls.Add(Me.btnBACK)
        Me.Controls.Add(Me.lblCODE8)
        Me.Controls.Add(Me.lblSISETSU8)
        Me.Controls.Add(Me.btnKANJYA)
        Me.Controls.Add(Me.lblSISETSU7)
        Me.Controls.Add(Me.lblSISETSU6)
        Me.Controls.Add(Me.lblSISETSU5)
        Me.Controls.Add(Me.lblSISETSU4)
        Me.Controls.Add(Me.lblSISETSU3)
        Me.Controls.Add(Me.lblSISETSU2)
        Me.Controls.Add(Me.lblSISETSU1)
        Me.Controls.Add(Me.lblCODE7)
        Me.Controls.Add(Me.lblCODE6)
        Me.Controls.Add(Me.lblCODE5)
        Me.Controls.Add(Me.lblCODE4)
        Me.Controls.Add(Me.lblCODE3)
        Me.Controls.Add(Me.lblCODE2)
        Me.Controls.Add(Me.lblCODE1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCANCEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm11売掛_施設"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents lblSISETSU1 As Label
    Friend WithEvents lblSISETSU2 As Label
    Friend WithEvents lblSISETSU3 As Label
    Friend WithEvents lblSISETSU4 As Label
    Friend WithEvents lblSISETSU5 As Label
    Friend WithEvents lblSISETSU6 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Timer1 As Timer
    Public WithEvents Label1 As Label
    Friend WithEvents lblSISETSU7 As Label
    Friend WithEvents lblCODE7 As Label
    Friend WithEvents lblCODE6 As Label
    Friend WithEvents lblCODE5 As Label
    Friend WithEvents lblCODE4 As Label
    Friend WithEvents lblCODE3 As Label
    Friend WithEvents lblCODE2 As Label
    Friend WithEvents lblCODE1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnKANJYA As Button
    Friend WithEvents btnSISETSU As Button
    Friend WithEvents lblSISETSU8 As Label
    Friend WithEvents lblCODE8 As Label
    Friend WithEvents btnNEXT As Button
    Friend WithEvents btnBACK As Button
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents txtKENSAKU As TextBox
    Friend WithEvents btnKENSAKU As Button
    Public WithEvents Label3 As Label
    Public WithEvents Label4 As Label
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents btnF9SISETSU As Button
    Friend WithEvents btnF9KOJIN As Button
End Class
