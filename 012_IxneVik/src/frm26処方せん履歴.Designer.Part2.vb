Partial Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターで変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lblUKETM3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM4
        '
        Me.lblUKETM4.BackColor = System.Drawing.Color.White
        Me.lblUKETM4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM4.Location = New System.Drawing.Point(259, 156)
        Me.lblUKETM4.Name = "lblUKETM4"
        Me.lblUKETM4.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM4.TabIndex = 3910
        Me.lblUKETM4.Text = "99:99"
        Me.lblUKETM4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM5
        '
        Me.lblUKETM5.BackColor = System.Drawing.Color.White
        Me.lblUKETM5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM5.Location = New System.Drawing.Point(259, 200)
        Me.lblUKETM5.Name = "lblUKETM5"
        Me.lblUKETM5.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM5.TabIndex = 3911
        Me.lblUKETM5.Text = "99:99"
        Me.lblUKETM5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM6
        '
        Me.lblUKETM6.BackColor = System.Drawing.Color.White
        Me.lblUKETM6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM6.Location = New System.Drawing.Point(259, 244)
        Me.lblUKETM6.Name = "lblUKETM6"
        Me.lblUKETM6.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM6.TabIndex = 3912
        Me.lblUKETM6.Text = "99:99"
        Me.lblUKETM6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM7
        '
        Me.lblUKETM7.BackColor = System.Drawing.Color.White
        Me.lblUKETM7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM7.Location = New System.Drawing.Point(259, 288)
        Me.lblUKETM7.Name = "lblUKETM7"
        Me.lblUKETM7.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM7.TabIndex = 3913
        Me.lblUKETM7.Text = "99:99"
        Me.lblUKETM7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM8
        '
        Me.lblUKETM8.BackColor = System.Drawing.Color.White
        Me.lblUKETM8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM8.Location = New System.Drawing.Point(259, 332)
        Me.lblUKETM8.Name = "lblUKETM8"
        Me.lblUKETM8.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM8.TabIndex = 3914
        Me.lblUKETM8.Text = "99:99"
        Me.lblUKETM8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM9
        '
        Me.lblUKETM9.BackColor = System.Drawing.Color.White
        Me.lblUKETM9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM9.Location = New System.Drawing.Point(259, 376)
        Me.lblUKETM9.Name = "lblUKETM9"
        Me.lblUKETM9.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM9.TabIndex = 3915
        Me.lblUKETM9.Text = "99:99"
        Me.lblUKETM9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM10
        '
        Me.lblUKETM10.BackColor = System.Drawing.Color.White
        Me.lblUKETM10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM10.Location = New System.Drawing.Point(259, 420)
        Me.lblUKETM10.Name = "lblUKETM10"
        Me.lblUKETM10.Size = New System.Drawing.Size(70, 45)
        Me.lblUKETM10.TabIndex = 3916
        Me.lblUKETM10.Text = "99:99"
        Me.lblUKETM10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.PaleGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(-1, -1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 24)
        Me.Label9.TabIndex = 3886
        Me.Label9.Text = "調剤日"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.PaleGreen
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(83, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 24)
        Me.Label5.TabIndex = 3906
        Me.Label5.Text = "受付番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.PaleGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(152, -1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 24)
        Me.Label7.TabIndex = 3884
        Me.Label7.Text = "最終更新日時"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.PaleGreen
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(328, -1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 24)
        Me.Label24.TabIndex = 3887
        Me.Label24.Text = "調剤負担金"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUKENO1
        '
        Me.lblUKENO1.BackColor = System.Drawing.Color.White
        Me.lblUKENO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO1.Location = New System.Drawing.Point(83, 24)
        Me.lblUKENO1.Name = "lblUKENO1"
        Me.lblUKENO1.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO1.TabIndex = 4
        Me.lblUKENO1.Text = "9999"
        Me.lblUKENO1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT1
        '
        Me.lblCYODT1.BackColor = System.Drawing.Color.PeachPuff
        Me.lblCYODT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT1.Location = New System.Drawing.Point(-1, 24)
        Me.lblCYODT1.Name = "lblCYODT1"
        Me.lblCYODT1.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT1.TabIndex = 2
        Me.lblCYODT1.Text = "99月99日"
        Me.lblCYODT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN1
        '
        Me.lblFUTAN1.BackColor = System.Drawing.Color.White
        Me.lblFUTAN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN1.Location = New System.Drawing.Point(328, 24)
        Me.lblFUTAN1.Name = "lblFUTAN1"
        Me.lblFUTAN1.Size = New System.Drawing.Size(120, 29)
        Me.lblFUTAN1.TabIndex = 3
        Me.lblFUTAN1.Text = "9,999,999"
        Me.lblFUTAN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO2
        '
        Me.lblUKENO2.BackColor = System.Drawing.Color.White
        Me.lblUKENO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO2.Location = New System.Drawing.Point(83, 68)
        Me.lblUKENO2.Name = "lblUKENO2"
        Me.lblUKENO2.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO2.TabIndex = 9
        Me.lblUKENO2.Text = "9999"
        Me.lblUKENO2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT2
        '
        Me.lblCYODT2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCYODT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT2.Location = New System.Drawing.Point(-1, 68)
        Me.lblCYODT2.Name = "lblCYODT2"
        Me.lblCYODT2.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT2.TabIndex = 7
        Me.lblCYODT2.Text = "99月99日"
        Me.lblCYODT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN2
        '
        Me.lblFUTAN2.BackColor = System.Drawing.Color.White
        Me.lblFUTAN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN2.Location = New System.Drawing.Point(328, 68)
        Me.lblFUTAN2.Name = "lblFUTAN2"
        Me.lblFUTAN2.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN2.TabIndex = 8
        Me.lblFUTAN2.Text = "9,999,999"
        Me.lblFUTAN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO3
        '
        Me.lblUKENO3.BackColor = System.Drawing.Color.White
        Me.lblUKENO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO3.Location = New System.Drawing.Point(83, 112)
        Me.lblUKENO3.Name = "lblUKENO3"
        Me.lblUKENO3.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO3.TabIndex = 14
        Me.lblUKENO3.Text = "9999"
        Me.lblUKENO3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT3
        '
        Me.lblCYODT3.BackColor = System.Drawing.Color.White
        Me.lblCYODT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT3.Location = New System.Drawing.Point(-1, 112)
        Me.lblCYODT3.Name = "lblCYODT3"
        Me.lblCYODT3.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT3.TabIndex = 12
        Me.lblCYODT3.Text = "99月99日"
        Me.lblCYODT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN3
        '
        Me.lblFUTAN3.BackColor = System.Drawing.Color.White
        Me.lblFUTAN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN3.Location = New System.Drawing.Point(328, 112)
        Me.lblFUTAN3.Name = "lblFUTAN3"
        Me.lblFUTAN3.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN3.TabIndex = 13
        Me.lblFUTAN3.Text = "9,999,999"
        Me.lblFUTAN3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO4
        '
        Me.lblUKENO4.BackColor = System.Drawing.Color.White
        Me.lblUKENO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO4.Location = New System.Drawing.Point(83, 156)
        Me.lblUKENO4.Name = "lblUKENO4"
        Me.lblUKENO4.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO4.TabIndex = 19
        Me.lblUKENO4.Text = "9999"
        Me.lblUKENO4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT4
        '
        Me.lblCYODT4.BackColor = System.Drawing.Color.White
        Me.lblCYODT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT4.Location = New System.Drawing.Point(-1, 156)
        Me.lblCYODT4.Name = "lblCYODT4"
        Me.lblCYODT4.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT4.TabIndex = 17
        Me.lblCYODT4.Text = "99月99日"
        Me.lblCYODT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN4
        '
        Me.lblFUTAN4.BackColor = System.Drawing.Color.White
        Me.lblFUTAN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN4.Location = New System.Drawing.Point(328, 156)
        Me.lblFUTAN4.Name = "lblFUTAN4"
        Me.lblFUTAN4.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN4.TabIndex = 18
        Me.lblFUTAN4.Text = "9,999,999"
        Me.lblFUTAN4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO5
        '
        Me.lblUKENO5.BackColor = System.Drawing.Color.White
        Me.lblUKENO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO5.Location = New System.Drawing.Point(83, 200)
        Me.lblUKENO5.Name = "lblUKENO5"
        Me.lblUKENO5.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO5.TabIndex = 24
        Me.lblUKENO5.Text = "9999"
        Me.lblUKENO5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT5
        '
        Me.lblCYODT5.BackColor = System.Drawing.Color.White
        Me.lblCYODT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT5.Location = New System.Drawing.Point(-1, 200)
        Me.lblCYODT5.Name = "lblCYODT5"
        Me.lblCYODT5.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT5.TabIndex = 22
        Me.lblCYODT5.Text = "99月99日"
        Me.lblCYODT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN5
        '
        Me.lblFUTAN5.BackColor = System.Drawing.Color.White
        Me.lblFUTAN5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN5.Location = New System.Drawing.Point(328, 200)
        Me.lblFUTAN5.Name = "lblFUTAN5"
        Me.lblFUTAN5.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN5.TabIndex = 23
        Me.lblFUTAN5.Text = "9,999,999"
        Me.lblFUTAN5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO6
        '
        Me.lblUKENO6.BackColor = System.Drawing.Color.White
        Me.lblUKENO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO6.Location = New System.Drawing.Point(83, 244)
        Me.lblUKENO6.Name = "lblUKENO6"
        Me.lblUKENO6.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO6.TabIndex = 29
        Me.lblUKENO6.Text = "9999"
        Me.lblUKENO6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT6
        '
        Me.lblCYODT6.BackColor = System.Drawing.Color.White
        Me.lblCYODT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT6.Location = New System.Drawing.Point(-1, 244)
        Me.lblCYODT6.Name = "lblCYODT6"
        Me.lblCYODT6.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT6.TabIndex = 27
        Me.lblCYODT6.Text = "99月99日"
        Me.lblCYODT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN6
        '
        Me.lblFUTAN6.BackColor = System.Drawing.Color.White
        Me.lblFUTAN6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN6.Location = New System.Drawing.Point(328, 244)
        Me.lblFUTAN6.Name = "lblFUTAN6"
        Me.lblFUTAN6.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN6.TabIndex = 28
        Me.lblFUTAN6.Text = "9,999,999"
        Me.lblFUTAN6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO7
        '
        Me.lblUKENO7.BackColor = System.Drawing.Color.White
        Me.lblUKENO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO7.Location = New System.Drawing.Point(83, 288)
        Me.lblUKENO7.Name = "lblUKENO7"
        Me.lblUKENO7.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO7.TabIndex = 34
        Me.lblUKENO7.Text = "9999"
        Me.lblUKENO7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT7
        '
        Me.lblCYODT7.BackColor = System.Drawing.Color.White
        Me.lblCYODT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT7.Location = New System.Drawing.Point(-1, 288)
        Me.lblCYODT7.Name = "lblCYODT7"
        Me.lblCYODT7.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT7.TabIndex = 32
        Me.lblCYODT7.Text = "99月99日"
        Me.lblCYODT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN7
        '
        Me.lblFUTAN7.BackColor = System.Drawing.Color.White
        Me.lblFUTAN7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN7.Location = New System.Drawing.Point(328, 288)
        Me.lblFUTAN7.Name = "lblFUTAN7"
        Me.lblFUTAN7.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN7.TabIndex = 33
        Me.lblFUTAN7.Text = "9,999,999"
        Me.lblFUTAN7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO8
        '
        Me.lblUKENO8.BackColor = System.Drawing.Color.White
        Me.lblUKENO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO8.Location = New System.Drawing.Point(83, 332)
        Me.lblUKENO8.Name = "lblUKENO8"
        Me.lblUKENO8.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO8.TabIndex = 39
        Me.lblUKENO8.Text = "9999"
        Me.lblUKENO8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT8
        '
        Me.lblCYODT8.BackColor = System.Drawing.Color.White
        Me.lblCYODT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT8.Location = New System.Drawing.Point(-1, 332)
        Me.lblCYODT8.Name = "lblCYODT8"
        Me.lblCYODT8.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT8.TabIndex = 37
        Me.lblCYODT8.Text = "99月99日"
        Me.lblCYODT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN8
        '
        Me.lblFUTAN8.BackColor = System.Drawing.Color.White
        Me.lblFUTAN8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN8.Location = New System.Drawing.Point(328, 332)
        Me.lblFUTAN8.Name = "lblFUTAN8"
        Me.lblFUTAN8.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN8.TabIndex = 38
        Me.lblFUTAN8.Text = "9,999,999"
        Me.lblFUTAN8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO9
        '
        Me.lblUKENO9.BackColor = System.Drawing.Color.White
        Me.lblUKENO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO9.Location = New System.Drawing.Point(83, 376)
        Me.lblUKENO9.Name = "lblUKENO9"
        Me.lblUKENO9.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO9.TabIndex = 44
        Me.lblUKENO9.Text = "9999"
        Me.lblUKENO9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT9
        '
        Me.lblCYODT9.BackColor = System.Drawing.Color.White
        Me.lblCYODT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT9.Location = New System.Drawing.Point(-1, 376)
        Me.lblCYODT9.Name = "lblCYODT9"
        Me.lblCYODT9.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT9.TabIndex = 42
        Me.lblCYODT9.Text = "99月99日"
        Me.lblCYODT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN9
        '
        Me.lblFUTAN9.BackColor = System.Drawing.Color.White
        Me.lblFUTAN9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN9.Location = New System.Drawing.Point(328, 376)
        Me.lblFUTAN9.Name = "lblFUTAN9"
        Me.lblFUTAN9.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN9.TabIndex = 43
        Me.lblFUTAN9.Text = "9,999,999"
        Me.lblFUTAN9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO10
        '
        Me.lblUKENO10.BackColor = System.Drawing.Color.White
        Me.lblUKENO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO10.Location = New System.Drawing.Point(83, 420)
        Me.lblUKENO10.Name = "lblUKENO10"
        Me.lblUKENO10.Size = New System.Drawing.Size(70, 45)
        Me.lblUKENO10.TabIndex = 59
        Me.lblUKENO10.Text = "9999"
        Me.lblUKENO10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT10
        '
        Me.lblCYODT10.BackColor = System.Drawing.Color.White
        Me.lblCYODT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT10.Location = New System.Drawing.Point(-1, 420)
        Me.lblCYODT10.Name = "lblCYODT10"
        Me.lblCYODT10.Size = New System.Drawing.Size(85, 45)
        Me.lblCYODT10.TabIndex = 57
        Me.lblCYODT10.Text = "99月99日"
        Me.lblCYODT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN10
        '
        Me.lblFUTAN10.BackColor = System.Drawing.Color.White
        Me.lblFUTAN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN10.Location = New System.Drawing.Point(328, 420)
        Me.lblFUTAN10.Name = "lblFUTAN10"
        Me.lblFUTAN10.Size = New System.Drawing.Size(120, 45)
        Me.lblFUTAN10.TabIndex = 58
        Me.lblFUTAN10.Text = "9,999,999"
        Me.lblFUTAN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT1
        '
        Me.lblUKEDT1.BackColor = System.Drawing.Color.White
        Me.lblUKEDT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT1.Location = New System.Drawing.Point(152, 24)
        Me.lblUKEDT1.Name = "lblUKEDT1"
        Me.lblUKEDT1.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT1.TabIndex = 3940
        Me.lblUKEDT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT2
        '
        Me.lblUKEDT2.BackColor = System.Drawing.Color.White
        Me.lblUKEDT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT2.Location = New System.Drawing.Point(152, 68)
        Me.lblUKEDT2.Name = "lblUKEDT2"
        Me.lblUKEDT2.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT2.TabIndex = 3941
        Me.lblUKEDT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT3
        '
        Me.lblUKEDT3.BackColor = System.Drawing.Color.White
        Me.lblUKEDT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT3.Location = New System.Drawing.Point(152, 112)
        Me.lblUKEDT3.Name = "lblUKEDT3"
        Me.lblUKEDT3.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT3.TabIndex = 3942
        Me.lblUKEDT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT4
        '
        Me.lblUKEDT4.BackColor = System.Drawing.Color.White
        Me.lblUKEDT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT4.Location = New System.Drawing.Point(152, 156)
        Me.lblUKEDT4.Name = "lblUKEDT4"
        Me.lblUKEDT4.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT4.TabIndex = 3943
        Me.lblUKEDT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT5
        '
        Me.lblUKEDT5.BackColor = System.Drawing.Color.White
        Me.lblUKEDT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT5.Location = New System.Drawing.Point(152, 200)
        Me.lblUKEDT5.Name = "lblUKEDT5"
        Me.lblUKEDT5.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT5.TabIndex = 3944
        Me.lblUKEDT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT6
        '
        Me.lblUKEDT6.BackColor = System.Drawing.Color.White
        Me.lblUKEDT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT6.Location = New System.Drawing.Point(152, 244)
        Me.lblUKEDT6.Name = "lblUKEDT6"
        Me.lblUKEDT6.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT6.TabIndex = 3945
        Me.lblUKEDT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT7
        '
        Me.lblUKEDT7.BackColor = System.Drawing.Color.White
        Me.lblUKEDT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT7.Location = New System.Drawing.Point(152, 288)
        Me.lblUKEDT7.Name = "lblUKEDT7"
        Me.lblUKEDT7.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT7.TabIndex = 3946
        Me.lblUKEDT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT8
        '
        Me.lblUKEDT8.BackColor = System.Drawing.Color.White
        Me.lblUKEDT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT8.Location = New System.Drawing.Point(152, 332)
        Me.lblUKEDT8.Name = "lblUKEDT8"
        Me.lblUKEDT8.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT8.TabIndex = 3947
        Me.lblUKEDT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT9
        '
        Me.lblUKEDT9.BackColor = System.Drawing.Color.White
        Me.lblUKEDT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT9.Location = New System.Drawing.Point(152, 376)
        Me.lblUKEDT9.Name = "lblUKEDT9"
        Me.lblUKEDT9.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT9.TabIndex = 3948
        Me.lblUKEDT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT10
        '
        Me.lblUKEDT10.BackColor = System.Drawing.Color.White
        Me.lblUKEDT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT10.Location = New System.Drawing.Point(152, 420)
        Me.lblUKEDT10.Name = "lblUKEDT10"
        Me.lblUKEDT10.Size = New System.Drawing.Size(108, 45)
        Me.lblUKEDT10.TabIndex = 3949
        Me.lblUKEDT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 10196
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(1000, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(1100, 741)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(72, 18)
        Me.btnFOCUS.TabIndex = 10197
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'timSTART
        '
        Me.timSTART.Interval = 500
        '
        'lblKKANA
        '
        Me.lblKKANA.BackColor = System.Drawing.Color.White
        Me.lblKKANA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKKANA.Location = New System.Drawing.Point(93, 4)
        Me.lblKKANA.Name = "lblKKANA"
        Me.lblKKANA.Size = New System.Drawing.Size(172, 18)
        Me.lblKKANA.TabIndex = 10200
        Me.lblKKANA.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblKKANA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKNAME
        '
        Me.lblKNAME.BackColor = System.Drawing.Color.White
        Me.lblKNAME.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKNAME.Location = New System.Drawing.Point(90, 25)
        Me.lblKNAME.Name = "lblKNAME"
        Me.lblKNAME.Size = New System.Drawing.Size(210, 28)
        Me.lblKNAME.TabIndex = 10198
        Me.lblKNAME.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(84, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(220, 56)
        Me.Label15.TabIndex = 10199
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJA
        '
        Me.lblKANJA.BackColor = System.Drawing.Color.White
        Me.lblKANJA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJA.Location = New System.Drawing.Point(88, 67)
        Me.lblKANJA.Name = "lblKANJA"
        Me.lblKANJA.Size = New System.Drawing.Size(104, 22)
        Me.lblKANJA.TabIndex = 3992
        Me.lblKANJA.Text = "123456"
        Me.lblKANJA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPAGE
        '
        Me.lblPAGE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPAGE.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE.ForeColor = System.Drawing.Color.Black
        Me.lblPAGE.Location = New System.Drawing.Point(10, 5)
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Size = New System.Drawing.Size(105, 22)
        Me.lblPAGE.TabIndex = 10203
        Me.lblPAGE.Text = "1 / 2"
        Me.lblPAGE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 56)
        Me.Label1.TabIndex = 10204
        Me.Label1.Text = "患者氏名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.PaleGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 210)
        Me.Label2.TabIndex = 10206
        Me.Label2.Text = "施　　設"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(84, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(220, 210)
        Me.Label3.TabIndex = 10205
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.PaleGreen
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(0, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 35)
        Me.Label10.TabIndex = 10213
        Me.Label10.Text = "患者番号"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(84, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(220, 35)
        Me.Label11.TabIndex = 10214
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.PaleGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 35)
        Me.Label4.TabIndex = 10216
        Me.Label4.Text = "性　　別"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEIBETSU
        '
        Me.lblSEIBETSU.BackColor = System.Drawing.Color.White
        Me.lblSEIBETSU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEIBETSU.Location = New System.Drawing.Point(88, 101)
        Me.lblSEIBETSU.Name = "lblSEIBETSU"
        Me.lblSEIBETSU.Size = New System.Drawing.Size(39, 22)
        Me.lblSEIBETSU.TabIndex = 10215
        Me.lblSEIBETSU.Text = "男"
        Me.lblSEIBETSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(84, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(220, 35)
        Me.Label16.TabIndex = 10217
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.PaleGreen
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(0, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 35)
        Me.Label18.TabIndex = 10219
        Me.Label18.Text = "生年月日"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBDAY
        '
        Me.lblBDAY.BackColor = System.Drawing.Color.White
        Me.lblBDAY.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDAY.Location = New System.Drawing.Point(88, 135)
        Me.lblBDAY.Name = "lblBDAY"
        Me.lblBDAY.Size = New System.Drawing.Size(172, 22)
        Me.lblBDAY.TabIndex = 10218
        Me.lblBDAY.Text = "昭和99年99月99日"
        Me.lblBDAY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(84, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(220, 35)
        Me.Label20.TabIndex = 10220
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSISETSU
        '
        Me.lblSISETSU.BackColor = System.Drawing.Color.White
        Me.lblSISETSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU.Location = New System.Drawing.Point(88, 3)
        Me.lblSISETSU.Name = "lblSISETSU"
        Me.lblSISETSU.Size = New System.Drawing.Size(212, 52)
        Me.lblSISETSU.TabIndex = 10221
        Me.lblSISETSU.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblSISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSISETSU
        '
        Me.pnlSISETSU.Controls.Add(Me.lblTAISYO)
        Me.pnlSISETSU.Controls.Add(Me.lblSISETSU)
        Me.pnlSISETSU.Controls.Add(Me.Label2)
        Me.pnlSISETSU.Controls.Add(Me.Label3)
        Me.pnlSISETSU.Location = New System.Drawing.Point(16, 247)
        Me.pnlSISETSU.Name = "pnlSISETSU"
        Me.pnlSISETSU.Size = New System.Drawing.Size(312, 239)
        Me.pnlSISETSU.TabIndex = 10222
        '
        'lblTAISYO
        '
        Me.lblTAISYO.BackColor = System.Drawing.Color.White
        Me.lblTAISYO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAISYO.ForeColor = System.Drawing.Color.Red
        Me.lblTAISYO.Location = New System.Drawing.Point(88, 58)
        Me.lblTAISYO.Name = "lblTAISYO"
        Me.lblTAISYO.Size = New System.Drawing.Size(209, 52)
        Me.lblTAISYO.TabIndex = 10224
        Me.lblTAISYO.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'pnlKANJYA
        '
        Me.pnlKANJYA.Controls.Add(Me.Label18)
        Me.pnlKANJYA.Controls.Add(Me.lblBDAY)
        Me.pnlKANJYA.Controls.Add(Me.Label20)
        Me.pnlKANJYA.Controls.Add(Me.Label4)
        Me.pnlKANJYA.Controls.Add(Me.lblSEIBETSU)
        Me.pnlKANJYA.Controls.Add(Me.Label16)
        Me.pnlKANJYA.Controls.Add(Me.Label10)
        Me.pnlKANJYA.Controls.Add(Me.Label1)
        Me.pnlKANJYA.Controls.Add(Me.lblKANJA)
        Me.pnlKANJYA.Controls.Add(Me.lblKKANA)
        Me.pnlKANJYA.Controls.Add(Me.lblKNAME)
        Me.pnlKANJYA.Controls.Add(Me.Label15)
        Me.pnlKANJYA.Controls.Add(Me.Label11)
        Me.pnlKANJYA.Location = New System.Drawing.Point(16, 70)
        Me.pnlKANJYA.Name = "pnlKANJYA"
        Me.pnlKANJYA.Size = New System.Drawing.Size(312, 170)
        Me.pnlKANJYA.TabIndex = 10223
        '
        'btnRIREKI
        '
        Me.btnRIREKI.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnRIREKI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRIREKI.ForeColor = System.Drawing.Color.White
        Me.btnRIREKI.Location = New System.Drawing.Point(1200, 220)
        Me.btnRIREKI.Name = "btnRIREKI"
        Me.btnRIREKI.Size = New System.Drawing.Size(120, 70)
        Me.btnRIREKI.TabIndex = 10224
        Me.btnRIREKI.Text = "変更履歴表示"
        Me.btnRIREKI.UseVisualStyleBackColor = False
        '
        'lblKAKE
        '
        Me.lblKAKE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblKAKE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKAKE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKE.Location = New System.Drawing.Point(304, 489)
        Me.lblKAKE.Name = "lblKAKE"
        Me.lblKAKE.Size = New System.Drawing.Size(24, 21)
        Me.lblKAKE.TabIndex = 10225
        Me.lblKAKE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKAKE.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblBIKO27)
        Me.Panel3.Controls.Add(Me.lblBIKO215)
        Me.Panel3.Controls.Add(Me.lblBIKO214)
        Me.Panel3.Controls.Add(Me.lblBIKO213)
        Me.Panel3.Controls.Add(Me.lblBIKO212)
        Me.Panel3.Controls.Add(Me.lblBIKO211)
        Me.Panel3.Controls.Add(Me.lblBIKO210)
        Me.Panel3.Controls.Add(Me.lblBIKO29)
        Me.Panel3.Controls.Add(Me.lblBIKO28)
        Me.Panel3.Controls.Add(Me.lblBIKO26)
        Me.Panel3.Controls.Add(Me.lblBIKO25)
        Me.Panel3.Controls.Add(Me.lblBIKO24)
        Me.Panel3.Controls.Add(Me.lblBIKO23)
        Me.Panel3.Controls.Add(Me.lblBIKO22)
        Me.Panel3.Controls.Add(Me.lblBIKO21)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lblREKRNO13)
        Me.Panel3.Controls.Add(Me.lblREKRNO15)
        Me.Panel3.Controls.Add(Me.lblREKRNO10)
        Me.Panel3.Controls.Add(Me.lblREKRNO14)
        Me.Panel3.Controls.Add(Me.lblREKRNO09)
        Me.Panel3.Controls.Add(Me.lblREKRNO08)
        Me.Panel3.Controls.Add(Me.lblREKRNO12)
        Me.Panel3.Controls.Add(Me.lblREKRNO07)
        Me.Panel3.Controls.Add(Me.lblREKRNO11)
        Me.Panel3.Controls.Add(Me.lblREKRNO06)
        Me.Panel3.Controls.Add(Me.lblREKRNO05)
        Me.Panel3.Controls.Add(Me.lblREKRNO04)
        Me.Panel3.Controls.Add(Me.lblREKRNO03)
        Me.Panel3.Controls.Add(Me.lblREKRNO02)
        Me.Panel3.Controls.Add(Me.lblREKRNO01)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.lblREKKAK13)
        Me.Panel3.Controls.Add(Me.lblREKKBN15)
        Me.Panel3.Controls.Add(Me.lblREKKBN10)
        Me.Panel3.Controls.Add(Me.lblREKKAK15)
        Me.Panel3.Controls.Add(Me.lblREKKAK10)
        Me.Panel3.Controls.Add(Me.lblREKNYU15)
        Me.Panel3.Controls.Add(Me.lblREKNYU10)
        Me.Panel3.Controls.Add(Me.lblREKTIM15)
        Me.Panel3.Controls.Add(Me.lblREKTIM10)
        Me.Panel3.Controls.Add(Me.lblREKFTN15)
        Me.Panel3.Controls.Add(Me.lblREKFTN10)
        Me.Panel3.Controls.Add(Me.lblREKDAT15)
        Me.Panel3.Controls.Add(Me.lblREKDAT10)
        Me.Panel3.Controls.Add(Me.lblREKKBN14)
        Me.Panel3.Controls.Add(Me.lblREKKBN09)
        Me.Panel3.Controls.Add(Me.lblREKKAK14)
        Me.Panel3.Controls.Add(Me.lblREKKAK09)
        Me.Panel3.Controls.Add(Me.lblREKNYU14)
        Me.Panel3.Controls.Add(Me.lblREKNYU09)
        Me.Panel3.Controls.Add(Me.lblREKTIM14)
        Me.Panel3.Controls.Add(Me.lblREKTIM09)
        Me.Panel3.Controls.Add(Me.lblREKFTN14)
        Me.Panel3.Controls.Add(Me.lblREKFTN09)
        Me.Panel3.Controls.Add(Me.lblREKDAT14)
        Me.Panel3.Controls.Add(Me.lblREKDAT09)
        Me.Panel3.Controls.Add(Me.lblREKKBN13)
        Me.Panel3.Controls.Add(Me.lblREKKBN08)
        Me.Panel3.Controls.Add(Me.lblREKKAK08)
        Me.Panel3.Controls.Add(Me.lblREKNYU13)
        Me.Panel3.Controls.Add(Me.lblREKNYU08)
        Me.Panel3.Controls.Add(Me.lblREKTIM13)
        Me.Panel3.Controls.Add(Me.lblREKTIM08)
        Me.Panel3.Controls.Add(Me.lblREKFTN13)
        Me.Panel3.Controls.Add(Me.lblREKFTN08)
        Me.Panel3.Controls.Add(Me.lblREKDAT13)
        Me.Panel3.Controls.Add(Me.lblREKDAT08)
        Me.Panel3.Controls.Add(Me.lblREKKBN12)
        Me.Panel3.Controls.Add(Me.lblREKKBN07)
        Me.Panel3.Controls.Add(Me.lblREKKAK12)
        Me.Panel3.Controls.Add(Me.lblREKKAK07)
        Me.Panel3.Controls.Add(Me.lblREKNYU12)
        Me.Panel3.Controls.Add(Me.lblREKNYU07)
        Me.Panel3.Controls.Add(Me.lblREKTIM12)
        Me.Panel3.Controls.Add(Me.lblREKTIM07)
        Me.Panel3.Controls.Add(Me.lblREKFTN12)
        Me.Panel3.Controls.Add(Me.lblREKFTN07)
        Me.Panel3.Controls.Add(Me.lblREKDAT12)
        Me.Panel3.Controls.Add(Me.lblREKDAT07)
        Me.Panel3.Controls.Add(Me.lblREKKBN11)
        Me.Panel3.Controls.Add(Me.lblREKKBN06)
        Me.Panel3.Controls.Add(Me.lblREKKAK11)
        Me.Panel3.Controls.Add(Me.lblREKKAK06)
        Me.Panel3.Controls.Add(Me.lblREKNYU11)
        Me.Panel3.Controls.Add(Me.lblREKNYU06)
        Me.Panel3.Controls.Add(Me.lblREKTIM11)
        Me.Panel3.Controls.Add(Me.lblREKTIM06)
        Me.Panel3.Controls.Add(Me.lblREKFTN11)
        Me.Panel3.Controls.Add(Me.lblREKFTN06)
        Me.Panel3.Controls.Add(Me.lblREKDAT11)
        Me.Panel3.Controls.Add(Me.lblREKDAT06)
        Me.Panel3.Controls.Add(Me.lblREKKBN05)
        Me.Panel3.Controls.Add(Me.lblREKKAK05)
        Me.Panel3.Controls.Add(Me.lblREKNYU05)
        Me.Panel3.Controls.Add(Me.lblREKTIM05)
        Me.Panel3.Controls.Add(Me.lblREKFTN05)
        Me.Panel3.Controls.Add(Me.lblREKDAT05)
        Me.Panel3.Controls.Add(Me.lblREKKBN04)
        Me.Panel3.Controls.Add(Me.lblREKKAK04)
        Me.Panel3.Controls.Add(Me.lblREKNYU04)
        Me.Panel3.Controls.Add(Me.lblREKTIM04)
        Me.Panel3.Controls.Add(Me.lblREKFTN04)
        Me.Panel3.Controls.Add(Me.lblREKDAT04)
        Me.Panel3.Controls.Add(Me.lblREKKBN03)
        Me.Panel3.Controls.Add(Me.lblREKKAK03)
        Me.Panel3.Controls.Add(Me.lblREKNYU03)
        Me.Panel3.Controls.Add(Me.lblREKTIM03)
        Me.Panel3.Controls.Add(Me.lblREKFTN03)
        Me.Panel3.Controls.Add(Me.lblREKDAT03)
        Me.Panel3.Controls.Add(Me.lblREKKBN02)
        Me.Panel3.Controls.Add(Me.lblREKKAK02)
        Me.Panel3.Controls.Add(Me.lblREKNYU02)
        Me.Panel3.Controls.Add(Me.lblREKTIM02)
        Me.Panel3.Controls.Add(Me.lblREKFTN02)
        Me.Panel3.Controls.Add(Me.lblREKDAT02)
        Me.Panel3.Controls.Add(Me.lblREKKBN01)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lblREKKAK01)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.lblREKNYU01)
        Me.Panel3.Controls.Add(Me.lblREKTIM01)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.lblREKFTN01)
        Me.Panel3.Controls.Add(Me.lblREKDAT01)
        Me.Panel3.Location = New System.Drawing.Point(342, 246)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(806, 290)
        Me.Panel3.TabIndex = 10226
        '
        'lblBIKO27
        '
        Me.lblBIKO27.BackColor = System.Drawing.Color.White
        Me.lblBIKO27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO27.Location = New System.Drawing.Point(685, 222)
        Me.lblBIKO27.Name = "lblBIKO27"
        Me.lblBIKO27.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO27.TabIndex = 10280
        Me.lblBIKO27.Text = "ＫＫＫ"
        Me.lblBIKO27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKO215
        '
        Me.lblBIKO215.BackColor = System.Drawing.Color.White
        Me.lblBIKO215.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO215.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO215.Location = New System.Drawing.Point(685, 486)
        Me.lblBIKO215.Name = "lblBIKO215"
        Me.lblBIKO215.Size = New System.Drawing.Size(120, 34)
        Me.lblBIKO215.TabIndex = 10288
        Me.lblBIKO215.Text = "ＫＫＫ"
        Me.lblBIKO215.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub

End Class
