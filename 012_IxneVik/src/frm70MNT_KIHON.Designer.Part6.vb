Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'Label229
        '
        Label229.Size = New System.Drawing.Size(150, 30)
        Label229.TabIndex = 95
        Label229.Text = "テンキー表示"
        Label229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Label44.BackColor = System.Drawing.Color.DarkOliveGreen
        Label44.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label44.ForeColor = System.Drawing.Color.White
        Label44.Location = New System.Drawing.Point(70, 30)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(300, 28)
        Label44.TabIndex = 85
        Label44.Text = "レジ接続機器"
        Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.BackColor = System.Drawing.Color.Transparent
        Label24.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label24.ForeColor = System.Drawing.Color.Black
        Label24.Location = New System.Drawing.Point(262, 202)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(220, 23)
        Label24.TabIndex = 70
        Label24.Text = "０：接続しない　１：接続する"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.BackColor = System.Drawing.Color.Transparent
        Label22.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label22.ForeColor = System.Drawing.Color.Black
        Label22.Location = New System.Drawing.Point(262, 74)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(220, 23)
        Label22.TabIndex = 68
        Label22.Text = "０：接続しない　１：接続する"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.BackColor = System.Drawing.Color.OliveDrab
        Label19.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label19.ForeColor = System.Drawing.Color.White
        Label19.Location = New System.Drawing.Point(70, 70)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(150, 30)
        Label19.TabIndex = 66
        Label19.Text = "レシートプリンター"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Label20.BackColor = System.Drawing.Color.OliveDrab
        Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label20.ForeColor = System.Drawing.Color.White
        Label20.Location = New System.Drawing.Point(70, 198)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(150, 30)
        Label20.TabIndex = 64
        Label20.Text = "サブディスプレイ"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label230
        '
        Label230.AutoSize = True
        Label230.BackColor = System.Drawing.Color.Transparent
        Label230.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label230.ForeColor = System.Drawing.Color.Black
        Label230.Location = New System.Drawing.Point(252, 104)
        Label230.Name = "Label230"
        Label230.Size = New System.Drawing.Size(268, 18)
        Label230.TabIndex = 97
        Label230.Text = "（ タッチパネルの時「する」にしてください ）"
        Label230.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage04
        '
        TabPage04.Controls.Add(GroupBox2)
        TabPage04.Controls.Add(GroupBox1)
        TabPage04.Controls.Add(Label236)
        TabPage04.Location = New System.Drawing.Point(4, 60)
        TabPage04.Name = "TabPage04"
        TabPage04.Size = New System.Drawing.Size(1332, 485)
        TabPage04.TabIndex = 11
        TabPage04.Text = "■精算レポート"
        TabPage04.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(chkREPO8URIKAKE)
        GroupBox2.Controls.Add(chkREPO8NYUSYUTSU)
        GroupBox2.Controls.Add(chkREPO8ARIDAKA)
        GroupBox2.Controls.Add(chkREPO8TANPIN)
        GroupBox2.Controls.Add(chkREPO8ARIDAKA2)
        GroupBox2.Controls.Add(Label294)
        GroupBox2.Controls.Add(Label252)
        GroupBox2.Controls.Add(Label287)
        GroupBox2.Controls.Add(Label285)
        GroupBox2.Controls.Add(Label271)
        GroupBox2.Controls.Add(chkREPO9)
        GroupBox2.Controls.Add(chkREPO8)
        GroupBox2.Controls.Add(Label115)
        GroupBox2.Controls.Add(Label117)
        GroupBox2.Location = New System.Drawing.Point(788, 55)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(507, 414)
        GroupBox2.TabIndex = 112
        GroupBox2.TabStop = False
        GroupBox2.Text = "A４印刷"
        '
        'chkREPO8URIKAKE
        '
        chkREPO8URIKAKE.AutoSize = True
        chkREPO8URIKAKE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO8URIKAKE.Location = New System.Drawing.Point(200, 125)
        chkREPO8URIKAKE.Name = "chkREPO8URIKAKE"
        chkREPO8URIKAKE.Size = New System.Drawing.Size(63, 22)
        chkREPO8URIKAKE.TabIndex = 135
        chkREPO8URIKAKE.Text = "しない"
        chkREPO8URIKAKE.UseVisualStyleBackColor = True
        '
        'chkREPO8NYUSYUTSU
        '
        chkREPO8NYUSYUTSU.AutoSize = True
        chkREPO8NYUSYUTSU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO8NYUSYUTSU.Location = New System.Drawing.Point(200, 104)
        chkREPO8NYUSYUTSU.Name = "chkREPO8NYUSYUTSU"
        chkREPO8NYUSYUTSU.Size = New System.Drawing.Size(63, 22)
        chkREPO8NYUSYUTSU.TabIndex = 133
        chkREPO8NYUSYUTSU.Text = "しない"
        chkREPO8NYUSYUTSU.UseVisualStyleBackColor = True
        '
        'chkREPO8ARIDAKA
        '
        chkREPO8ARIDAKA.AutoSize = True
        chkREPO8ARIDAKA.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO8ARIDAKA.Location = New System.Drawing.Point(200, 62)
        chkREPO8ARIDAKA.Name = "chkREPO8ARIDAKA"
        chkREPO8ARIDAKA.Size = New System.Drawing.Size(63, 22)
        chkREPO8ARIDAKA.TabIndex = 131
        chkREPO8ARIDAKA.Text = "しない"
        chkREPO8ARIDAKA.UseVisualStyleBackColor = True
        '
        'chkREPO8TANPIN
        '
        chkREPO8TANPIN.AutoSize = True
        chkREPO8TANPIN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO8TANPIN.Location = New System.Drawing.Point(200, 83)
        chkREPO8TANPIN.Name = "chkREPO8TANPIN"
        chkREPO8TANPIN.Size = New System.Drawing.Size(63, 22)
        chkREPO8TANPIN.TabIndex = 129
        chkREPO8TANPIN.Text = "しない"
        chkREPO8TANPIN.UseVisualStyleBackColor = True
        '
        'chkREPO8ARIDAKA2
        '
        chkREPO8ARIDAKA2.AutoSize = True
        chkREPO8ARIDAKA2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO8ARIDAKA2.Location = New System.Drawing.Point(435, 62)
        chkREPO8ARIDAKA2.Name = "chkREPO8ARIDAKA2"
        chkREPO8ARIDAKA2.Size = New System.Drawing.Size(63, 22)
        chkREPO8ARIDAKA2.TabIndex = 137
        chkREPO8ARIDAKA2.Text = "しない"
        chkREPO8ARIDAKA2.UseVisualStyleBackColor = True
        '
        'Label294
        '
        Label294.AutoSize = True
        Label294.BackColor = System.Drawing.Color.Transparent
        Label294.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label294.ForeColor = System.Drawing.Color.Black
        Label294.Location = New System.Drawing.Point(285, 64)
        Label294.Name = "Label294"
        Label294.Size = New System.Drawing.Size(104, 18)
        Label294.TabIndex = 138
        Label294.Text = "・銀行入金の印字"
        Label294.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label252
        '
        Label252.AutoSize = True
        Label252.BackColor = System.Drawing.Color.Transparent
        Label252.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label252.ForeColor = System.Drawing.Color.Black
        Label252.Location = New System.Drawing.Point(45, 127)
        Label252.Name = "Label252"
        Label252.Size = New System.Drawing.Size(128, 18)
        Label252.TabIndex = 136
        Label252.Text = "・本日の売掛金の印刷"
        Label252.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label287
        '
        Label287.AutoSize = True
        Label287.BackColor = System.Drawing.Color.Transparent
        Label287.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label287.ForeColor = System.Drawing.Color.Black
        Label287.Location = New System.Drawing.Point(45, 106)
        Label287.Name = "Label287"
        Label287.Size = New System.Drawing.Size(145, 18)
        Label287.TabIndex = 134
        Label287.Text = "・収入/支出を分けて印字"
        Label287.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label285
        '
        Label285.AutoSize = True
        Label285.BackColor = System.Drawing.Color.Transparent
        Label285.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label285.ForeColor = System.Drawing.Color.Black
        Label285.Location = New System.Drawing.Point(45, 64)
        Label285.Name = "Label285"
        Label285.Size = New System.Drawing.Size(128, 18)
        Label285.TabIndex = 132
        Label285.Text = "・現金在高伝票の印字"
        Label285.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label271
        '
        Label271.AutoSize = True
        Label271.BackColor = System.Drawing.Color.Transparent
        Label271.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label271.ForeColor = System.Drawing.Color.Black
        Label271.Location = New System.Drawing.Point(45, 85)
        Label271.Name = "Label271"
        Label271.Size = New System.Drawing.Size(104, 18)
        Label271.TabIndex = 130
        Label271.Text = "・単品売上の印字"
        Label271.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO9
        '
        chkREPO9.AutoSize = True
        chkREPO9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO9.Location = New System.Drawing.Point(172, 155)
        chkREPO9.Name = "chkREPO9"
        chkREPO9.Size = New System.Drawing.Size(59, 27)
        chkREPO9.TabIndex = 105
        chkREPO9.Text = "する"
        chkREPO9.UseVisualStyleBackColor = True
        '
        'chkREPO8
        '
        chkREPO8.AutoSize = True
        chkREPO8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO8.Location = New System.Drawing.Point(172, 32)
        chkREPO8.Name = "chkREPO8"
        chkREPO8.Size = New System.Drawing.Size(59, 27)
        chkREPO8.TabIndex = 101
        chkREPO8.Text = "する"
        chkREPO8.UseVisualStyleBackColor = True
        '
        'Label115
        '
        Label115.BackColor = System.Drawing.Color.OliveDrab
        Label115.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label115.ForeColor = System.Drawing.Color.White
        Label115.Location = New System.Drawing.Point(24, 154)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(130, 30)
        Label115.TabIndex = 99
        Label115.Text = "店舗会計明細"
        Label115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label117
        '
        Label117.BackColor = System.Drawing.Color.OliveDrab
        Label117.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label117.ForeColor = System.Drawing.Color.White
        Label117.Location = New System.Drawing.Point(24, 31)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(130, 30)
        Label117.TabIndex = 97
        Label117.Text = "レジ集計表 A4"
        Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Label336)
        GroupBox1.Controls.Add(chkREPO1TKBN4)
        GroupBox1.Controls.Add(chkREPO2K)
        GroupBox1.Controls.Add(Label292)
        GroupBox1.Controls.Add(chkREPO1TKBN3)
        GroupBox1.Controls.Add(Label272)
        GroupBox1.Controls.Add(chkREPO2B)
        GroupBox1.Controls.Add(Label188)
        GroupBox1.Controls.Add(Label165)
        GroupBox1.Controls.Add(chkREPO1TKBN2)
        GroupBox1.Controls.Add(Label164)
        GroupBox1.Controls.Add(chkREPO1TKBN1)
        GroupBox1.Controls.Add(cmbREPO1H)
        GroupBox1.Controls.Add(cmbREPO1T)
        GroupBox1.Controls.Add(Label163)
        GroupBox1.Controls.Add(Label162)
        GroupBox1.Controls.Add(chkREPO3Z)
        GroupBox1.Controls.Add(chkREPO2Z)
        GroupBox1.Controls.Add(Label111)
        GroupBox1.Controls.Add(Label112)
        GroupBox1.Controls.Add(chkREPO7)
        GroupBox1.Controls.Add(chkREPO6)
        GroupBox1.Controls.Add(chkREPO5)
        GroupBox1.Controls.Add(chkREPO4)
        GroupBox1.Controls.Add(chkREPO3)
        GroupBox1.Controls.Add(chkREPO2)
        GroupBox1.Controls.Add(Label239)
        GroupBox1.Controls.Add(Label237)
        GroupBox1.Controls.Add(Label238)
        GroupBox1.Controls.Add(chkREPO1)
        GroupBox1.Controls.Add(Label232)
        GroupBox1.Controls.Add(Label233)
        GroupBox1.Controls.Add(Label234)
        GroupBox1.Controls.Add(Label235)
        GroupBox1.Controls.Add(Label335)
        GroupBox1.Location = New System.Drawing.Point(40, 55)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(735, 414)
        GroupBox1.TabIndex = 111
        GroupBox1.TabStop = False
        GroupBox1.Text = "レシート印刷"
        '
        'Label336
        '
        Label336.AutoSize = True
        Label336.BackColor = System.Drawing.Color.Transparent
        Label336.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label336.ForeColor = System.Drawing.Color.Black
        Label336.Location = New System.Drawing.Point(247, 118)
        Label336.Name = "Label336"
        Label336.Size = New System.Drawing.Size(84, 17)
        Label336.TabIndex = 4359
        Label336.Text = "(当日過去返金)"
        Label336.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO1TKBN4
        '
        chkREPO1TKBN4.AutoSize = True
        chkREPO1TKBN4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO1TKBN4.Location = New System.Drawing.Point(647, 60)
        chkREPO1TKBN4.Name = "chkREPO1TKBN4"
        chkREPO1TKBN4.Size = New System.Drawing.Size(71, 21)
        chkREPO1TKBN4.TabIndex = 4357
        chkREPO1TKBN4.Text = "分けない"
        chkREPO1TKBN4.UseVisualStyleBackColor = True
        '
        'chkREPO2K
        '
        chkREPO2K.AutoSize = True
        chkREPO2K.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO2K.Location = New System.Drawing.Point(314, 183)
        chkREPO2K.Name = "chkREPO2K"
        chkREPO2K.Size = New System.Drawing.Size(111, 22)
        chkREPO2K.TabIndex = 4356
        chkREPO2K.Text = "売上件数を表示"
        chkREPO2K.UseVisualStyleBackColor = True
        '
        'Label292
        '
        Label292.BackColor = System.Drawing.Color.OliveDrab
        Label292.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label292.ForeColor = System.Drawing.Color.White
        Label292.Location = New System.Drawing.Point(247, 180)
        Label292.Name = "Label292"
        Label292.Size = New System.Drawing.Size(57, 25)
        Label292.TabIndex = 4355
        Label292.Text = "調剤件数"
        Label292.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO1TKBN3
        '
        chkREPO1TKBN3.AutoSize = True
        chkREPO1TKBN3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO1TKBN3.Location = New System.Drawing.Point(395, 100)
        chkREPO1TKBN3.Name = "chkREPO1TKBN3"
        chkREPO1TKBN3.Size = New System.Drawing.Size(71, 21)
        chkREPO1TKBN3.TabIndex = 4354
        chkREPO1TKBN3.Text = "分けない"
        chkREPO1TKBN3.UseVisualStyleBackColor = True
        '
        'Label272
        '
        Label272.AutoSize = True
        Label272.BackColor = System.Drawing.Color.Transparent
        Label272.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label272.ForeColor = System.Drawing.Color.Black
        Label272.Location = New System.Drawing.Point(247, 102)
        Label272.Name = "Label272"
        Label272.Size = New System.Drawing.Size(140, 17)
        Label272.TabIndex = 4353
        Label272.Text = "取引別部門別の負担金集計"
        Label272.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO2B
        '
        chkREPO2B.AutoSize = True
        chkREPO2B.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO2B.Location = New System.Drawing.Point(494, 153)
        chkREPO2B.Name = "chkREPO2B"
        chkREPO2B.Size = New System.Drawing.Size(63, 22)
        chkREPO2B.TabIndex = 4351
        chkREPO2B.Text = "分ける"
        chkREPO2B.UseVisualStyleBackColor = True
        '
        'Label188
        '
        Label188.BackColor = System.Drawing.Color.OliveDrab
        Label188.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label188.ForeColor = System.Drawing.Color.White
        Label188.Location = New System.Drawing.Point(427, 150)
        Label188.Name = "Label188"
        Label188.Size = New System.Drawing.Size(57, 25)
        Label188.TabIndex = 4350
        Label188.Text = "調剤部門"
        Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label165
        '
        Label165.AutoSize = True
        Label165.BackColor = System.Drawing.Color.Transparent
        Label165.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label165.ForeColor = System.Drawing.Color.Black
        Label165.Location = New System.Drawing.Point(247, 82)
        Label165.Name = "Label165"
        Label165.Size = New System.Drawing.Size(128, 17)
        Label165.TabIndex = 4349
        Label165.Text = "回収(過去)・返金の部門"
        Label165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO1TKBN2
        '
        chkREPO1TKBN2.AutoSize = True
        chkREPO1TKBN2.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO1TKBN2.Location = New System.Drawing.Point(395, 80)
        chkREPO1TKBN2.Name = "chkREPO1TKBN2"
        chkREPO1TKBN2.Size = New System.Drawing.Size(71, 21)
        chkREPO1TKBN2.TabIndex = 4348
        chkREPO1TKBN2.Text = "分けない"
        chkREPO1TKBN2.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Label164.AutoSize = True
        Label164.BackColor = System.Drawing.Color.Transparent
        Label164.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label164.ForeColor = System.Drawing.Color.Black
        Label164.Location = New System.Drawing.Point(247, 62)
        Label164.Name = "Label164"
        Label164.Size = New System.Drawing.Size(95, 17)
        Label164.TabIndex = 128
        Label164.Text = "未収金回収(過去)"
        Label164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO1TKBN1
        '
        chkREPO1TKBN1.AutoSize = True
        chkREPO1TKBN1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO1TKBN1.Location = New System.Drawing.Point(395, 60)
        chkREPO1TKBN1.Name = "chkREPO1TKBN1"
        chkREPO1TKBN1.Size = New System.Drawing.Size(71, 21)
        chkREPO1TKBN1.TabIndex = 127
        chkREPO1TKBN1.Text = "分けない"
        chkREPO1TKBN1.UseVisualStyleBackColor = True
        '
        'cmbREPO1H
        '
        cmbREPO1H.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cmbREPO1H.FormattingEnabled = True
        cmbREPO1H.Location = New System.Drawing.Point(535, 30)
        cmbREPO1H.Name = "cmbREPO1H"
        cmbREPO1H.Size = New System.Drawing.Size(96, 26)
        cmbREPO1H.TabIndex = 126
        '
        'cmbREPO1T
        '
        cmbREPO1T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cmbREPO1T.FormattingEnabled = True
        cmbREPO1T.Location = New System.Drawing.Point(336, 30)
        cmbREPO1T.Name = "cmbREPO1T"
        cmbREPO1T.Size = New System.Drawing.Size(96, 26)
        cmbREPO1T.TabIndex = 125
        '
        'Label163
        '
        Label163.BackColor = System.Drawing.Color.OliveDrab
        Label163.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label163.ForeColor = System.Drawing.Color.White
        Label163.Location = New System.Drawing.Point(447, 30)
        Label163.Name = "Label163"
        Label163.Size = New System.Drawing.Size(82, 26)
        Label163.TabIndex = 119
        Label163.Text = "取引別保険別"
        Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label162
        '
        Label162.BackColor = System.Drawing.Color.OliveDrab
        Label162.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label162.ForeColor = System.Drawing.Color.White
        Label162.Location = New System.Drawing.Point(247, 30)
        Label162.Name = "Label162"
        Label162.Size = New System.Drawing.Size(82, 26)
        Label162.TabIndex = 117
        Label162.Text = "取引別部門別"
        Label162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO3Z
        '
        chkREPO3Z.AutoSize = True
        chkREPO3Z.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO3Z.Location = New System.Drawing.Point(314, 229)
        chkREPO3Z.Name = "chkREPO3Z"
        chkREPO3Z.Size = New System.Drawing.Size(51, 22)
        chkREPO3Z.TabIndex = 114
        chkREPO3Z.Text = "含む"
        chkREPO3Z.UseVisualStyleBackColor = True
        '
        'chkREPO2Z
        '
        chkREPO2Z.AutoSize = True
        chkREPO2Z.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO2Z.Location = New System.Drawing.Point(314, 154)
        chkREPO2Z.Name = "chkREPO2Z"
        chkREPO2Z.Size = New System.Drawing.Size(51, 22)
        chkREPO2Z.TabIndex = 113
        chkREPO2Z.Text = "含む"
        chkREPO2Z.UseVisualStyleBackColor = True
        '
        'Label111
        '
        Label111.BackColor = System.Drawing.Color.OliveDrab
        Label111.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label111.ForeColor = System.Drawing.Color.White
        Label111.Location = New System.Drawing.Point(247, 151)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(57, 25)
        Label111.TabIndex = 112
        Label111.Text = "消費税"
        Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label112
        '
        Label112.BackColor = System.Drawing.Color.OliveDrab
        Label112.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label112.ForeColor = System.Drawing.Color.White
        Label112.Location = New System.Drawing.Point(247, 226)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(57, 30)
        Label112.TabIndex = 111
        Label112.Text = "消費税"
        Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO7
        '
        chkREPO7.AutoSize = True
        chkREPO7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO7.Location = New System.Drawing.Point(172, 366)
        chkREPO7.Name = "chkREPO7"
        chkREPO7.Size = New System.Drawing.Size(59, 27)
        chkREPO7.TabIndex = 110
        chkREPO7.Text = "する"
        chkREPO7.UseVisualStyleBackColor = True
        '
        'chkREPO6
        '
        chkREPO6.AutoSize = True
        chkREPO6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO6.Location = New System.Drawing.Point(172, 331)
        chkREPO6.Name = "chkREPO6"
        chkREPO6.Size = New System.Drawing.Size(59, 27)
        chkREPO6.TabIndex = 109
        chkREPO6.Text = "する"
        chkREPO6.UseVisualStyleBackColor = True
        '
        'chkREPO5
        '
        chkREPO5.AutoSize = True
        chkREPO5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO5.Location = New System.Drawing.Point(172, 296)
        chkREPO5.Name = "chkREPO5"
        chkREPO5.Size = New System.Drawing.Size(59, 27)
        chkREPO5.TabIndex = 108
        chkREPO5.Text = "する"
        chkREPO5.UseVisualStyleBackColor = True
        '
        'chkREPO4
        '
        chkREPO4.AutoSize = True
        chkREPO4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO4.Location = New System.Drawing.Point(172, 261)
        chkREPO4.Name = "chkREPO4"
        chkREPO4.Size = New System.Drawing.Size(59, 27)
        chkREPO4.TabIndex = 107
        chkREPO4.Text = "する"
        chkREPO4.UseVisualStyleBackColor = True
        '
        'chkREPO3
        '
        chkREPO3.AutoSize = True
        chkREPO3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO3.Location = New System.Drawing.Point(172, 226)
        chkREPO3.Name = "chkREPO3"
        chkREPO3.Size = New System.Drawing.Size(59, 27)
        chkREPO3.TabIndex = 106
        chkREPO3.Text = "する"
        chkREPO3.UseVisualStyleBackColor = True
        '
        'chkREPO2
        '
        chkREPO2.AutoSize = True
        chkREPO2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO2.Location = New System.Drawing.Point(172, 151)
        chkREPO2.Name = "chkREPO2"
        chkREPO2.Size = New System.Drawing.Size(59, 27)
        chkREPO2.TabIndex = 105
        chkREPO2.Text = "する"
        chkREPO2.UseVisualStyleBackColor = True
        '
        'Label239
        '
        Label239.BackColor = System.Drawing.Color.OliveDrab
        Label239.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label239.ForeColor = System.Drawing.Color.White
        Label239.Location = New System.Drawing.Point(23, 365)
        Label239.Name = "Label239"
        Label239.Size = New System.Drawing.Size(130, 30)
        Label239.TabIndex = 104
        Label239.Text = "ジャーナル"
        Label239.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label237
        '
        Label237.BackColor = System.Drawing.Color.OliveDrab
        Label237.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label237.ForeColor = System.Drawing.Color.White
        Label237.Location = New System.Drawing.Point(23, 330)
        Label237.Name = "Label237"
        Label237.Size = New System.Drawing.Size(130, 30)
        Label237.TabIndex = 103
        Label237.Text = "ポイント状況"
        Label237.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label238
        '
        Label238.BackColor = System.Drawing.Color.OliveDrab
        Label238.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label238.ForeColor = System.Drawing.Color.White
        Label238.Location = New System.Drawing.Point(23, 295)
        Label238.Name = "Label238"
        Label238.Size = New System.Drawing.Size(130, 30)
        Label238.TabIndex = 102
        Label238.Text = "割引・値引"
        Label238.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkREPO1
        '
        chkREPO1.AutoSize = True
        chkREPO1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkREPO1.Location = New System.Drawing.Point(172, 32)
        chkREPO1.Name = "chkREPO1"
        chkREPO1.Size = New System.Drawing.Size(59, 27)
        chkREPO1.TabIndex = 101
        chkREPO1.Text = "する"
        chkREPO1.UseVisualStyleBackColor = True
        '
        'Label232
        '
        Label232.BackColor = System.Drawing.Color.OliveDrab
        Label232.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label232.ForeColor = System.Drawing.Color.White
        Label232.Location = New System.Drawing.Point(24, 260)
        Label232.Name = "Label232"
        Label232.Size = New System.Drawing.Size(130, 30)
        Label232.TabIndex = 100
        Label232.Text = "時間帯売上"
        Label232.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label233
        '
        Label233.BackColor = System.Drawing.Color.OliveDrab
        Label233.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label233.ForeColor = System.Drawing.Color.White
        Label233.Location = New System.Drawing.Point(24, 150)
        Label233.Name = "Label233"
        Label233.Size = New System.Drawing.Size(130, 30)
        Label233.TabIndex = 99
        Label233.Text = "部門売上"
        Label233.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label234
        '
        Label234.BackColor = System.Drawing.Color.OliveDrab
        Label234.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label234.ForeColor = System.Drawing.Color.White
        Label234.Location = New System.Drawing.Point(24, 225)
        Label234.Name = "Label234"
        Label234.Size = New System.Drawing.Size(130, 30)
        Label234.TabIndex = 98
        Label234.Text = "単品売上"
        Label234.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label235
        '
        Label235.BackColor = System.Drawing.Color.OliveDrab
        Label235.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label235.ForeColor = System.Drawing.Color.White
        Label235.Location = New System.Drawing.Point(24, 31)
        Label235.Name = "Label235"
        Label235.Size = New System.Drawing.Size(130, 30)
        Label235.TabIndex = 97
        Label235.Text = "店舗会計"
        Label235.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label335
        '
        Label335.AutoSize = True
        Label335.BackColor = System.Drawing.Color.Transparent
        Label335.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label335.ForeColor = System.Drawing.Color.Black
        Label335.Location = New System.Drawing.Point(507, 62)
        Label335.Name = "Label335"
        Label335.Size = New System.Drawing.Size(129, 17)
        Label335.TabIndex = 4358
        Label335.Text = "売掛金集計　当日と過去"
        Label335.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label236
        '
        Label236.BackColor = System.Drawing.Color.DarkOliveGreen
        Label236.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label236.ForeColor = System.Drawing.Color.White
        Label236.Location = New System.Drawing.Point(40, 20)
        Label236.Name = "Label236"
        Label236.Size = New System.Drawing.Size(300, 28)
        Label236.TabIndex = 96
        Label236.Text = "精算レポートの印刷"
        Label236.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage03
        '
        TabPage03.Controls.Add(txtQR_TATE)
        TabPage03.Controls.Add(txtQR_YOKO)
        TabPage03.Controls.Add(Panel25)
        TabPage03.Controls.Add(Label337)
        TabPage03.Controls.Add(txtQR_MSG3)
        TabPage03.Controls.Add(txtQR_MSG2)
        TabPage03.Controls.Add(Label194)
        TabPage03.Controls.Add(txtQR_MSG1)
        TabPage03.Controls.Add(Label193)
        TabPage03.Controls.Add(Label192)
        TabPage03.Controls.Add(txtQR_FILE)
        TabPage03.Controls.Add(Label311)
        TabPage03.Controls.Add(txtCRERES)
        TabPage03.Controls.Add(Label310)
        TabPage03.Controls.Add(chkTENPRT)
        TabPage03.Controls.Add(Label168)
        TabPage03.Controls.Add(Label251)
        TabPage03.Controls.Add(txtNYUKINDEN)
        TabPage03.Controls.Add(chkCRERES)
        TabPage03.Controls.Add(Label49)
        TabPage03.Controls.Add(chkLOGOICHI)
        TabPage03.Controls.Add(Label159)
        TabPage03.Controls.Add(chkSHOPRT)
        TabPage03.Controls.Add(Label158)
        TabPage03.Controls.Add(Panel9)
        TabPage03.Controls.Add(Panel8)
        TabPage03.Controls.Add(Label99)
        TabPage03.Controls.Add(chkBOLD)
        TabPage03.Controls.Add(Label98)
        TabPage03.Controls.Add(chkLOGO)
        TabPage03.Controls.Add(Label240)
        TabPage03.Controls.Add(Label227)
        TabPage03.Controls.Add(Label74)
        TabPage03.Controls.Add(txtLOGO)
        TabPage03.Controls.Add(txtCMBTM4)
        TabPage03.Controls.Add(txtCMBTM3)
        TabPage03.Controls.Add(txtCMBTM2)
        TabPage03.Controls.Add(txtCMBTM1)
        TabPage03.Controls.Add(txtCMTOP4)
        TabPage03.Controls.Add(txtCMTOP3)
        TabPage03.Controls.Add(txtCMTOP2)
        TabPage03.Controls.Add(txtCMTOP1)
        TabPage03.Controls.Add(Label48)
        TabPage03.Controls.Add(chkPREVIEW1)
        TabPage03.Controls.Add(cmbPRINTER1)
        TabPage03.Controls.Add(Label43)
        TabPage03.Controls.Add(Label42)
        TabPage03.Controls.Add(Label41)
        TabPage03.Controls.Add(Label18)
        TabPage03.Controls.Add(Label13)
        TabPage03.Controls.Add(Label14)
        TabPage03.Controls.Add(Label15)
        TabPage03.Controls.Add(Label16)
        TabPage03.Controls.Add(Label12)
        TabPage03.Controls.Add(Label6)
        TabPage03.Controls.Add(Label11)
        TabPage03.Controls.Add(Label7)
        TabPage03.Controls.Add(lblBASYO)
        TabPage03.Controls.Add(Label17)
        TabPage03.Controls.Add(Label8)
        TabPage03.Controls.Add(Label346)
        TabPage03.Controls.Add(chkPRT1A4)
        TabPage03.Location = New System.Drawing.Point(4, 60)
        TabPage03.Name = "TabPage03"
        TabPage03.Padding = New System.Windows.Forms.Padding(3)
        TabPage03.Size = New System.Drawing.Size(1332, 485)
        TabPage03.TabIndex = 1
        TabPage03.Text = "■レシート 印刷"
        TabPage03.UseVisualStyleBackColor = True
        '
        'txtQR_TATE
        '
        txtQR_TATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtQR_TATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtQR_TATE.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtQR_TATE.Location = New System.Drawing.Point(862, 247)
        txtQR_TATE.MaxLength = 30
        txtQR_TATE.Name = "txtQR_TATE"
        txtQR_TATE.Size = New System.Drawing.Size(60, 31)
        txtQR_TATE.TabIndex = 131
        '
        'txtQR_YOKO
        '
        txtQR_YOKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtQR_YOKO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtQR_YOKO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtQR_YOKO.Location = New System.Drawing.Point(796, 247)
        txtQR_YOKO.MaxLength = 30
        txtQR_YOKO.Name = "txtQR_YOKO"
        txtQR_YOKO.Size = New System.Drawing.Size(60, 31)
        txtQR_YOKO.TabIndex = 130
        '
        'Panel25
        '
        Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel25.Controls.Add(radCENTER_OFF)
        Panel25.Controls.Add(radCENTER_ON)
        Panel25.Location = New System.Drawing.Point(403, 212)
        Panel25.Name = "Panel25"
        Panel25.Size = New System.Drawing.Size(187, 30)
        Panel25.TabIndex = 129
        '
        'radCENTER_OFF
        '
        radCENTER_OFF.AutoSize = True
        radCENTER_OFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        radCENTER_OFF.Location = New System.Drawing.Point(17, 5)
        radCENTER_OFF.Name = "radCENTER_OFF"
        radCENTER_OFF.Size = New System.Drawing.Size(67, 17)
        radCENTER_OFF.TabIndex = 99
        radCENTER_OFF.TabStop = True
        radCENTER_OFF.Text = "左詰め"
        radCENTER_OFF.UseVisualStyleBackColor = True
        '
        'radCENTER_ON
        '
        radCENTER_ON.AutoSize = True
        radCENTER_ON.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        radCENTER_ON.Location = New System.Drawing.Point(93, 5)
        radCENTER_ON.Name = "radCENTER_ON"
        radCENTER_ON.Size = New System.Drawing.Size(81, 17)
        radCENTER_ON.TabIndex = 92
        radCENTER_ON.TabStop = True
        radCENTER_ON.Text = "中央揃え"
        radCENTER_ON.UseVisualStyleBackColor = True
        '
        'Label337
        '
        Label337.BackColor = System.Drawing.Color.OliveDrab
        Label337.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label337.ForeColor = System.Drawing.Color.White
        Label337.Location = New System.Drawing.Point(291, 212)
        Label337.Name = "Label337"
        Label337.Size = New System.Drawing.Size(108, 30)
        Label337.TabIndex = 128
        Label337.Text = "タイトル位置"
        Label337.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQR_MSG3
        '
        txtQR_MSG3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtQR_MSG3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtQR_MSG3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtQR_MSG3.Location = New System.Drawing.Point(623, 351)
        txtQR_MSG3.MaxLength = 30
        txtQR_MSG3.Name = "txtQR_MSG3"
        txtQR_MSG3.Size = New System.Drawing.Size(250, 31)
        txtQR_MSG3.TabIndex = 127
        '
        'txtQR_MSG2
        '
        txtQR_MSG2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtQR_MSG2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtQR_MSG2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtQR_MSG2.Location = New System.Drawing.Point(623, 317)
        txtQR_MSG2.MaxLength = 30
        txtQR_MSG2.Name = "txtQR_MSG2"
        txtQR_MSG2.Size = New System.Drawing.Size(250, 31)
        txtQR_MSG2.TabIndex = 126
        '
        'Label194
        '
        Label194.BackColor = System.Drawing.Color.OliveDrab
        Label194.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label194.ForeColor = System.Drawing.Color.White
        Label194.Location = New System.Drawing.Point(511, 283)
        Label194.Name = "Label194"
        Label194.Size = New System.Drawing.Size(107, 99)
        Label194.TabIndex = 125
        Label194.Text = "QRコード横" & vbCrLf & "コメント"
        Label194.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQR_MSG1
        '
        txtQR_MSG1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtQR_MSG1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtQR_MSG1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtQR_MSG1.Location = New System.Drawing.Point(623, 283)
        txtQR_MSG1.MaxLength = 30
        txtQR_MSG1.Name = "txtQR_MSG1"
        txtQR_MSG1.Size = New System.Drawing.Size(250, 31)
        txtQR_MSG1.TabIndex = 124
        '
        'Label193
        '
        Label193.AutoSize = True
        Label193.BackColor = System.Drawing.Color.Transparent
        Label193.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label193.ForeColor = System.Drawing.Color.Black
        Label193.Location = New System.Drawing.Point(277, 412)
        Label193.Name = "Label193"
        Label193.Size = New System.Drawing.Size(166, 18)
        Label193.TabIndex = 123
        Label193.Text = "1：常に印刷　2：印刷しない"
        Label193.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label192
        '
        Label192.BackColor = System.Drawing.Color.OliveDrab
        Label192.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label192.ForeColor = System.Drawing.Color.White
        Label192.Location = New System.Drawing.Point(511, 247)
        Label192.Name = "Label192"
        Label192.Size = New System.Drawing.Size(107, 30)
        Label192.TabIndex = 122
        Label192.Text = "QRファイル"
        Label192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQR_FILE
        '
        txtQR_FILE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtQR_FILE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtQR_FILE.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtQR_FILE.Location = New System.Drawing.Point(623, 247)
        txtQR_FILE.MaxLength = 30
        txtQR_FILE.Name = "txtQR_FILE"
        txtQR_FILE.Size = New System.Drawing.Size(167, 31)
        txtQR_FILE.TabIndex = 121
        '
        'Label311
        '
        Label311.AutoSize = True
        Label311.BackColor = System.Drawing.Color.Transparent
        Label311.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label311.ForeColor = System.Drawing.Color.Black
        Label311.Location = New System.Drawing.Point(716, 441)
        Label311.Name = "Label311"
        Label311.Size = New System.Drawing.Size(154, 18)
        Label311.TabIndex = 120
        Label311.Text = "0：領収書　1：お客様控え"
        Label311.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCRERES
        '
        txtCRERES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtCRERES.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtCRERES.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtCRERES.Location = New System.Drawing.Point(682, 434)
        txtCRERES.MaxLength = 30
        txtCRERES.Multiline = True
        txtCRERES.Name = "txtCRERES"
        txtCRERES.Size = New System.Drawing.Size(28, 30)
        txtCRERES.TabIndex = 119
        txtCRERES.Text = "0"
        '
        'Label310
        '
        Label310.BackColor = System.Drawing.Color.OliveDrab
        Label310.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label310.ForeColor = System.Drawing.Color.White
        Label310.Location = New System.Drawing.Point(511, 434)
        Label310.Name = "Label310"
        Label310.Size = New System.Drawing.Size(167, 30)
        Label310.TabIndex = 118
        Label310.Text = "クレジット支払の題名"
        Label310.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkTENPRT
        '
        chkTENPRT.AutoSize = True
        chkTENPRT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkTENPRT.Location = New System.Drawing.Point(407, 286)
        chkTENPRT.Name = "chkTENPRT"
        chkTENPRT.Size = New System.Drawing.Size(59, 27)
        chkTENPRT.TabIndex = 117
        chkTENPRT.Text = "する"
        chkTENPRT.UseVisualStyleBackColor = True
        '
        'Label168
        '
        Label168.BackColor = System.Drawing.Color.OliveDrab
        Label168.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label168.ForeColor = System.Drawing.Color.White
        Label168.Location = New System.Drawing.Point(291, 283)
        Label168.Name = "Label168"
        Label168.Size = New System.Drawing.Size(108, 30)
        Label168.TabIndex = 116
        Label168.Text = "店名の印刷"
        Label168.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label251
        '
        Label251.AutoSize = True
        Label251.BackColor = System.Drawing.Color.Transparent
        Label251.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label251.ForeColor = System.Drawing.Color.Black
        Label251.Location = New System.Drawing.Point(277, 395)
        Label251.Name = "Label251"
        Label251.Size = New System.Drawing.Size(111, 18)
        Label251.TabIndex = 115
        Label251.Text = "0：合算時のみ印刷"
        Label251.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNYUKINDEN
        '
        txtNYUKINDEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtNYUKINDEN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtNYUKINDEN.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtNYUKINDEN.Location = New System.Drawing.Point(243, 398)
        txtNYUKINDEN.MaxLength = 30
        txtNYUKINDEN.Multiline = True
        txtNYUKINDEN.Name = "txtNYUKINDEN"
        txtNYUKINDEN.Size = New System.Drawing.Size(28, 30)
        txtNYUKINDEN.TabIndex = 114
        txtNYUKINDEN.Text = "0"
        '
        'chkCRERES
        '
        chkCRERES.AutoSize = True
        chkCRERES.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkCRERES.Location = New System.Drawing.Point(696, 400)
        chkCRERES.Name = "chkCRERES"
        chkCRERES.Size = New System.Drawing.Size(59, 27)
        chkCRERES.TabIndex = 113
        chkCRERES.Text = "する"
        chkCRERES.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Label49.BackColor = System.Drawing.Color.OliveDrab
        Label49.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label49.ForeColor = System.Drawing.Color.White
        Label49.Location = New System.Drawing.Point(511, 398)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(167, 30)
        Label49.TabIndex = 112
        Label49.Text = "クレジット支払の印刷"
        Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLOGOICHI
        '
        chkLOGOICHI.AutoSize = True
        chkLOGOICHI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkLOGOICHI.Location = New System.Drawing.Point(185, 286)
        chkLOGOICHI.Name = "chkLOGOICHI"
        chkLOGOICHI.Size = New System.Drawing.Size(89, 27)
        chkLOGOICHI.TabIndex = 111
        chkLOGOICHI.Text = "店名の上"
        chkLOGOICHI.UseVisualStyleBackColor = True
        '
        'Label159
        '
        Label159.BackColor = System.Drawing.Color.OliveDrab
        Label159.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label159.ForeColor = System.Drawing.Color.White
        Label159.Location = New System.Drawing.Point(70, 283)
        Label159.Name = "Label159"
        Label159.Size = New System.Drawing.Size(108, 30)
        Label159.TabIndex = 110
        Label159.Text = "ロゴの位置"
        Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSHOPRT
        '
        chkSHOPRT.AutoSize = True
        chkSHOPRT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        chkSHOPRT.Location = New System.Drawing.Point(245, 438)
        chkSHOPRT.Name = "chkSHOPRT"
        chkSHOPRT.Size = New System.Drawing.Size(59, 27)
        chkSHOPRT.TabIndex = 109
        chkSHOPRT.Text = "する"
        chkSHOPRT.UseVisualStyleBackColor = True
        '
        'Label158
        '
        Label158.BackColor = System.Drawing.Color.OliveDrab
        Label158.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label158.ForeColor = System.Drawing.Color.White
        Label158.Location = New System.Drawing.Point(70, 435)
        Label158.Name = "Label158"
        Label158.Size = New System.Drawing.Size(167, 30)
        Label158.TabIndex = 108
        Label158.Text = "処方せん番号印刷"
        Label158.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel9.Controls.Add(radPRINT3)
        Panel9.Controls.Add(radPRINT1)
        Panel9.Controls.Add(radPRINT2)
        Panel9.Location = New System.Drawing.Point(182, 177)
        Panel9.Name = "Panel9"
        Panel9.Size = New System.Drawing.Size(534, 30)
        Panel9.TabIndex = 107
        '
        'radPRINT3
        '
        radPRINT3.AutoSize = True
        radPRINT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        radPRINT3.Location = New System.Drawing.Point(270, 5)
        radPRINT3.Name = "radPRINT3"
        radPRINT3.Size = New System.Drawing.Size(137, 17)
        radPRINT3.TabIndex = 93
        radPRINT3.TabStop = True
        radPRINT3.Text = "必要な時だけ印刷"
        radPRINT3.UseVisualStyleBackColor = True
        '
        'radPRINT1
        '
        radPRINT1.AutoSize = True
        radPRINT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        radPRINT1.Location = New System.Drawing.Point(30, 5)
        radPRINT1.Name = "radPRINT1"
        radPRINT1.Size = New System.Drawing.Size(53, 17)
        radPRINT1.TabIndex = 99
        radPRINT1.TabStop = True
        radPRINT1.Text = "印刷"
        radPRINT1.UseVisualStyleBackColor = True
        '
        'radPRINT2
        '
        radPRINT2.AutoSize = True
        radPRINT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        radPRINT2.Location = New System.Drawing.Point(115, 5)
        radPRINT2.Name = "radPRINT2"
        radPRINT2.Size = New System.Drawing.Size(95, 17)
        radPRINT2.TabIndex = 92
        radPRINT2.TabStop = True
        radPRINT2.Text = "プレビュー"
        radPRINT2.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel8.Controls.Add(Label265)
        Panel8.Controls.Add(radSII58)
        Panel8.Controls.Add(radSII80)
        Panel8.Controls.Add(Label264)
        Panel8.Controls.Add(Label263)
        Panel8.Controls.Add(radHABA48)
        Panel8.Controls.Add(radHABA58)
        Panel8.Controls.Add(radHABA80)
        Panel8.Location = New System.Drawing.Point(182, 128)
        Panel8.Name = "Panel8"
        Panel8.Size = New System.Drawing.Size(534, 45)
        Panel8.TabIndex = 106
        '
        'Label265
        '
        Label265.AutoSize = True
        Label265.BackColor = System.Drawing.Color.Transparent
        Label265.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label265.ForeColor = System.Drawing.Color.Black
        Label265.Location = New System.Drawing.Point(281, 2)
        Label265.Name = "Label265"
        Label265.Size = New System.Drawing.Size(105, 18)
        Label265.TabIndex = 110
        Label265.Text = "SII RP-E10 / F10"
        Label265.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radSII58
        '
        radSII58.AutoSize = True
        radSII58.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        radSII58.Location = New System.Drawing.Point(270, 20)
        radSII58.Name = "radSII58"
    End Sub

End Class
