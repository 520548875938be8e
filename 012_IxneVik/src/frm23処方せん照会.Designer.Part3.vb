Partial Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        Me.lblBADAY2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY2.Location = New System.Drawing.Point(485, 79)
        Me.lblBADAY2.Name = "lblBADAY2"
        Me.lblBADAY2.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY2.TabIndex = 61
        Me.lblBADAY2.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT2
        '
        Me.lblCYODT2.BackColor = System.Drawing.Color.White
        Me.lblCYODT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT2.Location = New System.Drawing.Point(0, 79)
        Me.lblCYODT2.Name = "lblCYODT2"
        Me.lblCYODT2.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT2.TabIndex = 7
        Me.lblCYODT2.Text = "99月99日"
        Me.lblCYODT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU2
        '
        Me.lblMISYU2.BackColor = System.Drawing.Color.White
        Me.lblMISYU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU2.Location = New System.Drawing.Point(564, 79)
        Me.lblMISYU2.Name = "lblMISYU2"
        Me.lblMISYU2.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU2.TabIndex = 8
        Me.lblMISYU2.Text = "9,999,999"
        Me.lblMISYU2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO3
        '
        Me.lblUKENO3.BackColor = System.Drawing.Color.White
        Me.lblUKENO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO3.Location = New System.Drawing.Point(84, 133)
        Me.lblUKENO3.Name = "lblUKENO3"
        Me.lblUKENO3.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO3.TabIndex = 14
        Me.lblUKENO3.Text = "9999"
        Me.lblUKENO3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID3
        '
        Me.lblKANID3.BackColor = System.Drawing.Color.White
        Me.lblKANID3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID3.Location = New System.Drawing.Point(143, 133)
        Me.lblKANID3.Name = "lblKANID3"
        Me.lblKANID3.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID3.TabIndex = 10
        Me.lblKANID3.Text = "1234567"
        Me.lblKANID3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA3
        '
        Me.lblKANNA3.BackColor = System.Drawing.Color.White
        Me.lblKANNA3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA3.Location = New System.Drawing.Point(236, 157)
        Me.lblKANNA3.Name = "lblKANNA3"
        Me.lblKANNA3.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA3.TabIndex = 11
        Me.lblKANNA3.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY3
        '
        Me.lblBADAY3.BackColor = System.Drawing.Color.White
        Me.lblBADAY3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY3.Location = New System.Drawing.Point(485, 133)
        Me.lblBADAY3.Name = "lblBADAY3"
        Me.lblBADAY3.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY3.TabIndex = 62
        Me.lblBADAY3.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT3
        '
        Me.lblCYODT3.BackColor = System.Drawing.Color.White
        Me.lblCYODT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT3.Location = New System.Drawing.Point(0, 133)
        Me.lblCYODT3.Name = "lblCYODT3"
        Me.lblCYODT3.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT3.TabIndex = 12
        Me.lblCYODT3.Text = "99月99日"
        Me.lblCYODT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU3
        '
        Me.lblMISYU3.BackColor = System.Drawing.Color.White
        Me.lblMISYU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU3.Location = New System.Drawing.Point(564, 133)
        Me.lblMISYU3.Name = "lblMISYU3"
        Me.lblMISYU3.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU3.TabIndex = 13
        Me.lblMISYU3.Text = "9,999,999"
        Me.lblMISYU3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO4
        '
        Me.lblUKENO4.BackColor = System.Drawing.Color.White
        Me.lblUKENO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO4.Location = New System.Drawing.Point(84, 187)
        Me.lblUKENO4.Name = "lblUKENO4"
        Me.lblUKENO4.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO4.TabIndex = 19
        Me.lblUKENO4.Text = "9999"
        Me.lblUKENO4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID4
        '
        Me.lblKANID4.BackColor = System.Drawing.Color.White
        Me.lblKANID4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID4.Location = New System.Drawing.Point(143, 187)
        Me.lblKANID4.Name = "lblKANID4"
        Me.lblKANID4.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID4.TabIndex = 15
        Me.lblKANID4.Text = "1234567"
        Me.lblKANID4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA4
        '
        Me.lblKANNA4.BackColor = System.Drawing.Color.White
        Me.lblKANNA4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA4.Location = New System.Drawing.Point(236, 211)
        Me.lblKANNA4.Name = "lblKANNA4"
        Me.lblKANNA4.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA4.TabIndex = 16
        Me.lblKANNA4.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY4
        '
        Me.lblBADAY4.BackColor = System.Drawing.Color.White
        Me.lblBADAY4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY4.Location = New System.Drawing.Point(485, 187)
        Me.lblBADAY4.Name = "lblBADAY4"
        Me.lblBADAY4.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY4.TabIndex = 63
        Me.lblBADAY4.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT4
        '
        Me.lblCYODT4.BackColor = System.Drawing.Color.White
        Me.lblCYODT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT4.Location = New System.Drawing.Point(0, 187)
        Me.lblCYODT4.Name = "lblCYODT4"
        Me.lblCYODT4.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT4.TabIndex = 17
        Me.lblCYODT4.Text = "99月99日"
        Me.lblCYODT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU4
        '
        Me.lblMISYU4.BackColor = System.Drawing.Color.White
        Me.lblMISYU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU4.Location = New System.Drawing.Point(564, 187)
        Me.lblMISYU4.Name = "lblMISYU4"
        Me.lblMISYU4.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU4.TabIndex = 18
        Me.lblMISYU4.Text = "9,999,999"
        Me.lblMISYU4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO5
        '
        Me.lblUKENO5.BackColor = System.Drawing.Color.White
        Me.lblUKENO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO5.Location = New System.Drawing.Point(84, 241)
        Me.lblUKENO5.Name = "lblUKENO5"
        Me.lblUKENO5.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO5.TabIndex = 24
        Me.lblUKENO5.Text = "9999"
        Me.lblUKENO5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID5
        '
        Me.lblKANID5.BackColor = System.Drawing.Color.White
        Me.lblKANID5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID5.Location = New System.Drawing.Point(143, 241)
        Me.lblKANID5.Name = "lblKANID5"
        Me.lblKANID5.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID5.TabIndex = 20
        Me.lblKANID5.Text = "1234567"
        Me.lblKANID5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA5
        '
        Me.lblKANNA5.BackColor = System.Drawing.Color.White
        Me.lblKANNA5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA5.Location = New System.Drawing.Point(236, 265)
        Me.lblKANNA5.Name = "lblKANNA5"
        Me.lblKANNA5.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA5.TabIndex = 21
        Me.lblKANNA5.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY5
        '
        Me.lblBADAY5.BackColor = System.Drawing.Color.White
        Me.lblBADAY5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY5.Location = New System.Drawing.Point(485, 241)
        Me.lblBADAY5.Name = "lblBADAY5"
        Me.lblBADAY5.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY5.TabIndex = 64
        Me.lblBADAY5.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT5
        '
        Me.lblCYODT5.BackColor = System.Drawing.Color.White
        Me.lblCYODT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT5.Location = New System.Drawing.Point(0, 241)
        Me.lblCYODT5.Name = "lblCYODT5"
        Me.lblCYODT5.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT5.TabIndex = 22
        Me.lblCYODT5.Text = "99月99日"
        Me.lblCYODT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU5
        '
        Me.lblMISYU5.BackColor = System.Drawing.Color.White
        Me.lblMISYU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU5.Location = New System.Drawing.Point(564, 241)
        Me.lblMISYU5.Name = "lblMISYU5"
        Me.lblMISYU5.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU5.TabIndex = 23
        Me.lblMISYU5.Text = "9,999,999"
        Me.lblMISYU5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO6
        '
        Me.lblUKENO6.BackColor = System.Drawing.Color.White
        Me.lblUKENO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO6.Location = New System.Drawing.Point(84, 295)
        Me.lblUKENO6.Name = "lblUKENO6"
        Me.lblUKENO6.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO6.TabIndex = 29
        Me.lblUKENO6.Text = "9999"
        Me.lblUKENO6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID6
        '
        Me.lblKANID6.BackColor = System.Drawing.Color.White
        Me.lblKANID6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID6.Location = New System.Drawing.Point(143, 295)
        Me.lblKANID6.Name = "lblKANID6"
        Me.lblKANID6.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID6.TabIndex = 25
        Me.lblKANID6.Text = "1234567"
        Me.lblKANID6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA6
        '
        Me.lblKANNA6.BackColor = System.Drawing.Color.White
        Me.lblKANNA6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA6.Location = New System.Drawing.Point(236, 319)
        Me.lblKANNA6.Name = "lblKANNA6"
        Me.lblKANNA6.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA6.TabIndex = 26
        Me.lblKANNA6.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY6
        '
        Me.lblBADAY6.BackColor = System.Drawing.Color.White
        Me.lblBADAY6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY6.Location = New System.Drawing.Point(485, 295)
        Me.lblBADAY6.Name = "lblBADAY6"
        Me.lblBADAY6.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY6.TabIndex = 65
        Me.lblBADAY6.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT6
        '
        Me.lblCYODT6.BackColor = System.Drawing.Color.White
        Me.lblCYODT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT6.Location = New System.Drawing.Point(0, 295)
        Me.lblCYODT6.Name = "lblCYODT6"
        Me.lblCYODT6.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT6.TabIndex = 27
        Me.lblCYODT6.Text = "99月99日"
        Me.lblCYODT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU6
        '
        Me.lblMISYU6.BackColor = System.Drawing.Color.White
        Me.lblMISYU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU6.Location = New System.Drawing.Point(564, 295)
        Me.lblMISYU6.Name = "lblMISYU6"
        Me.lblMISYU6.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU6.TabIndex = 28
        Me.lblMISYU6.Text = "9,999,999"
        Me.lblMISYU6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO7
        '
        Me.lblUKENO7.BackColor = System.Drawing.Color.White
        Me.lblUKENO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO7.Location = New System.Drawing.Point(84, 349)
        Me.lblUKENO7.Name = "lblUKENO7"
        Me.lblUKENO7.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO7.TabIndex = 34
        Me.lblUKENO7.Text = "9999"
        Me.lblUKENO7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID7
        '
        Me.lblKANID7.BackColor = System.Drawing.Color.White
        Me.lblKANID7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID7.Location = New System.Drawing.Point(143, 349)
        Me.lblKANID7.Name = "lblKANID7"
        Me.lblKANID7.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID7.TabIndex = 30
        Me.lblKANID7.Text = "1234567"
        Me.lblKANID7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA7
        '
        Me.lblKANNA7.BackColor = System.Drawing.Color.White
        Me.lblKANNA7.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA7.Location = New System.Drawing.Point(236, 373)
        Me.lblKANNA7.Name = "lblKANNA7"
        Me.lblKANNA7.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA7.TabIndex = 31
        Me.lblKANNA7.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY7
        '
        Me.lblBADAY7.BackColor = System.Drawing.Color.White
        Me.lblBADAY7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY7.Location = New System.Drawing.Point(485, 349)
        Me.lblBADAY7.Name = "lblBADAY7"
        Me.lblBADAY7.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY7.TabIndex = 66
        Me.lblBADAY7.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT7
        '
        Me.lblCYODT7.BackColor = System.Drawing.Color.White
        Me.lblCYODT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT7.Location = New System.Drawing.Point(0, 349)
        Me.lblCYODT7.Name = "lblCYODT7"
        Me.lblCYODT7.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT7.TabIndex = 32
        Me.lblCYODT7.Text = "99月99日"
        Me.lblCYODT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU7
        '
        Me.lblMISYU7.BackColor = System.Drawing.Color.White
        Me.lblMISYU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU7.Location = New System.Drawing.Point(564, 349)
        Me.lblMISYU7.Name = "lblMISYU7"
        Me.lblMISYU7.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU7.TabIndex = 33
        Me.lblMISYU7.Text = "9,999,999"
        Me.lblMISYU7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO8
        '
        Me.lblUKENO8.BackColor = System.Drawing.Color.White
        Me.lblUKENO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO8.Location = New System.Drawing.Point(84, 403)
        Me.lblUKENO8.Name = "lblUKENO8"
        Me.lblUKENO8.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO8.TabIndex = 39
        Me.lblUKENO8.Text = "9999"
        Me.lblUKENO8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID8
        '
        Me.lblKANID8.BackColor = System.Drawing.Color.White
        Me.lblKANID8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID8.Location = New System.Drawing.Point(143, 403)
        Me.lblKANID8.Name = "lblKANID8"
        Me.lblKANID8.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID8.TabIndex = 35
        Me.lblKANID8.Text = "1234567"
        Me.lblKANID8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA8
        '
        Me.lblKANNA8.BackColor = System.Drawing.Color.White
        Me.lblKANNA8.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA8.Location = New System.Drawing.Point(236, 427)
        Me.lblKANNA8.Name = "lblKANNA8"
        Me.lblKANNA8.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA8.TabIndex = 36
        Me.lblKANNA8.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY8
        '
        Me.lblBADAY8.BackColor = System.Drawing.Color.White
        Me.lblBADAY8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY8.Location = New System.Drawing.Point(485, 403)
        Me.lblBADAY8.Name = "lblBADAY8"
        Me.lblBADAY8.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY8.TabIndex = 67
        Me.lblBADAY8.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT8
        '
        Me.lblCYODT8.BackColor = System.Drawing.Color.White
        Me.lblCYODT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT8.Location = New System.Drawing.Point(0, 403)
        Me.lblCYODT8.Name = "lblCYODT8"
        Me.lblCYODT8.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT8.TabIndex = 37
        Me.lblCYODT8.Text = "99月99日"
        Me.lblCYODT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU8
        '
        Me.lblMISYU8.BackColor = System.Drawing.Color.White
        Me.lblMISYU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU8.Location = New System.Drawing.Point(564, 403)
        Me.lblMISYU8.Name = "lblMISYU8"
        Me.lblMISYU8.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU8.TabIndex = 38
        Me.lblMISYU8.Text = "9,999,999"
        Me.lblMISYU8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO9
        '
        Me.lblUKENO9.BackColor = System.Drawing.Color.White
        Me.lblUKENO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO9.Location = New System.Drawing.Point(84, 457)
        Me.lblUKENO9.Name = "lblUKENO9"
        Me.lblUKENO9.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO9.TabIndex = 44
        Me.lblUKENO9.Text = "9999"
        Me.lblUKENO9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID9
        '
        Me.lblKANID9.BackColor = System.Drawing.Color.White
        Me.lblKANID9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID9.Location = New System.Drawing.Point(143, 457)
        Me.lblKANID9.Name = "lblKANID9"
        Me.lblKANID9.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID9.TabIndex = 40
        Me.lblKANID9.Text = "1234567"
        Me.lblKANID9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA9
        '
        Me.lblKANNA9.BackColor = System.Drawing.Color.White
        Me.lblKANNA9.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA9.Location = New System.Drawing.Point(236, 481)
        Me.lblKANNA9.Name = "lblKANNA9"
        Me.lblKANNA9.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA9.TabIndex = 41
        Me.lblKANNA9.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY9
        '
        Me.lblBADAY9.BackColor = System.Drawing.Color.White
        Me.lblBADAY9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY9.Location = New System.Drawing.Point(485, 457)
        Me.lblBADAY9.Name = "lblBADAY9"
        Me.lblBADAY9.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY9.TabIndex = 68
        Me.lblBADAY9.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT9
        '
        Me.lblCYODT9.BackColor = System.Drawing.Color.White
        Me.lblCYODT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT9.Location = New System.Drawing.Point(0, 457)
        Me.lblCYODT9.Name = "lblCYODT9"
        Me.lblCYODT9.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT9.TabIndex = 42
        Me.lblCYODT9.Text = "99月99日"
        Me.lblCYODT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU9
        '
        Me.lblMISYU9.BackColor = System.Drawing.Color.White
        Me.lblMISYU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU9.Location = New System.Drawing.Point(564, 457)
        Me.lblMISYU9.Name = "lblMISYU9"
        Me.lblMISYU9.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU9.TabIndex = 43
        Me.lblMISYU9.Text = "9,999,999"
        Me.lblMISYU9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO10
        '
        Me.lblUKENO10.BackColor = System.Drawing.Color.White
        Me.lblUKENO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO10.Location = New System.Drawing.Point(84, 511)
        Me.lblUKENO10.Name = "lblUKENO10"
        Me.lblUKENO10.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO10.TabIndex = 59
        Me.lblUKENO10.Text = "9999"
        Me.lblUKENO10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID10
        '
        Me.lblKANID10.BackColor = System.Drawing.Color.White
        Me.lblKANID10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID10.Location = New System.Drawing.Point(143, 511)
        Me.lblKANID10.Name = "lblKANID10"
        Me.lblKANID10.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID10.TabIndex = 55
        Me.lblKANID10.Text = "1234567"
        Me.lblKANID10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA10
        '
        Me.lblKANNA10.BackColor = System.Drawing.Color.White
        Me.lblKANNA10.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA10.Location = New System.Drawing.Point(237, 535)
        Me.lblKANNA10.Name = "lblKANNA10"
        Me.lblKANNA10.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA10.TabIndex = 56
        Me.lblKANNA10.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY10
        '
        Me.lblBADAY10.BackColor = System.Drawing.Color.White
        Me.lblBADAY10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY10.Location = New System.Drawing.Point(485, 511)
        Me.lblBADAY10.Name = "lblBADAY10"
        Me.lblBADAY10.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY10.TabIndex = 71
        Me.lblBADAY10.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT10
        '
        Me.lblCYODT10.BackColor = System.Drawing.Color.White
        Me.lblCYODT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT10.Location = New System.Drawing.Point(0, 511)
        Me.lblCYODT10.Name = "lblCYODT10"
        Me.lblCYODT10.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT10.TabIndex = 57
        Me.lblCYODT10.Text = "99月99日"
        Me.lblCYODT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU10
        '
        Me.lblMISYU10.BackColor = System.Drawing.Color.White
        Me.lblMISYU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU10.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU10.Location = New System.Drawing.Point(564, 511)
        Me.lblMISYU10.Name = "lblMISYU10"
        Me.lblMISYU10.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU10.TabIndex = 58
        Me.lblMISYU10.Text = "9,999,999"
        Me.lblMISYU10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNAMBK1
        '
        Me.lblNAMBK1.BackColor = System.Drawing.Color.White
        Me.lblNAMBK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK1.Location = New System.Drawing.Point(232, 25)
        Me.lblNAMBK1.Name = "lblNAMBK1"
        Me.lblNAMBK1.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK1.TabIndex = 3940
        Me.lblNAMBK1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK2
        '
        Me.lblNAMBK2.BackColor = System.Drawing.Color.White
        Me.lblNAMBK2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK2.Location = New System.Drawing.Point(232, 79)
        Me.lblNAMBK2.Name = "lblNAMBK2"
        Me.lblNAMBK2.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK2.TabIndex = 3941
        Me.lblNAMBK2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK3
        '
        Me.lblNAMBK3.BackColor = System.Drawing.Color.White
        Me.lblNAMBK3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK3.Location = New System.Drawing.Point(232, 133)
        Me.lblNAMBK3.Name = "lblNAMBK3"
        Me.lblNAMBK3.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK3.TabIndex = 3942
        Me.lblNAMBK3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK4
        '
        Me.lblNAMBK4.BackColor = System.Drawing.Color.White
        Me.lblNAMBK4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK4.Location = New System.Drawing.Point(232, 187)
        Me.lblNAMBK4.Name = "lblNAMBK4"
        Me.lblNAMBK4.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK4.TabIndex = 3943
        Me.lblNAMBK4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK5
        '
        Me.lblNAMBK5.BackColor = System.Drawing.Color.White
        Me.lblNAMBK5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK5.Location = New System.Drawing.Point(232, 241)
        Me.lblNAMBK5.Name = "lblNAMBK5"
        Me.lblNAMBK5.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK5.TabIndex = 3944
        Me.lblNAMBK5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK6
        '
        Me.lblNAMBK6.BackColor = System.Drawing.Color.White
        Me.lblNAMBK6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK6.Location = New System.Drawing.Point(232, 295)
        Me.lblNAMBK6.Name = "lblNAMBK6"
        Me.lblNAMBK6.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK6.TabIndex = 3945
        Me.lblNAMBK6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK7
        '
        Me.lblNAMBK7.BackColor = System.Drawing.Color.White
        Me.lblNAMBK7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK7.Location = New System.Drawing.Point(232, 349)
        Me.lblNAMBK7.Name = "lblNAMBK7"
        Me.lblNAMBK7.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK7.TabIndex = 3946
        Me.lblNAMBK7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK8
        '
        Me.lblNAMBK8.BackColor = System.Drawing.Color.White
        Me.lblNAMBK8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK8.Location = New System.Drawing.Point(232, 403)
        Me.lblNAMBK8.Name = "lblNAMBK8"
        Me.lblNAMBK8.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK8.TabIndex = 3947
        Me.lblNAMBK8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK9
        '
        Me.lblNAMBK9.BackColor = System.Drawing.Color.White
        Me.lblNAMBK9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK9.Location = New System.Drawing.Point(232, 457)
        Me.lblNAMBK9.Name = "lblNAMBK9"
        Me.lblNAMBK9.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK9.TabIndex = 3948
        Me.lblNAMBK9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMBK10
        '
        Me.lblNAMBK10.BackColor = System.Drawing.Color.White
        Me.lblNAMBK10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAMBK10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMBK10.Location = New System.Drawing.Point(232, 511)
        Me.lblNAMBK10.Name = "lblNAMBK10"
        Me.lblNAMBK10.Size = New System.Drawing.Size(220, 55)
        Me.lblNAMBK10.TabIndex = 3949
        Me.lblNAMBK10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKENSU1
        '
        Me.lblKENSU1.BackColor = System.Drawing.Color.White
        Me.lblKENSU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU1.Location = New System.Drawing.Point(679, 25)
        Me.lblKENSU1.Name = "lblKENSU1"
        Me.lblKENSU1.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU1.TabIndex = 3961
        Me.lblKENSU1.Text = "9"
        Me.lblKENSU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU2
        '
        Me.lblKENSU2.BackColor = System.Drawing.Color.White
        Me.lblKENSU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU2.Location = New System.Drawing.Point(679, 79)
        Me.lblKENSU2.Name = "lblKENSU2"
        Me.lblKENSU2.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU2.TabIndex = 3962
        Me.lblKENSU2.Text = "9"
        Me.lblKENSU2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU3
        '
        Me.lblKENSU3.BackColor = System.Drawing.Color.White
        Me.lblKENSU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU3.Location = New System.Drawing.Point(679, 133)
        Me.lblKENSU3.Name = "lblKENSU3"
        Me.lblKENSU3.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU3.TabIndex = 3963
        Me.lblKENSU3.Text = "9"
        Me.lblKENSU3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU4
        '
        Me.lblKENSU4.BackColor = System.Drawing.Color.White
        Me.lblKENSU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU4.Location = New System.Drawing.Point(679, 187)
        Me.lblKENSU4.Name = "lblKENSU4"
        Me.lblKENSU4.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU4.TabIndex = 3964
        Me.lblKENSU4.Text = "9"
        Me.lblKENSU4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU5
        '
        Me.lblKENSU5.BackColor = System.Drawing.Color.White
        Me.lblKENSU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU5.Location = New System.Drawing.Point(679, 241)
        Me.lblKENSU5.Name = "lblKENSU5"
        Me.lblKENSU5.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU5.TabIndex = 3965
        Me.lblKENSU5.Text = "9"
        Me.lblKENSU5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU6
        '
        Me.lblKENSU6.BackColor = System.Drawing.Color.White
        Me.lblKENSU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU6.Location = New System.Drawing.Point(679, 295)
        Me.lblKENSU6.Name = "lblKENSU6"
        Me.lblKENSU6.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU6.TabIndex = 3966
        Me.lblKENSU6.Text = "9"
        Me.lblKENSU6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU7
        '
        Me.lblKENSU7.BackColor = System.Drawing.Color.White
        Me.lblKENSU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU7.Location = New System.Drawing.Point(679, 349)
        Me.lblKENSU7.Name = "lblKENSU7"
        Me.lblKENSU7.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU7.TabIndex = 3967
        Me.lblKENSU7.Text = "9"
        Me.lblKENSU7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU8
        '
        Me.lblKENSU8.BackColor = System.Drawing.Color.White
        Me.lblKENSU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU8.Location = New System.Drawing.Point(679, 403)
        Me.lblKENSU8.Name = "lblKENSU8"
        Me.lblKENSU8.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU8.TabIndex = 3968
        Me.lblKENSU8.Text = "9"
        Me.lblKENSU8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU9
        '
        Me.lblKENSU9.BackColor = System.Drawing.Color.White
        Me.lblKENSU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU9.Location = New System.Drawing.Point(679, 457)
        Me.lblKENSU9.Name = "lblKENSU9"
        Me.lblKENSU9.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU9.TabIndex = 3969
        Me.lblKENSU9.Text = "9"
        Me.lblKENSU9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKENSU20
        '
        Me.lblKENSU20.BackColor = System.Drawing.Color.White
        Me.lblKENSU20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU20.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU20.Location = New System.Drawing.Point(679, 511)
        Me.lblKENSU20.Name = "lblKENSU20"
        Me.lblKENSU20.Size = New System.Drawing.Size(40, 55)
        Me.lblKENSU20.TabIndex = 3970
        Me.lblKENSU20.Text = "19"
        Me.lblKENSU20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTTLBAR02
        '
        Me.lblTTLBAR02.BackColor = System.Drawing.Color.PaleGreen
        Me.lblTTLBAR02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTTLBAR02.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTTLBAR02.ForeColor = System.Drawing.Color.Black
        Me.lblTTLBAR02.Location = New System.Drawing.Point(82, 0)
        Me.lblTTLBAR02.Name = "lblTTLBAR02"
        Me.lblTTLBAR02.Size = New System.Drawing.Size(65, 24)
        Me.lblTTLBAR02.TabIndex = 3906
        Me.lblTTLBAR02.Text = "受付番号"
        Me.lblTTLBAR02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.PaleGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(450, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 24)
        Me.Label2.TabIndex = 3917
        Me.Label2.Text = "性別"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(15, 44)
        Me.txtINDATA.MaxLength = 16
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(136, 29)
        Me.txtINDATA.TabIndex = 0
        Me.txtINDATA.Text = "196410159"
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.LightGreen
        Me.btnKENSAKU.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.Location = New System.Drawing.Point(165, 32)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(58, 53)
        Me.btnKENSAKU.TabIndex = 4434
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 4472
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(900, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 51)
        Me.Label1.TabIndex = 3960
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlJYOKEN
        '
        Me.pnlJYOKEN.Controls.Add(Me.pnlYYMM)
        Me.pnlJYOKEN.Controls.Add(Me.lblMSG1)
        Me.pnlJYOKEN.Controls.Add(Me.txtINDATA)
        Me.pnlJYOKEN.Controls.Add(Me.btnKENSAKU)
        Me.pnlJYOKEN.Controls.Add(Me.Label1)
        Me.pnlJYOKEN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlJYOKEN.Location = New System.Drawing.Point(1035, 198)
        Me.pnlJYOKEN.Name = "pnlJYOKEN"
        Me.pnlJYOKEN.Size = New System.Drawing.Size(232, 88)
        Me.pnlJYOKEN.TabIndex = 4473
        Me.pnlJYOKEN.Visible = False
        '
        'pnlYYMM
        '
        Me.pnlYYMM.Controls.Add(Me.txtINDD)
        Me.pnlYYMM.Controls.Add(Me.Label6)
        Me.pnlYYMM.Controls.Add(Me.Label8)
        Me.pnlYYMM.Controls.Add(Me.txtINMM)
        Me.pnlYYMM.Controls.Add(Me.Label3)
        Me.pnlYYMM.Controls.Add(Me.Label4)
        Me.pnlYYMM.Location = New System.Drawing.Point(187, 3)
        Me.pnlYYMM.Name = "pnlYYMM"
        Me.pnlYYMM.Size = New System.Drawing.Size(160, 59)
        Me.pnlYYMM.TabIndex = 4473
        '
        'txtINDD
        '
        Me.txtINDD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDD.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDD.Location = New System.Drawing.Point(88, 11)
        Me.txtINDD.MaxLength = 2
        Me.txtINDD.Name = "txtINDD"
        Me.txtINDD.Size = New System.Drawing.Size(38, 29)
        Me.txtINDD.TabIndex = 2
        Me.txtINDD.Text = "99"
        Me.txtINDD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(81, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 51)
        Me.Label6.TabIndex = 4470
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(134, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 23)
        Me.Label8.TabIndex = 4472
        Me.Label8.Text = "日"
        '
        'txtINMM
        '
        Me.txtINMM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINMM.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINMM.Location = New System.Drawing.Point(11, 11)
        Me.txtINMM.MaxLength = 2
        Me.txtINMM.Name = "txtINMM"
        Me.txtINMM.Size = New System.Drawing.Size(38, 29)
        Me.txtINMM.TabIndex = 1
        Me.txtINMM.Text = "99"
        Me.txtINMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 51)
        Me.Label3.TabIndex = 4467
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(57, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 23)
        Me.Label4.TabIndex = 4469
        Me.Label4.Text = "月"
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.Color.Black
        Me.lblMSG1.Location = New System.Drawing.Point(12, 3)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(239, 24)
        Me.lblMSG1.TabIndex = 4466
        Me.lblMSG1.Text = "カナ名"
        '
        'btnKENSAKU_KAIJO
        '
        Me.btnKENSAKU_KAIJO.BackColor = System.Drawing.Color.LightGreen
        Me.btnKENSAKU_KAIJO.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU_KAIJO.Location = New System.Drawing.Point(1277, 230)
        Me.btnKENSAKU_KAIJO.Name = "btnKENSAKU_KAIJO"
        Me.btnKENSAKU_KAIJO.Size = New System.Drawing.Size(60, 53)
        Me.btnKENSAKU_KAIJO.TabIndex = 4474
        Me.btnKENSAKU_KAIJO.Text = "検索" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "解除"
        Me.btnKENSAKU_KAIJO.UseVisualStyleBackColor = False
        '
        'pnlUKETSUKE
        '
        Me.pnlUKETSUKE.Controls.Add(Me.Label65)
        Me.pnlUKETSUKE.Controls.Add(Me.picJYOEN3_ON)
        Me.pnlUKETSUKE.Controls.Add(Me.picJYOEN3_OFF)
        Me.pnlUKETSUKE.Location = New System.Drawing.Point(1267, 99)
        Me.pnlUKETSUKE.Name = "pnlUKETSUKE"
        Me.pnlUKETSUKE.Size = New System.Drawing.Size(81, 92)
        Me.pnlUKETSUKE.TabIndex = 4474
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnKANA50)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.btnKANA45)
        Me.Panel3.Controls.Add(Me.btnKANA40)
        Me.Panel3.Controls.Add(Me.btnKANA35)
        Me.Panel3.Controls.Add(Me.btnKANA30)
        Me.Panel3.Controls.Add(Me.btnKANA25)
        Me.Panel3.Controls.Add(Me.btnKANA20)
        Me.Panel3.Controls.Add(Me.btnKANA15)
        Me.Panel3.Controls.Add(Me.btnKANA10)
        Me.Panel3.Controls.Add(Me.btnKANA05)
        Me.Panel3.Controls.Add(Me.btnKANA49)
        Me.Panel3.Controls.Add(Me.btnKANA44)
        Me.Panel3.Controls.Add(Me.btnKANA39)
        Me.Panel3.Controls.Add(Me.btnKANA34)
        Me.Panel3.Controls.Add(Me.btnKANA29)
        Me.Panel3.Controls.Add(Me.btnKANA24)
        Me.Panel3.Controls.Add(Me.btnKANA19)
        Me.Panel3.Controls.Add(Me.btnKANA14)
        Me.Panel3.Controls.Add(Me.btnKANA09)
        Me.Panel3.Controls.Add(Me.btnKANA04)
        Me.Panel3.Controls.Add(Me.btnKANA48)
        Me.Panel3.Controls.Add(Me.btnKANA43)
        Me.Panel3.Controls.Add(Me.btnKANA38)
        Me.Panel3.Controls.Add(Me.btnKANA33)
        Me.Panel3.Controls.Add(Me.btnKANA28)
        Me.Panel3.Controls.Add(Me.btnKANA23)
        Me.Panel3.Controls.Add(Me.btnKANA18)
        Me.Panel3.Controls.Add(Me.btnKANA13)
        Me.Panel3.Controls.Add(Me.btnKANA08)
        Me.Panel3.Controls.Add(Me.btnKANA03)
        Me.Panel3.Controls.Add(Me.btnKANA47)
        Me.Panel3.Controls.Add(Me.btnKANA42)
        Me.Panel3.Controls.Add(Me.btnKANA37)
        Me.Panel3.Controls.Add(Me.btnKANA32)
        Me.Panel3.Controls.Add(Me.btnKANA27)
        Me.Panel3.Controls.Add(Me.btnKANA22)
        Me.Panel3.Controls.Add(Me.btnKANA17)
        Me.Panel3.Controls.Add(Me.btnKANA12)
        Me.Panel3.Controls.Add(Me.btnKANA07)
        Me.Panel3.Controls.Add(Me.btnKANA02)
        Me.Panel3.Controls.Add(Me.btnKANA46)
        Me.Panel3.Controls.Add(Me.btnKANA41)
        Me.Panel3.Controls.Add(Me.btnKANA36)
        Me.Panel3.Controls.Add(Me.btnKANA31)
        Me.Panel3.Controls.Add(Me.btnKANA26)
        Me.Panel3.Controls.Add(Me.btnKANA21)
        Me.Panel3.Controls.Add(Me.btnKANA16)
        Me.Panel3.Controls.Add(Me.btnKANA11)
        Me.Panel3.Controls.Add(Me.btnKANA06)
        Me.Panel3.Controls.Add(Me.btnKANA01)
        Me.Panel3.Location = New System.Drawing.Point(1010, 299)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(344, 195)
        Me.Panel3.TabIndex = 10159
        '
        'btnKANA50
        '
        Me.btnKANA50.BackColor = System.Drawing.SystemColors.Control
        Me.btnKANA50.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA50.ForeColor = System.Drawing.Color.White
        Me.btnKANA50.Location = New System.Drawing.Point(5, 154)
        Me.btnKANA50.Name = "btnKANA50"
        Me.btnKANA50.Size = New System.Drawing.Size(34, 34)
        Me.btnKANA50.TabIndex = 49
        Me.btnKANA50.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
