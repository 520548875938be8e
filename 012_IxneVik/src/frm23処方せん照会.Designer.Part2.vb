Partial Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm23処方せん照会))
        Me.lblHOKEN8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN8.Location = New System.Drawing.Point(412, 405)
        Me.lblHOKEN8.Name = "lblHOKEN8"
        Me.lblHOKEN8.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN8.TabIndex = 10204
        Me.lblHOKEN8.Text = "社保"
        Me.lblHOKEN8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN9
        '
        Me.lblHOKEN9.BackColor = System.Drawing.Color.White
        Me.lblHOKEN9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN9.Location = New System.Drawing.Point(412, 459)
        Me.lblHOKEN9.Name = "lblHOKEN9"
        Me.lblHOKEN9.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN9.TabIndex = 10203
        Me.lblHOKEN9.Text = "社保"
        Me.lblHOKEN9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN10
        '
        Me.lblHOKEN10.BackColor = System.Drawing.Color.White
        Me.lblHOKEN10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN10.Location = New System.Drawing.Point(412, 513)
        Me.lblHOKEN10.Name = "lblHOKEN10"
        Me.lblHOKEN10.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN10.TabIndex = 10202
        Me.lblHOKEN10.Text = "社保"
        Me.lblHOKEN10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMEMO10
        '
        Me.pnlMEMO10.Controls.Add(Me.picMEMO10)
        Me.pnlMEMO10.Location = New System.Drawing.Point(947, 517)
        Me.pnlMEMO10.Name = "pnlMEMO10"
        Me.pnlMEMO10.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO10.TabIndex = 4006
        '
        'picMEMO10
        '
        Me.picMEMO10.Image = CType(resources.GetObject("picMEMO10.Image"), System.Drawing.Image)
        Me.picMEMO10.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO10.Name = "picMEMO10"
        Me.picMEMO10.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO10.TabIndex = 1
        Me.picMEMO10.TabStop = False
        '
        'pnlMEMO9
        '
        Me.pnlMEMO9.Controls.Add(Me.picMEMO9)
        Me.pnlMEMO9.Location = New System.Drawing.Point(947, 463)
        Me.pnlMEMO9.Name = "pnlMEMO9"
        Me.pnlMEMO9.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO9.TabIndex = 4006
        '
        'picMEMO9
        '
        Me.picMEMO9.Image = CType(resources.GetObject("picMEMO9.Image"), System.Drawing.Image)
        Me.picMEMO9.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO9.Name = "picMEMO9"
        Me.picMEMO9.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO9.TabIndex = 1
        Me.picMEMO9.TabStop = False
        '
        'pnlMEMO8
        '
        Me.pnlMEMO8.Controls.Add(Me.picMEMO8)
        Me.pnlMEMO8.Location = New System.Drawing.Point(947, 409)
        Me.pnlMEMO8.Name = "pnlMEMO8"
        Me.pnlMEMO8.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO8.TabIndex = 4006
        '
        'picMEMO8
        '
        Me.picMEMO8.Image = CType(resources.GetObject("picMEMO8.Image"), System.Drawing.Image)
        Me.picMEMO8.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO8.Name = "picMEMO8"
        Me.picMEMO8.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO8.TabIndex = 1
        Me.picMEMO8.TabStop = False
        '
        'pnlMEMO7
        '
        Me.pnlMEMO7.Controls.Add(Me.picMEMO7)
        Me.pnlMEMO7.Location = New System.Drawing.Point(947, 355)
        Me.pnlMEMO7.Name = "pnlMEMO7"
        Me.pnlMEMO7.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO7.TabIndex = 4006
        '
        'picMEMO7
        '
        Me.picMEMO7.Image = CType(resources.GetObject("picMEMO7.Image"), System.Drawing.Image)
        Me.picMEMO7.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO7.Name = "picMEMO7"
        Me.picMEMO7.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO7.TabIndex = 1
        Me.picMEMO7.TabStop = False
        '
        'pnlMEMO6
        '
        Me.pnlMEMO6.Controls.Add(Me.picMEMO6)
        Me.pnlMEMO6.Location = New System.Drawing.Point(947, 301)
        Me.pnlMEMO6.Name = "pnlMEMO6"
        Me.pnlMEMO6.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO6.TabIndex = 4006
        '
        'picMEMO6
        '
        Me.picMEMO6.Image = CType(resources.GetObject("picMEMO6.Image"), System.Drawing.Image)
        Me.picMEMO6.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO6.Name = "picMEMO6"
        Me.picMEMO6.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO6.TabIndex = 1
        Me.picMEMO6.TabStop = False
        '
        'pnlMEMO5
        '
        Me.pnlMEMO5.Controls.Add(Me.picMEMO5)
        Me.pnlMEMO5.Location = New System.Drawing.Point(947, 247)
        Me.pnlMEMO5.Name = "pnlMEMO5"
        Me.pnlMEMO5.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO5.TabIndex = 4006
        '
        'picMEMO5
        '
        Me.picMEMO5.Image = CType(resources.GetObject("picMEMO5.Image"), System.Drawing.Image)
        Me.picMEMO5.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO5.Name = "picMEMO5"
        Me.picMEMO5.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO5.TabIndex = 1
        Me.picMEMO5.TabStop = False
        '
        'pnlMEMO4
        '
        Me.pnlMEMO4.Controls.Add(Me.picMEMO4)
        Me.pnlMEMO4.Location = New System.Drawing.Point(947, 193)
        Me.pnlMEMO4.Name = "pnlMEMO4"
        Me.pnlMEMO4.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO4.TabIndex = 4006
        '
        'picMEMO4
        '
        Me.picMEMO4.Image = CType(resources.GetObject("picMEMO4.Image"), System.Drawing.Image)
        Me.picMEMO4.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO4.Name = "picMEMO4"
        Me.picMEMO4.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO4.TabIndex = 1
        Me.picMEMO4.TabStop = False
        '
        'pnlMEMO3
        '
        Me.pnlMEMO3.Controls.Add(Me.picMEMO3)
        Me.pnlMEMO3.Location = New System.Drawing.Point(947, 139)
        Me.pnlMEMO3.Name = "pnlMEMO3"
        Me.pnlMEMO3.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO3.TabIndex = 4005
        '
        'picMEMO3
        '
        Me.picMEMO3.Image = CType(resources.GetObject("picMEMO3.Image"), System.Drawing.Image)
        Me.picMEMO3.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO3.Name = "picMEMO3"
        Me.picMEMO3.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO3.TabIndex = 1
        Me.picMEMO3.TabStop = False
        '
        'pnlMEMO2
        '
        Me.pnlMEMO2.Controls.Add(Me.picMEMO2)
        Me.pnlMEMO2.Location = New System.Drawing.Point(947, 85)
        Me.pnlMEMO2.Name = "pnlMEMO2"
        Me.pnlMEMO2.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO2.TabIndex = 4004
        '
        'picMEMO2
        '
        Me.picMEMO2.Image = CType(resources.GetObject("picMEMO2.Image"), System.Drawing.Image)
        Me.picMEMO2.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO2.Name = "picMEMO2"
        Me.picMEMO2.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO2.TabIndex = 1
        Me.picMEMO2.TabStop = False
        '
        'pnlMEMO1
        '
        Me.pnlMEMO1.Controls.Add(Me.picMEMO1)
        Me.pnlMEMO1.Location = New System.Drawing.Point(947, 32)
        Me.pnlMEMO1.Name = "pnlMEMO1"
        Me.pnlMEMO1.Size = New System.Drawing.Size(30, 30)
        Me.pnlMEMO1.TabIndex = 4003
        '
        'picMEMO1
        '
        Me.picMEMO1.Image = CType(resources.GetObject("picMEMO1.Image"), System.Drawing.Image)
        Me.picMEMO1.Location = New System.Drawing.Point(0, 0)
        Me.picMEMO1.Name = "picMEMO1"
        Me.picMEMO1.Size = New System.Drawing.Size(30, 30)
        Me.picMEMO1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEMO1.TabIndex = 0
        Me.picMEMO1.TabStop = False
        '
        'pnlTECYO10
        '
        Me.pnlTECYO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO10.Controls.Add(Me.lblSANT10)
        Me.pnlTECYO10.Controls.Add(Me.picTECYO10)
        Me.pnlTECYO10.Location = New System.Drawing.Point(833, 511)
        Me.pnlTECYO10.Name = "pnlTECYO10"
        Me.pnlTECYO10.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO10.TabIndex = 4001
        '
        'lblSANT10
        '
        Me.lblSANT10.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT10.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT10.Name = "lblSANT10"
        Me.lblSANT10.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT10.TabIndex = 3984
        Me.lblSANT10.Text = "+99"
        Me.lblSANT10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO10
        '
        Me.picTECYO10.Image = CType(resources.GetObject("picTECYO10.Image"), System.Drawing.Image)
        Me.picTECYO10.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO10.Name = "picTECYO10"
        Me.picTECYO10.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO10.TabIndex = 3982
        Me.picTECYO10.TabStop = False
        '
        'pnlTECYO9
        '
        Me.pnlTECYO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO9.Controls.Add(Me.lblSANT9)
        Me.pnlTECYO9.Controls.Add(Me.picTECYO9)
        Me.pnlTECYO9.Location = New System.Drawing.Point(833, 457)
        Me.pnlTECYO9.Name = "pnlTECYO9"
        Me.pnlTECYO9.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO9.TabIndex = 4000
        '
        'lblSANT9
        '
        Me.lblSANT9.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT9.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT9.Name = "lblSANT9"
        Me.lblSANT9.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT9.TabIndex = 3984
        Me.lblSANT9.Text = "+99"
        Me.lblSANT9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO9
        '
        Me.picTECYO9.Image = CType(resources.GetObject("picTECYO9.Image"), System.Drawing.Image)
        Me.picTECYO9.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO9.Name = "picTECYO9"
        Me.picTECYO9.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO9.TabIndex = 3982
        Me.picTECYO9.TabStop = False
        '
        'pnlTECYO8
        '
        Me.pnlTECYO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO8.Controls.Add(Me.lblSANT8)
        Me.pnlTECYO8.Controls.Add(Me.picTECYO8)
        Me.pnlTECYO8.Location = New System.Drawing.Point(833, 403)
        Me.pnlTECYO8.Name = "pnlTECYO8"
        Me.pnlTECYO8.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO8.TabIndex = 3999
        '
        'lblSANT8
        '
        Me.lblSANT8.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT8.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT8.Name = "lblSANT8"
        Me.lblSANT8.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT8.TabIndex = 3984
        Me.lblSANT8.Text = "+99"
        Me.lblSANT8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO8
        '
        Me.picTECYO8.Image = CType(resources.GetObject("picTECYO8.Image"), System.Drawing.Image)
        Me.picTECYO8.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO8.Name = "picTECYO8"
        Me.picTECYO8.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO8.TabIndex = 3982
        Me.picTECYO8.TabStop = False
        '
        'pnlTECYO7
        '
        Me.pnlTECYO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO7.Controls.Add(Me.lblSANT7)
        Me.pnlTECYO7.Controls.Add(Me.picTECYO7)
        Me.pnlTECYO7.Location = New System.Drawing.Point(833, 349)
        Me.pnlTECYO7.Name = "pnlTECYO7"
        Me.pnlTECYO7.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO7.TabIndex = 3998
        '
        'lblSANT7
        '
        Me.lblSANT7.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT7.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT7.Name = "lblSANT7"
        Me.lblSANT7.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT7.TabIndex = 3984
        Me.lblSANT7.Text = "+99"
        Me.lblSANT7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO7
        '
        Me.picTECYO7.Image = CType(resources.GetObject("picTECYO7.Image"), System.Drawing.Image)
        Me.picTECYO7.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO7.Name = "picTECYO7"
        Me.picTECYO7.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO7.TabIndex = 3982
        Me.picTECYO7.TabStop = False
        '
        'pnlTECYO6
        '
        Me.pnlTECYO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO6.Controls.Add(Me.lblSANT6)
        Me.pnlTECYO6.Controls.Add(Me.picTECYO6)
        Me.pnlTECYO6.Location = New System.Drawing.Point(833, 295)
        Me.pnlTECYO6.Name = "pnlTECYO6"
        Me.pnlTECYO6.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO6.TabIndex = 3997
        '
        'lblSANT6
        '
        Me.lblSANT6.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT6.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT6.Name = "lblSANT6"
        Me.lblSANT6.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT6.TabIndex = 3984
        Me.lblSANT6.Text = "+99"
        Me.lblSANT6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO6
        '
        Me.picTECYO6.Image = CType(resources.GetObject("picTECYO6.Image"), System.Drawing.Image)
        Me.picTECYO6.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO6.Name = "picTECYO6"
        Me.picTECYO6.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO6.TabIndex = 3982
        Me.picTECYO6.TabStop = False
        '
        'pnlTECYO5
        '
        Me.pnlTECYO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO5.Controls.Add(Me.lblSANT5)
        Me.pnlTECYO5.Controls.Add(Me.picTECYO5)
        Me.pnlTECYO5.Location = New System.Drawing.Point(833, 241)
        Me.pnlTECYO5.Name = "pnlTECYO5"
        Me.pnlTECYO5.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO5.TabIndex = 3996
        '
        'lblSANT5
        '
        Me.lblSANT5.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT5.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT5.Name = "lblSANT5"
        Me.lblSANT5.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT5.TabIndex = 3984
        Me.lblSANT5.Text = "+99"
        Me.lblSANT5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO5
        '
        Me.picTECYO5.Image = CType(resources.GetObject("picTECYO5.Image"), System.Drawing.Image)
        Me.picTECYO5.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO5.Name = "picTECYO5"
        Me.picTECYO5.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO5.TabIndex = 3982
        Me.picTECYO5.TabStop = False
        '
        'pnlTECYO4
        '
        Me.pnlTECYO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO4.Controls.Add(Me.lblSANT4)
        Me.pnlTECYO4.Controls.Add(Me.picTECYO4)
        Me.pnlTECYO4.Location = New System.Drawing.Point(833, 187)
        Me.pnlTECYO4.Name = "pnlTECYO4"
        Me.pnlTECYO4.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO4.TabIndex = 3995
        '
        'lblSANT4
        '
        Me.lblSANT4.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT4.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT4.Name = "lblSANT4"
        Me.lblSANT4.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT4.TabIndex = 3984
        Me.lblSANT4.Text = "+99"
        Me.lblSANT4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO4
        '
        Me.picTECYO4.Image = CType(resources.GetObject("picTECYO4.Image"), System.Drawing.Image)
        Me.picTECYO4.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO4.Name = "picTECYO4"
        Me.picTECYO4.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO4.TabIndex = 3982
        Me.picTECYO4.TabStop = False
        '
        'pnlTECYO3
        '
        Me.pnlTECYO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO3.Controls.Add(Me.lblSANT3)
        Me.pnlTECYO3.Controls.Add(Me.picTECYO3)
        Me.pnlTECYO3.Location = New System.Drawing.Point(833, 133)
        Me.pnlTECYO3.Name = "pnlTECYO3"
        Me.pnlTECYO3.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO3.TabIndex = 3994
        '
        'lblSANT3
        '
        Me.lblSANT3.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT3.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT3.Name = "lblSANT3"
        Me.lblSANT3.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT3.TabIndex = 3984
        Me.lblSANT3.Text = "+99"
        Me.lblSANT3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO3
        '
        Me.picTECYO3.Image = CType(resources.GetObject("picTECYO3.Image"), System.Drawing.Image)
        Me.picTECYO3.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO3.Name = "picTECYO3"
        Me.picTECYO3.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO3.TabIndex = 3982
        Me.picTECYO3.TabStop = False
        '
        'pnlTECYO2
        '
        Me.pnlTECYO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO2.Controls.Add(Me.lblSANT2)
        Me.pnlTECYO2.Controls.Add(Me.picTECYO2)
        Me.pnlTECYO2.Location = New System.Drawing.Point(833, 79)
        Me.pnlTECYO2.Name = "pnlTECYO2"
        Me.pnlTECYO2.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO2.TabIndex = 3993
        '
        'lblSANT2
        '
        Me.lblSANT2.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT2.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT2.Name = "lblSANT2"
        Me.lblSANT2.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT2.TabIndex = 3984
        Me.lblSANT2.Text = "+99"
        Me.lblSANT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO2
        '
        Me.picTECYO2.Image = CType(resources.GetObject("picTECYO2.Image"), System.Drawing.Image)
        Me.picTECYO2.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO2.Name = "picTECYO2"
        Me.picTECYO2.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO2.TabIndex = 3982
        Me.picTECYO2.TabStop = False
        '
        'pnlTECYO1
        '
        Me.pnlTECYO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTECYO1.Controls.Add(Me.lblSANT1)
        Me.pnlTECYO1.Controls.Add(Me.picTECYO1)
        Me.pnlTECYO1.Location = New System.Drawing.Point(833, 25)
        Me.pnlTECYO1.Name = "pnlTECYO1"
        Me.pnlTECYO1.Size = New System.Drawing.Size(41, 55)
        Me.pnlTECYO1.TabIndex = 3992
        '
        'lblSANT1
        '
        Me.lblSANT1.BackColor = System.Drawing.Color.Transparent
        Me.lblSANT1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSANT1.Location = New System.Drawing.Point(0, 38)
        Me.lblSANT1.Name = "lblSANT1"
        Me.lblSANT1.Size = New System.Drawing.Size(38, 12)
        Me.lblSANT1.TabIndex = 3983
        Me.lblSANT1.Text = "+999"
        Me.lblSANT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTECYO1
        '
        Me.picTECYO1.Image = CType(resources.GetObject("picTECYO1.Image"), System.Drawing.Image)
        Me.picTECYO1.Location = New System.Drawing.Point(3, 3)
        Me.picTECYO1.Name = "picTECYO1"
        Me.picTECYO1.Size = New System.Drawing.Size(32, 32)
        Me.picTECYO1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTECYO1.TabIndex = 3982
        Me.picTECYO1.TabStop = False
        '
        'lblTTLBAR10
        '
        Me.lblTTLBAR10.BackColor = System.Drawing.Color.PaleGreen
        Me.lblTTLBAR10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTTLBAR10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTTLBAR10.ForeColor = System.Drawing.Color.Black
        Me.lblTTLBAR10.Location = New System.Drawing.Point(833, 0)
        Me.lblTTLBAR10.Name = "lblTTLBAR10"
        Me.lblTTLBAR10.Size = New System.Drawing.Size(41, 24)
        Me.lblTTLBAR10.TabIndex = 3971
        Me.lblTTLBAR10.Text = "算定"
        Me.lblTTLBAR10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.PaleGreen
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(683, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 24)
        Me.Label12.TabIndex = 3960
        Me.Label12.Text = "件"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAMKA1
        '
        Me.lblNAMKA1.BackColor = System.Drawing.Color.White
        Me.lblNAMKA1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA1.Location = New System.Drawing.Point(239, 30)
        Me.lblNAMKA1.Name = "lblNAMKA1"
        Me.lblNAMKA1.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA1.TabIndex = 3950
        Me.lblNAMKA1.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA2
        '
        Me.lblNAMKA2.BackColor = System.Drawing.Color.White
        Me.lblNAMKA2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA2.Location = New System.Drawing.Point(239, 86)
        Me.lblNAMKA2.Name = "lblNAMKA2"
        Me.lblNAMKA2.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA2.TabIndex = 3951
        Me.lblNAMKA2.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA3
        '
        Me.lblNAMKA3.BackColor = System.Drawing.Color.White
        Me.lblNAMKA3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA3.Location = New System.Drawing.Point(239, 139)
        Me.lblNAMKA3.Name = "lblNAMKA3"
        Me.lblNAMKA3.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA3.TabIndex = 3952
        Me.lblNAMKA3.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA4
        '
        Me.lblNAMKA4.BackColor = System.Drawing.Color.White
        Me.lblNAMKA4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA4.Location = New System.Drawing.Point(239, 192)
        Me.lblNAMKA4.Name = "lblNAMKA4"
        Me.lblNAMKA4.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA4.TabIndex = 3953
        Me.lblNAMKA4.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA5
        '
        Me.lblNAMKA5.BackColor = System.Drawing.Color.White
        Me.lblNAMKA5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA5.Location = New System.Drawing.Point(239, 247)
        Me.lblNAMKA5.Name = "lblNAMKA5"
        Me.lblNAMKA5.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA5.TabIndex = 3954
        Me.lblNAMKA5.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA6
        '
        Me.lblNAMKA6.BackColor = System.Drawing.Color.White
        Me.lblNAMKA6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA6.Location = New System.Drawing.Point(239, 300)
        Me.lblNAMKA6.Name = "lblNAMKA6"
        Me.lblNAMKA6.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA6.TabIndex = 3955
        Me.lblNAMKA6.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA7
        '
        Me.lblNAMKA7.BackColor = System.Drawing.Color.White
        Me.lblNAMKA7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA7.Location = New System.Drawing.Point(239, 355)
        Me.lblNAMKA7.Name = "lblNAMKA7"
        Me.lblNAMKA7.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA7.TabIndex = 3956
        Me.lblNAMKA7.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA8
        '
        Me.lblNAMKA8.BackColor = System.Drawing.Color.White
        Me.lblNAMKA8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA8.Location = New System.Drawing.Point(239, 409)
        Me.lblNAMKA8.Name = "lblNAMKA8"
        Me.lblNAMKA8.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA8.TabIndex = 3957
        Me.lblNAMKA8.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA9
        '
        Me.lblNAMKA9.BackColor = System.Drawing.Color.White
        Me.lblNAMKA9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA9.Location = New System.Drawing.Point(239, 463)
        Me.lblNAMKA9.Name = "lblNAMKA9"
        Me.lblNAMKA9.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA9.TabIndex = 3958
        Me.lblNAMKA9.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAMKA10
        '
        Me.lblNAMKA10.BackColor = System.Drawing.Color.White
        Me.lblNAMKA10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAMKA10.Location = New System.Drawing.Point(239, 517)
        Me.lblNAMKA10.Name = "lblNAMKA10"
        Me.lblNAMKA10.Size = New System.Drawing.Size(170, 18)
        Me.lblNAMKA10.TabIndex = 3959
        Me.lblNAMKA10.Text = "ｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱｱ"
        Me.lblNAMKA10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.PaleGreen
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(714, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 24)
        Me.Label29.TabIndex = 3939
        Me.Label29.Text = "入金額・売掛額"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKEIJO1
        '
        Me.lblKEIJO1.BackColor = System.Drawing.Color.White
        Me.lblKEIJO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO1.Location = New System.Drawing.Point(714, 25)
        Me.lblKEIJO1.Name = "lblKEIJO1"
        Me.lblKEIJO1.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO1.TabIndex = 3929
        Me.lblKEIJO1.Text = "9,999,999"
        Me.lblKEIJO1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO2
        '
        Me.lblKEIJO2.BackColor = System.Drawing.Color.White
        Me.lblKEIJO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO2.Location = New System.Drawing.Point(714, 79)
        Me.lblKEIJO2.Name = "lblKEIJO2"
        Me.lblKEIJO2.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO2.TabIndex = 3930
        Me.lblKEIJO2.Text = "9,999,999"
        Me.lblKEIJO2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO3
        '
        Me.lblKEIJO3.BackColor = System.Drawing.Color.White
        Me.lblKEIJO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO3.Location = New System.Drawing.Point(714, 133)
        Me.lblKEIJO3.Name = "lblKEIJO3"
        Me.lblKEIJO3.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO3.TabIndex = 3931
        Me.lblKEIJO3.Text = "9,999,999"
        Me.lblKEIJO3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO4
        '
        Me.lblKEIJO4.BackColor = System.Drawing.Color.White
        Me.lblKEIJO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO4.Location = New System.Drawing.Point(714, 187)
        Me.lblKEIJO4.Name = "lblKEIJO4"
        Me.lblKEIJO4.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO4.TabIndex = 3932
        Me.lblKEIJO4.Text = "9,999,999"
        Me.lblKEIJO4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO5
        '
        Me.lblKEIJO5.BackColor = System.Drawing.Color.White
        Me.lblKEIJO5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO5.Location = New System.Drawing.Point(714, 241)
        Me.lblKEIJO5.Name = "lblKEIJO5"
        Me.lblKEIJO5.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO5.TabIndex = 3933
        Me.lblKEIJO5.Text = "9,999,999"
        Me.lblKEIJO5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO6
        '
        Me.lblKEIJO6.BackColor = System.Drawing.Color.White
        Me.lblKEIJO6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO6.Location = New System.Drawing.Point(714, 295)
        Me.lblKEIJO6.Name = "lblKEIJO6"
        Me.lblKEIJO6.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO6.TabIndex = 3934
        Me.lblKEIJO6.Text = "9,999,999"
        Me.lblKEIJO6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO7
        '
        Me.lblKEIJO7.BackColor = System.Drawing.Color.White
        Me.lblKEIJO7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO7.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO7.Location = New System.Drawing.Point(714, 349)
        Me.lblKEIJO7.Name = "lblKEIJO7"
        Me.lblKEIJO7.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO7.TabIndex = 3935
        Me.lblKEIJO7.Text = "9,999,999"
        Me.lblKEIJO7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO8
        '
        Me.lblKEIJO8.BackColor = System.Drawing.Color.White
        Me.lblKEIJO8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO8.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO8.Location = New System.Drawing.Point(714, 403)
        Me.lblKEIJO8.Name = "lblKEIJO8"
        Me.lblKEIJO8.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO8.TabIndex = 3936
        Me.lblKEIJO8.Text = "9,999,999"
        Me.lblKEIJO8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO9
        '
        Me.lblKEIJO9.BackColor = System.Drawing.Color.White
        Me.lblKEIJO9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO9.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO9.Location = New System.Drawing.Point(714, 457)
        Me.lblKEIJO9.Name = "lblKEIJO9"
        Me.lblKEIJO9.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO9.TabIndex = 3937
        Me.lblKEIJO9.Text = "9,999,999"
        Me.lblKEIJO9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKEIJO10
        '
        Me.lblKEIJO10.BackColor = System.Drawing.Color.White
        Me.lblKEIJO10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIJO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJO10.Location = New System.Drawing.Point(714, 511)
        Me.lblKEIJO10.Name = "lblKEIJO10"
        Me.lblKEIJO10.Size = New System.Drawing.Size(120, 55)
        Me.lblKEIJO10.TabIndex = 3938
        Me.lblKEIJO10.Text = "9,999,999"
        Me.lblKEIJO10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.PaleGreen
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(873, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 24)
        Me.Label17.TabIndex = 3928
        Me.Label17.Text = "備考"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBIKOU1
        '
        Me.lblBIKOU1.BackColor = System.Drawing.Color.Salmon
        Me.lblBIKOU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU1.Location = New System.Drawing.Point(873, 25)
        Me.lblBIKOU1.Name = "lblBIKOU1"
        Me.lblBIKOU1.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU1.TabIndex = 3918
        Me.lblBIKOU1.Text = "施設名"
        Me.lblBIKOU1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU2
        '
        Me.lblBIKOU2.BackColor = System.Drawing.Color.White
        Me.lblBIKOU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU2.Location = New System.Drawing.Point(873, 79)
        Me.lblBIKOU2.Name = "lblBIKOU2"
        Me.lblBIKOU2.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU2.TabIndex = 3919
        Me.lblBIKOU2.Text = "施設名"
        Me.lblBIKOU2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU3
        '
        Me.lblBIKOU3.BackColor = System.Drawing.Color.White
        Me.lblBIKOU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU3.Location = New System.Drawing.Point(873, 133)
        Me.lblBIKOU3.Name = "lblBIKOU3"
        Me.lblBIKOU3.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU3.TabIndex = 3920
        Me.lblBIKOU3.Text = "施設名"
        Me.lblBIKOU3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU4
        '
        Me.lblBIKOU4.BackColor = System.Drawing.Color.White
        Me.lblBIKOU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU4.Location = New System.Drawing.Point(873, 187)
        Me.lblBIKOU4.Name = "lblBIKOU4"
        Me.lblBIKOU4.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU4.TabIndex = 3921
        Me.lblBIKOU4.Text = "施設名"
        Me.lblBIKOU4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU5
        '
        Me.lblBIKOU5.BackColor = System.Drawing.Color.White
        Me.lblBIKOU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU5.Location = New System.Drawing.Point(873, 241)
        Me.lblBIKOU5.Name = "lblBIKOU5"
        Me.lblBIKOU5.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU5.TabIndex = 3922
        Me.lblBIKOU5.Text = "施設名"
        Me.lblBIKOU5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU6
        '
        Me.lblBIKOU6.BackColor = System.Drawing.Color.White
        Me.lblBIKOU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU6.Location = New System.Drawing.Point(873, 295)
        Me.lblBIKOU6.Name = "lblBIKOU6"
        Me.lblBIKOU6.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU6.TabIndex = 3923
        Me.lblBIKOU6.Text = "施設名"
        Me.lblBIKOU6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU7
        '
        Me.lblBIKOU7.BackColor = System.Drawing.Color.White
        Me.lblBIKOU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU7.Location = New System.Drawing.Point(873, 349)
        Me.lblBIKOU7.Name = "lblBIKOU7"
        Me.lblBIKOU7.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU7.TabIndex = 3924
        Me.lblBIKOU7.Text = "施設名"
        Me.lblBIKOU7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU8
        '
        Me.lblBIKOU8.BackColor = System.Drawing.Color.White
        Me.lblBIKOU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU8.Location = New System.Drawing.Point(873, 403)
        Me.lblBIKOU8.Name = "lblBIKOU8"
        Me.lblBIKOU8.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU8.TabIndex = 3925
        Me.lblBIKOU8.Text = "施設名"
        Me.lblBIKOU8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU9
        '
        Me.lblBIKOU9.BackColor = System.Drawing.Color.White
        Me.lblBIKOU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU9.Location = New System.Drawing.Point(873, 457)
        Me.lblBIKOU9.Name = "lblBIKOU9"
        Me.lblBIKOU9.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU9.TabIndex = 3926
        Me.lblBIKOU9.Text = "施設名"
        Me.lblBIKOU9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIKOU10
        '
        Me.lblBIKOU10.BackColor = System.Drawing.Color.White
        Me.lblBIKOU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU10.Location = New System.Drawing.Point(873, 511)
        Me.lblBIKOU10.Name = "lblBIKOU10"
        Me.lblBIKOU10.Size = New System.Drawing.Size(109, 55)
        Me.lblBIKOU10.TabIndex = 3927
        Me.lblBIKOU10.Text = "施設名"
        Me.lblBIKOU10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSEXKB1
        '
        Me.lblSEXKB1.BackColor = System.Drawing.Color.White
        Me.lblSEXKB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB1.Location = New System.Drawing.Point(451, 25)
        Me.lblSEXKB1.Name = "lblSEXKB1"
        Me.lblSEXKB1.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB1.TabIndex = 3907
        Me.lblSEXKB1.Text = "男"
        Me.lblSEXKB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB2
        '
        Me.lblSEXKB2.BackColor = System.Drawing.Color.White
        Me.lblSEXKB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB2.Location = New System.Drawing.Point(451, 79)
        Me.lblSEXKB2.Name = "lblSEXKB2"
        Me.lblSEXKB2.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB2.TabIndex = 3908
        Me.lblSEXKB2.Text = "男"
        Me.lblSEXKB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB3
        '
        Me.lblSEXKB3.BackColor = System.Drawing.Color.White
        Me.lblSEXKB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB3.Location = New System.Drawing.Point(451, 133)
        Me.lblSEXKB3.Name = "lblSEXKB3"
        Me.lblSEXKB3.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB3.TabIndex = 3909
        Me.lblSEXKB3.Text = "男"
        Me.lblSEXKB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB4
        '
        Me.lblSEXKB4.BackColor = System.Drawing.Color.White
        Me.lblSEXKB4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB4.Location = New System.Drawing.Point(451, 187)
        Me.lblSEXKB4.Name = "lblSEXKB4"
        Me.lblSEXKB4.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB4.TabIndex = 3910
        Me.lblSEXKB4.Text = "男"
        Me.lblSEXKB4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB5
        '
        Me.lblSEXKB5.BackColor = System.Drawing.Color.White
        Me.lblSEXKB5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB5.Location = New System.Drawing.Point(451, 241)
        Me.lblSEXKB5.Name = "lblSEXKB5"
        Me.lblSEXKB5.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB5.TabIndex = 3911
        Me.lblSEXKB5.Text = "男"
        Me.lblSEXKB5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB6
        '
        Me.lblSEXKB6.BackColor = System.Drawing.Color.White
        Me.lblSEXKB6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB6.Location = New System.Drawing.Point(451, 295)
        Me.lblSEXKB6.Name = "lblSEXKB6"
        Me.lblSEXKB6.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB6.TabIndex = 3912
        Me.lblSEXKB6.Text = "男"
        Me.lblSEXKB6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB7
        '
        Me.lblSEXKB7.BackColor = System.Drawing.Color.White
        Me.lblSEXKB7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB7.Location = New System.Drawing.Point(451, 349)
        Me.lblSEXKB7.Name = "lblSEXKB7"
        Me.lblSEXKB7.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB7.TabIndex = 3913
        Me.lblSEXKB7.Text = "男"
        Me.lblSEXKB7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB8
        '
        Me.lblSEXKB8.BackColor = System.Drawing.Color.White
        Me.lblSEXKB8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB8.Location = New System.Drawing.Point(451, 403)
        Me.lblSEXKB8.Name = "lblSEXKB8"
        Me.lblSEXKB8.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB8.TabIndex = 3914
        Me.lblSEXKB8.Text = "男"
        Me.lblSEXKB8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB9
        '
        Me.lblSEXKB9.BackColor = System.Drawing.Color.White
        Me.lblSEXKB9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB9.Location = New System.Drawing.Point(451, 457)
        Me.lblSEXKB9.Name = "lblSEXKB9"
        Me.lblSEXKB9.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB9.TabIndex = 3915
        Me.lblSEXKB9.Text = "男"
        Me.lblSEXKB9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEXKB10
        '
        Me.lblSEXKB10.BackColor = System.Drawing.Color.White
        Me.lblSEXKB10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEXKB10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEXKB10.Location = New System.Drawing.Point(451, 511)
        Me.lblSEXKB10.Name = "lblSEXKB10"
        Me.lblSEXKB10.Size = New System.Drawing.Size(35, 55)
        Me.lblSEXKB10.TabIndex = 3916
        Me.lblSEXKB10.Text = "男"
        Me.lblSEXKB10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTTLBAR01
        '
        Me.lblTTLBAR01.BackColor = System.Drawing.Color.PaleGreen
        Me.lblTTLBAR01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTTLBAR01.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTTLBAR01.ForeColor = System.Drawing.Color.Black
        Me.lblTTLBAR01.Location = New System.Drawing.Point(0, 0)
        Me.lblTTLBAR01.Name = "lblTTLBAR01"
        Me.lblTTLBAR01.Size = New System.Drawing.Size(85, 24)
        Me.lblTTLBAR01.TabIndex = 3886
        Me.lblTTLBAR01.Text = "調剤日"
        Me.lblTTLBAR01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.PaleGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(232, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(220, 24)
        Me.Label7.TabIndex = 3884
        Me.Label7.Text = "氏　　名"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.PaleGreen
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(485, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 24)
        Me.Label11.TabIndex = 3885
        Me.Label11.Text = "生年月日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.PaleGreen
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(564, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 24)
        Me.Label24.TabIndex = 3887
        Me.Label24.Text = "未収金額"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderKNO
        '
        Me.lblHeaderKNO.BackColor = System.Drawing.Color.PaleGreen
        Me.lblHeaderKNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeaderKNO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHeaderKNO.ForeColor = System.Drawing.Color.Black
        Me.lblHeaderKNO.Location = New System.Drawing.Point(143, 0)
        Me.lblHeaderKNO.Name = "lblHeaderKNO"
        Me.lblHeaderKNO.Size = New System.Drawing.Size(90, 24)
        Me.lblHeaderKNO.TabIndex = 3883
        Me.lblHeaderKNO.Text = "患者番号"
        Me.lblHeaderKNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUKENO1
        '
        Me.lblUKENO1.BackColor = System.Drawing.Color.White
        Me.lblUKENO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO1.Location = New System.Drawing.Point(84, 25)
        Me.lblUKENO1.Name = "lblUKENO1"
        Me.lblUKENO1.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO1.TabIndex = 4
        Me.lblUKENO1.Text = "9999"
        Me.lblUKENO1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID1
        '
        Me.lblKANID1.BackColor = System.Drawing.Color.White
        Me.lblKANID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID1.Location = New System.Drawing.Point(143, 25)
        Me.lblKANID1.Name = "lblKANID1"
        Me.lblKANID1.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID1.TabIndex = 0
        Me.lblKANID1.Text = "1234567"
        Me.lblKANID1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA1
        '
        Me.lblKANNA1.BackColor = System.Drawing.Color.White
        Me.lblKANNA1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA1.Location = New System.Drawing.Point(236, 49)
        Me.lblKANNA1.Name = "lblKANNA1"
        Me.lblKANNA1.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA1.TabIndex = 1
        Me.lblKANNA1.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY1
        '
        Me.lblBADAY1.BackColor = System.Drawing.Color.White
        Me.lblBADAY1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBADAY1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBADAY1.Location = New System.Drawing.Point(485, 25)
        Me.lblBADAY1.Name = "lblBADAY1"
        Me.lblBADAY1.Size = New System.Drawing.Size(80, 55)
        Me.lblBADAY1.TabIndex = 60
        Me.lblBADAY1.Text = "昭和99年" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "99月99日"
        Me.lblBADAY1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT1
        '
        Me.lblCYODT1.BackColor = System.Drawing.Color.PeachPuff
        Me.lblCYODT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT1.Location = New System.Drawing.Point(0, 25)
        Me.lblCYODT1.Name = "lblCYODT1"
        Me.lblCYODT1.Size = New System.Drawing.Size(85, 55)
        Me.lblCYODT1.TabIndex = 2
        Me.lblCYODT1.Text = "99月99日"
        Me.lblCYODT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU1
        '
        Me.lblMISYU1.BackColor = System.Drawing.Color.White
        Me.lblMISYU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU1.Location = New System.Drawing.Point(564, 25)
        Me.lblMISYU1.Name = "lblMISYU1"
        Me.lblMISYU1.Size = New System.Drawing.Size(120, 55)
        Me.lblMISYU1.TabIndex = 3
        Me.lblMISYU1.Text = "9,999,999"
        Me.lblMISYU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO2
        '
        Me.lblUKENO2.BackColor = System.Drawing.Color.White
        Me.lblUKENO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO2.Location = New System.Drawing.Point(84, 79)
        Me.lblUKENO2.Name = "lblUKENO2"
        Me.lblUKENO2.Size = New System.Drawing.Size(60, 55)
        Me.lblUKENO2.TabIndex = 9
        Me.lblUKENO2.Text = "9999"
        Me.lblUKENO2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANID2
        '
        Me.lblKANID2.BackColor = System.Drawing.Color.White
        Me.lblKANID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID2.Location = New System.Drawing.Point(143, 79)
        Me.lblKANID2.Name = "lblKANID2"
        Me.lblKANID2.Size = New System.Drawing.Size(90, 55)
        Me.lblKANID2.TabIndex = 5
        Me.lblKANID2.Text = "1234567"
        Me.lblKANID2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANNA2
        '
        Me.lblKANNA2.BackColor = System.Drawing.Color.White
        Me.lblKANNA2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA2.Location = New System.Drawing.Point(236, 103)
        Me.lblKANNA2.Name = "lblKANNA2"
        Me.lblKANNA2.Size = New System.Drawing.Size(210, 28)
        Me.lblKANNA2.TabIndex = 6
        Me.lblKANNA2.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANNA2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBADAY2
        '
        Me.lblBADAY2.BackColor = System.Drawing.Color.White
        Me.lblBADAY2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
