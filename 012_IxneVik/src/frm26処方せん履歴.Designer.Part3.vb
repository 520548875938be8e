Partial Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'lblBIKO214
        '
        Me.lblBIKO214.BackColor = System.Drawing.Color.White
        Me.lblBIKO214.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO214.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO214.Location = New System.Drawing.Point(685, 453)
        Me.lblBIKO214.Name = "lblBIKO214"
        Me.lblBIKO214.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO214.TabIndex = 10287
        Me.lblBIKO214.Text = "ＫＫＫ"
        Me.lblBIKO214.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO213
        '
        Me.lblBIKO213.BackColor = System.Drawing.Color.White
        Me.lblBIKO213.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO213.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO213.Location = New System.Drawing.Point(685, 420)
        Me.lblBIKO213.Name = "lblBIKO213"
        Me.lblBIKO213.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO213.TabIndex = 10286
        Me.lblBIKO213.Text = "ＫＫＫ"
        Me.lblBIKO213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO212
        '
        Me.lblBIKO212.BackColor = System.Drawing.Color.White
        Me.lblBIKO212.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO212.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO212.Location = New System.Drawing.Point(685, 387)
        Me.lblBIKO212.Name = "lblBIKO212"
        Me.lblBIKO212.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO212.TabIndex = 10285
        Me.lblBIKO212.Text = "ＫＫＫ"
        Me.lblBIKO212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO211
        '
        Me.lblBIKO211.BackColor = System.Drawing.Color.White
        Me.lblBIKO211.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO211.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO211.Location = New System.Drawing.Point(685, 354)
        Me.lblBIKO211.Name = "lblBIKO211"
        Me.lblBIKO211.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO211.TabIndex = 10284
        Me.lblBIKO211.Text = "ＫＫＫ"
        Me.lblBIKO211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO210
        '
        Me.lblBIKO210.BackColor = System.Drawing.Color.White
        Me.lblBIKO210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO210.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO210.Location = New System.Drawing.Point(685, 321)
        Me.lblBIKO210.Name = "lblBIKO210"
        Me.lblBIKO210.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO210.TabIndex = 10283
        Me.lblBIKO210.Text = "ＫＫＫ"
        Me.lblBIKO210.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO29
        '
        Me.lblBIKO29.BackColor = System.Drawing.Color.White
        Me.lblBIKO29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO29.Location = New System.Drawing.Point(685, 288)
        Me.lblBIKO29.Name = "lblBIKO29"
        Me.lblBIKO29.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO29.TabIndex = 10282
        Me.lblBIKO29.Text = "ＫＫＫ"
        Me.lblBIKO29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO28
        '
        Me.lblBIKO28.BackColor = System.Drawing.Color.White
        Me.lblBIKO28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO28.Location = New System.Drawing.Point(685, 255)
        Me.lblBIKO28.Name = "lblBIKO28"
        Me.lblBIKO28.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO28.TabIndex = 10281
        Me.lblBIKO28.Text = "ＫＫＫ"
        Me.lblBIKO28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO26
        '
        Me.lblBIKO26.BackColor = System.Drawing.Color.White
        Me.lblBIKO26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO26.Location = New System.Drawing.Point(685, 189)
        Me.lblBIKO26.Name = "lblBIKO26"
        Me.lblBIKO26.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO26.TabIndex = 10279
        Me.lblBIKO26.Text = "ＫＫＫ"
        Me.lblBIKO26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO25
        '
        Me.lblBIKO25.BackColor = System.Drawing.Color.White
        Me.lblBIKO25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO25.Location = New System.Drawing.Point(685, 156)
        Me.lblBIKO25.Name = "lblBIKO25"
        Me.lblBIKO25.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO25.TabIndex = 10278
        Me.lblBIKO25.Text = "ＫＫＫ"
        Me.lblBIKO25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO24
        '
        Me.lblBIKO24.BackColor = System.Drawing.Color.White
        Me.lblBIKO24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO24.Location = New System.Drawing.Point(685, 123)
        Me.lblBIKO24.Name = "lblBIKO24"
        Me.lblBIKO24.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO24.TabIndex = 10277
        Me.lblBIKO24.Text = "ＫＫＫ"
        Me.lblBIKO24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO23
        '
        Me.lblBIKO23.BackColor = System.Drawing.Color.White
        Me.lblBIKO23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO23.Location = New System.Drawing.Point(685, 90)
        Me.lblBIKO23.Name = "lblBIKO23"
        Me.lblBIKO23.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO23.TabIndex = 10276
        Me.lblBIKO23.Text = "ＫＫＫ"
        Me.lblBIKO23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO22
        '
        Me.lblBIKO22.BackColor = System.Drawing.Color.White
        Me.lblBIKO22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO22.Location = New System.Drawing.Point(685, 57)
        Me.lblBIKO22.Name = "lblBIKO22"
        Me.lblBIKO22.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO22.TabIndex = 10275
        Me.lblBIKO22.Text = "ＫＫＫ"
        Me.lblBIKO22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO21
        '
        Me.lblBIKO21.BackColor = System.Drawing.Color.White
        Me.lblBIKO21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO21.Location = New System.Drawing.Point(685, 24)
        Me.lblBIKO21.Name = "lblBIKO21"
        Me.lblBIKO21.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO21.TabIndex = 10274
        Me.lblBIKO21.Text = "ＫＫＫ"
        Me.lblBIKO21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.PaleGreen
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(685, -1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 24)
        Me.Label13.TabIndex = 10273
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO13
        '
        Me.lblREKRNO13.BackColor = System.Drawing.Color.White
        Me.lblREKRNO13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO13.Location = New System.Drawing.Point(74, 420)
        Me.lblREKRNO13.Name = "lblREKRNO13"
        Me.lblREKRNO13.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO13.TabIndex = 10270
        Me.lblREKRNO13.Text = "9"
        Me.lblREKRNO13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO15
        '
        Me.lblREKRNO15.BackColor = System.Drawing.Color.White
        Me.lblREKRNO15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO15.Location = New System.Drawing.Point(74, 486)
        Me.lblREKRNO15.Name = "lblREKRNO15"
        Me.lblREKRNO15.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO15.TabIndex = 10272
        Me.lblREKRNO15.Text = "9"
        Me.lblREKRNO15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO10
        '
        Me.lblREKRNO10.BackColor = System.Drawing.Color.White
        Me.lblREKRNO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO10.Location = New System.Drawing.Point(74, 321)
        Me.lblREKRNO10.Name = "lblREKRNO10"
        Me.lblREKRNO10.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO10.TabIndex = 10267
        Me.lblREKRNO10.Text = "9"
        Me.lblREKRNO10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO14
        '
        Me.lblREKRNO14.BackColor = System.Drawing.Color.White
        Me.lblREKRNO14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO14.Location = New System.Drawing.Point(74, 453)
        Me.lblREKRNO14.Name = "lblREKRNO14"
        Me.lblREKRNO14.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO14.TabIndex = 10271
        Me.lblREKRNO14.Text = "9"
        Me.lblREKRNO14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO09
        '
        Me.lblREKRNO09.BackColor = System.Drawing.Color.White
        Me.lblREKRNO09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO09.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO09.Location = New System.Drawing.Point(74, 288)
        Me.lblREKRNO09.Name = "lblREKRNO09"
        Me.lblREKRNO09.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO09.TabIndex = 10266
        Me.lblREKRNO09.Text = "9"
        Me.lblREKRNO09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO08
        '
        Me.lblREKRNO08.BackColor = System.Drawing.Color.White
        Me.lblREKRNO08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO08.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO08.Location = New System.Drawing.Point(74, 255)
        Me.lblREKRNO08.Name = "lblREKRNO08"
        Me.lblREKRNO08.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO08.TabIndex = 10265
        Me.lblREKRNO08.Text = "9"
        Me.lblREKRNO08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO12
        '
        Me.lblREKRNO12.BackColor = System.Drawing.Color.White
        Me.lblREKRNO12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO12.Location = New System.Drawing.Point(74, 387)
        Me.lblREKRNO12.Name = "lblREKRNO12"
        Me.lblREKRNO12.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO12.TabIndex = 10269
        Me.lblREKRNO12.Text = "9"
        Me.lblREKRNO12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO07
        '
        Me.lblREKRNO07.BackColor = System.Drawing.Color.White
        Me.lblREKRNO07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO07.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO07.Location = New System.Drawing.Point(74, 222)
        Me.lblREKRNO07.Name = "lblREKRNO07"
        Me.lblREKRNO07.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO07.TabIndex = 10264
        Me.lblREKRNO07.Text = "9"
        Me.lblREKRNO07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO11
        '
        Me.lblREKRNO11.BackColor = System.Drawing.Color.White
        Me.lblREKRNO11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO11.Location = New System.Drawing.Point(74, 354)
        Me.lblREKRNO11.Name = "lblREKRNO11"
        Me.lblREKRNO11.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO11.TabIndex = 10268
        Me.lblREKRNO11.Text = "9"
        Me.lblREKRNO11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO06
        '
        Me.lblREKRNO06.BackColor = System.Drawing.Color.White
        Me.lblREKRNO06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO06.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO06.Location = New System.Drawing.Point(74, 189)
        Me.lblREKRNO06.Name = "lblREKRNO06"
        Me.lblREKRNO06.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO06.TabIndex = 10263
        Me.lblREKRNO06.Text = "9"
        Me.lblREKRNO06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO05
        '
        Me.lblREKRNO05.BackColor = System.Drawing.Color.White
        Me.lblREKRNO05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO05.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO05.Location = New System.Drawing.Point(74, 156)
        Me.lblREKRNO05.Name = "lblREKRNO05"
        Me.lblREKRNO05.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO05.TabIndex = 10262
        Me.lblREKRNO05.Text = "9"
        Me.lblREKRNO05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO04
        '
        Me.lblREKRNO04.BackColor = System.Drawing.Color.White
        Me.lblREKRNO04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO04.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO04.Location = New System.Drawing.Point(74, 123)
        Me.lblREKRNO04.Name = "lblREKRNO04"
        Me.lblREKRNO04.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO04.TabIndex = 10261
        Me.lblREKRNO04.Text = "9"
        Me.lblREKRNO04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO03
        '
        Me.lblREKRNO03.BackColor = System.Drawing.Color.White
        Me.lblREKRNO03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO03.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO03.Location = New System.Drawing.Point(74, 90)
        Me.lblREKRNO03.Name = "lblREKRNO03"
        Me.lblREKRNO03.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO03.TabIndex = 10260
        Me.lblREKRNO03.Text = "9"
        Me.lblREKRNO03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO02
        '
        Me.lblREKRNO02.BackColor = System.Drawing.Color.White
        Me.lblREKRNO02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO02.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO02.Location = New System.Drawing.Point(74, 57)
        Me.lblREKRNO02.Name = "lblREKRNO02"
        Me.lblREKRNO02.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO02.TabIndex = 10259
        Me.lblREKRNO02.Text = "9"
        Me.lblREKRNO02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKRNO01
        '
        Me.lblREKRNO01.BackColor = System.Drawing.Color.White
        Me.lblREKRNO01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKRNO01.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKRNO01.Location = New System.Drawing.Point(74, 24)
        Me.lblREKRNO01.Name = "lblREKRNO01"
        Me.lblREKRNO01.Size = New System.Drawing.Size(79, 34)
        Me.lblREKRNO01.TabIndex = 10258
        Me.lblREKRNO01.Text = "9"
        Me.lblREKRNO01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.PaleGreen
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(74, -1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 24)
        Me.Label8.TabIndex = 10257
        Me.Label8.Text = "レシートNo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK13
        '
        Me.lblREKKAK13.BackColor = System.Drawing.Color.White
        Me.lblREKKAK13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK13.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK13.Location = New System.Drawing.Point(566, 420)
        Me.lblREKKAK13.Name = "lblREKKAK13"
        Me.lblREKKAK13.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK13.TabIndex = 10243
        Me.lblREKKAK13.Text = "9"
        Me.lblREKKAK13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN15
        '
        Me.lblREKKBN15.BackColor = System.Drawing.Color.White
        Me.lblREKKBN15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN15.Location = New System.Drawing.Point(-1, 486)
        Me.lblREKKBN15.Name = "lblREKKBN15"
        Me.lblREKKBN15.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN15.TabIndex = 10256
        Me.lblREKKBN15.Text = "負担金"
        Me.lblREKKBN15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKBN10
        '
        Me.lblREKKBN10.BackColor = System.Drawing.Color.White
        Me.lblREKKBN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN10.Location = New System.Drawing.Point(-1, 321)
        Me.lblREKKBN10.Name = "lblREKKBN10"
        Me.lblREKKBN10.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN10.TabIndex = 4052
        Me.lblREKKBN10.Text = "負担金"
        Me.lblREKKBN10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK15
        '
        Me.lblREKKAK15.BackColor = System.Drawing.Color.White
        Me.lblREKKAK15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK15.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK15.Location = New System.Drawing.Point(566, 486)
        Me.lblREKKAK15.Name = "lblREKKAK15"
        Me.lblREKKAK15.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK15.TabIndex = 10255
        Me.lblREKKAK15.Text = "9"
        Me.lblREKKAK15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKAK10
        '
        Me.lblREKKAK10.BackColor = System.Drawing.Color.White
        Me.lblREKKAK10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK10.Location = New System.Drawing.Point(566, 321)
        Me.lblREKKAK10.Name = "lblREKKAK10"
        Me.lblREKKAK10.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK10.TabIndex = 4051
        Me.lblREKKAK10.Text = "9"
        Me.lblREKKAK10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU15
        '
        Me.lblREKNYU15.BackColor = System.Drawing.Color.White
        Me.lblREKNYU15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU15.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU15.Location = New System.Drawing.Point(447, 486)
        Me.lblREKNYU15.Name = "lblREKNYU15"
        Me.lblREKNYU15.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU15.TabIndex = 10253
        Me.lblREKNYU15.Text = "9,999,999"
        Me.lblREKNYU15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU10
        '
        Me.lblREKNYU10.BackColor = System.Drawing.Color.White
        Me.lblREKNYU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU10.Location = New System.Drawing.Point(447, 321)
        Me.lblREKNYU10.Name = "lblREKNYU10"
        Me.lblREKNYU10.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU10.TabIndex = 4049
        Me.lblREKNYU10.Text = "9,999,999"
        Me.lblREKNYU10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM15
        '
        Me.lblREKTIM15.BackColor = System.Drawing.Color.White
        Me.lblREKTIM15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM15.Location = New System.Drawing.Point(259, 486)
        Me.lblREKTIM15.Name = "lblREKTIM15"
        Me.lblREKTIM15.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM15.TabIndex = 10252
        Me.lblREKTIM15.Text = "99:99"
        Me.lblREKTIM15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM10
        '
        Me.lblREKTIM10.BackColor = System.Drawing.Color.White
        Me.lblREKTIM10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM10.Location = New System.Drawing.Point(259, 321)
        Me.lblREKTIM10.Name = "lblREKTIM10"
        Me.lblREKTIM10.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM10.TabIndex = 4048
        Me.lblREKTIM10.Text = "99:99"
        Me.lblREKTIM10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN15
        '
        Me.lblREKFTN15.BackColor = System.Drawing.Color.White
        Me.lblREKFTN15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN15.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN15.Location = New System.Drawing.Point(328, 486)
        Me.lblREKFTN15.Name = "lblREKFTN15"
        Me.lblREKFTN15.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN15.TabIndex = 10251
        Me.lblREKFTN15.Text = "9,999,999"
        Me.lblREKFTN15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN10
        '
        Me.lblREKFTN10.BackColor = System.Drawing.Color.White
        Me.lblREKFTN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN10.Location = New System.Drawing.Point(328, 321)
        Me.lblREKFTN10.Name = "lblREKFTN10"
        Me.lblREKFTN10.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN10.TabIndex = 4047
        Me.lblREKFTN10.Text = "9,999,999"
        Me.lblREKFTN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT15
        '
        Me.lblREKDAT15.BackColor = System.Drawing.Color.White
        Me.lblREKDAT15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT15.Location = New System.Drawing.Point(152, 486)
        Me.lblREKDAT15.Name = "lblREKDAT15"
        Me.lblREKDAT15.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT15.TabIndex = 10254
        Me.lblREKDAT15.Text = "9999/99/99"
        Me.lblREKDAT15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT10
        '
        Me.lblREKDAT10.BackColor = System.Drawing.Color.White
        Me.lblREKDAT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT10.Location = New System.Drawing.Point(152, 321)
        Me.lblREKDAT10.Name = "lblREKDAT10"
        Me.lblREKDAT10.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT10.TabIndex = 4050
        Me.lblREKDAT10.Text = "9999/99/99"
        Me.lblREKDAT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN14
        '
        Me.lblREKKBN14.BackColor = System.Drawing.Color.White
        Me.lblREKKBN14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN14.Location = New System.Drawing.Point(-1, 453)
        Me.lblREKKBN14.Name = "lblREKKBN14"
        Me.lblREKKBN14.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN14.TabIndex = 10250
        Me.lblREKKBN14.Text = "負担金"
        Me.lblREKKBN14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKBN09
        '
        Me.lblREKKBN09.BackColor = System.Drawing.Color.White
        Me.lblREKKBN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN09.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN09.Location = New System.Drawing.Point(-1, 288)
        Me.lblREKKBN09.Name = "lblREKKBN09"
        Me.lblREKKBN09.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN09.TabIndex = 4046
        Me.lblREKKBN09.Text = "負担金"
        Me.lblREKKBN09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK14
        '
        Me.lblREKKAK14.BackColor = System.Drawing.Color.White
        Me.lblREKKAK14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK14.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK14.Location = New System.Drawing.Point(566, 453)
        Me.lblREKKAK14.Name = "lblREKKAK14"
        Me.lblREKKAK14.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK14.TabIndex = 10249
        Me.lblREKKAK14.Text = "9"
        Me.lblREKKAK14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKAK09
        '
        Me.lblREKKAK09.BackColor = System.Drawing.Color.White
        Me.lblREKKAK09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK09.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK09.Location = New System.Drawing.Point(566, 288)
        Me.lblREKKAK09.Name = "lblREKKAK09"
        Me.lblREKKAK09.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK09.TabIndex = 4045
        Me.lblREKKAK09.Text = "9"
        Me.lblREKKAK09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU14
        '
        Me.lblREKNYU14.BackColor = System.Drawing.Color.White
        Me.lblREKNYU14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU14.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU14.Location = New System.Drawing.Point(447, 453)
        Me.lblREKNYU14.Name = "lblREKNYU14"
        Me.lblREKNYU14.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU14.TabIndex = 10247
        Me.lblREKNYU14.Text = "9,999,999"
        Me.lblREKNYU14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU09
        '
        Me.lblREKNYU09.BackColor = System.Drawing.Color.White
        Me.lblREKNYU09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU09.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU09.Location = New System.Drawing.Point(447, 288)
        Me.lblREKNYU09.Name = "lblREKNYU09"
        Me.lblREKNYU09.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU09.TabIndex = 4043
        Me.lblREKNYU09.Text = "9,999,999"
        Me.lblREKNYU09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM14
        '
        Me.lblREKTIM14.BackColor = System.Drawing.Color.White
        Me.lblREKTIM14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM14.Location = New System.Drawing.Point(259, 453)
        Me.lblREKTIM14.Name = "lblREKTIM14"
        Me.lblREKTIM14.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM14.TabIndex = 10246
        Me.lblREKTIM14.Text = "99:99"
        Me.lblREKTIM14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM09
        '
        Me.lblREKTIM09.BackColor = System.Drawing.Color.White
        Me.lblREKTIM09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM09.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM09.Location = New System.Drawing.Point(259, 288)
        Me.lblREKTIM09.Name = "lblREKTIM09"
        Me.lblREKTIM09.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM09.TabIndex = 4042
        Me.lblREKTIM09.Text = "99:99"
        Me.lblREKTIM09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN14
        '
        Me.lblREKFTN14.BackColor = System.Drawing.Color.White
        Me.lblREKFTN14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN14.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN14.Location = New System.Drawing.Point(328, 453)
        Me.lblREKFTN14.Name = "lblREKFTN14"
        Me.lblREKFTN14.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN14.TabIndex = 10245
        Me.lblREKFTN14.Text = "9,999,999"
        Me.lblREKFTN14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN09
        '
        Me.lblREKFTN09.BackColor = System.Drawing.Color.White
        Me.lblREKFTN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN09.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN09.Location = New System.Drawing.Point(328, 288)
        Me.lblREKFTN09.Name = "lblREKFTN09"
        Me.lblREKFTN09.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN09.TabIndex = 4041
        Me.lblREKFTN09.Text = "9,999,999"
        Me.lblREKFTN09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT14
        '
        Me.lblREKDAT14.BackColor = System.Drawing.Color.White
        Me.lblREKDAT14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT14.Location = New System.Drawing.Point(152, 453)
        Me.lblREKDAT14.Name = "lblREKDAT14"
        Me.lblREKDAT14.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT14.TabIndex = 10248
        Me.lblREKDAT14.Text = "9999/99/99"
        Me.lblREKDAT14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT09
        '
        Me.lblREKDAT09.BackColor = System.Drawing.Color.White
        Me.lblREKDAT09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT09.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT09.Location = New System.Drawing.Point(152, 288)
        Me.lblREKDAT09.Name = "lblREKDAT09"
        Me.lblREKDAT09.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT09.TabIndex = 4044
        Me.lblREKDAT09.Text = "9999/99/99"
        Me.lblREKDAT09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN13
        '
        Me.lblREKKBN13.BackColor = System.Drawing.Color.White
        Me.lblREKKBN13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN13.Location = New System.Drawing.Point(-1, 420)
        Me.lblREKKBN13.Name = "lblREKKBN13"
        Me.lblREKKBN13.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN13.TabIndex = 10244
        Me.lblREKKBN13.Text = "負担金"
        Me.lblREKKBN13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKBN08
        '
        Me.lblREKKBN08.BackColor = System.Drawing.Color.White
        Me.lblREKKBN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN08.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN08.Location = New System.Drawing.Point(-1, 255)
        Me.lblREKKBN08.Name = "lblREKKBN08"
        Me.lblREKKBN08.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN08.TabIndex = 4040
        Me.lblREKKBN08.Text = "負担金"
        Me.lblREKKBN08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK08
        '
        Me.lblREKKAK08.BackColor = System.Drawing.Color.White
        Me.lblREKKAK08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK08.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK08.Location = New System.Drawing.Point(566, 255)
        Me.lblREKKAK08.Name = "lblREKKAK08"
        Me.lblREKKAK08.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK08.TabIndex = 4039
        Me.lblREKKAK08.Text = "9"
        Me.lblREKKAK08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU13
        '
        Me.lblREKNYU13.BackColor = System.Drawing.Color.White
        Me.lblREKNYU13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU13.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU13.Location = New System.Drawing.Point(447, 420)
        Me.lblREKNYU13.Name = "lblREKNYU13"
        Me.lblREKNYU13.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU13.TabIndex = 10241
        Me.lblREKNYU13.Text = "9,999,999"
        Me.lblREKNYU13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU08
        '
        Me.lblREKNYU08.BackColor = System.Drawing.Color.White
        Me.lblREKNYU08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU08.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU08.Location = New System.Drawing.Point(447, 255)
        Me.lblREKNYU08.Name = "lblREKNYU08"
        Me.lblREKNYU08.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU08.TabIndex = 4037
        Me.lblREKNYU08.Text = "9,999,999"
        Me.lblREKNYU08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM13
        '
        Me.lblREKTIM13.BackColor = System.Drawing.Color.White
        Me.lblREKTIM13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM13.Location = New System.Drawing.Point(259, 420)
        Me.lblREKTIM13.Name = "lblREKTIM13"
        Me.lblREKTIM13.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM13.TabIndex = 10240
        Me.lblREKTIM13.Text = "99:99"
        Me.lblREKTIM13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM08
        '
        Me.lblREKTIM08.BackColor = System.Drawing.Color.White
        Me.lblREKTIM08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM08.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM08.Location = New System.Drawing.Point(259, 255)
        Me.lblREKTIM08.Name = "lblREKTIM08"
        Me.lblREKTIM08.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM08.TabIndex = 4036
        Me.lblREKTIM08.Text = "99:99"
        Me.lblREKTIM08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN13
        '
        Me.lblREKFTN13.BackColor = System.Drawing.Color.White
        Me.lblREKFTN13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN13.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN13.Location = New System.Drawing.Point(328, 420)
        Me.lblREKFTN13.Name = "lblREKFTN13"
        Me.lblREKFTN13.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN13.TabIndex = 10239
        Me.lblREKFTN13.Text = "9,999,999"
        Me.lblREKFTN13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN08
        '
        Me.lblREKFTN08.BackColor = System.Drawing.Color.White
        Me.lblREKFTN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN08.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN08.Location = New System.Drawing.Point(328, 255)
        Me.lblREKFTN08.Name = "lblREKFTN08"
        Me.lblREKFTN08.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN08.TabIndex = 4035
        Me.lblREKFTN08.Text = "9,999,999"
        Me.lblREKFTN08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT13
        '
        Me.lblREKDAT13.BackColor = System.Drawing.Color.White
        Me.lblREKDAT13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT13.Location = New System.Drawing.Point(152, 420)
        Me.lblREKDAT13.Name = "lblREKDAT13"
        Me.lblREKDAT13.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT13.TabIndex = 10242
        Me.lblREKDAT13.Text = "9999/99/99"
        Me.lblREKDAT13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT08
        '
        Me.lblREKDAT08.BackColor = System.Drawing.Color.White
        Me.lblREKDAT08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT08.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT08.Location = New System.Drawing.Point(152, 255)
        Me.lblREKDAT08.Name = "lblREKDAT08"
        Me.lblREKDAT08.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT08.TabIndex = 4038
        Me.lblREKDAT08.Text = "9999/99/99"
        Me.lblREKDAT08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN12
        '
        Me.lblREKKBN12.BackColor = System.Drawing.Color.White
        Me.lblREKKBN12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN12.Location = New System.Drawing.Point(-1, 387)
        Me.lblREKKBN12.Name = "lblREKKBN12"
        Me.lblREKKBN12.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN12.TabIndex = 10238
        Me.lblREKKBN12.Text = "負担金"
        Me.lblREKKBN12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKBN07
        '
        Me.lblREKKBN07.BackColor = System.Drawing.Color.White
        Me.lblREKKBN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN07.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN07.Location = New System.Drawing.Point(-1, 222)
        Me.lblREKKBN07.Name = "lblREKKBN07"
        Me.lblREKKBN07.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN07.TabIndex = 4034
        Me.lblREKKBN07.Text = "負担金"
        Me.lblREKKBN07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK12
        '
        Me.lblREKKAK12.BackColor = System.Drawing.Color.White
        Me.lblREKKAK12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK12.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK12.Location = New System.Drawing.Point(566, 387)
        Me.lblREKKAK12.Name = "lblREKKAK12"
        Me.lblREKKAK12.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK12.TabIndex = 10237
        Me.lblREKKAK12.Text = "9"
        Me.lblREKKAK12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKAK07
        '
        Me.lblREKKAK07.BackColor = System.Drawing.Color.White
        Me.lblREKKAK07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK07.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK07.Location = New System.Drawing.Point(566, 222)
        Me.lblREKKAK07.Name = "lblREKKAK07"
        Me.lblREKKAK07.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK07.TabIndex = 4033
        Me.lblREKKAK07.Text = "9"
        Me.lblREKKAK07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU12
        '
        Me.lblREKNYU12.BackColor = System.Drawing.Color.White
        Me.lblREKNYU12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU12.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU12.Location = New System.Drawing.Point(447, 387)
        Me.lblREKNYU12.Name = "lblREKNYU12"
        Me.lblREKNYU12.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU12.TabIndex = 10235
        Me.lblREKNYU12.Text = "9,999,999"
        Me.lblREKNYU12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU07
        '
        Me.lblREKNYU07.BackColor = System.Drawing.Color.White
        Me.lblREKNYU07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU07.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU07.Location = New System.Drawing.Point(447, 222)
        Me.lblREKNYU07.Name = "lblREKNYU07"
        Me.lblREKNYU07.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU07.TabIndex = 4031
        Me.lblREKNYU07.Text = "9,999,999"
        Me.lblREKNYU07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM12
        '
        Me.lblREKTIM12.BackColor = System.Drawing.Color.White
        Me.lblREKTIM12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM12.Location = New System.Drawing.Point(259, 387)
        Me.lblREKTIM12.Name = "lblREKTIM12"
        Me.lblREKTIM12.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM12.TabIndex = 10234
        Me.lblREKTIM12.Text = "99:99"
        Me.lblREKTIM12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM07
        '
        Me.lblREKTIM07.BackColor = System.Drawing.Color.White
        Me.lblREKTIM07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM07.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM07.Location = New System.Drawing.Point(259, 222)
        Me.lblREKTIM07.Name = "lblREKTIM07"
        Me.lblREKTIM07.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM07.TabIndex = 4030
        Me.lblREKTIM07.Text = "99:99"
        Me.lblREKTIM07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN12
        '
        Me.lblREKFTN12.BackColor = System.Drawing.Color.White
        Me.lblREKFTN12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN12.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN12.Location = New System.Drawing.Point(328, 387)
        Me.lblREKFTN12.Name = "lblREKFTN12"
        Me.lblREKFTN12.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN12.TabIndex = 10233
        Me.lblREKFTN12.Text = "9,999,999"
        Me.lblREKFTN12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN07
        '
        Me.lblREKFTN07.BackColor = System.Drawing.Color.White
        Me.lblREKFTN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN07.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN07.Location = New System.Drawing.Point(328, 222)
        Me.lblREKFTN07.Name = "lblREKFTN07"
        Me.lblREKFTN07.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN07.TabIndex = 4029
        Me.lblREKFTN07.Text = "9,999,999"
        Me.lblREKFTN07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT12
        '
        Me.lblREKDAT12.BackColor = System.Drawing.Color.White
        Me.lblREKDAT12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT12.Location = New System.Drawing.Point(152, 387)
        Me.lblREKDAT12.Name = "lblREKDAT12"
        Me.lblREKDAT12.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT12.TabIndex = 10236
        Me.lblREKDAT12.Text = "9999/99/99"
        Me.lblREKDAT12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT07
        '
        Me.lblREKDAT07.BackColor = System.Drawing.Color.White
        Me.lblREKDAT07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT07.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT07.Location = New System.Drawing.Point(152, 222)
        Me.lblREKDAT07.Name = "lblREKDAT07"
        Me.lblREKDAT07.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT07.TabIndex = 4032
        Me.lblREKDAT07.Text = "9999/99/99"
        Me.lblREKDAT07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN11
        '
        Me.lblREKKBN11.BackColor = System.Drawing.Color.White
        Me.lblREKKBN11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN11.Location = New System.Drawing.Point(-1, 354)
        Me.lblREKKBN11.Name = "lblREKKBN11"
        Me.lblREKKBN11.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN11.TabIndex = 10232
        Me.lblREKKBN11.Text = "負担金"
        Me.lblREKKBN11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKBN06
        '
        Me.lblREKKBN06.BackColor = System.Drawing.Color.White
        Me.lblREKKBN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN06.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN06.Location = New System.Drawing.Point(-1, 189)
        Me.lblREKKBN06.Name = "lblREKKBN06"
        Me.lblREKKBN06.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN06.TabIndex = 4028
        Me.lblREKKBN06.Text = "負担金"
        Me.lblREKKBN06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK11
        '
        Me.lblREKKAK11.BackColor = System.Drawing.Color.White
        Me.lblREKKAK11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK11.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK11.Location = New System.Drawing.Point(566, 354)
        Me.lblREKKAK11.Name = "lblREKKAK11"
        Me.lblREKKAK11.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK11.TabIndex = 10231
        Me.lblREKKAK11.Text = "9"
        Me.lblREKKAK11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKAK06
        '
        Me.lblREKKAK06.BackColor = System.Drawing.Color.White
        Me.lblREKKAK06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK06.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK06.Location = New System.Drawing.Point(566, 189)
        Me.lblREKKAK06.Name = "lblREKKAK06"
        Me.lblREKKAK06.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK06.TabIndex = 4027
        Me.lblREKKAK06.Text = "9"
        Me.lblREKKAK06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU11
        '
        Me.lblREKNYU11.BackColor = System.Drawing.Color.White
        Me.lblREKNYU11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU11.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU11.Location = New System.Drawing.Point(447, 354)
        Me.lblREKNYU11.Name = "lblREKNYU11"
        Me.lblREKNYU11.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU11.TabIndex = 10229
        Me.lblREKNYU11.Text = "9,999,999"
        Me.lblREKNYU11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU06
        '
        Me.lblREKNYU06.BackColor = System.Drawing.Color.White
        Me.lblREKNYU06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU06.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU06.Location = New System.Drawing.Point(447, 189)
        Me.lblREKNYU06.Name = "lblREKNYU06"
        Me.lblREKNYU06.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU06.TabIndex = 4025
        Me.lblREKNYU06.Text = "9,999,999"
        Me.lblREKNYU06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM11
        '
        Me.lblREKTIM11.BackColor = System.Drawing.Color.White
        Me.lblREKTIM11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM11.Location = New System.Drawing.Point(259, 354)
        Me.lblREKTIM11.Name = "lblREKTIM11"
        Me.lblREKTIM11.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM11.TabIndex = 10228
        Me.lblREKTIM11.Text = "99:99"
        Me.lblREKTIM11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM06
        '
        Me.lblREKTIM06.BackColor = System.Drawing.Color.White
        Me.lblREKTIM06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM06.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM06.Location = New System.Drawing.Point(259, 189)
        Me.lblREKTIM06.Name = "lblREKTIM06"
        Me.lblREKTIM06.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM06.TabIndex = 4024
        Me.lblREKTIM06.Text = "99:99"
        Me.lblREKTIM06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN11
        '
        Me.lblREKFTN11.BackColor = System.Drawing.Color.White
        Me.lblREKFTN11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN11.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN11.Location = New System.Drawing.Point(328, 354)
        Me.lblREKFTN11.Name = "lblREKFTN11"
        Me.lblREKFTN11.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN11.TabIndex = 10227
        Me.lblREKFTN11.Text = "9,999,999"
        Me.lblREKFTN11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN06
        '
        Me.lblREKFTN06.BackColor = System.Drawing.Color.White
        Me.lblREKFTN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN06.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN06.Location = New System.Drawing.Point(328, 189)
        Me.lblREKFTN06.Name = "lblREKFTN06"
        Me.lblREKFTN06.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN06.TabIndex = 4023
        Me.lblREKFTN06.Text = "9,999,999"
        Me.lblREKFTN06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT11
        '
        Me.lblREKDAT11.BackColor = System.Drawing.Color.White
        Me.lblREKDAT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT11.Location = New System.Drawing.Point(152, 354)
        Me.lblREKDAT11.Name = "lblREKDAT11"
        Me.lblREKDAT11.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT11.TabIndex = 10230
        Me.lblREKDAT11.Text = "9999/99/99"
        Me.lblREKDAT11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT06
        '
        Me.lblREKDAT06.BackColor = System.Drawing.Color.White
        Me.lblREKDAT06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT06.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT06.Location = New System.Drawing.Point(152, 189)
        Me.lblREKDAT06.Name = "lblREKDAT06"
        Me.lblREKDAT06.Size = New System.Drawing.Size(108, 34)
    End Sub
End Class
