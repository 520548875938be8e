Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm70MNT_KIHON))
        Me.radSII58.Size = New System.Drawing.Size(57, 19)
        Me.radSII58.TabIndex = 108
        Me.radSII58.TabStop = True
        Me.radSII58.Text = "58mm"
        Me.radSII58.UseVisualStyleBackColor = True
        '
        'radSII80
        '
        Me.radSII80.AutoSize = True
        Me.radSII80.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radSII80.Location = New System.Drawing.Point(340, 20)
        Me.radSII80.Name = "radSII80"
        Me.radSII80.Size = New System.Drawing.Size(57, 19)
        Me.radSII80.TabIndex = 109
        Me.radSII80.TabStop = True
        Me.radSII80.Text = "80mm"
        Me.radSII80.UseVisualStyleBackColor = True
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.BackColor = System.Drawing.Color.Transparent
        Me.Label264.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label264.ForeColor = System.Drawing.Color.Black
        Me.Label264.Location = New System.Drawing.Point(131, 2)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(98, 18)
        Me.Label264.TabIndex = 107
        Me.Label264.Text = "ｽﾀｰ精密 TSP143"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.BackColor = System.Drawing.Color.Transparent
        Me.Label263.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label263.ForeColor = System.Drawing.Color.Black
        Me.Label263.Location = New System.Drawing.Point(12, 2)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(89, 18)
        Me.Label263.TabIndex = 106
        Me.Label263.Text = "ｽﾀｰ精密 mPOP"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radHABA48
        '
        Me.radHABA48.AutoSize = True
        Me.radHABA48.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHABA48.Location = New System.Drawing.Point(30, 20)
        Me.radHABA48.Name = "radHABA48"
        Me.radHABA48.Size = New System.Drawing.Size(57, 19)
        Me.radHABA48.TabIndex = 99
        Me.radHABA48.TabStop = True
        Me.radHABA48.Text = "48mm"
        Me.radHABA48.UseVisualStyleBackColor = True
        '
        'radHABA58
        '
        Me.radHABA58.AutoSize = True
        Me.radHABA58.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHABA58.Location = New System.Drawing.Point(115, 20)
        Me.radHABA58.Name = "radHABA58"
        Me.radHABA58.Size = New System.Drawing.Size(57, 19)
        Me.radHABA58.TabIndex = 92
        Me.radHABA58.TabStop = True
        Me.radHABA58.Text = "58mm"
        Me.radHABA58.UseVisualStyleBackColor = True
        '
        'radHABA80
        '
        Me.radHABA80.AutoSize = True
        Me.radHABA80.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHABA80.Location = New System.Drawing.Point(185, 20)
        Me.radHABA80.Name = "radHABA80"
        Me.radHABA80.Size = New System.Drawing.Size(57, 19)
        Me.radHABA80.TabIndex = 93
        Me.radHABA80.TabStop = True
        Me.radHABA80.Text = "80mm"
        Me.radHABA80.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(164, 369)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(243, 18)
        Me.Label99.TabIndex = 105
        Me.Label99.Text = "bmp 300×60 ピクセルで作成してください"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPRT1A4
        '
        Me.chkPRT1A4.AutoSize = True
        Me.chkPRT1A4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPRT1A4.Location = New System.Drawing.Point(187, 105)
        Me.chkPRT1A4.Name = "chkPRT1A4"
        Me.chkPRT1A4.Size = New System.Drawing.Size(246, 22)
        Me.chkPRT1A4.TabIndex = 104
        Me.chkPRT1A4.Text = "A4用紙に印刷するプリンタ（改ページ）"
        Me.chkPRT1A4.UseVisualStyleBackColor = True
        '
        'chkBOLD
        '
        Me.chkBOLD.AutoSize = True
        Me.chkBOLD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBOLD.Location = New System.Drawing.Point(185, 215)
        Me.chkBOLD.Name = "chkBOLD"
        Me.chkBOLD.Size = New System.Drawing.Size(59, 27)
        Me.chkBOLD.TabIndex = 103
        Me.chkBOLD.Text = "する"
        Me.chkBOLD.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.OliveDrab
        Me.Label98.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.White
        Me.Label98.Location = New System.Drawing.Point(70, 212)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(108, 30)
        Me.Label98.TabIndex = 102
        Me.Label98.Text = "Bold印刷"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLOGO
        '
        Me.chkLOGO.AutoSize = True
        Me.chkLOGO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkLOGO.Location = New System.Drawing.Point(185, 250)
        Me.chkLOGO.Name = "chkLOGO"
        Me.chkLOGO.Size = New System.Drawing.Size(74, 27)
        Me.chkLOGO.TabIndex = 101
        Me.chkLOGO.Text = "しない"
        Me.chkLOGO.UseVisualStyleBackColor = True
        '
        'Label240
        '
        Me.Label240.BackColor = System.Drawing.Color.OliveDrab
        Me.Label240.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.White
        Me.Label240.Location = New System.Drawing.Point(70, 247)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(108, 30)
        Me.Label240.TabIndex = 100
        Me.Label240.Text = "ロゴの印刷"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label227
        '
        Me.Label227.BackColor = System.Drawing.Color.OliveDrab
        Me.Label227.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label227.ForeColor = System.Drawing.Color.White
        Me.Label227.Location = New System.Drawing.Point(70, 398)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(167, 30)
        Me.Label227.TabIndex = 97
        Me.Label227.Text = "調剤入金伝票の印刷"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.OliveDrab
        Me.Label74.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(70, 320)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 30)
        Me.Label74.TabIndex = 95
        Me.Label74.Text = "ロゴファイル"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLOGO
        '
        Me.txtLOGO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLOGO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLOGO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtLOGO.Location = New System.Drawing.Point(182, 320)
        Me.txtLOGO.MaxLength = 30
        Me.txtLOGO.Name = "txtLOGO"
        Me.txtLOGO.Size = New System.Drawing.Size(300, 31)
        Me.txtLOGO.TabIndex = 94
        '
        'txtCMBTM4
        '
        Me.txtCMBTM4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMBTM4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMBTM4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMBTM4.Location = New System.Drawing.Point(980, 346)
        Me.txtCMBTM4.MaxLength = 30
        Me.txtCMBTM4.Multiline = True
        Me.txtCMBTM4.Name = "txtCMBTM4"
        Me.txtCMBTM4.Size = New System.Drawing.Size(321, 30)
        Me.txtCMBTM4.TabIndex = 17
        Me.txtCMBTM4.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMBTM3
        '
        Me.txtCMBTM3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMBTM3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMBTM3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMBTM3.Location = New System.Drawing.Point(980, 313)
        Me.txtCMBTM3.MaxLength = 30
        Me.txtCMBTM3.Multiline = True
        Me.txtCMBTM3.Name = "txtCMBTM3"
        Me.txtCMBTM3.Size = New System.Drawing.Size(321, 30)
        Me.txtCMBTM3.TabIndex = 16
        Me.txtCMBTM3.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMBTM2
        '
        Me.txtCMBTM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMBTM2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMBTM2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMBTM2.Location = New System.Drawing.Point(980, 280)
        Me.txtCMBTM2.MaxLength = 30
        Me.txtCMBTM2.Multiline = True
        Me.txtCMBTM2.Name = "txtCMBTM2"
        Me.txtCMBTM2.Size = New System.Drawing.Size(321, 30)
        Me.txtCMBTM2.TabIndex = 15
        Me.txtCMBTM2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMBTM1
        '
        Me.txtCMBTM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMBTM1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMBTM1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMBTM1.Location = New System.Drawing.Point(980, 247)
        Me.txtCMBTM1.MaxLength = 30
        Me.txtCMBTM1.Multiline = True
        Me.txtCMBTM1.Name = "txtCMBTM1"
        Me.txtCMBTM1.Size = New System.Drawing.Size(321, 30)
        Me.txtCMBTM1.TabIndex = 14
        Me.txtCMBTM1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMTOP4
        '
        Me.txtCMTOP4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMTOP4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMTOP4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMTOP4.Location = New System.Drawing.Point(980, 183)
        Me.txtCMTOP4.MaxLength = 30
        Me.txtCMTOP4.Multiline = True
        Me.txtCMTOP4.Name = "txtCMTOP4"
        Me.txtCMTOP4.Size = New System.Drawing.Size(321, 30)
        Me.txtCMTOP4.TabIndex = 13
        Me.txtCMTOP4.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMTOP3
        '
        Me.txtCMTOP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMTOP3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMTOP3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMTOP3.Location = New System.Drawing.Point(980, 150)
        Me.txtCMTOP3.MaxLength = 30
        Me.txtCMTOP3.Multiline = True
        Me.txtCMTOP3.Name = "txtCMTOP3"
        Me.txtCMTOP3.Size = New System.Drawing.Size(321, 30)
        Me.txtCMTOP3.TabIndex = 12
        Me.txtCMTOP3.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMTOP2
        '
        Me.txtCMTOP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMTOP2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMTOP2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMTOP2.Location = New System.Drawing.Point(980, 117)
        Me.txtCMTOP2.MaxLength = 30
        Me.txtCMTOP2.Multiline = True
        Me.txtCMTOP2.Name = "txtCMTOP2"
        Me.txtCMTOP2.Size = New System.Drawing.Size(321, 30)
        Me.txtCMTOP2.TabIndex = 11
        Me.txtCMTOP2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtCMTOP1
        '
        Me.txtCMTOP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMTOP1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCMTOP1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCMTOP1.Location = New System.Drawing.Point(980, 84)
        Me.txtCMTOP1.MaxLength = 30
        Me.txtCMTOP1.Multiline = True
        Me.txtCMTOP1.Name = "txtCMTOP1"
        Me.txtCMTOP1.Size = New System.Drawing.Size(321, 30)
        Me.txtCMTOP1.TabIndex = 10
        Me.txtCMTOP1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.OliveDrab
        Me.Label48.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(70, 128)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(108, 30)
        Me.Label48.TabIndex = 90
        Me.Label48.Text = "用紙幅"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPREVIEW1
        '
        Me.chkPREVIEW1.AutoSize = True
        Me.chkPREVIEW1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPREVIEW1.Location = New System.Drawing.Point(195, 180)
        Me.chkPREVIEW1.Name = "chkPREVIEW1"
        Me.chkPREVIEW1.Size = New System.Drawing.Size(74, 27)
        Me.chkPREVIEW1.TabIndex = 89
        Me.chkPREVIEW1.Text = "しない"
        Me.chkPREVIEW1.UseVisualStyleBackColor = True
        '
        'cmbPRINTER1
        '
        Me.cmbPRINTER1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER1.FormattingEnabled = True
        Me.cmbPRINTER1.Location = New System.Drawing.Point(182, 73)
        Me.cmbPRINTER1.Name = "cmbPRINTER1"
        Me.cmbPRINTER1.Size = New System.Drawing.Size(361, 31)
        Me.cmbPRINTER1.TabIndex = 88
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.OliveDrab
        Me.Label43.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(70, 177)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 30)
        Me.Label43.TabIndex = 87
        Me.Label43.Text = "レシート印刷"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.OliveDrab
        Me.Label42.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(70, 73)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(108, 30)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "プリンター"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(70, 30)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(300, 28)
        Me.Label41.TabIndex = 84
        Me.Label41.Text = "レシートの印刷"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(953, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(300, 28)
        Me.Label18.TabIndex = 83
        Me.Label18.Text = "コマーシャルメーセージ"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.OliveDrab
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(953, 346)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 30)
        Me.Label13.TabIndex = 81
        Me.Label13.Text = "4"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.OliveDrab
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(953, 313)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 30)
        Me.Label14.TabIndex = 80
        Me.Label14.Text = "3"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.OliveDrab
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(953, 247)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 30)
        Me.Label15.TabIndex = 79
        Me.Label15.Text = "１"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.OliveDrab
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(953, 280)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 30)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "2"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.OliveDrab
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(953, 183)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 30)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "4"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.OliveDrab
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(953, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 30)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.OliveDrab
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(953, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 30)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "１"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.OliveDrab
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(953, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 30)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "2"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBASYO
        '
        Me.lblBASYO.AutoSize = True
        Me.lblBASYO.BackColor = System.Drawing.Color.Transparent
        Me.lblBASYO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBASYO.ForeColor = System.Drawing.Color.Black
        Me.lblBASYO.Location = New System.Drawing.Point(164, 351)
        Me.lblBASYO.Name = "lblBASYO"
        Me.lblBASYO.Size = New System.Drawing.Size(315, 18)
        Me.lblBASYO.TabIndex = 96
        Me.lblBASYO.Text = "ロゴファイルは C:\IxneVik\LGO の下に置いてください"
        Me.lblBASYO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(953, 225)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 23)
        Me.Label17.TabIndex = 82
        Me.Label17.Text = "レシート下部"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(953, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 23)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "レシート上部"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.BackColor = System.Drawing.Color.Transparent
        Me.Label346.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label346.ForeColor = System.Drawing.Color.Black
        Me.Label346.Location = New System.Drawing.Point(796, 231)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(124, 18)
        Me.Label346.TabIndex = 111
        Me.Label346.Text = " 縦サイズ　 横サイズ"
        Me.Label346.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage02
        '
        Me.TabPage02.Controls.Add(Me.Label100)
        Me.TabPage02.Controls.Add(Me.Label83)
        Me.TabPage02.Controls.Add(Me.Label81)
        Me.TabPage02.Controls.Add(Me.txtSOUSA)
        Me.TabPage02.Controls.Add(Me.Label82)
        Me.TabPage02.Location = New System.Drawing.Point(4, 60)
        Me.TabPage02.Name = "TabPage02"
        Me.TabPage02.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage02.TabIndex = 13
        Me.TabPage02.Text = "■セキュリティ"
        Me.TabPage02.UseVisualStyleBackColor = True
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(194, 80)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(409, 23)
        Me.Label100.TabIndex = 65
        Me.Label100.Text = "2：レジ登録の操作開始時に担当者コードを必須入力にする"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(194, 33)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(244, 23)
        Me.Label83.TabIndex = 64
        Me.Label83.Text = "0：ログイン担当者を操作者とする"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(194, 56)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(379, 23)
        Me.Label81.TabIndex = 63
        Me.Label81.Text = "1：全ての操作開始時に担当者コードを必須入力にする"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSOUSA
        '
        Me.txtSOUSA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSOUSA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSOUSA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSOUSA.Location = New System.Drawing.Point(154, 30)
        Me.txtSOUSA.MaxLength = 1
        Me.txtSOUSA.Name = "txtSOUSA"
        Me.txtSOUSA.Size = New System.Drawing.Size(24, 31)
        Me.txtSOUSA.TabIndex = 61
        Me.txtSOUSA.Text = "0"
        Me.txtSOUSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label82.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Location = New System.Drawing.Point(40, 30)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(108, 30)
        Me.Label82.TabIndex = 62
        Me.Label82.Text = "操作者記録"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage01
        '
        Me.TabPage01.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage01.Controls.Add(Me.TextBox2)
        Me.TabPage01.Controls.Add(Me.Label347)
        Me.TabPage01.Controls.Add(Me.TextBox1)
        Me.TabPage01.Controls.Add(Me.Label95)
        Me.TabPage01.Controls.Add(Me.txtURIKAN)
        Me.TabPage01.Controls.Add(Me.Label317)
        Me.TabPage01.Controls.Add(Me.Label316)
        Me.TabPage01.Controls.Add(Me.Label300)
        Me.TabPage01.Controls.Add(Me.txtZEIHASU)
        Me.TabPage01.Controls.Add(Me.Label299)
        Me.TabPage01.Controls.Add(Me.txtJNAME)
        Me.TabPage01.Controls.Add(Me.txtMODORI)
        Me.TabPage01.Controls.Add(Me.Label167)
        Me.TabPage01.Controls.Add(Me.Label144)
        Me.TabPage01.Controls.Add(Me.Label107)
        Me.TabPage01.Controls.Add(Me.txtKIRIKAE)
        Me.TabPage01.Controls.Add(Me.Label106)
        Me.TabPage01.Controls.Add(Me.radSEISAN2)
        Me.TabPage01.Controls.Add(Me.radSEISAN1)
        Me.TabPage01.Controls.Add(Me.Label109)
        Me.TabPage01.Controls.Add(Me.lblTENBAN)
        Me.TabPage01.Controls.Add(Me.Label125)
        Me.TabPage01.Controls.Add(Me.txtFAXNO)
        Me.TabPage01.Controls.Add(Me.Label29)
        Me.TabPage01.Controls.Add(Me.txtTOUROKU)
        Me.TabPage01.Controls.Add(Me.txtTIME2)
        Me.TabPage01.Controls.Add(Me.txtTIME1)
        Me.TabPage01.Controls.Add(Me.txtTELNO)
        Me.TabPage01.Controls.Add(Me.txtADDR2)
        Me.TabPage01.Controls.Add(Me.txtADDR1)
        Me.TabPage01.Controls.Add(Me.txtTENMEI)
        Me.TabPage01.Controls.Add(Me.lblTEKIKAKU)
        Me.TabPage01.Controls.Add(Me.Label80)
        Me.TabPage01.Controls.Add(Me.Label78)
        Me.TabPage01.Controls.Add(Me.cmbKAIZOUDO)
        Me.TabPage01.Controls.Add(Me.Label226)
        Me.TabPage01.Controls.Add(Me.Label5)
        Me.TabPage01.Controls.Add(Me.PictureBox2)
        Me.TabPage01.Controls.Add(Me.PictureBox1)
        Me.TabPage01.Controls.Add(Me.Label2)
        Me.TabPage01.Controls.Add(Me.Label10)
        Me.TabPage01.Controls.Add(Me.Label9)
        Me.TabPage01.Controls.Add(Me.Label1)
        Me.TabPage01.Controls.Add(Me.Label4)
        Me.TabPage01.Controls.Add(Me.Label79)
        Me.TabPage01.Controls.Add(Me.Panel7)
        Me.TabPage01.Controls.Add(Me.Label253)
        Me.TabPage01.Controls.Add(Me.Label96)
        Me.TabPage01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage01.Location = New System.Drawing.Point(4, 60)
        Me.TabPage01.Name = "TabPage01"
        Me.TabPage01.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage01.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage01.TabIndex = 0
        Me.TabPage01.Text = "■店舗情報"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox2.Location = New System.Drawing.Point(584, 390)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(125, 31)
        Me.TextBox2.TabIndex = 137
        '
        'Label347
        '
        Me.Label347.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label347.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label347.ForeColor = System.Drawing.Color.White
        Me.Label347.Location = New System.Drawing.Point(500, 390)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(79, 30)
        Me.Label347.TabIndex = 138
        Me.Label347.Text = "エラー音"
        Me.Label347.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox1.Location = New System.Drawing.Point(369, 390)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(125, 31)
        Me.TextBox1.TabIndex = 135
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label95.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Location = New System.Drawing.Point(285, 390)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(79, 30)
        Me.Label95.TabIndex = 136
        Me.Label95.Text = " 完了音"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtURIKAN
        '
        Me.txtURIKAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtURIKAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtURIKAN.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtURIKAN.Location = New System.Drawing.Point(154, 390)
        Me.txtURIKAN.MaxLength = 50
        Me.txtURIKAN.Name = "txtURIKAN"
        Me.txtURIKAN.Size = New System.Drawing.Size(125, 31)
        Me.txtURIKAN.TabIndex = 133
        '
        'Label317
        '
        Me.Label317.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label317.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label317.ForeColor = System.Drawing.Color.White
        Me.Label317.Location = New System.Drawing.Point(40, 390)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(108, 30)
        Me.Label317.TabIndex = 134
        Me.Label317.Text = " 売上終了音"
        Me.Label317.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.BackColor = System.Drawing.Color.Transparent
        Me.Label316.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label316.ForeColor = System.Drawing.Color.Black
        Me.Label316.Location = New System.Drawing.Point(698, 139)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(85, 23)
        Me.Label316.TabIndex = 132
        Me.Label316.Text = "印字します"
        Me.Label316.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.BackColor = System.Drawing.Color.Transparent
        Me.Label300.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label300.ForeColor = System.Drawing.Color.Black
        Me.Label300.Location = New System.Drawing.Point(184, 355)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(209, 18)
        Me.Label300.TabIndex = 129
        Me.Label300.Text = "0：切捨て、1：四捨五入、2：切上げ"
        Me.Label300.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZEIHASU
        '
        Me.txtZEIHASU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZEIHASU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZEIHASU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZEIHASU.Location = New System.Drawing.Point(154, 350)
        Me.txtZEIHASU.MaxLength = 1
        Me.txtZEIHASU.Name = "txtZEIHASU"
        Me.txtZEIHASU.Size = New System.Drawing.Size(23, 31)
        Me.txtZEIHASU.TabIndex = 128
        Me.txtZEIHASU.Text = "9"
        '
        'Label299
        '
        Me.Label299.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label299.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label299.ForeColor = System.Drawing.Color.White
        Me.Label299.Location = New System.Drawing.Point(40, 350)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(108, 30)
        Me.Label299.TabIndex = 127
        Me.Label299.Text = "消費税の端数"
        Me.Label299.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtJNAME
        '
        Me.txtJNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJNAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJNAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtJNAME.Location = New System.Drawing.Point(911, 108)
        Me.txtJNAME.MaxLength = 30
        Me.txtJNAME.Name = "txtJNAME"
        Me.txtJNAME.Size = New System.Drawing.Size(385, 31)
        Me.txtJNAME.TabIndex = 126
        Me.txtJNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtMODORI
        '
        Me.txtMODORI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMODORI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMODORI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMODORI.Location = New System.Drawing.Point(747, 270)
        Me.txtMODORI.MaxLength = 4
        Me.txtMODORI.Name = "txtMODORI"
        Me.txtMODORI.Size = New System.Drawing.Size(58, 31)
        Me.txtMODORI.TabIndex = 123
        Me.txtMODORI.Text = "99"
        Me.txtMODORI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label167.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.White
        Me.Label167.Location = New System.Drawing.Point(522, 270)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(219, 30)
        Me.Label167.TabIndex = 122
        Me.Label167.Text = "売上終了後の切換時間（秒）"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label144.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.White
        Me.Label144.Location = New System.Drawing.Point(352, 312)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(108, 30)
        Me.Label144.TabIndex = 119
        Me.Label144.Text = "営業曜日"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Location = New System.Drawing.Point(335, 245)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(288, 18)
        Me.Label107.TabIndex = 118
        Me.Label107.Text = "24時を超えるときは時間＋24で設定してください。"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKIRIKAE
        '
        Me.txtKIRIKAE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIRIKAE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIRIKAE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIRIKAE.Location = New System.Drawing.Point(466, 270)
        Me.txtKIRIKAE.MaxLength = 2
        Me.txtKIRIKAE.Name = "txtKIRIKAE"
        Me.txtKIRIKAE.Size = New System.Drawing.Size(36, 31)
        Me.txtKIRIKAE.TabIndex = 117
        Me.txtKIRIKAE.Text = "99"
        Me.txtKIRIKAE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label106.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.White
        Me.Label106.Location = New System.Drawing.Point(352, 270)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(108, 30)
        Me.Label106.TabIndex = 116
        Me.Label106.Text = "営業切替時間"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radSEISAN2
        '
        Me.radSEISAN2.AutoSize = True
        Me.radSEISAN2.BackColor = System.Drawing.Color.White
        Me.radSEISAN2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radSEISAN2.Location = New System.Drawing.Point(260, 313)
        Me.radSEISAN2.Name = "radSEISAN2"
        Me.radSEISAN2.Size = New System.Drawing.Size(53, 24)
        Me.radSEISAN2.TabIndex = 115
        Me.radSEISAN2.TabStop = True
        Me.radSEISAN2.Text = "する"
        Me.radSEISAN2.UseVisualStyleBackColor = False
        '
        'radSEISAN1
        '
        Me.radSEISAN1.AutoSize = True
        Me.radSEISAN1.BackColor = System.Drawing.Color.White
        Me.radSEISAN1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radSEISAN1.Location = New System.Drawing.Point(170, 313)
        Me.radSEISAN1.Name = "radSEISAN1"
        Me.radSEISAN1.Size = New System.Drawing.Size(66, 24)
        Me.radSEISAN1.TabIndex = 114
        Me.radSEISAN1.TabStop = True
        Me.radSEISAN1.Text = "しない"
        Me.radSEISAN1.UseVisualStyleBackColor = False
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.White
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Black
        Me.Label109.Location = New System.Drawing.Point(154, 310)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(191, 30)
        Me.Label109.TabIndex = 113
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTENBAN
        '
        Me.lblTENBAN.BackColor = System.Drawing.Color.LightGray
        Me.lblTENBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENBAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENBAN.ForeColor = System.Drawing.Color.Black
        Me.lblTENBAN.Location = New System.Drawing.Point(154, 30)
        Me.lblTENBAN.Name = "lblTENBAN"
        Me.lblTENBAN.Size = New System.Drawing.Size(80, 30)
        Me.lblTENBAN.TabIndex = 112
        Me.lblTENBAN.Text = "10001"
        Me.lblTENBAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label125.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label125.ForeColor = System.Drawing.Color.White
        Me.Label125.Location = New System.Drawing.Point(40, 310)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(108, 30)
        Me.Label125.TabIndex = 108
        Me.Label125.Text = "１日複数回点検"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFAXNO
        '
        Me.txtFAXNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFAXNO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFAXNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFAXNO.Location = New System.Drawing.Point(466, 190)
        Me.txtFAXNO.MaxLength = 20
        Me.txtFAXNO.Name = "txtFAXNO"
        Me.txtFAXNO.Size = New System.Drawing.Size(191, 31)
        Me.txtFAXNO.TabIndex = 106
        Me.txtFAXNO.Text = "12345678"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(352, 190)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(108, 30)
        Me.Label29.TabIndex = 107
        Me.Label29.Text = "ＦＡＸ番号"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTOUROKU
        '
        Me.txtTOUROKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTOUROKU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTOUROKU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTOUROKU.Location = New System.Drawing.Point(911, 70)
        Me.txtTOUROKU.MaxLength = 20
        Me.txtTOUROKU.Name = "txtTOUROKU"
        Me.txtTOUROKU.Size = New System.Drawing.Size(233, 31)
        Me.txtTOUROKU.TabIndex = 99
        Me.txtTOUROKU.Text = "T1234567890123"
        '
        'txtTIME2
        '
        Me.txtTIME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTIME2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTIME2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTIME2.Location = New System.Drawing.Point(227, 230)
        Me.txtTIME2.MaxLength = 4
        Me.txtTIME2.Name = "txtTIME2"
        Me.txtTIME2.Size = New System.Drawing.Size(52, 31)
        Me.txtTIME2.TabIndex = 97
        Me.txtTIME2.Text = "9999"
        '
        'txtTIME1
        '
        Me.txtTIME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTIME1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTIME1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTIME1.Location = New System.Drawing.Point(154, 230)
        Me.txtTIME1.MaxLength = 4
        Me.txtTIME1.Name = "txtTIME1"
        Me.txtTIME1.Size = New System.Drawing.Size(52, 31)
        Me.txtTIME1.TabIndex = 95
        Me.txtTIME1.Text = "9999"
        '
        'txtTELNO
        '
        Me.txtTELNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTELNO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTELNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTELNO.Location = New System.Drawing.Point(154, 190)
        Me.txtTELNO.MaxLength = 20
        Me.txtTELNO.Name = "txtTELNO"
        Me.txtTELNO.Size = New System.Drawing.Size(191, 31)
        Me.txtTELNO.TabIndex = 5
        Me.txtTELNO.Text = "12345678"
        '
        'txtADDR2
        '
        Me.txtADDR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADDR2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtADDR2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtADDR2.Location = New System.Drawing.Point(154, 150)
        Me.txtADDR2.MaxLength = 30
        Me.txtADDR2.Name = "txtADDR2"
        Me.txtADDR2.Size = New System.Drawing.Size(503, 31)
        Me.txtADDR2.TabIndex = 4
        Me.txtADDR2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtADDR1
        '
        Me.txtADDR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADDR1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtADDR1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtADDR1.Location = New System.Drawing.Point(154, 110)
        Me.txtADDR1.MaxLength = 30
        Me.txtADDR1.Name = "txtADDR1"
        Me.txtADDR1.Size = New System.Drawing.Size(503, 31)
        Me.txtADDR1.TabIndex = 3
        Me.txtADDR1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtTENMEI
        '
        Me.txtTENMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTENMEI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTENMEI.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTENMEI.Location = New System.Drawing.Point(154, 70)
        Me.txtTENMEI.MaxLength = 30
        Me.txtTENMEI.Name = "txtTENMEI"
        Me.txtTENMEI.Size = New System.Drawing.Size(503, 31)
        Me.txtTENMEI.TabIndex = 2
        Me.txtTENMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'lblTEKIKAKU
        '
        Me.lblTEKIKAKU.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblTEKIKAKU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTEKIKAKU.ForeColor = System.Drawing.Color.White
        Me.lblTEKIKAKU.Image = CType(resources.GetObject("lblTEKIKAKU.Image"), System.Drawing.Image)
        Me.lblTEKIKAKU.Location = New System.Drawing.Point(819, 31)
        Me.lblTEKIKAKU.Name = "lblTEKIKAKU"
        Me.lblTEKIKAKU.Size = New System.Drawing.Size(108, 32)
        Me.lblTEKIKAKU.TabIndex = 100
        Me.lblTEKIKAKU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(313, 226)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(355, 23)
        Me.Label80.TabIndex = 98
        Me.Label80.Text = "※時間帯別売上集計の開始・終了時間になります。"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label78.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(40, 230)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(108, 30)
        Me.Label78.TabIndex = 94
        Me.Label78.Text = "営業時間"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbKAIZOUDO
        '
        Me.cmbKAIZOUDO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKAIZOUDO.FormattingEnabled = True
        Me.cmbKAIZOUDO.Location = New System.Drawing.Point(154, 269)
        Me.cmbKAIZOUDO.Name = "cmbKAIZOUDO"
        Me.cmbKAIZOUDO.Size = New System.Drawing.Size(191, 31)
        Me.cmbKAIZOUDO.TabIndex = 93
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label226.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label226.ForeColor = System.Drawing.Color.White
        Me.Label226.Location = New System.Drawing.Point(40, 270)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(108, 30)
        Me.Label226.TabIndex = 67
        Me.Label226.Text = "画面の解像度"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(698, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 23)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "レシートに"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(673, 139)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(11, 81)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 65
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(673, 69)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(11, 93)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 64
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(40, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "ユーザーID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(40, 190)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 30)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "電話番号"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(40, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 30)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "住所２"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(40, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 30)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "住所１"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(40, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "店舗名称"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(205, 234)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(25, 23)
        Me.Label79.TabIndex = 96
        Me.Label79.Text = "～"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.chkYOU8)
        Me.Panel7.Controls.Add(Me.Label151)
        Me.Panel7.Controls.Add(Me.chkYOU7)
        Me.Panel7.Controls.Add(Me.Label150)
        Me.Panel7.Controls.Add(Me.chkYOU6)
        Me.Panel7.Controls.Add(Me.Label149)
        Me.Panel7.Controls.Add(Me.chkYOU5)
        Me.Panel7.Controls.Add(Me.Label148)
        Me.Panel7.Controls.Add(Me.chkYOU4)
        Me.Panel7.Controls.Add(Me.Label147)
        Me.Panel7.Controls.Add(Me.chkYOU3)
        Me.Panel7.Controls.Add(Me.Label146)
        Me.Panel7.Controls.Add(Me.chkYOU2)
    End Sub

End Class
