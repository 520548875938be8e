Partial Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'lblCYODT19
        '
        Me.lblCYODT19.BackColor = System.Drawing.Color.White
        Me.lblCYODT19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT19.Location = New System.Drawing.Point(0, 526)
        Me.lblCYODT19.Name = "lblCYODT19"
        Me.lblCYODT19.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT19.TabIndex = 3986
        Me.lblCYODT19.Text = "99:99:99"
        Me.lblCYODT19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO20
        '
        Me.lblUKENO20.BackColor = System.Drawing.Color.White
        Me.lblUKENO20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO20.Location = New System.Drawing.Point(84, 554)
        Me.lblUKENO20.Name = "lblUKENO20"
        Me.lblUKENO20.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO20.TabIndex = 3990
        Me.lblUKENO20.Text = "9999"
        Me.lblUKENO20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID20
        '
        Me.lblKANID20.BackColor = System.Drawing.Color.White
        Me.lblKANID20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID20.Location = New System.Drawing.Point(295, 554)
        Me.lblKANID20.Name = "lblKANID20"
        Me.lblKANID20.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID20.TabIndex = 3988
        Me.lblKANID20.Text = "12345678"
        Me.lblKANID20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT20
        '
        Me.lblCYODT20.BackColor = System.Drawing.Color.White
        Me.lblCYODT20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT20.Location = New System.Drawing.Point(0, 554)
        Me.lblCYODT20.Name = "lblCYODT20"
        Me.lblCYODT20.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT20.TabIndex = 3989
        Me.lblCYODT20.Text = "99:99:99"
        Me.lblCYODT20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA11
        '
        Me.lblKANNA11.BackColor = System.Drawing.Color.White
        Me.lblKANNA11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA11.Location = New System.Drawing.Point(384, 302)
        Me.lblKANNA11.Name = "lblKANNA11"
        Me.lblKANNA11.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA11.TabIndex = 3991
        Me.lblKANNA11.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA12
        '
        Me.lblKANNA12.BackColor = System.Drawing.Color.White
        Me.lblKANNA12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA12.Location = New System.Drawing.Point(384, 330)
        Me.lblKANNA12.Name = "lblKANNA12"
        Me.lblKANNA12.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA12.TabIndex = 3992
        Me.lblKANNA12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA13
        '
        Me.lblKANNA13.BackColor = System.Drawing.Color.White
        Me.lblKANNA13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA13.Location = New System.Drawing.Point(384, 358)
        Me.lblKANNA13.Name = "lblKANNA13"
        Me.lblKANNA13.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA13.TabIndex = 3993
        Me.lblKANNA13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA14
        '
        Me.lblKANNA14.BackColor = System.Drawing.Color.White
        Me.lblKANNA14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA14.Location = New System.Drawing.Point(384, 386)
        Me.lblKANNA14.Name = "lblKANNA14"
        Me.lblKANNA14.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA14.TabIndex = 3994
        Me.lblKANNA14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA15
        '
        Me.lblKANNA15.BackColor = System.Drawing.Color.White
        Me.lblKANNA15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA15.Location = New System.Drawing.Point(384, 414)
        Me.lblKANNA15.Name = "lblKANNA15"
        Me.lblKANNA15.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA15.TabIndex = 3995
        Me.lblKANNA15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA16
        '
        Me.lblKANNA16.BackColor = System.Drawing.Color.White
        Me.lblKANNA16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA16.Location = New System.Drawing.Point(384, 442)
        Me.lblKANNA16.Name = "lblKANNA16"
        Me.lblKANNA16.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA16.TabIndex = 3996
        Me.lblKANNA16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA17
        '
        Me.lblKANNA17.BackColor = System.Drawing.Color.White
        Me.lblKANNA17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA17.Location = New System.Drawing.Point(384, 470)
        Me.lblKANNA17.Name = "lblKANNA17"
        Me.lblKANNA17.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA17.TabIndex = 3997
        Me.lblKANNA17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA18
        '
        Me.lblKANNA18.BackColor = System.Drawing.Color.White
        Me.lblKANNA18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA18.Location = New System.Drawing.Point(384, 498)
        Me.lblKANNA18.Name = "lblKANNA18"
        Me.lblKANNA18.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA18.TabIndex = 3998
        Me.lblKANNA18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA19
        '
        Me.lblKANNA19.BackColor = System.Drawing.Color.White
        Me.lblKANNA19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA19.Location = New System.Drawing.Point(384, 526)
        Me.lblKANNA19.Name = "lblKANNA19"
        Me.lblKANNA19.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA19.TabIndex = 3999
        Me.lblKANNA19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA20
        '
        Me.lblKANNA20.BackColor = System.Drawing.Color.White
        Me.lblKANNA20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA20.Location = New System.Drawing.Point(384, 554)
        Me.lblKANNA20.Name = "lblKANNA20"
        Me.lblKANNA20.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA20.TabIndex = 4000
        Me.lblKANNA20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(571, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 22)
        Me.Label1.TabIndex = 3960
        Me.Label1.Text = "調剤日－受付No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRSPNO1
        '
        Me.lblRSPNO1.BackColor = System.Drawing.Color.White
        Me.lblRSPNO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO1.Location = New System.Drawing.Point(569, 22)
        Me.lblRSPNO1.Name = "lblRSPNO1"
        Me.lblRSPNO1.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO1.TabIndex = 3950
        Me.lblRSPNO1.Text = "9999/99/99 00001"
        Me.lblRSPNO1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO2
        '
        Me.lblRSPNO2.BackColor = System.Drawing.Color.White
        Me.lblRSPNO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO2.Location = New System.Drawing.Point(569, 50)
        Me.lblRSPNO2.Name = "lblRSPNO2"
        Me.lblRSPNO2.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO2.TabIndex = 3951
        Me.lblRSPNO2.Text = "9999"
        Me.lblRSPNO2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO3
        '
        Me.lblRSPNO3.BackColor = System.Drawing.Color.White
        Me.lblRSPNO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO3.Location = New System.Drawing.Point(569, 78)
        Me.lblRSPNO3.Name = "lblRSPNO3"
        Me.lblRSPNO3.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO3.TabIndex = 3952
        Me.lblRSPNO3.Text = "9999"
        Me.lblRSPNO3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO4
        '
        Me.lblRSPNO4.BackColor = System.Drawing.Color.White
        Me.lblRSPNO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO4.Location = New System.Drawing.Point(569, 106)
        Me.lblRSPNO4.Name = "lblRSPNO4"
        Me.lblRSPNO4.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO4.TabIndex = 3953
        Me.lblRSPNO4.Text = "9999"
        Me.lblRSPNO4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO5
        '
        Me.lblRSPNO5.BackColor = System.Drawing.Color.White
        Me.lblRSPNO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO5.Location = New System.Drawing.Point(569, 134)
        Me.lblRSPNO5.Name = "lblRSPNO5"
        Me.lblRSPNO5.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO5.TabIndex = 3954
        Me.lblRSPNO5.Text = "9999"
        Me.lblRSPNO5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO6
        '
        Me.lblRSPNO6.BackColor = System.Drawing.Color.White
        Me.lblRSPNO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO6.Location = New System.Drawing.Point(569, 162)
        Me.lblRSPNO6.Name = "lblRSPNO6"
        Me.lblRSPNO6.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO6.TabIndex = 3955
        Me.lblRSPNO6.Text = "9999"
        Me.lblRSPNO6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO7
        '
        Me.lblRSPNO7.BackColor = System.Drawing.Color.White
        Me.lblRSPNO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO7.Location = New System.Drawing.Point(569, 190)
        Me.lblRSPNO7.Name = "lblRSPNO7"
        Me.lblRSPNO7.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO7.TabIndex = 3956
        Me.lblRSPNO7.Text = "9999"
        Me.lblRSPNO7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO8
        '
        Me.lblRSPNO8.BackColor = System.Drawing.Color.White
        Me.lblRSPNO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO8.Location = New System.Drawing.Point(569, 218)
        Me.lblRSPNO8.Name = "lblRSPNO8"
        Me.lblRSPNO8.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO8.TabIndex = 3957
        Me.lblRSPNO8.Text = "9999"
        Me.lblRSPNO8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO9
        '
        Me.lblRSPNO9.BackColor = System.Drawing.Color.White
        Me.lblRSPNO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO9.Location = New System.Drawing.Point(569, 246)
        Me.lblRSPNO9.Name = "lblRSPNO9"
        Me.lblRSPNO9.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO9.TabIndex = 3958
        Me.lblRSPNO9.Text = "9999"
        Me.lblRSPNO9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO10
        '
        Me.lblRSPNO10.BackColor = System.Drawing.Color.White
        Me.lblRSPNO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO10.Location = New System.Drawing.Point(569, 274)
        Me.lblRSPNO10.Name = "lblRSPNO10"
        Me.lblRSPNO10.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO10.TabIndex = 3959
        Me.lblRSPNO10.Text = "9999"
        Me.lblRSPNO10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 22)
        Me.Label9.TabIndex = 3886
        Me.Label9.Text = "受信時間"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(86, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(210, 22)
        Me.Label7.TabIndex = 3906
        Me.Label7.Text = "ファイル名"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(386, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(184, 22)
        Me.Label11.TabIndex = 3884
        Me.Label11.Text = "氏　　名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderKNO
        '
        Me.lblHeaderKNO.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblHeaderKNO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHeaderKNO.ForeColor = System.Drawing.Color.White
        Me.lblHeaderKNO.Location = New System.Drawing.Point(297, 0)
        Me.lblHeaderKNO.Name = "lblHeaderKNO"
        Me.lblHeaderKNO.Size = New System.Drawing.Size(88, 22)
        Me.lblHeaderKNO.TabIndex = 3883
        Me.lblHeaderKNO.Text = "患者番号"
        Me.lblHeaderKNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUKENO1
        '
        Me.lblUKENO1.BackColor = System.Drawing.Color.White
        Me.lblUKENO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO1.Location = New System.Drawing.Point(84, 22)
        Me.lblUKENO1.Name = "lblUKENO1"
        Me.lblUKENO1.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO1.TabIndex = 4
        Me.lblUKENO1.Text = "A00201706280000100000.txt"
        Me.lblUKENO1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID1
        '
        Me.lblKANID1.BackColor = System.Drawing.Color.White
        Me.lblKANID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID1.Location = New System.Drawing.Point(295, 22)
        Me.lblKANID1.Name = "lblKANID1"
        Me.lblKANID1.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID1.TabIndex = 0
        Me.lblKANID1.Text = "12345678"
        Me.lblKANID1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT1
        '
        Me.lblCYODT1.BackColor = System.Drawing.Color.White
        Me.lblCYODT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT1.Location = New System.Drawing.Point(0, 22)
        Me.lblCYODT1.Name = "lblCYODT1"
        Me.lblCYODT1.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT1.TabIndex = 2
        Me.lblCYODT1.Text = "99:99:99"
        Me.lblCYODT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO2
        '
        Me.lblUKENO2.BackColor = System.Drawing.Color.White
        Me.lblUKENO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO2.Location = New System.Drawing.Point(84, 50)
        Me.lblUKENO2.Name = "lblUKENO2"
        Me.lblUKENO2.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO2.TabIndex = 9
        Me.lblUKENO2.Text = "9999"
        Me.lblUKENO2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID2
        '
        Me.lblKANID2.BackColor = System.Drawing.Color.White
        Me.lblKANID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID2.Location = New System.Drawing.Point(295, 50)
        Me.lblKANID2.Name = "lblKANID2"
        Me.lblKANID2.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID2.TabIndex = 5
        Me.lblKANID2.Text = "12345678"
        Me.lblKANID2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT2
        '
        Me.lblCYODT2.BackColor = System.Drawing.Color.White
        Me.lblCYODT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT2.Location = New System.Drawing.Point(0, 50)
        Me.lblCYODT2.Name = "lblCYODT2"
        Me.lblCYODT2.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT2.TabIndex = 7
        Me.lblCYODT2.Text = "99:99:99"
        Me.lblCYODT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO3
        '
        Me.lblUKENO3.BackColor = System.Drawing.Color.White
        Me.lblUKENO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO3.Location = New System.Drawing.Point(84, 78)
        Me.lblUKENO3.Name = "lblUKENO3"
        Me.lblUKENO3.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO3.TabIndex = 14
        Me.lblUKENO3.Text = "9999"
        Me.lblUKENO3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID3
        '
        Me.lblKANID3.BackColor = System.Drawing.Color.White
        Me.lblKANID3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID3.Location = New System.Drawing.Point(295, 78)
        Me.lblKANID3.Name = "lblKANID3"
        Me.lblKANID3.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID3.TabIndex = 10
        Me.lblKANID3.Text = "12345678"
        Me.lblKANID3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT3
        '
        Me.lblCYODT3.BackColor = System.Drawing.Color.White
        Me.lblCYODT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT3.Location = New System.Drawing.Point(0, 78)
        Me.lblCYODT3.Name = "lblCYODT3"
        Me.lblCYODT3.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT3.TabIndex = 12
        Me.lblCYODT3.Text = "99:99:99"
        Me.lblCYODT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO4
        '
        Me.lblUKENO4.BackColor = System.Drawing.Color.White
        Me.lblUKENO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO4.Location = New System.Drawing.Point(84, 106)
        Me.lblUKENO4.Name = "lblUKENO4"
        Me.lblUKENO4.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO4.TabIndex = 19
        Me.lblUKENO4.Text = "9999"
        Me.lblUKENO4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID4
        '
        Me.lblKANID4.BackColor = System.Drawing.Color.White
        Me.lblKANID4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID4.Location = New System.Drawing.Point(295, 106)
        Me.lblKANID4.Name = "lblKANID4"
        Me.lblKANID4.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID4.TabIndex = 15
        Me.lblKANID4.Text = "12345678"
        Me.lblKANID4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT4
        '
        Me.lblCYODT4.BackColor = System.Drawing.Color.White
        Me.lblCYODT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT4.Location = New System.Drawing.Point(0, 106)
        Me.lblCYODT4.Name = "lblCYODT4"
        Me.lblCYODT4.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT4.TabIndex = 17
        Me.lblCYODT4.Text = "99:99:99"
        Me.lblCYODT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO5
        '
        Me.lblUKENO5.BackColor = System.Drawing.Color.White
        Me.lblUKENO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO5.Location = New System.Drawing.Point(84, 134)
        Me.lblUKENO5.Name = "lblUKENO5"
        Me.lblUKENO5.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO5.TabIndex = 24
        Me.lblUKENO5.Text = "9999"
        Me.lblUKENO5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID5
        '
        Me.lblKANID5.BackColor = System.Drawing.Color.White
        Me.lblKANID5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID5.Location = New System.Drawing.Point(295, 134)
        Me.lblKANID5.Name = "lblKANID5"
        Me.lblKANID5.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID5.TabIndex = 20
        Me.lblKANID5.Text = "12345678"
        Me.lblKANID5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT5
        '
        Me.lblCYODT5.BackColor = System.Drawing.Color.White
        Me.lblCYODT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT5.Location = New System.Drawing.Point(0, 134)
        Me.lblCYODT5.Name = "lblCYODT5"
        Me.lblCYODT5.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT5.TabIndex = 22
        Me.lblCYODT5.Text = "99:99:99"
        Me.lblCYODT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO6
        '
        Me.lblUKENO6.BackColor = System.Drawing.Color.White
        Me.lblUKENO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO6.Location = New System.Drawing.Point(84, 162)
        Me.lblUKENO6.Name = "lblUKENO6"
        Me.lblUKENO6.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO6.TabIndex = 29
        Me.lblUKENO6.Text = "9999"
        Me.lblUKENO6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID6
        '
        Me.lblKANID6.BackColor = System.Drawing.Color.White
        Me.lblKANID6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID6.Location = New System.Drawing.Point(295, 162)
        Me.lblKANID6.Name = "lblKANID6"
        Me.lblKANID6.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID6.TabIndex = 25
        Me.lblKANID6.Text = "12345678"
        Me.lblKANID6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT6
        '
        Me.lblCYODT6.BackColor = System.Drawing.Color.White
        Me.lblCYODT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT6.Location = New System.Drawing.Point(0, 162)
        Me.lblCYODT6.Name = "lblCYODT6"
        Me.lblCYODT6.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT6.TabIndex = 27
        Me.lblCYODT6.Text = "99:99:99"
        Me.lblCYODT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO7
        '
        Me.lblUKENO7.BackColor = System.Drawing.Color.White
        Me.lblUKENO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO7.Location = New System.Drawing.Point(84, 190)
        Me.lblUKENO7.Name = "lblUKENO7"
        Me.lblUKENO7.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO7.TabIndex = 34
        Me.lblUKENO7.Text = "9999"
        Me.lblUKENO7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID7
        '
        Me.lblKANID7.BackColor = System.Drawing.Color.White
        Me.lblKANID7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID7.Location = New System.Drawing.Point(295, 190)
        Me.lblKANID7.Name = "lblKANID7"
        Me.lblKANID7.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID7.TabIndex = 30
        Me.lblKANID7.Text = "12345678"
        Me.lblKANID7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT7
        '
        Me.lblCYODT7.BackColor = System.Drawing.Color.White
        Me.lblCYODT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT7.Location = New System.Drawing.Point(0, 190)
        Me.lblCYODT7.Name = "lblCYODT7"
        Me.lblCYODT7.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT7.TabIndex = 32
        Me.lblCYODT7.Text = "99:99:99"
        Me.lblCYODT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO8
        '
        Me.lblUKENO8.BackColor = System.Drawing.Color.White
        Me.lblUKENO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO8.Location = New System.Drawing.Point(84, 218)
        Me.lblUKENO8.Name = "lblUKENO8"
        Me.lblUKENO8.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO8.TabIndex = 39
        Me.lblUKENO8.Text = "9999"
        Me.lblUKENO8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID8
        '
        Me.lblKANID8.BackColor = System.Drawing.Color.White
        Me.lblKANID8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID8.Location = New System.Drawing.Point(295, 218)
        Me.lblKANID8.Name = "lblKANID8"
        Me.lblKANID8.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID8.TabIndex = 35
        Me.lblKANID8.Text = "12345678"
        Me.lblKANID8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT8
        '
        Me.lblCYODT8.BackColor = System.Drawing.Color.White
        Me.lblCYODT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT8.Location = New System.Drawing.Point(0, 218)
        Me.lblCYODT8.Name = "lblCYODT8"
        Me.lblCYODT8.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT8.TabIndex = 37
        Me.lblCYODT8.Text = "99:99:99"
        Me.lblCYODT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO9
        '
        Me.lblUKENO9.BackColor = System.Drawing.Color.White
        Me.lblUKENO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO9.Location = New System.Drawing.Point(84, 246)
        Me.lblUKENO9.Name = "lblUKENO9"
        Me.lblUKENO9.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO9.TabIndex = 44
        Me.lblUKENO9.Text = "9999"
        Me.lblUKENO9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID9
        '
        Me.lblKANID9.BackColor = System.Drawing.Color.White
        Me.lblKANID9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID9.Location = New System.Drawing.Point(295, 246)
        Me.lblKANID9.Name = "lblKANID9"
        Me.lblKANID9.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID9.TabIndex = 40
        Me.lblKANID9.Text = "12345678"
        Me.lblKANID9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT9
        '
        Me.lblCYODT9.BackColor = System.Drawing.Color.White
        Me.lblCYODT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT9.Location = New System.Drawing.Point(0, 246)
        Me.lblCYODT9.Name = "lblCYODT9"
        Me.lblCYODT9.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT9.TabIndex = 42
        Me.lblCYODT9.Text = "99:99:99"
        Me.lblCYODT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO10
        '
        Me.lblUKENO10.BackColor = System.Drawing.Color.White
        Me.lblUKENO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO10.Location = New System.Drawing.Point(84, 274)
        Me.lblUKENO10.Name = "lblUKENO10"
        Me.lblUKENO10.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO10.TabIndex = 59
        Me.lblUKENO10.Text = "9999"
        Me.lblUKENO10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID10
        '
        Me.lblKANID10.BackColor = System.Drawing.Color.White
        Me.lblKANID10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID10.Location = New System.Drawing.Point(295, 274)
        Me.lblKANID10.Name = "lblKANID10"
        Me.lblKANID10.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID10.TabIndex = 55
        Me.lblKANID10.Text = "12345678"
        Me.lblKANID10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT10
        '
        Me.lblCYODT10.BackColor = System.Drawing.Color.White
        Me.lblCYODT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT10.Location = New System.Drawing.Point(0, 274)
        Me.lblCYODT10.Name = "lblCYODT10"
        Me.lblCYODT10.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT10.TabIndex = 57
        Me.lblCYODT10.Text = "99:99:99"
        Me.lblCYODT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA1
        '
        Me.lblKANNA1.BackColor = System.Drawing.Color.White
        Me.lblKANNA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA1.Location = New System.Drawing.Point(384, 22)
        Me.lblKANNA1.Name = "lblKANNA1"
        Me.lblKANNA1.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA1.TabIndex = 3940
        Me.lblKANNA1.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA2
        '
        Me.lblKANNA2.BackColor = System.Drawing.Color.White
        Me.lblKANNA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA2.Location = New System.Drawing.Point(384, 50)
        Me.lblKANNA2.Name = "lblKANNA2"
        Me.lblKANNA2.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA2.TabIndex = 3941
        Me.lblKANNA2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA3
        '
        Me.lblKANNA3.BackColor = System.Drawing.Color.White
        Me.lblKANNA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA3.Location = New System.Drawing.Point(384, 78)
        Me.lblKANNA3.Name = "lblKANNA3"
        Me.lblKANNA3.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA3.TabIndex = 3942
        Me.lblKANNA3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA4
        '
        Me.lblKANNA4.BackColor = System.Drawing.Color.White
        Me.lblKANNA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA4.Location = New System.Drawing.Point(384, 106)
        Me.lblKANNA4.Name = "lblKANNA4"
        Me.lblKANNA4.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA4.TabIndex = 3943
        Me.lblKANNA4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA5
        '
        Me.lblKANNA5.BackColor = System.Drawing.Color.White
        Me.lblKANNA5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA5.Location = New System.Drawing.Point(384, 134)
        Me.lblKANNA5.Name = "lblKANNA5"
        Me.lblKANNA5.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA5.TabIndex = 3944
        Me.lblKANNA5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA6
        '
        Me.lblKANNA6.BackColor = System.Drawing.Color.White
        Me.lblKANNA6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA6.Location = New System.Drawing.Point(384, 162)
        Me.lblKANNA6.Name = "lblKANNA6"
        Me.lblKANNA6.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA6.TabIndex = 3945
        Me.lblKANNA6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA7
        '
        Me.lblKANNA7.BackColor = System.Drawing.Color.White
        Me.lblKANNA7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA7.Location = New System.Drawing.Point(384, 190)
        Me.lblKANNA7.Name = "lblKANNA7"
        Me.lblKANNA7.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA7.TabIndex = 3946
        Me.lblKANNA7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA8
        '
        Me.lblKANNA8.BackColor = System.Drawing.Color.White
        Me.lblKANNA8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA8.Location = New System.Drawing.Point(384, 218)
        Me.lblKANNA8.Name = "lblKANNA8"
        Me.lblKANNA8.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA8.TabIndex = 3947
        Me.lblKANNA8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA9
        '
        Me.lblKANNA9.BackColor = System.Drawing.Color.White
        Me.lblKANNA9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA9.Location = New System.Drawing.Point(384, 246)
        Me.lblKANNA9.Name = "lblKANNA9"
        Me.lblKANNA9.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA9.TabIndex = 3948
        Me.lblKANNA9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA10
        '
        Me.lblKANNA10.BackColor = System.Drawing.Color.White
        Me.lblKANNA10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANNA10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA10.Location = New System.Drawing.Point(384, 274)
        Me.lblKANNA10.Name = "lblKANNA10"
        Me.lblKANNA10.Size = New System.Drawing.Size(186, 29)
        Me.lblKANNA10.TabIndex = 3949
        Me.lblKANNA10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 10165
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.Color.LightBlue
        Me.btnDOWN.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(574, 62)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(60, 29)
        Me.btnDOWN.TabIndex = 10168
        Me.btnDOWN.Text = "▼"
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.Color.LightBlue
        Me.btnUP.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Location = New System.Drawing.Point(635, 62)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(60, 29)
        Me.btnUP.TabIndex = 10167
        Me.btnUP.Text = "▲"
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'lblKENSU
        '
        Me.lblKENSU.BackColor = System.Drawing.Color.Lavender
        Me.lblKENSU.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU.Location = New System.Drawing.Point(336, 66)
        Me.lblKENSU.Name = "lblKENSU"
        Me.lblKENSU.Size = New System.Drawing.Size(70, 21)
        Me.lblKENSU.TabIndex = 10169
        Me.lblKENSU.Text = "999 件"
        Me.lblKENSU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 19)
        Me.Label2.TabIndex = 10171
        Me.Label2.Text = "ファイル名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D0020
        '
        Me.D0020.BackColor = System.Drawing.Color.LightGray
        Me.D0020.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D0020.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D0020.Location = New System.Drawing.Point(115, 3)
        Me.D0020.Name = "D0020"
        Me.D0020.Size = New System.Drawing.Size(203, 19)
        Me.D0020.TabIndex = 10170
        Me.D0020.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 19)
        Me.Label6.TabIndex = 10177
        Me.Label6.Text = "患者コード"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1020
        '
        Me.D1020.BackColor = System.Drawing.Color.LightGray
        Me.D1020.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1020.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1020.Location = New System.Drawing.Point(115, 29)
        Me.D1020.Name = "D1020"
        Me.D1020.Size = New System.Drawing.Size(76, 19)
        Me.D1020.TabIndex = 10176
        Me.D1020.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(3, 113)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 19)
        Me.Label13.TabIndex = 10185
        Me.Label13.Text = "生年月日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1060
        '
        Me.D1060.BackColor = System.Drawing.Color.LightGray
        Me.D1060.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1060.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1060.Location = New System.Drawing.Point(115, 113)
        Me.D1060.Name = "D1060"
        Me.D1060.Size = New System.Drawing.Size(85, 19)
        Me.D1060.TabIndex = 10184
        Me.D1060.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(3, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 19)
        Me.Label15.TabIndex = 10183
        Me.Label15.Text = "性　　別"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1050
        '
        Me.D1050.BackColor = System.Drawing.Color.LightGray
        Me.D1050.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1050.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1050.Location = New System.Drawing.Point(115, 92)
        Me.D1050.Name = "D1050"
        Me.D1050.Size = New System.Drawing.Size(18, 19)
        Me.D1050.TabIndex = 10182
        Me.D1050.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(3, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 19)
        Me.Label17.TabIndex = 10181
        Me.Label17.Text = "患者漢字氏名"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1040
        '
        Me.D1040.BackColor = System.Drawing.Color.LightGray
        Me.D1040.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1040.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1040.Location = New System.Drawing.Point(115, 71)
        Me.D1040.Name = "D1040"
        Me.D1040.Size = New System.Drawing.Size(120, 19)
        Me.D1040.TabIndex = 10180
        Me.D1040.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 50)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 19)
        Me.Label19.TabIndex = 10179
        Me.Label19.Text = "患者カナ氏名"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1030
        '
        Me.D1030.BackColor = System.Drawing.Color.LightGray
        Me.D1030.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1030.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1030.Location = New System.Drawing.Point(115, 50)
        Me.D1030.Name = "D1030"
        Me.D1030.Size = New System.Drawing.Size(120, 19)
        Me.D1030.TabIndex = 10178
        Me.D1030.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(3, 281)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 19)
        Me.Label21.TabIndex = 10201
        Me.Label21.Text = "患者負担率"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1200
        '
        Me.D1200.BackColor = System.Drawing.Color.LightGray
        Me.D1200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1200.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1200.Location = New System.Drawing.Point(115, 281)
        Me.D1200.Name = "D1200"
        Me.D1200.Size = New System.Drawing.Size(29, 19)
        Me.D1200.TabIndex = 10200
        Me.D1200.Text = "999"
        Me.D1200.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(3, 260)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 19)
        Me.Label23.TabIndex = 10199
        Me.Label23.Text = "本人・家族区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1190
        '
        Me.D1190.BackColor = System.Drawing.Color.LightGray
        Me.D1190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1190.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1190.Location = New System.Drawing.Point(115, 260)
        Me.D1190.Name = "D1190"
        Me.D1190.Size = New System.Drawing.Size(18, 19)
        Me.D1190.TabIndex = 10198
        Me.D1190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(3, 239)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 19)
        Me.Label25.TabIndex = 10197
        Me.Label25.Text = "保険者番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1150
        '
        Me.D1150.BackColor = System.Drawing.Color.LightGray
        Me.D1150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1150.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1150.Location = New System.Drawing.Point(115, 239)
        Me.D1150.Name = "D1150"
        Me.D1150.Size = New System.Drawing.Size(120, 19)
        Me.D1150.TabIndex = 10196
        Me.D1150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(3, 218)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 19)
        Me.Label27.TabIndex = 10195
        Me.Label27.Text = "保険種別"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1140
        '
        Me.D1140.BackColor = System.Drawing.Color.LightGray
        Me.D1140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1140.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1140.Location = New System.Drawing.Point(115, 218)
        Me.D1140.Name = "D1140"
        Me.D1140.Size = New System.Drawing.Size(18, 19)
        Me.D1140.TabIndex = 10194
        Me.D1140.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(3, 197)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 19)
        Me.Label29.TabIndex = 10193
        Me.Label29.Text = "一部負担金区分"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1130
        '
        Me.D1130.BackColor = System.Drawing.Color.LightGray
        Me.D1130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D1130.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.D1130.Location = New System.Drawing.Point(115, 197)
        Me.D1130.Name = "D1130"
        Me.D1130.Size = New System.Drawing.Size(18, 19)
        Me.D1130.TabIndex = 10192
        Me.D1130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(3, 176)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 19)
        Me.Label31.TabIndex = 10191
        Me.Label31.Text = "電話番号"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1090
        '
        Me.D1090.BackColor = System.Drawing.Color.LightGray
    End Sub
End Class
