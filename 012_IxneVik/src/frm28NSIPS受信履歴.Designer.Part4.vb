Partial Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.lblHOKEN03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHOKEN04.BackColor = System.Drawing.Color.White
        Me.lblHOKEN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN04.Location = New System.Drawing.Point(755, 106)
        Me.lblHOKEN04.Name = "lblHOKEN04"
        Me.lblHOKEN04.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN04.TabIndex = 4037
        Me.lblHOKEN04.Text = "9999"
        Me.lblHOKEN04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN05
        '
        Me.lblHOKEN05.BackColor = System.Drawing.Color.White
        Me.lblHOKEN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN05.Location = New System.Drawing.Point(755, 134)
        Me.lblHOKEN05.Name = "lblHOKEN05"
        Me.lblHOKEN05.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN05.TabIndex = 4038
        Me.lblHOKEN05.Text = "9999"
        Me.lblHOKEN05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN06
        '
        Me.lblHOKEN06.BackColor = System.Drawing.Color.White
        Me.lblHOKEN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN06.Location = New System.Drawing.Point(755, 162)
        Me.lblHOKEN06.Name = "lblHOKEN06"
        Me.lblHOKEN06.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN06.TabIndex = 4039
        Me.lblHOKEN06.Text = "9999"
        Me.lblHOKEN06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN07
        '
        Me.lblHOKEN07.BackColor = System.Drawing.Color.White
        Me.lblHOKEN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN07.Location = New System.Drawing.Point(755, 190)
        Me.lblHOKEN07.Name = "lblHOKEN07"
        Me.lblHOKEN07.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN07.TabIndex = 4040
        Me.lblHOKEN07.Text = "9999"
        Me.lblHOKEN07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN08
        '
        Me.lblHOKEN08.BackColor = System.Drawing.Color.White
        Me.lblHOKEN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN08.Location = New System.Drawing.Point(755, 218)
        Me.lblHOKEN08.Name = "lblHOKEN08"
        Me.lblHOKEN08.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN08.TabIndex = 4041
        Me.lblHOKEN08.Text = "9999"
        Me.lblHOKEN08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN09
        '
        Me.lblHOKEN09.BackColor = System.Drawing.Color.White
        Me.lblHOKEN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN09.Location = New System.Drawing.Point(755, 246)
        Me.lblHOKEN09.Name = "lblHOKEN09"
        Me.lblHOKEN09.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN09.TabIndex = 4042
        Me.lblHOKEN09.Text = "9999"
        Me.lblHOKEN09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOKEN10
        '
        Me.lblHOKEN10.BackColor = System.Drawing.Color.White
        Me.lblHOKEN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHOKEN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN10.Location = New System.Drawing.Point(755, 274)
        Me.lblHOKEN10.Name = "lblHOKEN10"
        Me.lblHOKEN10.Size = New System.Drawing.Size(85, 29)
        Me.lblHOKEN10.TabIndex = 4043
        Me.lblHOKEN10.Text = "9999"
        Me.lblHOKEN10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFUTAN11
        '
        Me.lblFUTAN11.BackColor = System.Drawing.Color.White
        Me.lblFUTAN11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN11.Location = New System.Drawing.Point(839, 302)
        Me.lblFUTAN11.Name = "lblFUTAN11"
        Me.lblFUTAN11.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN11.TabIndex = 4066
        Me.lblFUTAN11.Text = "9999"
        Me.lblFUTAN11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN12
        '
        Me.lblFUTAN12.BackColor = System.Drawing.Color.White
        Me.lblFUTAN12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN12.Location = New System.Drawing.Point(839, 330)
        Me.lblFUTAN12.Name = "lblFUTAN12"
        Me.lblFUTAN12.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN12.TabIndex = 4067
        Me.lblFUTAN12.Text = "9999"
        Me.lblFUTAN12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN13
        '
        Me.lblFUTAN13.BackColor = System.Drawing.Color.White
        Me.lblFUTAN13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN13.Location = New System.Drawing.Point(839, 358)
        Me.lblFUTAN13.Name = "lblFUTAN13"
        Me.lblFUTAN13.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN13.TabIndex = 4068
        Me.lblFUTAN13.Text = "9999"
        Me.lblFUTAN13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN14
        '
        Me.lblFUTAN14.BackColor = System.Drawing.Color.White
        Me.lblFUTAN14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN14.Location = New System.Drawing.Point(839, 386)
        Me.lblFUTAN14.Name = "lblFUTAN14"
        Me.lblFUTAN14.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN14.TabIndex = 4069
        Me.lblFUTAN14.Text = "9999"
        Me.lblFUTAN14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN15
        '
        Me.lblFUTAN15.BackColor = System.Drawing.Color.White
        Me.lblFUTAN15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN15.Location = New System.Drawing.Point(839, 414)
        Me.lblFUTAN15.Name = "lblFUTAN15"
        Me.lblFUTAN15.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN15.TabIndex = 4070
        Me.lblFUTAN15.Text = "9999"
        Me.lblFUTAN15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN16
        '
        Me.lblFUTAN16.BackColor = System.Drawing.Color.White
        Me.lblFUTAN16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN16.Location = New System.Drawing.Point(839, 442)
        Me.lblFUTAN16.Name = "lblFUTAN16"
        Me.lblFUTAN16.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN16.TabIndex = 4071
        Me.lblFUTAN16.Text = "9999"
        Me.lblFUTAN16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN17
        '
        Me.lblFUTAN17.BackColor = System.Drawing.Color.White
        Me.lblFUTAN17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN17.Location = New System.Drawing.Point(839, 470)
        Me.lblFUTAN17.Name = "lblFUTAN17"
        Me.lblFUTAN17.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN17.TabIndex = 4072
        Me.lblFUTAN17.Text = "9999"
        Me.lblFUTAN17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN18
        '
        Me.lblFUTAN18.BackColor = System.Drawing.Color.White
        Me.lblFUTAN18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN18.Location = New System.Drawing.Point(839, 498)
        Me.lblFUTAN18.Name = "lblFUTAN18"
        Me.lblFUTAN18.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN18.TabIndex = 4073
        Me.lblFUTAN18.Text = "9999"
        Me.lblFUTAN18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN19
        '
        Me.lblFUTAN19.BackColor = System.Drawing.Color.White
        Me.lblFUTAN19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN19.Location = New System.Drawing.Point(839, 526)
        Me.lblFUTAN19.Name = "lblFUTAN19"
        Me.lblFUTAN19.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN19.TabIndex = 4074
        Me.lblFUTAN19.Text = "9999"
        Me.lblFUTAN19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN20
        '
        Me.lblFUTAN20.BackColor = System.Drawing.Color.White
        Me.lblFUTAN20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN20.Location = New System.Drawing.Point(839, 554)
        Me.lblFUTAN20.Name = "lblFUTAN20"
        Me.lblFUTAN20.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN20.TabIndex = 4075
        Me.lblFUTAN20.Text = "9999"
        Me.lblFUTAN20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label89.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Location = New System.Drawing.Point(841, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(80, 22)
        Me.Label89.TabIndex = 4065
        Me.Label89.Text = "負担金"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFUTAN01
        '
        Me.lblFUTAN01.BackColor = System.Drawing.Color.White
        Me.lblFUTAN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN01.Location = New System.Drawing.Point(839, 22)
        Me.lblFUTAN01.Name = "lblFUTAN01"
        Me.lblFUTAN01.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN01.TabIndex = 4055
        Me.lblFUTAN01.Text = "新規"
        Me.lblFUTAN01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN02
        '
        Me.lblFUTAN02.BackColor = System.Drawing.Color.White
        Me.lblFUTAN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN02.Location = New System.Drawing.Point(839, 50)
        Me.lblFUTAN02.Name = "lblFUTAN02"
        Me.lblFUTAN02.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN02.TabIndex = 4056
        Me.lblFUTAN02.Text = "変更"
        Me.lblFUTAN02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN03
        '
        Me.lblFUTAN03.BackColor = System.Drawing.Color.White
        Me.lblFUTAN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN03.Location = New System.Drawing.Point(839, 78)
        Me.lblFUTAN03.Name = "lblFUTAN03"
        Me.lblFUTAN03.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN03.TabIndex = 4057
        Me.lblFUTAN03.Text = "削除"
        Me.lblFUTAN03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN04
        '
        Me.lblFUTAN04.BackColor = System.Drawing.Color.White
        Me.lblFUTAN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN04.Location = New System.Drawing.Point(839, 106)
        Me.lblFUTAN04.Name = "lblFUTAN04"
        Me.lblFUTAN04.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN04.TabIndex = 4058
        Me.lblFUTAN04.Text = "9999"
        Me.lblFUTAN04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN05
        '
        Me.lblFUTAN05.BackColor = System.Drawing.Color.White
        Me.lblFUTAN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN05.Location = New System.Drawing.Point(839, 134)
        Me.lblFUTAN05.Name = "lblFUTAN05"
        Me.lblFUTAN05.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN05.TabIndex = 4059
        Me.lblFUTAN05.Text = "9999"
        Me.lblFUTAN05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN06
        '
        Me.lblFUTAN06.BackColor = System.Drawing.Color.White
        Me.lblFUTAN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN06.Location = New System.Drawing.Point(839, 162)
        Me.lblFUTAN06.Name = "lblFUTAN06"
        Me.lblFUTAN06.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN06.TabIndex = 4060
        Me.lblFUTAN06.Text = "9999"
        Me.lblFUTAN06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN07
        '
        Me.lblFUTAN07.BackColor = System.Drawing.Color.White
        Me.lblFUTAN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN07.Location = New System.Drawing.Point(839, 190)
        Me.lblFUTAN07.Name = "lblFUTAN07"
        Me.lblFUTAN07.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN07.TabIndex = 4061
        Me.lblFUTAN07.Text = "9999"
        Me.lblFUTAN07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN08
        '
        Me.lblFUTAN08.BackColor = System.Drawing.Color.White
        Me.lblFUTAN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN08.Location = New System.Drawing.Point(839, 218)
        Me.lblFUTAN08.Name = "lblFUTAN08"
        Me.lblFUTAN08.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN08.TabIndex = 4062
        Me.lblFUTAN08.Text = "9999"
        Me.lblFUTAN08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN09
        '
        Me.lblFUTAN09.BackColor = System.Drawing.Color.White
        Me.lblFUTAN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN09.Location = New System.Drawing.Point(839, 246)
        Me.lblFUTAN09.Name = "lblFUTAN09"
        Me.lblFUTAN09.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN09.TabIndex = 4063
        Me.lblFUTAN09.Text = "9999"
        Me.lblFUTAN09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN10
        '
        Me.lblFUTAN10.BackColor = System.Drawing.Color.White
        Me.lblFUTAN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN10.Location = New System.Drawing.Point(839, 274)
        Me.lblFUTAN10.Name = "lblFUTAN10"
        Me.lblFUTAN10.Size = New System.Drawing.Size(82, 29)
        Me.lblFUTAN10.TabIndex = 4064
        Me.lblFUTAN10.Text = "9999"
        Me.lblFUTAN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI11
        '
        Me.lblYOUKI11.BackColor = System.Drawing.Color.White
        Me.lblYOUKI11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI11.Location = New System.Drawing.Point(920, 302)
        Me.lblYOUKI11.Name = "lblYOUKI11"
        Me.lblYOUKI11.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI11.TabIndex = 4087
        Me.lblYOUKI11.Text = "9999"
        Me.lblYOUKI11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI12
        '
        Me.lblYOUKI12.BackColor = System.Drawing.Color.White
        Me.lblYOUKI12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI12.Location = New System.Drawing.Point(920, 330)
        Me.lblYOUKI12.Name = "lblYOUKI12"
        Me.lblYOUKI12.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI12.TabIndex = 4088
        Me.lblYOUKI12.Text = "9999"
        Me.lblYOUKI12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI13
        '
        Me.lblYOUKI13.BackColor = System.Drawing.Color.White
        Me.lblYOUKI13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI13.Location = New System.Drawing.Point(920, 358)
        Me.lblYOUKI13.Name = "lblYOUKI13"
        Me.lblYOUKI13.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI13.TabIndex = 4089
        Me.lblYOUKI13.Text = "9999"
        Me.lblYOUKI13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI14
        '
        Me.lblYOUKI14.BackColor = System.Drawing.Color.White
        Me.lblYOUKI14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI14.Location = New System.Drawing.Point(920, 386)
        Me.lblYOUKI14.Name = "lblYOUKI14"
        Me.lblYOUKI14.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI14.TabIndex = 4090
        Me.lblYOUKI14.Text = "9999"
        Me.lblYOUKI14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI15
        '
        Me.lblYOUKI15.BackColor = System.Drawing.Color.White
        Me.lblYOUKI15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI15.Location = New System.Drawing.Point(920, 414)
        Me.lblYOUKI15.Name = "lblYOUKI15"
        Me.lblYOUKI15.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI15.TabIndex = 4091
        Me.lblYOUKI15.Text = "9999"
        Me.lblYOUKI15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI16
        '
        Me.lblYOUKI16.BackColor = System.Drawing.Color.White
        Me.lblYOUKI16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI16.Location = New System.Drawing.Point(920, 442)
        Me.lblYOUKI16.Name = "lblYOUKI16"
        Me.lblYOUKI16.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI16.TabIndex = 4092
        Me.lblYOUKI16.Text = "9999"
        Me.lblYOUKI16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI17
        '
        Me.lblYOUKI17.BackColor = System.Drawing.Color.White
        Me.lblYOUKI17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI17.Location = New System.Drawing.Point(920, 470)
        Me.lblYOUKI17.Name = "lblYOUKI17"
        Me.lblYOUKI17.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI17.TabIndex = 4093
        Me.lblYOUKI17.Text = "9999"
        Me.lblYOUKI17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI18
        '
        Me.lblYOUKI18.BackColor = System.Drawing.Color.White
        Me.lblYOUKI18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI18.Location = New System.Drawing.Point(920, 498)
        Me.lblYOUKI18.Name = "lblYOUKI18"
        Me.lblYOUKI18.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI18.TabIndex = 4094
        Me.lblYOUKI18.Text = "9999"
        Me.lblYOUKI18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI19
        '
        Me.lblYOUKI19.BackColor = System.Drawing.Color.White
        Me.lblYOUKI19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI19.Location = New System.Drawing.Point(920, 526)
        Me.lblYOUKI19.Name = "lblYOUKI19"
        Me.lblYOUKI19.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI19.TabIndex = 4095
        Me.lblYOUKI19.Text = "9999"
        Me.lblYOUKI19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI20
        '
        Me.lblYOUKI20.BackColor = System.Drawing.Color.White
        Me.lblYOUKI20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI20.Location = New System.Drawing.Point(920, 554)
        Me.lblYOUKI20.Name = "lblYOUKI20"
        Me.lblYOUKI20.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI20.TabIndex = 4096
        Me.lblYOUKI20.Text = "9999"
        Me.lblYOUKI20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label109.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.White
        Me.Label109.Location = New System.Drawing.Point(922, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(65, 22)
        Me.Label109.TabIndex = 4086
        Me.Label109.Text = "容器代他"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYOUKI01
        '
        Me.lblYOUKI01.BackColor = System.Drawing.Color.White
        Me.lblYOUKI01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI01.Location = New System.Drawing.Point(920, 22)
        Me.lblYOUKI01.Name = "lblYOUKI01"
        Me.lblYOUKI01.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI01.TabIndex = 4076
        Me.lblYOUKI01.Text = "新規"
        Me.lblYOUKI01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI02
        '
        Me.lblYOUKI02.BackColor = System.Drawing.Color.White
        Me.lblYOUKI02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI02.Location = New System.Drawing.Point(920, 50)
        Me.lblYOUKI02.Name = "lblYOUKI02"
        Me.lblYOUKI02.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI02.TabIndex = 4077
        Me.lblYOUKI02.Text = "変更"
        Me.lblYOUKI02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI03
        '
        Me.lblYOUKI03.BackColor = System.Drawing.Color.White
        Me.lblYOUKI03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI03.Location = New System.Drawing.Point(920, 78)
        Me.lblYOUKI03.Name = "lblYOUKI03"
        Me.lblYOUKI03.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI03.TabIndex = 4078
        Me.lblYOUKI03.Text = "削除"
        Me.lblYOUKI03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI04
        '
        Me.lblYOUKI04.BackColor = System.Drawing.Color.White
        Me.lblYOUKI04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI04.Location = New System.Drawing.Point(920, 106)
        Me.lblYOUKI04.Name = "lblYOUKI04"
        Me.lblYOUKI04.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI04.TabIndex = 4079
        Me.lblYOUKI04.Text = "9999"
        Me.lblYOUKI04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI05
        '
        Me.lblYOUKI05.BackColor = System.Drawing.Color.White
        Me.lblYOUKI05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI05.Location = New System.Drawing.Point(920, 134)
        Me.lblYOUKI05.Name = "lblYOUKI05"
        Me.lblYOUKI05.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI05.TabIndex = 4080
        Me.lblYOUKI05.Text = "9999"
        Me.lblYOUKI05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI06
        '
        Me.lblYOUKI06.BackColor = System.Drawing.Color.White
        Me.lblYOUKI06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI06.Location = New System.Drawing.Point(920, 162)
        Me.lblYOUKI06.Name = "lblYOUKI06"
        Me.lblYOUKI06.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI06.TabIndex = 4081
        Me.lblYOUKI06.Text = "9999"
        Me.lblYOUKI06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI07
        '
        Me.lblYOUKI07.BackColor = System.Drawing.Color.White
        Me.lblYOUKI07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI07.Location = New System.Drawing.Point(920, 190)
        Me.lblYOUKI07.Name = "lblYOUKI07"
        Me.lblYOUKI07.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI07.TabIndex = 4082
        Me.lblYOUKI07.Text = "9999"
        Me.lblYOUKI07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI08
        '
        Me.lblYOUKI08.BackColor = System.Drawing.Color.White
        Me.lblYOUKI08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI08.Location = New System.Drawing.Point(920, 218)
        Me.lblYOUKI08.Name = "lblYOUKI08"
        Me.lblYOUKI08.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI08.TabIndex = 4083
        Me.lblYOUKI08.Text = "9999"
        Me.lblYOUKI08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI09
        '
        Me.lblYOUKI09.BackColor = System.Drawing.Color.White
        Me.lblYOUKI09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI09.Location = New System.Drawing.Point(920, 246)
        Me.lblYOUKI09.Name = "lblYOUKI09"
        Me.lblYOUKI09.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI09.TabIndex = 4084
        Me.lblYOUKI09.Text = "9999"
        Me.lblYOUKI09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYOUKI10
        '
        Me.lblYOUKI10.BackColor = System.Drawing.Color.White
        Me.lblYOUKI10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOUKI10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOUKI10.Location = New System.Drawing.Point(920, 274)
        Me.lblYOUKI10.Name = "lblYOUKI10"
        Me.lblYOUKI10.Size = New System.Drawing.Size(67, 29)
        Me.lblYOUKI10.TabIndex = 4085
        Me.lblYOUKI10.Text = "9999"
        Me.lblYOUKI10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSELECT1
        '
        Me.btnSELECT1.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSELECT1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSELECT1.ForeColor = System.Drawing.Color.White
        Me.btnSELECT1.Location = New System.Drawing.Point(1, 1)
        Me.btnSELECT1.Name = "btnSELECT1"
        Me.btnSELECT1.Size = New System.Drawing.Size(110, 29)
        Me.btnSELECT1.TabIndex = 10290
        Me.btnSELECT1.Text = "患者で絞込み"
        Me.btnSELECT1.UseVisualStyleBackColor = False
        '
        'btnSELECT2
        '
        Me.btnSELECT2.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSELECT2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSELECT2.ForeColor = System.Drawing.Color.White
        Me.btnSELECT2.Location = New System.Drawing.Point(110, 1)
        Me.btnSELECT2.Name = "btnSELECT2"
        Me.btnSELECT2.Size = New System.Drawing.Size(110, 29)
        Me.btnSELECT2.TabIndex = 10291
        Me.btnSELECT2.Text = "処方箋で絞込み"
        Me.btnSELECT2.UseVisualStyleBackColor = False
        '
        'btnSEL_RESET
        '
        Me.btnSEL_RESET.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSEL_RESET.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSEL_RESET.ForeColor = System.Drawing.Color.White
        Me.btnSEL_RESET.Location = New System.Drawing.Point(223, 1)
        Me.btnSEL_RESET.Name = "btnSEL_RESET"
        Me.btnSEL_RESET.Size = New System.Drawing.Size(70, 29)
        Me.btnSEL_RESET.TabIndex = 10292
        Me.btnSEL_RESET.Text = "全て表示"
        Me.btnSEL_RESET.UseVisualStyleBackColor = False
        '
        'pnlSELECT
        '
        Me.pnlSELECT.Controls.Add(Me.btnSEL_RESET)
        Me.pnlSELECT.Controls.Add(Me.btnSELECT2)
        Me.pnlSELECT.Controls.Add(Me.btnSELECT1)
        Me.pnlSELECT.Location = New System.Drawing.Point(714, 61)
        Me.pnlSELECT.Name = "pnlSELECT"
        Me.pnlSELECT.Size = New System.Drawing.Size(296, 32)
        Me.pnlSELECT.TabIndex = 10293
        '
        'frm28NSIPS受信履歴
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSELECT)
        Me.Controls.Add(Me.btnUPLOAD)
        Me.Controls.Add(Me.btnRESET)
        Me.Controls.Add(Me.lblPAGE)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.pnlSYOSAI)
        Me.Controls.Add(Me.lblKENSU)
        Me.Controls.Add(Me.btnDOWN)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlNSIPSDATA)
        Me.Controls.Add(Me.txtDATE)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm28NSIPS受信履歴"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNSIPSDATA.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlSYOSAI.ResumeLayout(False)
        Me.pnlSYOSAI.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlSELECT.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
