<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm39ポイント支払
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm39ポイント支払))
        Me.lblAMOUNT = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblSYOYU = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSIYOU = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblKAIIN = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picSEL0_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL0_OFF = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.picSEL3_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL2_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL1_ON = New System.Windows.Forms.PictureBox()
        Me.picSEL3_OFF = New System.Windows.Forms.PictureBox()
        Me.picSEL2_OFF = New System.Windows.Forms.PictureBox()
        Me.picSEL1_OFF = New System.Windows.Forms.PictureBox()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picSEL0_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL0_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEL1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAMOUNT
        '
        Me.lblAMOUNT.BackColor = System.Drawing.Color.White
        Me.lblAMOUNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAMOUNT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAMOUNT.Font = New System.Drawing.Font("メイリオ", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAMOUNT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAMOUNT.Location = New System.Drawing.Point(228, 170)
        Me.lblAMOUNT.Name = "lblAMOUNT"
        Me.lblAMOUNT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAMOUNT.Size = New System.Drawing.Size(282, 62)
        Me.lblAMOUNT.TabIndex = 4551
        Me.lblAMOUNT.Text = "9,999,999"
        Me.lblAMOUNT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(187, 62)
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
        Me.Label2.Location = New System.Drawing.Point(53, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(459, 62)
        Me.Label2.TabIndex = 4552
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(900, 50)
        Me.Panel3.TabIndex = 4561
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(850, 5)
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
        Me.lblTITLE.Text = "使用ポイントの設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSYOYU
        '
        Me.lblSYOYU.BackColor = System.Drawing.Color.White
        Me.lblSYOYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYOYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSYOYU.Font = New System.Drawing.Font("メイリオ", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYOYU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSYOYU.Location = New System.Drawing.Point(228, 250)
        Me.lblSYOYU.Name = "lblSYOYU"
        Me.lblSYOYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSYOYU.Size = New System.Drawing.Size(282, 62)
        Me.lblSYOYU.TabIndex = 4563
        Me.lblSYOYU.Text = "9,999,999"
        Me.lblSYOYU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(40, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(187, 62)
        Me.Label4.TabIndex = 4562
        Me.Label4.Text = "所有ポイント"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DimGray
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(53, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(459, 62)
        Me.Label5.TabIndex = 4564
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSIYOU
        '
        Me.lblSIYOU.BackColor = System.Drawing.Color.White
        Me.lblSIYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIYOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSIYOU.Font = New System.Drawing.Font("メイリオ", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIYOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSIYOU.Location = New System.Drawing.Point(228, 330)
        Me.lblSIYOU.Name = "lblSIYOU"
        Me.lblSIYOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSIYOU.Size = New System.Drawing.Size(282, 62)
        Me.lblSIYOU.TabIndex = 4566
        Me.lblSIYOU.Text = "9,999,999"
        Me.lblSIYOU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(40, 330)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(187, 62)
        Me.Label7.TabIndex = 4565
        Me.Label7.Text = "使用ポイント"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DimGray
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(53, 332)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(459, 62)
        Me.Label8.TabIndex = 4567
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAIIN
        '
        Me.lblKAIIN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKAIIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAIIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKAIIN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAIIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKAIIN.Location = New System.Drawing.Point(40, 90)
        Me.lblKAIIN.Name = "lblKAIIN"
        Me.lblKAIIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKAIIN.Size = New System.Drawing.Size(470, 62)
        Me.lblKAIIN.TabIndex = 4568
        Me.lblKAIIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.picSEL0_ON)
        Me.Panel2.Controls.Add(Me.picSEL0_OFF)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.picSEL3_ON)
        Me.Panel2.Controls.Add(Me.picSEL2_ON)
        Me.Panel2.Controls.Add(Me.picSEL1_ON)
        Me.Panel2.Controls.Add(Me.picSEL3_OFF)
        Me.Panel2.Controls.Add(Me.picSEL2_OFF)
        Me.Panel2.Controls.Add(Me.picSEL1_OFF)
        Me.Panel2.Location = New System.Drawing.Point(535, 90)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(340, 266)
        Me.Panel2.TabIndex = 10237
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(67, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(202, 28)
        Me.Label15.TabIndex = 10232
        Me.Label15.Text = "ポイントは使用しない"
        '
        'picSEL0_ON
        '
        Me.picSEL0_ON.Image = CType(resources.GetObject("picSEL0_ON.Image"), System.Drawing.Image)
        Me.picSEL0_ON.Location = New System.Drawing.Point(13, 38)
        Me.picSEL0_ON.Name = "picSEL0_ON"
        Me.picSEL0_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL0_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL0_ON.TabIndex = 10231
        Me.picSEL0_ON.TabStop = False
        Me.picSEL0_ON.Visible = False
        Me.picSEL0_ON.WaitOnLoad = True
        '
        'picSEL0_OFF
        '
        Me.picSEL0_OFF.Image = CType(resources.GetObject("picSEL0_OFF.Image"), System.Drawing.Image)
        Me.picSEL0_OFF.Location = New System.Drawing.Point(13, 38)
        Me.picSEL0_OFF.Name = "picSEL0_OFF"
        Me.picSEL0_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL0_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL0_OFF.TabIndex = 10230
        Me.picSEL0_OFF.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(67, 212)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(221, 28)
        Me.Label12.TabIndex = 10229
        Me.Label12.Text = "所有ポイントを全て使う"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(67, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(259, 28)
        Me.Label13.TabIndex = 10226
        Me.Label13.Text = "指定したポイントを使用する"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(67, 104)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(221, 28)
        Me.Label21.TabIndex = 10223
        Me.Label21.Text = "全額をポイントで支払う"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(183, 28)
        Me.Label14.TabIndex = 10220
        Me.Label14.Text = "使用ポイントの選択"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picSEL3_ON
        '
        Me.picSEL3_ON.Image = CType(resources.GetObject("picSEL3_ON.Image"), System.Drawing.Image)
        Me.picSEL3_ON.Location = New System.Drawing.Point(13, 200)
        Me.picSEL3_ON.Name = "picSEL3_ON"
        Me.picSEL3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL3_ON.TabIndex = 10228
        Me.picSEL3_ON.TabStop = False
        Me.picSEL3_ON.Visible = False
        Me.picSEL3_ON.WaitOnLoad = True
        '
        'picSEL2_ON
        '
        Me.picSEL2_ON.Image = CType(resources.GetObject("picSEL2_ON.Image"), System.Drawing.Image)
        Me.picSEL2_ON.Location = New System.Drawing.Point(13, 146)
        Me.picSEL2_ON.Name = "picSEL2_ON"
        Me.picSEL2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL2_ON.TabIndex = 10225
        Me.picSEL2_ON.TabStop = False
        Me.picSEL2_ON.Visible = False
        Me.picSEL2_ON.WaitOnLoad = True
        '
        'picSEL1_ON
        '
        Me.picSEL1_ON.Image = CType(resources.GetObject("picSEL1_ON.Image"), System.Drawing.Image)
        Me.picSEL1_ON.Location = New System.Drawing.Point(13, 92)
        Me.picSEL1_ON.Name = "picSEL1_ON"
        Me.picSEL1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picSEL1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL1_ON.TabIndex = 10222
        Me.picSEL1_ON.TabStop = False
        Me.picSEL1_ON.Visible = False
        Me.picSEL1_ON.WaitOnLoad = True
        '
        'picSEL3_OFF
        '
        Me.picSEL3_OFF.Image = CType(resources.GetObject("picSEL3_OFF.Image"), System.Drawing.Image)
        Me.picSEL3_OFF.Location = New System.Drawing.Point(13, 200)
        Me.picSEL3_OFF.Name = "picSEL3_OFF"
        Me.picSEL3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL3_OFF.TabIndex = 10227
        Me.picSEL3_OFF.TabStop = False
        '
        'picSEL2_OFF
        '
        Me.picSEL2_OFF.Image = CType(resources.GetObject("picSEL2_OFF.Image"), System.Drawing.Image)
        Me.picSEL2_OFF.Location = New System.Drawing.Point(13, 146)
        Me.picSEL2_OFF.Name = "picSEL2_OFF"
        Me.picSEL2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL2_OFF.TabIndex = 10224
        Me.picSEL2_OFF.TabStop = False
        '
        'picSEL1_OFF
        '
        Me.picSEL1_OFF.Image = CType(resources.GetObject("picSEL1_OFF.Image"), System.Drawing.Image)
        Me.picSEL1_OFF.Location = New System.Drawing.Point(13, 92)
        Me.picSEL1_OFF.Name = "picSEL1_OFF"
        Me.picSEL1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picSEL1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSEL1_OFF.TabIndex = 10221
        Me.picSEL1_OFF.TabStop = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(609, 375)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10239
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(749, 375)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10238
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(898, 30)
        Me.StatusStrip1.TabIndex = 10240
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(53, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(459, 62)
        Me.Label3.TabIndex = 10241
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm39ポイント支払
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(898, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblKAIIN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblSIYOU)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblSYOYU)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblAMOUNT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm39ポイント支払"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picSEL0_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL0_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEL1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblAMOUNT As Label
    Public WithEvents Label1 As Label
    Public WithEvents Label2 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Public WithEvents lblSYOYU As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label5 As Label
    Public WithEvents lblSIYOU As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label8 As Label
    Public WithEvents lblKAIIN As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label21 As Label
    Public WithEvents Label14 As Label
    Friend WithEvents picSEL3_ON As PictureBox
    Friend WithEvents picSEL2_ON As PictureBox
    Friend WithEvents picSEL1_ON As PictureBox
    Friend WithEvents picSEL3_OFF As PictureBox
    Friend WithEvents picSEL2_OFF As PictureBox
    Friend WithEvents picSEL1_OFF As PictureBox
    Public WithEvents btnCANCEL As Button
    Public WithEvents btnKAKUTEI As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents Label15 As Label
    Friend WithEvents picSEL0_ON As PictureBox
    Friend WithEvents picSEL0_OFF As PictureBox
    Public WithEvents Label3 As Label
End Class
