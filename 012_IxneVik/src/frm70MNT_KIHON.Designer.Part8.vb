Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.Panel7.Controls.Add(Me.Label145)
        Me.Panel7.Controls.Add(Me.chkYOU1)
        Me.Panel7.Controls.Add(Me.Label143)
        Me.Panel7.Location = New System.Drawing.Point(466, 312)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(235, 40)
        Me.Panel7.TabIndex = 121
        '
        'chkYOU8
        '
        Me.chkYOU8.AutoSize = True
        Me.chkYOU8.Location = New System.Drawing.Point(204, 19)
        Me.chkYOU8.Name = "chkYOU8"
        Me.chkYOU8.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU8.TabIndex = 132
        Me.chkYOU8.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.BackColor = System.Drawing.Color.Transparent
        Me.Label151.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.Black
        Me.Label151.Location = New System.Drawing.Point(202, 2)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(20, 18)
        Me.Label151.TabIndex = 133
        Me.Label151.Text = "祝"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU7
        '
        Me.chkYOU7.AutoSize = True
        Me.chkYOU7.Location = New System.Drawing.Point(165, 19)
        Me.chkYOU7.Name = "chkYOU7"
        Me.chkYOU7.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU7.TabIndex = 130
        Me.chkYOU7.UseVisualStyleBackColor = True
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.BackColor = System.Drawing.Color.Transparent
        Me.Label150.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Black
        Me.Label150.Location = New System.Drawing.Point(163, 2)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(20, 18)
        Me.Label150.TabIndex = 131
        Me.Label150.Text = "土"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU6
        '
        Me.chkYOU6.AutoSize = True
        Me.chkYOU6.Location = New System.Drawing.Point(140, 19)
        Me.chkYOU6.Name = "chkYOU6"
        Me.chkYOU6.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU6.TabIndex = 128
        Me.chkYOU6.UseVisualStyleBackColor = True
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.BackColor = System.Drawing.Color.Transparent
        Me.Label149.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.Black
        Me.Label149.Location = New System.Drawing.Point(138, 2)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(20, 18)
        Me.Label149.TabIndex = 129
        Me.Label149.Text = "金"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU5
        '
        Me.chkYOU5.AutoSize = True
        Me.chkYOU5.Location = New System.Drawing.Point(115, 19)
        Me.chkYOU5.Name = "chkYOU5"
        Me.chkYOU5.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU5.TabIndex = 126
        Me.chkYOU5.UseVisualStyleBackColor = True
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.BackColor = System.Drawing.Color.Transparent
        Me.Label148.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.Black
        Me.Label148.Location = New System.Drawing.Point(113, 2)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(20, 18)
        Me.Label148.TabIndex = 127
        Me.Label148.Text = "木"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU4
        '
        Me.chkYOU4.AutoSize = True
        Me.chkYOU4.Location = New System.Drawing.Point(90, 19)
        Me.chkYOU4.Name = "chkYOU4"
        Me.chkYOU4.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU4.TabIndex = 124
        Me.chkYOU4.UseVisualStyleBackColor = True
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.BackColor = System.Drawing.Color.Transparent
        Me.Label147.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.Black
        Me.Label147.Location = New System.Drawing.Point(88, 2)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(20, 18)
        Me.Label147.TabIndex = 125
        Me.Label147.Text = "水"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU3
        '
        Me.chkYOU3.AutoSize = True
        Me.chkYOU3.Location = New System.Drawing.Point(65, 19)
        Me.chkYOU3.Name = "chkYOU3"
        Me.chkYOU3.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU3.TabIndex = 122
        Me.chkYOU3.UseVisualStyleBackColor = True
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.BackColor = System.Drawing.Color.Transparent
        Me.Label146.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label146.ForeColor = System.Drawing.Color.Black
        Me.Label146.Location = New System.Drawing.Point(63, 2)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(20, 18)
        Me.Label146.TabIndex = 123
        Me.Label146.Text = "火"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU2
        '
        Me.chkYOU2.AutoSize = True
        Me.chkYOU2.Location = New System.Drawing.Point(40, 19)
        Me.chkYOU2.Name = "chkYOU2"
        Me.chkYOU2.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU2.TabIndex = 120
        Me.chkYOU2.UseVisualStyleBackColor = True
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.Transparent
        Me.Label145.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label145.ForeColor = System.Drawing.Color.Black
        Me.Label145.Location = New System.Drawing.Point(38, 2)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(20, 18)
        Me.Label145.TabIndex = 121
        Me.Label145.Text = "月"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkYOU1
        '
        Me.chkYOU1.AutoSize = True
        Me.chkYOU1.Location = New System.Drawing.Point(15, 19)
        Me.chkYOU1.Name = "chkYOU1"
        Me.chkYOU1.Size = New System.Drawing.Size(15, 14)
        Me.chkYOU1.TabIndex = 0
        Me.chkYOU1.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.Black
        Me.Label143.Location = New System.Drawing.Point(13, 2)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(20, 18)
        Me.Label143.TabIndex = 119
        Me.Label143.Text = "日"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.BackColor = System.Drawing.Color.Transparent
        Me.Label253.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label253.ForeColor = System.Drawing.Color.Black
        Me.Label253.Location = New System.Drawing.Point(838, 113)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(70, 23)
        Me.Label253.TabIndex = 125
        Me.Label253.Text = "事業者名"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(838, 75)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(70, 23)
        Me.Label96.TabIndex = 101
        Me.Label96.Text = "登録番号"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage01)
        Me.TabControl1.Controls.Add(Me.TabPage02)
        Me.TabControl1.Controls.Add(Me.TabPage03)
        Me.TabControl1.Controls.Add(Me.TabPage04)
        Me.TabControl1.Controls.Add(Me.TabPage05)
        Me.TabControl1.Controls.Add(Me.TabPage06)
        Me.TabControl1.Controls.Add(Me.TabPage07)
        Me.TabControl1.Controls.Add(Me.TabUrikake1)
        Me.TabControl1.Controls.Add(Me.TabUrikake2)
        Me.TabControl1.Controls.Add(Me.TabPage09)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 68)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1340, 549)
        Me.TabControl1.TabIndex = 4345
        '
        'TabUrikake2
        '
        Me.TabUrikake2.Controls.Add(Me.Label301)
        Me.TabUrikake2.Controls.Add(Me.Panel15)
        Me.TabUrikake2.Controls.Add(Me.Panel14)
        Me.TabUrikake2.Controls.Add(Me.Panel13)
        Me.TabUrikake2.Controls.Add(Me.Label284)
        Me.TabUrikake2.Controls.Add(Me.pnlKOUFURI)
        Me.TabUrikake2.Controls.Add(Me.Label286)
        Me.TabUrikake2.Controls.Add(Me.Label273)
        Me.TabUrikake2.Location = New System.Drawing.Point(4, 60)
        Me.TabUrikake2.Name = "TabUrikake2"
        Me.TabUrikake2.Size = New System.Drawing.Size(1332, 485)
        Me.TabUrikake2.TabIndex = 22
        Me.TabUrikake2.Text = "■売掛機能設定"
        Me.TabUrikake2.UseVisualStyleBackColor = True
        '
        'Label301
        '
        Me.Label301.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label301.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label301.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label301.ForeColor = System.Drawing.Color.Black
        Me.Label301.Location = New System.Drawing.Point(690, 100)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(125, 30)
        Me.Label301.TabIndex = 10162
        Me.Label301.Text = "入金画面"
        Me.Label301.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.radNYUKIN1)
        Me.Panel15.Controls.Add(Me.radNYUKIN2)
        Me.Panel15.Location = New System.Drawing.Point(821, 100)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(310, 30)
        Me.Panel15.TabIndex = 10161
        '
        'radNYUKIN1
        '
        Me.radNYUKIN1.AutoSize = True
        Me.radNYUKIN1.Checked = True
        Me.radNYUKIN1.Location = New System.Drawing.Point(31, 0)
        Me.radNYUKIN1.Name = "radNYUKIN1"
        Me.radNYUKIN1.Size = New System.Drawing.Size(118, 27)
        Me.radNYUKIN1.TabIndex = 10155
        Me.radNYUKIN1.TabStop = True
        Me.radNYUKIN1.Text = "売掛管理画面"
        Me.radNYUKIN1.UseVisualStyleBackColor = True
        '
        'radNYUKIN2
        '
        Me.radNYUKIN2.AutoSize = True
        Me.radNYUKIN2.Location = New System.Drawing.Point(156, 0)
        Me.radNYUKIN2.Name = "radNYUKIN2"
        Me.radNYUKIN2.Size = New System.Drawing.Size(118, 27)
        Me.radNYUKIN2.TabIndex = 10156
        Me.radNYUKIN2.Text = "売掛検索画面"
        Me.radNYUKIN2.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.txtMADO4)
        Me.Panel14.Controls.Add(Me.Label297)
        Me.Panel14.Controls.Add(Me.txtMADO3)
        Me.Panel14.Controls.Add(Me.Label298)
        Me.Panel14.Controls.Add(Me.txtMADO2)
        Me.Panel14.Controls.Add(Me.Label296)
        Me.Panel14.Controls.Add(Me.txtMADO1)
        Me.Panel14.Controls.Add(Me.Label295)
        Me.Panel14.Location = New System.Drawing.Point(821, 60)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(416, 30)
        Me.Panel14.TabIndex = 10160
        '
        'txtMADO4
        '
        Me.txtMADO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMADO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMADO4.Location = New System.Drawing.Point(340, 3)
        Me.txtMADO4.Name = "txtMADO4"
        Me.txtMADO4.Size = New System.Drawing.Size(40, 22)
        Me.txtMADO4.TabIndex = 10168
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.BackColor = System.Drawing.Color.Transparent
        Me.Label297.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label297.ForeColor = System.Drawing.Color.Black
        Me.Label297.Location = New System.Drawing.Point(299, 4)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(40, 23)
        Me.Label297.TabIndex = 10167
        Me.Label297.Text = "縦幅"
        Me.Label297.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMADO3
        '
        Me.txtMADO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMADO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMADO3.Location = New System.Drawing.Point(252, 3)
        Me.txtMADO3.Name = "txtMADO3"
        Me.txtMADO3.Size = New System.Drawing.Size(40, 22)
        Me.txtMADO3.TabIndex = 10166
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.BackColor = System.Drawing.Color.Transparent
        Me.Label298.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label298.ForeColor = System.Drawing.Color.Black
        Me.Label298.Location = New System.Drawing.Point(212, 4)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(40, 23)
        Me.Label298.TabIndex = 10165
        Me.Label298.Text = "横幅"
        Me.Label298.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMADO2
        '
        Me.txtMADO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMADO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMADO2.Location = New System.Drawing.Point(165, 3)
        Me.txtMADO2.Name = "txtMADO2"
        Me.txtMADO2.Size = New System.Drawing.Size(40, 22)
        Me.txtMADO2.TabIndex = 10164
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.BackColor = System.Drawing.Color.Transparent
        Me.Label296.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label296.ForeColor = System.Drawing.Color.Black
        Me.Label296.Location = New System.Drawing.Point(110, 4)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(55, 23)
        Me.Label296.TabIndex = 10163
        Me.Label296.Text = "縦位置"
        Me.Label296.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMADO1
        '
        Me.txtMADO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMADO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMADO1.Location = New System.Drawing.Point(63, 3)
        Me.txtMADO1.Name = "txtMADO1"
        Me.txtMADO1.Size = New System.Drawing.Size(40, 22)
        Me.txtMADO1.TabIndex = 10162
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.BackColor = System.Drawing.Color.Transparent
        Me.Label295.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label295.ForeColor = System.Drawing.Color.Black
        Me.Label295.Location = New System.Drawing.Point(8, 4)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(55, 23)
        Me.Label295.TabIndex = 10161
        Me.Label295.Text = "横位置"
        Me.Label295.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.radKOUFURI1)
        Me.Panel13.Controls.Add(Me.radKOUFURI2)
        Me.Panel13.Location = New System.Drawing.Point(172, 62)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(248, 30)
        Me.Panel13.TabIndex = 10158
        '
        'radKOUFURI1
        '
        Me.radKOUFURI1.AutoSize = True
        Me.radKOUFURI1.Checked = True
        Me.radKOUFURI1.Location = New System.Drawing.Point(31, 0)
        Me.radKOUFURI1.Name = "radKOUFURI1"
        Me.radKOUFURI1.Size = New System.Drawing.Size(88, 27)
        Me.radKOUFURI1.TabIndex = 10150
        Me.radKOUFURI1.TabStop = True
        Me.radKOUFURI1.Text = "行わない"
        Me.radKOUFURI1.UseVisualStyleBackColor = True
        '
        'radKOUFURI2
        '
        Me.radKOUFURI2.AutoSize = True
        Me.radKOUFURI2.Location = New System.Drawing.Point(136, 0)
        Me.radKOUFURI2.Name = "radKOUFURI2"
        Me.radKOUFURI2.Size = New System.Drawing.Size(58, 27)
        Me.radKOUFURI2.TabIndex = 10151
        Me.radKOUFURI2.Text = "行う"
        Me.radKOUFURI2.UseVisualStyleBackColor = True
        '
        'Label284
        '
        Me.Label284.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label284.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label284.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label284.ForeColor = System.Drawing.Color.Black
        Me.Label284.Location = New System.Drawing.Point(690, 60)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(125, 30)
        Me.Label284.TabIndex = 10153
        Me.Label284.Text = "封筒窓位置"
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKOUFURI
        '
        Me.pnlKOUFURI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKOUFURI.Controls.Add(Me.Label305)
        Me.pnlKOUFURI.Controls.Add(Me.Label303)
        Me.pnlKOUFURI.Controls.Add(Me.btnBANKIMP)
        Me.pnlKOUFURI.Controls.Add(Me.Label302)
        Me.pnlKOUFURI.Controls.Add(Me.Label291)
        Me.pnlKOUFURI.Controls.Add(Me.Label290)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURINYU2)
        Me.pnlKOUFURI.Controls.Add(Me.Label289)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURINYU1)
        Me.pnlKOUFURI.Controls.Add(Me.Label288)
        Me.pnlKOUFURI.Controls.Add(Me.Label123)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURIKAE3)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURIKAE8)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURIKAE7)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURIKAE5)
        Me.pnlKOUFURI.Controls.Add(Me.Label277)
        Me.pnlKOUFURI.Controls.Add(Me.Label278)
        Me.pnlKOUFURI.Controls.Add(Me.Label279)
        Me.pnlKOUFURI.Controls.Add(Me.Label280)
        Me.pnlKOUFURI.Controls.Add(Me.Label281)
        Me.pnlKOUFURI.Controls.Add(Me.Label282)
        Me.pnlKOUFURI.Controls.Add(Me.Label274)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURIKAE2)
        Me.pnlKOUFURI.Controls.Add(Me.Label275)
        Me.pnlKOUFURI.Controls.Add(Me.txtFURIKAE1)
        Me.pnlKOUFURI.Controls.Add(Me.Label276)
        Me.pnlKOUFURI.Controls.Add(Me.lblFURIKAE4)
        Me.pnlKOUFURI.Controls.Add(Me.lblFURIKAE6)
        Me.pnlKOUFURI.Location = New System.Drawing.Point(41, 104)
        Me.pnlKOUFURI.Name = "pnlKOUFURI"
        Me.pnlKOUFURI.Size = New System.Drawing.Size(586, 370)
        Me.pnlKOUFURI.TabIndex = 10149
        '
        'Label305
        '
        Me.Label305.BackColor = System.Drawing.Color.White
        Me.Label305.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label305.ForeColor = System.Drawing.Color.Black
        Me.Label305.Location = New System.Drawing.Point(164, 345)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(399, 18)
        Me.Label305.TabIndex = 4470
        Me.Label305.Text = "をダウンロードし解凍してインポートしてください。"
        Me.Label305.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label303
        '
        Me.Label303.BackColor = System.Drawing.Color.White
        Me.Label303.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label303.ForeColor = System.Drawing.Color.Black
        Me.Label303.Location = New System.Drawing.Point(166, 327)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(399, 18)
        Me.Label303.TabIndex = 4469
        Me.Label303.Text = "http://ykaku.com/ginkokensaku/ginkositen.zip"
        Me.Label303.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBANKIMP
        '
        Me.btnBANKIMP.BackColor = System.Drawing.Color.SteelBlue
        Me.btnBANKIMP.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBANKIMP.ForeColor = System.Drawing.Color.White
        Me.btnBANKIMP.Location = New System.Drawing.Point(16, 328)
        Me.btnBANKIMP.Name = "btnBANKIMP"
        Me.btnBANKIMP.Size = New System.Drawing.Size(141, 34)
        Me.btnBANKIMP.TabIndex = 4468
        Me.btnBANKIMP.Text = "インポート　実行"
        Me.btnBANKIMP.UseVisualStyleBackColor = False
        '
        'Label302
        '
        Me.Label302.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label302.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label302.ForeColor = System.Drawing.Color.White
        Me.Label302.Location = New System.Drawing.Point(17, 297)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(233, 28)
        Me.Label302.TabIndex = 4467
        Me.Label302.Text = "銀行支店マスタインポート"
        Me.Label302.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label291
        '
        Me.Label291.BackColor = System.Drawing.Color.White
        Me.Label291.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label291.ForeColor = System.Drawing.Color.Black
        Me.Label291.Location = New System.Drawing.Point(166, 263)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(399, 30)
        Me.Label291.TabIndex = 4466
        Me.Label291.Text = "1：データ内の患者IDで紐付け　2：銀行口座で紐付け"
        Me.Label291.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label290
        '
        Me.Label290.BackColor = System.Drawing.Color.White
        Me.Label290.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label290.ForeColor = System.Drawing.Color.Black
        Me.Label290.Location = New System.Drawing.Point(166, 231)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(329, 30)
        Me.Label290.TabIndex = 4465
        Me.Label290.Text = "1：テキスト形式　2：CSV形式"
        Me.Label290.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFURINYU2
        '
        Me.txtFURINYU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURINYU2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURINYU2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURINYU2.Location = New System.Drawing.Point(131, 264)
        Me.txtFURINYU2.MaxLength = 30
        Me.txtFURINYU2.Name = "txtFURINYU2"
        Me.txtFURINYU2.Size = New System.Drawing.Size(26, 30)
        Me.txtFURINYU2.TabIndex = 4463
        Me.txtFURINYU2.Text = "1"
        '
        'Label289
        '
        Me.Label289.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label289.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label289.ForeColor = System.Drawing.Color.Black
        Me.Label289.Location = New System.Drawing.Point(17, 264)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(108, 30)
        Me.Label289.TabIndex = 4464
        Me.Label289.Text = "患者との紐付け"
        Me.Label289.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFURINYU1
        '
        Me.txtFURINYU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURINYU1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURINYU1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURINYU1.Location = New System.Drawing.Point(131, 231)
        Me.txtFURINYU1.MaxLength = 30
        Me.txtFURINYU1.Name = "txtFURINYU1"
        Me.txtFURINYU1.Size = New System.Drawing.Size(26, 30)
        Me.txtFURINYU1.TabIndex = 4461
        Me.txtFURINYU1.Text = "1"
        '
        'Label288
        '
        Me.Label288.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label288.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label288.ForeColor = System.Drawing.Color.Black
        Me.Label288.Location = New System.Drawing.Point(17, 231)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(108, 30)
        Me.Label288.TabIndex = 4462
        Me.Label288.Text = "データ形式"
        Me.Label288.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label123.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.White
        Me.Label123.Location = New System.Drawing.Point(17, 200)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(233, 28)
        Me.Label123.TabIndex = 4460
        Me.Label123.Text = "　口座振替結果データ取込み"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFURIKAE3
        '
        Me.txtFURIKAE3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURIKAE3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURIKAE3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURIKAE3.Location = New System.Drawing.Point(131, 101)
        Me.txtFURIKAE3.MaxLength = 4
        Me.txtFURIKAE3.Name = "txtFURIKAE3"
        Me.txtFURIKAE3.Size = New System.Drawing.Size(52, 30)
        Me.txtFURIKAE3.TabIndex = 94
        Me.txtFURIKAE3.Text = "1234"
        '
        'txtFURIKAE8
        '
        Me.txtFURIKAE8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURIKAE8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURIKAE8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURIKAE8.Location = New System.Drawing.Point(317, 167)
        Me.txtFURIKAE8.MaxLength = 15
        Me.txtFURIKAE8.Name = "txtFURIKAE8"
        Me.txtFURIKAE8.Size = New System.Drawing.Size(92, 30)
        Me.txtFURIKAE8.TabIndex = 99
        Me.txtFURIKAE8.Text = "12345678"
        '
        'txtFURIKAE7
        '
        Me.txtFURIKAE7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURIKAE7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURIKAE7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURIKAE7.Location = New System.Drawing.Point(131, 167)
        Me.txtFURIKAE7.MaxLength = 30
        Me.txtFURIKAE7.Name = "txtFURIKAE7"
        Me.txtFURIKAE7.Size = New System.Drawing.Size(26, 30)
        Me.txtFURIKAE7.TabIndex = 98
        Me.txtFURIKAE7.Text = "1"
        '
        'txtFURIKAE5
        '
        Me.txtFURIKAE5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURIKAE5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURIKAE5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURIKAE5.Location = New System.Drawing.Point(131, 134)
        Me.txtFURIKAE5.MaxLength = 3
        Me.txtFURIKAE5.Name = "txtFURIKAE5"
        Me.txtFURIKAE5.Size = New System.Drawing.Size(38, 30)
        Me.txtFURIKAE5.TabIndex = 96
        Me.txtFURIKAE5.Text = "122"
        '
        'Label277
        '
        Me.Label277.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label277.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label277.ForeColor = System.Drawing.Color.Black
        Me.Label277.Location = New System.Drawing.Point(17, 101)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(108, 30)
        Me.Label277.TabIndex = 105
        Me.Label277.Text = "銀行コード"
        Me.Label277.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label278
        '
        Me.Label278.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label278.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label278.ForeColor = System.Drawing.Color.Black
        Me.Label278.Location = New System.Drawing.Point(203, 167)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(108, 30)
        Me.Label278.TabIndex = 104
        Me.Label278.Text = "口座番号"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label279
        '
        Me.Label279.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label279.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label279.ForeColor = System.Drawing.Color.Black
        Me.Label279.Location = New System.Drawing.Point(17, 167)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(108, 30)
        Me.Label279.TabIndex = 103
        Me.Label279.Text = "預金種目"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label280
        '
        Me.Label280.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label280.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label280.ForeColor = System.Drawing.Color.Black
        Me.Label280.Location = New System.Drawing.Point(203, 134)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(108, 30)
        Me.Label280.TabIndex = 102
        Me.Label280.Text = "支店名"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label281
        '
        Me.Label281.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label281.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label281.ForeColor = System.Drawing.Color.Black
        Me.Label281.Location = New System.Drawing.Point(17, 134)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(108, 30)
        Me.Label281.TabIndex = 101
        Me.Label281.Text = "支店コード"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label282
        '
        Me.Label282.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label282.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label282.ForeColor = System.Drawing.Color.Black
        Me.Label282.Location = New System.Drawing.Point(203, 101)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(108, 30)
        Me.Label282.TabIndex = 100
        Me.Label282.Text = "銀行名"
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label274
        '
        Me.Label274.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label274.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label274.ForeColor = System.Drawing.Color.White
        Me.Label274.Location = New System.Drawing.Point(17, 4)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(294, 28)
        Me.Label274.TabIndex = 93
        Me.Label274.Text = "　口座振替データ作成　委託者情報"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFURIKAE2
        '
        Me.txtFURIKAE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURIKAE2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURIKAE2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtFURIKAE2.Location = New System.Drawing.Point(131, 68)
        Me.txtFURIKAE2.MaxLength = 30
        Me.txtFURIKAE2.Name = "txtFURIKAE2"
        Me.txtFURIKAE2.Size = New System.Drawing.Size(434, 30)
        Me.txtFURIKAE2.TabIndex = 91
        Me.txtFURIKAE2.Text = "KKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKK"
        '
        'Label275
        '
        Me.Label275.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label275.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label275.ForeColor = System.Drawing.Color.Black
        Me.Label275.Location = New System.Drawing.Point(17, 68)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(108, 30)
        Me.Label275.TabIndex = 92
        Me.Label275.Text = "委託者名"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFURIKAE1
        '
        Me.txtFURIKAE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFURIKAE1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFURIKAE1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFURIKAE1.Location = New System.Drawing.Point(131, 35)
        Me.txtFURIKAE1.MaxLength = 30
        Me.txtFURIKAE1.Name = "txtFURIKAE1"
        Me.txtFURIKAE1.Size = New System.Drawing.Size(121, 30)
        Me.txtFURIKAE1.TabIndex = 89
        Me.txtFURIKAE1.Text = "9999999999"
        '
        'Label276
        '
        Me.Label276.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label276.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label276.ForeColor = System.Drawing.Color.Black
        Me.Label276.Location = New System.Drawing.Point(17, 35)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(108, 30)
        Me.Label276.TabIndex = 90
        Me.Label276.Text = "委託者コード"
        Me.Label276.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFURIKAE4
        '
        Me.lblFURIKAE4.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFURIKAE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFURIKAE4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFURIKAE4.ForeColor = System.Drawing.Color.Black
        Me.lblFURIKAE4.Location = New System.Drawing.Point(317, 101)
        Me.lblFURIKAE4.Name = "lblFURIKAE4"
        Me.lblFURIKAE4.Size = New System.Drawing.Size(192, 30)
        Me.lblFURIKAE4.TabIndex = 106
        Me.lblFURIKAE4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFURIKAE6
        '
        Me.lblFURIKAE6.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFURIKAE6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFURIKAE6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFURIKAE6.ForeColor = System.Drawing.Color.Black
        Me.lblFURIKAE6.Location = New System.Drawing.Point(317, 134)
        Me.lblFURIKAE6.Name = "lblFURIKAE6"
        Me.lblFURIKAE6.Size = New System.Drawing.Size(192, 30)
        Me.lblFURIKAE6.TabIndex = 107
        Me.lblFURIKAE6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label286
        '
        Me.Label286.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label286.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label286.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label286.ForeColor = System.Drawing.Color.Black
        Me.Label286.Location = New System.Drawing.Point(41, 62)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(125, 30)
        Me.Label286.TabIndex = 10147
        Me.Label286.Text = "口座振替"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label273
        '
        Me.Label273.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label273.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label273.ForeColor = System.Drawing.Color.White
        Me.Label273.Location = New System.Drawing.Point(42, 20)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(250, 28)
        Me.Label273.TabIndex = 84
        Me.Label273.Text = "売掛機能設定"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage09
        '
        Me.TabPage09.Controls.Add(Me.radCAT_ON3)
        Me.TabPage09.Controls.Add(Me.pnlFENRADOR_ON)
        Me.TabPage09.Controls.Add(Me.radCAT_ON2)
        Me.TabPage09.Controls.Add(Me.radCAT_ON1)
        Me.TabPage09.Controls.Add(Me.radCAT_OFF)
        Me.TabPage09.Controls.Add(Me.pnlDRANONOR_ON)
        Me.TabPage09.Controls.Add(Me.lblCREKBN)
        Me.TabPage09.Controls.Add(Me.Label137)
        Me.TabPage09.Controls.Add(Me.Label121)
        Me.TabPage09.Location = New System.Drawing.Point(4, 60)
        Me.TabPage09.Name = "TabPage09"
        Me.TabPage09.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage09.TabIndex = 18
        Me.TabPage09.Text = "■クレジット"
        Me.TabPage09.UseVisualStyleBackColor = True
        '
        'radCAT_ON3
        '
        Me.radCAT_ON3.AutoSize = True
        Me.radCAT_ON3.Location = New System.Drawing.Point(595, 84)
        Me.radCAT_ON3.Name = "radCAT_ON3"
        Me.radCAT_ON3.Size = New System.Drawing.Size(103, 27)
        Me.radCAT_ON3.TabIndex = 10167
        Me.radCAT_ON3.Text = "Stera 連動"
        Me.radCAT_ON3.UseVisualStyleBackColor = True
        '
        'pnlFENRADOR_ON
        '
        Me.pnlFENRADOR_ON.Controls.Add(Me.Label339)
        Me.pnlFENRADOR_ON.Controls.Add(Me.txtHEIYOU)
        Me.pnlFENRADOR_ON.Controls.Add(Me.pnlQRBRAND)
        Me.pnlFENRADOR_ON.Controls.Add(Me.pnlTSUSIN)
        Me.pnlFENRADOR_ON.Controls.Add(Me.btnREGIADD)
        Me.pnlFENRADOR_ON.Controls.Add(Me.pnlFENRADOR_MODE)
        Me.pnlFENRADOR_ON.Controls.Add(Me.Label283)
        Me.pnlFENRADOR_ON.Controls.Add(Me.lblCOMPORT)
        Me.pnlFENRADOR_ON.Controls.Add(Me.txtCOMPORT)
        Me.pnlFENRADOR_ON.Controls.Add(Me.lblFENRADOR_MODE)
        Me.pnlFENRADOR_ON.Location = New System.Drawing.Point(74, 234)
        Me.pnlFENRADOR_ON.Name = "pnlFENRADOR_ON"
        Me.pnlFENRADOR_ON.Size = New System.Drawing.Size(548, 194)
        Me.pnlFENRADOR_ON.TabIndex = 10151
        '
        'Label339
        '
        Me.Label339.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label339.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label339.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label339.ForeColor = System.Drawing.Color.Black
        Me.Label339.Location = New System.Drawing.Point(16, 111)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(242, 31)
        Me.Label339.TabIndex = 81
        Me.Label339.Text = "別のキャッシュレス決済と併用"
        Me.Label339.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHEIYOU
        '
        Me.txtHEIYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHEIYOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHEIYOU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHEIYOU.Location = New System.Drawing.Point(262, 111)
        Me.txtHEIYOU.MaxLength = 1
        Me.txtHEIYOU.Name = "txtHEIYOU"
        Me.txtHEIYOU.Size = New System.Drawing.Size(28, 31)
        Me.txtHEIYOU.TabIndex = 80
        '
        'pnlQRBRAND
        '
        Me.pnlQRBRAND.Controls.Add(Me.Label84)
        Me.pnlQRBRAND.Controls.Add(Me.txtQRBRAND)
        Me.pnlQRBRAND.Location = New System.Drawing.Point(10, 147)
        Me.pnlQRBRAND.Name = "pnlQRBRAND"
        Me.pnlQRBRAND.Size = New System.Drawing.Size(179, 35)
        Me.pnlQRBRAND.TabIndex = 79
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(6, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(135, 31)
        Me.Label84.TabIndex = 78
        Me.Label84.Text = "QRブランド区分"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQRBRAND
        '
        Me.txtQRBRAND.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQRBRAND.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtQRBRAND.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtQRBRAND.Location = New System.Drawing.Point(144, 0)
        Me.txtQRBRAND.MaxLength = 1
        Me.txtQRBRAND.Name = "txtQRBRAND"
        Me.txtQRBRAND.Size = New System.Drawing.Size(28, 31)
        Me.txtQRBRAND.TabIndex = 77
        '
        'pnlTSUSIN
        '
        Me.pnlTSUSIN.Controls.Add(Me.Panel24)
        Me.pnlTSUSIN.Controls.Add(Me.Label136)
        Me.pnlTSUSIN.Location = New System.Drawing.Point(11, 74)
        Me.pnlTSUSIN.Name = "pnlTSUSIN"
        Me.pnlTSUSIN.Size = New System.Drawing.Size(356, 33)
        Me.pnlTSUSIN.TabIndex = 76
        '
        'Panel24
        '
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.radTSUSIN9600)
        Me.Panel24.Controls.Add(Me.radTSUSIN4800)
        Me.Panel24.Location = New System.Drawing.Point(143, 0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(200, 31)
        Me.Panel24.TabIndex = 75
        '
        'radTSUSIN9600
        '
        Me.radTSUSIN9600.AutoSize = True
        Me.radTSUSIN9600.Location = New System.Drawing.Point(105, 1)
        Me.radTSUSIN9600.Name = "radTSUSIN9600"
        Me.radTSUSIN9600.Size = New System.Drawing.Size(89, 27)
        Me.radTSUSIN9600.TabIndex = 10169
        Me.radTSUSIN9600.Text = "9600bps"
        Me.radTSUSIN9600.UseVisualStyleBackColor = True
        '
        'radTSUSIN4800
        '
        Me.radTSUSIN4800.AutoSize = True
        Me.radTSUSIN4800.Location = New System.Drawing.Point(14, 1)
        Me.radTSUSIN4800.Name = "radTSUSIN4800"
        Me.radTSUSIN4800.Size = New System.Drawing.Size(89, 27)
        Me.radTSUSIN4800.TabIndex = 10168
        Me.radTSUSIN4800.Text = "4800bps"
        Me.radTSUSIN4800.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(5, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(135, 31)
        Me.Label136.TabIndex = 73
        Me.Label136.Text = "通信速度"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnREGIADD
        '
        Me.btnREGIADD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnREGIADD.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnREGIADD.ForeColor = System.Drawing.Color.White
        Me.btnREGIADD.Location = New System.Drawing.Point(374, 76)
        Me.btnREGIADD.Name = "btnREGIADD"
        Me.btnREGIADD.Size = New System.Drawing.Size(130, 29)
        Me.btnREGIADD.TabIndex = 71
        Me.btnREGIADD.Text = "レジストリ登録"
        Me.btnREGIADD.UseVisualStyleBackColor = False
        '
        'pnlFENRADOR_MODE
        '
        Me.pnlFENRADOR_MODE.Controls.Add(Me.btnREGUPD)
        Me.pnlFENRADOR_MODE.Controls.Add(Me.txtFENRADOR_MODE)
        Me.pnlFENRADOR_MODE.Location = New System.Drawing.Point(421, 0)
        Me.pnlFENRADOR_MODE.Name = "pnlFENRADOR_MODE"
        Me.pnlFENRADOR_MODE.Size = New System.Drawing.Size(108, 33)
        Me.pnlFENRADOR_MODE.TabIndex = 70
        '
        'btnREGUPD
        '
        Me.btnREGUPD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnREGUPD.ForeColor = System.Drawing.Color.White
        Me.btnREGUPD.Location = New System.Drawing.Point(36, 2)
        Me.btnREGUPD.Name = "btnREGUPD"
        Me.btnREGUPD.Size = New System.Drawing.Size(59, 29)
        Me.btnREGUPD.TabIndex = 69
        Me.btnREGUPD.Text = "変更"
        Me.btnREGUPD.UseVisualStyleBackColor = False
        '
        'txtFENRADOR_MODE
        '
        Me.txtFENRADOR_MODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFENRADOR_MODE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFENRADOR_MODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFENRADOR_MODE.Location = New System.Drawing.Point(4, 0)
        Me.txtFENRADOR_MODE.MaxLength = 1
        Me.txtFENRADOR_MODE.Name = "txtFENRADOR_MODE"
        Me.txtFENRADOR_MODE.Size = New System.Drawing.Size(26, 31)
        Me.txtFENRADOR_MODE.TabIndex = 66
        '
        'Label283
        '
        Me.Label283.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label283.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label283.ForeColor = System.Drawing.Color.Black
        Me.Label283.Location = New System.Drawing.Point(16, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(135, 31)
        Me.Label283.TabIndex = 67
        Me.Label283.Text = "通信ｲﾝﾀｰﾌｪｲｽ"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCOMPORT
        '
        Me.lblCOMPORT.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblCOMPORT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOMPORT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOMPORT.ForeColor = System.Drawing.Color.Black
        Me.lblCOMPORT.Location = New System.Drawing.Point(16, 37)
        Me.lblCOMPORT.Name = "lblCOMPORT"
        Me.lblCOMPORT.Size = New System.Drawing.Size(135, 31)
        Me.lblCOMPORT.TabIndex = 65
        Me.lblCOMPORT.Text = "接続COMポート"
        Me.lblCOMPORT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCOMPORT
        '
        Me.txtCOMPORT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOMPORT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCOMPORT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCOMPORT.Location = New System.Drawing.Point(154, 37)
        Me.txtCOMPORT.MaxLength = 5
        Me.txtCOMPORT.Name = "txtCOMPORT"
        Me.txtCOMPORT.Size = New System.Drawing.Size(200, 31)
        Me.txtCOMPORT.TabIndex = 60
        Me.txtCOMPORT.Text = "192.168.1.100"
        '
        'lblFENRADOR_MODE
        '
        Me.lblFENRADOR_MODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFENRADOR_MODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFENRADOR_MODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFENRADOR_MODE.ForeColor = System.Drawing.Color.Black
        Me.lblFENRADOR_MODE.Location = New System.Drawing.Point(154, 0)
        Me.lblFENRADOR_MODE.Name = "lblFENRADOR_MODE"
        Me.lblFENRADOR_MODE.Size = New System.Drawing.Size(260, 31)
        Me.lblFENRADOR_MODE.TabIndex = 68
        Me.lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB mini-B ）"
        Me.lblFENRADOR_MODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radCAT_ON2
        '
        Me.radCAT_ON2.AutoSize = True
        Me.radCAT_ON2.Location = New System.Drawing.Point(474, 84)
        Me.radCAT_ON2.Name = "radCAT_ON2"
        Me.radCAT_ON2.Size = New System.Drawing.Size(105, 27)
        Me.radCAT_ON2.TabIndex = 10150
        Me.radCAT_ON2.Text = "Fenrador 連動"
        Me.radCAT_ON2.UseVisualStyleBackColor = True
        '
        'radCAT_ON1
        '
        Me.radCAT_ON1.AutoSize = True
        Me.radCAT_ON1.Location = New System.Drawing.Point(353, 84)
        Me.radCAT_ON1.Name = "radCAT_ON1"
        Me.radCAT_ON1.Size = New System.Drawing.Size(101, 27)
        Me.radCAT_ON1.TabIndex = 10149
        Me.radCAT_ON1.Text = "dranoNor 連動"
        Me.radCAT_ON1.UseVisualStyleBackColor = True
        '
        'radCAT_OFF
        '
        Me.radCAT_OFF.AutoSize = True
        Me.radCAT_OFF.Checked = True
        Me.radCAT_OFF.Location = New System.Drawing.Point(263, 84)
        Me.radCAT_OFF.Name = "radCAT_OFF"
        Me.radCAT_OFF.Size = New System.Drawing.Size(73, 27)
        Me.radCAT_OFF.TabIndex = 10148
        Me.radCAT_OFF.TabStop = True
        Me.radCAT_OFF.Text = "しない"
        Me.radCAT_OFF.UseVisualStyleBackColor = True
        '
        'pnlDRANONOR_ON
        '
        Me.pnlDRANONOR_ON.Controls.Add(Me.btnDRANONOR_TEST2)
        Me.pnlDRANONOR_ON.Controls.Add(Me.btnDRANONOR_TEST)
        Me.pnlDRANONOR_ON.Controls.Add(Me.btnDRANONOR_HENKOU)
        Me.pnlDRANONOR_ON.Controls.Add(Me.Label134)
        Me.pnlDRANONOR_ON.Controls.Add(Me.txtDRANONOR_NINSYO)
        Me.pnlDRANONOR_ON.Controls.Add(Me.lblDRANONOR_NINSYO)
        Me.pnlDRANONOR_ON.Location = New System.Drawing.Point(74, 127)
        Me.pnlDRANONOR_ON.Name = "pnlDRANONOR_ON"
        Me.pnlDRANONOR_ON.Size = New System.Drawing.Size(967, 101)
        Me.pnlDRANONOR_ON.TabIndex = 10147
        '
        'btnDRANONOR_TEST2
        '
        Me.btnDRANONOR_TEST2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDRANONOR_TEST2.Location = New System.Drawing.Point(261, 49)
        Me.btnDRANONOR_TEST2.Name = "btnDRANONOR_TEST2"
        Me.btnDRANONOR_TEST2.Size = New System.Drawing.Size(192, 45)
        Me.btnDRANONOR_TEST2.TabIndex = 68
        Me.btnDRANONOR_TEST2.Text = "dranoNor 売上テスト"
        Me.btnDRANONOR_TEST2.UseVisualStyleBackColor = False
        '
        'btnDRANONOR_TEST
        '
        Me.btnDRANONOR_TEST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDRANONOR_TEST.Location = New System.Drawing.Point(16, 49)
        Me.btnDRANONOR_TEST.Name = "btnDRANONOR_TEST"
        Me.btnDRANONOR_TEST.Size = New System.Drawing.Size(192, 45)
        Me.btnDRANONOR_TEST.TabIndex = 67
        Me.btnDRANONOR_TEST.Text = "dranoNor カード有効性判定"
        Me.btnDRANONOR_TEST.UseVisualStyleBackColor = False
        '
        'btnDRANONOR_HENKOU
        '
        Me.btnDRANONOR_HENKOU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnDRANONOR_HENKOU.ForeColor = System.Drawing.Color.White
        Me.btnDRANONOR_HENKOU.Location = New System.Drawing.Point(860, 39)
        Me.btnDRANONOR_HENKOU.Name = "btnDRANONOR_HENKOU"
        Me.btnDRANONOR_HENKOU.Size = New System.Drawing.Size(97, 29)
        Me.btnDRANONOR_HENKOU.TabIndex = 66
        Me.btnDRANONOR_HENKOU.Text = "変更する"
        Me.btnDRANONOR_HENKOU.UseVisualStyleBackColor = False
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label134.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(16, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(135, 36)
        Me.Label134.TabIndex = 65
        Me.Label134.Text = "認証コード"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDRANONOR_NINSYO
        '
        Me.txtDRANONOR_NINSYO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDRANONOR_NINSYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDRANONOR_NINSYO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDRANONOR_NINSYO.Location = New System.Drawing.Point(156, 2)
        Me.txtDRANONOR_NINSYO.MaxLength = 255
        Me.txtDRANONOR_NINSYO.Multiline = True
        Me.txtDRANONOR_NINSYO.Name = "txtDRANONOR_NINSYO"
        Me.txtDRANONOR_NINSYO.Size = New System.Drawing.Size(800, 33)
        Me.txtDRANONOR_NINSYO.TabIndex = 60
        '
        'lblDRANONOR_NINSYO
        '
        Me.lblDRANONOR_NINSYO.BackColor = System.Drawing.Color.LightGray
        Me.lblDRANONOR_NINSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDRANONOR_NINSYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDRANONOR_NINSYO.ForeColor = System.Drawing.Color.Black
        Me.lblDRANONOR_NINSYO.Location = New System.Drawing.Point(154, 0)
        Me.lblDRANONOR_NINSYO.Name = "lblDRANONOR_NINSYO"
        Me.lblDRANONOR_NINSYO.Size = New System.Drawing.Size(803, 36)
        Me.lblDRANONOR_NINSYO.TabIndex = 10150
        Me.lblDRANONOR_NINSYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCREKBN
        '
        Me.lblCREKBN.BackColor = System.Drawing.Color.White
        Me.lblCREKBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCREKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCREKBN.ForeColor = System.Drawing.Color.Black
        Me.lblCREKBN.Location = New System.Drawing.Point(228, 80)
        Me.lblCREKBN.Name = "lblCREKBN"
        Me.lblCREKBN.Size = New System.Drawing.Size(502, 36)
        Me.lblCREKBN.TabIndex = 10146
        Me.lblCREKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(90, 80)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(135, 36)
        Me.Label137.TabIndex = 10145
        Me.Label137.Text = "クレジット連動"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub

End Class
