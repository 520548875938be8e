Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm70MNT_KIHON))
        '
        'txtSEI2_NAME2
        '
        Me.txtSEI2_NAME2.MaxLength = 30
        Me.txtSEI2_NAME2.Name = "txtSEI2_NAME2"
        Me.txtSEI2_NAME2.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_NAME2.TabIndex = 109
        Me.txtSEI2_NAME2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI_NAME2
        '
        Me.txtSEI_NAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_NAME2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_NAME2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_NAME2.Location = New System.Drawing.Point(154, 130)
        Me.txtSEI_NAME2.MaxLength = 30
        Me.txtSEI_NAME2.Name = "txtSEI_NAME2"
        Me.txtSEI_NAME2.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_NAME2.TabIndex = 108
        Me.txtSEI_NAME2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label178
        '
        Me.Label178.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label178.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label178.ForeColor = System.Drawing.Color.White
        Me.Label178.Location = New System.Drawing.Point(693, 60)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(170, 28)
        Me.Label178.TabIndex = 107
        Me.Label178.Text = "売掛請求元情報２"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI2_DAIH
        '
        Me.txtSEI2_DAIH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_DAIH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_DAIH.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_DAIH.Location = New System.Drawing.Point(807, 167)
        Me.txtSEI2_DAIH.MaxLength = 30
        Me.txtSEI2_DAIH.Name = "txtSEI2_DAIH"
        Me.txtSEI2_DAIH.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_DAIH.TabIndex = 105
        Me.txtSEI2_DAIH.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label179
        '
        Me.Label179.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label179.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label179.ForeColor = System.Drawing.Color.Black
        Me.Label179.Location = New System.Drawing.Point(693, 167)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(108, 30)
        Me.Label179.TabIndex = 106
        Me.Label179.Text = "代表者"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI2_MEIGI
        '
        Me.txtSEI2_MEIGI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_MEIGI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_MEIGI.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_MEIGI.Location = New System.Drawing.Point(807, 416)
        Me.txtSEI2_MEIGI.MaxLength = 30
        Me.txtSEI2_MEIGI.Name = "txtSEI2_MEIGI"
        Me.txtSEI2_MEIGI.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_MEIGI.TabIndex = 103
        Me.txtSEI2_MEIGI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label180
        '
        Me.Label180.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label180.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label180.ForeColor = System.Drawing.Color.Black
        Me.Label180.Location = New System.Drawing.Point(693, 416)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(108, 30)
        Me.Label180.TabIndex = 104
        Me.Label180.Text = "口座名義"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI2_YUBN
        '
        Me.txtSEI2_YUBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_YUBN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_YUBN.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI2_YUBN.Location = New System.Drawing.Point(807, 208)
        Me.txtSEI2_YUBN.MaxLength = 15
        Me.txtSEI2_YUBN.Name = "txtSEI2_YUBN"
        Me.txtSEI2_YUBN.Size = New System.Drawing.Size(107, 31)
        Me.txtSEI2_YUBN.TabIndex = 90
        Me.txtSEI2_YUBN.Text = "123-4567"
        '
        'txtSEI2_KOZA
        '
        Me.txtSEI2_KOZA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_KOZA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_KOZA.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI2_KOZA.Location = New System.Drawing.Point(807, 383)
        Me.txtSEI2_KOZA.MaxLength = 15
        Me.txtSEI2_KOZA.Name = "txtSEI2_KOZA"
        Me.txtSEI2_KOZA.Size = New System.Drawing.Size(230, 31)
        Me.txtSEI2_KOZA.TabIndex = 95
        Me.txtSEI2_KOZA.Text = "12345678"
        '
        'txtSEI2_BANK
        '
        Me.txtSEI2_BANK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_BANK.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_BANK.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_BANK.Location = New System.Drawing.Point(807, 350)
        Me.txtSEI2_BANK.MaxLength = 30
        Me.txtSEI2_BANK.Name = "txtSEI2_BANK"
        Me.txtSEI2_BANK.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_BANK.TabIndex = 94
        Me.txtSEI2_BANK.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI2_TELN
        '
        Me.txtSEI2_TELN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_TELN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_TELN.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI2_TELN.Location = New System.Drawing.Point(807, 307)
        Me.txtSEI2_TELN.MaxLength = 30
        Me.txtSEI2_TELN.Name = "txtSEI2_TELN"
        Me.txtSEI2_TELN.Size = New System.Drawing.Size(170, 31)
        Me.txtSEI2_TELN.TabIndex = 93
        Me.txtSEI2_TELN.Text = "0123-45-6789"
        '
        'txtSEI2_ADR2
        '
        Me.txtSEI2_ADR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_ADR2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_ADR2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_ADR2.Location = New System.Drawing.Point(807, 274)
        Me.txtSEI2_ADR2.MaxLength = 30
        Me.txtSEI2_ADR2.Name = "txtSEI2_ADR2"
        Me.txtSEI2_ADR2.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_ADR2.TabIndex = 92
        Me.txtSEI2_ADR2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI2_ADR1
        '
        Me.txtSEI2_ADR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_ADR1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_ADR1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_ADR1.Location = New System.Drawing.Point(807, 241)
        Me.txtSEI2_ADR1.MaxLength = 30
        Me.txtSEI2_ADR1.Name = "txtSEI2_ADR1"
        Me.txtSEI2_ADR1.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_ADR1.TabIndex = 91
        Me.txtSEI2_ADR1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI2_NAME1
        '
        Me.txtSEI2_NAME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI2_NAME1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI2_NAME1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI2_NAME1.Location = New System.Drawing.Point(807, 97)
        Me.txtSEI2_NAME1.MaxLength = 30
        Me.txtSEI2_NAME1.Name = "txtSEI2_NAME1"
        Me.txtSEI2_NAME1.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI2_NAME1.TabIndex = 89
        Me.txtSEI2_NAME1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label181
        '
        Me.Label181.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label181.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label181.ForeColor = System.Drawing.Color.Black
        Me.Label181.Location = New System.Drawing.Point(693, 208)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(108, 30)
        Me.Label181.TabIndex = 102
        Me.Label181.Text = "郵便番号"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label182
        '
        Me.Label182.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label182.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.Black
        Me.Label182.Location = New System.Drawing.Point(693, 383)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(108, 30)
        Me.Label182.TabIndex = 101
        Me.Label182.Text = "口座番号"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label183
        '
        Me.Label183.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label183.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label183.ForeColor = System.Drawing.Color.Black
        Me.Label183.Location = New System.Drawing.Point(693, 350)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(108, 30)
        Me.Label183.TabIndex = 100
        Me.Label183.Text = "銀行支店"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label184
        '
        Me.Label184.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label184.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label184.ForeColor = System.Drawing.Color.Black
        Me.Label184.Location = New System.Drawing.Point(693, 307)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(108, 30)
        Me.Label184.TabIndex = 99
        Me.Label184.Text = "電話番号"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label185
        '
        Me.Label185.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label185.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label185.ForeColor = System.Drawing.Color.Black
        Me.Label185.Location = New System.Drawing.Point(693, 274)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(108, 30)
        Me.Label185.TabIndex = 98
        Me.Label185.Text = "住所２"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label186
        '
        Me.Label186.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label186.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label186.ForeColor = System.Drawing.Color.Black
        Me.Label186.Location = New System.Drawing.Point(693, 241)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(108, 30)
        Me.Label186.TabIndex = 97
        Me.Label186.Text = "住所１"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label187
        '
        Me.Label187.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label187.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label187.ForeColor = System.Drawing.Color.Black
        Me.Label187.Location = New System.Drawing.Point(693, 97)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(108, 30)
        Me.Label187.TabIndex = 96
        Me.Label187.Text = "請求元名称"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label108.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.White
        Me.Label108.Location = New System.Drawing.Point(40, 60)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(170, 28)
        Me.Label108.TabIndex = 88
        Me.Label108.Text = "売掛請求元情報１"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI_DAIH
        '
        Me.txtSEI_DAIH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_DAIH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_DAIH.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_DAIH.Location = New System.Drawing.Point(154, 167)
        Me.txtSEI_DAIH.MaxLength = 30
        Me.txtSEI_DAIH.Name = "txtSEI_DAIH"
        Me.txtSEI_DAIH.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_DAIH.TabIndex = 86
        Me.txtSEI_DAIH.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label142.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.Black
        Me.Label142.Location = New System.Drawing.Point(40, 167)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(108, 30)
        Me.Label142.TabIndex = 87
        Me.Label142.Text = "代表者"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI_MEIGI
        '
        Me.txtSEI_MEIGI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_MEIGI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_MEIGI.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_MEIGI.Location = New System.Drawing.Point(154, 416)
        Me.txtSEI_MEIGI.MaxLength = 30
        Me.txtSEI_MEIGI.Name = "txtSEI_MEIGI"
        Me.txtSEI_MEIGI.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_MEIGI.TabIndex = 84
        Me.txtSEI_MEIGI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label110.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(40, 416)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(108, 30)
        Me.Label110.TabIndex = 85
        Me.Label110.Text = "口座名義"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label67.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(40, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(250, 28)
        Me.Label67.TabIndex = 83
        Me.Label67.Text = "売掛請求情報設定"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEI_YUBN
        '
        Me.txtSEI_YUBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_YUBN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_YUBN.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI_YUBN.Location = New System.Drawing.Point(154, 208)
        Me.txtSEI_YUBN.MaxLength = 15
        Me.txtSEI_YUBN.Name = "txtSEI_YUBN"
        Me.txtSEI_YUBN.Size = New System.Drawing.Size(107, 31)
        Me.txtSEI_YUBN.TabIndex = 41
        Me.txtSEI_YUBN.Text = "123-4567"
        '
        'txtSEI_KOZA
        '
        Me.txtSEI_KOZA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_KOZA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_KOZA.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI_KOZA.Location = New System.Drawing.Point(154, 383)
        Me.txtSEI_KOZA.MaxLength = 15
        Me.txtSEI_KOZA.Name = "txtSEI_KOZA"
        Me.txtSEI_KOZA.Size = New System.Drawing.Size(230, 31)
        Me.txtSEI_KOZA.TabIndex = 46
        Me.txtSEI_KOZA.Text = "12345678"
        '
        'txtSEI_BANK
        '
        Me.txtSEI_BANK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_BANK.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_BANK.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_BANK.Location = New System.Drawing.Point(154, 350)
        Me.txtSEI_BANK.MaxLength = 30
        Me.txtSEI_BANK.Name = "txtSEI_BANK"
        Me.txtSEI_BANK.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_BANK.TabIndex = 45
        Me.txtSEI_BANK.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI_TELN
        '
        Me.txtSEI_TELN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_TELN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_TELN.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSEI_TELN.Location = New System.Drawing.Point(154, 307)
        Me.txtSEI_TELN.MaxLength = 30
        Me.txtSEI_TELN.Name = "txtSEI_TELN"
        Me.txtSEI_TELN.Size = New System.Drawing.Size(170, 31)
        Me.txtSEI_TELN.TabIndex = 44
        Me.txtSEI_TELN.Text = "12345678"
        '
        'txtSEI_ADR2
        '
        Me.txtSEI_ADR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_ADR2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_ADR2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_ADR2.Location = New System.Drawing.Point(154, 274)
        Me.txtSEI_ADR2.MaxLength = 30
        Me.txtSEI_ADR2.Name = "txtSEI_ADR2"
        Me.txtSEI_ADR2.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_ADR2.TabIndex = 43
        Me.txtSEI_ADR2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI_ADR1
        '
        Me.txtSEI_ADR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_ADR1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_ADR1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_ADR1.Location = New System.Drawing.Point(154, 241)
        Me.txtSEI_ADR1.MaxLength = 30
        Me.txtSEI_ADR1.Name = "txtSEI_ADR1"
        Me.txtSEI_ADR1.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_ADR1.TabIndex = 42
        Me.txtSEI_ADR1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtSEI_NAME1
        '
        Me.txtSEI_NAME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSEI_NAME1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEI_NAME1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSEI_NAME1.Location = New System.Drawing.Point(154, 97)
        Me.txtSEI_NAME1.MaxLength = 30
        Me.txtSEI_NAME1.Name = "txtSEI_NAME1"
        Me.txtSEI_NAME1.Size = New System.Drawing.Size(370, 31)
        Me.txtSEI_NAME1.TabIndex = 40
        Me.txtSEI_NAME1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label33.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(40, 208)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(108, 30)
        Me.Label33.TabIndex = 82
        Me.Label33.Text = "郵便番号"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label39.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(40, 383)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(108, 30)
        Me.Label39.TabIndex = 79
        Me.Label39.Text = "口座番号"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label40.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(40, 350)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(108, 30)
        Me.Label40.TabIndex = 78
        Me.Label40.Text = "銀行支店"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label34.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(40, 307)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(108, 30)
        Me.Label34.TabIndex = 71
        Me.Label34.Text = "電話番号"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label36.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(40, 274)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 30)
        Me.Label36.TabIndex = 70
        Me.Label36.Text = "住所２"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(40, 241)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 30)
        Me.Label37.TabIndex = 69
        Me.Label37.Text = "住所１"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(40, 97)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(108, 30)
        Me.Label38.TabIndex = 68
        Me.Label38.Text = "請求元名称"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage07
        '
        Me.TabPage07.Controls.Add(Me.pnlNSIPS)
        Me.TabPage07.Controls.Add(Me.Label94)
        Me.TabPage07.Controls.Add(Me.cmbRESECON)
        Me.TabPage07.Controls.Add(Me.Label92)
        Me.TabPage07.Location = New System.Drawing.Point(4, 60)
        Me.TabPage07.Name = "TabPage07"
        Me.TabPage07.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage07.TabIndex = 9
        Me.TabPage07.Text = "■レセコン連携"
        Me.TabPage07.UseVisualStyleBackColor = True
        '
        'pnlNSIPS
        '
        Me.pnlNSIPS.Controls.Add(Me.txtJBAI_SEIKYU)
        Me.pnlNSIPS.Controls.Add(Me.Label345)
        Me.pnlNSIPS.Controls.Add(Me.txtJBAI_BUNSYO)
        Me.pnlNSIPS.Controls.Add(Me.txtJBAI_TANKA)
        Me.pnlNSIPS.Controls.Add(Me.Label343)
        Me.pnlNSIPS.Controls.Add(Me.Label344)
        Me.pnlNSIPS.Controls.Add(Me.Label342)
        Me.pnlNSIPS.Controls.Add(Me.cmbHOTKEY)
        Me.pnlNSIPS.Controls.Add(Me.chkKAKO_MISYU)
        Me.pnlNSIPS.Controls.Add(Me.Label97)
        Me.pnlNSIPS.Controls.Add(Me.pnlNSIPS_URIBMN)
        Me.pnlNSIPS.Controls.Add(Me.radNSIPS_URIKBN2)
        Me.pnlNSIPS.Controls.Add(Me.Label189)
        Me.pnlNSIPS.Controls.Add(Me.radNSIPS_URIKBN1)
        Me.pnlNSIPS.Controls.Add(Me.GroupBox3)
        Me.pnlNSIPS.Controls.Add(Me.Label172)
        Me.pnlNSIPS.Controls.Add(Me.Label152)
        Me.pnlNSIPS.Controls.Add(Me.Label173)
        Me.pnlNSIPS.Controls.Add(Me.txtHOTKEY)
        Me.pnlNSIPS.Controls.Add(Me.Label3)
        Me.pnlNSIPS.Controls.Add(Me.Label225)
        Me.pnlNSIPS.Controls.Add(Me.txtNSIPS_MAE)
        Me.pnlNSIPS.Controls.Add(Me.txtNSIPS_START)
        Me.pnlNSIPS.Controls.Add(Me.txtNSIPS_PATH)
        Me.pnlNSIPS.Controls.Add(Me.Label25)
        Me.pnlNSIPS.Controls.Add(Me.Label224)
        Me.pnlNSIPS.Controls.Add(Me.txtNSIPS_SANTEI)
        Me.pnlNSIPS.Controls.Add(Me.Label221)
        Me.pnlNSIPS.Controls.Add(Me.Label26)
        Me.pnlNSIPS.Controls.Add(Me.Label27)
        Me.pnlNSIPS.Controls.Add(Me.Label220)
        Me.pnlNSIPS.Controls.Add(Me.Label217)
        Me.pnlNSIPS.Controls.Add(Me.btnNSIPS_DLOG)
        Me.pnlNSIPS.Controls.Add(Me.Label215)
        Me.pnlNSIPS.Controls.Add(Me.Label218)
        Me.pnlNSIPS.Controls.Add(Me.Label219)
        Me.pnlNSIPS.Location = New System.Drawing.Point(30, 67)
        Me.pnlNSIPS.Name = "pnlNSIPS"
        Me.pnlNSIPS.Size = New System.Drawing.Size(1267, 353)
        Me.pnlNSIPS.TabIndex = 118
        '
        'txtJBAI_SEIKYU
        '
        Me.txtJBAI_SEIKYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJBAI_SEIKYU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJBAI_SEIKYU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJBAI_SEIKYU.Location = New System.Drawing.Point(423, 278)
        Me.txtJBAI_SEIKYU.MaxLength = 3
        Me.txtJBAI_SEIKYU.Name = "txtJBAI_SEIKYU"
        Me.txtJBAI_SEIKYU.Size = New System.Drawing.Size(22, 30)
        Me.txtJBAI_SEIKYU.TabIndex = 152
        Me.txtJBAI_SEIKYU.Text = "1"
        Me.txtJBAI_SEIKYU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.BackColor = System.Drawing.Color.Transparent
        Me.Label345.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label345.ForeColor = System.Drawing.Color.Black
        Me.Label345.Location = New System.Drawing.Point(349, 285)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(68, 18)
        Me.Label345.TabIndex = 151
        Me.Label345.Text = "請求元情報"
        Me.Label345.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJBAI_BUNSYO
        '
        Me.txtJBAI_BUNSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJBAI_BUNSYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJBAI_BUNSYO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJBAI_BUNSYO.Location = New System.Drawing.Point(283, 279)
        Me.txtJBAI_BUNSYO.MaxLength = 5
        Me.txtJBAI_BUNSYO.Name = "txtJBAI_BUNSYO"
        Me.txtJBAI_BUNSYO.Size = New System.Drawing.Size(59, 30)
        Me.txtJBAI_BUNSYO.TabIndex = 149
        Me.txtJBAI_BUNSYO.Text = "999"
        Me.txtJBAI_BUNSYO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJBAI_TANKA
        '
        Me.txtJBAI_TANKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJBAI_TANKA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJBAI_TANKA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJBAI_TANKA.Location = New System.Drawing.Point(194, 279)
        Me.txtJBAI_TANKA.MaxLength = 3
        Me.txtJBAI_TANKA.Name = "txtJBAI_TANKA"
        Me.txtJBAI_TANKA.Size = New System.Drawing.Size(36, 30)
        Me.txtJBAI_TANKA.TabIndex = 147
        Me.txtJBAI_TANKA.Text = "999"
        Me.txtJBAI_TANKA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.BackColor = System.Drawing.Color.Transparent
        Me.Label343.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label343.ForeColor = System.Drawing.Color.Black
        Me.Label343.Location = New System.Drawing.Point(236, 285)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(44, 18)
        Me.Label343.TabIndex = 150
        Me.Label343.Text = "文書代"
        Me.Label343.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.BackColor = System.Drawing.Color.Transparent
        Me.Label344.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label344.ForeColor = System.Drawing.Color.Black
        Me.Label344.Location = New System.Drawing.Point(136, 285)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(56, 18)
        Me.Label344.TabIndex = 148
        Me.Label344.Text = "１点単価"
        Me.Label344.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label342
        '
        Me.Label342.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label342.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label342.ForeColor = System.Drawing.Color.White
        Me.Label342.Location = New System.Drawing.Point(10, 278)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(120, 30)
        Me.Label342.TabIndex = 146
        Me.Label342.Text = "自賠責管理"
        Me.Label342.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHOTKEY
        '
        Me.cmbHOTKEY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHOTKEY.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHOTKEY.FormattingEnabled = True
        Me.cmbHOTKEY.Location = New System.Drawing.Point(231, 174)
        Me.cmbHOTKEY.Name = "cmbHOTKEY"
        Me.cmbHOTKEY.Size = New System.Drawing.Size(154, 29)
        Me.cmbHOTKEY.TabIndex = 145
        '
        'chkKAKO_MISYU
        '
        Me.chkKAKO_MISYU.AutoSize = True
        Me.chkKAKO_MISYU.Location = New System.Drawing.Point(658, 72)
        Me.chkKAKO_MISYU.Name = "chkKAKO_MISYU"
        Me.chkKAKO_MISYU.Size = New System.Drawing.Size(436, 27)
        Me.chkKAKO_MISYU.TabIndex = 144
        Me.chkKAKO_MISYU.Text = "←ﾁｪｯｸしたとき運用開始日より前の未収金のみ取り込みます"
        Me.chkKAKO_MISYU.UseVisualStyleBackColor = True
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Location = New System.Drawing.Point(498, 71)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(170, 24)
        Me.Label97.TabIndex = 143
        Me.Label97.Text = "【過去未収金取込み】"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlNSIPS_URIBMN
        '
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.txtNSIPS_URIBMN3)
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.Label155)
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.txtNSIPS_URIBMN2)
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.Label154)
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.Label153)
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.Label157)
        Me.pnlNSIPS_URIBMN.Controls.Add(Me.Label156)
        Me.pnlNSIPS_URIBMN.Location = New System.Drawing.Point(10, 242)
        Me.pnlNSIPS_URIBMN.Name = "pnlNSIPS_URIBMN"
        Me.pnlNSIPS_URIBMN.Size = New System.Drawing.Size(443, 33)
        Me.pnlNSIPS_URIBMN.TabIndex = 127
        '
        'txtNSIPS_URIBMN3
        '
        Me.txtNSIPS_URIBMN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_URIBMN3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_URIBMN3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_URIBMN3.Location = New System.Drawing.Point(375, 1)
        Me.txtNSIPS_URIBMN3.MaxLength = 3
        Me.txtNSIPS_URIBMN3.Name = "txtNSIPS_URIBMN3"
        Me.txtNSIPS_URIBMN3.Size = New System.Drawing.Size(36, 30)
        Me.txtNSIPS_URIBMN3.TabIndex = 125
        Me.txtNSIPS_URIBMN3.Text = "999"
        Me.txtNSIPS_URIBMN3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.Gainsboro
        Me.Label155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label155.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.Black
        Me.Label155.Location = New System.Drawing.Point(199, 1)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(36, 30)
        Me.Label155.TabIndex = 123
        Me.Label155.Text = "1"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNSIPS_URIBMN2
        '
        Me.txtNSIPS_URIBMN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_URIBMN2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_URIBMN2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_URIBMN2.Location = New System.Drawing.Point(286, 1)
        Me.txtNSIPS_URIBMN2.MaxLength = 3
        Me.txtNSIPS_URIBMN2.Name = "txtNSIPS_URIBMN2"
        Me.txtNSIPS_URIBMN2.Size = New System.Drawing.Size(36, 30)
        Me.txtNSIPS_URIBMN2.TabIndex = 122
        Me.txtNSIPS_URIBMN2.Text = "999"
        Me.txtNSIPS_URIBMN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.Transparent
        Me.Label154.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label154.ForeColor = System.Drawing.Color.Black
        Me.Label154.Location = New System.Drawing.Point(129, 7)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(68, 18)
        Me.Label154.TabIndex = 121
        Me.Label154.Text = "一部負担金"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label153.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label153.ForeColor = System.Drawing.Color.White
        Me.Label153.Location = New System.Drawing.Point(0, 1)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(120, 30)
        Me.Label153.TabIndex = 120
        Me.Label153.Text = "売上計上部門"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.Color.Transparent
        Me.Label157.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.Black
        Me.Label157.Location = New System.Drawing.Point(328, 7)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(44, 18)
        Me.Label157.TabIndex = 126
        Me.Label157.Text = "その他"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(241, 7)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(44, 18)
        Me.Label156.TabIndex = 124
        Me.Label156.Text = "容器代"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radNSIPS_URIKBN2
        '
        Me.radNSIPS_URIKBN2.AutoSize = True
        Me.radNSIPS_URIKBN2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radNSIPS_URIKBN2.Location = New System.Drawing.Point(194, 212)
        Me.radNSIPS_URIKBN2.Name = "radNSIPS_URIKBN2"
        Me.radNSIPS_URIKBN2.Size = New System.Drawing.Size(158, 22)
        Me.radNSIPS_URIKBN2.TabIndex = 129
        Me.radNSIPS_URIKBN2.TabStop = True
        Me.radNSIPS_URIKBN2.Text = "容器代、その他を分ける"
        Me.radNSIPS_URIKBN2.UseVisualStyleBackColor = True
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.BackColor = System.Drawing.Color.Transparent
        Me.Label189.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label189.ForeColor = System.Drawing.Color.Blue
        Me.Label189.Location = New System.Drawing.Point(264, 84)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(80, 18)
        Me.Label189.TabIndex = 142
        Me.Label189.Text = "の形式で設定"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radNSIPS_URIKBN1
        '
        Me.radNSIPS_URIKBN1.AutoSize = True
        Me.radNSIPS_URIKBN1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radNSIPS_URIKBN1.Location = New System.Drawing.Point(139, 212)
        Me.radNSIPS_URIKBN1.Name = "radNSIPS_URIKBN1"
        Me.radNSIPS_URIKBN1.Size = New System.Drawing.Size(50, 22)
        Me.radNSIPS_URIKBN1.TabIndex = 128
        Me.radNSIPS_URIKBN1.TabStop = True
        Me.radNSIPS_URIKBN1.Text = "一括"
        Me.radNSIPS_URIKBN1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.pnlKEISEN)
        Me.GroupBox3.Controls.Add(Me.pnlCYOZAI_PRINTER)
        Me.GroupBox3.Controls.Add(Me.Panel11)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.Label174)
        Me.GroupBox3.Controls.Add(Me.txtCYOZAI_PRINT)
        Me.GroupBox3.Controls.Add(Me.Label175)
        Me.GroupBox3.Controls.Add(Me.Label176)
        Me.GroupBox3.Location = New System.Drawing.Point(501, 102)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(740, 238)
        Me.GroupBox3.TabIndex = 140
        Me.GroupBox3.TabStop = False
        '
        'pnlKEISEN
        '
        Me.pnlKEISEN.Controls.Add(Me.Label353)
        Me.pnlKEISEN.Controls.Add(Me.Panel28)
        Me.pnlKEISEN.Location = New System.Drawing.Point(416, 15)
        Me.pnlKEISEN.Name = "pnlKEISEN"
        Me.pnlKEISEN.Size = New System.Drawing.Size(318, 42)
        Me.pnlKEISEN.TabIndex = 147
        '
        'Label353
        '
        Me.Label353.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label353.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label353.ForeColor = System.Drawing.Color.White
        Me.Label353.Location = New System.Drawing.Point(5, 6)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(120, 30)
        Me.Label353.TabIndex = 138
        Me.Label353.Text = "罫線の有無"
        Me.Label353.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel28
        '
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.radKEISEN_ARI)
        Me.Panel28.Controls.Add(Me.radKEISEN_NASHI)
        Me.Panel28.Location = New System.Drawing.Point(129, 6)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(133, 31)
        Me.Panel28.TabIndex = 116
        '
        'radKEISEN_ARI
        '
        Me.radKEISEN_ARI.AutoSize = True
        Me.radKEISEN_ARI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radKEISEN_ARI.Location = New System.Drawing.Point(72, 3)
        Me.radKEISEN_ARI.Name = "radKEISEN_ARI"
        Me.radKEISEN_ARI.Size = New System.Drawing.Size(40, 24)
        Me.radKEISEN_ARI.TabIndex = 1
        Me.radKEISEN_ARI.TabStop = True
        Me.radKEISEN_ARI.Text = "有"
        Me.radKEISEN_ARI.UseVisualStyleBackColor = True
        '
        'radKEISEN_NASHI
        '
        Me.radKEISEN_NASHI.AutoSize = True
        Me.radKEISEN_NASHI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radKEISEN_NASHI.Location = New System.Drawing.Point(15, 3)
        Me.radKEISEN_NASHI.Name = "radKEISEN_NASHI"
        Me.radKEISEN_NASHI.Size = New System.Drawing.Size(40, 24)
        Me.radKEISEN_NASHI.TabIndex = 0
        Me.radKEISEN_NASHI.TabStop = True
        Me.radKEISEN_NASHI.Text = "無"
        Me.radKEISEN_NASHI.UseVisualStyleBackColor = True
        '
        'pnlCYOZAI_PRINTER
        '
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.cmbPRINTER3)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label267)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label28)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label266)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Panel2)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label177)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Panel4)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label30)
        Me.pnlCYOZAI_PRINTER.Location = New System.Drawing.Point(5, 96)
        Me.pnlCYOZAI_PRINTER.Name = "pnlCYOZAI_PRINTER"
        Me.pnlCYOZAI_PRINTER.Size = New System.Drawing.Size(713, 118)
        Me.pnlCYOZAI_PRINTER.TabIndex = 146
        '
        'cmbPRINTER3
        '
        Me.cmbPRINTER3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER3.FormattingEnabled = True
        Me.cmbPRINTER3.Location = New System.Drawing.Point(129, 43)
        Me.cmbPRINTER3.Name = "cmbPRINTER3"
        Me.cmbPRINTER3.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER3.TabIndex = 113
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.BackColor = System.Drawing.Color.Transparent
        Me.Label267.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label267.ForeColor = System.Drawing.Color.Black
        Me.Label267.Location = New System.Drawing.Point(300, 22)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(250, 17)
        Me.Label267.TabIndex = 145
        Me.Label267.Text = "印刷するとき指定します。（下半分は白紙です）"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(5, 44)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 30)
        Me.Label28.TabIndex = 112
        Me.Label28.Text = "プリンター"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.BackColor = System.Drawing.Color.Transparent
        Me.Label266.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label266.ForeColor = System.Drawing.Color.Black
        Me.Label266.Location = New System.Drawing.Point(276, 6)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(383, 17)
        Me.Label266.TabIndex = 144
        Me.Label266.Text = "A4：領収書サイズはA5です。A5に印刷できるプリンターが無く、A4用紙に"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.radPRT3)
        Me.Panel2.Controls.Add(Me.radPRT2)
        Me.Panel2.Controls.Add(Me.radPRT1)
        Me.Panel2.Location = New System.Drawing.Point(129, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(512, 31)
        Me.Panel2.TabIndex = 140
        '
        'radPRT3
        '
        Me.radPRT3.AutoSize = True
        Me.radPRT3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRT3.Location = New System.Drawing.Point(319, 4)
        Me.radPRT3.Name = "radPRT3"
        Me.radPRT3.Size = New System.Drawing.Size(194, 22)
        Me.radPRT3.TabIndex = 139
        Me.radPRT3.TabStop = True
        Me.radPRT3.Text = "決済時に印刷（プレビュー無）"
        Me.radPRT3.UseVisualStyleBackColor = True
        '
        'radPRT2
        '
        Me.radPRT2.AutoSize = True
        Me.radPRT2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRT2.Location = New System.Drawing.Point(127, 4)
        Me.radPRT2.Name = "radPRT2"
        Me.radPRT2.Size = New System.Drawing.Size(194, 22)
        Me.radPRT2.TabIndex = 1
        Me.radPRT2.TabStop = True
        Me.radPRT2.Text = "決済時に印刷（プレビュー有）"
        Me.radPRT2.UseVisualStyleBackColor = True
        '
        'radPRT1
        '
        Me.radPRT1.AutoSize = True
        Me.radPRT1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRT1.Location = New System.Drawing.Point(12, 4)
        Me.radPRT1.Name = "radPRT1"
        Me.radPRT1.Size = New System.Drawing.Size(110, 22)
        Me.radPRT1.TabIndex = 0
        Me.radPRT1.TabStop = True
        Me.radPRT1.Text = "算定画面で印刷"
        Me.radPRT1.UseVisualStyleBackColor = True
        '
        'Label177
        '
        Me.Label177.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label177.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label177.ForeColor = System.Drawing.Color.White
        Me.Label177.Location = New System.Drawing.Point(5, 6)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(120, 30)
        Me.Label177.TabIndex = 138
        Me.Label177.Text = "用紙サイズ"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.radA4)
        Me.Panel4.Controls.Add(Me.radA5)
        Me.Panel4.Location = New System.Drawing.Point(129, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(133, 31)
        Me.Panel4.TabIndex = 116
        '
        'radA4
        '
        Me.radA4.AutoSize = True
        Me.radA4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radA4.Location = New System.Drawing.Point(72, 3)
        Me.radA4.Name = "radA4"
        Me.radA4.Size = New System.Drawing.Size(44, 24)
        Me.radA4.TabIndex = 1
        Me.radA4.TabStop = True
        Me.radA4.Text = "A4"
        Me.radA4.UseVisualStyleBackColor = True
        '
        'radA5
        '
        Me.radA5.AutoSize = True
        Me.radA5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radA5.Location = New System.Drawing.Point(15, 3)
        Me.radA5.Name = "radA5"
        Me.radA5.Size = New System.Drawing.Size(44, 24)
        Me.radA5.TabIndex = 0
        Me.radA5.TabStop = True
        Me.radA5.Text = "A5"
        Me.radA5.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(5, 81)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 30)
        Me.Label30.TabIndex = 114
        Me.Label30.Text = "調剤領収印刷"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.radPRTKBN2)
        Me.Panel11.Controls.Add(Me.radPRTKBN1)
        Me.Panel11.Location = New System.Drawing.Point(134, 59)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(336, 31)
        Me.Panel11.TabIndex = 143
        '
        'radPRTKBN2
        '
        Me.radPRTKBN2.AutoSize = True
        Me.radPRTKBN2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRTKBN2.Location = New System.Drawing.Point(156, 3)
        Me.radPRTKBN2.Name = "radPRTKBN2"
        Me.radPRTKBN2.Size = New System.Drawing.Size(144, 24)
        Me.radPRTKBN2.TabIndex = 139
        Me.radPRTKBN2.TabStop = True
        Me.radPRTKBN2.Text = "レシートプリンター"
        Me.radPRTKBN2.UseVisualStyleBackColor = True
        '
        'radPRTKBN1
        '
        Me.radPRTKBN1.AutoSize = True
        Me.radPRTKBN1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRTKBN1.Location = New System.Drawing.Point(17, 3)
        Me.radPRTKBN1.Name = "radPRTKBN1"
        Me.radPRTKBN1.Size = New System.Drawing.Size(131, 24)
        Me.radPRTKBN1.TabIndex = 0
        Me.radPRTKBN1.TabStop = True
        Me.radPRTKBN1.Text = "ぺージプリンター"
        Me.radPRTKBN1.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label93.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(10, 59)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 30)
        Me.Label93.TabIndex = 141
        Me.Label93.Text = "プリンター区分"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.BackColor = System.Drawing.Color.Transparent
        Me.Label174.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label174.ForeColor = System.Drawing.Color.Blue
        Me.Label174.Location = New System.Drawing.Point(169, 38)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(70, 17)
        Me.Label174.TabIndex = 137
        Me.Label174.Text = "1：全て印刷"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCYOZAI_PRINT
        '
        Me.txtCYOZAI_PRINT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCYOZAI_PRINT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCYOZAI_PRINT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCYOZAI_PRINT.Location = New System.Drawing.Point(134, 24)
        Me.txtCYOZAI_PRINT.MaxLength = 1
        Me.txtCYOZAI_PRINT.Name = "txtCYOZAI_PRINT"
        Me.txtCYOZAI_PRINT.Size = New System.Drawing.Size(31, 31)
        Me.txtCYOZAI_PRINT.TabIndex = 136
        Me.txtCYOZAI_PRINT.Text = "9"
        '
        'Label175
        '
        Me.Label175.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label175.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label175.ForeColor = System.Drawing.Color.White
        Me.Label175.Location = New System.Drawing.Point(10, 24)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(120, 30)
        Me.Label175.TabIndex = 135
        Me.Label175.Text = "印刷対象"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.BackColor = System.Drawing.Color.Transparent
        Me.Label176.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label176.ForeColor = System.Drawing.Color.Blue
        Me.Label176.Location = New System.Drawing.Point(168, 24)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(125, 17)
        Me.Label176.TabIndex = 134
        Me.Label176.Text = "0：レジ算定分のみ印刷"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.BackColor = System.Drawing.Color.Transparent
        Me.Label172.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.Blue
        Me.Label172.Location = New System.Drawing.Point(174, 187)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(48, 17)
        Me.Label172.TabIndex = 133
        Me.Label172.Text = "1：有効"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label152.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label152.ForeColor = System.Drawing.Color.White
        Me.Label152.Location = New System.Drawing.Point(10, 208)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(120, 30)
        Me.Label152.TabIndex = 117
        Me.Label152.Text = "負担金売上計上"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.BackColor = System.Drawing.Color.Transparent
        Me.Label173.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label173.ForeColor = System.Drawing.Color.Blue
        Me.Label173.Location = New System.Drawing.Point(174, 174)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(48, 17)
        Me.Label173.TabIndex = 132
        Me.Label173.Text = "0：無効"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHOTKEY
        '
        Me.txtHOTKEY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHOTKEY.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHOTKEY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHOTKEY.Location = New System.Drawing.Point(139, 173)
        Me.txtHOTKEY.MaxLength = 1
        Me.txtHOTKEY.Name = "txtHOTKEY"
        Me.txtHOTKEY.Size = New System.Drawing.Size(31, 31)
        Me.txtHOTKEY.TabIndex = 131
        Me.txtHOTKEY.Text = "9"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(10, 173)
        Me.Label3.Name = "Label3"
    End Sub

End Class
