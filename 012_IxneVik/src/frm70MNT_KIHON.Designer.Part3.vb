Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(281, 118)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 18)
        Me.Label65.TabIndex = 86
        Me.Label65.Text = "ポイント"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(16, 112)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(196, 31)
        Me.Label66.TabIndex = 85
        Me.Label66.Text = "入会ポイント"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPointNyukai
        '
        Me.txtPointNyukai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointNyukai.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPointNyukai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPointNyukai.Location = New System.Drawing.Point(213, 112)
        Me.txtPointNyukai.MaxLength = 4
        Me.txtPointNyukai.Name = "txtPointNyukai"
        Me.txtPointNyukai.Size = New System.Drawing.Size(66, 31)
        Me.txtPointNyukai.TabIndex = 84
        Me.txtPointNyukai.Text = "1000"
        Me.txtPointNyukai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(281, 84)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(56, 18)
        Me.Label64.TabIndex = 83
        Me.Label64.Text = "ポイント"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPointBai2
        '
        Me.txtPointBai2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointBai2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPointBai2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPointBai2.Location = New System.Drawing.Point(356, 281)
        Me.txtPointBai2.MaxLength = 2
        Me.txtPointBai2.Name = "txtPointBai2"
        Me.txtPointBai2.Size = New System.Drawing.Size(28, 31)
        Me.txtPointBai2.TabIndex = 77
        Me.txtPointBai2.Text = "5"
        Me.txtPointBai2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(16, 78)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(196, 31)
        Me.Label52.TabIndex = 70
        Me.Label52.Text = "来店ポイント"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPointRaiten
        '
        Me.txtPointRaiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointRaiten.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPointRaiten.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPointRaiten.Location = New System.Drawing.Point(213, 78)
        Me.txtPointRaiten.MaxLength = 3
        Me.txtPointRaiten.Name = "txtPointRaiten"
        Me.txtPointRaiten.Size = New System.Drawing.Size(66, 31)
        Me.txtPointRaiten.TabIndex = 69
        Me.txtPointRaiten.Text = "1"
        Me.txtPointRaiten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(16, 215)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 97)
        Me.Label54.TabIndex = 66
        Me.Label54.Text = "倍セール" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(16, 44)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(196, 31)
        Me.Label55.TabIndex = 65
        Me.Label55.Text = "基本ポイント率"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPointBai1
        '
        Me.txtPointBai1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointBai1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPointBai1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPointBai1.Location = New System.Drawing.Point(264, 215)
        Me.txtPointBai1.MaxLength = 2
        Me.txtPointBai1.Name = "txtPointBai1"
        Me.txtPointBai1.Size = New System.Drawing.Size(28, 31)
        Me.txtPointBai1.TabIndex = 63
        Me.txtPointBai1.Text = "5"
        Me.txtPointBai1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPointRitsu
        '
        Me.txtPointRitsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointRitsu.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPointRitsu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPointRitsu.Location = New System.Drawing.Point(213, 44)
        Me.txtPointRitsu.MaxLength = 1
        Me.txtPointRitsu.Name = "txtPointRitsu"
        Me.txtPointRitsu.Size = New System.Drawing.Size(66, 31)
        Me.txtPointRitsu.TabIndex = 60
        Me.txtPointRitsu.Text = "1"
        Me.txtPointRitsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(281, 48)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(25, 23)
        Me.Label59.TabIndex = 71
        Me.Label59.Text = "%"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(382, 285)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(25, 23)
        Me.Label62.TabIndex = 78
        Me.Label62.Text = "倍"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(290, 219)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(25, 23)
        Me.Label50.TabIndex = 72
        Me.Label50.Text = "倍"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(316, 253)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 23)
        Me.Label56.TabIndex = 123
        Me.Label56.Text = "から"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(316, 285)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 23)
        Me.Label63.TabIndex = 124
        Me.Label63.Text = "まで"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(74, 70)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(212, 36)
        Me.Label57.TabIndex = 80
        Me.Label57.Text = "ポイント付与サービスの使用"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label58.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(70, 30)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(300, 28)
        Me.Label58.TabIndex = 79
        Me.Label58.Text = "ポイント付与サービス　設定"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKAIIN
        '
        Me.btnKAIIN.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.btnKAIIN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAIIN.Location = New System.Drawing.Point(1082, 30)
        Me.btnKAIIN.Name = "btnKAIIN"
        Me.btnKAIIN.Size = New System.Drawing.Size(203, 49)
        Me.btnKAIIN.TabIndex = 108
        Me.btnKAIIN.Text = "患者用会員マスタ作成"
        Me.btnKAIIN.UseVisualStyleBackColor = False
        '
        'btnPMAT_IMPORT
        '
        Me.btnPMAT_IMPORT.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.btnPMAT_IMPORT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPMAT_IMPORT.Location = New System.Drawing.Point(854, 30)
        Me.btnPMAT_IMPORT.Name = "btnPMAT_IMPORT"
        Me.btnPMAT_IMPORT.Size = New System.Drawing.Size(203, 49)
        Me.btnPMAT_IMPORT.TabIndex = 117
        Me.btnPMAT_IMPORT.Text = "会員マスタインポート"
        Me.btnPMAT_IMPORT.UseVisualStyleBackColor = False
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.btnKINOU40)
        Me.TabPage11.Controls.Add(Me.pnlKINOU2_2)
        Me.TabPage11.Controls.Add(Me.pnlSYOHIN)
        Me.TabPage11.Controls.Add(Me.pnlKINOU1)
        Me.TabPage11.Location = New System.Drawing.Point(4, 60)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage11.TabIndex = 12
        Me.TabPage11.Text = "■ﾌﾟﾘｾｯﾄｷｰTAB"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'btnKINOU40
        '
        Me.btnKINOU40.BackColor = System.Drawing.Color.White
        Me.btnKINOU40.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU40.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU40.Location = New System.Drawing.Point(982, 345)
        Me.btnKINOU40.Name = "btnKINOU40"
        Me.btnKINOU40.Size = New System.Drawing.Size(38, 45)
        Me.btnKINOU40.TabIndex = 4236
        Me.btnKINOU40.Text = "40"
        Me.btnKINOU40.UseVisualStyleBackColor = False
        Me.btnKINOU40.Visible = False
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
        Me.pnlKINOU2_2.Location = New System.Drawing.Point(657, 157)
        Me.pnlKINOU2_2.Name = "pnlKINOU2_2"
        Me.pnlKINOU2_2.Size = New System.Drawing.Size(321, 248)
        Me.pnlKINOU2_2.TabIndex = 4235
        '
        'btnKINOU37
        '
        Me.btnKINOU37.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU37.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU37.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU37.Location = New System.Drawing.Point(6, 186)
        Me.btnKINOU37.Name = "btnKINOU37"
        Me.btnKINOU37.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU37.TabIndex = 3864
        Me.btnKINOU37.UseVisualStyleBackColor = False
        '
        'btnKINOU38
        '
        Me.btnKINOU38.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU38.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU38.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU38.Location = New System.Drawing.Point(109, 186)
        Me.btnKINOU38.Name = "btnKINOU38"
        Me.btnKINOU38.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU38.TabIndex = 3863
        Me.btnKINOU38.UseVisualStyleBackColor = False
        '
        'btnKINOU39
        '
        Me.btnKINOU39.BackColor = System.Drawing.Color.White
        Me.btnKINOU39.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU39.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU39.Location = New System.Drawing.Point(212, 186)
        Me.btnKINOU39.Name = "btnKINOU39"
        Me.btnKINOU39.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU39.TabIndex = 3862
        Me.btnKINOU39.Text = "機能ボタン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "切替２→１"
        Me.btnKINOU39.UseVisualStyleBackColor = False
        '
        'btnKINOU34
        '
        Me.btnKINOU34.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU34.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU34.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU34.Location = New System.Drawing.Point(6, 141)
        Me.btnKINOU34.Name = "btnKINOU34"
        Me.btnKINOU34.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU34.TabIndex = 3861
        Me.btnKINOU34.UseVisualStyleBackColor = False
        '
        'btnKINOU35
        '
        Me.btnKINOU35.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU35.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU35.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU35.Location = New System.Drawing.Point(109, 141)
        Me.btnKINOU35.Name = "btnKINOU35"
        Me.btnKINOU35.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU35.TabIndex = 3860
        Me.btnKINOU35.UseVisualStyleBackColor = False
        '
        'btnKINOU36
        '
        Me.btnKINOU36.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU36.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU36.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU36.Location = New System.Drawing.Point(212, 141)
        Me.btnKINOU36.Name = "btnKINOU36"
        Me.btnKINOU36.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU36.TabIndex = 3859
        Me.btnKINOU36.UseVisualStyleBackColor = False
        '
        'btnKINOU31
        '
        Me.btnKINOU31.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU31.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU31.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU31.Location = New System.Drawing.Point(6, 96)
        Me.btnKINOU31.Name = "btnKINOU31"
        Me.btnKINOU31.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU31.TabIndex = 3858
        Me.btnKINOU31.UseVisualStyleBackColor = False
        '
        'btnKINOU32
        '
        Me.btnKINOU32.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU32.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU32.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU32.Location = New System.Drawing.Point(109, 96)
        Me.btnKINOU32.Name = "btnKINOU32"
        Me.btnKINOU32.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU32.TabIndex = 3857
        Me.btnKINOU32.UseVisualStyleBackColor = False
        '
        'btnKINOU33
        '
        Me.btnKINOU33.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU33.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU33.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU33.Location = New System.Drawing.Point(212, 96)
        Me.btnKINOU33.Name = "btnKINOU33"
        Me.btnKINOU33.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU33.TabIndex = 3856
        Me.btnKINOU33.UseVisualStyleBackColor = False
        '
        'btnKINOU28
        '
        Me.btnKINOU28.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU28.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU28.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU28.Location = New System.Drawing.Point(6, 51)
        Me.btnKINOU28.Name = "btnKINOU28"
        Me.btnKINOU28.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU28.TabIndex = 3855
        Me.btnKINOU28.UseVisualStyleBackColor = False
        '
        'btnKINOU29
        '
        Me.btnKINOU29.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU29.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU29.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU29.Location = New System.Drawing.Point(109, 51)
        Me.btnKINOU29.Name = "btnKINOU29"
        Me.btnKINOU29.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU29.TabIndex = 3854
        Me.btnKINOU29.Text = " "
        Me.btnKINOU29.UseVisualStyleBackColor = False
        '
        'btnKINOU30
        '
        Me.btnKINOU30.BackColor = System.Drawing.Color.LightGray
        Me.btnKINOU30.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU30.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU30.Location = New System.Drawing.Point(212, 51)
        Me.btnKINOU30.Name = "btnKINOU30"
        Me.btnKINOU30.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU30.TabIndex = 3853
        Me.btnKINOU30.Text = " "
        Me.btnKINOU30.UseVisualStyleBackColor = False
        '
        'btnKINOU25
        '
        Me.btnKINOU25.BackColor = System.Drawing.Color.Goldenrod
        Me.btnKINOU25.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU25.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU25.Location = New System.Drawing.Point(6, 6)
        Me.btnKINOU25.Name = "btnKINOU25"
        Me.btnKINOU25.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU25.TabIndex = 3852
        Me.btnKINOU25.Text = "見積作成"
        Me.btnKINOU25.UseVisualStyleBackColor = False
        '
        'btnKINOU26
        '
        Me.btnKINOU26.BackColor = System.Drawing.Color.Peru
        Me.btnKINOU26.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU26.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU26.Location = New System.Drawing.Point(109, 6)
        Me.btnKINOU26.Name = "btnKINOU26"
        Me.btnKINOU26.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU26.TabIndex = 3851
        Me.btnKINOU26.Text = "納品書" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再印刷"
        Me.btnKINOU26.UseVisualStyleBackColor = False
        '
        'btnKINOU27
        '
        Me.btnKINOU27.BackColor = System.Drawing.Color.Indigo
        Me.btnKINOU27.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU27.ForeColor = System.Drawing.Color.White
        Me.btnKINOU27.Location = New System.Drawing.Point(212, 6)
        Me.btnKINOU27.Name = "btnKINOU27"
        Me.btnKINOU27.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU27.TabIndex = 3850
        Me.btnKINOU27.Text = "調剤負担金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ロック解除"
        Me.btnKINOU27.UseVisualStyleBackColor = False
        '
        'pnlSYOHIN
        '
        Me.pnlSYOHIN.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlSYOHIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSYOHIN.Controls.Add(Me.txtTAB5)
        Me.pnlSYOHIN.Controls.Add(Me.txtTAB4)
        Me.pnlSYOHIN.Controls.Add(Me.txtTAB3)
        Me.pnlSYOHIN.Controls.Add(Me.txtTAB2)
        Me.pnlSYOHIN.Controls.Add(Me.txtTAB1)
        Me.pnlSYOHIN.Controls.Add(Me.btnTNEB_CANCEL)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABLINE)
        Me.pnlSYOHIN.Controls.Add(Me.Label75)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB02)
        Me.pnlSYOHIN.Controls.Add(Me.Label76)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB04)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB03)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY5)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB01)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY4)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY3)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY2)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY1)
        Me.pnlSYOHIN.Controls.Add(Me.Label77)
        Me.pnlSYOHIN.Location = New System.Drawing.Point(54, 17)
        Me.pnlSYOHIN.Name = "pnlSYOHIN"
        Me.pnlSYOHIN.Size = New System.Drawing.Size(233, 387)
        Me.pnlSYOHIN.TabIndex = 4202
        '
        'txtTAB5
        '
        Me.txtTAB5.BackColor = System.Drawing.Color.White
        Me.txtTAB5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTAB5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTAB5.Location = New System.Drawing.Point(5, 300)
        Me.txtTAB5.Multiline = True
        Me.txtTAB5.Name = "txtTAB5"
        Me.txtTAB5.Size = New System.Drawing.Size(104, 63)
        Me.txtTAB5.TabIndex = 4207
        Me.txtTAB5.Text = "XXXXXXXXXX"
        Me.txtTAB5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAB4
        '
        Me.txtTAB4.BackColor = System.Drawing.Color.White
        Me.txtTAB4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTAB4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTAB4.Location = New System.Drawing.Point(5, 229)
        Me.txtTAB4.Multiline = True
        Me.txtTAB4.Name = "txtTAB4"
        Me.txtTAB4.Size = New System.Drawing.Size(104, 63)
        Me.txtTAB4.TabIndex = 4206
        Me.txtTAB4.Text = "雑貨" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "衛生用品"
        Me.txtTAB4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAB3
        '
        Me.txtTAB3.BackColor = System.Drawing.Color.White
        Me.txtTAB3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTAB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTAB3.Location = New System.Drawing.Point(5, 158)
        Me.txtTAB3.Multiline = True
        Me.txtTAB3.Name = "txtTAB3"
        Me.txtTAB3.Size = New System.Drawing.Size(104, 63)
        Me.txtTAB3.TabIndex = 4205
        Me.txtTAB3.Text = "XXXXXXXXXX"
        Me.txtTAB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAB2
        '
        Me.txtTAB2.BackColor = System.Drawing.Color.White
        Me.txtTAB2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTAB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTAB2.Location = New System.Drawing.Point(5, 89)
        Me.txtTAB2.Multiline = True
        Me.txtTAB2.Name = "txtTAB2"
        Me.txtTAB2.Size = New System.Drawing.Size(104, 63)
        Me.txtTAB2.TabIndex = 4204
        Me.txtTAB2.Text = "XXXXXXXXXX"
        Me.txtTAB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAB1
        '
        Me.txtTAB1.BackColor = System.Drawing.Color.White
        Me.txtTAB1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTAB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTAB1.Location = New System.Drawing.Point(5, 20)
        Me.txtTAB1.Multiline = True
        Me.txtTAB1.Name = "txtTAB1"
        Me.txtTAB1.Size = New System.Drawing.Size(104, 63)
        Me.txtTAB1.TabIndex = 4203
        Me.txtTAB1.Text = "XXXXXXXXXX"
        Me.txtTAB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnTNEB_CANCEL
        '
        Me.btnTNEB_CANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnTNEB_CANCEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTNEB_CANCEL.Location = New System.Drawing.Point(876, 45)
        Me.btnTNEB_CANCEL.Name = "btnTNEB_CANCEL"
        Me.btnTNEB_CANCEL.Size = New System.Drawing.Size(112, 36)
        Me.btnTNEB_CANCEL.TabIndex = 3916
        Me.btnTNEB_CANCEL.Text = "値引取消"
        Me.btnTNEB_CANCEL.UseVisualStyleBackColor = False
        '
        'lblTABLINE
        '
        Me.lblTABLINE.BackColor = System.Drawing.Color.White
        Me.lblTABLINE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABLINE.ForeColor = System.Drawing.Color.Black
        Me.lblTABLINE.Location = New System.Drawing.Point(111, 18)
        Me.lblTABLINE.Name = "lblTABLINE"
        Me.lblTABLINE.Size = New System.Drawing.Size(4, 65)
        Me.lblTABLINE.TabIndex = 3948
        Me.lblTABLINE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Maroon
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Location = New System.Drawing.Point(876, 8)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(112, 35)
        Me.Label75.TabIndex = 3914
        Me.Label75.Text = "単品値引"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTABNEB02
        '
        Me.btnTABNEB02.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTABNEB02.Location = New System.Drawing.Point(876, 158)
        Me.btnTABNEB02.Name = "btnTABNEB02"
        Me.btnTABNEB02.Size = New System.Drawing.Size(112, 71)
        Me.btnTABNEB02.TabIndex = 24
        Me.btnTABNEB02.Text = "2"
        Me.btnTABNEB02.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label76.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(112, 88)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(2, 65)
        Me.Label76.TabIndex = 3947
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTABNEB04
        '
        Me.btnTABNEB04.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTABNEB04.Location = New System.Drawing.Point(876, 298)
        Me.btnTABNEB04.Name = "btnTABNEB04"
        Me.btnTABNEB04.Size = New System.Drawing.Size(112, 71)
        Me.btnTABNEB04.TabIndex = 19
        Me.btnTABNEB04.Text = "4"
        Me.btnTABNEB04.UseVisualStyleBackColor = True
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
        Me.lblTABKEY2.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblTABKEY1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Gainsboro
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(113, 2)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(760, 380)
        Me.Label77.TabIndex = 3946
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKINOU1
        '
        Me.pnlKINOU1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlKINOU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU22)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU07)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU23)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU08)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU24)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU06)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU19)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU04)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU20)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU03)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU21)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU05)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU16)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU02)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU17)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU09)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU18)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU01)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU13)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU10)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU14)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU12)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU15)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU11)
        Me.pnlKINOU1.Location = New System.Drawing.Point(339, 17)
        Me.pnlKINOU1.Name = "pnlKINOU1"
        Me.pnlKINOU1.Size = New System.Drawing.Size(311, 387)
        Me.pnlKINOU1.TabIndex = 4214
        '
        'btnKINOU22
        '
        Me.btnKINOU22.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKINOU22.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU22.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU22.Location = New System.Drawing.Point(3, 327)
        Me.btnKINOU22.Name = "btnKINOU22"
        Me.btnKINOU22.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU22.TabIndex = 3864
        Me.btnKINOU22.Text = "ジャーナル" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "検索"
        Me.btnKINOU22.UseVisualStyleBackColor = False
        '
        'btnKINOU07
        '
        Me.btnKINOU07.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKINOU07.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU07.ForeColor = System.Drawing.Color.White
        Me.btnKINOU07.Location = New System.Drawing.Point(3, 93)
        Me.btnKINOU07.Name = "btnKINOU07"
        Me.btnKINOU07.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU07.TabIndex = 3849
        Me.btnKINOU07.Text = "トップ画面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に戻る"
        Me.btnKINOU07.UseVisualStyleBackColor = False
        '
        'btnKINOU23
        '
        Me.btnKINOU23.BackColor = System.Drawing.Color.CadetBlue
        Me.btnKINOU23.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU23.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU23.Location = New System.Drawing.Point(104, 327)
        Me.btnKINOU23.Name = "btnKINOU23"
        Me.btnKINOU23.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU23.TabIndex = 3863
        Me.btnKINOU23.Text = "両替" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（ドロワ開）"
        Me.btnKINOU23.UseVisualStyleBackColor = False
        '
        'btnKINOU08
        '
        Me.btnKINOU08.BackColor = System.Drawing.Color.RosyBrown
        Me.btnKINOU08.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU08.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU08.Location = New System.Drawing.Point(104, 93)
        Me.btnKINOU08.Name = "btnKINOU08"
        Me.btnKINOU08.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU08.TabIndex = 3848
        Me.btnKINOU08.Text = "操作取消" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（／）"
        Me.btnKINOU08.UseVisualStyleBackColor = False
        '
        'btnKINOU24
        '
        Me.btnKINOU24.BackColor = System.Drawing.Color.White
        Me.btnKINOU24.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU24.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU24.Location = New System.Drawing.Point(206, 327)
        Me.btnKINOU24.Name = "btnKINOU24"
        Me.btnKINOU24.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU24.TabIndex = 3862
        Me.btnKINOU24.Text = "機能ボタン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "切替１→２"
        Me.btnKINOU24.UseVisualStyleBackColor = False
        '
        'btnKINOU06
        '
        Me.btnKINOU06.BackColor = System.Drawing.Color.CadetBlue
        Me.btnKINOU06.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU06.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU06.Location = New System.Drawing.Point(205, 48)
        Me.btnKINOU06.Name = "btnKINOU06"
        Me.btnKINOU06.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU06.TabIndex = 3847
        Me.btnKINOU06.Text = "【 数量 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "×"
        Me.btnKINOU06.UseVisualStyleBackColor = False
        '
        'btnKINOU19
        '
        Me.btnKINOU19.BackColor = System.Drawing.Color.Tomato
        Me.btnKINOU19.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU19.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU19.Location = New System.Drawing.Point(3, 282)
        Me.btnKINOU19.Name = "btnKINOU19"
        Me.btnKINOU19.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU19.TabIndex = 3861
        Me.btnKINOU19.Text = " 売掛患者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "検索"
        Me.btnKINOU19.UseVisualStyleBackColor = False
        '
        'btnKINOU04
        '
        Me.btnKINOU04.BackColor = System.Drawing.Color.DarkRed
        Me.btnKINOU04.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU04.ForeColor = System.Drawing.Color.White
        Me.btnKINOU04.Location = New System.Drawing.Point(3, 48)
        Me.btnKINOU04.Name = "btnKINOU04"
        Me.btnKINOU04.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU04.TabIndex = 3846
        Me.btnKINOU04.Text = "商品検索"
        Me.btnKINOU04.UseVisualStyleBackColor = False
        '
        'btnKINOU20
        '
        Me.btnKINOU20.BackColor = System.Drawing.Color.RosyBrown
        Me.btnKINOU20.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU20.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU20.Location = New System.Drawing.Point(104, 282)
        Me.btnKINOU20.Name = "btnKINOU20"
        Me.btnKINOU20.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU20.TabIndex = 3860
        Me.btnKINOU20.Text = "ポイント" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "会員検索"
        Me.btnKINOU20.UseVisualStyleBackColor = False
        '
        'btnKINOU03
        '
        Me.btnKINOU03.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKINOU03.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU03.ForeColor = System.Drawing.Color.White
        Me.btnKINOU03.Location = New System.Drawing.Point(205, 3)
        Me.btnKINOU03.Name = "btnKINOU03"
        Me.btnKINOU03.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU03.TabIndex = 3845
        Me.btnKINOU03.Text = "数字キー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示"
        Me.btnKINOU03.UseVisualStyleBackColor = False
        '
        'btnKINOU21
        '
        Me.btnKINOU21.BackColor = System.Drawing.Color.DarkGray
        Me.btnKINOU21.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU21.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU21.Location = New System.Drawing.Point(206, 282)
        Me.btnKINOU21.Name = "btnKINOU21"
        Me.btnKINOU21.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU21.TabIndex = 3859
        Me.btnKINOU21.Text = "患者購買" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "履歴検索"
        Me.btnKINOU21.UseVisualStyleBackColor = False
        '
        'btnKINOU05
        '
        Me.btnKINOU05.BackColor = System.Drawing.Color.DarkCyan
        Me.btnKINOU05.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU05.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU05.Location = New System.Drawing.Point(104, 48)
        Me.btnKINOU05.Name = "btnKINOU05"
        Me.btnKINOU05.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU05.TabIndex = 3844
        Me.btnKINOU05.Text = "税区分変更"
        Me.btnKINOU05.UseVisualStyleBackColor = False
        '
        'btnKINOU16
        '
        Me.btnKINOU16.BackColor = System.Drawing.Color.LightGreen
        Me.btnKINOU16.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU16.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU16.Location = New System.Drawing.Point(3, 236)
        Me.btnKINOU16.Name = "btnKINOU16"
        Me.btnKINOU16.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU16.TabIndex = 3858
        Me.btnKINOU16.Text = " レシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再印刷"
        Me.btnKINOU16.UseVisualStyleBackColor = False
        '
        'btnKINOU02
        '
        Me.btnKINOU02.BackColor = System.Drawing.Color.Tomato
        Me.btnKINOU02.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU02.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU02.Location = New System.Drawing.Point(104, 3)
        Me.btnKINOU02.Name = "btnKINOU02"
        Me.btnKINOU02.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU02.TabIndex = 36
        Me.btnKINOU02.Text = "明細取消"
        Me.btnKINOU02.UseVisualStyleBackColor = False
        '
        'btnKINOU17
        '
        Me.btnKINOU17.BackColor = System.Drawing.Color.LightGreen
        Me.btnKINOU17.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU17.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU17.Location = New System.Drawing.Point(104, 236)
        Me.btnKINOU17.Name = "btnKINOU17"
        Me.btnKINOU17.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU17.TabIndex = 3857
        Me.btnKINOU17.Text = " 領収書印刷"
        Me.btnKINOU17.UseVisualStyleBackColor = False
        '
        'btnKINOU09
        '
        Me.btnKINOU09.BackColor = System.Drawing.Color.Moccasin
        Me.btnKINOU09.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU09.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU09.Location = New System.Drawing.Point(205, 93)
        Me.btnKINOU09.Name = "btnKINOU09"
        Me.btnKINOU09.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU09.TabIndex = 31
        Me.btnKINOU09.Text = "お支払へ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Enter)"
        Me.btnKINOU09.UseVisualStyleBackColor = False
        '
        'btnKINOU18
        '
        Me.btnKINOU18.BackColor = System.Drawing.Color.DarkCyan
        Me.btnKINOU18.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU18.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU18.Location = New System.Drawing.Point(206, 236)
        Me.btnKINOU18.Name = "btnKINOU18"
        Me.btnKINOU18.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU18.TabIndex = 3856
        Me.btnKINOU18.Text = " 仮払金精算"
        Me.btnKINOU18.UseVisualStyleBackColor = False
        '
        'btnKINOU01
        '
        Me.btnKINOU01.BackColor = System.Drawing.Color.Blue
        Me.btnKINOU01.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU01.ForeColor = System.Drawing.Color.White
        Me.btnKINOU01.Location = New System.Drawing.Point(3, 3)
        Me.btnKINOU01.Name = "btnKINOU01"
        Me.btnKINOU01.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU01.TabIndex = 28
        Me.btnKINOU01.Text = "調剤負担金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "照会"
        Me.btnKINOU01.UseVisualStyleBackColor = False
        '
        'btnKINOU13
        '
        Me.btnKINOU13.BackColor = System.Drawing.Color.Peru
        Me.btnKINOU13.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU13.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU13.Location = New System.Drawing.Point(3, 191)
        Me.btnKINOU13.Name = "btnKINOU13"
        Me.btnKINOU13.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU13.TabIndex = 3855
        Me.btnKINOU13.Text = " レシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "取消"
        Me.btnKINOU13.UseVisualStyleBackColor = False
        '
        'btnKINOU10
        '
        Me.btnKINOU10.BackColor = System.Drawing.Color.Khaki
        Me.btnKINOU10.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU10.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU10.Location = New System.Drawing.Point(3, 146)
        Me.btnKINOU10.Name = "btnKINOU10"
        Me.btnKINOU10.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU10.TabIndex = 3852
        Me.btnKINOU10.Text = " 入金"
        Me.btnKINOU10.UseVisualStyleBackColor = False
        '
        'btnKINOU14
        '
        Me.btnKINOU14.BackColor = System.Drawing.Color.IndianRed
        Me.btnKINOU14.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU14.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU14.Location = New System.Drawing.Point(104, 191)
        Me.btnKINOU14.Name = "btnKINOU14"
        Me.btnKINOU14.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU14.TabIndex = 3854
        Me.btnKINOU14.Text = " 返品・返金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（明細入力）"
        Me.btnKINOU14.UseVisualStyleBackColor = False
        '
        'btnKINOU12
        '
        Me.btnKINOU12.BackColor = System.Drawing.Color.Khaki
        Me.btnKINOU12.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU12.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU12.Location = New System.Drawing.Point(206, 146)
        Me.btnKINOU12.Name = "btnKINOU12"
        Me.btnKINOU12.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU12.TabIndex = 3850
        Me.btnKINOU12.Text = "釣銭準備金"
        Me.btnKINOU12.UseVisualStyleBackColor = False
        '
        'btnKINOU15
        '
        Me.btnKINOU15.BackColor = System.Drawing.Color.IndianRed
        Me.btnKINOU15.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU15.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU15.Location = New System.Drawing.Point(206, 191)
        Me.btnKINOU15.Name = "btnKINOU15"
        Me.btnKINOU15.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU15.TabIndex = 3853
        Me.btnKINOU15.Text = " 返品・返金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（レシート）"
        Me.btnKINOU15.UseVisualStyleBackColor = False
        '
        'btnKINOU11
        '
        Me.btnKINOU11.BackColor = System.Drawing.Color.Khaki
        Me.btnKINOU11.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU11.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU11.Location = New System.Drawing.Point(104, 146)
        Me.btnKINOU11.Name = "btnKINOU11"
        Me.btnKINOU11.Size = New System.Drawing.Size(100, 45)
        Me.btnKINOU11.TabIndex = 3851
        Me.btnKINOU11.Text = " 出金"
        Me.btnKINOU11.UseVisualStyleBackColor = False
        '
        'TabUrikake1
        '
        Me.TabUrikake1.Controls.Add(Me.txtSEI_FAXN)
        Me.TabUrikake1.Controls.Add(Me.Label330)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_FAXN)
        Me.TabUrikake1.Controls.Add(Me.Label329)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_NAME2)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_NAME2)
        Me.TabUrikake1.Controls.Add(Me.Label178)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_DAIH)
        Me.TabUrikake1.Controls.Add(Me.Label179)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_MEIGI)
        Me.TabUrikake1.Controls.Add(Me.Label180)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_YUBN)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_KOZA)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_BANK)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_TELN)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_ADR2)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_ADR1)
        Me.TabUrikake1.Controls.Add(Me.txtSEI2_NAME1)
        Me.TabUrikake1.Controls.Add(Me.Label181)
        Me.TabUrikake1.Controls.Add(Me.Label182)
        Me.TabUrikake1.Controls.Add(Me.Label183)
        Me.TabUrikake1.Controls.Add(Me.Label184)
        Me.TabUrikake1.Controls.Add(Me.Label185)
        Me.TabUrikake1.Controls.Add(Me.Label186)
        Me.TabUrikake1.Controls.Add(Me.Label187)
        Me.TabUrikake1.Controls.Add(Me.Label108)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_DAIH)
        Me.TabUrikake1.Controls.Add(Me.Label142)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_MEIGI)
        Me.TabUrikake1.Controls.Add(Me.Label110)
        Me.TabUrikake1.Controls.Add(Me.Label67)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_YUBN)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_KOZA)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_BANK)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_TELN)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_ADR2)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_ADR1)
        Me.TabUrikake1.Controls.Add(Me.txtSEI_NAME1)
        Me.TabUrikake1.Controls.Add(Me.Label33)
        Me.TabUrikake1.Controls.Add(Me.Label39)
        Me.TabUrikake1.Controls.Add(Me.Label40)
        Me.TabUrikake1.Controls.Add(Me.Label34)
        Me.TabUrikake1.Controls.Add(Me.Label36)
        Me.TabUrikake1.Controls.Add(Me.Label37)
        Me.TabUrikake1.Controls.Add(Me.Label38)
        Me.TabUrikake1.Location = New System.Drawing.Point(4, 60)
        Me.TabUrikake1.Name = "TabUrikake1"
        Me.TabUrikake1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUrikake1.Size = New System.Drawing.Size(1332, 485)
        Me.TabUrikake1.TabIndex = 4
        Me.TabUrikake1.Text = "■売掛請求元"
        Me.TabUrikake1.UseVisualStyleBackColor = True
        '
        'txtSEI_FAXN
        '
        Me.txtSEI_FAXN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_FAXN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_FAXN.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI_FAXN.Location = New System.Drawing.Point(449, 308)
        Me.txtSEI_FAXN.MaxLength = 30
        Me.txtSEI_FAXN.Name = "txtSEI_FAXN"
        Me.txtSEI_FAXN.Size = New System.Drawing.Size(170, 31)
        Me.txtSEI_FAXN.TabIndex = 112
        Me.txtSEI_FAXN.Text = "0000-00-0000"
        '
        'Label330
        '
        Me.Label330.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label330.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label330.ForeColor = System.Drawing.Color.Black
        Me.Label330.Location = New System.Drawing.Point(335, 308)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(108, 30)
        Me.Label330.TabIndex = 113
        Me.Label330.Text = "ＦＡＸ番号"
        Me.Label330.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI2_FAXN
        '
        Me.txtSEI2_FAXN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_FAXN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_FAXN.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI2_FAXN.Location = New System.Drawing.Point(1101, 307)
        Me.txtSEI2_FAXN.MaxLength = 30
        Me.txtSEI2_FAXN.Name = "txtSEI2_FAXN"
        Me.txtSEI2_FAXN.Size = New System.Drawing.Size(170, 31)
        Me.txtSEI2_FAXN.TabIndex = 110
        Me.txtSEI2_FAXN.Text = "0000-00-0000"
        '
        'Label329
        '
        Me.Label329.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label329.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label329.ForeColor = System.Drawing.Color.Black
        Me.Label329.Location = New System.Drawing.Point(987, 307)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(108, 30)
        Me.Label329.TabIndex = 111
        Me.Label329.Text = "ＦＡＸ番号"
        Me.Label329.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI2_NAME2
        '
        Me.txtSEI2_NAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_NAME2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_NAME2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_NAME2.Location = New System.Drawing.Point(807, 130)
    End Sub

End Class
