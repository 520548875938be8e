<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm04釣銭準備金基準登録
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm04釣銭準備金基準登録))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picHELP = New System.Windows.Forms.PictureBox
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.lblKINTTL = New System.Windows.Forms.Label
        Me.lblMSG = New System.Windows.Forms.Label
        Me.lblKINSYU_9 = New System.Windows.Forms.Label
        Me.lblKINSYU_8 = New System.Windows.Forms.Label
        Me.lblKINSYU_7 = New System.Windows.Forms.Label
        Me.lblKINSYU_6 = New System.Windows.Forms.Label
        Me.lblKINSYU_5 = New System.Windows.Forms.Label
        Me.lblKINSYU_4 = New System.Windows.Forms.Label
        Me.lblKINSYU_3 = New System.Windows.Forms.Label
        Me.lblKINSYU_2 = New System.Windows.Forms.Label
        Me.lblKINSYU_1 = New System.Windows.Forms.Label
        Me.lblKINSYU_0 = New System.Windows.Forms.Label
        Me.lblMAITTL = New System.Windows.Forms.Label
        Me.txtMAISU_6 = New System.Windows.Forms.TextBox
        Me.txtMAISU_7 = New System.Windows.Forms.TextBox
        Me.txtMAISU_8 = New System.Windows.Forms.TextBox
        Me.txtMAISU_9 = New System.Windows.Forms.TextBox
        Me.txtMAISU_5 = New System.Windows.Forms.TextBox
        Me.txtMAISU_4 = New System.Windows.Forms.TextBox
        Me.txtMAISU_3 = New System.Windows.Forms.TextBox
        Me.txtMAISU_2 = New System.Windows.Forms.TextBox
        Me.txtMAISU_1 = New System.Windows.Forms.TextBox
        Me.txtMAISU_0 = New System.Windows.Forms.TextBox
        Me.lblKINGAKU2_9 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_8 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_7 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_6 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_5 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_4 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_3 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_2 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_1 = New System.Windows.Forms.Label
        Me.lblKINGAKU2_0 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblTOTAL2 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.btnCANCEL = New System.Windows.Forms.Button
        Me.btnKAKUTEI = New System.Windows.Forms.Button
        Me.lblKINSYUKEI = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(498, 50)
        Me.Panel1.TabIndex = 4013
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(444, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10219
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(239, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "つり銭 基準枚数登録"
        '
        'lblKINTTL
        '
        Me.lblKINTTL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKINTTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINTTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINTTL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINTTL.ForeColor = System.Drawing.Color.Black
        Me.lblKINTTL.Location = New System.Drawing.Point(28, 109)
        Me.lblKINTTL.Name = "lblKINTTL"
        Me.lblKINTTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINTTL.Size = New System.Drawing.Size(100, 22)
        Me.lblKINTTL.TabIndex = 10248
        Me.lblKINTTL.Text = "金種"
        Me.lblKINTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(28, 75)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG.Size = New System.Drawing.Size(411, 28)
        Me.lblMSG.TabIndex = 10292
        Me.lblMSG.Text = "つり銭準備金の基準枚数を設定してください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKINSYU_9
        '
        Me.lblKINSYU_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_9.Location = New System.Drawing.Point(28, 429)
        Me.lblKINSYU_9.Name = "lblKINSYU_9"
        Me.lblKINSYU_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_9.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_9.TabIndex = 10280
        Me.lblKINSYU_9.Text = "1"
        Me.lblKINSYU_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_8
        '
        Me.lblKINSYU_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_8.Location = New System.Drawing.Point(28, 396)
        Me.lblKINSYU_8.Name = "lblKINSYU_8"
        Me.lblKINSYU_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_8.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_8.TabIndex = 10279
        Me.lblKINSYU_8.Text = "5"
        Me.lblKINSYU_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_7
        '
        Me.lblKINSYU_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_7.Location = New System.Drawing.Point(28, 363)
        Me.lblKINSYU_7.Name = "lblKINSYU_7"
        Me.lblKINSYU_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_7.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_7.TabIndex = 10278
        Me.lblKINSYU_7.Text = "10"
        Me.lblKINSYU_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_6
        '
        Me.lblKINSYU_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_6.Location = New System.Drawing.Point(28, 330)
        Me.lblKINSYU_6.Name = "lblKINSYU_6"
        Me.lblKINSYU_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_6.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_6.TabIndex = 10277
        Me.lblKINSYU_6.Text = "50"
        Me.lblKINSYU_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_5
        '
        Me.lblKINSYU_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_5.Location = New System.Drawing.Point(28, 297)
        Me.lblKINSYU_5.Name = "lblKINSYU_5"
        Me.lblKINSYU_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_5.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_5.TabIndex = 10276
        Me.lblKINSYU_5.Text = "100"
        Me.lblKINSYU_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_4
        '
        Me.lblKINSYU_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_4.Location = New System.Drawing.Point(28, 264)
        Me.lblKINSYU_4.Name = "lblKINSYU_4"
        Me.lblKINSYU_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_4.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_4.TabIndex = 10275
        Me.lblKINSYU_4.Text = "500"
        Me.lblKINSYU_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_3
        '
        Me.lblKINSYU_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_3.Location = New System.Drawing.Point(28, 231)
        Me.lblKINSYU_3.Name = "lblKINSYU_3"
        Me.lblKINSYU_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_3.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_3.TabIndex = 10274
        Me.lblKINSYU_3.Text = "1,000"
        Me.lblKINSYU_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_2
        '
        Me.lblKINSYU_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_2.Location = New System.Drawing.Point(28, 198)
        Me.lblKINSYU_2.Name = "lblKINSYU_2"
        Me.lblKINSYU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_2.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_2.TabIndex = 10273
        Me.lblKINSYU_2.Text = "2,000"
        Me.lblKINSYU_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_1
        '
        Me.lblKINSYU_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_1.Location = New System.Drawing.Point(28, 165)
        Me.lblKINSYU_1.Name = "lblKINSYU_1"
        Me.lblKINSYU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_1.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_1.TabIndex = 10272
        Me.lblKINSYU_1.Text = "5,000"
        Me.lblKINSYU_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_0
        '
        Me.lblKINSYU_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYU_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_0.Location = New System.Drawing.Point(28, 132)
        Me.lblKINSYU_0.Name = "lblKINSYU_0"
        Me.lblKINSYU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_0.Size = New System.Drawing.Size(100, 34)
        Me.lblKINSYU_0.TabIndex = 10271
        Me.lblKINSYU_0.Text = "10,000"
        Me.lblKINSYU_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAITTL
        '
        Me.lblMAITTL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL.Location = New System.Drawing.Point(127, 109)
        Me.lblMAITTL.Name = "lblMAITTL"
        Me.lblMAITTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL.Size = New System.Drawing.Size(64, 22)
        Me.lblMAITTL.TabIndex = 10281
        Me.lblMAITTL.Text = "枚数"
        Me.lblMAITTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMAISU_6
        '
        Me.txtMAISU_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_6.Location = New System.Drawing.Point(130, 331)
        Me.txtMAISU_6.MaxLength = 3
        Me.txtMAISU_6.Name = "txtMAISU_6"
        Me.txtMAISU_6.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_6.TabIndex = 10242
        Me.txtMAISU_6.Text = "50"
        Me.txtMAISU_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_7
        '
        Me.txtMAISU_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_7.Location = New System.Drawing.Point(130, 368)
        Me.txtMAISU_7.MaxLength = 3
        Me.txtMAISU_7.Name = "txtMAISU_7"
        Me.txtMAISU_7.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_7.TabIndex = 10243
        Me.txtMAISU_7.Text = "100"
        Me.txtMAISU_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_8
        '
        Me.txtMAISU_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_8.Location = New System.Drawing.Point(130, 401)
        Me.txtMAISU_8.MaxLength = 3
        Me.txtMAISU_8.Name = "txtMAISU_8"
        Me.txtMAISU_8.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_8.TabIndex = 10244
        Me.txtMAISU_8.Text = "50"
        Me.txtMAISU_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_9
        '
        Me.txtMAISU_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_9.Location = New System.Drawing.Point(130, 434)
        Me.txtMAISU_9.MaxLength = 3
        Me.txtMAISU_9.Name = "txtMAISU_9"
        Me.txtMAISU_9.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_9.TabIndex = 10245
        Me.txtMAISU_9.Text = "50"
        Me.txtMAISU_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_5
        '
        Me.txtMAISU_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_5.Location = New System.Drawing.Point(130, 302)
        Me.txtMAISU_5.MaxLength = 3
        Me.txtMAISU_5.Name = "txtMAISU_5"
        Me.txtMAISU_5.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_5.TabIndex = 10241
        Me.txtMAISU_5.Text = "100"
        Me.txtMAISU_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_4
        '
        Me.txtMAISU_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_4.Location = New System.Drawing.Point(130, 269)
        Me.txtMAISU_4.MaxLength = 3
        Me.txtMAISU_4.Name = "txtMAISU_4"
        Me.txtMAISU_4.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_4.TabIndex = 10240
        Me.txtMAISU_4.Text = "20"
        Me.txtMAISU_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_3
        '
        Me.txtMAISU_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_3.Location = New System.Drawing.Point(130, 236)
        Me.txtMAISU_3.MaxLength = 3
        Me.txtMAISU_3.Name = "txtMAISU_3"
        Me.txtMAISU_3.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_3.TabIndex = 10239
        Me.txtMAISU_3.Text = "50"
        Me.txtMAISU_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_2
        '
        Me.txtMAISU_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_2.Location = New System.Drawing.Point(130, 203)
        Me.txtMAISU_2.MaxLength = 3
        Me.txtMAISU_2.Name = "txtMAISU_2"
        Me.txtMAISU_2.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_2.TabIndex = 10238
        Me.txtMAISU_2.Text = "0"
        Me.txtMAISU_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_1
        '
        Me.txtMAISU_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_1.Location = New System.Drawing.Point(130, 170)
        Me.txtMAISU_1.MaxLength = 3
        Me.txtMAISU_1.Name = "txtMAISU_1"
        Me.txtMAISU_1.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_1.TabIndex = 10237
        Me.txtMAISU_1.Text = "3"
        Me.txtMAISU_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAISU_0
        '
        Me.txtMAISU_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMAISU_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAISU_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAISU_0.Location = New System.Drawing.Point(130, 137)
        Me.txtMAISU_0.MaxLength = 3
        Me.txtMAISU_0.Name = "txtMAISU_0"
        Me.txtMAISU_0.Size = New System.Drawing.Size(55, 24)
        Me.txtMAISU_0.TabIndex = 10236
        Me.txtMAISU_0.Text = "0"
        Me.txtMAISU_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKINGAKU2_9
        '
        Me.lblKINGAKU2_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_9.Location = New System.Drawing.Point(190, 429)
        Me.lblKINGAKU2_9.Name = "lblKINGAKU2_9"
        Me.lblKINGAKU2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_9.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_9.TabIndex = 10259
        Me.lblKINGAKU2_9.Text = "50"
        Me.lblKINGAKU2_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_8
        '
        Me.lblKINGAKU2_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_8.Location = New System.Drawing.Point(190, 396)
        Me.lblKINGAKU2_8.Name = "lblKINGAKU2_8"
        Me.lblKINGAKU2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_8.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_8.TabIndex = 10258
        Me.lblKINGAKU2_8.Text = "250"
        Me.lblKINGAKU2_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_7
        '
        Me.lblKINGAKU2_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_7.Location = New System.Drawing.Point(190, 363)
        Me.lblKINGAKU2_7.Name = "lblKINGAKU2_7"
        Me.lblKINGAKU2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_7.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_7.TabIndex = 10257
        Me.lblKINGAKU2_7.Text = "1,000"
        Me.lblKINGAKU2_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_6
        '
        Me.lblKINGAKU2_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_6.Location = New System.Drawing.Point(190, 330)
        Me.lblKINGAKU2_6.Name = "lblKINGAKU2_6"
        Me.lblKINGAKU2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_6.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_6.TabIndex = 10256
        Me.lblKINGAKU2_6.Text = "2,500"
        Me.lblKINGAKU2_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_5
        '
        Me.lblKINGAKU2_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_5.Location = New System.Drawing.Point(190, 297)
        Me.lblKINGAKU2_5.Name = "lblKINGAKU2_5"
        Me.lblKINGAKU2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_5.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_5.TabIndex = 10255
        Me.lblKINGAKU2_5.Text = "10,000"
        Me.lblKINGAKU2_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_4
        '
        Me.lblKINGAKU2_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_4.Location = New System.Drawing.Point(190, 264)
        Me.lblKINGAKU2_4.Name = "lblKINGAKU2_4"
        Me.lblKINGAKU2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_4.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_4.TabIndex = 10254
        Me.lblKINGAKU2_4.Text = "10,000"
        Me.lblKINGAKU2_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_3
        '
        Me.lblKINGAKU2_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_3.Location = New System.Drawing.Point(190, 231)
        Me.lblKINGAKU2_3.Name = "lblKINGAKU2_3"
        Me.lblKINGAKU2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_3.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_3.TabIndex = 10253
        Me.lblKINGAKU2_3.Text = "50,000"
        Me.lblKINGAKU2_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_2
        '
        Me.lblKINGAKU2_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_2.Location = New System.Drawing.Point(190, 198)
        Me.lblKINGAKU2_2.Name = "lblKINGAKU2_2"
        Me.lblKINGAKU2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_2.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_2.TabIndex = 10252
        Me.lblKINGAKU2_2.Text = "0"
        Me.lblKINGAKU2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_1
        '
        Me.lblKINGAKU2_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_1.Location = New System.Drawing.Point(190, 165)
        Me.lblKINGAKU2_1.Name = "lblKINGAKU2_1"
        Me.lblKINGAKU2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_1.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_1.TabIndex = 10251
        Me.lblKINGAKU2_1.Text = "10,000"
        Me.lblKINGAKU2_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_0
        '
        Me.lblKINGAKU2_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINGAKU2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_0.Location = New System.Drawing.Point(190, 132)
        Me.lblKINGAKU2_0.Name = "lblKINGAKU2_0"
        Me.lblKINGAKU2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_0.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_0.TabIndex = 10249
        Me.lblKINGAKU2_0.Text = "0"
        Me.lblKINGAKU2_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(190, 109)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(125, 22)
        Me.Label46.TabIndex = 10250
        Me.Label46.Text = "金額"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTOTAL2
        '
        Me.lblTOTAL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTOTAL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTOTAL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTOTAL2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTOTAL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTOTAL2.Location = New System.Drawing.Point(28, 464)
        Me.lblTOTAL2.Name = "lblTOTAL2"
        Me.lblTOTAL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTOTAL2.Size = New System.Drawing.Size(163, 34)
        Me.lblTOTAL2.TabIndex = 10247
        Me.lblTOTAL2.Text = "合計"
        Me.lblTOTAL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.White
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(127, 429)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(64, 34)
        Me.Label51.TabIndex = 10270
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.White
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(127, 396)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(64, 34)
        Me.Label52.TabIndex = 10269
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.White
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(127, 363)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(64, 34)
        Me.Label53.TabIndex = 10268
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(127, 330)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(64, 34)
        Me.Label54.TabIndex = 10267
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.White
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(127, 297)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(64, 34)
        Me.Label55.TabIndex = 10266
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.White
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(127, 264)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(64, 34)
        Me.Label56.TabIndex = 10265
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(127, 231)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(64, 34)
        Me.Label57.TabIndex = 10264
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.White
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(127, 198)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(64, 34)
        Me.Label58.TabIndex = 10263
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.White
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(127, 165)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(64, 34)
        Me.Label70.TabIndex = 10262
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.White
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(127, 132)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(64, 34)
        Me.Label71.TabIndex = 10261
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(348, 428)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10295
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(348, 347)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10294
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'lblKINSYUKEI
        '
        Me.lblKINSYUKEI.BackColor = System.Drawing.SystemColors.Control
        Me.lblKINSYUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYUKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYUKEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYUKEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYUKEI.Location = New System.Drawing.Point(190, 464)
        Me.lblKINSYUKEI.Name = "lblKINSYUKEI"
        Me.lblKINSYUKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYUKEI.Size = New System.Drawing.Size(125, 34)
        Me.lblKINSYUKEI.TabIndex = 10296
        Me.lblKINSYUKEI.Text = "50"
        Me.lblKINSYUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 531)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(495, 30)
        Me.StatusStrip1.TabIndex = 10297
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(350, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm04釣銭準備金基準額
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(495, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblKINSYUKEI)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.lblKINTTL)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.lblKINSYU_9)
        Me.Controls.Add(Me.lblKINSYU_8)
        Me.Controls.Add(Me.lblKINSYU_7)
        Me.Controls.Add(Me.lblKINSYU_6)
        Me.Controls.Add(Me.lblKINSYU_5)
        Me.Controls.Add(Me.lblKINSYU_4)
        Me.Controls.Add(Me.lblKINSYU_3)
        Me.Controls.Add(Me.lblKINSYU_2)
        Me.Controls.Add(Me.lblKINSYU_1)
        Me.Controls.Add(Me.lblKINSYU_0)
        Me.Controls.Add(Me.lblMAITTL)
        Me.Controls.Add(Me.txtMAISU_6)
        Me.Controls.Add(Me.txtMAISU_7)
        Me.Controls.Add(Me.txtMAISU_8)
        Me.Controls.Add(Me.txtMAISU_9)
        Me.Controls.Add(Me.txtMAISU_5)
        Me.Controls.Add(Me.txtMAISU_4)
        Me.Controls.Add(Me.txtMAISU_3)
        Me.Controls.Add(Me.txtMAISU_2)
        Me.Controls.Add(Me.txtMAISU_1)
        Me.Controls.Add(Me.txtMAISU_0)
        Me.Controls.Add(Me.lblKINGAKU2_9)
        Me.Controls.Add(Me.lblKINGAKU2_8)
        Me.Controls.Add(Me.lblKINGAKU2_7)
        Me.Controls.Add(Me.lblKINGAKU2_6)
        Me.Controls.Add(Me.lblKINGAKU2_5)
        Me.Controls.Add(Me.lblKINGAKU2_4)
        Me.Controls.Add(Me.lblKINGAKU2_3)
        Me.Controls.Add(Me.lblKINGAKU2_2)
        Me.Controls.Add(Me.lblKINGAKU2_1)
        Me.Controls.Add(Me.lblKINGAKU2_0)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.lblTOTAL2)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm04釣銭準備金基準額"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Public WithEvents lblKINTTL As System.Windows.Forms.Label
    Public WithEvents lblMSG As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_9 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_8 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_7 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_6 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_5 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_4 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_3 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_2 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_1 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_0 As System.Windows.Forms.Label
    Public WithEvents lblMAITTL As System.Windows.Forms.Label
    Friend WithEvents txtMAISU_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAISU_0 As System.Windows.Forms.TextBox
    Public WithEvents lblKINGAKU2_9 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_8 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_7 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_6 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_5 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_4 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_3 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_2 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_1 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_0 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents lblTOTAL2 As System.Windows.Forms.Label
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents Label55 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents Label70 As System.Windows.Forms.Label
    Public WithEvents Label71 As System.Windows.Forms.Label
    Public WithEvents btnCANCEL As System.Windows.Forms.Button
    Public WithEvents btnKAKUTEI As System.Windows.Forms.Button
    Public WithEvents lblKINSYUKEI As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
