Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Forms

Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.cmbSIWAKE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSIWAKE.FormattingEnabled = True
        Me.cmbSIWAKE.Location = New System.Drawing.Point(235, 70)
        Me.cmbSIWAKE.Name = "cmbSIWAKE"
        Me.cmbSIWAKE.Size = New System.Drawing.Size(341, 31)
        Me.cmbSIWAKE.TabIndex = 95
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label124.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.White
        Me.Label124.Location = New System.Drawing.Point(70, 70)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(160, 30)
        Me.Label124.TabIndex = 10150
        Me.Label124.Text = "連携する会計ソフト"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnIMP_SHIIRE)
        Me.TabPage1.Controls.Add(Me.Label139)
        Me.TabPage1.Controls.Add(Me.Label140)
        Me.TabPage1.Controls.Add(Me.Label141)
        Me.TabPage1.Controls.Add(Me.btnIMP_SYOHIN)
        Me.TabPage1.Controls.Add(Me.btnIMP_BUNRUI1)
        Me.TabPage1.Controls.Add(Me.Label138)
        Me.TabPage1.Controls.Add(Me.Label135)
        Me.TabPage1.Controls.Add(Me.Label133)
        Me.TabPage1.Controls.Add(Me.Label132)
        Me.TabPage1.Controls.Add(Me.btnIMP_BUMON)
        Me.TabPage1.Controls.Add(Me.Label131)
        Me.TabPage1.Controls.Add(Me.chkIMP_BUMN_HEN2)
        Me.TabPage1.Controls.Add(Me.chkIMP_BUMN_HEN1)
        Me.TabPage1.Controls.Add(Me.Label130)
        Me.TabPage1.Controls.Add(Me.Label129)
        Me.TabPage1.Controls.Add(Me.Label128)
        Me.TabPage1.Controls.Add(Me.Label127)
        Me.TabPage1.Controls.Add(Me.Label126)
        Me.TabPage1.Location = New System.Drawing.Point(4, 60)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage1.TabIndex = 20
        Me.TabPage1.Text = "■インポート"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnIMP_SHIIRE
        '
        Me.btnIMP_SHIIRE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnIMP_SHIIRE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMP_SHIIRE.Location = New System.Drawing.Point(878, 181)
        Me.btnIMP_SHIIRE.Name = "btnIMP_SHIIRE"
        Me.btnIMP_SHIIRE.Size = New System.Drawing.Size(94, 34)
        Me.btnIMP_SHIIRE.TabIndex = 116
        Me.btnIMP_SHIIRE.Text = "インポート"
        Me.btnIMP_SHIIRE.UseVisualStyleBackColor = False
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.Color.White
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.Location = New System.Drawing.Point(859, 174)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(132, 48)
        Me.Label139.TabIndex = 115
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.Color.White
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label140.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.Location = New System.Drawing.Point(201, 174)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(659, 48)
        Me.Label140.TabIndex = 114
        Me.Label140.Text = "仕入先コード 888 は小分仕入 999 はその他仕入先としてシステムで使用しています。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "インポートデータは　仕入先コード ,仕入先名　のCSVファイル形式にしてください。"
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.Color.White
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label141.ForeColor = System.Drawing.Color.Black
        Me.Label141.Location = New System.Drawing.Point(70, 174)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(132, 48)
        Me.Label141.TabIndex = 113
        Me.Label141.Text = "仕入先"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnIMP_SYOHIN
        '
        Me.btnIMP_SYOHIN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnIMP_SYOHIN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMP_SYOHIN.Location = New System.Drawing.Point(878, 229)
        Me.btnIMP_SYOHIN.Name = "btnIMP_SYOHIN"
        Me.btnIMP_SYOHIN.Size = New System.Drawing.Size(94, 34)
        Me.btnIMP_SYOHIN.TabIndex = 112
        Me.btnIMP_SYOHIN.Text = "インポート"
        Me.btnIMP_SYOHIN.UseVisualStyleBackColor = False
        '
        'btnIMP_BUNRUI1
        '
        Me.btnIMP_BUNRUI1.BackColor = System.Drawing.Color.SteelBlue
        Me.btnIMP_BUNRUI1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMP_BUNRUI1.Location = New System.Drawing.Point(878, 134)
        Me.btnIMP_BUNRUI1.Name = "btnIMP_BUNRUI1"
        Me.btnIMP_BUNRUI1.Size = New System.Drawing.Size(94, 34)
        Me.btnIMP_BUNRUI1.TabIndex = 111
        Me.btnIMP_BUNRUI1.Text = "インポート"
        Me.btnIMP_BUNRUI1.UseVisualStyleBackColor = False
        '
        'Label138
        '
        Me.Label138.BackColor = System.Drawing.Color.White
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label138.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.Black
        Me.Label138.Location = New System.Drawing.Point(859, 221)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(132, 48)
        Me.Label138.TabIndex = 110
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.White
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.Black
        Me.Label135.Location = New System.Drawing.Point(201, 221)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(659, 48)
        Me.Label135.TabIndex = 109
        Me.Label135.Text = "インポート先の商品マスタの項目に対してインポート元のCSVファイルの項目を定義する方法でインポートします。インポート元のCSVファイルに無い項目は規定値を設定でき" &
    "ます。"
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.White
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(859, 127)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(132, 48)
        Me.Label133.TabIndex = 108
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.White
        Me.Label132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label132.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.Black
        Me.Label132.Location = New System.Drawing.Point(201, 127)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(659, 48)
        Me.Label132.TabIndex = 107
        Me.Label132.Text = "インポートデータは　大分類コード ,大分類名　のCSVファイル形式にしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "分類を使用していない場合は省略で" &
    "きます。"
        '
        'btnIMP_BUMON
        '
        Me.btnIMP_BUMON.BackColor = System.Drawing.Color.SteelBlue
        Me.btnIMP_BUMON.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMP_BUMON.Location = New System.Drawing.Point(878, 87)
        Me.btnIMP_BUMON.Name = "btnIMP_BUMON"
        Me.btnIMP_BUMON.Size = New System.Drawing.Size(94, 34)
        Me.btnIMP_BUMON.TabIndex = 106
        Me.btnIMP_BUMON.Text = "インポート"
        Me.btnIMP_BUMON.UseVisualStyleBackColor = False
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.White
        Me.Label131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label131.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.Black
        Me.Label131.Location = New System.Drawing.Point(859, 80)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(132, 48)
        Me.Label131.TabIndex = 105
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkIMP_BUMN_HEN2
        '
        Me.chkIMP_BUMN_HEN2.AutoSize = True
        Me.chkIMP_BUMN_HEN2.Location = New System.Drawing.Point(741, 100)
        Me.chkIMP_BUMN_HEN2.Name = "chkIMP_BUMN_HEN2"
        Me.chkIMP_BUMN_HEN2.Size = New System.Drawing.Size(116, 27)
        Me.chkIMP_BUMN_HEN2.TabIndex = 104
        Me.chkIMP_BUMN_HEN2.Text = "＋100に変換"
        Me.chkIMP_BUMN_HEN2.UseVisualStyleBackColor = True
        '
        'chkIMP_BUMN_HEN1
        '
        Me.chkIMP_BUMN_HEN1.AutoSize = True
        Me.chkIMP_BUMN_HEN1.Location = New System.Drawing.Point(741, 81)
        Me.chkIMP_BUMN_HEN1.Name = "chkIMP_BUMN_HEN1"
        Me.chkIMP_BUMN_HEN1.Size = New System.Drawing.Size(107, 27)
        Me.chkIMP_BUMN_HEN1.TabIndex = 103
        Me.chkIMP_BUMN_HEN1.Text = "＋10に変換"
        Me.chkIMP_BUMN_HEN1.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.White
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Black
        Me.Label130.Location = New System.Drawing.Point(201, 80)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(659, 48)
        Me.Label130.TabIndex = 101
        Me.Label130.Text = "部門１~４は調剤売上でシステムが使用しています。　インポートデータに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１~４が含まれる場合は、＋10又は＋100への変換を指定してください。"
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.White
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Location = New System.Drawing.Point(70, 221)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(132, 48)
        Me.Label129.TabIndex = 100
        Me.Label129.Text = "商品"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.White
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(70, 127)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(132, 48)
        Me.Label128.TabIndex = 99
        Me.Label128.Text = "商品大分類"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.White
        Me.Label127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label127.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Location = New System.Drawing.Point(70, 80)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(132, 48)
        Me.Label127.TabIndex = 98
        Me.Label127.Text = "部門"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label126.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.White
        Me.Label126.Location = New System.Drawing.Point(70, 30)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(300, 28)
        Me.Label126.TabIndex = 97
        Me.Label126.Text = "マスターインポート"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage15.Controls.Add(Me.Label171)
        Me.TabPage15.Controls.Add(Me.Label170)
        Me.TabPage15.Controls.Add(Me.Label169)
        Me.TabPage15.Controls.Add(Me.btnDB_REBUILD)
        Me.TabPage15.Controls.Add(Me.btnDB_RESTORE)
        Me.TabPage15.Controls.Add(Me.pnlDBLOAD)
        Me.TabPage15.Controls.Add(Me.lblDBLOAD_PATH)
        Me.TabPage15.Controls.Add(Me.Label35)
        Me.TabPage15.Controls.Add(Me.Label31)
        Me.TabPage15.Controls.Add(Me.Label32)
        Me.TabPage15.Controls.Add(Me.Panel1)
        Me.TabPage15.Location = New System.Drawing.Point(4, 60)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage15.TabIndex = 15
        Me.TabPage15.Text = "■ＤＢリストア"
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.BackColor = System.Drawing.Color.Transparent
        Me.Label171.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label171.ForeColor = System.Drawing.Color.Black
        Me.Label171.Location = New System.Drawing.Point(378, 290)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(458, 24)
        Me.Label171.TabIndex = 84
        Me.Label171.Text = "現在使用しているＤＢが劣化したとき、ＤＢを再構築します。"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.BackColor = System.Drawing.Color.Transparent
        Me.Label170.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label170.ForeColor = System.Drawing.Color.Black
        Me.Label170.Location = New System.Drawing.Point(378, 266)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(458, 24)
        Me.Label170.TabIndex = 83
        Me.Label170.Text = "現在使用しているＤＢのデータを新しいＤＢにコピーします。"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.Transparent
        Me.Label169.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.Black
        Me.Label169.Location = New System.Drawing.Point(378, 174)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(522, 24)
        Me.Label169.TabIndex = 82
        Me.Label169.Text = "バックアップしたＤＢを現在使用しているＤＢに上書きコピーします。"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDB_REBUILD
        '
        Me.btnDB_REBUILD.AutoSize = True
        Me.btnDB_REBUILD.BackColor = System.Drawing.Color.Firebrick
        Me.btnDB_REBUILD.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDB_REBUILD.ForeColor = System.Drawing.Color.White
        Me.btnDB_REBUILD.Location = New System.Drawing.Point(110, 256)
        Me.btnDB_REBUILD.Name = "btnDB_REBUILD"
        Me.btnDB_REBUILD.Size = New System.Drawing.Size(246, 68)
        Me.btnDB_REBUILD.TabIndex = 81
        Me.btnDB_REBUILD.Text = "DB 再構築"
        Me.btnDB_REBUILD.UseVisualStyleBackColor = False
        '
        'btnDB_RESTORE
        '
        Me.btnDB_RESTORE.AutoSize = True
        Me.btnDB_RESTORE.BackColor = System.Drawing.Color.Blue
        Me.btnDB_RESTORE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDB_RESTORE.ForeColor = System.Drawing.Color.White
        Me.btnDB_RESTORE.Location = New System.Drawing.Point(110, 166)
        Me.btnDB_RESTORE.Name = "btnDB_RESTORE"
        Me.btnDB_RESTORE.Size = New System.Drawing.Size(246, 68)
        Me.btnDB_RESTORE.TabIndex = 80
        Me.btnDB_RESTORE.Text = "DBリストア"
        Me.btnDB_RESTORE.UseVisualStyleBackColor = False
        '
        'pnlDBLOAD
        '
        Me.pnlDBLOAD.Controls.Add(Me.btnDBLOAD_PATH)
        Me.pnlDBLOAD.Controls.Add(Me.txtDBLOAD_PATH)
        Me.pnlDBLOAD.Location = New System.Drawing.Point(154, 126)
        Me.pnlDBLOAD.Name = "pnlDBLOAD"
        Me.pnlDBLOAD.Size = New System.Drawing.Size(712, 38)
        Me.pnlDBLOAD.TabIndex = 79
        Me.pnlDBLOAD.Visible = False
        '
        'btnDBLOAD_PATH
        '
        Me.btnDBLOAD_PATH.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDBLOAD_PATH.Location = New System.Drawing.Point(617, 1)
        Me.btnDBLOAD_PATH.Name = "btnDBLOAD_PATH"
        Me.btnDBLOAD_PATH.Size = New System.Drawing.Size(79, 30)
        Me.btnDBLOAD_PATH.TabIndex = 75
        Me.btnDBLOAD_PATH.Text = "検索"
        Me.btnDBLOAD_PATH.UseVisualStyleBackColor = False
        '
        'txtDBLOAD_PATH
        '
        Me.txtDBLOAD_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDBLOAD_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDBLOAD_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDBLOAD_PATH.Location = New System.Drawing.Point(0, 0)
        Me.txtDBLOAD_PATH.MaxLength = 30
        Me.txtDBLOAD_PATH.Name = "txtDBLOAD_PATH"
        Me.txtDBLOAD_PATH.Size = New System.Drawing.Size(606, 31)
        Me.txtDBLOAD_PATH.TabIndex = 73
        '
        'lblDBLOAD_PATH
        '
        Me.lblDBLOAD_PATH.BackColor = System.Drawing.Color.White
        Me.lblDBLOAD_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDBLOAD_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDBLOAD_PATH.ForeColor = System.Drawing.Color.Black
        Me.lblDBLOAD_PATH.Location = New System.Drawing.Point(154, 92)
        Me.lblDBLOAD_PATH.Name = "lblDBLOAD_PATH"
        Me.lblDBLOAD_PATH.Size = New System.Drawing.Size(606, 30)
        Me.lblDBLOAD_PATH.TabIndex = 78
        Me.lblDBLOAD_PATH.Text = "フォルダ"
        Me.lblDBLOAD_PATH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(40, 92)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(108, 30)
        Me.Label35.TabIndex = 74
        Me.Label35.Text = "ＤＢ指定"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(40, 47)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(108, 30)
        Me.Label31.TabIndex = 70
        Me.Label31.Text = "ＤＢの場所"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(40, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 24)
        Me.Label32.TabIndex = 71
        Me.Label32.Text = "リストアＤＢ"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.radDBKBN2)
        Me.Panel1.Controls.Add(Me.radDBKBN1)
        Me.Panel1.Location = New System.Drawing.Point(154, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(350, 30)
        Me.Panel1.TabIndex = 77
        '
        'radDBKBN2
        '
        Me.radDBKBN2.AutoSize = True
        Me.radDBKBN2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radDBKBN2.Location = New System.Drawing.Point(199, 3)
        Me.radDBKBN2.Name = "radDBKBN2"
        Me.radDBKBN2.Size = New System.Drawing.Size(98, 22)
        Me.radDBKBN2.TabIndex = 2
        Me.radDBKBN2.Text = "フォルダ指定"
        Me.radDBKBN2.UseVisualStyleBackColor = True
        '
        'radDBKBN1
        '
        Me.radDBKBN1.AutoSize = True
        Me.radDBKBN1.Checked = True
        Me.radDBKBN1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radDBKBN1.Location = New System.Drawing.Point(26, 3)
        Me.radDBKBN1.Name = "radDBKBN1"
        Me.radDBKBN1.Size = New System.Drawing.Size(150, 22)
        Me.radDBKBN1.TabIndex = 1
        Me.radDBKBN1.TabStop = True
        Me.radDBKBN1.Text = "バックアップ フォルダ"
        Me.radDBKBN1.UseVisualStyleBackColor = True
        '
        'frm70MNT_KIHON
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1356, 758)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnUPDATE)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm70MNT_KIHON"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.grpSVMODE.ResumeLayout(False)
        Me.grpSVMODE.PerformLayout()
        Me.pnlNSIS_RESET.ResumeLayout(False)
        Me.pnlNSIS_RESET.PerformLayout()
        Me.pnlSVRPSWD.ResumeLayout(False)
        Me.pnlTEST.ResumeLayout(False)
        Me.pnlTEST.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.pnlKINOU2_2.ResumeLayout(False)
        Me.pnlSYOHIN.ResumeLayout(False)
        Me.pnlSYOHIN.PerformLayout()
        Me.pnlKINOU1.ResumeLayout(False)
        Me.TabUrikake1.ResumeLayout(False)
        Me.TabUrikake1.PerformLayout()
        Me.TabPage07.ResumeLayout(False)
        Me.TabPage07.PerformLayout()
        Me.pnlNSIPS.ResumeLayout(False)
        Me.pnlNSIPS.PerformLayout()
        Me.pnlNSIPS_URIBMN.ResumeLayout(False)
        Me.pnlNSIPS_URIBMN.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlKEISEN.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.pnlCYOZAI_PRINTER.ResumeLayout(False)
        Me.pnlCYOZAI_PRINTER.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabPage06.ResumeLayout(False)
        Me.TabPage06.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.pnlBCDHYO.ResumeLayout(False)
        Me.pnlBCDHYO.PerformLayout()
        Me.pnlGLORY_SUBBTN.ResumeLayout(False)
        Me.pnlGLORY_SUBBTN.PerformLayout()
        Me.pnlGLORY_SELF.ResumeLayout(False)
        Me.pnlGLORY_SELF.PerformLayout()
        Me.TabPage05.ResumeLayout(False)
        Me.TabPage05.PerformLayout()
        Me.pnlSUBDSP.ResumeLayout(False)
        Me.pnlSUBDSP.PerformLayout()
        Me.pnlBAITAI1.ResumeLayout(False)
        Me.pnlBAITAI1.PerformLayout()
        Me.pnlBAITAI0.ResumeLayout(False)
        Me.pnlBAITAI0.PerformLayout()
        Me.TabPage04.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage03.ResumeLayout(False)
        Me.TabPage03.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage02.ResumeLayout(False)
        Me.TabPage02.PerformLayout()
        Me.TabPage01.ResumeLayout(False)
        Me.TabPage01.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabUrikake2.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.pnlKOUFURI.ResumeLayout(False)
        Me.pnlKOUFURI.PerformLayout()
        Me.TabPage09.ResumeLayout(False)
        Me.TabPage09.PerformLayout()
        Me.pnlFENRADOR_ON.ResumeLayout(False)
        Me.pnlFENRADOR_ON.PerformLayout()
        Me.pnlQRBRAND.ResumeLayout(False)
        Me.pnlQRBRAND.PerformLayout()
        Me.pnlTSUSIN.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.pnlFENRADOR_MODE.ResumeLayout(False)
        Me.pnlFENRADOR_MODE.PerformLayout()
        Me.pnlDRANONOR_ON.ResumeLayout(False)
        Me.pnlDRANONOR_ON.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.pnlSTARPAY_ON.ResumeLayout(False)
        Me.pnlSTARPAY_ON.PerformLayout()
        CType(Me.picStarPay14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlFUKURO.ResumeLayout(False)
        Me.pnlFUKURO.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.pnlDBLOAD.ResumeLayout(False)
        Me.pnlDBLOAD.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
