Partial Class frm10売上登録
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.lblTANKA23.Location = New System.Drawing.Point(507, 190)
        Me.lblTANKA23.Name = "lblTANKA23"
        Me.lblTANKA23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA23.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA23.TabIndex = 3910
        Me.lblTANKA23.Text = "1,500"
        Me.lblTANKA23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA22
        '
        Me.lblTANKA22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA22.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA22.Location = New System.Drawing.Point(507, 120)
        Me.lblTANKA22.Name = "lblTANKA22"
        Me.lblTANKA22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA22.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA22.TabIndex = 3909
        Me.lblTANKA22.Text = "1,500"
        Me.lblTANKA22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA21
        '
        Me.lblTANKA21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA21.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA21.Location = New System.Drawing.Point(507, 50)
        Me.lblTANKA21.Name = "lblTANKA21"
        Me.lblTANKA21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA21.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA21.TabIndex = 3908
        Me.lblTANKA21.Text = "1,500"
        Me.lblTANKA21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA20
        '
        Me.lblTANKA20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA20.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA20.Location = New System.Drawing.Point(386, 330)
        Me.lblTANKA20.Name = "lblTANKA20"
        Me.lblTANKA20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA20.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA20.TabIndex = 3907
        Me.lblTANKA20.Text = "1,500"
        Me.lblTANKA20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA19
        '
        Me.lblTANKA19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA19.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA19.Location = New System.Drawing.Point(383, 260)
        Me.lblTANKA19.Name = "lblTANKA19"
        Me.lblTANKA19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA19.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA19.TabIndex = 3906
        Me.lblTANKA19.Text = "1,500"
        Me.lblTANKA19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA18
        '
        Me.lblTANKA18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA18.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA18.Location = New System.Drawing.Point(383, 190)
        Me.lblTANKA18.Name = "lblTANKA18"
        Me.lblTANKA18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA18.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA18.TabIndex = 3905
        Me.lblTANKA18.Text = "1,500"
        Me.lblTANKA18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA17
        '
        Me.lblTANKA17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA17.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA17.Location = New System.Drawing.Point(383, 120)
        Me.lblTANKA17.Name = "lblTANKA17"
        Me.lblTANKA17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA17.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA17.TabIndex = 3904
        Me.lblTANKA17.Text = "1,500"
        Me.lblTANKA17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA16
        '
        Me.lblTANKA16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA16.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA16.Location = New System.Drawing.Point(383, 50)
        Me.lblTANKA16.Name = "lblTANKA16"
        Me.lblTANKA16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA16.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA16.TabIndex = 3903
        Me.lblTANKA16.Text = "1,500"
        Me.lblTANKA16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA15
        '
        Me.lblTANKA15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA15.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA15.Location = New System.Drawing.Point(259, 330)
        Me.lblTANKA15.Name = "lblTANKA15"
        Me.lblTANKA15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA15.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA15.TabIndex = 3902
        Me.lblTANKA15.Text = "1,500"
        Me.lblTANKA15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA14
        '
        Me.lblTANKA14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA14.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA14.Location = New System.Drawing.Point(259, 260)
        Me.lblTANKA14.Name = "lblTANKA14"
        Me.lblTANKA14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA14.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA14.TabIndex = 3901
        Me.lblTANKA14.Text = "1,500"
        Me.lblTANKA14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA13
        '
        Me.lblTANKA13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA13.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA13.Location = New System.Drawing.Point(259, 190)
        Me.lblTANKA13.Name = "lblTANKA13"
        Me.lblTANKA13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA13.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA13.TabIndex = 3900
        Me.lblTANKA13.Text = "1,500"
        Me.lblTANKA13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA12
        '
        Me.lblTANKA12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA12.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA12.Location = New System.Drawing.Point(259, 120)
        Me.lblTANKA12.Name = "lblTANKA12"
        Me.lblTANKA12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA12.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA12.TabIndex = 3899
        Me.lblTANKA12.Text = "1,500"
        Me.lblTANKA12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA11
        '
        Me.lblTANKA11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA11.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA11.Location = New System.Drawing.Point(259, 50)
        Me.lblTANKA11.Name = "lblTANKA11"
        Me.lblTANKA11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA11.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA11.TabIndex = 3898
        Me.lblTANKA11.Text = "1,500"
        Me.lblTANKA11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA10
        '
        Me.lblTANKA10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA10.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA10.Location = New System.Drawing.Point(135, 330)
        Me.lblTANKA10.Name = "lblTANKA10"
        Me.lblTANKA10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA10.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA10.TabIndex = 3897
        Me.lblTANKA10.Text = "1,500"
        Me.lblTANKA10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA09
        '
        Me.lblTANKA09.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA09.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA09.Location = New System.Drawing.Point(135, 260)
        Me.lblTANKA09.Name = "lblTANKA09"
        Me.lblTANKA09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA09.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA09.TabIndex = 3896
        Me.lblTANKA09.Text = "1,500"
        Me.lblTANKA09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA08
        '
        Me.lblTANKA08.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA08.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA08.Location = New System.Drawing.Point(135, 190)
        Me.lblTANKA08.Name = "lblTANKA08"
        Me.lblTANKA08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA08.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA08.TabIndex = 3895
        Me.lblTANKA08.Text = "1,500"
        Me.lblTANKA08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA07
        '
        Me.lblTANKA07.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA07.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA07.Location = New System.Drawing.Point(135, 120)
        Me.lblTANKA07.Name = "lblTANKA07"
        Me.lblTANKA07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA07.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA07.TabIndex = 3894
        Me.lblTANKA07.Text = "1,500"
        Me.lblTANKA07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA05
        '
        Me.lblTANKA05.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA05.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA05.Location = New System.Drawing.Point(11, 330)
        Me.lblTANKA05.Name = "lblTANKA05"
        Me.lblTANKA05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA05.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA05.TabIndex = 3892
        Me.lblTANKA05.Text = "1,500"
        Me.lblTANKA05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA04
        '
        Me.lblTANKA04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA04.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA04.Location = New System.Drawing.Point(11, 261)
        Me.lblTANKA04.Name = "lblTANKA04"
        Me.lblTANKA04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA04.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA04.TabIndex = 3891
        Me.lblTANKA04.Text = "1,500"
        Me.lblTANKA04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA03
        '
        Me.lblTANKA03.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA03.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA03.Location = New System.Drawing.Point(11, 191)
        Me.lblTANKA03.Name = "lblTANKA03"
        Me.lblTANKA03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA03.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA03.TabIndex = 3890
        Me.lblTANKA03.Text = "1,500"
        Me.lblTANKA03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA01
        '
        Me.lblTANKA01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA01.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA01.Location = New System.Drawing.Point(11, 50)
        Me.lblTANKA01.Name = "lblTANKA01"
        Me.lblTANKA01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA01.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA01.TabIndex = 3888
        Me.lblTANKA01.Text = "1,500"
        Me.lblTANKA01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSHO21
        '
        Me.btnSHO21.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO21.Location = New System.Drawing.Point(497, 1)
        Me.btnSHO21.Name = "btnSHO21"
        Me.btnSHO21.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO21.TabIndex = 3877
        Me.btnSHO21.Text = "21"
        Me.btnSHO21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO21.UseVisualStyleBackColor = True
        '
        'btnSHO22
        '
        Me.btnSHO22.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO22.Location = New System.Drawing.Point(497, 71)
        Me.btnSHO22.Name = "btnSHO22"
        Me.btnSHO22.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO22.TabIndex = 3876
        Me.btnSHO22.Text = "22"
        Me.btnSHO22.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO22.UseVisualStyleBackColor = True
        '
        'btnSHO23
        '
        Me.btnSHO23.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO23.Location = New System.Drawing.Point(497, 141)
        Me.btnSHO23.Name = "btnSHO23"
        Me.btnSHO23.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO23.TabIndex = 3875
        Me.btnSHO23.Text = "23"
        Me.btnSHO23.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO23.UseVisualStyleBackColor = True
        '
        'btnSHO24
        '
        Me.btnSHO24.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO24.Location = New System.Drawing.Point(497, 211)
        Me.btnSHO24.Name = "btnSHO24"
        Me.btnSHO24.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO24.TabIndex = 3874
        Me.btnSHO24.Text = "24"
        Me.btnSHO24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO24.UseVisualStyleBackColor = True
        '
        'btnSHO25
        '
        Me.btnSHO25.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO25.Location = New System.Drawing.Point(497, 281)
        Me.btnSHO25.Name = "btnSHO25"
        Me.btnSHO25.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO25.TabIndex = 3873
        Me.btnSHO25.Text = "25"
        Me.btnSHO25.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO25.UseVisualStyleBackColor = True
        '
        'btnSHO16
        '
        Me.btnSHO16.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO16.Location = New System.Drawing.Point(373, 1)
        Me.btnSHO16.Name = "btnSHO16"
        Me.btnSHO16.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO16.TabIndex = 3872
        Me.btnSHO16.Text = "16"
        Me.btnSHO16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO16.UseVisualStyleBackColor = True
        '
        'btnSHO17
        '
        Me.btnSHO17.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO17.Location = New System.Drawing.Point(373, 71)
        Me.btnSHO17.Name = "btnSHO17"
        Me.btnSHO17.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO17.TabIndex = 3871
        Me.btnSHO17.Text = "17"
        Me.btnSHO17.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO17.UseVisualStyleBackColor = True
        '
        'btnSHO18
        '
        Me.btnSHO18.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO18.Location = New System.Drawing.Point(373, 141)
        Me.btnSHO18.Name = "btnSHO18"
        Me.btnSHO18.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO18.TabIndex = 3870
        Me.btnSHO18.Text = "18"
        Me.btnSHO18.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO18.UseVisualStyleBackColor = True
        '
        'btnSHO19
        '
        Me.btnSHO19.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO19.Location = New System.Drawing.Point(373, 211)
        Me.btnSHO19.Name = "btnSHO19"
        Me.btnSHO19.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO19.TabIndex = 3869
        Me.btnSHO19.Text = "19"
        Me.btnSHO19.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO19.UseVisualStyleBackColor = True
        '
        'btnSHO20
        '
        Me.btnSHO20.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO20.Location = New System.Drawing.Point(373, 281)
        Me.btnSHO20.Name = "btnSHO20"
        Me.btnSHO20.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO20.TabIndex = 3868
        Me.btnSHO20.Text = "20"
        Me.btnSHO20.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO20.UseVisualStyleBackColor = True
        '
        'btnSHO11
        '
        Me.btnSHO11.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO11.Location = New System.Drawing.Point(249, 1)
        Me.btnSHO11.Name = "btnSHO11"
        Me.btnSHO11.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO11.TabIndex = 3867
        Me.btnSHO11.Text = "11"
        Me.btnSHO11.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO11.UseVisualStyleBackColor = True
        '
        'btnSHO12
        '
        Me.btnSHO12.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO12.Location = New System.Drawing.Point(249, 71)
        Me.btnSHO12.Name = "btnSHO12"
        Me.btnSHO12.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO12.TabIndex = 3866
        Me.btnSHO12.Text = "12"
        Me.btnSHO12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO12.UseVisualStyleBackColor = True
        '
        'btnSHO13
        '
        Me.btnSHO13.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO13.Location = New System.Drawing.Point(249, 141)
        Me.btnSHO13.Name = "btnSHO13"
        Me.btnSHO13.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO13.TabIndex = 3865
        Me.btnSHO13.Text = "13"
        Me.btnSHO13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO13.UseVisualStyleBackColor = True
        '
        'btnSHO14
        '
        Me.btnSHO14.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO14.Location = New System.Drawing.Point(249, 211)
        Me.btnSHO14.Name = "btnSHO14"
        Me.btnSHO14.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO14.TabIndex = 3864
        Me.btnSHO14.Text = "14"
        Me.btnSHO14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO14.UseVisualStyleBackColor = True
        '
        'btnSHO15
        '
        Me.btnSHO15.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO15.Location = New System.Drawing.Point(249, 281)
        Me.btnSHO15.Name = "btnSHO15"
        Me.btnSHO15.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO15.TabIndex = 3863
        Me.btnSHO15.Text = "15"
        Me.btnSHO15.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO15.UseVisualStyleBackColor = True
        '
        'btnSHO07
        '
        Me.btnSHO07.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO07.Location = New System.Drawing.Point(125, 71)
        Me.btnSHO07.Name = "btnSHO07"
        Me.btnSHO07.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO07.TabIndex = 3861
        Me.btnSHO07.Text = "7"
        Me.btnSHO07.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO07.UseVisualStyleBackColor = True
        '
        'btnSHO08
        '
        Me.btnSHO08.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO08.Location = New System.Drawing.Point(125, 141)
        Me.btnSHO08.Name = "btnSHO08"
        Me.btnSHO08.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO08.TabIndex = 3860
        Me.btnSHO08.Text = "8"
        Me.btnSHO08.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO08.UseVisualStyleBackColor = True
        '
        'btnSHO09
        '
        Me.btnSHO09.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO09.Location = New System.Drawing.Point(125, 211)
        Me.btnSHO09.Name = "btnSHO09"
        Me.btnSHO09.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO09.TabIndex = 3859
        Me.btnSHO09.Text = "9"
        Me.btnSHO09.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO09.UseVisualStyleBackColor = True
        '
        'btnSHO10
        '
        Me.btnSHO10.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO10.Location = New System.Drawing.Point(125, 281)
        Me.btnSHO10.Name = "btnSHO10"
        Me.btnSHO10.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO10.TabIndex = 3858
        Me.btnSHO10.Text = "10"
        Me.btnSHO10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO10.UseVisualStyleBackColor = True
        '
        'btnSHO01
        '
        Me.btnSHO01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSHO01.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO01.Location = New System.Drawing.Point(1, 1)
        Me.btnSHO01.Name = "btnSHO01"
        Me.btnSHO01.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO01.TabIndex = 3857
        Me.btnSHO01.Text = "1"
        Me.btnSHO01.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO01.UseVisualStyleBackColor = False
        '
        'btnSHO03
        '
        Me.btnSHO03.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO03.Location = New System.Drawing.Point(1, 141)
        Me.btnSHO03.Name = "btnSHO03"
        Me.btnSHO03.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO03.TabIndex = 3855
        Me.btnSHO03.Text = "3"
        Me.btnSHO03.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO03.UseVisualStyleBackColor = True
        '
        'btnSHO04
        '
        Me.btnSHO04.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO04.Location = New System.Drawing.Point(1, 211)
        Me.btnSHO04.Name = "btnSHO04"
        Me.btnSHO04.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO04.TabIndex = 3854
        Me.btnSHO04.Text = "4"
        Me.btnSHO04.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO04.UseVisualStyleBackColor = True
        '
        'btnSHO05
        '
        Me.btnSHO05.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO05.Location = New System.Drawing.Point(1, 281)
        Me.btnSHO05.Name = "btnSHO05"
        Me.btnSHO05.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO05.TabIndex = 3853
        Me.btnSHO05.Text = "5"
        Me.btnSHO05.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO05.UseVisualStyleBackColor = True
        '
        'lblTANKA06
        '
        Me.lblTANKA06.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA06.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA06.Location = New System.Drawing.Point(135, 50)
        Me.lblTANKA06.Name = "lblTANKA06"
        Me.lblTANKA06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA06.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA06.TabIndex = 3893
        Me.lblTANKA06.Text = "1,500"
        Me.lblTANKA06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSHO06
        '
        Me.btnSHO06.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO06.Location = New System.Drawing.Point(125, 1)
        Me.btnSHO06.Name = "btnSHO06"
        Me.btnSHO06.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO06.TabIndex = 3862
        Me.btnSHO06.Text = "6"
        Me.btnSHO06.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO06.UseVisualStyleBackColor = True
        '
        'btnSHO02
        '
        Me.btnSHO02.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO02.Location = New System.Drawing.Point(1, 71)
        Me.btnSHO02.Name = "btnSHO02"
        Me.btnSHO02.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO02.TabIndex = 3856
        Me.btnSHO02.Text = "2"
        Me.btnSHO02.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO02.UseVisualStyleBackColor = True
        '
        'btnTABNEB03
        '
        Me.btnTABNEB03.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTABNEB03.Location = New System.Drawing.Point(876, 228)
        Me.btnTABNEB03.Name = "btnTABNEB03"
        Me.btnTABNEB03.Size = New System.Drawing.Size(112, 71)
        Me.btnTABNEB03.TabIndex = 18
        Me.btnTABNEB03.Text = "3"
        Me.btnTABNEB03.UseVisualStyleBackColor = True
        '
        'lblTABKEY5
        '
        Me.lblTABKEY5.BackColor = System.Drawing.Color.White
        Me.lblTABKEY5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABKEY5.ForeColor = System.Drawing.Color.Black
        Me.lblTABKEY5.Location = New System.Drawing.Point(5, 298)
        Me.lblTABKEY5.Name = "lblTABKEY5"
        Me.lblTABKEY5.Size = New System.Drawing.Size(107, 65)
        Me.lblTABKEY5.TabIndex = 3944
        Me.lblTABKEY5.Text = "TAB 1"
        Me.lblTABKEY5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTABNEB01
        '
        Me.btnTABNEB01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTABNEB01.Location = New System.Drawing.Point(876, 88)
        Me.btnTABNEB01.Name = "btnTABNEB01"
        Me.btnTABNEB01.Size = New System.Drawing.Size(112, 71)
        Me.btnTABNEB01.TabIndex = 16
        Me.btnTABNEB01.Text = "1"
        Me.btnTABNEB01.UseVisualStyleBackColor = True
        '
        'lblTABKEY4
        '
        Me.lblTABKEY4.BackColor = System.Drawing.Color.White
        Me.lblTABKEY4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABKEY4.ForeColor = System.Drawing.Color.Black
        Me.lblTABKEY4.Location = New System.Drawing.Point(5, 228)
        Me.lblTABKEY4.Name = "lblTABKEY4"
        Me.lblTABKEY4.Size = New System.Drawing.Size(107, 65)
        Me.lblTABKEY4.TabIndex = 3943
        Me.lblTABKEY4.Text = "TAB 1"
        Me.lblTABKEY4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTABKEY3
        '
        Me.lblTABKEY3.BackColor = System.Drawing.Color.White
        Me.lblTABKEY3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABKEY3.ForeColor = System.Drawing.Color.Black
        Me.lblTABKEY3.Location = New System.Drawing.Point(5, 158)
        Me.lblTABKEY3.Name = "lblTABKEY3"
        Me.lblTABKEY3.Size = New System.Drawing.Size(107, 65)
        Me.lblTABKEY3.TabIndex = 3942
        Me.lblTABKEY3.Text = "TAB 1"
        Me.lblTABKEY3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTABKEY2
        '
        Me.lblTABKEY2.BackColor = System.Drawing.Color.White
        Me.lblTABKEY2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABKEY2.ForeColor = System.Drawing.Color.Black
        Me.lblTABKEY2.Location = New System.Drawing.Point(5, 88)
        Me.lblTABKEY2.Name = "lblTABKEY2"
        Me.lblTABKEY2.Size = New System.Drawing.Size(107, 65)
        Me.lblTABKEY2.TabIndex = 3941
        Me.lblTABKEY2.Text = "TAB 1"
        Me.lblTABKEY2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTABKEY1
        '
        Me.lblTABKEY1.BackColor = System.Drawing.Color.White
        Me.lblTABKEY1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABKEY1.ForeColor = System.Drawing.Color.Black
        Me.lblTABKEY1.Location = New System.Drawing.Point(5, 18)
        Me.lblTABKEY1.Name = "lblTABKEY1"
        Me.lblTABKEY1.Size = New System.Drawing.Size(107, 65)
        Me.lblTABKEY1.TabIndex = 3940
        Me.lblTABKEY1.Text = "TAB 1"
        Me.lblTABKEY1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(113, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(760, 380)
        Me.Label15.TabIndex = 3946
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTORIHIKI
        '
        Me.pnlTORIHIKI.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlTORIHIKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTORIHIKI.Controls.Add(Me.btnSNBKEY05)
        Me.pnlTORIHIKI.Controls.Add(Me.btnSNEB_CANCEL)
        Me.pnlTORIHIKI.Controls.Add(Me.Label19)
        Me.pnlTORIHIKI.Controls.Add(Me.btnSNBKEY02)
        Me.pnlTORIHIKI.Controls.Add(Me.pnlTORIHIKI3)
        Me.pnlTORIHIKI.Controls.Add(Me.btnSNBKEY04)
        Me.pnlTORIHIKI.Controls.Add(Me.btnSNBKEY03)
        Me.pnlTORIHIKI.Controls.Add(Me.btnSNBKEY01)
        Me.pnlTORIHIKI.Controls.Add(Me.pnlTORIHIKI2)
        Me.pnlTORIHIKI.Location = New System.Drawing.Point(376, 348)
        Me.pnlTORIHIKI.Name = "pnlTORIHIKI"
        Me.pnlTORIHIKI.Size = New System.Drawing.Size(369, 387)
        Me.pnlTORIHIKI.TabIndex = 4203
        '
        'btnSNBKEY05
        '
        Me.btnSNBKEY05.BackColor = System.Drawing.Color.LightGray
        Me.btnSNBKEY05.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSNBKEY05.Location = New System.Drawing.Point(245, 80)
        Me.btnSNBKEY05.Name = "btnSNBKEY05"
        Me.btnSNBKEY05.Size = New System.Drawing.Size(117, 71)
        Me.btnSNBKEY05.TabIndex = 4132
        Me.btnSNBKEY05.Text = "5"
        Me.btnSNBKEY05.UseVisualStyleBackColor = False
        '
        'btnSNEB_CANCEL
        '
        Me.btnSNEB_CANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnSNEB_CANCEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSNEB_CANCEL.Location = New System.Drawing.Point(5, 41)
        Me.btnSNEB_CANCEL.Name = "btnSNEB_CANCEL"
        Me.btnSNEB_CANCEL.Size = New System.Drawing.Size(117, 35)
        Me.btnSNEB_CANCEL.TabIndex = 3915
        Me.btnSNEB_CANCEL.Text = "値引取消"
        Me.btnSNEB_CANCEL.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Maroon
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(6, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(115, 35)
        Me.Label19.TabIndex = 3914
        Me.Label19.Text = "小計値引"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSNBKEY02
        '
        Me.btnSNBKEY02.BackColor = System.Drawing.Color.LightGray
        Me.btnSNBKEY02.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSNBKEY02.Location = New System.Drawing.Point(125, 5)
        Me.btnSNBKEY02.Name = "btnSNBKEY02"
        Me.btnSNBKEY02.Size = New System.Drawing.Size(117, 71)
        Me.btnSNBKEY02.TabIndex = 24
        Me.btnSNBKEY02.Text = "2"
        Me.btnSNBKEY02.UseVisualStyleBackColor = False
        '
        'pnlTORIHIKI3
        '
        Me.pnlTORIHIKI3.BackColor = System.Drawing.Color.Navy
        Me.pnlTORIHIKI3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTORIHIKI3.Controls.Add(Me.Button2)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnHRAI_CANCEL2)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY16)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY15)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY14)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY13)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY10)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY12)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY11)
        Me.pnlTORIHIKI3.Controls.Add(Me.btnTRIKEY09)
        Me.pnlTORIHIKI3.Location = New System.Drawing.Point(185, 153)
        Me.pnlTORIHIKI3.Name = "pnlTORIHIKI3"
        Me.pnlTORIHIKI3.Size = New System.Drawing.Size(180, 389)
        Me.pnlTORIHIKI3.TabIndex = 4235
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DarkGreen
        Me.Button2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(5, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 35)
        Me.Button2.TabIndex = 3918
        Me.Button2.Text = "支払方法"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btnHRAI_CANCEL2
        '
        Me.btnHRAI_CANCEL2.BackColor = System.Drawing.Color.LightBlue
        Me.btnHRAI_CANCEL2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHRAI_CANCEL2.Location = New System.Drawing.Point(5, 41)
        Me.btnHRAI_CANCEL2.Name = "btnHRAI_CANCEL2"
        Me.btnHRAI_CANCEL2.Size = New System.Drawing.Size(117, 35)
        Me.btnHRAI_CANCEL2.TabIndex = 3916
        Me.btnHRAI_CANCEL2.Text = "支払取消"
        Me.btnHRAI_CANCEL2.UseVisualStyleBackColor = False
        '
        'btnTRIKEY16
        '
        Me.btnTRIKEY16.BackColor = System.Drawing.Color.LightGray
        Me.btnTRIKEY16.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY16.Location = New System.Drawing.Point(245, 155)
        Me.btnTRIKEY16.Name = "btnTRIKEY16"
        Me.btnTRIKEY16.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY16.TabIndex = 30
        Me.btnTRIKEY16.Text = "16"
        Me.btnTRIKEY16.UseVisualStyleBackColor = False
        '
        'btnTRIKEY15
        '
        Me.btnTRIKEY15.BackColor = System.Drawing.Color.LightGray
        Me.btnTRIKEY15.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY15.Location = New System.Drawing.Point(245, 80)
        Me.btnTRIKEY15.Name = "btnTRIKEY15"
        Me.btnTRIKEY15.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY15.TabIndex = 28
        Me.btnTRIKEY15.Text = "15"
        Me.btnTRIKEY15.UseVisualStyleBackColor = False
        '
        'btnTRIKEY14
        '
        Me.btnTRIKEY14.BackColor = System.Drawing.Color.LightGray
        Me.btnTRIKEY14.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY14.Location = New System.Drawing.Point(245, 5)
        Me.btnTRIKEY14.Name = "btnTRIKEY14"
        Me.btnTRIKEY14.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY14.TabIndex = 27
        Me.btnTRIKEY14.Text = "14"
        Me.btnTRIKEY14.UseVisualStyleBackColor = False
        '
        'btnTRIKEY13
        '
        Me.btnTRIKEY13.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY13.Location = New System.Drawing.Point(125, 155)
        Me.btnTRIKEY13.Name = "btnTRIKEY13"
        Me.btnTRIKEY13.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY13.TabIndex = 26
        Me.btnTRIKEY13.Text = "13"
        Me.btnTRIKEY13.UseVisualStyleBackColor = True
        '
        'btnTRIKEY10
        '
        Me.btnTRIKEY10.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY10.Location = New System.Drawing.Point(5, 155)
        Me.btnTRIKEY10.Name = "btnTRIKEY10"
        Me.btnTRIKEY10.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY10.TabIndex = 24
        Me.btnTRIKEY10.Text = "10"
        Me.btnTRIKEY10.UseVisualStyleBackColor = True
        '
        'btnTRIKEY12
        '
        Me.btnTRIKEY12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY12.Location = New System.Drawing.Point(125, 80)
        Me.btnTRIKEY12.Name = "btnTRIKEY12"
        Me.btnTRIKEY12.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY12.TabIndex = 19
        Me.btnTRIKEY12.Text = "12"
        Me.btnTRIKEY12.UseVisualStyleBackColor = True
        '
        'btnTRIKEY11
        '
        Me.btnTRIKEY11.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY11.Location = New System.Drawing.Point(125, 5)
        Me.btnTRIKEY11.Name = "btnTRIKEY11"
        Me.btnTRIKEY11.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY11.TabIndex = 18
        Me.btnTRIKEY11.Text = "11"
        Me.btnTRIKEY11.UseVisualStyleBackColor = True
        '
        'btnTRIKEY09
        '
        Me.btnTRIKEY09.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY09.Location = New System.Drawing.Point(5, 80)
        Me.btnTRIKEY09.Name = "btnTRIKEY09"
        Me.btnTRIKEY09.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY09.TabIndex = 16
        Me.btnTRIKEY09.Text = "9"
        Me.btnTRIKEY09.UseVisualStyleBackColor = True
        '
        'btnSNBKEY04
        '
        Me.btnSNBKEY04.BackColor = System.Drawing.Color.LightGray
        Me.btnSNBKEY04.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSNBKEY04.Location = New System.Drawing.Point(245, 5)
        Me.btnSNBKEY04.Name = "btnSNBKEY04"
        Me.btnSNBKEY04.Size = New System.Drawing.Size(117, 71)
        Me.btnSNBKEY04.TabIndex = 19
        Me.btnSNBKEY04.Text = "4"
        Me.btnSNBKEY04.UseVisualStyleBackColor = False
        '
        'btnSNBKEY03
        '
        Me.btnSNBKEY03.BackColor = System.Drawing.Color.LightGray
        Me.btnSNBKEY03.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSNBKEY03.Location = New System.Drawing.Point(125, 80)
        Me.btnSNBKEY03.Name = "btnSNBKEY03"
        Me.btnSNBKEY03.Size = New System.Drawing.Size(117, 71)
        Me.btnSNBKEY03.TabIndex = 18
        Me.btnSNBKEY03.Text = "3"
        Me.btnSNBKEY03.UseVisualStyleBackColor = False
        '
        'btnSNBKEY01
        '
        Me.btnSNBKEY01.BackColor = System.Drawing.Color.LightGray
        Me.btnSNBKEY01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSNBKEY01.Location = New System.Drawing.Point(5, 80)
        Me.btnSNBKEY01.Name = "btnSNBKEY01"
        Me.btnSNBKEY01.Size = New System.Drawing.Size(117, 71)
        Me.btnSNBKEY01.TabIndex = 16
        Me.btnSNBKEY01.Text = "1"
        Me.btnSNBKEY01.UseVisualStyleBackColor = False
        '
        'pnlTORIHIKI2
        '
        Me.pnlTORIHIKI2.BackColor = System.Drawing.Color.Navy
        Me.pnlTORIHIKI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTORIHIKI2.Controls.Add(Me.Button1)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnHRAI_CANCEL)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY08)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY07)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY06)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY05)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY02)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY04)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY03)
        Me.pnlTORIHIKI2.Controls.Add(Me.btnTRIKEY01)
        Me.pnlTORIHIKI2.Location = New System.Drawing.Point(-1, 153)
        Me.pnlTORIHIKI2.Name = "pnlTORIHIKI2"
        Me.pnlTORIHIKI2.Size = New System.Drawing.Size(180, 389)
        Me.pnlTORIHIKI2.TabIndex = 4131
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkGreen
        Me.Button1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(5, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 35)
        Me.Button1.TabIndex = 3917
        Me.Button1.Text = "支払方法"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnHRAI_CANCEL
        '
        Me.btnHRAI_CANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnHRAI_CANCEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHRAI_CANCEL.Location = New System.Drawing.Point(5, 41)
        Me.btnHRAI_CANCEL.Name = "btnHRAI_CANCEL"
        Me.btnHRAI_CANCEL.Size = New System.Drawing.Size(117, 35)
        Me.btnHRAI_CANCEL.TabIndex = 3916
        Me.btnHRAI_CANCEL.Text = "支払取消"
        Me.btnHRAI_CANCEL.UseVisualStyleBackColor = False
        '
        'btnTRIKEY08
        '
        Me.btnTRIKEY08.BackColor = System.Drawing.Color.LightGray
        Me.btnTRIKEY08.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY08.Location = New System.Drawing.Point(245, 155)
        Me.btnTRIKEY08.Name = "btnTRIKEY08"
        Me.btnTRIKEY08.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY08.TabIndex = 30
        Me.btnTRIKEY08.Text = "8"
        Me.btnTRIKEY08.UseVisualStyleBackColor = False
        '
        'btnTRIKEY07
        '
        Me.btnTRIKEY07.BackColor = System.Drawing.Color.LightGray
        Me.btnTRIKEY07.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY07.Location = New System.Drawing.Point(245, 80)
        Me.btnTRIKEY07.Name = "btnTRIKEY07"
        Me.btnTRIKEY07.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY07.TabIndex = 28
        Me.btnTRIKEY07.Text = "7"
        Me.btnTRIKEY07.UseVisualStyleBackColor = False
        '
        'btnTRIKEY06
        '
        Me.btnTRIKEY06.BackColor = System.Drawing.Color.LightGray
        Me.btnTRIKEY06.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY06.Location = New System.Drawing.Point(245, 5)
        Me.btnTRIKEY06.Name = "btnTRIKEY06"
        Me.btnTRIKEY06.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY06.TabIndex = 27
        Me.btnTRIKEY06.Text = "6"
        Me.btnTRIKEY06.UseVisualStyleBackColor = False
        '
        'btnTRIKEY05
        '
        Me.btnTRIKEY05.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY05.Location = New System.Drawing.Point(125, 155)
        Me.btnTRIKEY05.Name = "btnTRIKEY05"
        Me.btnTRIKEY05.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY05.TabIndex = 26
        Me.btnTRIKEY05.Text = "5"
        Me.btnTRIKEY05.UseVisualStyleBackColor = True
        '
        'btnTRIKEY02
        '
        Me.btnTRIKEY02.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY02.Location = New System.Drawing.Point(5, 155)
        Me.btnTRIKEY02.Name = "btnTRIKEY02"
        Me.btnTRIKEY02.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY02.TabIndex = 24
        Me.btnTRIKEY02.Text = "2"
        Me.btnTRIKEY02.UseVisualStyleBackColor = True
        '
        'btnTRIKEY04
        '
        Me.btnTRIKEY04.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY04.Location = New System.Drawing.Point(125, 80)
        Me.btnTRIKEY04.Name = "btnTRIKEY04"
        Me.btnTRIKEY04.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY04.TabIndex = 19
        Me.btnTRIKEY04.Text = "4"
        Me.btnTRIKEY04.UseVisualStyleBackColor = True
        '
        'btnTRIKEY03
        '
        Me.btnTRIKEY03.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY03.Location = New System.Drawing.Point(125, 5)
        Me.btnTRIKEY03.Name = "btnTRIKEY03"
        Me.btnTRIKEY03.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY03.TabIndex = 18
        Me.btnTRIKEY03.Text = "3"
        Me.btnTRIKEY03.UseVisualStyleBackColor = True
        '
        'btnTRIKEY01
        '
        Me.btnTRIKEY01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTRIKEY01.Location = New System.Drawing.Point(5, 80)
        Me.btnTRIKEY01.Name = "btnTRIKEY01"
        Me.btnTRIKEY01.Size = New System.Drawing.Size(117, 71)
        Me.btnTRIKEY01.TabIndex = 16
        Me.btnTRIKEY01.Text = "1"
        Me.btnTRIKEY01.UseVisualStyleBackColor = True
        '
        'lblINPUT_GUIDE1
        '
        Me.lblINPUT_GUIDE1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblINPUT_GUIDE1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblINPUT_GUIDE1.ForeColor = System.Drawing.Color.White
        Me.lblINPUT_GUIDE1.Location = New System.Drawing.Point(765, 9)
        Me.lblINPUT_GUIDE1.Name = "lblINPUT_GUIDE1"
        Me.lblINPUT_GUIDE1.Size = New System.Drawing.Size(546, 26)
        Me.lblINPUT_GUIDE1.TabIndex = 4191
        Me.lblINPUT_GUIDE1.Text = "商品を入力してください。"
        Me.lblINPUT_GUIDE1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblINPUT_GUIDE1B
        '
        Me.lblINPUT_GUIDE1B.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblINPUT_GUIDE1B.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblINPUT_GUIDE1B.ForeColor = System.Drawing.Color.White
        Me.lblINPUT_GUIDE1B.Location = New System.Drawing.Point(759, 0)
        Me.lblINPUT_GUIDE1B.Name = "lblINPUT_GUIDE1B"
        Me.lblINPUT_GUIDE1B.Size = New System.Drawing.Size(605, 45)
        Me.lblINPUT_GUIDE1B.TabIndex = 4177
        Me.lblINPUT_GUIDE1B.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKINOU2_1
        '
        Me.pnlKINOU2_1.BackColor = System.Drawing.Color.MidnightBlue
        Me.pnlKINOU2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU22)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU23)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU24)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU19)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU20)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU21)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU16)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU17)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU18)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU13)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU14)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU15)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU10)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU11)
        Me.pnlKINOU2_1.Controls.Add(Me.btnKINOU12)
        Me.pnlKINOU2_1.Location = New System.Drawing.Point(995, 346)
        Me.pnlKINOU2_1.Name = "pnlKINOU2_1"
        Me.pnlKINOU2_1.Size = New System.Drawing.Size(369, 389)
        Me.pnlKINOU2_1.TabIndex = 4213
        '
        'btnKINOU22
        '
        Me.btnKINOU22.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKINOU22.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU22.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU22.Location = New System.Drawing.Point(6, 297)
        Me.btnKINOU22.Name = "btnKINOU22"
        Me.btnKINOU22.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU22.TabIndex = 3864
        Me.btnKINOU22.Text = "ジャーナル" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "検索"
        Me.btnKINOU22.UseVisualStyleBackColor = False
        '
        'btnKINOU23
        '
        Me.btnKINOU23.BackColor = System.Drawing.Color.CadetBlue
        Me.btnKINOU23.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU23.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU23.Location = New System.Drawing.Point(125, 297)
        Me.btnKINOU23.Name = "btnKINOU23"
        Me.btnKINOU23.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU23.TabIndex = 3863
        Me.btnKINOU23.Text = "両替" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（ドロワ開）"
        Me.btnKINOU23.UseVisualStyleBackColor = False
        '
        'btnKINOU24
        '
        Me.btnKINOU24.BackColor = System.Drawing.Color.White
        Me.btnKINOU24.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU24.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU24.Location = New System.Drawing.Point(244, 297)
    End Sub

End Class
