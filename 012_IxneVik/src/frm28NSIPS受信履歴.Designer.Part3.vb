Partial Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更可能です。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.D1090.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1090.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1090.Location = New System.Drawing.Point(115, 176)
        Me.D1090.Name = "D1090"
        Me.D1090.Size = New System.Drawing.Size(120, 19)
        Me.D1090.TabIndex = 10190
        Me.D1090.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(3, 155)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 19)
        Me.Label33.TabIndex = 10189
        Me.Label33.Text = "住　　所"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1080
        '
        Me.D1080.BackColor = System.Drawing.Color.LightGray
        Me.D1080.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1080.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1080.Location = New System.Drawing.Point(115, 155)
        Me.D1080.Name = "D1080"
        Me.D1080.Size = New System.Drawing.Size(203, 19)
        Me.D1080.TabIndex = 10188
        Me.D1080.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(3, 134)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 19)
        Me.Label35.TabIndex = 10187
        Me.Label35.Text = "郵便番号"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1070
        '
        Me.D1070.BackColor = System.Drawing.Color.LightGray
        Me.D1070.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1070.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1070.Location = New System.Drawing.Point(115, 134)
        Me.D1070.Name = "D1070"
        Me.D1070.Size = New System.Drawing.Size(76, 19)
        Me.D1070.TabIndex = 10186
        Me.D1070.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(3, 323)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(110, 19)
        Me.Label41.TabIndex = 10205
        Me.Label41.Text = "保険種別コード"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1490
        '
        Me.D1490.BackColor = System.Drawing.Color.LightGray
        Me.D1490.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1490.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1490.Location = New System.Drawing.Point(115, 323)
        Me.D1490.Name = "D1490"
        Me.D1490.Size = New System.Drawing.Size(42, 19)
        Me.D1490.TabIndex = 10204
        Me.D1490.Text = "XXXX"
        Me.D1490.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(3, 302)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 19)
        Me.Label43.TabIndex = 10203
        Me.Label43.Text = "保険給付率"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1210
        '
        Me.D1210.BackColor = System.Drawing.Color.LightGray
        Me.D1210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1210.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1210.Location = New System.Drawing.Point(115, 302)
        Me.D1210.Name = "D1210"
        Me.D1210.Size = New System.Drawing.Size(29, 19)
        Me.D1210.TabIndex = 10202
        Me.D1210.Text = "999"
        Me.D1210.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(3, 470)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 19)
        Me.Label59.TabIndex = 10235
        Me.Label59.Text = "薬剤師コード"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2260
        '
        Me.D2260.BackColor = System.Drawing.Color.LightGray
        Me.D2260.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2260.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2260.Location = New System.Drawing.Point(115, 470)
        Me.D2260.Name = "D2260"
        Me.D2260.Size = New System.Drawing.Size(70, 19)
        Me.D2260.TabIndex = 10234
        Me.D2260.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label63.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(3, 449)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(110, 19)
        Me.Label63.TabIndex = 10231
        Me.Label63.Text = "診療科コード"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2190
        '
        Me.D2190.BackColor = System.Drawing.Color.LightGray
        Me.D2190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2190.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2190.Location = New System.Drawing.Point(115, 449)
        Me.D2190.Name = "D2190"
        Me.D2190.Size = New System.Drawing.Size(70, 19)
        Me.D2190.TabIndex = 10230
        Me.D2190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label77.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Location = New System.Drawing.Point(3, 428)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(110, 19)
        Me.Label77.TabIndex = 10219
        Me.Label77.Text = "医療機関コード"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2130
        '
        Me.D2130.BackColor = System.Drawing.Color.LightGray
        Me.D2130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2130.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2130.Location = New System.Drawing.Point(115, 428)
        Me.D2130.Name = "D2130"
        Me.D2130.Size = New System.Drawing.Size(70, 19)
        Me.D2130.TabIndex = 10218
        Me.D2130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label79.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(3, 407)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(110, 19)
        Me.Label79.TabIndex = 10217
        Me.Label79.Text = "調 剤 日"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2080
        '
        Me.D2080.BackColor = System.Drawing.Color.LightGray
        Me.D2080.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2080.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2080.Location = New System.Drawing.Point(115, 407)
        Me.D2080.Name = "D2080"
        Me.D2080.Size = New System.Drawing.Size(83, 19)
        Me.D2080.TabIndex = 10216
        Me.D2080.Text = "2017/07/07"
        Me.D2080.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label81.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Location = New System.Drawing.Point(3, 386)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(110, 19)
        Me.Label81.TabIndex = 10215
        Me.Label81.Text = "受 付 日"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2070
        '
        Me.D2070.BackColor = System.Drawing.Color.LightGray
        Me.D2070.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2070.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2070.Location = New System.Drawing.Point(115, 386)
        Me.D2070.Name = "D2070"
        Me.D2070.Size = New System.Drawing.Size(83, 19)
        Me.D2070.TabIndex = 10214
        Me.D2070.Text = "2017/07/07"
        Me.D2070.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label83.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Location = New System.Drawing.Point(3, 365)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(110, 19)
        Me.Label83.TabIndex = 10213
        Me.Label83.Text = "受付番号"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2030
        '
        Me.D2030.BackColor = System.Drawing.Color.LightGray
        Me.D2030.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2030.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2030.Location = New System.Drawing.Point(115, 365)
        Me.D2030.Name = "D2030"
        Me.D2030.Size = New System.Drawing.Size(42, 19)
        Me.D2030.TabIndex = 10212
        Me.D2030.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label85.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Location = New System.Drawing.Point(3, 344)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(110, 19)
        Me.Label85.TabIndex = 10211
        Me.Label85.Text = "処方せん番号"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D2020
        '
        Me.D2020.BackColor = System.Drawing.Color.LightGray
        Me.D2020.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D2020.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D2020.Location = New System.Drawing.Point(115, 344)
        Me.D2020.Name = "D2020"
        Me.D2020.Size = New System.Drawing.Size(118, 19)
        Me.D2020.TabIndex = 10210
        Me.D2020.Text = "002017062800001"
        Me.D2020.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'D1130N
        '
        Me.D1130N.BackColor = System.Drawing.Color.Transparent
        Me.D1130N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1130N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1130N.Location = New System.Drawing.Point(136, 197)
        Me.D1130N.Name = "D1130N"
        Me.D1130N.Size = New System.Drawing.Size(131, 19)
        Me.D1130N.TabIndex = 10251
        Me.D1130N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'D1140N
        '
        Me.D1140N.BackColor = System.Drawing.Color.Transparent
        Me.D1140N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1140N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1140N.Location = New System.Drawing.Point(136, 218)
        Me.D1140N.Name = "D1140N"
        Me.D1140N.Size = New System.Drawing.Size(131, 19)
        Me.D1140N.TabIndex = 10252
        Me.D1140N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'D1190N
        '
        Me.D1190N.BackColor = System.Drawing.Color.Transparent
        Me.D1190N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1190N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1190N.Location = New System.Drawing.Point(136, 260)
        Me.D1190N.Name = "D1190N"
        Me.D1190N.Size = New System.Drawing.Size(99, 19)
        Me.D1190N.TabIndex = 10253
        Me.D1190N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(147, 282)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 19)
        Me.Label8.TabIndex = 10254
        Me.Label8.Text = "%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(147, 303)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 19)
        Me.Label14.TabIndex = 10255
        Me.Label14.Text = "%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(3, 536)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 19)
        Me.Label22.TabIndex = 10273
        Me.Label22.Text = "その他金額"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D5160
        '
        Me.D5160.BackColor = System.Drawing.Color.LightGray
        Me.D5160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D5160.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D5160.Location = New System.Drawing.Point(115, 536)
        Me.D5160.Name = "D5160"
        Me.D5160.Size = New System.Drawing.Size(83, 19)
        Me.D5160.TabIndex = 10272
        Me.D5160.Text = "0"
        Me.D5160.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(3, 515)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 19)
        Me.Label30.TabIndex = 10271
        Me.Label30.Text = "容器金額"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D5150
        '
        Me.D5150.BackColor = System.Drawing.Color.LightGray
        Me.D5150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D5150.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D5150.Location = New System.Drawing.Point(115, 515)
        Me.D5150.Name = "D5150"
        Me.D5150.Size = New System.Drawing.Size(83, 19)
        Me.D5150.TabIndex = 10270
        Me.D5150.Text = "0"
        Me.D5150.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(3, 494)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 19)
        Me.Label36.TabIndex = 10269
        Me.Label36.Text = "一部負担金"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D5140
        '
        Me.D5140.BackColor = System.Drawing.Color.LightGray
        Me.D5140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D5140.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D5140.Location = New System.Drawing.Point(115, 494)
        Me.D5140.Name = "D5140"
        Me.D5140.Size = New System.Drawing.Size(83, 19)
        Me.D5140.TabIndex = 10268
        Me.D5140.Text = "0"
        Me.D5140.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'D1050N
        '
        Me.D1050N.BackColor = System.Drawing.Color.Transparent
        Me.D1050N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1050N.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1050N.Location = New System.Drawing.Point(136, 92)
        Me.D1050N.Name = "D1050N"
        Me.D1050N.Size = New System.Drawing.Size(99, 19)
        Me.D1050N.TabIndex = 10276
        Me.D1050N.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD5140
        '
        Me.txtD5140.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD5140.Location = New System.Drawing.Point(184, 494)
        Me.txtD5140.Name = "txtD5140"
        Me.txtD5140.Size = New System.Drawing.Size(83, 19)
        Me.txtD5140.TabIndex = 10277
        Me.txtD5140.Text = "0"
        Me.txtD5140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD5150
        '
        Me.txtD5150.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD5150.Location = New System.Drawing.Point(184, 515)
        Me.txtD5150.Name = "txtD5150"
        Me.txtD5150.Size = New System.Drawing.Size(83, 19)
        Me.txtD5150.TabIndex = 10278
        Me.txtD5150.Text = "0"
        Me.txtD5150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD5160
        '
        Me.txtD5160.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD5160.Location = New System.Drawing.Point(184, 536)
        Me.txtD5160.Name = "txtD5160"
        Me.txtD5160.Size = New System.Drawing.Size(83, 19)
        Me.txtD5160.TabIndex = 10279
        Me.txtD5160.Text = "0"
        Me.txtD5160.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbSYUBETSU
        '
        Me.cmbSYUBETSU.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSYUBETSU.FormattingEnabled = True
        Me.cmbSYUBETSU.Location = New System.Drawing.Point(163, 322)
        Me.cmbSYUBETSU.Name = "cmbSYUBETSU"
        Me.cmbSYUBETSU.Size = New System.Drawing.Size(150, 20)
        Me.cmbSYUBETSU.TabIndex = 10281
        '
        'txtD2080
        '
        Me.txtD2080.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD2080.Location = New System.Drawing.Point(184, 407)
        Me.txtD2080.Name = "txtD2080"
        Me.txtD2080.Size = New System.Drawing.Size(83, 19)
        Me.txtD2080.TabIndex = 10283
        Me.txtD2080.Text = "0"
        '
        'chkUPDATE
        '
        Me.chkUPDATE.AutoSize = True
        Me.chkUPDATE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPDATE.Location = New System.Drawing.Point(10, 21)
        Me.chkUPDATE.Name = "chkUPDATE"
        Me.chkUPDATE.Size = New System.Drawing.Size(48, 16)
        Me.chkUPDATE.TabIndex = 10284
        Me.chkUPDATE.Text = "変更"
        Me.chkUPDATE.UseVisualStyleBackColor = True
        '
        'pnlSYOSAI
        '
        Me.pnlSYOSAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSYOSAI.Controls.Add(Me.Label3)
        Me.pnlSYOSAI.Controls.Add(Me.D0040)
        Me.pnlSYOSAI.Controls.Add(Me.Panel3)
        Me.pnlSYOSAI.Controls.Add(Me.txtD0020)
        Me.pnlSYOSAI.Controls.Add(Me.txtD2070)
        Me.pnlSYOSAI.Controls.Add(Me.txtD2020)
        Me.pnlSYOSAI.Controls.Add(Me.txtD2030)
        Me.pnlSYOSAI.Controls.Add(Me.btnSAKUSEI)
        Me.pnlSYOSAI.Controls.Add(Me.txtD2080)
        Me.pnlSYOSAI.Controls.Add(Me.txtD5160)
        Me.pnlSYOSAI.Controls.Add(Me.txtD5150)
        Me.pnlSYOSAI.Controls.Add(Me.txtD5140)
        Me.pnlSYOSAI.Controls.Add(Me.cmbSYUBETSU)
        Me.pnlSYOSAI.Controls.Add(Me.D1050N)
        Me.pnlSYOSAI.Controls.Add(Me.Label22)
        Me.pnlSYOSAI.Controls.Add(Me.D5160)
        Me.pnlSYOSAI.Controls.Add(Me.Label30)
        Me.pnlSYOSAI.Controls.Add(Me.D5150)
        Me.pnlSYOSAI.Controls.Add(Me.Label36)
        Me.pnlSYOSAI.Controls.Add(Me.D5140)
        Me.pnlSYOSAI.Controls.Add(Me.Label14)
        Me.pnlSYOSAI.Controls.Add(Me.Label8)
        Me.pnlSYOSAI.Controls.Add(Me.D1190N)
        Me.pnlSYOSAI.Controls.Add(Me.D1140N)
        Me.pnlSYOSAI.Controls.Add(Me.D1130N)
        Me.pnlSYOSAI.Controls.Add(Me.Label59)
        Me.pnlSYOSAI.Controls.Add(Me.D2260)
        Me.pnlSYOSAI.Controls.Add(Me.Label63)
        Me.pnlSYOSAI.Controls.Add(Me.D2190)
        Me.pnlSYOSAI.Controls.Add(Me.Label77)
        Me.pnlSYOSAI.Controls.Add(Me.D2130)
        Me.pnlSYOSAI.Controls.Add(Me.Label79)
        Me.pnlSYOSAI.Controls.Add(Me.D2080)
        Me.pnlSYOSAI.Controls.Add(Me.Label81)
        Me.pnlSYOSAI.Controls.Add(Me.D2070)
        Me.pnlSYOSAI.Controls.Add(Me.Label83)
        Me.pnlSYOSAI.Controls.Add(Me.D2030)
        Me.pnlSYOSAI.Controls.Add(Me.Label85)
        Me.pnlSYOSAI.Controls.Add(Me.D2020)
        Me.pnlSYOSAI.Controls.Add(Me.Label41)
        Me.pnlSYOSAI.Controls.Add(Me.D1490)
        Me.pnlSYOSAI.Controls.Add(Me.Label43)
        Me.pnlSYOSAI.Controls.Add(Me.D1210)
        Me.pnlSYOSAI.Controls.Add(Me.Label21)
        Me.pnlSYOSAI.Controls.Add(Me.D1200)
        Me.pnlSYOSAI.Controls.Add(Me.Label23)
        Me.pnlSYOSAI.Controls.Add(Me.D1190)
        Me.pnlSYOSAI.Controls.Add(Me.Label25)
        Me.pnlSYOSAI.Controls.Add(Me.D1150)
        Me.pnlSYOSAI.Controls.Add(Me.Label27)
        Me.pnlSYOSAI.Controls.Add(Me.Label29)
        Me.pnlSYOSAI.Controls.Add(Me.D1130)
        Me.pnlSYOSAI.Controls.Add(Me.Label31)
        Me.pnlSYOSAI.Controls.Add(Me.D1090)
        Me.pnlSYOSAI.Controls.Add(Me.Label33)
        Me.pnlSYOSAI.Controls.Add(Me.D1080)
        Me.pnlSYOSAI.Controls.Add(Me.Label35)
        Me.pnlSYOSAI.Controls.Add(Me.D1070)
        Me.pnlSYOSAI.Controls.Add(Me.Label13)
        Me.pnlSYOSAI.Controls.Add(Me.D1060)
        Me.pnlSYOSAI.Controls.Add(Me.Label15)
        Me.pnlSYOSAI.Controls.Add(Me.D1050)
        Me.pnlSYOSAI.Controls.Add(Me.Label17)
        Me.pnlSYOSAI.Controls.Add(Me.D1040)
        Me.pnlSYOSAI.Controls.Add(Me.Label19)
        Me.pnlSYOSAI.Controls.Add(Me.D1030)
        Me.pnlSYOSAI.Controls.Add(Me.Label6)
        Me.pnlSYOSAI.Controls.Add(Me.D1020)
        Me.pnlSYOSAI.Controls.Add(Me.Label2)
        Me.pnlSYOSAI.Controls.Add(Me.D0020)
        Me.pnlSYOSAI.Controls.Add(Me.Label10)
        Me.pnlSYOSAI.Controls.Add(Me.D1140)
        Me.pnlSYOSAI.Location = New System.Drawing.Point(1017, 106)
        Me.pnlSYOSAI.Name = "pnlSYOSAI"
        Me.pnlSYOSAI.Size = New System.Drawing.Size(335, 600)
        Me.pnlSYOSAI.TabIndex = 10285
        Me.pnlSYOSAI.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 566)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 19)
        Me.Label3.TabIndex = 10297
        Me.Label3.Text = "処理ステイタス"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D0040
        '
        Me.D0040.BackColor = System.Drawing.Color.LightGray
        Me.D0040.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D0040.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D0040.Location = New System.Drawing.Point(115, 566)
        Me.D0040.Name = "D0040"
        Me.D0040.Size = New System.Drawing.Size(18, 19)
        Me.D0040.TabIndex = 10296
        Me.D0040.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkDELETE)
        Me.Panel3.Controls.Add(Me.chkUPDATE)
        Me.Panel3.Controls.Add(Me.chkADDNEW)
        Me.Panel3.Location = New System.Drawing.Point(257, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(70, 63)
        Me.Panel3.TabIndex = 10295
        '
        'chkDELETE
        '
        Me.chkDELETE.AutoSize = True
        Me.chkDELETE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkDELETE.Location = New System.Drawing.Point(10, 39)
        Me.chkDELETE.Name = "chkDELETE"
        Me.chkDELETE.Size = New System.Drawing.Size(48, 16)
        Me.chkDELETE.TabIndex = 10290
        Me.chkDELETE.Text = "削除"
        Me.chkDELETE.UseVisualStyleBackColor = True
        '
        'chkADDNEW
        '
        Me.chkADDNEW.AutoSize = True
        Me.chkADDNEW.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkADDNEW.Location = New System.Drawing.Point(10, 3)
        Me.chkADDNEW.Name = "chkADDNEW"
        Me.chkADDNEW.Size = New System.Drawing.Size(48, 16)
        Me.chkADDNEW.TabIndex = 10289
        Me.chkADDNEW.Text = "新規"
        Me.chkADDNEW.UseVisualStyleBackColor = True
        '
        'txtD0020
        '
        Me.txtD0020.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD0020.Location = New System.Drawing.Point(126, 3)
        Me.txtD0020.Name = "txtD0020"
        Me.txtD0020.Size = New System.Drawing.Size(203, 19)
        Me.txtD0020.TabIndex = 10294
        '
        'txtD2070
        '
        Me.txtD2070.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD2070.Location = New System.Drawing.Point(184, 386)
        Me.txtD2070.Name = "txtD2070"
        Me.txtD2070.Size = New System.Drawing.Size(83, 19)
        Me.txtD2070.TabIndex = 10293
        Me.txtD2070.Text = "0"
        '
        'txtD2020
        '
        Me.txtD2020.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD2020.Location = New System.Drawing.Point(160, 344)
        Me.txtD2020.Name = "txtD2020"
        Me.txtD2020.Size = New System.Drawing.Size(118, 19)
        Me.txtD2020.TabIndex = 10292
        Me.txtD2020.Text = "0"
        '
        'txtD2030
        '
        Me.txtD2030.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtD2030.Location = New System.Drawing.Point(160, 365)
        Me.txtD2030.Name = "txtD2030"
        Me.txtD2030.Size = New System.Drawing.Size(42, 19)
        Me.txtD2030.TabIndex = 10291
        Me.txtD2030.Text = "0"
        '
        'btnSAKUSEI
        '
        Me.btnSAKUSEI.BackColor = System.Drawing.Color.LightSlateGray
        Me.btnSAKUSEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSAKUSEI.ForeColor = System.Drawing.Color.Black
        Me.btnSAKUSEI.Location = New System.Drawing.Point(217, 557)
        Me.btnSAKUSEI.Name = "btnSAKUSEI"
        Me.btnSAKUSEI.Size = New System.Drawing.Size(112, 36)
        Me.btnSAKUSEI.TabIndex = 10288
        Me.btnSAKUSEI.Text = "データ作成"
        Me.btnSAKUSEI.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(135, 564)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 24)
        Me.Label10.TabIndex = 10298
        Me.Label10.Text = "0:未 1:済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2:過去 3:ER"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1194, 64)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 10286
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'lblPAGE
        '
        Me.lblPAGE.BackColor = System.Drawing.Color.Lavender
        Me.lblPAGE.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE.Location = New System.Drawing.Point(412, 66)
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Size = New System.Drawing.Size(50, 21)
        Me.lblPAGE.TabIndex = 10287
        Me.lblPAGE.Text = "9/9"
        Me.lblPAGE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRESET
        '
        Me.btnRESET.BackColor = System.Drawing.Color.SteelBlue
        Me.btnRESET.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRESET.ForeColor = System.Drawing.Color.White
        Me.btnRESET.Location = New System.Drawing.Point(1039, 64)
        Me.btnRESET.Name = "btnRESET"
        Me.btnRESET.Size = New System.Drawing.Size(110, 36)
        Me.btnRESET.TabIndex = 10288
        Me.btnRESET.Text = "更新リセット"
        Me.btnRESET.UseVisualStyleBackColor = False
        '
        'btnUPLOAD
        '
        Me.btnUPLOAD.BackColor = System.Drawing.Color.LightBlue
        Me.btnUPLOAD.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUPLOAD.Location = New System.Drawing.Point(467, 62)
        Me.btnUPLOAD.Name = "btnUPLOAD"
        Me.btnUPLOAD.Size = New System.Drawing.Size(92, 29)
        Me.btnUPLOAD.TabIndex = 10289
        Me.btnUPLOAD.Text = "アップロード"
        Me.btnUPLOAD.UseVisualStyleBackColor = False
        '
        'lblUPKBN11
        '
        Me.lblUPKBN11.BackColor = System.Drawing.Color.White
        Me.lblUPKBN11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN11.Location = New System.Drawing.Point(707, 302)
        Me.lblUPKBN11.Name = "lblUPKBN11"
        Me.lblUPKBN11.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN11.TabIndex = 4024
        Me.lblUPKBN11.Text = "9999"
        Me.lblUPKBN11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN12
        '
        Me.lblUPKBN12.BackColor = System.Drawing.Color.White
        Me.lblUPKBN12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN12.Location = New System.Drawing.Point(707, 330)
        Me.lblUPKBN12.Name = "lblUPKBN12"
        Me.lblUPKBN12.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN12.TabIndex = 4025
        Me.lblUPKBN12.Text = "9999"
        Me.lblUPKBN12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN13
        '
        Me.lblUPKBN13.BackColor = System.Drawing.Color.White
        Me.lblUPKBN13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN13.Location = New System.Drawing.Point(707, 358)
        Me.lblUPKBN13.Name = "lblUPKBN13"
        Me.lblUPKBN13.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN13.TabIndex = 4026
        Me.lblUPKBN13.Text = "9999"
        Me.lblUPKBN13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN14
        '
        Me.lblUPKBN14.BackColor = System.Drawing.Color.White
        Me.lblUPKBN14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN14.Location = New System.Drawing.Point(707, 386)
        Me.lblUPKBN14.Name = "lblUPKBN14"
        Me.lblUPKBN14.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN14.TabIndex = 4027
        Me.lblUPKBN14.Text = "9999"
        Me.lblUPKBN14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN15
        '
        Me.lblUPKBN15.BackColor = System.Drawing.Color.White
        Me.lblUPKBN15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN15.Location = New System.Drawing.Point(707, 414)
        Me.lblUPKBN15.Name = "lblUPKBN15"
        Me.lblUPKBN15.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN15.TabIndex = 4028
        Me.lblUPKBN15.Text = "9999"
        Me.lblUPKBN15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN16
        '
        Me.lblUPKBN16.BackColor = System.Drawing.Color.White
        Me.lblUPKBN16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN16.Location = New System.Drawing.Point(707, 442)
        Me.lblUPKBN16.Name = "lblUPKBN16"
        Me.lblUPKBN16.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN16.TabIndex = 4029
        Me.lblUPKBN16.Text = "9999"
        Me.lblUPKBN16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN17
        '
        Me.lblUPKBN17.BackColor = System.Drawing.Color.White
        Me.lblUPKBN17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN17.Location = New System.Drawing.Point(707, 470)
        Me.lblUPKBN17.Name = "lblUPKBN17"
        Me.lblUPKBN17.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN17.TabIndex = 4030
        Me.lblUPKBN17.Text = "9999"
        Me.lblUPKBN17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN18
        '
        Me.lblUPKBN18.BackColor = System.Drawing.Color.White
        Me.lblUPKBN18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN18.Location = New System.Drawing.Point(707, 498)
        Me.lblUPKBN18.Name = "lblUPKBN18"
        Me.lblUPKBN18.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN18.TabIndex = 4031
        Me.lblUPKBN18.Text = "9999"
        Me.lblUPKBN18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN19
        '
        Me.lblUPKBN19.BackColor = System.Drawing.Color.White
        Me.lblUPKBN19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN19.Location = New System.Drawing.Point(707, 526)
        Me.lblUPKBN19.Name = "lblUPKBN19"
        Me.lblUPKBN19.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN19.TabIndex = 4032
        Me.lblUPKBN19.Text = "9999"
        Me.lblUPKBN19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN20
        '
        Me.lblUPKBN20.BackColor = System.Drawing.Color.White
        Me.lblUPKBN20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN20.Location = New System.Drawing.Point(707, 554)
        Me.lblUPKBN20.Name = "lblUPKBN20"
        Me.lblUPKBN20.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN20.TabIndex = 4033
        Me.lblUPKBN20.Text = "9999"
        Me.lblUPKBN20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label34.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(709, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 22)
        Me.Label34.TabIndex = 4023
        Me.Label34.Text = "更新"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN01
        '
        Me.lblUPKBN01.BackColor = System.Drawing.Color.White
        Me.lblUPKBN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN01.Location = New System.Drawing.Point(707, 22)
        Me.lblUPKBN01.Name = "lblUPKBN01"
        Me.lblUPKBN01.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN01.TabIndex = 4013
        Me.lblUPKBN01.Text = "新規"
        Me.lblUPKBN01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN02
        '
        Me.lblUPKBN02.BackColor = System.Drawing.Color.White
        Me.lblUPKBN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN02.Location = New System.Drawing.Point(707, 50)
        Me.lblUPKBN02.Name = "lblUPKBN02"
        Me.lblUPKBN02.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN02.TabIndex = 4014
        Me.lblUPKBN02.Text = "変更"
        Me.lblUPKBN02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN03
        '
        Me.lblUPKBN03.BackColor = System.Drawing.Color.White
        Me.lblUPKBN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN03.Location = New System.Drawing.Point(707, 78)
        Me.lblUPKBN03.Name = "lblUPKBN03"
        Me.lblUPKBN03.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN03.TabIndex = 4015
        Me.lblUPKBN03.Text = "削除"
        Me.lblUPKBN03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN04
        '
        Me.lblUPKBN04.BackColor = System.Drawing.Color.White
        Me.lblUPKBN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN04.Location = New System.Drawing.Point(707, 106)
        Me.lblUPKBN04.Name = "lblUPKBN04"
        Me.lblUPKBN04.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN04.TabIndex = 4016
        Me.lblUPKBN04.Text = "9999"
        Me.lblUPKBN04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN05
        '
        Me.lblUPKBN05.BackColor = System.Drawing.Color.White
        Me.lblUPKBN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN05.Location = New System.Drawing.Point(707, 134)
        Me.lblUPKBN05.Name = "lblUPKBN05"
        Me.lblUPKBN05.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN05.TabIndex = 4017
        Me.lblUPKBN05.Text = "9999"
        Me.lblUPKBN05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN06
        '
        Me.lblUPKBN06.BackColor = System.Drawing.Color.White
        Me.lblUPKBN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN06.Location = New System.Drawing.Point(707, 162)
        Me.lblUPKBN06.Name = "lblUPKBN06"
        Me.lblUPKBN06.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN06.TabIndex = 4018
        Me.lblUPKBN06.Text = "9999"
        Me.lblUPKBN06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN07
        '
        Me.lblUPKBN07.BackColor = System.Drawing.Color.White
        Me.lblUPKBN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN07.Location = New System.Drawing.Point(707, 190)
        Me.lblUPKBN07.Name = "lblUPKBN07"
        Me.lblUPKBN07.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN07.TabIndex = 4019
        Me.lblUPKBN07.Text = "9999"
        Me.lblUPKBN07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN08
        '
        Me.lblUPKBN08.BackColor = System.Drawing.Color.White
        Me.lblUPKBN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN08.Location = New System.Drawing.Point(707, 218)
        Me.lblUPKBN08.Name = "lblUPKBN08"
        Me.lblUPKBN08.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN08.TabIndex = 4020
        Me.lblUPKBN08.Text = "9999"
        Me.lblUPKBN08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN09
        '
        Me.lblUPKBN09.BackColor = System.Drawing.Color.White
        Me.lblUPKBN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN09.Location = New System.Drawing.Point(707, 246)
        Me.lblUPKBN09.Name = "lblUPKBN09"
        Me.lblUPKBN09.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN09.TabIndex = 4021
        Me.lblUPKBN09.Text = "9999"
        Me.lblUPKBN09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPKBN10
        '
        Me.lblUPKBN10.BackColor = System.Drawing.Color.White
        Me.lblUPKBN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPKBN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPKBN10.Location = New System.Drawing.Point(707, 274)
        Me.lblUPKBN10.Name = "lblUPKBN10"
        Me.lblUPKBN10.Size = New System.Drawing.Size(49, 29)
        Me.lblUPKBN10.TabIndex = 4022
        Me.lblUPKBN10.Text = "9999"
        Me.lblUPKBN10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN11
        '
        Me.lblHOKEN11.BackColor = System.Drawing.Color.White
        Me.lblHOKEN11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN11.Location = New System.Drawing.Point(755, 302)
        Me.lblHOKEN11.Name = "lblHOKEN11"
        Me.lblHOKEN11.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN11.TabIndex = 4045
        Me.lblHOKEN11.Text = "9999"
        Me.lblHOKEN11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN12
        '
        Me.lblHOKEN12.BackColor = System.Drawing.Color.White
        Me.lblHOKEN12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN12.Location = New System.Drawing.Point(755, 330)
        Me.lblHOKEN12.Name = "lblHOKEN12"
        Me.lblHOKEN12.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN12.TabIndex = 4046
        Me.lblHOKEN12.Text = "9999"
        Me.lblHOKEN12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN13
        '
        Me.lblHOKEN13.BackColor = System.Drawing.Color.White
        Me.lblHOKEN13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN13.Location = New System.Drawing.Point(755, 358)
        Me.lblHOKEN13.Name = "lblHOKEN13"
        Me.lblHOKEN13.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN13.TabIndex = 4047
        Me.lblHOKEN13.Text = "9999"
        Me.lblHOKEN13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN14
        '
        Me.lblHOKEN14.BackColor = System.Drawing.Color.White
        Me.lblHOKEN14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN14.Location = New System.Drawing.Point(755, 386)
        Me.lblHOKEN14.Name = "lblHOKEN14"
        Me.lblHOKEN14.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN14.TabIndex = 4048
        Me.lblHOKEN14.Text = "9999"
        Me.lblHOKEN14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN15
        '
        Me.lblHOKEN15.BackColor = System.Drawing.Color.White
        Me.lblHOKEN15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN15.Location = New System.Drawing.Point(755, 414)
        Me.lblHOKEN15.Name = "lblHOKEN15"
        Me.lblHOKEN15.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN15.TabIndex = 4049
        Me.lblHOKEN15.Text = "9999"
        Me.lblHOKEN15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN16
        '
        Me.lblHOKEN16.BackColor = System.Drawing.Color.White
        Me.lblHOKEN16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN16.Location = New System.Drawing.Point(755, 442)
        Me.lblHOKEN16.Name = "lblHOKEN16"
        Me.lblHOKEN16.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN16.TabIndex = 4050
        Me.lblHOKEN16.Text = "9999"
        Me.lblHOKEN16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN17
        '
        Me.lblHOKEN17.BackColor = System.Drawing.Color.White
        Me.lblHOKEN17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN17.Location = New System.Drawing.Point(755, 470)
        Me.lblHOKEN17.Name = "lblHOKEN17"
        Me.lblHOKEN17.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN17.TabIndex = 4051
        Me.lblHOKEN17.Text = "9999"
        Me.lblHOKEN17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN18
        '
        Me.lblHOKEN18.BackColor = System.Drawing.Color.White
        Me.lblHOKEN18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN18.Location = New System.Drawing.Point(755, 498)
        Me.lblHOKEN18.Name = "lblHOKEN18"
        Me.lblHOKEN18.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN18.TabIndex = 4052
        Me.lblHOKEN18.Text = "9999"
        Me.lblHOKEN18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN19
        '
        Me.lblHOKEN19.BackColor = System.Drawing.Color.White
        Me.lblHOKEN19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN19.Location = New System.Drawing.Point(755, 526)
        Me.lblHOKEN19.Name = "lblHOKEN19"
        Me.lblHOKEN19.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN19.TabIndex = 4053
        Me.lblHOKEN19.Text = "9999"
        Me.lblHOKEN19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN20
        '
        Me.lblHOKEN20.BackColor = System.Drawing.Color.White
        Me.lblHOKEN20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN20.Location = New System.Drawing.Point(755, 554)
        Me.lblHOKEN20.Name = "lblHOKEN20"
        Me.lblHOKEN20.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN20.TabIndex = 4054
        Me.lblHOKEN20.Text = "9999"
        Me.lblHOKEN20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label60.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(757, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(83, 22)
        Me.Label60.TabIndex = 4044
        Me.Label60.Text = "保険"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN01
        '
        Me.lblHOKEN01.BackColor = System.Drawing.Color.White
        Me.lblHOKEN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN01.Location = New System.Drawing.Point(755, 22)
        Me.lblHOKEN01.Name = "lblHOKEN01"
        Me.lblHOKEN01.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN01.TabIndex = 4034
        Me.lblHOKEN01.Text = "医保or公費"
        Me.lblHOKEN01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN02
        '
        Me.lblHOKEN02.BackColor = System.Drawing.Color.White
        Me.lblHOKEN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN02.Location = New System.Drawing.Point(755, 50)
        Me.lblHOKEN02.Name = "lblHOKEN02"
        Me.lblHOKEN02.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN02.TabIndex = 4035
        Me.lblHOKEN02.Text = "変更"
        Me.lblHOKEN02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN03
        '
        Me.lblHOKEN03.BackColor = System.Drawing.Color.White
        Me.lblHOKEN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN03.Location = New System.Drawing.Point(755, 78)
        Me.lblHOKEN03.Name = "lblHOKEN03"
        Me.lblHOKEN03.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN03.TabIndex = 4036
        Me.lblHOKEN03.Text = "削除"
    End Sub

End Class
