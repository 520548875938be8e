Partial Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm23処方せん照会))
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(3, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(88, 28)
        Me.Label10.TabIndex = 10157
        Me.Label10.Text = "患者絞込"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKANA45
        '
        Me.btnKANA45.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA45.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA45.ForeColor = System.Drawing.Color.White
        Me.btnKANA45.Location = New System.Drawing.Point(38, 154)
        Me.btnKANA45.Name = "btnKANA45"
        Me.btnKANA45.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA45.TabIndex = 48
        Me.btnKANA45.Text = "ﾛ"
        Me.btnKANA45.UseVisualStyleBackColor = False
        '
        'btnKANA40
        '
        Me.btnKANA40.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA40.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA40.ForeColor = System.Drawing.Color.White
        Me.btnKANA40.Location = New System.Drawing.Point(71, 154)
        Me.btnKANA40.Name = "btnKANA40"
        Me.btnKANA40.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA40.TabIndex = 47
        Me.btnKANA40.Text = "ﾖ"
        Me.btnKANA40.UseVisualStyleBackColor = False
        '
        'btnKANA35
        '
        Me.btnKANA35.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA35.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA35.ForeColor = System.Drawing.Color.White
        Me.btnKANA35.Location = New System.Drawing.Point(104, 154)
        Me.btnKANA35.Name = "btnKANA35"
        Me.btnKANA35.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA35.TabIndex = 46
        Me.btnKANA35.Text = "ﾓ"
        Me.btnKANA35.UseVisualStyleBackColor = False
        '
        'btnKANA30
        '
        Me.btnKANA30.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA30.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA30.ForeColor = System.Drawing.Color.White
        Me.btnKANA30.Location = New System.Drawing.Point(137, 154)
        Me.btnKANA30.Name = "btnKANA30"
        Me.btnKANA30.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA30.TabIndex = 45
        Me.btnKANA30.Text = "ﾎ"
        Me.btnKANA30.UseVisualStyleBackColor = False
        '
        'btnKANA25
        '
        Me.btnKANA25.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA25.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA25.ForeColor = System.Drawing.Color.White
        Me.btnKANA25.Location = New System.Drawing.Point(170, 154)
        Me.btnKANA25.Name = "btnKANA25"
        Me.btnKANA25.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA25.TabIndex = 44
        Me.btnKANA25.Text = "ﾉ"
        Me.btnKANA25.UseVisualStyleBackColor = False
        '
        'btnKANA20
        '
        Me.btnKANA20.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA20.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA20.ForeColor = System.Drawing.Color.White
        Me.btnKANA20.Location = New System.Drawing.Point(203, 154)
        Me.btnKANA20.Name = "btnKANA20"
        Me.btnKANA20.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA20.TabIndex = 43
        Me.btnKANA20.Text = "ﾄ"
        Me.btnKANA20.UseVisualStyleBackColor = False
        '
        'btnKANA15
        '
        Me.btnKANA15.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA15.ForeColor = System.Drawing.Color.White
        Me.btnKANA15.Location = New System.Drawing.Point(236, 154)
        Me.btnKANA15.Name = "btnKANA15"
        Me.btnKANA15.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA15.TabIndex = 42
        Me.btnKANA15.Text = "ｿ"
        Me.btnKANA15.UseVisualStyleBackColor = False
        '
        'btnKANA10
        '
        Me.btnKANA10.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA10.ForeColor = System.Drawing.Color.White
        Me.btnKANA10.Location = New System.Drawing.Point(269, 154)
        Me.btnKANA10.Name = "btnKANA10"
        Me.btnKANA10.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA10.TabIndex = 41
        Me.btnKANA10.Text = "ｺ"
        Me.btnKANA10.UseVisualStyleBackColor = False
        '
        'btnKANA05
        '
        Me.btnKANA05.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA05.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA05.ForeColor = System.Drawing.Color.White
        Me.btnKANA05.Location = New System.Drawing.Point(302, 154)
        Me.btnKANA05.Name = "btnKANA05"
        Me.btnKANA05.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA05.TabIndex = 40
        Me.btnKANA05.Text = "ｵ"
        Me.btnKANA05.UseVisualStyleBackColor = False
        '
        'btnKANA49
        '
        Me.btnKANA49.BackColor = System.Drawing.SystemColors.Control
        Me.btnKANA49.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA49.ForeColor = System.Drawing.Color.White
        Me.btnKANA49.Location = New System.Drawing.Point(5, 123)
        Me.btnKANA49.Name = "btnKANA49"
        Me.btnKANA49.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA49.TabIndex = 39
        Me.btnKANA49.UseVisualStyleBackColor = False
        '
        'btnKANA44
        '
        Me.btnKANA44.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA44.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA44.ForeColor = System.Drawing.Color.White
        Me.btnKANA44.Location = New System.Drawing.Point(38, 123)
        Me.btnKANA44.Name = "btnKANA44"
        Me.btnKANA44.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA44.TabIndex = 38
        Me.btnKANA44.Text = "ﾚ"
        Me.btnKANA44.UseVisualStyleBackColor = False
        '
        'btnKANA39
        '
        Me.btnKANA39.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA39.Location = New System.Drawing.Point(71, 123)
        Me.btnKANA39.Name = "btnKANA39"
        Me.btnKANA39.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA39.TabIndex = 37
        Me.btnKANA39.UseVisualStyleBackColor = True
        '
        'btnKANA34
        '
        Me.btnKANA34.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA34.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA34.ForeColor = System.Drawing.Color.White
        Me.btnKANA34.Location = New System.Drawing.Point(104, 123)
        Me.btnKANA34.Name = "btnKANA34"
        Me.btnKANA34.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA34.TabIndex = 36
        Me.btnKANA34.Text = "ﾒ"
        Me.btnKANA34.UseVisualStyleBackColor = False
        '
        'btnKANA29
        '
        Me.btnKANA29.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA29.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA29.ForeColor = System.Drawing.Color.White
        Me.btnKANA29.Location = New System.Drawing.Point(137, 123)
        Me.btnKANA29.Name = "btnKANA29"
        Me.btnKANA29.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA29.TabIndex = 35
        Me.btnKANA29.Text = "ﾍ"
        Me.btnKANA29.UseVisualStyleBackColor = False
        '
        'btnKANA24
        '
        Me.btnKANA24.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA24.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA24.ForeColor = System.Drawing.Color.White
        Me.btnKANA24.Location = New System.Drawing.Point(170, 123)
        Me.btnKANA24.Name = "btnKANA24"
        Me.btnKANA24.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA24.TabIndex = 34
        Me.btnKANA24.Text = "ﾈ"
        Me.btnKANA24.UseVisualStyleBackColor = False
        '
        'btnKANA19
        '
        Me.btnKANA19.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA19.ForeColor = System.Drawing.Color.White
        Me.btnKANA19.Location = New System.Drawing.Point(203, 123)
        Me.btnKANA19.Name = "btnKANA19"
        Me.btnKANA19.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA19.TabIndex = 33
        Me.btnKANA19.Text = "ﾃ"
        Me.btnKANA19.UseVisualStyleBackColor = False
        '
        'btnKANA14
        '
        Me.btnKANA14.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA14.ForeColor = System.Drawing.Color.White
        Me.btnKANA14.Location = New System.Drawing.Point(236, 123)
        Me.btnKANA14.Name = "btnKANA14"
        Me.btnKANA14.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA14.TabIndex = 32
        Me.btnKANA14.Text = "ｾ"
        Me.btnKANA14.UseVisualStyleBackColor = False
        '
        'btnKANA09
        '
        Me.btnKANA09.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA09.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA09.ForeColor = System.Drawing.Color.White
        Me.btnKANA09.Location = New System.Drawing.Point(269, 123)
        Me.btnKANA09.Name = "btnKANA09"
        Me.btnKANA09.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA09.TabIndex = 31
        Me.btnKANA09.Text = "ｹ"
        Me.btnKANA09.UseVisualStyleBackColor = False
        '
        'btnKANA04
        '
        Me.btnKANA04.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA04.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA04.ForeColor = System.Drawing.Color.White
        Me.btnKANA04.Location = New System.Drawing.Point(302, 123)
        Me.btnKANA04.Name = "btnKANA04"
        Me.btnKANA04.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA04.TabIndex = 30
        Me.btnKANA04.Text = "ｴ"
        Me.btnKANA04.UseVisualStyleBackColor = False
        '
        'btnKANA48
        '
        Me.btnKANA48.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA48.Location = New System.Drawing.Point(5, 92)
        Me.btnKANA48.Name = "btnKANA48"
        Me.btnKANA48.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA48.TabIndex = 29
        Me.btnKANA48.UseVisualStyleBackColor = True
        '
        'btnKANA43
        '
        Me.btnKANA43.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA43.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA43.ForeColor = System.Drawing.Color.White
        Me.btnKANA43.Location = New System.Drawing.Point(38, 92)
        Me.btnKANA43.Name = "btnKANA43"
        Me.btnKANA43.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA43.TabIndex = 28
        Me.btnKANA43.Text = "ﾙ"
        Me.btnKANA43.UseVisualStyleBackColor = False
        '
        'btnKANA38
        '
        Me.btnKANA38.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA38.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA38.ForeColor = System.Drawing.Color.White
        Me.btnKANA38.Location = New System.Drawing.Point(71, 92)
        Me.btnKANA38.Name = "btnKANA38"
        Me.btnKANA38.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA38.TabIndex = 27
        Me.btnKANA38.Text = "ﾕ"
        Me.btnKANA38.UseVisualStyleBackColor = False
        '
        'btnKANA33
        '
        Me.btnKANA33.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA33.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA33.ForeColor = System.Drawing.Color.White
        Me.btnKANA33.Location = New System.Drawing.Point(104, 92)
        Me.btnKANA33.Name = "btnKANA33"
        Me.btnKANA33.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA33.TabIndex = 26
        Me.btnKANA33.Text = "ﾑ"
        Me.btnKANA33.UseVisualStyleBackColor = False
        '
        'btnKANA28
        '
        Me.btnKANA28.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA28.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA28.ForeColor = System.Drawing.Color.White
        Me.btnKANA28.Location = New System.Drawing.Point(137, 92)
        Me.btnKANA28.Name = "btnKANA28"
        Me.btnKANA28.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA28.TabIndex = 25
        Me.btnKANA28.Text = "ﾌ"
        Me.btnKANA28.UseVisualStyleBackColor = False
        '
        'btnKANA23
        '
        Me.btnKANA23.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA23.ForeColor = System.Drawing.Color.White
        Me.btnKANA23.Location = New System.Drawing.Point(170, 92)
        Me.btnKANA23.Name = "btnKANA23"
        Me.btnKANA23.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA23.TabIndex = 24
        Me.btnKANA23.Text = "ﾇ"
        Me.btnKANA23.UseVisualStyleBackColor = False
        '
        'btnKANA18
        '
        Me.btnKANA18.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA18.ForeColor = System.Drawing.Color.White
        Me.btnKANA18.Location = New System.Drawing.Point(203, 92)
        Me.btnKANA18.Name = "btnKANA18"
        Me.btnKANA18.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA18.TabIndex = 23
        Me.btnKANA18.Text = "ﾂ"
        Me.btnKANA18.UseVisualStyleBackColor = False
        '
        'btnKANA13
        '
        Me.btnKANA13.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA13.ForeColor = System.Drawing.Color.White
        Me.btnKANA13.Location = New System.Drawing.Point(236, 92)
        Me.btnKANA13.Name = "btnKANA13"
        Me.btnKANA13.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA13.TabIndex = 22
        Me.btnKANA13.Text = "ｽ"
        Me.btnKANA13.UseVisualStyleBackColor = False
        '
        'btnKANA08
        '
        Me.btnKANA08.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA08.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA08.ForeColor = System.Drawing.Color.White
        Me.btnKANA08.Location = New System.Drawing.Point(269, 92)
        Me.btnKANA08.Name = "btnKANA08"
        Me.btnKANA08.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA08.TabIndex = 21
        Me.btnKANA08.Text = "ｸ"
        Me.btnKANA08.UseVisualStyleBackColor = False
        '
        'btnKANA03
        '
        Me.btnKANA03.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA03.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA03.ForeColor = System.Drawing.Color.White
        Me.btnKANA03.Location = New System.Drawing.Point(302, 92)
        Me.btnKANA03.Name = "btnKANA03"
        Me.btnKANA03.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA03.TabIndex = 20
        Me.btnKANA03.Text = "ｳ"
        Me.btnKANA03.UseVisualStyleBackColor = False
        '
        'btnKANA47
        '
        Me.btnKANA47.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA47.Location = New System.Drawing.Point(5, 61)
        Me.btnKANA47.Name = "btnKANA47"
        Me.btnKANA47.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA47.TabIndex = 19
        Me.btnKANA47.UseVisualStyleBackColor = True
        '
        'btnKANA42
        '
        Me.btnKANA42.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA42.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA42.ForeColor = System.Drawing.Color.White
        Me.btnKANA42.Location = New System.Drawing.Point(38, 61)
        Me.btnKANA42.Name = "btnKANA42"
        Me.btnKANA42.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA42.TabIndex = 18
        Me.btnKANA42.Text = "ﾘ"
        Me.btnKANA42.UseVisualStyleBackColor = False
        '
        'btnKANA37
        '
        Me.btnKANA37.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA37.Location = New System.Drawing.Point(71, 61)
        Me.btnKANA37.Name = "btnKANA37"
        Me.btnKANA37.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA37.TabIndex = 17
        Me.btnKANA37.UseVisualStyleBackColor = True
        '
        'btnKANA32
        '
        Me.btnKANA32.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA32.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA32.ForeColor = System.Drawing.Color.White
        Me.btnKANA32.Location = New System.Drawing.Point(104, 61)
        Me.btnKANA32.Name = "btnKANA32"
        Me.btnKANA32.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA32.TabIndex = 16
        Me.btnKANA32.Text = "ﾐ"
        Me.btnKANA32.UseVisualStyleBackColor = False
        '
        'btnKANA27
        '
        Me.btnKANA27.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA27.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA27.ForeColor = System.Drawing.Color.White
        Me.btnKANA27.Location = New System.Drawing.Point(137, 61)
        Me.btnKANA27.Name = "btnKANA27"
        Me.btnKANA27.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA27.TabIndex = 15
        Me.btnKANA27.Text = "ﾋ"
        Me.btnKANA27.UseVisualStyleBackColor = False
        '
        'btnKANA22
        '
        Me.btnKANA22.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA22.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA22.ForeColor = System.Drawing.Color.White
        Me.btnKANA22.Location = New System.Drawing.Point(170, 61)
        Me.btnKANA22.Name = "btnKANA22"
        Me.btnKANA22.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA22.TabIndex = 14
        Me.btnKANA22.Text = "ﾆ"
        Me.btnKANA22.UseVisualStyleBackColor = False
        '
        'btnKANA17
        '
        Me.btnKANA17.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA17.ForeColor = System.Drawing.Color.White
        Me.btnKANA17.Location = New System.Drawing.Point(203, 61)
        Me.btnKANA17.Name = "btnKANA17"
        Me.btnKANA17.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA17.TabIndex = 13
        Me.btnKANA17.Text = "ﾁ"
        Me.btnKANA17.UseVisualStyleBackColor = False
        '
        'btnKANA12
        '
        Me.btnKANA12.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA12.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA12.ForeColor = System.Drawing.Color.White
        Me.btnKANA12.Location = New System.Drawing.Point(236, 61)
        Me.btnKANA12.Name = "btnKANA12"
        Me.btnKANA12.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA12.TabIndex = 12
        Me.btnKANA12.Text = "ｼ"
        Me.btnKANA12.UseVisualStyleBackColor = False
        '
        'btnKANA07
        '
        Me.btnKANA07.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA07.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA07.ForeColor = System.Drawing.Color.White
        Me.btnKANA07.Location = New System.Drawing.Point(269, 61)
        Me.btnKANA07.Name = "btnKANA07"
        Me.btnKANA07.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA07.TabIndex = 11
        Me.btnKANA07.Text = "ｷ"
        Me.btnKANA07.UseVisualStyleBackColor = False
        '
        'btnKANA02
        '
        Me.btnKANA02.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA02.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA02.ForeColor = System.Drawing.Color.White
        Me.btnKANA02.Location = New System.Drawing.Point(302, 61)
        Me.btnKANA02.Name = "btnKANA02"
        Me.btnKANA02.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA02.TabIndex = 10
        Me.btnKANA02.Text = "ｲ"
        Me.btnKANA02.UseVisualStyleBackColor = False
        '
        'btnKANA46
        '
        Me.btnKANA46.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA46.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA46.ForeColor = System.Drawing.Color.White
        Me.btnKANA46.Location = New System.Drawing.Point(5, 30)
        Me.btnKANA46.Name = "btnKANA46"
        Me.btnKANA46.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA46.TabIndex = 9
        Me.btnKANA46.Text = "ﾜ"
        Me.btnKANA46.UseVisualStyleBackColor = False
        '
        'btnKANA41
        '
        Me.btnKANA41.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA41.ForeColor = System.Drawing.Color.White
        Me.btnKANA41.Location = New System.Drawing.Point(38, 30)
        Me.btnKANA41.Name = "btnKANA41"
        Me.btnKANA41.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA41.TabIndex = 8
        Me.btnKANA41.Text = "ﾗ"
        Me.btnKANA41.UseVisualStyleBackColor = False
        '
        'btnKANA36
        '
        Me.btnKANA36.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA36.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA36.ForeColor = System.Drawing.Color.White
        Me.btnKANA36.Location = New System.Drawing.Point(71, 30)
        Me.btnKANA36.Name = "btnKANA36"
        Me.btnKANA36.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA36.TabIndex = 7
        Me.btnKANA36.Text = "ﾔ"
        Me.btnKANA36.UseVisualStyleBackColor = False
        '
        'btnKANA31
        '
        Me.btnKANA31.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA31.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA31.ForeColor = System.Drawing.Color.White
        Me.btnKANA31.Location = New System.Drawing.Point(104, 30)
        Me.btnKANA31.Name = "btnKANA31"
        Me.btnKANA31.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA31.TabIndex = 6
        Me.btnKANA31.Text = "ﾏ"
        Me.btnKANA31.UseVisualStyleBackColor = False
        '
        'btnKANA26
        '
        Me.btnKANA26.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA26.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA26.ForeColor = System.Drawing.Color.White
        Me.btnKANA26.Location = New System.Drawing.Point(137, 30)
        Me.btnKANA26.Name = "btnKANA26"
        Me.btnKANA26.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA26.TabIndex = 5
        Me.btnKANA26.Text = "ﾊ"
        Me.btnKANA26.UseVisualStyleBackColor = False
        '
        'btnKANA21
        '
        Me.btnKANA21.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA21.ForeColor = System.Drawing.Color.White
        Me.btnKANA21.Location = New System.Drawing.Point(170, 30)
        Me.btnKANA21.Name = "btnKANA21"
        Me.btnKANA21.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA21.TabIndex = 4
        Me.btnKANA21.Text = "ﾅ"
        Me.btnKANA21.UseVisualStyleBackColor = False
        '
        'btnKANA16
        '
        Me.btnKANA16.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA16.ForeColor = System.Drawing.Color.White
        Me.btnKANA16.Location = New System.Drawing.Point(203, 30)
        Me.btnKANA16.Name = "btnKANA16"
        Me.btnKANA16.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA16.TabIndex = 3
        Me.btnKANA16.Text = "ﾀ"
        Me.btnKANA16.UseVisualStyleBackColor = False
        '
        'btnKANA11
        '
        Me.btnKANA11.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA11.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA11.ForeColor = System.Drawing.Color.White
        Me.btnKANA11.Location = New System.Drawing.Point(236, 30)
        Me.btnKANA11.Name = "btnKANA11"
        Me.btnKANA11.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA11.TabIndex = 2
        Me.btnKANA11.Text = "ｻ"
        Me.btnKANA11.UseVisualStyleBackColor = False
        '
        'btnKANA06
        '
        Me.btnKANA06.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA06.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA06.ForeColor = System.Drawing.Color.White
        Me.btnKANA06.Location = New System.Drawing.Point(269, 30)
        Me.btnKANA06.Name = "btnKANA06"
        Me.btnKANA06.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA06.TabIndex = 1
        Me.btnKANA06.Text = "ｶ"
        Me.btnKANA06.UseVisualStyleBackColor = False
        '
        'btnKANA01
        '
        Me.btnKANA01.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKANA01.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA01.ForeColor = System.Drawing.Color.White
        Me.btnKANA01.Location = New System.Drawing.Point(302, 30)
        Me.btnKANA01.Name = "btnKANA01"
        Me.btnKANA01.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA01.TabIndex = 0
        Me.btnKANA01.Text = "ｱ"
        Me.btnKANA01.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(426, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 28)
        Me.Label13.TabIndex = 10160
        Me.Label13.Text = "入金"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(532, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 28)
        Me.Label16.TabIndex = 10164
        Me.Label16.Text = "売掛"
        '
        'picURIKAKE_ON
        '
        Me.picURIKAKE_ON.Image = CType(resources.GetObject("picURIKAKE_ON.Image"), System.Drawing.Image)
        Me.picURIKAKE_ON.Location = New System.Drawing.Point(582, 89)
        Me.picURIKAKE_ON.Name = "picURIKAKE_ON"
        Me.picURIKAKE_ON.Size = New System.Drawing.Size(48, 48)
        Me.picURIKAKE_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picURIKAKE_ON.TabIndex = 10163
        Me.picURIKAKE_ON.TabStop = False
        Me.picURIKAKE_ON.Visible = False
        Me.picURIKAKE_ON.WaitOnLoad = True
        '
        'picURIKAKE_OFF
        '
        Me.picURIKAKE_OFF.Image = CType(resources.GetObject("picURIKAKE_OFF.Image"), System.Drawing.Image)
        Me.picURIKAKE_OFF.Location = New System.Drawing.Point(582, 89)
        Me.picURIKAKE_OFF.Name = "picURIKAKE_OFF"
        Me.picURIKAKE_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picURIKAKE_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picURIKAKE_OFF.TabIndex = 10162
        Me.picURIKAKE_OFF.TabStop = False
        '
        'lblREFRESH
        '
        Me.lblREFRESH.BackColor = System.Drawing.Color.Blue
        Me.lblREFRESH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREFRESH.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREFRESH.ForeColor = System.Drawing.Color.White
        Me.lblREFRESH.Location = New System.Drawing.Point(661, 67)
        Me.lblREFRESH.Name = "lblREFRESH"
        Me.lblREFRESH.Size = New System.Drawing.Size(125, 32)
        Me.lblREFRESH.TabIndex = 10166
        Me.lblREFRESH.Text = "自動表示停止"
        Me.lblREFRESH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAKE
        '
        Me.lblKAKE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblKAKE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKE.Location = New System.Drawing.Point(1004, 171)
        Me.lblKAKE.Name = "lblKAKE"
        Me.lblKAKE.Size = New System.Drawing.Size(24, 21)
        Me.lblKAKE.TabIndex = 10167
        Me.lblKAKE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKAKE.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(41, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 28)
        Me.Label19.TabIndex = 10170
        Me.Label19.Text = "当日"
        '
        'picTODAY_ON
        '
        Me.picTODAY_ON.Image = CType(resources.GetObject("picTODAY_ON.Image"), System.Drawing.Image)
        Me.picTODAY_ON.Location = New System.Drawing.Point(89, 89)
        Me.picTODAY_ON.Name = "picTODAY_ON"
        Me.picTODAY_ON.Size = New System.Drawing.Size(48, 48)
        Me.picTODAY_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTODAY_ON.TabIndex = 10169
        Me.picTODAY_ON.TabStop = False
        Me.picTODAY_ON.Visible = False
        Me.picTODAY_ON.WaitOnLoad = True
        '
        'picTODAY_OFF
        '
        Me.picTODAY_OFF.Image = CType(resources.GetObject("picTODAY_OFF.Image"), System.Drawing.Image)
        Me.picTODAY_OFF.Location = New System.Drawing.Point(89, 89)
        Me.picTODAY_OFF.Name = "picTODAY_OFF"
        Me.picTODAY_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picTODAY_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTODAY_OFF.TabIndex = 10168
        Me.picTODAY_OFF.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(141, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 28)
        Me.Label21.TabIndex = 10174
        Me.Label21.Text = "過去"
        '
        'picKAKO_ON
        '
        Me.picKAKO_ON.Image = CType(resources.GetObject("picKAKO_ON.Image"), System.Drawing.Image)
        Me.picKAKO_ON.Location = New System.Drawing.Point(189, 89)
        Me.picKAKO_ON.Name = "picKAKO_ON"
        Me.picKAKO_ON.Size = New System.Drawing.Size(48, 48)
        Me.picKAKO_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKO_ON.TabIndex = 10173
        Me.picKAKO_ON.TabStop = False
        Me.picKAKO_ON.Visible = False
        Me.picKAKO_ON.WaitOnLoad = True
        '
        'picKAKO_OFF
        '
        Me.picKAKO_OFF.Image = CType(resources.GetObject("picKAKO_OFF.Image"), System.Drawing.Image)
        Me.picKAKO_OFF.Location = New System.Drawing.Point(189, 89)
        Me.picKAKO_OFF.Name = "picKAKO_OFF"
        Me.picKAKO_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picKAKO_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKAKO_OFF.TabIndex = 10172
        Me.picKAKO_OFF.TabStop = False
        '
        'lblHYOUI
        '
        Me.lblHYOUI.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblHYOUI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHYOUI.ForeColor = System.Drawing.Color.Black
        Me.lblHYOUI.Location = New System.Drawing.Point(16, 60)
        Me.lblHYOUI.Name = "lblHYOUI"
        Me.lblHYOUI.Size = New System.Drawing.Size(633, 24)
        Me.lblHYOUI.TabIndex = 10180
        Me.lblHYOUI.Text = "調剤負担金　表示条件"
        Me.lblHYOUI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(324, 88)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 28)
        Me.Label23.TabIndex = 10183
        Me.Label23.Text = "未収"
        '
        'picMISYU_ON
        '
        Me.picMISYU_ON.Image = CType(resources.GetObject("picMISYU_ON.Image"), System.Drawing.Image)
        Me.picMISYU_ON.Location = New System.Drawing.Point(374, 89)
        Me.picMISYU_ON.Name = "picMISYU_ON"
        Me.picMISYU_ON.Size = New System.Drawing.Size(48, 48)
        Me.picMISYU_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMISYU_ON.TabIndex = 10182
        Me.picMISYU_ON.TabStop = False
        Me.picMISYU_ON.WaitOnLoad = True
        '
        'picMISYU_OFF
        '
        Me.picMISYU_OFF.Image = CType(resources.GetObject("picMISYU_OFF.Image"), System.Drawing.Image)
        Me.picMISYU_OFF.Location = New System.Drawing.Point(374, 89)
        Me.picMISYU_OFF.Name = "picMISYU_OFF"
        Me.picMISYU_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picMISYU_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMISYU_OFF.TabIndex = 10181
        Me.picMISYU_OFF.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(343, 112)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 28)
        Me.Label22.TabIndex = 10184
        Me.Label22.Text = "金"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(445, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 28)
        Me.Label14.TabIndex = 10161
        Me.Label14.Text = "済"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(551, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 28)
        Me.Label15.TabIndex = 10165
        Me.Label15.Text = "済"
        '
        'txtFOCUS
        '
        Me.txtFOCUS.BackColor = System.Drawing.Color.White
        Me.txtFOCUS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOCUS.Location = New System.Drawing.Point(857, 712)
        Me.txtFOCUS.Name = "txtFOCUS"
        Me.txtFOCUS.Size = New System.Drawing.Size(141, 19)
        Me.txtFOCUS.TabIndex = 0
        '
        'lblSELKENSU
        '
        Me.lblSELKENSU.BackColor = System.Drawing.Color.White
        Me.lblSELKENSU.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSELKENSU.Image = CType(resources.GetObject("lblSELKENSU.Image"), System.Drawing.Image)
        Me.lblSELKENSU.Location = New System.Drawing.Point(1013, 522)
        Me.lblSELKENSU.Name = "lblSELKENSU"
        Me.lblSELKENSU.Size = New System.Drawing.Size(61, 82)
        Me.lblSELKENSU.TabIndex = 10187
        Me.lblSELKENSU.Text = "1"
        Me.lblSELKENSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSELKENSU.Visible = False
        '
        'picJYOEN0_ON
        '
        Me.picJYOEN0_ON.Image = CType(resources.GetObject("picJYOEN0_ON.Image"), System.Drawing.Image)
        Me.picJYOEN0_ON.Location = New System.Drawing.Point(1030, 133)
        Me.picJYOEN0_ON.Name = "picJYOEN0_ON"
        Me.picJYOEN0_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN0_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN0_ON.TabIndex = 10189
        Me.picJYOEN0_ON.TabStop = False
        Me.picJYOEN0_ON.Visible = False
        Me.picJYOEN0_ON.WaitOnLoad = True
        '
        'picJYOKEN0_OFF
        '
        Me.picJYOKEN0_OFF.Image = CType(resources.GetObject("picJYOKEN0_OFF.Image"), System.Drawing.Image)
        Me.picJYOKEN0_OFF.Location = New System.Drawing.Point(1030, 133)
        Me.picJYOKEN0_OFF.Name = "picJYOKEN0_OFF"
        Me.picJYOKEN0_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOKEN0_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOKEN0_OFF.TabIndex = 10188
        Me.picJYOKEN0_OFF.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(1020, 99)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 24)
        Me.Label25.TabIndex = 10190
        Me.Label25.Text = "患者番号"
        '
        'btnREFRESH
        '
        Me.btnREFRESH.BackColor = System.Drawing.Color.Tomato
        Me.btnREFRESH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnREFRESH.Location = New System.Drawing.Point(792, 67)
        Me.btnREFRESH.Name = "btnREFRESH"
        Me.btnREFRESH.Size = New System.Drawing.Size(75, 66)
        Me.btnREFRESH.TabIndex = 10191
        Me.btnREFRESH.Text = "最 新" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表 示"
        Me.btnREFRESH.UseVisualStyleBackColor = False
        '
        'pnlMEMOMSG
        '
        Me.pnlMEMOMSG.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlMEMOMSG.Controls.Add(Me.lblEND)
        Me.pnlMEMOMSG.Controls.Add(Me.Label27)
        Me.pnlMEMOMSG.Controls.Add(Me.lblMEMO)
        Me.pnlMEMOMSG.Location = New System.Drawing.Point(1010, 706)
        Me.pnlMEMOMSG.Name = "pnlMEMOMSG"
        Me.pnlMEMOMSG.Size = New System.Drawing.Size(342, 104)
        Me.pnlMEMOMSG.TabIndex = 10199
        Me.pnlMEMOMSG.Visible = False
        '
        'lblEND
        '
        Me.lblEND.BackColor = System.Drawing.Color.Red
        Me.lblEND.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEND.ForeColor = System.Drawing.Color.White
        Me.lblEND.Location = New System.Drawing.Point(320, 4)
        Me.lblEND.Name = "lblEND"
        Me.lblEND.Size = New System.Drawing.Size(15, 15)
        Me.lblEND.TabIndex = 10197
        Me.lblEND.Text = "X"
        Me.lblEND.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(3, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 20)
        Me.Label27.TabIndex = 10196
        Me.Label27.Text = "MEMO"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMEMO
        '
        Me.lblMEMO.BackColor = System.Drawing.Color.White
        Me.lblMEMO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMEMO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMEMO.Location = New System.Drawing.Point(3, 22)
        Me.lblMEMO.Name = "lblMEMO"
        Me.lblMEMO.Size = New System.Drawing.Size(336, 79)
        Me.lblMEMO.TabIndex = 10195
        Me.lblMEMO.Text = "Label27" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aaaaaaaa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aaaaaaaa"
        '
        'timMEMO
        '
        Me.timMEMO.Interval = 5000
        '
        'picSANT_OFF
        '
        Me.picSANT_OFF.Image = CType(resources.GetObject("picSANT_OFF.Image"), System.Drawing.Image)
        Me.picSANT_OFF.Location = New System.Drawing.Point(754, 712)
        Me.picSANT_OFF.Name = "picSANT_OFF"
        Me.picSANT_OFF.Size = New System.Drawing.Size(32, 32)
        Me.picSANT_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSANT_OFF.TabIndex = 10200
        Me.picSANT_OFF.TabStop = False
        Me.picSANT_OFF.Visible = False
        '
        'picSANT_ON
        '
        Me.picSANT_ON.Image = CType(resources.GetObject("picSANT_ON.Image"), System.Drawing.Image)
        Me.picSANT_ON.Location = New System.Drawing.Point(792, 712)
        Me.picSANT_ON.Name = "picSANT_ON"
        Me.picSANT_ON.Size = New System.Drawing.Size(32, 32)
        Me.picSANT_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSANT_ON.TabIndex = 10201
        Me.picSANT_ON.TabStop = False
        Me.picSANT_ON.Visible = False
        '
        'btnICHIBU
        '
        Me.btnICHIBU.BackColor = System.Drawing.Color.YellowGreen
        Me.btnICHIBU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnICHIBU.Location = New System.Drawing.Point(1220, 505)
        Me.btnICHIBU.Name = "btnICHIBU"
        Me.btnICHIBU.Size = New System.Drawing.Size(120, 60)
        Me.btnICHIBU.TabIndex = 10202
        Me.btnICHIBU.Text = "一部入金"
        Me.btnICHIBU.UseVisualStyleBackColor = False
        '
        'btnMEMO
        '
        Me.btnMEMO.BackColor = System.Drawing.Color.AliceBlue
        Me.btnMEMO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMEMO.Image = CType(resources.GetObject("btnMEMO.Image"), System.Drawing.Image)
        Me.btnMEMO.Location = New System.Drawing.Point(1088, 505)
        Me.btnMEMO.Name = "btnMEMO"
        Me.btnMEMO.Size = New System.Drawing.Size(120, 60)
        Me.btnMEMO.TabIndex = 10203
        Me.btnMEMO.UseVisualStyleBackColor = False
        Me.btnMEMO.Visible = False
        '
        'lblKOSIN
        '
        Me.lblKOSIN.BackColor = System.Drawing.Color.Red
        Me.lblKOSIN.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOSIN.ForeColor = System.Drawing.Color.White
        Me.lblKOSIN.Location = New System.Drawing.Point(1013, 63)
        Me.lblKOSIN.Name = "lblKOSIN"
        Me.lblKOSIN.Size = New System.Drawing.Size(9, 9)
        Me.lblKOSIN.TabIndex = 10204
        Me.lblKOSIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKOSIN.Visible = False
        '
        'timJIDOU
        '
        Me.timJIDOU.Interval = 20000
        '
        'pnlSELF_MODE
        '
        Me.pnlSELF_MODE.BackColor = System.Drawing.Color.LightCyan
        Me.pnlSELF_MODE.Controls.Add(Me.PictureBox3)
        Me.pnlSELF_MODE.Controls.Add(Me.picUKETSUKE)
        Me.pnlSELF_MODE.Controls.Add(Me.picBC_READER)
        Me.pnlSELF_MODE.Controls.Add(Me.lblYOBIDASHI)
        Me.pnlSELF_MODE.Controls.Add(Me.Panel5)
        Me.pnlSELF_MODE.Controls.Add(Me.lblGUIDE)
        Me.pnlSELF_MODE.Location = New System.Drawing.Point(0, 0)
        Me.pnlSELF_MODE.Name = "pnlSELF_MODE"
        Me.pnlSELF_MODE.Size = New System.Drawing.Size(200, 80)
        Me.pnlSELF_MODE.TabIndex = 10317
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(580, 384)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(218, 178)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 4345
        Me.PictureBox3.TabStop = False
        '
        'picUKETSUKE
        '
        Me.picUKETSUKE.BackColor = System.Drawing.Color.White
        Me.picUKETSUKE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picUKETSUKE.Location = New System.Drawing.Point(159, 255)
        Me.picUKETSUKE.Name = "picUKETSUKE"
        Me.picUKETSUKE.Size = New System.Drawing.Size(400, 435)
        Me.picUKETSUKE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picUKETSUKE.TabIndex = 4344
        Me.picUKETSUKE.TabStop = False
        '
        'picBC_READER
        '
        Me.picBC_READER.BackColor = System.Drawing.Color.White
        Me.picBC_READER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBC_READER.Location = New System.Drawing.Point(816, 255)
        Me.picBC_READER.Name = "picBC_READER"
        Me.picBC_READER.Size = New System.Drawing.Size(400, 435)
        Me.picBC_READER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBC_READER.TabIndex = 4343
    End Sub

End Class
