Partial Class frm70MNT_KIHON
  Inherits System.Windows.Forms.Form

  'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
  'Windows フォーム デザイナーを使用して変更できます。  
  'コード エディターを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponentPart9()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm70MNT_KIHON))
    Me.Label121.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Label121.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label121.ForeColor = System.Drawing.Color.White
    Me.Label121.Location = New System.Drawing.Point(70, 30)
    Me.Label121.Name = "Label121"
    Me.Label121.Size = New System.Drawing.Size(370, 28)
    Me.Label121.TabIndex = 10144
    Me.Label121.Text = "クレジット連動設定"
    Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'TabPage10
    '
    Me.TabPage10.Controls.Add(Me.radSTARPAY_ON2)
    Me.TabPage10.Controls.Add(Me.radSTARPAY_ON1)
    Me.TabPage10.Controls.Add(Me.radSTARPAY_OFF)
    Me.TabPage10.Controls.Add(Me.Label104)
    Me.TabPage10.Controls.Add(Me.pnlSTARPAY_ON)
    Me.TabPage10.Controls.Add(Me.Label102)
    Me.TabPage10.Controls.Add(Me.Label103)
    Me.TabPage10.Location = New System.Drawing.Point(4, 60)
    Me.TabPage10.Name = "TabPage10"
    Me.TabPage10.Size = New System.Drawing.Size(1332, 485)
    Me.TabPage10.TabIndex = 19
    Me.TabPage10.Text = "■QRｺｰﾄﾞ決済"
    Me.TabPage10.UseVisualStyleBackColor = True
    '
    'radSTARPAY_ON2
    '
    Me.radSTARPAY_ON2.AutoSize = True
    Me.radSTARPAY_ON2.Location = New System.Drawing.Point(430, 85)
    Me.radSTARPAY_ON2.Name = "radSTARPAY_ON2"
    Me.radSTARPAY_ON2.Size = New System.Drawing.Size(58, 27)
    Me.radSTARPAY_ON2.TabIndex = 10154
    Me.radSTARPAY_ON2.Text = "試験"
    Me.radSTARPAY_ON2.UseVisualStyleBackColor = True
    '
    'radSTARPAY_ON1
    '
    Me.radSTARPAY_ON1.AutoSize = True
    Me.radSTARPAY_ON1.Location = New System.Drawing.Point(340, 84)
    Me.radSTARPAY_ON1.Name = "radSTARPAY_ON1"
    Me.radSTARPAY_ON1.Size = New System.Drawing.Size(58, 27)
    Me.radSTARPAY_ON1.TabIndex = 10153
    Me.radSTARPAY_ON1.Text = "する"
    Me.radSTARPAY_ON1.UseVisualStyleBackColor = True
    '
    'radSTARPAY_OFF
    '
    Me.radSTARPAY_OFF.AutoSize = True
    Me.radSTARPAY_OFF.Checked = True
    Me.radSTARPAY_OFF.Location = New System.Drawing.Point(250, 84)
    Me.radSTARPAY_OFF.Name = "radSTARPAY_OFF"
    Me.radSTARPAY_OFF.Size = New System.Drawing.Size(73, 27)
    Me.radSTARPAY_OFF.TabIndex = 10152
    Me.radSTARPAY_OFF.TabStop = True
    Me.radSTARPAY_OFF.Text = "しない"
    Me.radSTARPAY_OFF.UseVisualStyleBackColor = True
    '
    'Label104
    '
    Me.Label104.BackColor = System.Drawing.Color.White
    Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label104.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label104.ForeColor = System.Drawing.Color.Black
    Me.Label104.Location = New System.Drawing.Point(228, 80)
    Me.Label104.Name = "Label104"
    Me.Label104.Size = New System.Drawing.Size(275, 36)
    Me.Label104.TabIndex = 10151
    Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'pnlSTARPAY_ON
    '
    Me.pnlSTARPAY_ON.Controls.Add(Me.Label51)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox14)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox13)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox12)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox11)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox10)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox9)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox8)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox7)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox6)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox5)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox4)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox3)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox2)
    Me.pnlSTARPAY_ON.Controls.Add(Me.CheckBox1)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay14)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay13)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay12)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay11)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay10)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay09)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay08)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay07)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay06)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay05)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay04)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay03)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay02)
    Me.pnlSTARPAY_ON.Controls.Add(Me.picStarPay01)
    Me.pnlSTARPAY_ON.Controls.Add(Me.Label105)
    Me.pnlSTARPAY_ON.Controls.Add(Me.txtSTARPAY_LISENCE)
    Me.pnlSTARPAY_ON.Controls.Add(Me.lblSTARPAY_LISENCE)
    Me.pnlSTARPAY_ON.Controls.Add(Me.btnSTARPAY_HENKOU)
    Me.pnlSTARPAY_ON.Location = New System.Drawing.Point(74, 127)
    Me.pnlSTARPAY_ON.Name = "pnlSTARPAY_ON"
    Me.pnlSTARPAY_ON.Size = New System.Drawing.Size(967, 303)
    Me.pnlSTARPAY_ON.TabIndex = 10150
    '
    'Label51
    '
    Me.Label51.AutoSize = True
    Me.Label51.BackColor = System.Drawing.Color.Transparent
    Me.Label51.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label51.ForeColor = System.Drawing.Color.Black
    Me.Label51.Location = New System.Drawing.Point(61, 53)
    Me.Label51.Name = "Label51"
    Me.Label51.Size = New System.Drawing.Size(550, 23)
    Me.Label51.TabIndex = 10182
    Me.Label51.Text = "審査の通っているブランドにチェックしてください。　決済画面に表示します。"
    Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'CheckBox14
    '
    Me.CheckBox14.AutoSize = True
    Me.CheckBox14.Location = New System.Drawing.Point(482, 136)
    Me.CheckBox14.Name = "CheckBox14"
    Me.CheckBox14.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox14.TabIndex = 10181
    Me.CheckBox14.UseVisualStyleBackColor = True
    '
    'CheckBox13
    '
    Me.CheckBox13.AutoSize = True
    Me.CheckBox13.Location = New System.Drawing.Point(482, 92)
    Me.CheckBox13.Name = "CheckBox13"
    Me.CheckBox13.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox13.TabIndex = 10180
    Me.CheckBox13.UseVisualStyleBackColor = True
    '
    'CheckBox12
    '
    Me.CheckBox12.AutoSize = True
    Me.CheckBox12.Location = New System.Drawing.Point(342, 224)
    Me.CheckBox12.Name = "CheckBox12"
    Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox12.TabIndex = 10179
    Me.CheckBox12.UseVisualStyleBackColor = True
    '
    'CheckBox11
    '
    Me.CheckBox11.AutoSize = True
    Me.CheckBox11.Location = New System.Drawing.Point(342, 180)
    Me.CheckBox11.Name = "CheckBox11"
    Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox11.TabIndex = 10178
    Me.CheckBox11.UseVisualStyleBackColor = True
    '
    'CheckBox10
    '
    Me.CheckBox10.AutoSize = True
    Me.CheckBox10.Location = New System.Drawing.Point(342, 136)
    Me.CheckBox10.Name = "CheckBox10"
    Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox10.TabIndex = 10177
    Me.CheckBox10.UseVisualStyleBackColor = True
    '
    'CheckBox9
    '
    Me.CheckBox9.AutoSize = True
    Me.CheckBox9.Location = New System.Drawing.Point(342, 92)
    Me.CheckBox9.Name = "CheckBox9"
    Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox9.TabIndex = 10176
    Me.CheckBox9.UseVisualStyleBackColor = True
    '
    'CheckBox8
    '
    Me.CheckBox8.AutoSize = True
    Me.CheckBox8.Location = New System.Drawing.Point(202, 224)
    Me.CheckBox8.Name = "CheckBox8"
    Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox8.TabIndex = 10175
    Me.CheckBox8.UseVisualStyleBackColor = True
    '
    'CheckBox7
    '
    Me.CheckBox7.AutoSize = True
    Me.CheckBox7.Location = New System.Drawing.Point(202, 180)
    Me.CheckBox7.Name = "CheckBox7"
    Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox7.TabIndex = 10174
    Me.CheckBox7.UseVisualStyleBackColor = True
    '
    'CheckBox6
    '
    Me.CheckBox6.AutoSize = True
    Me.CheckBox6.Location = New System.Drawing.Point(202, 136)
    Me.CheckBox6.Name = "CheckBox6"
    Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox6.TabIndex = 10173
    Me.CheckBox6.UseVisualStyleBackColor = True
    '
    'CheckBox5
    '
    Me.CheckBox5.AutoSize = True
    Me.CheckBox5.Location = New System.Drawing.Point(202, 92)
    Me.CheckBox5.Name = "CheckBox5"
    Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox5.TabIndex = 10172
    Me.CheckBox5.UseVisualStyleBackColor = True
    '
    'CheckBox4
    '
    Me.CheckBox4.AutoSize = True
    Me.CheckBox4.Location = New System.Drawing.Point(62, 224)
    Me.CheckBox4.Name = "CheckBox4"
    Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox4.TabIndex = 10171
    Me.CheckBox4.UseVisualStyleBackColor = True
    '
    'CheckBox3
    '
    Me.CheckBox3.AutoSize = True
    Me.CheckBox3.Location = New System.Drawing.Point(62, 180)
    Me.CheckBox3.Name = "CheckBox3"
    Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox3.TabIndex = 10170
    Me.CheckBox3.UseVisualStyleBackColor = True
    '
    'CheckBox2
    '
    Me.CheckBox2.AutoSize = True
    Me.CheckBox2.Location = New System.Drawing.Point(62, 136)
    Me.CheckBox2.Name = "CheckBox2"
    Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox2.TabIndex = 10169
    Me.CheckBox2.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Location = New System.Drawing.Point(62, 92)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
    Me.CheckBox1.TabIndex = 10168
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'picStarPay14
    '
    Me.picStarPay14.Image = CType(resources.GetObject("picStarPay14.Image"), System.Drawing.Image)
    Me.picStarPay14.Location = New System.Drawing.Point(499, 136)
    Me.picStarPay14.Name = "picStarPay14"
    Me.picStarPay14.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay14.TabIndex = 10164
    Me.picStarPay14.TabStop = False
    '
    'picStarPay13
    '
    Me.picStarPay13.Image = CType(resources.GetObject("picStarPay13.Image"), System.Drawing.Image)
    Me.picStarPay13.Location = New System.Drawing.Point(499, 92)
    Me.picStarPay13.Name = "picStarPay13"
    Me.picStarPay13.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay13.TabIndex = 10167
    Me.picStarPay13.TabStop = False
    '
    'picStarPay12
    '
    Me.picStarPay12.Image = CType(resources.GetObject("picStarPay12.Image"), System.Drawing.Image)
    Me.picStarPay12.Location = New System.Drawing.Point(359, 224)
    Me.picStarPay12.Name = "picStarPay12"
    Me.picStarPay12.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay12.TabIndex = 10166
    Me.picStarPay12.TabStop = False
    '
    'picStarPay11
    '
    Me.picStarPay11.Image = CType(resources.GetObject("picStarPay11.Image"), System.Drawing.Image)
    Me.picStarPay11.Location = New System.Drawing.Point(359, 180)
    Me.picStarPay11.Name = "picStarPay11"
    Me.picStarPay11.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay11.TabIndex = 10165
    Me.picStarPay11.TabStop = False
    '
    'picStarPay10
    '
    Me.picStarPay10.Image = CType(resources.GetObject("picStarPay10.Image"), System.Drawing.Image)
    Me.picStarPay10.Location = New System.Drawing.Point(359, 136)
    Me.picStarPay10.Name = "picStarPay10"
    Me.picStarPay10.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay10.TabIndex = 10159
    Me.picStarPay10.TabStop = False
    '
    'picStarPay09
    '
    Me.picStarPay09.Image = CType(resources.GetObject("picStarPay09.Image"), System.Drawing.Image)
    Me.picStarPay09.Location = New System.Drawing.Point(359, 92)
    Me.picStarPay09.Name = "picStarPay09"
    Me.picStarPay09.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay09.TabIndex = 10163
    Me.picStarPay09.TabStop = False
    '
    'picStarPay08
    '
    Me.picStarPay08.Image = CType(resources.GetObject("picStarPay08.Image"), System.Drawing.Image)
    Me.picStarPay08.Location = New System.Drawing.Point(219, 224)
    Me.picStarPay08.Name = "picStarPay08"
    Me.picStarPay08.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay08.TabIndex = 10162
    Me.picStarPay08.TabStop = False
    '
    'picStarPay07
    '
    Me.picStarPay07.Image = CType(resources.GetObject("picStarPay07.Image"), System.Drawing.Image)
    Me.picStarPay07.Location = New System.Drawing.Point(219, 180)
    Me.picStarPay07.Name = "picStarPay07"
    Me.picStarPay07.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay07.TabIndex = 10161
    Me.picStarPay07.TabStop = False
    '
    'picStarPay06
    '
    Me.picStarPay06.Image = CType(resources.GetObject("picStarPay06.Image"), System.Drawing.Image)
    Me.picStarPay06.Location = New System.Drawing.Point(219, 136)
    Me.picStarPay06.Name = "picStarPay06"
    Me.picStarPay06.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay06.TabIndex = 10160
    Me.picStarPay06.TabStop = False
    '
    'picStarPay05
    '
    Me.picStarPay05.Image = CType(resources.GetObject("picStarPay05.Image"), System.Drawing.Image)
    Me.picStarPay05.Location = New System.Drawing.Point(219, 92)
    Me.picStarPay05.Name = "picStarPay05"
    Me.picStarPay05.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay05.TabIndex = 10154
    Me.picStarPay05.TabStop = False
    '
    'picStarPay04
    '
    Me.picStarPay04.Image = CType(resources.GetObject("picStarPay04.Image"), System.Drawing.Image)
    Me.picStarPay04.Location = New System.Drawing.Point(79, 224)
    Me.picStarPay04.Name = "picStarPay04"
    Me.picStarPay04.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay04.TabIndex = 10158
    Me.picStarPay04.TabStop = False
    '
    'picStarPay03
    '
    Me.picStarPay03.Image = CType(resources.GetObject("picStarPay03.Image"), System.Drawing.Image)
    Me.picStarPay03.Location = New System.Drawing.Point(79, 180)
    Me.picStarPay03.Name = "picStarPay03"
    Me.picStarPay03.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay03.TabIndex = 10157
    Me.picStarPay03.TabStop = False
    '
    'picStarPay02
    '
    Me.picStarPay02.Image = CType(resources.GetObject("picStarPay02.Image"), System.Drawing.Image)
    Me.picStarPay02.Location = New System.Drawing.Point(79, 136)
    Me.picStarPay02.Name = "picStarPay02"
    Me.picStarPay02.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay02.TabIndex = 10156
    Me.picStarPay02.TabStop = False
    '
    'picStarPay01
    '
    Me.picStarPay01.Image = CType(resources.GetObject("picStarPay01.Image"), System.Drawing.Image)
    Me.picStarPay01.Location = New System.Drawing.Point(79, 92)
    Me.picStarPay01.Name = "picStarPay01"
    Me.picStarPay01.Size = New System.Drawing.Size(100, 38)
    Me.picStarPay01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStarPay01.TabIndex = 10155
    Me.picStarPay01.TabStop = False
    '
    'Label105
    '
    Me.Label105.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label105.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label105.ForeColor = System.Drawing.Color.Black
    Me.Label105.Location = New System.Drawing.Point(16, 0)
    Me.Label105.Name = "Label105"
    Me.Label105.Size = New System.Drawing.Size(135, 36)
    Me.Label105.TabIndex = 10152
    Me.Label105.Text = "ライセンス番号"
    Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSTARPAY_LISENCE
    '
    Me.txtSTARPAY_LISENCE.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSTARPAY_LISENCE.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSTARPAY_LISENCE.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtSTARPAY_LISENCE.Location = New System.Drawing.Point(158, 10)
    Me.txtSTARPAY_LISENCE.MaxLength = 100
    Me.txtSTARPAY_LISENCE.Name = "txtSTARPAY_LISENCE"
    Me.txtSTARPAY_LISENCE.Size = New System.Drawing.Size(261, 16)
    Me.txtSTARPAY_LISENCE.TabIndex = 10151
    '
    'lblSTARPAY_LISENCE
    '
    Me.lblSTARPAY_LISENCE.BackColor = System.Drawing.Color.White
    Me.lblSTARPAY_LISENCE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblSTARPAY_LISENCE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblSTARPAY_LISENCE.ForeColor = System.Drawing.Color.Black
    Me.lblSTARPAY_LISENCE.Location = New System.Drawing.Point(154, 0)
    Me.lblSTARPAY_LISENCE.Name = "lblSTARPAY_LISENCE"
    Me.lblSTARPAY_LISENCE.Size = New System.Drawing.Size(275, 36)
    Me.lblSTARPAY_LISENCE.TabIndex = 10153
    Me.lblSTARPAY_LISENCE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnSTARPAY_HENKOU
    '
    Me.btnSTARPAY_HENKOU.BackColor = System.Drawing.Color.DarkSlateGray
    Me.btnSTARPAY_HENKOU.ForeColor = System.Drawing.Color.White
    Me.btnSTARPAY_HENKOU.Location = New System.Drawing.Point(460, 4)
    Me.btnSTARPAY_HENKOU.Name = "btnSTARPAY_HENKOU"
    Me.btnSTARPAY_HENKOU.Size = New System.Drawing.Size(97, 29)
    Me.btnSTARPAY_HENKOU.TabIndex = 66
    Me.btnSTARPAY_HENKOU.Text = "変更する"
    Me.btnSTARPAY_HENKOU.UseVisualStyleBackColor = False
    '
    'Label102
    '
    Me.Label102.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label102.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label102.ForeColor = System.Drawing.Color.Black
    Me.Label102.Location = New System.Drawing.Point(90, 80)
    Me.Label102.Name = "Label102"
    Me.Label102.Size = New System.Drawing.Size(135, 36)
    Me.Label102.TabIndex = 10149
    Me.Label102.Text = "QRコード決済"
    Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label103
    '
    Me.Label103.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Label103.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label103.ForeColor = System.Drawing.Color.White
    Me.Label103.Location = New System.Drawing.Point(70, 30)
    Me.Label103.Name = "Label103"
    Me.Label103.Size = New System.Drawing.Size(370, 28)
    Me.Label103.TabIndex = 10148
    Me.Label103.Text = "QRｺｰﾄﾞ決済（StarPay）設定"
    Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.pnlFUKURO)
    Me.TabPage2.Controls.Add(Me.radFUKURO_ON)
    Me.TabPage2.Controls.Add(Me.radFUKURO_OFF)
    Me.TabPage2.Controls.Add(Me.Label243)
    Me.TabPage2.Controls.Add(Me.Label244)
    Me.TabPage2.Controls.Add(Me.Label197)
    Me.TabPage2.Location = New System.Drawing.Point(4, 60)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Size = New System.Drawing.Size(1332, 485)
    Me.TabPage2.TabIndex = 21
    Me.TabPage2.Text = "■レジ袋"
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'pnlFUKURO
    '
    Me.pnlFUKURO.Controls.Add(Me.Label270)
    Me.pnlFUKURO.Controls.Add(Me.radFUKURES_ON)
    Me.pnlFUKURO.Controls.Add(Me.radFUKURES_OFF)
    Me.pnlFUKURO.Controls.Add(Me.Label268)
    Me.pnlFUKURO.Controls.Add(Me.Label269)
    Me.pnlFUKURO.Controls.Add(Me.lblFUKURO_BUMON)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_BUMON)
    Me.pnlFUKURO.Controls.Add(Me.Label248)
    Me.pnlFUKURO.Controls.Add(Me.Label247)
    Me.pnlFUKURO.Controls.Add(Me.Label246)
    Me.pnlFUKURO.Controls.Add(Me.Label245)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_NAME3)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_NAME4)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_NAME2)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_NAME1)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_TANKA3)
    Me.pnlFUKURO.Controls.Add(Me.Label256)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_TANKA4)
    Me.pnlFUKURO.Controls.Add(Me.Label257)
    Me.pnlFUKURO.Controls.Add(Me.Label258)
    Me.pnlFUKURO.Controls.Add(Me.Label259)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_TANKA2)
    Me.pnlFUKURO.Controls.Add(Me.txtFUKURO_TANKA1)
    Me.pnlFUKURO.Location = New System.Drawing.Point(74, 122)
    Me.pnlFUKURO.Name = "pnlFUKURO"
    Me.pnlFUKURO.Size = New System.Drawing.Size(967, 304)
    Me.pnlFUKURO.TabIndex = 93
    '
    'Label270
    '
    Me.Label270.BackColor = System.Drawing.Color.Transparent
    Me.Label270.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label270.ForeColor = System.Drawing.Color.Black
    Me.Label270.Location = New System.Drawing.Point(435, 226)
    Me.Label270.Name = "Label270"
    Me.Label270.Size = New System.Drawing.Size(474, 38)
    Me.Label270.TabIndex = 97
    Me.Label270.Text = "調剤負担金１件のときは　規定値ではレシートを印刷しません。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "左の項目は　調剤負担金１件とレジ袋のとき　レシート印刷の有無を設定します。"
    Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'radFUKURES_ON
    '
    Me.radFUKURES_ON.AutoSize = True
    Me.radFUKURES_ON.Location = New System.Drawing.Point(319, 236)
    Me.radFUKURES_ON.Name = "radFUKURES_ON"
    Me.radFUKURES_ON.Size = New System.Drawing.Size(58, 27)
    Me.radFUKURES_ON.TabIndex = 96
    Me.radFUKURES_ON.TabStop = True
    Me.radFUKURES_ON.Text = "する"
    Me.radFUKURES_ON.UseVisualStyleBackColor = True
    '
    'radFUKURES_OFF
    '
    Me.radFUKURES_OFF.AutoSize = True
    Me.radFUKURES_OFF.Location = New System.Drawing.Point(229, 236)
    Me.radFUKURES_OFF.Name = "radFUKURES_OFF"
    Me.radFUKURES_OFF.Size = New System.Drawing.Size(73, 27)
    Me.radFUKURES_OFF.TabIndex = 95
    Me.radFUKURES_OFF.TabStop = True
    Me.radFUKURES_OFF.Text = "しない"
    Me.radFUKURES_OFF.UseVisualStyleBackColor = True
    '
    'Label268
    '
    Me.Label268.BackColor = System.Drawing.Color.White
    Me.Label268.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label268.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label268.ForeColor = System.Drawing.Color.Black
    Me.Label268.Location = New System.Drawing.Point(194, 229)
    Me.Label268.Name = "Label268"
    Me.Label268.Size = New System.Drawing.Size(222, 36)
    Me.Label268.TabIndex = 94
    Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label269
    '
    Me.Label269.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label269.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label269.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label269.ForeColor = System.Drawing.Color.Black
    Me.Label269.Location = New System.Drawing.Point(16, 229)
    Me.Label269.Name = "Label269"
    Me.Label269.Size = New System.Drawing.Size(175, 36)
    Me.Label269.TabIndex = 93
    Me.Label269.Text = "レジ袋レシート印刷"
    Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblFUKURO_BUMON
    '
    Me.lblFUKURO_BUMON.BackColor = System.Drawing.Color.Transparent
    Me.lblFUKURO_BUMON.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblFUKURO_BUMON.ForeColor = System.Drawing.Color.Black
    Me.lblFUKURO_BUMON.Location = New System.Drawing.Point(266, 0)
    Me.lblFUKURO_BUMON.Name = "lblFUKURO_BUMON"
    Me.lblFUKURO_BUMON.Size = New System.Drawing.Size(175, 30)
    Me.lblFUKURO_BUMON.TabIndex = 87
    Me.lblFUKURO_BUMON.Text = "漢漢漢漢漢漢漢漢漢漢"
    Me.lblFUKURO_BUMON.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtFUKURO_BUMON
    '
    Me.txtFUKURO_BUMON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_BUMON.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_BUMON.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtFUKURO_BUMON.Location = New System.Drawing.Point(194, 0)
    Me.txtFUKURO_BUMON.MaxLength = 3
    Me.txtFUKURO_BUMON.Name = "txtFUKURO_BUMON"
    Me.txtFUKURO_BUMON.Size = New System.Drawing.Size(66, 31)
    Me.txtFUKURO_BUMON.TabIndex = 86
    Me.txtFUKURO_BUMON.Text = "1"
    Me.txtFUKURO_BUMON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label248
    '
    Me.Label248.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label248.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label248.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label248.ForeColor = System.Drawing.Color.Black
    Me.Label248.Location = New System.Drawing.Point(16, 0)
    Me.Label248.Name = "Label248"
    Me.Label248.Size = New System.Drawing.Size(175, 30)
    Me.Label248.TabIndex = 85
    Me.Label248.Text = "レジ袋　売上部門"
    Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label247
    '
    Me.Label247.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label247.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label247.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label247.ForeColor = System.Drawing.Color.Black
    Me.Label247.Location = New System.Drawing.Point(16, 46)
    Me.Label247.Name = "Label247"
    Me.Label247.Size = New System.Drawing.Size(48, 30)
    Me.Label247.TabIndex = 84
    Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label246
    '
    Me.Label246.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label246.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label246.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label246.ForeColor = System.Drawing.Color.Black
    Me.Label246.Location = New System.Drawing.Point(194, 46)
    Me.Label246.Name = "Label246"
    Me.Label246.Size = New System.Drawing.Size(66, 30)
    Me.Label246.TabIndex = 83
    Me.Label246.Text = "金額"
    Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label245
    '
    Me.Label245.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label245.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label245.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label245.ForeColor = System.Drawing.Color.Black
    Me.Label245.Location = New System.Drawing.Point(68, 46)
    Me.Label245.Name = "Label245"
    Me.Label245.Size = New System.Drawing.Size(123, 30)
    Me.Label245.TabIndex = 82
    Me.Label245.Text = "ボタン表示名"
    Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtFUKURO_NAME3
    '
    Me.txtFUKURO_NAME3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_NAME3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_NAME3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txtFUKURO_NAME3.Location = New System.Drawing.Point(68, 150)
    Me.txtFUKURO_NAME3.MaxLength = 8
    Me.txtFUKURO_NAME3.Name = "txtFUKURO_NAME3"
    Me.txtFUKURO_NAME3.Size = New System.Drawing.Size(123, 31)
    Me.txtFUKURO_NAME3.TabIndex = 81
    Me.txtFUKURO_NAME3.Text = "レジ袋 大"
    '
    'txtFUKURO_NAME4
    '
    Me.txtFUKURO_NAME4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_NAME4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_NAME4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txtFUKURO_NAME4.Location = New System.Drawing.Point(68, 185)
    Me.txtFUKURO_NAME4.MaxLength = 8
    Me.txtFUKURO_NAME4.Name = "txtFUKURO_NAME4"
    Me.txtFUKURO_NAME4.Size = New System.Drawing.Size(123, 31)
    Me.txtFUKURO_NAME4.TabIndex = 80
    Me.txtFUKURO_NAME4.Text = "レジ袋 特大"
    '
    'txtFUKURO_NAME2
    '
    Me.txtFUKURO_NAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_NAME2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_NAME2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txtFUKURO_NAME2.Location = New System.Drawing.Point(68, 115)
    Me.txtFUKURO_NAME2.MaxLength = 8
    Me.txtFUKURO_NAME2.Name = "txtFUKURO_NAME2"
    Me.txtFUKURO_NAME2.Size = New System.Drawing.Size(123, 31)
    Me.txtFUKURO_NAME2.TabIndex = 79
    Me.txtFUKURO_NAME2.Text = "レジ袋 中"
    '
    'txtFUKURO_NAME1
    '
    Me.txtFUKURO_NAME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_NAME1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_NAME1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txtFUKURO_NAME1.Location = New System.Drawing.Point(68, 80)
    Me.txtFUKURO_NAME1.MaxLength = 8
    Me.txtFUKURO_NAME1.Name = "txtFUKURO_NAME1"
    Me.txtFUKURO_NAME1.Size = New System.Drawing.Size(123, 31)
    Me.txtFUKURO_NAME1.TabIndex = 78
    Me.txtFUKURO_NAME1.Text = "レジ袋 小"
    '
    'txtFUKURO_TANKA3
    '
    Me.txtFUKURO_TANKA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_TANKA3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_TANKA3.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtFUKURO_TANKA3.Location = New System.Drawing.Point(194, 150)
    Me.txtFUKURO_TANKA3.MaxLength = 5
    Me.txtFUKURO_TANKA3.Name = "txtFUKURO_TANKA3"
    Me.txtFUKURO_TANKA3.Size = New System.Drawing.Size(66, 31)
    Me.txtFUKURO_TANKA3.TabIndex = 77
    Me.txtFUKURO_TANKA3.Text = "5"
    Me.txtFUKURO_TANKA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label256
    '
    Me.Label256.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label256.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label256.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label256.ForeColor = System.Drawing.Color.Black
    Me.Label256.Location = New System.Drawing.Point(16, 185)
    Me.Label256.Name = "Label256"
    Me.Label256.Size = New System.Drawing.Size(48, 30)
    Me.Label256.TabIndex = 70
    Me.Label256.Text = "４"
    Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtFUKURO_TANKA4
    '
    Me.txtFUKURO_TANKA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_TANKA4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_TANKA4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtFUKURO_TANKA4.Location = New System.Drawing.Point(194, 185)
    Me.txtFUKURO_TANKA4.MaxLength = 5
    Me.txtFUKURO_TANKA4.Name = "txtFUKURO_TANKA4"
    Me.txtFUKURO_TANKA4.Size = New System.Drawing.Size(66, 31)
    Me.txtFUKURO_TANKA4.TabIndex = 69
    Me.txtFUKURO_TANKA4.Text = "1"
    Me.txtFUKURO_TANKA4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label257
    '
    Me.Label257.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label257.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label257.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label257.ForeColor = System.Drawing.Color.Black
    Me.Label257.Location = New System.Drawing.Point(16, 150)
    Me.Label257.Name = "Label257"
    Me.Label257.Size = New System.Drawing.Size(48, 30)
    Me.Label257.TabIndex = 68
    Me.Label257.Text = "３"
    Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label258
    '
    Me.Label258.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label258.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label258.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label258.ForeColor = System.Drawing.Color.Black
    Me.Label258.Location = New System.Drawing.Point(16, 115)
    Me.Label258.Name = "Label258"
    Me.Label258.Size = New System.Drawing.Size(48, 30)
    Me.Label258.TabIndex = 66
    Me.Label258.Text = "２"
    Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label259
    '
    Me.Label259.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label259.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label259.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label259.ForeColor = System.Drawing.Color.Black
    Me.Label259.Location = New System.Drawing.Point(16, 80)
    Me.Label259.Name = "Label259"
    Me.Label259.Size = New System.Drawing.Size(48, 30)
    Me.Label259.TabIndex = 65
    Me.Label259.Text = "１"
    Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtFUKURO_TANKA2
    '
    Me.txtFUKURO_TANKA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_TANKA2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_TANKA2.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtFUKURO_TANKA2.Location = New System.Drawing.Point(194, 115)
    Me.txtFUKURO_TANKA2.MaxLength = 5
    Me.txtFUKURO_TANKA2.Name = "txtFUKURO_TANKA2"
    Me.txtFUKURO_TANKA2.Size = New System.Drawing.Size(66, 31)
    Me.txtFUKURO_TANKA2.TabIndex = 63
    Me.txtFUKURO_TANKA2.Text = "5"
    Me.txtFUKURO_TANKA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtFUKURO_TANKA1
    '
    Me.txtFUKURO_TANKA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtFUKURO_TANKA1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtFUKURO_TANKA1.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtFUKURO_TANKA1.Location = New System.Drawing.Point(194, 80)
    Me.txtFUKURO_TANKA1.MaxLength = 5
    Me.txtFUKURO_TANKA1.Name = "txtFUKURO_TANKA1"
    Me.txtFUKURO_TANKA1.Size = New System.Drawing.Size(66, 31)
    Me.txtFUKURO_TANKA1.TabIndex = 60
    Me.txtFUKURO_TANKA1.Text = "1"
    Me.txtFUKURO_TANKA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'radFUKURO_ON
    '
    Me.radFUKURO_ON.AutoSize = True
    Me.radFUKURO_ON.Location = New System.Drawing.Point(393, 83)
    Me.radFUKURO_ON.Name = "radFUKURO_ON"
    Me.radFUKURO_ON.Size = New System.Drawing.Size(58, 27)
    Me.radFUKURO_ON.TabIndex = 92
    Me.radFUKURO_ON.TabStop = True
    Me.radFUKURO_ON.Text = "する"
    Me.radFUKURO_ON.UseVisualStyleBackColor = True
    '
    'radFUKURO_OFF
    '
    Me.radFUKURO_OFF.AutoSize = True
    Me.radFUKURO_OFF.Location = New System.Drawing.Point(303, 83)
    Me.radFUKURO_OFF.Name = "radFUKURO_OFF"
    Me.radFUKURO_OFF.Size = New System.Drawing.Size(73, 27)
    Me.radFUKURO_OFF.TabIndex = 91
    Me.radFUKURO_OFF.TabStop = True
    Me.radFUKURO_OFF.Text = "しない"
    Me.radFUKURO_OFF.UseVisualStyleBackColor = True
    '
    'Label243
    '
    Me.Label243.BackColor = System.Drawing.Color.White
    Me.Label243.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label243.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label243.ForeColor = System.Drawing.Color.Black
    Me.Label243.Location = New System.Drawing.Point(268, 76)
    Me.Label243.Name = "Label243"
    Me.Label243.Size = New System.Drawing.Size(222, 36)
    Me.Label243.TabIndex = 90
    Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label244
    '
    Me.Label244.BackColor = System.Drawing.Color.DarkSeaGreen
    Me.Label244.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label244.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label244.ForeColor = System.Drawing.Color.Black
    Me.Label244.Location = New System.Drawing.Point(90, 76)
    Me.Label244.Name = "Label244"
    Me.Label244.Size = New System.Drawing.Size(175, 36)
    Me.Label244.TabIndex = 89
    Me.Label244.Text = "画面ポップアップ"
    Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label197
    '
    Me.Label197.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Label197.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label197.ForeColor = System.Drawing.Color.White
    Me.Label197.Location = New System.Drawing.Point(70, 30)
    Me.Label197.Name = "Label197"
    Me.Label197.Size = New System.Drawing.Size(300, 28)
    Me.Label197.TabIndex = 80
    Me.Label197.Text = "レジ袋選択画面ポップアップ"
    Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'TabPage13
    '
    Me.TabPage13.Controls.Add(Me.Panel6)
    Me.TabPage13.Controls.Add(Me.Label114)
    Me.TabPage13.Controls.Add(Me.cmbSIWAKE)
    Me.TabPage13.Controls.Add(Me.Label124)
    Me.TabPage13.Location = New System.Drawing.Point(4, 60)
    Me.TabPage13.Name = "TabPage13"
    Me.TabPage13.Size = New System.Drawing.Size(1332, 485)
    Me.TabPage13.TabIndex = 17
    Me.TabPage13.Text = "■会計ソフト連携"
    Me.TabPage13.UseVisualStyleBackColor = True
    '
    'Panel6
    '
    Me.Panel6.Controls.Add(Me.Label331)
    Me.Panel6.Controls.Add(Me.txtSHIWAKE4)
    Me.Panel6.Controls.Add(Me.Label332)
    Me.Panel6.Controls.Add(Me.Label333)
    Me.Panel6.Controls.Add(Me.Label323)
    Me.Panel6.Controls.Add(Me.txtSHIWAKE2)
    Me.Panel6.Controls.Add(Me.Label324)
    Me.Panel6.Controls.Add(Me.Label325)
    Me.Panel6.Controls.Add(Me.txtSHIWAKE0)
    Me.Panel6.Controls.Add(Me.Label321)
    Me.Panel6.Controls.Add(Me.Label322)
    Me.Panel6.Controls.Add(Me.txtSHIWAKE1)
    Me.Panel6.Controls.Add(Me.Label120)
    Me.Panel6.Controls.Add(Me.Label122)
    Me.Panel6.Controls.Add(Me.Label320)
    Me.Panel6.Controls.Add(Me.txtSHIWAKE3)
    Me.Panel6.Controls.Add(Me.Label319)
    Me.Panel6.Controls.Add(Me.Label318)
    Me.Panel6.Controls.Add(Me.Button2)
    Me.Panel6.Controls.Add(Me.Label119)
    Me.Panel6.Controls.Add(Me.Button3)
    Me.Panel6.Controls.Add(Me.btnMASTER1)
    Me.Panel6.Controls.Add(Me.txtSAVE_PATH)
    Me.Panel6.Controls.Add(Me.Button1)
    Me.Panel6.Controls.Add(Me.Label118)
    Me.Panel6.Controls.Add(Me.Label116)
    Me.Panel6.Location = New System.Drawing.Point(63, 104)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(1200, 360)
    Me.Panel6.TabIndex = 10151
    '
    'Label331
    '
    Me.Label331.AutoSize = True
    Me.Label331.BackColor = System.Drawing.Color.Transparent
    Me.Label331.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label331.ForeColor = System.Drawing.Color.Black
    Me.Label331.Location = New System.Drawing.Point(199, 134)
    Me.Label331.Name = "Label331"
    Me.Label331.Size = New System.Drawing.Size(94, 23)
    Me.Label331.TabIndex = 10163
    Me.Label331.Text = "1：確定する"
    Me.Label331.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSHIWAKE4
    '
    Me.txtSHIWAKE4.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSHIWAKE4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSHIWAKE4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtSHIWAKE4.Location = New System.Drawing.Point(175, 134)
    Me.txtSHIWAKE4.MaxLength = 10
    Me.txtSHIWAKE4.Name = "txtSHIWAKE4"
    Me.txtSHIWAKE4.Size = New System.Drawing.Size(18, 24)
    Me.txtSHIWAKE4.TabIndex = 10161
    '
    'Label332
    '
    Me.Label332.BackColor = System.Drawing.Color.White
    Me.Label332.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label332.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label332.ForeColor = System.Drawing.Color.Black
    Me.Label332.Location = New System.Drawing.Point(172, 130)
    Me.Label332.Name = "Label332"
    Me.Label332.Size = New System.Drawing.Size(24, 31)
    Me.Label332.TabIndex = 10162
    Me.Label332.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label333
    '
    Me.Label333.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label333.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label333.ForeColor = System.Drawing.Color.White
    Me.Label333.Location = New System.Drawing.Point(7, 130)
    Me.Label333.Name = "Label333"
    Me.Label333.Size = New System.Drawing.Size(160, 30)
    Me.Label333.TabIndex = 10160
    Me.Label333.Text = "精算時の日次報告確定"
    Me.Label333.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label323
    '
    Me.Label323.AutoSize = True
    Me.Label323.BackColor = System.Drawing.Color.Transparent
    Me.Label323.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label323.ForeColor = System.Drawing.Color.Black
    Me.Label323.Location = New System.Drawing.Point(498, 92)
    Me.Label323.Name = "Label323"
    Me.Label323.Size = New System.Drawing.Size(94, 23)
    Me.Label323.TabIndex = 10159
    Me.Label323.Text = "1：分割する"
    Me.Label323.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSHIWAKE2
    '
    Me.txtSHIWAKE2.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSHIWAKE2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSHIWAKE2.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtSHIWAKE2.Location = New System.Drawing.Point(474, 92)
    Me.txtSHIWAKE2.MaxLength = 10
    Me.txtSHIWAKE2.Name = "txtSHIWAKE2"
    Me.txtSHIWAKE2.Size = New System.Drawing.Size(18, 24)
    Me.txtSHIWAKE2.TabIndex = 10157
    '
    'Label324
    '
    Me.Label324.BackColor = System.Drawing.Color.White
    Me.Label324.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label324.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label324.ForeColor = System.Drawing.Color.Black
    Me.Label324.Location = New System.Drawing.Point(471, 88)
    Me.Label324.Name = "Label324"
    Me.Label324.Size = New System.Drawing.Size(24, 31)
    Me.Label324.TabIndex = 10158
    Me.Label324.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label325
    '
    Me.Label325.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label325.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label325.ForeColor = System.Drawing.Color.White
    Me.Label325.Location = New System.Drawing.Point(306, 88)
    Me.Label325.Name = "Label325"
    Me.Label325.Size = New System.Drawing.Size(160, 30)
    Me.Label325.TabIndex = 10156
    Me.Label325.Text = "負担金を保健別に分割"
    Me.Label325.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSHIWAKE0
    '
    Me.txtSHIWAKE0.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSHIWAKE0.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSHIWAKE0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txtSHIWAKE0.Location = New System.Drawing.Point(474, 49)
    Me.txtSHIWAKE0.MaxLength = 10
    Me.txtSHIWAKE0.Name = "txtSHIWAKE0"
    Me.txtSHIWAKE0.Size = New System.Drawing.Size(210, 24)
    Me.txtSHIWAKE0.TabIndex = 10154
    '
    'Label321
    '
    Me.Label321.BackColor = System.Drawing.Color.White
    Me.Label321.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label321.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label321.ForeColor = System.Drawing.Color.Black
    Me.Label321.Location = New System.Drawing.Point(471, 46)
    Me.Label321.Name = "Label321"
    Me.Label321.Size = New System.Drawing.Size(215, 31)
    Me.Label321.TabIndex = 10155
    Me.Label321.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label322
    '
    Me.Label322.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label322.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label322.ForeColor = System.Drawing.Color.White
    Me.Label322.Location = New System.Drawing.Point(306, 46)
    Me.Label322.Name = "Label322"
    Me.Label322.Size = New System.Drawing.Size(160, 30)
    Me.Label322.TabIndex = 10153
    Me.Label322.Text = "部門（店舗）"
    Me.Label322.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSHIWAKE1
    '
    Me.txtSHIWAKE1.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSHIWAKE1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSHIWAKE1.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtSHIWAKE1.Location = New System.Drawing.Point(175, 49)
    Me.txtSHIWAKE1.MaxLength = 10
    Me.txtSHIWAKE1.Name = "txtSHIWAKE1"
    Me.txtSHIWAKE1.Size = New System.Drawing.Size(96, 24)
    Me.txtSHIWAKE1.TabIndex = 10147
    '
    'Label120
    '
    Me.Label120.BackColor = System.Drawing.Color.White
    Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label120.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label120.ForeColor = System.Drawing.Color.Black
    Me.Label120.Location = New System.Drawing.Point(172, 46)
    Me.Label120.Name = "Label120"
    Me.Label120.Size = New System.Drawing.Size(102, 31)
    Me.Label120.TabIndex = 10148
    Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label122
    '
    Me.Label122.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label122.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label122.ForeColor = System.Drawing.Color.White
    Me.Label122.Location = New System.Drawing.Point(7, 46)
    Me.Label122.Name = "Label122"
    Me.Label122.Size = New System.Drawing.Size(160, 30)
    Me.Label122.TabIndex = 10146
    Me.Label122.Text = "関与先コード"
    Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label320
    '
    Me.Label320.AutoSize = True
    Me.Label320.BackColor = System.Drawing.Color.Transparent
    Me.Label320.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label320.ForeColor = System.Drawing.Color.Black
    Me.Label320.Location = New System.Drawing.Point(199, 92)
    Me.Label320.Name = "Label320"
    Me.Label320.Size = New System.Drawing.Size(94, 23)
    Me.Label320.TabIndex = 10152
    Me.Label320.Text = "1：分割する"
    Me.Label320.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSHIWAKE3
    '
    Me.txtSHIWAKE3.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSHIWAKE3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSHIWAKE3.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtSHIWAKE3.Location = New System.Drawing.Point(175, 92)
    Me.txtSHIWAKE3.MaxLength = 10
    Me.txtSHIWAKE3.Name = "txtSHIWAKE3"
    Me.txtSHIWAKE3.Size = New System.Drawing.Size(18, 24)
    Me.txtSHIWAKE3.TabIndex = 10150
    '
    'Label319
    '
    Me.Label319.BackColor = System.Drawing.Color.White
    Me.Label319.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label319.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label319.ForeColor = System.Drawing.Color.Black
    Me.Label319.Location = New System.Drawing.Point(172, 88)
    Me.Label319.Name = "Label319"
    Me.Label319.Size = New System.Drawing.Size(24, 31)
    Me.Label319.TabIndex = 10151
    Me.Label319.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label318
    '
    Me.Label318.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label318.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label318.ForeColor = System.Drawing.Color.White
    Me.Label318.Location = New System.Drawing.Point(7, 88)
    Me.Label318.Name = "Label318"
    Me.Label318.Size = New System.Drawing.Size(160, 30)
    Me.Label318.TabIndex = 10149
    Me.Label318.Text = "売上返金の分割仕訳"
    Me.Label318.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Button2
    '
    Me.Button2.BackColor = System.Drawing.Color.LightGreen
    Me.Button2.Location = New System.Drawing.Point(7, 302)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(160, 37)
    Me.Button2.TabIndex = 10145
    Me.Button2.Text = "部門CSV作成"
    Me.Button2.UseVisualStyleBackColor = False
    Me.Button2.Visible = False
    '
    'Label119
    '
    Me.Label119.AutoSize = True
    Me.Label119.BackColor = System.Drawing.Color.Transparent
    Me.Label119.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label119.ForeColor = System.Drawing.Color.Black
    Me.Label119.Location = New System.Drawing.Point(178, 223)
    Me.Label119.Name = "Label119"
    Me.Label119.Size = New System.Drawing.Size(220, 23)
    Me.Label119.TabIndex = 10144
    Me.Label119.Text = "仕入先・売掛先を出力します。"
    Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.Label119.Visible = False
    '
    'Button3
    '
    Me.Button3.BackColor = System.Drawing.Color.LightGreen
    Me.Button3.Location = New System.Drawing.Point(7, 259)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(160, 37)
    Me.Button3.TabIndex = 10143
    Me.Button3.Text = "品目CSV作成"
    Me.Button3.UseVisualStyleBackColor = False
    Me.Button3.Visible = False
    '
    'btnMASTER1
    '
    Me.btnMASTER1.BackColor = System.Drawing.Color.LightGreen
    Me.btnMASTER1.Location = New System.Drawing.Point(7, 216)
    Me.btnMASTER1.Name = "btnMASTER1"
    Me.btnMASTER1.Size = New System.Drawing.Size(160, 37)
    Me.btnMASTER1.TabIndex = 10142
    Me.btnMASTER1.Text = "取引先CSV作成"
    Me.btnMASTER1.UseVisualStyleBackColor = False
    Me.btnMASTER1.Visible = False
    '
    'txtSAVE_PATH
    '
    Me.txtSAVE_PATH.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtSAVE_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txtSAVE_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txtSAVE_PATH.Location = New System.Drawing.Point(173, 10)
    Me.txtSAVE_PATH.MaxLength = 30
    Me.txtSAVE_PATH.Name = "txtSAVE_PATH"
    Me.txtSAVE_PATH.Size = New System.Drawing.Size(511, 24)
    Me.txtSAVE_PATH.TabIndex = 10139
    '
    'Button1
    '
    Me.Button1.BackColor = System.Drawing.Color.LightSteelBlue
    Me.Button1.Location = New System.Drawing.Point(690, 6)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(79, 32)
    Me.Button1.TabIndex = 10140
    Me.Button1.Text = "検索"
    Me.Button1.UseVisualStyleBackColor = False
    '
    'Label118
    '
    Me.Label118.BackColor = System.Drawing.Color.White
    Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label118.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label118.ForeColor = System.Drawing.Color.Black
    Me.Label118.Location = New System.Drawing.Point(172, 6)
    Me.Label118.Name = "Label118"
    Me.Label118.Size = New System.Drawing.Size(514, 31)
    Me.Label118.TabIndex = 10141
    Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label116
    '
    Me.Label116.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label116.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label116.ForeColor = System.Drawing.Color.White
    Me.Label116.Location = New System.Drawing.Point(7, 6)
    Me.Label116.Name = "Label116"
    Me.Label116.Size = New System.Drawing.Size(160, 30)
    Me.Label116.TabIndex = 97
    Me.Label116.Text = "データ出力先フォルダ"
    Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label114
    '
    Me.Label114.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Label114.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label114.ForeColor = System.Drawing.Color.White
    Me.Label114.Location = New System.Drawing.Point(70, 30)
    Me.Label114.Name = "Label114"
    Me.Label114.Size = New System.Drawing.Size(300, 28)
    Me.Label114.TabIndex = 96
    Me.Label114.Text = "会計ソフト連携"
    Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
  End Sub
End Class
