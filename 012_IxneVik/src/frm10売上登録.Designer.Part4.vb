Partial Class frm10売上登録
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()


        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10売上登録))
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblFUTAN)
        Me.Panel2.Controls.Add(Me.lblHEADER9)
        Me.Panel2.Controls.Add(Me.pnlPOINT)
        Me.Panel2.Controls.Add(Me.lblSYOKEI)
        Me.Panel2.Controls.Add(Me.lblNEB1_H)
        Me.Panel2.Controls.Add(Me.lblHEADER8)
        Me.Panel2.Controls.Add(Me.lblNEB2_H)
        Me.Panel2.Controls.Add(Me.lblGOUKEI)
        Me.Panel2.Controls.Add(Me.lblTAX3_H)
        Me.Panel2.Controls.Add(Me.lblZEIKIN2)
        Me.Panel2.Controls.Add(Me.lblTAX2_H)
        Me.Panel2.Controls.Add(Me.lblSOTZEI2_H)
        Me.Panel2.Controls.Add(Me.lblTAX1_H)
        Me.Panel2.Controls.Add(Me.lblZEIKIN1)
        Me.Panel2.Controls.Add(Me.lblSOTZEI1_H)
        Me.Panel2.Controls.Add(Me.lblZEITAI1)
        Me.Panel2.Controls.Add(Me.lblZEITAI2)
        Me.Panel2.Controls.Add(Me.lblGOUKEI_H)
        Me.Panel2.Controls.Add(Me.lblSYONEB_H2)
        Me.Panel2.Controls.Add(Me.lblSYONEB_H1)
        Me.Panel2.Controls.Add(Me.lblSYONEB2)
        Me.Panel2.Controls.Add(Me.lblSYONEB1)
        Me.Panel2.Location = New System.Drawing.Point(759, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(236, 305)
        Me.Panel2.TabIndex = 4227
        '
        'lblFUTAN
        '
        Me.lblFUTAN.BackColor = System.Drawing.Color.White
        Me.lblFUTAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFUTAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN.ForeColor = System.Drawing.Color.Black
        Me.lblFUTAN.Location = New System.Drawing.Point(72, -1)
        Me.lblFUTAN.Name = "lblFUTAN"
        Me.lblFUTAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFUTAN.Size = New System.Drawing.Size(163, 40)
        Me.lblFUTAN.TabIndex = 4234
        Me.lblFUTAN.Text = "9,999,999"
        Me.lblFUTAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHEADER9
        '
        Me.lblHEADER9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER9.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER9.Location = New System.Drawing.Point(-1, -1)
        Me.lblHEADER9.Name = "lblHEADER9"
        Me.lblHEADER9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER9.Size = New System.Drawing.Size(74, 40)
        Me.lblHEADER9.TabIndex = 4233
        Me.lblHEADER9.Text = "調剤入金"
        Me.lblHEADER9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPOINT
        '
        Me.pnlPOINT.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlPOINT.Controls.Add(Me.lblPointRaiten_H)
        Me.pnlPOINT.Controls.Add(Me.lblPointRaiten)
        Me.pnlPOINT.Controls.Add(Me.lblPointRitsu_H)
        Me.pnlPOINT.Controls.Add(Me.lblPointRitsu)
        Me.pnlPOINT.Controls.Add(Me.lblPointTotal_H)
        Me.pnlPOINT.Controls.Add(Me.lblPointFuyo_H)
        Me.pnlPOINT.Controls.Add(Me.lblPointTaisyo)
        Me.pnlPOINT.Controls.Add(Me.lblPointFuyo)
        Me.pnlPOINT.Controls.Add(Me.lblPointGoukei)
        Me.pnlPOINT.Controls.Add(Me.lblPointTaisyo_H)
        Me.pnlPOINT.Location = New System.Drawing.Point(-1, 260)
        Me.pnlPOINT.Name = "pnlPOINT"
        Me.pnlPOINT.Size = New System.Drawing.Size(236, 43)
        Me.pnlPOINT.TabIndex = 4231
        '
        'lblPointRaiten_H
        '
        Me.lblPointRaiten_H.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblPointRaiten_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointRaiten_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointRaiten_H.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointRaiten_H.ForeColor = System.Drawing.Color.White
        Me.lblPointRaiten_H.Location = New System.Drawing.Point(140, 1)
        Me.lblPointRaiten_H.Name = "lblPointRaiten_H"
        Me.lblPointRaiten_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointRaiten_H.Size = New System.Drawing.Size(36, 21)
        Me.lblPointRaiten_H.TabIndex = 4230
        Me.lblPointRaiten_H.Text = "来店"
        Me.lblPointRaiten_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPointRaiten
        '
        Me.lblPointRaiten.BackColor = System.Drawing.Color.White
        Me.lblPointRaiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointRaiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointRaiten.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointRaiten.ForeColor = System.Drawing.Color.Black
        Me.lblPointRaiten.Location = New System.Drawing.Point(140, 21)
        Me.lblPointRaiten.Name = "lblPointRaiten"
        Me.lblPointRaiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointRaiten.Size = New System.Drawing.Size(36, 22)
        Me.lblPointRaiten.TabIndex = 4229
        Me.lblPointRaiten.Text = "1"
        Me.lblPointRaiten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPointRitsu_H
        '
        Me.lblPointRitsu_H.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblPointRitsu_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointRitsu_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointRitsu_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointRitsu_H.ForeColor = System.Drawing.Color.White
        Me.lblPointRitsu_H.Location = New System.Drawing.Point(66, 1)
        Me.lblPointRitsu_H.Name = "lblPointRitsu_H"
        Me.lblPointRitsu_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointRitsu_H.Size = New System.Drawing.Size(25, 21)
        Me.lblPointRitsu_H.TabIndex = 4228
        Me.lblPointRitsu_H.Text = "率"
        Me.lblPointRitsu_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPointRitsu
        '
        Me.lblPointRitsu.BackColor = System.Drawing.Color.White
        Me.lblPointRitsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointRitsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointRitsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointRitsu.ForeColor = System.Drawing.Color.Black
        Me.lblPointRitsu.Location = New System.Drawing.Point(65, 21)
        Me.lblPointRitsu.Name = "lblPointRitsu"
        Me.lblPointRitsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointRitsu.Size = New System.Drawing.Size(25, 22)
        Me.lblPointRitsu.TabIndex = 4227
        Me.lblPointRitsu.Text = "1"
        Me.lblPointRitsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(37, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(1, 286)
        Me.Label4.TabIndex = 4228
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHEAD1
        '
        Me.lblHEAD1.BackColor = System.Drawing.Color.White
        Me.lblHEAD1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD1.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD1.Location = New System.Drawing.Point(276, 2)
        Me.lblHEAD1.Name = "lblHEAD1"
        Me.lblHEAD1.Size = New System.Drawing.Size(237, 19)
        Me.lblHEAD1.TabIndex = 4229
        Me.lblHEAD1.Text = "XXXXXXXXX"
        Me.lblHEAD1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEAD2
        '
        Me.lblHEAD2.BackColor = System.Drawing.Color.White
        Me.lblHEAD2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD2.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD2.Location = New System.Drawing.Point(276, 23)
        Me.lblHEAD2.Name = "lblHEAD2"
        Me.lblHEAD2.Size = New System.Drawing.Size(237, 19)
        Me.lblHEAD2.TabIndex = 4230
        Me.lblHEAD2.Text = "XXXXXXXXX"
        Me.lblHEAD2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEAD4
        '
        Me.lblHEAD4.BackColor = System.Drawing.Color.White
        Me.lblHEAD4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD4.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD4.Location = New System.Drawing.Point(518, 23)
        Me.lblHEAD4.Name = "lblHEAD4"
        Me.lblHEAD4.Size = New System.Drawing.Size(237, 19)
        Me.lblHEAD4.TabIndex = 4231
        Me.lblHEAD4.Text = "XXXXXXXXX"
        Me.lblHEAD4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(6, 3)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4233
        Me.picHELP.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel4.Controls.Add(Me.picHELP)
        Me.Panel4.Location = New System.Drawing.Point(1313, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(52, 46)
        Me.Panel4.TabIndex = 4233
        '
        'pnlKINOU2_2
        '
        Me.pnlKINOU2_2.BackColor = System.Drawing.Color.MidnightBlue
        Me.pnlKINOU2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU37)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU38)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU39)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU34)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU35)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU36)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU31)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU32)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU33)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU28)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU29)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU30)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU25)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU26)
        Me.pnlKINOU2_2.Controls.Add(Me.btnKINOU27)
        Me.pnlKINOU2_2.Location = New System.Drawing.Point(346, 604)
        Me.pnlKINOU2_2.Name = "pnlKINOU2_2"
        Me.pnlKINOU2_2.Size = New System.Drawing.Size(369, 389)
        Me.pnlKINOU2_2.TabIndex = 4234
        Me.pnlKINOU2_2.Visible = False
        '
        'btnKINOU37
        '
        Me.btnKINOU37.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU37.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU37.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU37.Location = New System.Drawing.Point(6, 297)
        Me.btnKINOU37.Name = "btnKINOU37"
        Me.btnKINOU37.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU37.TabIndex = 3864
        Me.btnKINOU37.UseVisualStyleBackColor = False
        '
        'btnKINOU38
        '
        Me.btnKINOU38.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU38.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU38.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU38.Location = New System.Drawing.Point(125, 297)
        Me.btnKINOU38.Name = "btnKINOU38"
        Me.btnKINOU38.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU38.TabIndex = 3863
        Me.btnKINOU38.UseVisualStyleBackColor = False
        '
        'btnKINOU39
        '
        Me.btnKINOU39.BackColor = System.Drawing.Color.White
        Me.btnKINOU39.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU39.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU39.Location = New System.Drawing.Point(244, 297)
        Me.btnKINOU39.Name = "btnKINOU39"
        Me.btnKINOU39.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU39.TabIndex = 3862
        Me.btnKINOU39.Text = "機能ボタン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "切替２→１"
        Me.btnKINOU39.UseVisualStyleBackColor = False
        '
        'btnKINOU34
        '
        Me.btnKINOU34.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU34.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU34.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU34.Location = New System.Drawing.Point(6, 224)
        Me.btnKINOU34.Name = "btnKINOU34"
        Me.btnKINOU34.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU34.TabIndex = 3861
        Me.btnKINOU34.UseVisualStyleBackColor = False
        '
        'btnKINOU35
        '
        Me.btnKINOU35.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU35.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU35.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU35.Location = New System.Drawing.Point(125, 224)
        Me.btnKINOU35.Name = "btnKINOU35"
        Me.btnKINOU35.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU35.TabIndex = 3860
        Me.btnKINOU35.UseVisualStyleBackColor = False
        '
        'btnKINOU36
        '
        Me.btnKINOU36.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU36.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU36.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU36.Location = New System.Drawing.Point(244, 224)
        Me.btnKINOU36.Name = "btnKINOU36"
        Me.btnKINOU36.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU36.TabIndex = 3859
        Me.btnKINOU36.UseVisualStyleBackColor = False
        '
        'btnKINOU31
        '
        Me.btnKINOU31.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU31.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU31.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU31.Location = New System.Drawing.Point(6, 151)
        Me.btnKINOU31.Name = "btnKINOU31"
        Me.btnKINOU31.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU31.TabIndex = 3858
        Me.btnKINOU31.UseVisualStyleBackColor = False
        '
        'btnKINOU32
        '
        Me.btnKINOU32.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU32.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU32.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU32.Location = New System.Drawing.Point(125, 151)
        Me.btnKINOU32.Name = "btnKINOU32"
        Me.btnKINOU32.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU32.TabIndex = 3857
        Me.btnKINOU32.UseVisualStyleBackColor = False
        '
        'btnKINOU33
        '
        Me.btnKINOU33.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU33.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU33.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU33.Location = New System.Drawing.Point(244, 151)
        Me.btnKINOU33.Name = "btnKINOU33"
        Me.btnKINOU33.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU33.TabIndex = 3856
        Me.btnKINOU33.UseVisualStyleBackColor = False
        '
        'btnKINOU28
        '
        Me.btnKINOU28.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKINOU28.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU28.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU28.Location = New System.Drawing.Point(6, 78)
        Me.btnKINOU28.Name = "btnKINOU28"
        Me.btnKINOU28.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU28.TabIndex = 3855
        Me.btnKINOU28.Text = "釣銭準備金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "金額訂正"
        Me.btnKINOU28.UseVisualStyleBackColor = False
        '
        'btnKINOU29
        '
        Me.btnKINOU29.BackColor = System.Drawing.Color.IndianRed
        Me.btnKINOU29.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU29.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU29.Location = New System.Drawing.Point(125, 78)
        Me.btnKINOU29.Name = "btnKINOU29"
        Me.btnKINOU29.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU29.TabIndex = 3854
        Me.btnKINOU29.Text = " "
        Me.btnKINOU29.UseVisualStyleBackColor = False
        '
        'btnKINOU30
        '
        Me.btnKINOU30.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKINOU30.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU30.ForeColor = System.Drawing.Color.White
        Me.btnKINOU30.Location = New System.Drawing.Point(244, 78)
        Me.btnKINOU30.Name = "btnKINOU30"
        Me.btnKINOU30.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU30.TabIndex = 3853
        Me.btnKINOU30.Text = " "
        Me.btnKINOU30.UseVisualStyleBackColor = False
        '
        'btnKINOU25
        '
        Me.btnKINOU25.BackColor = System.Drawing.Color.Goldenrod
        Me.btnKINOU25.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU25.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU25.Location = New System.Drawing.Point(6, 5)
        Me.btnKINOU25.Name = "btnKINOU25"
        Me.btnKINOU25.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU25.TabIndex = 3852
        Me.btnKINOU25.Text = "見積作成"
        Me.btnKINOU25.UseVisualStyleBackColor = False
        '
        'btnKINOU26
        '
        Me.btnKINOU26.BackColor = System.Drawing.Color.Peru
        Me.btnKINOU26.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU26.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU26.Location = New System.Drawing.Point(125, 5)
        Me.btnKINOU26.Name = "btnKINOU26"
        Me.btnKINOU26.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU26.TabIndex = 3851
        Me.btnKINOU26.Text = "納品書" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再印刷"
        Me.btnKINOU26.UseVisualStyleBackColor = False
        '
        'btnKINOU27
        '
        Me.btnKINOU27.BackColor = System.Drawing.Color.Indigo
        Me.btnKINOU27.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU27.ForeColor = System.Drawing.Color.White
        Me.btnKINOU27.Location = New System.Drawing.Point(244, 5)
        Me.btnKINOU27.Name = "btnKINOU27"
        Me.btnKINOU27.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU27.TabIndex = 3850
        Me.btnKINOU27.Text = "調剤負担金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ロック解除"
        Me.btnKINOU27.UseVisualStyleBackColor = False
        '
        'timMODORU
        '
        Me.timMODORU.Interval = 20000
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 52)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblSYORI
        '
        Me.lblSYORI.BackColor = System.Drawing.Color.Yellow
        Me.lblSYORI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYORI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYORI.Location = New System.Drawing.Point(487, 333)
        Me.lblSYORI.Name = "lblSYORI"
        Me.lblSYORI.Size = New System.Drawing.Size(391, 101)
        Me.lblSYORI.TabIndex = 10315
        Me.lblSYORI.Text = "◆◆　処　理　中　◆◆" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "しばらくお待ちください"
        Me.lblSYORI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSYORI.Visible = False
        '
        'pnlSIDE
        '
        Me.pnlSIDE.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.pnlSIDE.Controls.Add(Me.pnlHeaderBar)
        Me.pnlSIDE.Controls.Add(Me.btnCANCEL)
        Me.pnlSIDE.Controls.Add(Me.lblSYORICHU)
        Me.pnlSIDE.Location = New System.Drawing.Point(1, 75)
        Me.pnlSIDE.Name = "pnlSIDE"
        Me.pnlSIDE.Size = New System.Drawing.Size(140, 448)
        Me.pnlSIDE.TabIndex = 10316
        '
        'pnlHeaderBar
        '
        Me.pnlHeaderBar.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlHeaderBar.Controls.Add(Me.PictureBox1)
        Me.pnlHeaderBar.Controls.Add(Me.lblTITLE)
        Me.pnlHeaderBar.Location = New System.Drawing.Point(-1, 10)
        Me.pnlHeaderBar.Name = "pnlHeaderBar"
        Me.pnlHeaderBar.Size = New System.Drawing.Size(74, 50)
        Me.pnlHeaderBar.TabIndex = 10294
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(298, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10219
        Me.PictureBox1.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(0, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(91, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "入金処理"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Red
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.Color.White
        Me.btnCANCEL.Location = New System.Drawing.Point(2, 64)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(71, 400)
        Me.btnCANCEL.TabIndex = 10293
        Me.btnCANCEL.Text = "入" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "処" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "理" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "完" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "了"
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'lblSYORICHU
        '
        Me.lblSYORICHU.BackColor = System.Drawing.Color.Yellow
        Me.lblSYORICHU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYORICHU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYORICHU.Location = New System.Drawing.Point(2, 64)
        Me.lblSYORICHU.Name = "lblSYORICHU"
        Me.lblSYORICHU.Size = New System.Drawing.Size(71, 400)
        Me.lblSYORICHU.TabIndex = 10316
        Me.lblSYORICHU.Text = "▼" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "▼" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "▼" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "入" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "更" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "新" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "中" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "▼" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "▼" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "▼"
        Me.lblSYORICHU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSYORICHU.Visible = False
        '
        'timKAIKEICHU
        '
        Me.timKAIKEICHU.Interval = 1000
        '
        'pnlSELF_MODE
        '
        Me.pnlSELF_MODE.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlSELF_MODE.Controls.Add(Me.Label2)
        Me.pnlSELF_MODE.Controls.Add(Me.pnlCANCEL)
        Me.pnlSELF_MODE.Controls.Add(Me.pnlTRIBASE)
        Me.pnlSELF_MODE.Controls.Add(Me.pnlHEADER)
        Me.pnlSELF_MODE.Controls.Add(Me.lblCLOSE)
        Me.pnlSELF_MODE.Controls.Add(Me.lblBOTTOM_BAR)
        Me.pnlSELF_MODE.Controls.Add(Me.pnlGUIDE)
        Me.pnlSELF_MODE.Controls.Add(Me.lblTOP_BAR)
        Me.pnlSELF_MODE.Controls.Add(Me.pnlSETSUMEI)
        Me.pnlSELF_MODE.Controls.Add(Me.pnlKESSAI)
        Me.pnlSELF_MODE.Location = New System.Drawing.Point(0, 0)
        Me.pnlSELF_MODE.Name = "pnlSELF_MODE"
        Me.pnlSELF_MODE.Size = New System.Drawing.Size(1024, 600)
        Me.pnlSELF_MODE.TabIndex = 10317
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(28, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(545, 48)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "セルフ入金機"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCANCEL
        '
        Me.pnlCANCEL.Controls.Add(Me.picCANCEL)
        Me.pnlCANCEL.Location = New System.Drawing.Point(50, 591)
        Me.pnlCANCEL.Name = "pnlCANCEL"
        Me.pnlCANCEL.Size = New System.Drawing.Size(925, 80)
        Me.pnlCANCEL.TabIndex = 42
        '
        'picCANCEL
        '
        Me.picCANCEL.Image = CType(resources.GetObject("picCANCEL.Image"), System.Drawing.Image)
        Me.picCANCEL.Location = New System.Drawing.Point(760, 0)
        Me.picCANCEL.Name = "picCANCEL"
        Me.picCANCEL.Size = New System.Drawing.Size(150, 80)
        Me.picCANCEL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCANCEL.TabIndex = 28
        Me.picCANCEL.TabStop = False
        '
        'pnlTRIBASE
        '
        Me.pnlTRIBASE.Controls.Add(Me.btnTRIKEY20)
        Me.pnlTRIBASE.Controls.Add(Me.btnTRIKEY19)
        Me.pnlTRIBASE.Controls.Add(Me.btnTRIKEY18)
        Me.pnlTRIBASE.Controls.Add(Me.btnTRIKEY17)
        Me.pnlTRIBASE.Location = New System.Drawing.Point(50, 340)
        Me.pnlTRIBASE.Name = "pnlTRIBASE"
        Me.pnlTRIBASE.Size = New System.Drawing.Size(225, 240)
        Me.pnlTRIBASE.TabIndex = 40
        '
        'btnTRIKEY20
        '
        Me.btnTRIKEY20.Image = CType(resources.GetObject("btnTRIKEY20.Image"), System.Drawing.Image)
        Me.btnTRIKEY20.Location = New System.Drawing.Point(700, 10)
        Me.btnTRIKEY20.Name = "btnTRIKEY20"
        Me.btnTRIKEY20.Size = New System.Drawing.Size(215, 215)
        Me.btnTRIKEY20.TabIndex = 37
        Me.btnTRIKEY20.UseVisualStyleBackColor = True
        '
        'btnTRIKEY19
        '
        Me.btnTRIKEY19.Image = CType(resources.GetObject("btnTRIKEY19.Image"), System.Drawing.Image)
        Me.btnTRIKEY19.Location = New System.Drawing.Point(470, 10)
        Me.btnTRIKEY19.Name = "btnTRIKEY19"
        Me.btnTRIKEY19.Size = New System.Drawing.Size(215, 215)
        Me.btnTRIKEY19.TabIndex = 38
        Me.btnTRIKEY19.UseVisualStyleBackColor = True
        '
        'btnTRIKEY18
        '
        Me.btnTRIKEY18.Image = CType(resources.GetObject("btnTRIKEY18.Image"), System.Drawing.Image)
        Me.btnTRIKEY18.Location = New System.Drawing.Point(240, 10)
        Me.btnTRIKEY18.Name = "btnTRIKEY18"
        Me.btnTRIKEY18.Size = New System.Drawing.Size(215, 215)
        Me.btnTRIKEY18.TabIndex = 36
        Me.btnTRIKEY18.UseVisualStyleBackColor = True
        '
        'btnTRIKEY17
        '
        Me.btnTRIKEY17.Image = CType(resources.GetObject("btnTRIKEY17.Image"), System.Drawing.Image)
        Me.btnTRIKEY17.Location = New System.Drawing.Point(10, 10)
        Me.btnTRIKEY17.Name = "btnTRIKEY17"
        Me.btnTRIKEY17.Size = New System.Drawing.Size(215, 215)
        Me.btnTRIKEY17.TabIndex = 35
        Me.btnTRIKEY17.UseVisualStyleBackColor = True
        '
        'pnlHEADER
        '
        Me.pnlHEADER.Controls.Add(Me.lblURIAGE)
        Me.pnlHEADER.Controls.Add(Me.lblKANJYA)
        Me.pnlHEADER.Controls.Add(Me.Label6)
        Me.pnlHEADER.Controls.Add(Me.Label5)
        Me.pnlHEADER.Controls.Add(Me.PictureBox3)
        Me.pnlHEADER.Controls.Add(Me.PictureBox2)
        Me.pnlHEADER.Location = New System.Drawing.Point(50, 140)
        Me.pnlHEADER.Name = "pnlHEADER"
        Me.pnlHEADER.Size = New System.Drawing.Size(923, 168)
        Me.pnlHEADER.TabIndex = 41
        '
        'lblURIAGE
        '
        Me.lblURIAGE.BackColor = System.Drawing.Color.White
        Me.lblURIAGE.Font = New System.Drawing.Font("MS UI Gothic", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE.Location = New System.Drawing.Point(518, 93)
        Me.lblURIAGE.Name = "lblURIAGE"
        Me.lblURIAGE.Size = New System.Drawing.Size(347, 67)
        Me.lblURIAGE.TabIndex = 5
        Me.lblURIAGE.Text = "\995,300"
        Me.lblURIAGE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANJYA
        '
        Me.lblKANJYA.BackColor = System.Drawing.Color.White
        Me.lblKANJYA.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA.Location = New System.Drawing.Point(456, 9)
        Me.lblKANJYA.Name = "lblKANJYA"
        Me.lblKANJYA.Size = New System.Drawing.Size(369, 64)
        Me.lblKANJYA.TabIndex = 14
        Me.lblKANJYA.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightBlue
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(318, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 33)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "お会計額"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(318, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 33)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "お 名 前"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(302, 87)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(612, 81)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(302, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(612, 81)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'lblCLOSE
        '
        Me.lblCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.lblCLOSE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCLOSE.Location = New System.Drawing.Point(975, 6)
        Me.lblCLOSE.Name = "lblCLOSE"
        Me.lblCLOSE.Size = New System.Drawing.Size(36, 38)
        Me.lblCLOSE.TabIndex = 39
        '
        'lblBOTTOM_BAR
        '
        Me.lblBOTTOM_BAR.BackColor = System.Drawing.Color.SteelBlue
        Me.lblBOTTOM_BAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBOTTOM_BAR.Location = New System.Drawing.Point(0, 716)
        Me.lblBOTTOM_BAR.Name = "lblBOTTOM_BAR"
        Me.lblBOTTOM_BAR.Size = New System.Drawing.Size(1024, 50)
        Me.lblBOTTOM_BAR.TabIndex = 34
        Me.lblBOTTOM_BAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlGUIDE
        '
        Me.pnlGUIDE.BackColor = System.Drawing.Color.White
        Me.pnlGUIDE.Controls.Add(Me.lblGUIDE)
        Me.pnlGUIDE.Location = New System.Drawing.Point(10, 66)
        Me.pnlGUIDE.Name = "pnlGUIDE"
        Me.pnlGUIDE.Size = New System.Drawing.Size(1004, 60)
        Me.pnlGUIDE.TabIndex = 29
        '
        'lblGUIDE
        '
        Me.lblGUIDE.BackColor = System.Drawing.Color.White
        Me.lblGUIDE.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGUIDE.Location = New System.Drawing.Point(27, -11)
        Me.lblGUIDE.Name = "lblGUIDE"
        Me.lblGUIDE.Size = New System.Drawing.Size(948, 83)
        Me.lblGUIDE.TabIndex = 3
        Me.lblGUIDE.Text = "受付票のバーコードを読取装置にかざしてください"
        Me.lblGUIDE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTOP_BAR
        '
        Me.lblTOP_BAR.BackColor = System.Drawing.Color.SteelBlue
        Me.lblTOP_BAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTOP_BAR.Location = New System.Drawing.Point(0, 0)
        Me.lblTOP_BAR.Name = "lblTOP_BAR"
        Me.lblTOP_BAR.Size = New System.Drawing.Size(1024, 50)
        Me.lblTOP_BAR.TabIndex = 20
        Me.lblTOP_BAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSETSUMEI
        '
        Me.pnlSETSUMEI.BackColor = System.Drawing.Color.White
        Me.pnlSETSUMEI.Controls.Add(Me.picSETSUMEI)
        Me.pnlSETSUMEI.Location = New System.Drawing.Point(469, 340)
        Me.pnlSETSUMEI.Name = "pnlSETSUMEI"
        Me.pnlSETSUMEI.Size = New System.Drawing.Size(486, 140)
        Me.pnlSETSUMEI.TabIndex = 26
        '
        'picSETSUMEI
        '
        Me.picSETSUMEI.Image = CType(resources.GetObject("picSETSUMEI.Image"), System.Drawing.Image)
        Me.picSETSUMEI.Location = New System.Drawing.Point(10, 5)
        Me.picSETSUMEI.Name = "picSETSUMEI"
        Me.picSETSUMEI.Size = New System.Drawing.Size(465, 522)
        Me.picSETSUMEI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSETSUMEI.TabIndex = 0
        Me.picSETSUMEI.TabStop = False
        '
        'pnlKESSAI
        '
        Me.pnlKESSAI.BackColor = System.Drawing.Color.White
        Me.pnlKESSAI.Controls.Add(Me.PictureBox4)
        Me.pnlKESSAI.Location = New System.Drawing.Point(87, 340)
        Me.pnlKESSAI.Name = "pnlKESSAI"
        Me.pnlKESSAI.Size = New System.Drawing.Size(330, 140)
        Me.pnlKESSAI.TabIndex = 44
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(10, 5)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(309, 522)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'frm10売上登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSELF_MODE)
        Me.Controls.Add(Me.pnlSIDE)
        Me.Controls.Add(Me.lblSYORI)
        Me.Controls.Add(Me.pnlKINOU2_2)
        Me.Controls.Add(Me.pnlSYOHIN)
        Me.Controls.Add(Me.lblHEAD4)
        Me.Controls.Add(Me.lblHEAD2)
        Me.Controls.Add(Me.lblHEAD1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlSIHARAI)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlTORIHIKI)
        Me.Controls.Add(Me.lblINPUT_GUIDE1)
        Me.Controls.Add(Me.pnlKINOU2_1)
        Me.Controls.Add(Me.lblMODE)
        Me.Controls.Add(Me.lblHEADER7)
        Me.Controls.Add(Me.lblHEADER6)
        Me.Controls.Add(Me.lblHEADER5)
        Me.Controls.Add(Me.lblHEADER3)
        Me.Controls.Add(Me.lblHEADER4)
        Me.Controls.Add(Me.pnlKINOU1)
        Me.Controls.Add(Me.lblHEADER2)
        Me.Controls.Add(Me.lblHEADER1)
        Me.Controls.Add(Me.lblLine6)
        Me.Controls.Add(Me.lblLine7)
        Me.Controls.Add(Me.lblLine5)
        Me.Controls.Add(Me.lblLine4)
        Me.Controls.Add(Me.lblLine3)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.lvwUriage)
        Me.Controls.Add(Me.lblHEAD3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblINPUT_GUIDE1B)
        Me.Controls.Add(Me.picSYOHIN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm10売上登録"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlSYOHIN.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlTORIHIKI.ResumeLayout(False)
        Me.pnlTORIHIKI3.ResumeLayout(False)
        Me.pnlTORIHIKI2.ResumeLayout(False)
        Me.pnlKINOU2_1.ResumeLayout(False)
        Me.pnlKINOU1.ResumeLayout(False)
        Me.pnlKINOU1.PerformLayout()
        Me.pnlSIHARAI.ResumeLayout(False)
        Me.pnlSIHARAI.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.picSYOHIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlPOINT.ResumeLayout(False)
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlKINOU2_2.ResumeLayout(False)
        Me.pnlSIDE.ResumeLayout(False)
        Me.pnlHeaderBar.ResumeLayout(False)
        Me.pnlHeaderBar.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSELF_MODE.ResumeLayout(False)
        Me.pnlCANCEL.ResumeLayout(False)
        Me.pnlCANCEL.PerformLayout()
        CType(Me.picCANCEL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTRIBASE.ResumeLayout(False)
        Me.pnlHEADER.ResumeLayout(False)
        Me.pnlHEADER.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGUIDE.ResumeLayout(False)
        Me.pnlSETSUMEI.ResumeLayout(False)
        CType(Me.picSETSUMEI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKESSAI.ResumeLayout(False)
        Me.pnlKESSAI.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
