Partial Class frm48日報_カレンダ
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm48日報_カレンダ))
        Me.lblDATE00 = New System.Windows.Forms.Label()
        Me.pnlDATE00 = New System.Windows.Forms.Panel()
        Me.picKAKU00 = New System.Windows.Forms.PictureBox()
        Me.pnlDATE01 = New System.Windows.Forms.Panel()
        Me.picKAKU01 = New System.Windows.Forms.PictureBox()
        Me.lblDATE01 = New System.Windows.Forms.Label()
        Me.pnlDATE02 = New System.Windows.Forms.Panel()
        Me.picKAKU02 = New System.Windows.Forms.PictureBox()
        Me.lblDATE02 = New System.Windows.Forms.Label()
        Me.pnlDATE03 = New System.Windows.Forms.Panel()
        Me.picKAKU03 = New System.Windows.Forms.PictureBox()
        Me.lblDATE03 = New System.Windows.Forms.Label()
        Me.pnlDATE04 = New System.Windows.Forms.Panel()
        Me.picKAKU04 = New System.Windows.Forms.PictureBox()
        Me.lblDATE04 = New System.Windows.Forms.Label()
        Me.pnlDATE05 = New System.Windows.Forms.Panel()
        Me.picKAKU05 = New System.Windows.Forms.PictureBox()
        Me.lblDATE05 = New System.Windows.Forms.Label()
        Me.pnlDATE06 = New System.Windows.Forms.Panel()
        Me.picKAKU06 = New System.Windows.Forms.PictureBox()
        Me.lblDATE06 = New System.Windows.Forms.Label()
        Me.pnlDATE13 = New System.Windows.Forms.Panel()
        Me.picKAKU13 = New System.Windows.Forms.PictureBox()
        Me.lblDATE13 = New System.Windows.Forms.Label()
        Me.pnlDATE12 = New System.Windows.Forms.Panel()
        Me.picKAKU12 = New System.Windows.Forms.PictureBox()
        Me.lblDATE12 = New System.Windows.Forms.Label()
        Me.pnlDATE11 = New System.Windows.Forms.Panel()
        Me.picKAKU11 = New System.Windows.Forms.PictureBox()
        Me.lblDATE11 = New System.Windows.Forms.Label()
        Me.pnlDATE10 = New System.Windows.Forms.Panel()
        Me.picKAKU10 = New System.Windows.Forms.PictureBox()
        Me.lblDATE10 = New System.Windows.Forms.Label()
        Me.pnlDATE09 = New System.Windows.Forms.Panel()
        Me.picKAKU09 = New System.Windows.Forms.PictureBox()
        Me.lblDATE09 = New System.Windows.Forms.Label()
        Me.pnlDATE08 = New System.Windows.Forms.Panel()
        Me.picKAKU08 = New System.Windows.Forms.PictureBox()
        Me.lblDATE08 = New System.Windows.Forms.Label()
        Me.pnlDATE07 = New System.Windows.Forms.Panel()
        Me.picKAKU07 = New System.Windows.Forms.PictureBox()
        Me.lblDATE07 = New System.Windows.Forms.Label()
        Me.pnlDATE20 = New System.Windows.Forms.Panel()
        Me.picKAKU20 = New System.Windows.Forms.PictureBox()
        Me.lblDATE20 = New System.Windows.Forms.Label()
        Me.pnlDATE19 = New System.Windows.Forms.Panel()
        Me.picKAKU19 = New System.Windows.Forms.PictureBox()
        Me.lblDATE19 = New System.Windows.Forms.Label()
        Me.pnlDATE18 = New System.Windows.Forms.Panel()
        Me.picKAKU18 = New System.Windows.Forms.PictureBox()
        Me.lblDATE18 = New System.Windows.Forms.Label()
        Me.pnlDATE17 = New System.Windows.Forms.Panel()
        Me.picKAKU17 = New System.Windows.Forms.PictureBox()
        Me.lblDATE17 = New System.Windows.Forms.Label()
        Me.pnlDATE16 = New System.Windows.Forms.Panel()
        Me.picKAKU16 = New System.Windows.Forms.PictureBox()
        Me.lblDATE16 = New System.Windows.Forms.Label()
        Me.pnlDATE15 = New System.Windows.Forms.Panel()
        Me.picKAKU15 = New System.Windows.Forms.PictureBox()
        Me.lblDATE15 = New System.Windows.Forms.Label()
        Me.pnlDATE14 = New System.Windows.Forms.Panel()
        Me.picKAKU14 = New System.Windows.Forms.PictureBox()
        Me.lblDATE14 = New System.Windows.Forms.Label()
        Me.pnlDATE27 = New System.Windows.Forms.Panel()
        Me.picKAKU27 = New System.Windows.Forms.PictureBox()
        Me.lblDATE27 = New System.Windows.Forms.Label()
        Me.pnlDATE26 = New System.Windows.Forms.Panel()
        Me.picKAKU26 = New System.Windows.Forms.PictureBox()
        Me.lblDATE26 = New System.Windows.Forms.Label()
        Me.pnlDATE25 = New System.Windows.Forms.Panel()
        Me.picKAKU25 = New System.Windows.Forms.PictureBox()
        Me.lblDATE25 = New System.Windows.Forms.Label()
        Me.pnlDATE24 = New System.Windows.Forms.Panel()
        Me.picKAKU24 = New System.Windows.Forms.PictureBox()
        Me.lblDATE24 = New System.Windows.Forms.Label()
        Me.pnlDATE23 = New System.Windows.Forms.Panel()
        Me.picKAKU23 = New System.Windows.Forms.PictureBox()
        Me.lblDATE23 = New System.Windows.Forms.Label()
        Me.pnlDATE22 = New System.Windows.Forms.Panel()
        Me.picKAKU22 = New System.Windows.Forms.PictureBox()
        Me.lblDATE22 = New System.Windows.Forms.Label()
        Me.pnlDATE21 = New System.Windows.Forms.Panel()
        Me.picKAKU21 = New System.Windows.Forms.PictureBox()
        Me.lblDATE21 = New System.Windows.Forms.Label()
        Me.pnlDATE41 = New System.Windows.Forms.Panel()
        Me.picKAKU41 = New System.Windows.Forms.PictureBox()
        Me.lblDATE41 = New System.Windows.Forms.Label()
        Me.pnlDATE40 = New System.Windows.Forms.Panel()
        Me.picKAKU40 = New System.Windows.Forms.PictureBox()
        Me.lblDATE40 = New System.Windows.Forms.Label()
        Me.pnlDATE39 = New System.Windows.Forms.Panel()
        Me.picKAKU39 = New System.Windows.Forms.PictureBox()
        Me.lblDATE39 = New System.Windows.Forms.Label()
        Me.pnlDATE38 = New System.Windows.Forms.Panel()
        Me.picKAKU38 = New System.Windows.Forms.PictureBox()
        Me.lblDATE38 = New System.Windows.Forms.Label()
        Me.pnlDATE37 = New System.Windows.Forms.Panel()
        Me.picKAKU37 = New System.Windows.Forms.PictureBox()
        Me.lblDATE37 = New System.Windows.Forms.Label()
        Me.pnlDATE36 = New System.Windows.Forms.Panel()
        Me.picKAKU36 = New System.Windows.Forms.PictureBox()
        Me.lblDATE36 = New System.Windows.Forms.Label()
        Me.pnlDATE35 = New System.Windows.Forms.Panel()
        Me.picKAKU35 = New System.Windows.Forms.PictureBox()
        Me.lblDATE35 = New System.Windows.Forms.Label()
        Me.pnlDATE34 = New System.Windows.Forms.Panel()
        Me.picKAKU34 = New System.Windows.Forms.PictureBox()
        Me.lblDATE34 = New System.Windows.Forms.Label()
        Me.pnlDATE33 = New System.Windows.Forms.Panel()
        Me.picKAKU33 = New System.Windows.Forms.PictureBox()
        Me.lblDATE33 = New System.Windows.Forms.Label()
        Me.pnlDATE32 = New System.Windows.Forms.Panel()
        Me.picKAKU32 = New System.Windows.Forms.PictureBox()
        Me.lblDATE32 = New System.Windows.Forms.Label()
        Me.pnlDATE31 = New System.Windows.Forms.Panel()
        Me.picKAKU31 = New System.Windows.Forms.PictureBox()
        Me.lblDATE31 = New System.Windows.Forms.Label()
        Me.pnlDATE30 = New System.Windows.Forms.Panel()
        Me.picKAKU30 = New System.Windows.Forms.PictureBox()
        Me.lblDATE30 = New System.Windows.Forms.Label()
        Me.pnlDATE29 = New System.Windows.Forms.Panel()
        Me.picKAKU29 = New System.Windows.Forms.PictureBox()
        Me.lblDATE29 = New System.Windows.Forms.Label()
        Me.pnlDATE28 = New System.Windows.Forms.Panel()
        Me.picKAKU28 = New System.Windows.Forms.PictureBox()
        Me.lblDATE28 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblNENGETSU = New System.Windows.Forms.Label()
        Me.btnBACK = New System.Windows.Forms.Button()
        Me.btnNEXT = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.pnlDATE00.SuspendLayout()
        CType(Me.picKAKU00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE01.SuspendLayout()
        CType(Me.picKAKU01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE02.SuspendLayout()
        CType(Me.picKAKU02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE03.SuspendLayout()
        CType(Me.picKAKU03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE04.SuspendLayout()
        CType(Me.picKAKU04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE05.SuspendLayout()
        CType(Me.picKAKU05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE06.SuspendLayout()
        CType(Me.picKAKU06, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE13.SuspendLayout()
        CType(Me.picKAKU13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE12.SuspendLayout()
        CType(Me.picKAKU12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE11.SuspendLayout()
        CType(Me.picKAKU11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE10.SuspendLayout()
        CType(Me.picKAKU10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE09.SuspendLayout()
        CType(Me.picKAKU09, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE08.SuspendLayout()
        CType(Me.picKAKU08, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE07.SuspendLayout()
        CType(Me.picKAKU07, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE20.SuspendLayout()
        CType(Me.picKAKU20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE19.SuspendLayout()
        CType(Me.picKAKU19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE18.SuspendLayout()
        CType(Me.picKAKU18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE17.SuspendLayout()
        CType(Me.picKAKU17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE16.SuspendLayout()
        CType(Me.picKAKU16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE15.SuspendLayout()
        CType(Me.picKAKU15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE14.SuspendLayout()
        CType(Me.picKAKU14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE27.SuspendLayout()
        CType(Me.picKAKU27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE26.SuspendLayout()
        CType(Me.picKAKU26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE25.SuspendLayout()
        CType(Me.picKAKU25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE24.SuspendLayout()
        CType(Me.picKAKU24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE23.SuspendLayout()
        CType(Me.picKAKU23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE22.SuspendLayout()
        CType(Me.picKAKU22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE21.SuspendLayout()
        CType(Me.picKAKU21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE41.SuspendLayout()
        CType(Me.picKAKU41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE40.SuspendLayout()
        CType(Me.picKAKU40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE39.SuspendLayout()
        CType(Me.picKAKU39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE38.SuspendLayout()
        CType(Me.picKAKU38, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE37.SuspendLayout()
        CType(Me.picKAKU37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE36.SuspendLayout()
        CType(Me.picKAKU36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE35.SuspendLayout()
        CType(Me.picKAKU35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE34.SuspendLayout()
        CType(Me.picKAKU34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE33.SuspendLayout()
        CType(Me.picKAKU33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE32.SuspendLayout()
        CType(Me.picKAKU32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE31.SuspendLayout()
        CType(Me.picKAKU31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE30.SuspendLayout()
        CType(Me.picKAKU30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE29.SuspendLayout()
        CType(Me.picKAKU29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE28.SuspendLayout()
        CType(Me.picKAKU28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel43.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDATE00
        '
        Me.lblDATE00.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE00.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE00.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE00.ForeColor = System.Drawing.Color.Red
        Me.lblDATE00.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE00.Name = "lblDATE00"
        Me.lblDATE00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE00.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE00.TabIndex = 3985
        Me.lblDATE00.Text = "31"
        '
        'pnlDATE00
        '
        Me.pnlDATE00.BackColor = System.Drawing.Color.White
        Me.pnlDATE00.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE00.Controls.Add(Me.picKAKU00)
        Me.pnlDATE00.Controls.Add(Me.lblDATE00)
        Me.pnlDATE00.Location = New System.Drawing.Point(12, 158)
        Me.pnlDATE00.Name = "pnlDATE00"
        Me.pnlDATE00.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE00.TabIndex = 3994
        '
        'picKAKU00
        '
        Me.picKAKU00.Image = CType(resources.GetObject("picKAKU00.Image"), System.Drawing.Image)
        Me.picKAKU00.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU00.Name = "picKAKU00"
        Me.picKAKU00.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU00.TabIndex = 10086
        Me.picKAKU00.TabStop = False
        Me.picKAKU00.Visible = False
        '
        'pnlDATE01
        '
        Me.pnlDATE01.BackColor = System.Drawing.Color.White
        Me.pnlDATE01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE01.Controls.Add(Me.picKAKU01)
        Me.pnlDATE01.Controls.Add(Me.lblDATE01)
        Me.pnlDATE01.Location = New System.Drawing.Point(94, 158)
        Me.pnlDATE01.Name = "pnlDATE01"
        Me.pnlDATE01.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE01.TabIndex = 3995
        '
        'picKAKU01
        '
        Me.picKAKU01.Image = CType(resources.GetObject("picKAKU01.Image"), System.Drawing.Image)
        Me.picKAKU01.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU01.Name = "picKAKU01"
        Me.picKAKU01.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU01.TabIndex = 10087
        Me.picKAKU01.TabStop = False
        Me.picKAKU01.Visible = False
        Me.picKAKU01.WaitOnLoad = True
        '
        'lblDATE01
        '
        Me.lblDATE01.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE01.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE01.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE01.Name = "lblDATE01"
        Me.lblDATE01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE01.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE01.TabIndex = 3985
        Me.lblDATE01.Text = "31"
        '
        'pnlDATE02
        '
        Me.pnlDATE02.BackColor = System.Drawing.Color.White
        Me.pnlDATE02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE02.Controls.Add(Me.picKAKU02)
        Me.pnlDATE02.Controls.Add(Me.lblDATE02)
        Me.pnlDATE02.Location = New System.Drawing.Point(176, 158)
        Me.pnlDATE02.Name = "pnlDATE02"
        Me.pnlDATE02.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE02.TabIndex = 3996
        '
        'picKAKU02
        '
        Me.picKAKU02.Image = CType(resources.GetObject("picKAKU02.Image"), System.Drawing.Image)
        Me.picKAKU02.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU02.Name = "picKAKU02"
        Me.picKAKU02.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU02.TabIndex = 10088
        Me.picKAKU02.TabStop = False
        Me.picKAKU02.Visible = False
        '
        'lblDATE02
        '
        Me.lblDATE02.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE02.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE02.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE02.Name = "lblDATE02"
        Me.lblDATE02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE02.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE02.TabIndex = 3985
        Me.lblDATE02.Text = "31"
        '
        'pnlDATE03
        '
        Me.pnlDATE03.BackColor = System.Drawing.Color.White
        Me.pnlDATE03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE03.Controls.Add(Me.picKAKU03)
        Me.pnlDATE03.Controls.Add(Me.lblDATE03)
        Me.pnlDATE03.Location = New System.Drawing.Point(258, 158)
        Me.pnlDATE03.Name = "pnlDATE03"
        Me.pnlDATE03.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE03.TabIndex = 3997
        '
        'picKAKU03
        '
        Me.picKAKU03.Image = CType(resources.GetObject("picKAKU03.Image"), System.Drawing.Image)
        Me.picKAKU03.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU03.Name = "picKAKU03"
        Me.picKAKU03.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU03.TabIndex = 10089
        Me.picKAKU03.TabStop = False
        Me.picKAKU03.Visible = False
        '
        'lblDATE03
        '
        Me.lblDATE03.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE03.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE03.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE03.Name = "lblDATE03"
        Me.lblDATE03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE03.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE03.TabIndex = 3985
        Me.lblDATE03.Text = "31"
        '
        'pnlDATE04
        '
        Me.pnlDATE04.BackColor = System.Drawing.Color.White
        Me.pnlDATE04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE04.Controls.Add(Me.picKAKU04)
        Me.pnlDATE04.Controls.Add(Me.lblDATE04)
        Me.pnlDATE04.Location = New System.Drawing.Point(340, 158)
        Me.pnlDATE04.Name = "pnlDATE04"
        Me.pnlDATE04.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE04.TabIndex = 3998
        '
        'picKAKU04
        '
        Me.picKAKU04.Image = CType(resources.GetObject("picKAKU04.Image"), System.Drawing.Image)
        Me.picKAKU04.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU04.Name = "picKAKU04"
        Me.picKAKU04.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU04.TabIndex = 10090
        Me.picKAKU04.TabStop = False
        Me.picKAKU04.Visible = False
        '
        'lblDATE04
        '
        Me.lblDATE04.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE04.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE04.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE04.Name = "lblDATE04"
        Me.lblDATE04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE04.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE04.TabIndex = 3985
        Me.lblDATE04.Text = "31"
        '
        'pnlDATE05
        '
        Me.pnlDATE05.BackColor = System.Drawing.Color.White
        Me.pnlDATE05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE05.Controls.Add(Me.picKAKU05)
        Me.pnlDATE05.Controls.Add(Me.lblDATE05)
        Me.pnlDATE05.Location = New System.Drawing.Point(422, 158)
        Me.pnlDATE05.Name = "pnlDATE05"
        Me.pnlDATE05.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE05.TabIndex = 3999
        '
        'picKAKU05
        '
        Me.picKAKU05.Image = CType(resources.GetObject("picKAKU05.Image"), System.Drawing.Image)
        Me.picKAKU05.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU05.Name = "picKAKU05"
        Me.picKAKU05.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU05.TabIndex = 10091
        Me.picKAKU05.TabStop = False
        Me.picKAKU05.Visible = False
        '
        'lblDATE05
        '
        Me.lblDATE05.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE05.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE05.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE05.Name = "lblDATE05"
        Me.lblDATE05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE05.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE05.TabIndex = 3985
        Me.lblDATE05.Text = "31"
        '
        'pnlDATE06
        '
        Me.pnlDATE06.BackColor = System.Drawing.Color.White
        Me.pnlDATE06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE06.Controls.Add(Me.picKAKU06)
        Me.pnlDATE06.Controls.Add(Me.lblDATE06)
        Me.pnlDATE06.Location = New System.Drawing.Point(504, 158)
        Me.pnlDATE06.Name = "pnlDATE06"
        Me.pnlDATE06.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE06.TabIndex = 4000
        '
        'picKAKU06
        '
        Me.picKAKU06.Image = CType(resources.GetObject("picKAKU06.Image"), System.Drawing.Image)
        Me.picKAKU06.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU06.Name = "picKAKU06"
        Me.picKAKU06.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU06.TabIndex = 10092
        Me.picKAKU06.TabStop = False
        Me.picKAKU06.Visible = False
        '
        'lblDATE06
        '
        Me.lblDATE06.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE06.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE06.ForeColor = System.Drawing.Color.Black
        Me.lblDATE06.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE06.Name = "lblDATE06"
        Me.lblDATE06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE06.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE06.TabIndex = 3985
        Me.lblDATE06.Text = "31"
        '
        'pnlDATE13
        '
        Me.pnlDATE13.BackColor = System.Drawing.Color.White
        Me.pnlDATE13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE13.Controls.Add(Me.picKAKU13)
        Me.pnlDATE13.Controls.Add(Me.lblDATE13)
        Me.pnlDATE13.Location = New System.Drawing.Point(504, 210)
        Me.pnlDATE13.Name = "pnlDATE13"
        Me.pnlDATE13.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE13.TabIndex = 4007
        '
        'picKAKU13
        '
        Me.picKAKU13.Image = CType(resources.GetObject("picKAKU13.Image"), System.Drawing.Image)
        Me.picKAKU13.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU13.Name = "picKAKU13"
        Me.picKAKU13.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU13.TabIndex = 10141
        Me.picKAKU13.TabStop = False
        Me.picKAKU13.Visible = False
        '
        'lblDATE13
        '
        Me.lblDATE13.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE13.ForeColor = System.Drawing.Color.Black
        Me.lblDATE13.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE13.Name = "lblDATE13"
        Me.lblDATE13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE13.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE13.TabIndex = 3985
        Me.lblDATE13.Text = "31"
        '
        'pnlDATE12
        '
        Me.pnlDATE12.BackColor = System.Drawing.Color.White
        Me.pnlDATE12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE12.Controls.Add(Me.picKAKU12)
        Me.pnlDATE12.Controls.Add(Me.lblDATE12)
        Me.pnlDATE12.Location = New System.Drawing.Point(422, 210)
        Me.pnlDATE12.Name = "pnlDATE12"
        Me.pnlDATE12.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE12.TabIndex = 4006
        '
        'picKAKU12
        '
        Me.picKAKU12.Image = CType(resources.GetObject("picKAKU12.Image"), System.Drawing.Image)
        Me.picKAKU12.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU12.Name = "picKAKU12"
        Me.picKAKU12.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU12.TabIndex = 10134
        Me.picKAKU12.TabStop = False
        Me.picKAKU12.Visible = False
        '
        'lblDATE12
        '
        Me.lblDATE12.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE12.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE12.Name = "lblDATE12"
        Me.lblDATE12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE12.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE12.TabIndex = 3985
        Me.lblDATE12.Text = "31"
        '
        'pnlDATE11
        '
        Me.pnlDATE11.BackColor = System.Drawing.Color.White
        Me.pnlDATE11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE11.Controls.Add(Me.picKAKU11)
        Me.pnlDATE11.Controls.Add(Me.lblDATE11)
        Me.pnlDATE11.Location = New System.Drawing.Point(340, 210)
        Me.pnlDATE11.Name = "pnlDATE11"
        Me.pnlDATE11.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE11.TabIndex = 4005
        '
        'picKAKU11
        '
        Me.picKAKU11.Image = CType(resources.GetObject("picKAKU11.Image"), System.Drawing.Image)
        Me.picKAKU11.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU11.Name = "picKAKU11"
        Me.picKAKU11.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU11.TabIndex = 10127
        Me.picKAKU11.TabStop = False
        Me.picKAKU11.Visible = False
        '
        'lblDATE11
        '
        Me.lblDATE11.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE11.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE11.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE11.Name = "lblDATE11"
        Me.lblDATE11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE11.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE11.TabIndex = 3985
        Me.lblDATE11.Text = "31"
        '
        'pnlDATE10
        '
        Me.pnlDATE10.BackColor = System.Drawing.Color.White
        Me.pnlDATE10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE10.Controls.Add(Me.picKAKU10)
        Me.pnlDATE10.Controls.Add(Me.lblDATE10)
        Me.pnlDATE10.Location = New System.Drawing.Point(258, 210)
        Me.pnlDATE10.Name = "pnlDATE10"
        Me.pnlDATE10.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE10.TabIndex = 4004
        '
        'picKAKU10
        '
        Me.picKAKU10.Image = CType(resources.GetObject("picKAKU10.Image"), System.Drawing.Image)
        Me.picKAKU10.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU10.Name = "picKAKU10"
        Me.picKAKU10.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU10.TabIndex = 10120
        Me.picKAKU10.TabStop = False
        Me.picKAKU10.Visible = False
        '
        'lblDATE10
        '
        Me.lblDATE10.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE10.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE10.Name = "lblDATE10"
        Me.lblDATE10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE10.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE10.TabIndex = 3985
        Me.lblDATE10.Text = "31"
        '
        'pnlDATE09
        '
        Me.pnlDATE09.BackColor = System.Drawing.Color.White
        Me.pnlDATE09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE09.Controls.Add(Me.picKAKU09)
        Me.pnlDATE09.Controls.Add(Me.lblDATE09)
        Me.pnlDATE09.Location = New System.Drawing.Point(176, 210)
        Me.pnlDATE09.Name = "pnlDATE09"
        Me.pnlDATE09.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE09.TabIndex = 4003
        '
        'picKAKU09
        '
        Me.picKAKU09.Image = CType(resources.GetObject("picKAKU09.Image"), System.Drawing.Image)
        Me.picKAKU09.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU09.Name = "picKAKU09"
        Me.picKAKU09.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU09.TabIndex = 10113
        Me.picKAKU09.TabStop = False
        Me.picKAKU09.Visible = False
        '
        'lblDATE09
        '
        Me.lblDATE09.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE09.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE09.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE09.Name = "lblDATE09"
        Me.lblDATE09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE09.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE09.TabIndex = 3985
        Me.lblDATE09.Text = "31"
        '
        'pnlDATE08
        '
        Me.pnlDATE08.BackColor = System.Drawing.Color.White
        Me.pnlDATE08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE08.Controls.Add(Me.picKAKU08)
        Me.pnlDATE08.Controls.Add(Me.lblDATE08)
        Me.pnlDATE08.Location = New System.Drawing.Point(94, 210)
        Me.pnlDATE08.Name = "pnlDATE08"
        Me.pnlDATE08.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE08.TabIndex = 4002
        '
        'picKAKU08
        '
        Me.picKAKU08.Image = CType(resources.GetObject("picKAKU08.Image"), System.Drawing.Image)
        Me.picKAKU08.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU08.Name = "picKAKU08"
        Me.picKAKU08.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU08.TabIndex = 10106
        Me.picKAKU08.TabStop = False
        Me.picKAKU08.Visible = False
        '
        'lblDATE08
        '
        Me.lblDATE08.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE08.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE08.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE08.Name = "lblDATE08"
        Me.lblDATE08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE08.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE08.TabIndex = 3985
        Me.lblDATE08.Text = "31"
        '
        'pnlDATE07
        '
        Me.pnlDATE07.BackColor = System.Drawing.Color.White
        Me.pnlDATE07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE07.Controls.Add(Me.picKAKU07)
        Me.pnlDATE07.Controls.Add(Me.lblDATE07)
        Me.pnlDATE07.Location = New System.Drawing.Point(12, 210)
        Me.pnlDATE07.Name = "pnlDATE07"
        Me.pnlDATE07.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE07.TabIndex = 4001
        '
        'picKAKU07
        '
        Me.picKAKU07.Image = CType(resources.GetObject("picKAKU07.Image"), System.Drawing.Image)
        Me.picKAKU07.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU07.Name = "picKAKU07"
        Me.picKAKU07.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU07.TabIndex = 10099
        Me.picKAKU07.TabStop = False
        Me.picKAKU07.Visible = False
        '
        'lblDATE07
        '
        Me.lblDATE07.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE07.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE07.ForeColor = System.Drawing.Color.Red
        Me.lblDATE07.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE07.Name = "lblDATE07"
        Me.lblDATE07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE07.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE07.TabIndex = 3985
        Me.lblDATE07.Text = "31"
        '
        'pnlDATE20
        '
        Me.pnlDATE20.BackColor = System.Drawing.Color.White
        Me.pnlDATE20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE20.Controls.Add(Me.picKAKU20)
        Me.pnlDATE20.Controls.Add(Me.lblDATE20)
        Me.pnlDATE20.Location = New System.Drawing.Point(504, 262)
        Me.pnlDATE20.Name = "pnlDATE20"
        Me.pnlDATE20.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE20.TabIndex = 4014
        '
        'picKAKU20
        '
        Me.picKAKU20.Image = CType(resources.GetObject("picKAKU20.Image"), System.Drawing.Image)
        Me.picKAKU20.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU20.Name = "picKAKU20"
        Me.picKAKU20.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU20.TabIndex = 10141
        Me.picKAKU20.TabStop = False
        Me.picKAKU20.Visible = False
        '
        'lblDATE20
        '
        Me.lblDATE20.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE20.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE20.ForeColor = System.Drawing.Color.Black
        Me.lblDATE20.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE20.Name = "lblDATE20"
        Me.lblDATE20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE20.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE20.TabIndex = 3985
        Me.lblDATE20.Text = "31"
        '
        'pnlDATE19
        '
        Me.pnlDATE19.AutoSize = True
        Me.pnlDATE19.BackColor = System.Drawing.Color.White
        Me.pnlDATE19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE19.Controls.Add(Me.picKAKU19)
        Me.pnlDATE19.Controls.Add(Me.lblDATE19)
        Me.pnlDATE19.Location = New System.Drawing.Point(422, 262)
        Me.pnlDATE19.Name = "pnlDATE19"
        Me.pnlDATE19.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE19.TabIndex = 4013
        '
        'picKAKU19
        '
        Me.picKAKU19.Image = CType(resources.GetObject("picKAKU19.Image"), System.Drawing.Image)
        Me.picKAKU19.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU19.Name = "picKAKU19"
        Me.picKAKU19.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU19.TabIndex = 10134
        Me.picKAKU19.TabStop = False
        Me.picKAKU19.Visible = False
        '
        'lblDATE19
        '
        Me.lblDATE19.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE19.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE19.Name = "lblDATE19"
        Me.lblDATE19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE19.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE19.TabIndex = 3985
        Me.lblDATE19.Text = "31"
        '
        'pnlDATE18
        '
        Me.pnlDATE18.BackColor = System.Drawing.Color.White
        Me.pnlDATE18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE18.Controls.Add(Me.picKAKU18)
        Me.pnlDATE18.Controls.Add(Me.lblDATE18)
        Me.pnlDATE18.Location = New System.Drawing.Point(340, 262)
        Me.pnlDATE18.Name = "pnlDATE18"
        Me.pnlDATE18.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE18.TabIndex = 4012
        '
        'picKAKU18
        '
        Me.picKAKU18.Image = CType(resources.GetObject("picKAKU18.Image"), System.Drawing.Image)
        Me.picKAKU18.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU18.Name = "picKAKU18"
        Me.picKAKU18.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU18.TabIndex = 10127
        Me.picKAKU18.TabStop = False
        Me.picKAKU18.Visible = False
        '
        'lblDATE18
        '
        Me.lblDATE18.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE18.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE18.Name = "lblDATE18"
        Me.lblDATE18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE18.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE18.TabIndex = 3985
        Me.lblDATE18.Text = "31"
        '
        'pnlDATE17
        '
        Me.pnlDATE17.BackColor = System.Drawing.Color.White
        Me.pnlDATE17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE17.Controls.Add(Me.picKAKU17)
        Me.pnlDATE17.Controls.Add(Me.lblDATE17)
        Me.pnlDATE17.Location = New System.Drawing.Point(258, 262)
        Me.pnlDATE17.Name = "pnlDATE17"
        Me.pnlDATE17.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE17.TabIndex = 4011
        '
        'picKAKU17
        '
        Me.picKAKU17.Image = CType(resources.GetObject("picKAKU17.Image"), System.Drawing.Image)
        Me.picKAKU17.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU17.Name = "picKAKU17"
        Me.picKAKU17.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU17.TabIndex = 10120
        Me.picKAKU17.TabStop = False
        Me.picKAKU17.Visible = False
        '
        'lblDATE17
        '
        Me.lblDATE17.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE17.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE17.Name = "lblDATE17"
        Me.lblDATE17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE17.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE17.TabIndex = 3985
        Me.lblDATE17.Text = "31"
        '
        'pnlDATE16
        '
        Me.pnlDATE16.BackColor = System.Drawing.Color.White
        Me.pnlDATE16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE16.Controls.Add(Me.picKAKU16)
        Me.pnlDATE16.Controls.Add(Me.lblDATE16)
        Me.pnlDATE16.Location = New System.Drawing.Point(176, 262)
        Me.pnlDATE16.Name = "pnlDATE16"
        Me.pnlDATE16.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE16.TabIndex = 4010
        '
        'picKAKU16
        '
        Me.picKAKU16.Image = CType(resources.GetObject("picKAKU16.Image"), System.Drawing.Image)
        Me.picKAKU16.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU16.Name = "picKAKU16"
        Me.picKAKU16.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU16.TabIndex = 10113
        Me.picKAKU16.TabStop = False
        Me.picKAKU16.Visible = False
        '
        'lblDATE16
        '
        Me.lblDATE16.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE16.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE16.Name = "lblDATE16"
        Me.lblDATE16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE16.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE16.TabIndex = 3985
        Me.lblDATE16.Text = "31"
        '
        'pnlDATE15
        '
        Me.pnlDATE15.BackColor = System.Drawing.Color.White
        Me.pnlDATE15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE15.Controls.Add(Me.picKAKU15)
        Me.pnlDATE15.Controls.Add(Me.lblDATE15)
        Me.pnlDATE15.Location = New System.Drawing.Point(94, 262)
        Me.pnlDATE15.Name = "pnlDATE15"
        Me.pnlDATE15.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE15.TabIndex = 4009
        '
        'picKAKU15
        '
        Me.picKAKU15.Image = CType(resources.GetObject("picKAKU15.Image"), System.Drawing.Image)
        Me.picKAKU15.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU15.Name = "picKAKU15"
        Me.picKAKU15.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU15.TabIndex = 10106
        Me.picKAKU15.TabStop = False
        Me.picKAKU15.Visible = False
        '
        'lblDATE15
        '
        Me.lblDATE15.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE15.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE15.Name = "lblDATE15"
        Me.lblDATE15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE15.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE15.TabIndex = 3985
        Me.lblDATE15.Text = "31"
        '
        'pnlDATE14
        '
        Me.pnlDATE14.BackColor = System.Drawing.Color.White
        Me.pnlDATE14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE14.Controls.Add(Me.picKAKU14)
        Me.pnlDATE14.Controls.Add(Me.lblDATE14)
        Me.pnlDATE14.Location = New System.Drawing.Point(12, 262)
        Me.pnlDATE14.Name = "pnlDATE14"
        Me.pnlDATE14.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE14.TabIndex = 4008
        '
        'picKAKU14
        '
        Me.picKAKU14.Image = CType(resources.GetObject("picKAKU14.Image"), System.Drawing.Image)
        Me.picKAKU14.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU14.Name = "picKAKU14"
        Me.picKAKU14.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU14.TabIndex = 10099
        Me.picKAKU14.TabStop = False
        Me.picKAKU14.Visible = False
        '
        'lblDATE14
        '
        Me.lblDATE14.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE14.ForeColor = System.Drawing.Color.Red
        Me.lblDATE14.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE14.Name = "lblDATE14"
        Me.lblDATE14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE14.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE14.TabIndex = 3985
        Me.lblDATE14.Text = "31"
        '
        'pnlDATE27
        '
        Me.pnlDATE27.BackColor = System.Drawing.Color.White
        Me.pnlDATE27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE27.Controls.Add(Me.picKAKU27)
        Me.pnlDATE27.Controls.Add(Me.lblDATE27)
        Me.pnlDATE27.Location = New System.Drawing.Point(504, 314)
        Me.pnlDATE27.Name = "pnlDATE27"
        Me.pnlDATE27.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE27.TabIndex = 4021
        '
        'picKAKU27
        '
        Me.picKAKU27.Image = CType(resources.GetObject("picKAKU27.Image"), System.Drawing.Image)
        Me.picKAKU27.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU27.Name = "picKAKU27"
        Me.picKAKU27.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU27.TabIndex = 10106
        Me.picKAKU27.TabStop = False
        Me.picKAKU27.Visible = False
        '
        'lblDATE27
        '
        Me.lblDATE27.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE27.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE27.ForeColor = System.Drawing.Color.Black
        Me.lblDATE27.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE27.Name = "lblDATE27"
        Me.lblDATE27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE27.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE27.TabIndex = 3985
        Me.lblDATE27.Text = "31"
        '
        'pnlDATE26
        '
        Me.pnlDATE26.BackColor = System.Drawing.Color.White
        Me.pnlDATE26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE26.Controls.Add(Me.picKAKU26)
        Me.pnlDATE26.Controls.Add(Me.lblDATE26)
        Me.pnlDATE26.Location = New System.Drawing.Point(422, 314)
        Me.pnlDATE26.Name = "pnlDATE26"
        Me.pnlDATE26.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE26.TabIndex = 4020
        '
        'picKAKU26
        '
        Me.picKAKU26.Image = CType(resources.GetObject("picKAKU26.Image"), System.Drawing.Image)
        Me.picKAKU26.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU26.Name = "picKAKU26"
        Me.picKAKU26.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU26.TabIndex = 10105
        Me.picKAKU26.TabStop = False
        Me.picKAKU26.Visible = False
        '
        'lblDATE26
        '
        Me.lblDATE26.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE26.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE26.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE26.Name = "lblDATE26"
        Me.lblDATE26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE26.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE26.TabIndex = 3985
        Me.lblDATE26.Text = "31"
        '
        'pnlDATE25
        '
        Me.pnlDATE25.BackColor = System.Drawing.Color.White
        Me.pnlDATE25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE25.Controls.Add(Me.picKAKU25)
        Me.pnlDATE25.Controls.Add(Me.lblDATE25)
        Me.pnlDATE25.Location = New System.Drawing.Point(340, 314)
        Me.pnlDATE25.Name = "pnlDATE25"
        Me.pnlDATE25.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE25.TabIndex = 4019
        '
        'picKAKU25
        '
        Me.picKAKU25.Image = CType(resources.GetObject("picKAKU25.Image"), System.Drawing.Image)
        Me.picKAKU25.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU25.Name = "picKAKU25"
        Me.picKAKU25.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU25.TabIndex = 10104
        Me.picKAKU25.TabStop = False
        Me.picKAKU25.Visible = False
        '
        'lblDATE25
        '
        Me.lblDATE25.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE25.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE25.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE25.Name = "lblDATE25"
        Me.lblDATE25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE25.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE25.TabIndex = 3985
        Me.lblDATE25.Text = "31"
        '
        'pnlDATE24
        '
        Me.pnlDATE24.BackColor = System.Drawing.Color.White
        Me.pnlDATE24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE24.Controls.Add(Me.picKAKU24)
        Me.pnlDATE24.Controls.Add(Me.lblDATE24)
        Me.pnlDATE24.Location = New System.Drawing.Point(258, 314)
        Me.pnlDATE24.Name = "pnlDATE24"
        Me.pnlDATE24.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE24.TabIndex = 4018
        '
        'picKAKU24
        '
        Me.picKAKU24.Image = CType(resources.GetObject("picKAKU24.Image"), System.Drawing.Image)
        Me.picKAKU24.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU24.Name = "picKAKU24"
        Me.picKAKU24.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU24.TabIndex = 10103
        Me.picKAKU24.TabStop = False
        Me.picKAKU24.Visible = False
        '
        'lblDATE24
        '
        Me.lblDATE24.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE24.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE24.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE24.Name = "lblDATE24"
        Me.lblDATE24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE24.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE24.TabIndex = 3985
        Me.lblDATE24.Text = "31"
        '
        'pnlDATE23
        '
        Me.pnlDATE23.BackColor = System.Drawing.Color.White
        Me.pnlDATE23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE23.Controls.Add(Me.picKAKU23)
        Me.pnlDATE23.Controls.Add(Me.lblDATE23)
        Me.pnlDATE23.Location = New System.Drawing.Point(176, 314)
        Me.pnlDATE23.Name = "pnlDATE23"
        Me.pnlDATE23.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE23.TabIndex = 4017
        '
        'picKAKU23
        '
        Me.picKAKU23.Image = CType(resources.GetObject("picKAKU23.Image"), System.Drawing.Image)
        Me.picKAKU23.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU23.Name = "picKAKU23"
        Me.picKAKU23.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU23.TabIndex = 10102
        Me.picKAKU23.TabStop = False
        Me.picKAKU23.Visible = False
        '
        'lblDATE23
        '
        Me.lblDATE23.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE23.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE23.Name = "lblDATE23"
        Me.lblDATE23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE23.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE23.TabIndex = 3985
        Me.lblDATE23.Text = "31"
        '
        'pnlDATE22
        '
        Me.pnlDATE22.BackColor = System.Drawing.Color.White
        Me.pnlDATE22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE22.Controls.Add(Me.picKAKU22)
        Me.pnlDATE22.Controls.Add(Me.lblDATE22)
        Me.pnlDATE22.Location = New System.Drawing.Point(94, 314)
        Me.pnlDATE22.Name = "pnlDATE22"
        Me.pnlDATE22.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE22.TabIndex = 4016
        '
        'picKAKU22
        '
        Me.picKAKU22.Image = CType(resources.GetObject("picKAKU22.Image"), System.Drawing.Image)
        Me.picKAKU22.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU22.Name = "picKAKU22"
        Me.picKAKU22.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU22.TabIndex = 10101
        Me.picKAKU22.TabStop = False
        Me.picKAKU22.Visible = False
        '
        'lblDATE22
        '
        Me.lblDATE22.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE22.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE22.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE22.Name = "lblDATE22"
        Me.lblDATE22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE22.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE22.TabIndex = 3985
        Me.lblDATE22.Text = "31"
        '
        'pnlDATE21
        '
        Me.pnlDATE21.BackColor = System.Drawing.Color.White
        Me.pnlDATE21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE21.Controls.Add(Me.picKAKU21)
        Me.pnlDATE21.Controls.Add(Me.lblDATE21)
        Me.pnlDATE21.Location = New System.Drawing.Point(12, 314)
        Me.pnlDATE21.Name = "pnlDATE21"
        Me.pnlDATE21.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE21.TabIndex = 4015
        '
        'picKAKU21
        '
        Me.picKAKU21.Image = CType(resources.GetObject("picKAKU21.Image"), System.Drawing.Image)
        Me.picKAKU21.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU21.Name = "picKAKU21"
        Me.picKAKU21.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU21.TabIndex = 10100
        Me.picKAKU21.TabStop = False
        Me.picKAKU21.Visible = False
        '
        'lblDATE21
        '
        Me.lblDATE21.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE21.ForeColor = System.Drawing.Color.Red
        Me.lblDATE21.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE21.Name = "lblDATE21"
        Me.lblDATE21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE21.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE21.TabIndex = 3985
        Me.lblDATE21.Text = "31"
        '
        'pnlDATE41
        '
        Me.pnlDATE41.BackColor = System.Drawing.Color.White
        Me.pnlDATE41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE41.Controls.Add(Me.picKAKU41)
        Me.pnlDATE41.Controls.Add(Me.lblDATE41)
        Me.pnlDATE41.Location = New System.Drawing.Point(504, 418)
        Me.pnlDATE41.Name = "pnlDATE41"
        Me.pnlDATE41.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE41.TabIndex = 4035
        '
        'picKAKU41
        '
        Me.picKAKU41.Image = CType(resources.GetObject("picKAKU41.Image"), System.Drawing.Image)
        Me.picKAKU41.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU41.Name = "picKAKU41"
        Me.picKAKU41.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU41.TabIndex = 10104
        Me.picKAKU41.TabStop = False
        Me.picKAKU41.Visible = False
        '
        'lblDATE41
        '
        Me.lblDATE41.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE41.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE41.ForeColor = System.Drawing.Color.Black
        Me.lblDATE41.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE41.Name = "lblDATE41"
        Me.lblDATE41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE41.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE41.TabIndex = 3985
        Me.lblDATE41.Text = "31"
        '
        'pnlDATE40
        '
        Me.pnlDATE40.BackColor = System.Drawing.Color.White
        Me.pnlDATE40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE40.Controls.Add(Me.picKAKU40)
        Me.pnlDATE40.Controls.Add(Me.lblDATE40)
        Me.pnlDATE40.Location = New System.Drawing.Point(422, 418)
        Me.pnlDATE40.Name = "pnlDATE40"
        Me.pnlDATE40.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE40.TabIndex = 4034
        '
        'picKAKU40
        '
        Me.picKAKU40.Image = CType(resources.GetObject("picKAKU40.Image"), System.Drawing.Image)
        Me.picKAKU40.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU40.Name = "picKAKU40"
        Me.picKAKU40.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU40.TabIndex = 10103
        Me.picKAKU40.TabStop = False
        Me.picKAKU40.Visible = False
        '
        'lblDATE40
        '
        Me.lblDATE40.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE40.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE40.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE40.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE40.Name = "lblDATE40"
        Me.lblDATE40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE40.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE40.TabIndex = 3985
        Me.lblDATE40.Text = "31"
        '
        'pnlDATE39
        '
        Me.pnlDATE39.BackColor = System.Drawing.Color.White
        Me.pnlDATE39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE39.Controls.Add(Me.picKAKU39)
        Me.pnlDATE39.Controls.Add(Me.lblDATE39)
        Me.pnlDATE39.Location = New System.Drawing.Point(340, 418)
        Me.pnlDATE39.Name = "pnlDATE39"
        Me.pnlDATE39.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE39.TabIndex = 4033
        '
        'picKAKU39
        '
        Me.picKAKU39.Image = CType(resources.GetObject("picKAKU39.Image"), System.Drawing.Image)
        Me.picKAKU39.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU39.Name = "picKAKU39"
        Me.picKAKU39.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU39.TabIndex = 10104
        Me.picKAKU39.TabStop = False
        Me.picKAKU39.Visible = False
        '
        'lblDATE39
        '
        Me.lblDATE39.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE39.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE39.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE39.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE39.Name = "lblDATE39"
        Me.lblDATE39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE39.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE39.TabIndex = 3985
        Me.lblDATE39.Text = "31"
        '
        'pnlDATE38
        '
        Me.pnlDATE38.BackColor = System.Drawing.Color.White
        Me.pnlDATE38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE38.Controls.Add(Me.picKAKU38)
        Me.pnlDATE38.Controls.Add(Me.lblDATE38)
        Me.pnlDATE38.Location = New System.Drawing.Point(258, 418)
        Me.pnlDATE38.Name = "pnlDATE38"
        Me.pnlDATE38.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE38.TabIndex = 4032
        '
        'picKAKU38
        '
        Me.picKAKU38.Image = CType(resources.GetObject("picKAKU38.Image"), System.Drawing.Image)
        Me.picKAKU38.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU38.Name = "picKAKU38"
        Me.picKAKU38.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU38.TabIndex = 10103
        Me.picKAKU38.TabStop = False
        Me.picKAKU38.Visible = False
        '
        'lblDATE38
        '
        Me.lblDATE38.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE38.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE38.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE38.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE38.Name = "lblDATE38"
        Me.lblDATE38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE38.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE38.TabIndex = 3985
        Me.lblDATE38.Text = "31"
        '
        'pnlDATE37
        '
        Me.pnlDATE37.BackColor = System.Drawing.Color.White
        Me.pnlDATE37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE37.Controls.Add(Me.picKAKU37)
        Me.pnlDATE37.Controls.Add(Me.lblDATE37)
        Me.pnlDATE37.Location = New System.Drawing.Point(176, 418)
        Me.pnlDATE37.Name = "pnlDATE37"
        Me.pnlDATE37.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE37.TabIndex = 4031
        '
        'picKAKU37
        '
        Me.picKAKU37.Image = CType(resources.GetObject("picKAKU37.Image"), System.Drawing.Image)
        Me.picKAKU37.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU37.Name = "picKAKU37"
        Me.picKAKU37.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU37.TabIndex = 10103
        Me.picKAKU37.TabStop = False
        Me.picKAKU37.Visible = False
        '
        'lblDATE37
        '
        Me.lblDATE37.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE37.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE37.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE37.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE37.Name = "lblDATE37"
        Me.lblDATE37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE37.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE37.TabIndex = 3985
        Me.lblDATE37.Text = "31"
        '
        'pnlDATE36
        '
        Me.pnlDATE36.BackColor = System.Drawing.Color.White
        Me.pnlDATE36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE36.Controls.Add(Me.picKAKU36)
        Me.pnlDATE36.Controls.Add(Me.lblDATE36)
        Me.pnlDATE36.Location = New System.Drawing.Point(94, 418)
        Me.pnlDATE36.Name = "pnlDATE36"
        Me.pnlDATE36.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE36.TabIndex = 4030
        '
        'picKAKU36
        '
        Me.picKAKU36.Image = CType(resources.GetObject("picKAKU36.Image"), System.Drawing.Image)
        Me.picKAKU36.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU36.Name = "picKAKU36"
        Me.picKAKU36.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU36.TabIndex = 10102
        Me.picKAKU36.TabStop = False
        Me.picKAKU36.Visible = False
        '
        'lblDATE36
        '
        Me.lblDATE36.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE36.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE36.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE36.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE36.Name = "lblDATE36"
        Me.lblDATE36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE36.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE36.TabIndex = 3985
        Me.lblDATE36.Text = "31"
        '
        'pnlDATE35
        '
        Me.pnlDATE35.BackColor = System.Drawing.Color.White
        Me.pnlDATE35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE35.Controls.Add(Me.picKAKU35)
        Me.pnlDATE35.Controls.Add(Me.lblDATE35)
        Me.pnlDATE35.Location = New System.Drawing.Point(12, 418)
        Me.pnlDATE35.Name = "pnlDATE35"
        Me.pnlDATE35.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE35.TabIndex = 4029
        '
        'picKAKU35
        '
        Me.picKAKU35.Image = CType(resources.GetObject("picKAKU35.Image"), System.Drawing.Image)
        Me.picKAKU35.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU35.Name = "picKAKU35"
        Me.picKAKU35.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU35.TabIndex = 10101
        Me.picKAKU35.TabStop = False
        Me.picKAKU35.Visible = False
        '
        'lblDATE35
        '
        Me.lblDATE35.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE35.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE35.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE35.ForeColor = System.Drawing.Color.Red
        Me.lblDATE35.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE35.Name = "lblDATE35"
        Me.lblDATE35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE35.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE35.TabIndex = 3985
        Me.lblDATE35.Text = "31"
        '
        'pnlDATE34
        '
        Me.pnlDATE34.BackColor = System.Drawing.Color.White
        Me.pnlDATE34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE34.Controls.Add(Me.picKAKU34)
        Me.pnlDATE34.Controls.Add(Me.lblDATE34)
        Me.pnlDATE34.Location = New System.Drawing.Point(504, 366)
        Me.pnlDATE34.Name = "pnlDATE34"
        Me.pnlDATE34.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE34.TabIndex = 4028
        '
        'picKAKU34
        '
        Me.picKAKU34.Image = CType(resources.GetObject("picKAKU34.Image"), System.Drawing.Image)
        Me.picKAKU34.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU34.Name = "picKAKU34"
        Me.picKAKU34.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU34.TabIndex = 10108
        Me.picKAKU34.TabStop = False
        Me.picKAKU34.Visible = False
        '
        'lblDATE34
        '
        Me.lblDATE34.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE34.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE34.ForeColor = System.Drawing.Color.Black
        Me.lblDATE34.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE34.Name = "lblDATE34"
        Me.lblDATE34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE34.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE34.TabIndex = 3985
        Me.lblDATE34.Text = "31"
        '
        'pnlDATE33
        '
        Me.pnlDATE33.BackColor = System.Drawing.Color.White
        Me.pnlDATE33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE33.Controls.Add(Me.picKAKU33)
        Me.pnlDATE33.Controls.Add(Me.lblDATE33)
        Me.pnlDATE33.Location = New System.Drawing.Point(422, 366)
        Me.pnlDATE33.Name = "pnlDATE33"
        Me.pnlDATE33.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE33.TabIndex = 4027
        '
        'picKAKU33
        '
        Me.picKAKU33.Image = CType(resources.GetObject("picKAKU33.Image"), System.Drawing.Image)
        Me.picKAKU33.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU33.Name = "picKAKU33"
        Me.picKAKU33.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU33.TabIndex = 10107
        Me.picKAKU33.TabStop = False
        Me.picKAKU33.Visible = False
        '
        'lblDATE33
        '
        Me.lblDATE33.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE33.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE33.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE33.Name = "lblDATE33"
        Me.lblDATE33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE33.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE33.TabIndex = 3985
        Me.lblDATE33.Text = "31"
        '
        'pnlDATE32
        '
        Me.pnlDATE32.BackColor = System.Drawing.Color.White
        Me.pnlDATE32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE32.Controls.Add(Me.picKAKU32)
        Me.pnlDATE32.Controls.Add(Me.lblDATE32)
        Me.pnlDATE32.Location = New System.Drawing.Point(340, 366)
        Me.pnlDATE32.Name = "pnlDATE32"
        Me.pnlDATE32.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE32.TabIndex = 4026
        '
        'picKAKU32
        '
        Me.picKAKU32.Image = CType(resources.GetObject("picKAKU32.Image"), System.Drawing.Image)
        Me.picKAKU32.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU32.Name = "picKAKU32"
        Me.picKAKU32.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU32.TabIndex = 10106
        Me.picKAKU32.TabStop = False
        Me.picKAKU32.Visible = False
        '
        'lblDATE32
        '
        Me.lblDATE32.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE32.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE32.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE32.Name = "lblDATE32"
        Me.lblDATE32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE32.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE32.TabIndex = 3985
        Me.lblDATE32.Text = "31"
        '
        'pnlDATE31
        '
        Me.pnlDATE31.BackColor = System.Drawing.Color.White
        Me.pnlDATE31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE31.Controls.Add(Me.picKAKU31)
        Me.pnlDATE31.Controls.Add(Me.lblDATE31)
        Me.pnlDATE31.Location = New System.Drawing.Point(258, 366)
        Me.pnlDATE31.Name = "pnlDATE31"
        Me.pnlDATE31.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE31.TabIndex = 4025
        '
        'picKAKU31
        '
        Me.picKAKU31.Image = CType(resources.GetObject("picKAKU31.Image"), System.Drawing.Image)
        Me.picKAKU31.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU31.Name = "picKAKU31"
        Me.picKAKU31.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU31.TabIndex = 10105
        Me.picKAKU31.TabStop = False
        Me.picKAKU31.Visible = False
        '
        'lblDATE31
        '
        Me.lblDATE31.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE31.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE31.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE31.Name = "lblDATE31"
        Me.lblDATE31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE31.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE31.TabIndex = 3985
        Me.lblDATE31.Text = "31"
        '
        'pnlDATE30
        '
        Me.pnlDATE30.BackColor = System.Drawing.Color.White
        Me.pnlDATE30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE30.Controls.Add(Me.picKAKU30)
        Me.pnlDATE30.Controls.Add(Me.lblDATE30)
        Me.pnlDATE30.Location = New System.Drawing.Point(176, 366)
        Me.pnlDATE30.Name = "pnlDATE30"
        Me.pnlDATE30.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE30.TabIndex = 4024
        '
        'picKAKU30
        '
        Me.picKAKU30.Image = CType(resources.GetObject("picKAKU30.Image"), System.Drawing.Image)
        Me.picKAKU30.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU30.Name = "picKAKU30"
        Me.picKAKU30.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU30.TabIndex = 10104
        Me.picKAKU30.TabStop = False
        Me.picKAKU30.Visible = False
        '
        'lblDATE30
        '
        Me.lblDATE30.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE30.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE30.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE30.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE30.Name = "lblDATE30"
        Me.lblDATE30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE30.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE30.TabIndex = 3985
        Me.lblDATE30.Text = "31"
        '
        'pnlDATE29
        '
        Me.pnlDATE29.BackColor = System.Drawing.Color.White
        Me.pnlDATE29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE29.Controls.Add(Me.picKAKU29)
        Me.pnlDATE29.Controls.Add(Me.lblDATE29)
        Me.pnlDATE29.Location = New System.Drawing.Point(94, 366)
        Me.pnlDATE29.Name = "pnlDATE29"
        Me.pnlDATE29.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE29.TabIndex = 4023
        '
        'picKAKU29
        '
        Me.picKAKU29.Image = CType(resources.GetObject("picKAKU29.Image"), System.Drawing.Image)
        Me.picKAKU29.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU29.Name = "picKAKU29"
        Me.picKAKU29.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU29.TabIndex = 10103
        Me.picKAKU29.TabStop = False
        Me.picKAKU29.Visible = False
        '
        'lblDATE29
        '
        Me.lblDATE29.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE29.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE29.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDATE29.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE29.Name = "lblDATE29"
        Me.lblDATE29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE29.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE29.TabIndex = 3985
        Me.lblDATE29.Text = "31"
        '
        'pnlDATE28
        '
        Me.pnlDATE28.BackColor = System.Drawing.Color.White
        Me.pnlDATE28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDATE28.Controls.Add(Me.picKAKU28)
        Me.pnlDATE28.Controls.Add(Me.lblDATE28)
        Me.pnlDATE28.Location = New System.Drawing.Point(12, 366)
        Me.pnlDATE28.Name = "pnlDATE28"
        Me.pnlDATE28.Size = New System.Drawing.Size(80, 50)
        Me.pnlDATE28.TabIndex = 4022
        '
        'picKAKU28
        '
        Me.picKAKU28.Image = CType(resources.GetObject("picKAKU28.Image"), System.Drawing.Image)
        Me.picKAKU28.Location = New System.Drawing.Point(38, 7)
        Me.picKAKU28.Name = "picKAKU28"
        Me.picKAKU28.Size = New System.Drawing.Size(36, 38)
        Me.picKAKU28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKU28.TabIndex = 10102
        Me.picKAKU28.TabStop = False
        Me.picKAKU28.Visible = False
        '
        'lblDATE28
        '
        Me.lblDATE28.BackColor = System.Drawing.Color.Transparent
        Me.lblDATE28.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDATE28.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDATE28.ForeColor = System.Drawing.Color.Red
        Me.lblDATE28.Location = New System.Drawing.Point(0, 0)
        Me.lblDATE28.Name = "lblDATE28"
        Me.lblDATE28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDATE28.Size = New System.Drawing.Size(75, 45)
        Me.lblDATE28.TabIndex = 3985
        Me.lblDATE28.Text = "31"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.White
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Red
        Me.Label83.Location = New System.Drawing.Point(12, 134)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(80, 21)
        Me.Label83.TabIndex = 4036
        Me.Label83.Text = "日"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.White
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label84.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label84.Location = New System.Drawing.Point(94, 134)
        Me.Label84.Name = "Label84"
        Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label84.Size = New System.Drawing.Size(80, 21)
        Me.Label84.TabIndex = 4037
        Me.Label84.Text = "月"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.White
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label85.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(176, 134)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label85.Size = New System.Drawing.Size(80, 21)
        Me.Label85.TabIndex = 4038
        Me.Label85.Text = "火"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.White
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label86.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.Location = New System.Drawing.Point(340, 134)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label86.Size = New System.Drawing.Size(80, 21)
        Me.Label86.TabIndex = 4040
        Me.Label86.Text = "木"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.White
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label87.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.Location = New System.Drawing.Point(258, 134)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label87.Size = New System.Drawing.Size(80, 21)
        Me.Label87.TabIndex = 4039
        Me.Label87.Text = "水"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.White
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label88.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Blue
        Me.Label88.Location = New System.Drawing.Point(504, 134)
        Me.Label88.Name = "Label88"
        Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label88.Size = New System.Drawing.Size(80, 21)
        Me.Label88.TabIndex = 4042
        Me.Label88.Text = "土"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.White
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label89.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label89.Location = New System.Drawing.Point(422, 134)
        Me.Label89.Name = "Label89"
        Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label89.Size = New System.Drawing.Size(80, 21)
        Me.Label89.TabIndex = 4041
        Me.Label89.Text = "金"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel43
        '
        Me.Panel43.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel43.Controls.Add(Me.picHELP)
        Me.Panel43.Controls.Add(Me.lblTITLE)
        Me.Panel43.Location = New System.Drawing.Point(-1, 10)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(600, 45)
        Me.Panel43.TabIndex = 10079
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(550, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(367, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "日付を選んでください。"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNENGETSU
        '
        Me.lblNENGETSU.BackColor = System.Drawing.Color.White
        Me.lblNENGETSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNENGETSU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNENGETSU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNENGETSU.ForeColor = System.Drawing.Color.Black
        Me.lblNENGETSU.Location = New System.Drawing.Point(12, 64)
        Me.lblNENGETSU.Name = "lblNENGETSU"
        Me.lblNENGETSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNENGETSU.Size = New System.Drawing.Size(162, 38)
        Me.lblNENGETSU.TabIndex = 10080
        Me.lblNENGETSU.Text = "2019年01月"
        Me.lblNENGETSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBACK
        '
        Me.btnBACK.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnBACK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBACK.ForeColor = System.Drawing.Color.White
        Me.btnBACK.Location = New System.Drawing.Point(184, 64)
        Me.btnBACK.Name = "btnBACK"
        Me.btnBACK.Size = New System.Drawing.Size(49, 38)
        Me.btnBACK.TabIndex = 10081
        Me.btnBACK.Text = "<<"
        Me.btnBACK.UseVisualStyleBackColor = False
        '
        'btnNEXT
        '
        Me.btnNEXT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnNEXT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNEXT.ForeColor = System.Drawing.Color.White
        Me.btnNEXT.Location = New System.Drawing.Point(233, 64)
        Me.btnNEXT.Name = "btnNEXT"
        Me.btnNEXT.Size = New System.Drawing.Size(49, 38)
        Me.btnNEXT.TabIndex = 10082
        Me.btnNEXT.Text = ">>"
        Me.btnNEXT.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 497)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(598, 30)
        Me.StatusStrip1.TabIndex = 10083
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.Text = "ERROR MESSAGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(13, 106)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG.Size = New System.Drawing.Size(316, 28)
        Me.lblMSG.TabIndex = 10084
        Me.lblMSG.Text = "選択する日をタッチしてください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(483, 64)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(101, 38)
        Me.btnCLOSE.TabIndex = 10085
        Me.btnCLOSE.Text = "戻る"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(501, 479)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(82, 18)
        Me.btnFOCUS.TabIndex = 0
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'frm48日報_カレンダ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(598, 527)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnNEXT)
        Me.Controls.Add(Me.btnBACK)
        Me.Controls.Add(Me.lblNENGETSU)
        Me.Controls.Add(Me.Panel43)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.pnlDATE41)
        Me.Controls.Add(Me.pnlDATE40)
        Me.Controls.Add(Me.pnlDATE39)
        Me.Controls.Add(Me.pnlDATE38)
        Me.Controls.Add(Me.pnlDATE37)
        Me.Controls.Add(Me.pnlDATE36)
        Me.Controls.Add(Me.pnlDATE35)
        Me.Controls.Add(Me.pnlDATE34)
        Me.Controls.Add(Me.pnlDATE33)
        Me.Controls.Add(Me.pnlDATE32)
        Me.Controls.Add(Me.pnlDATE31)
        Me.Controls.Add(Me.pnlDATE30)
        Me.Controls.Add(Me.pnlDATE29)
        Me.Controls.Add(Me.pnlDATE28)
        Me.Controls.Add(Me.pnlDATE27)
        Me.Controls.Add(Me.pnlDATE26)
        Me.Controls.Add(Me.pnlDATE25)
        Me.Controls.Add(Me.pnlDATE24)
        Me.Controls.Add(Me.pnlDATE23)
        Me.Controls.Add(Me.pnlDATE22)
        Me.Controls.Add(Me.pnlDATE21)
        Me.Controls.Add(Me.pnlDATE20)
        Me.Controls.Add(Me.pnlDATE19)
        Me.Controls.Add(Me.pnlDATE18)
        Me.Controls.Add(Me.pnlDATE17)
        Me.Controls.Add(Me.pnlDATE16)
        Me.Controls.Add(Me.pnlDATE15)
        Me.Controls.Add(Me.pnlDATE14)
        Me.Controls.Add(Me.pnlDATE13)
        Me.Controls.Add(Me.pnlDATE12)
        Me.Controls.Add(Me.pnlDATE11)
        Me.Controls.Add(Me.pnlDATE10)
        Me.Controls.Add(Me.pnlDATE08)
        Me.Controls.Add(Me.pnlDATE07)
        Me.Controls.Add(Me.pnlDATE06)
        Me.Controls.Add(Me.pnlDATE05)
        Me.Controls.Add(Me.pnlDATE04)
        Me.Controls.Add(Me.pnlDATE03)
        Me.Controls.Add(Me.pnlDATE02)
        Me.Controls.Add(Me.pnlDATE01)
        Me.Controls.Add(Me.pnlDATE00)
        Me.Controls.Add(Me.pnlDATE09)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm48日報_カレンダ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pnlDATE00.ResumeLayout(False)
        Me.pnlDATE00.PerformLayout()
        CType(Me.picKAKU00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE01.ResumeLayout(False)
        Me.pnlDATE01.PerformLayout()
        CType(Me.picKAKU01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE02.ResumeLayout(False)
        Me.pnlDATE02.PerformLayout()
        CType(Me.picKAKU02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE03.ResumeLayout(False)
        Me.pnlDATE03.PerformLayout()
        CType(Me.picKAKU03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE04.ResumeLayout(False)
        Me.pnlDATE04.PerformLayout()
        CType(Me.picKAKU04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE05.ResumeLayout(False)
        Me.pnlDATE05.PerformLayout()
        CType(Me.picKAKU05, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE06.ResumeLayout(False)
        Me.pnlDATE06.PerformLayout()
        CType(Me.picKAKU06, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE13.ResumeLayout(False)
        Me.pnlDATE13.PerformLayout()
        CType(Me.picKAKU13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE12.ResumeLayout(False)
        Me.pnlDATE12.PerformLayout()
        CType(Me.picKAKU12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE11.ResumeLayout(False)
        Me.pnlDATE11.PerformLayout()
        CType(Me.picKAKU11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE10.ResumeLayout(False)
        Me.pnlDATE10.PerformLayout()
        CType(Me.picKAKU10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE09.ResumeLayout(False)
        Me.pnlDATE09.PerformLayout()
        CType(Me.picKAKU09, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE08.ResumeLayout(False)
        Me.pnlDATE08.PerformLayout()
        CType(Me.picKAKU08, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE07.ResumeLayout(False)
        Me.pnlDATE07.PerformLayout()
        CType(Me.picKAKU07, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE20.ResumeLayout(False)
        Me.pnlDATE20.PerformLayout()
        CType(Me.picKAKU20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE19.ResumeLayout(False)
        Me.pnlDATE19.PerformLayout()
        CType(Me.picKAKU19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE18.ResumeLayout(False)
        Me.pnlDATE18.PerformLayout()
        CType(Me.picKAKU18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE17.ResumeLayout(False)
        Me.pnlDATE17.PerformLayout()
        CType(Me.picKAKU17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE16.ResumeLayout(False)
        Me.pnlDATE16.PerformLayout()
        CType(Me.picKAKU16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE15.ResumeLayout(False)
        Me.pnlDATE15.PerformLayout()
        CType(Me.picKAKU15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE14.ResumeLayout(False)
        Me.pnlDATE14.PerformLayout()
        CType(Me.picKAKU14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE27.ResumeLayout(False)
        Me.pnlDATE27.PerformLayout()
        CType(Me.picKAKU27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE26.ResumeLayout(False)
        Me.pnlDATE26.PerformLayout()
        CType(Me.picKAKU26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE25.ResumeLayout(False)
        Me.pnlDATE25.PerformLayout()
        CType(Me.picKAKU25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE24.ResumeLayout(False)
        Me.pnlDATE24.PerformLayout()
        CType(Me.picKAKU24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE23.ResumeLayout(False)
        Me.pnlDATE23.PerformLayout()
        CType(Me.picKAKU23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE22.ResumeLayout(False)
        Me.pnlDATE22.PerformLayout()
        CType(Me.picKAKU22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE21.ResumeLayout(False)
        Me.pnlDATE21.PerformLayout()
        CType(Me.picKAKU21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE41.ResumeLayout(False)
        Me.pnlDATE41.PerformLayout()
        CType(Me.picKAKU41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE40.ResumeLayout(False)
        Me.pnlDATE40.PerformLayout()
        CType(Me.picKAKU40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE39.ResumeLayout(False)
        Me.pnlDATE39.PerformLayout()
        CType(Me.picKAKU39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE38.ResumeLayout(False)
        Me.pnlDATE38.PerformLayout()
        CType(Me.picKAKU38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE37.ResumeLayout(False)
        Me.pnlDATE37.PerformLayout()
        CType(Me.picKAKU37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE36.ResumeLayout(False)
        Me.pnlDATE36.PerformLayout()
        CType(Me.picKAKU36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE35.ResumeLayout(False)
        Me.pnlDATE35.PerformLayout()
        CType(Me.picKAKU35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE34.ResumeLayout(False)
        Me.pnlDATE34.PerformLayout()
        CType(Me.picKAKU34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE33.ResumeLayout(False)
        Me.pnlDATE33.PerformLayout()
        CType(Me.picKAKU33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE32.ResumeLayout(False)
        Me.pnlDATE32.PerformLayout()
        CType(Me.picKAKU32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE31.ResumeLayout(False)
        Me.pnlDATE31.PerformLayout()
        CType(Me.picKAKU31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE30.ResumeLayout(False)
        Me.pnlDATE30.PerformLayout()
        CType(Me.picKAKU30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE29.ResumeLayout(False)
        Me.pnlDATE29.PerformLayout()
        CType(Me.picKAKU29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE28.ResumeLayout(False)
        Me.pnlDATE28.PerformLayout()
        CType(Me.picKAKU28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
