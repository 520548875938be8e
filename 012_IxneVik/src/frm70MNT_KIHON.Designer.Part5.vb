Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Label3.Size = New System.Drawing.Size(120, 30)
        Me.Label3.TabIndex = 129
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label225.AutoSize = True
        Me.Label225.BackColor = System.Drawing.Color.Transparent
        Me.Label225.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label225.ForeColor = System.Drawing.Color.Blue
        Me.Label225.Location = New System.Drawing.Point(217, 109)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(48, 17)
        Me.Label225.TabIndex = 81
        Me.Label225.Text = "1：禁止"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtNSIPS_MAE
        Me.txtNSIPS_MAE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_MAE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_MAE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_MAE.Location = New System.Drawing.Point(139, 103)
        Me.txtNSIPS_MAE.MaxLength = 1
        Me.txtNSIPS_MAE.Name = "txtNSIPS_MAE"
        Me.txtNSIPS_MAE.Size = New System.Drawing.Size(31, 31)
        Me.txtNSIPS_MAE.TabIndex = 80
        Me.txtNSIPS_MAE.Text = "9"
        'txtNSIPS_START
        Me.txtNSIPS_START.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_START.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_START.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_START.Location = New System.Drawing.Point(139, 68)
        Me.txtNSIPS_START.MaxLength = 8
        Me.txtNSIPS_START.Name = "txtNSIPS_START"
        Me.txtNSIPS_START.Size = New System.Drawing.Size(121, 31)
        Me.txtNSIPS_START.TabIndex = 76
        Me.txtNSIPS_START.Text = "99999999"
        'txtNSIPS_PATH
        Me.txtNSIPS_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_PATH.Location = New System.Drawing.Point(139, 28)
        Me.txtNSIPS_PATH.MaxLength = 100
        Me.txtNSIPS_PATH.Name = "txtNSIPS_PATH"
        Me.txtNSIPS_PATH.Size = New System.Drawing.Size(606, 31)
        Me.txtNSIPS_PATH.TabIndex = 69
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(251, 144)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 17)
        Me.Label25.TabIndex = 111
        Me.Label25.Text = "1：できる"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label224
        Me.Label224.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label224.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label224.ForeColor = System.Drawing.Color.White
        Me.Label224.Location = New System.Drawing.Point(10, 103)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(120, 30)
        Me.Label224.TabIndex = 79
        Me.Label224.Text = "負担金値引"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtNSIPS_SANTEI
        Me.txtNSIPS_SANTEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_SANTEI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_SANTEI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_SANTEI.Location = New System.Drawing.Point(139, 138)
        Me.txtNSIPS_SANTEI.MaxLength = 1
        Me.txtNSIPS_SANTEI.Name = "txtNSIPS_SANTEI"
        Me.txtNSIPS_SANTEI.Size = New System.Drawing.Size(31, 31)
        Me.txtNSIPS_SANTEI.TabIndex = 110
        Me.txtNSIPS_SANTEI.Text = "9"
        'Label221
        Me.Label221.AutoSize = True
        Me.Label221.BackColor = System.Drawing.Color.Transparent
        Me.Label221.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label221.ForeColor = System.Drawing.Color.Blue
        Me.Label221.Location = New System.Drawing.Point(174, 109)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(37, 17)
        Me.Label221.TabIndex = 77
        Me.Label221.Text = "0：可"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(10, 138)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 30)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "お薬手帳算定"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(174, 144)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 17)
        Me.Label27.TabIndex = 108
        Me.Label27.Text = "0：できない"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label220
        Me.Label220.AutoSize = True
        Me.Label220.BackColor = System.Drawing.Color.Transparent
        Me.Label220.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label220.ForeColor = System.Drawing.Color.Blue
        Me.Label220.Location = New System.Drawing.Point(257, 4)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(547, 20)
        Me.Label220.TabIndex = 75
        Me.Label220.Text = "※ レセコンがこのフォルダの下のフォルダ INDEX と DATA の下にファイルを作成します。"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label217
        Me.Label217.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label217.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label217.ForeColor = System.Drawing.Color.White
        Me.Label217.Location = New System.Drawing.Point(10, 68)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(120, 30)
        Me.Label217.TabIndex = 73
        Me.Label217.Text = "運用開始日"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnNSIPS_DLOG
        Me.btnNSIPS_DLOG.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNSIPS_DLOG.Location = New System.Drawing.Point(754, 28)
        Me.btnNSIPS_DLOG.Name = "btnNSIPS_DLOG"
        Me.btnNSIPS_DLOG.Size = New System.Drawing.Size(79, 30)
        Me.btnNSIPS_DLOG.TabIndex = 72
        Me.btnNSIPS_DLOG.Text = "検索"
        Me.btnNSIPS_DLOG.UseVisualStyleBackColor = False
        'Label215
        Me.Label215.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label215.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label215.ForeColor = System.Drawing.Color.White
        Me.Label215.Location = New System.Drawing.Point(10, 28)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(120, 30)
        Me.Label215.TabIndex = 70
        Me.Label215.Text = "フォルダ"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label218
        Me.Label218.AutoSize = True
        Me.Label218.BackColor = System.Drawing.Color.Transparent
        Me.Label218.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label218.ForeColor = System.Drawing.Color.Black
        Me.Label218.Location = New System.Drawing.Point(10, 3)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(170, 24)
        Me.Label218.TabIndex = 71
        Me.Label218.Text = "データ読込みフォルダ"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label219
        Me.Label219.AutoSize = True
        Me.Label219.BackColor = System.Drawing.Color.Transparent
        Me.Label219.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label219.ForeColor = System.Drawing.Color.Blue
        Me.Label219.Location = New System.Drawing.Point(264, 66)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(77, 20)
        Me.Label219.TabIndex = 78
        Me.Label219.Text = "yyyymmdd"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label94
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Blue
        Me.Label94.Location = New System.Drawing.Point(475, 14)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(438, 40)
        Me.Label94.TabIndex = 107
        Me.Label94.Text = "レセコンメーカーに対応した処理が組み込まれている場合もありますので" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "必ず連携するレセコンメーカーを設定してください。"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbRESECON
        Me.cmbRESECON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRESECON.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRESECON.FormattingEnabled = True
        Me.cmbRESECON.Location = New System.Drawing.Point(154, 16)
        Me.cmbRESECON.Name = "cmbRESECON"
        Me.cmbRESECON.Size = New System.Drawing.Size(299, 32)
        Me.cmbRESECON.TabIndex = 105
        'Label92
        Me.Label92.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label92.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.White
        Me.Label92.Location = New System.Drawing.Point(40, 16)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(108, 30)
        Me.Label92.TabIndex = 82
        Me.Label92.Text = "レセコン"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TabPage06
        Me.TabPage06.Controls.Add(Me.btnFULL)
        Me.TabPage06.Controls.Add(Me.Panel12)
        Me.TabPage06.Controls.Add(Me.pnlBCDHYO)
        Me.TabPage06.Controls.Add(Me.lblGROLY)
        Me.TabPage06.Controls.Add(Me.txtSmartDetax)
        Me.TabPage06.Controls.Add(Me.Label327)
        Me.TabPage06.Controls.Add(Me.Label328)
        Me.TabPage06.Controls.Add(Me.pnlGLORY_SUBBTN)
        Me.TabPage06.Controls.Add(Me.Label326)
        Me.TabPage06.Controls.Add(Me.pnlGLORY_SELF)
        Me.TabPage06.Controls.Add(Me.Label254)
        Me.TabPage06.Controls.Add(Me.txtGLORY)
        Me.TabPage06.Controls.Add(Me.cmbPRINTER4)
        Me.TabPage06.Controls.Add(Me.Label255)
        Me.TabPage06.Controls.Add(Me.Label161)
        Me.TabPage06.Controls.Add(Me.Label260)
        Me.TabPage06.Controls.Add(Me.Label160)
        Me.TabPage06.Controls.Add(Me.chkPREVIEW2)
        Me.TabPage06.Controls.Add(Me.cmbPRINTER2)
        Me.TabPage06.Controls.Add(Me.Label46)
        Me.TabPage06.Controls.Add(Me.Label47)
        Me.TabPage06.Controls.Add(Me.Label45)
        Me.TabPage06.Location = New System.Drawing.Point(4, 60)
        Me.TabPage06.Name = "TabPage06"
        Me.TabPage06.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage06.TabIndex = 14
        Me.TabPage06.Text = "■周辺機器２"
        Me.TabPage06.UseVisualStyleBackColor = True
        'btnFULL
        Me.btnFULL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFULL.Location = New System.Drawing.Point(855, 228)
        Me.btnFULL.Name = "btnFULL"
        Me.btnFULL.Size = New System.Drawing.Size(241, 34)
        Me.btnFULL.TabIndex = 125
        Me.btnFULL.Text = "フル・エンプティ・残置数設定"
        Me.btnFULL.UseVisualStyleBackColor = False
        'Panel12
        Me.Panel12.Controls.Add(Me.Label349)
        Me.Panel12.Controls.Add(Me.txtMAKER)
        Me.Panel12.Controls.Add(Me.Label348)
        Me.Panel12.Location = New System.Drawing.Point(70, 270)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(391, 61)
        Me.Panel12.TabIndex = 124
        'Label349
        Me.Label349.BackColor = System.Drawing.Color.Transparent
        Me.Label349.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label349.ForeColor = System.Drawing.Color.Black
        Me.Label349.Location = New System.Drawing.Point(192, 2)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(198, 49)
        Me.Label349.TabIndex = 123
        Me.Label349.Text = "０：グローリー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１：ローレルバンクマシン"
        'txtMAKER
        Me.txtMAKER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAKER.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAKER.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAKER.Location = New System.Drawing.Point(155, 0)
        Me.txtMAKER.MaxLength = 1
        Me.txtMAKER.Name = "txtMAKER"
        Me.txtMAKER.Size = New System.Drawing.Size(30, 31)
        Me.txtMAKER.TabIndex = 121
        'Label348
        Me.Label348.BackColor = System.Drawing.Color.OliveDrab
        Me.Label348.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label348.ForeColor = System.Drawing.Color.White
        Me.Label348.Location = New System.Drawing.Point(1, 0)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(150, 30)
        Me.Label348.TabIndex = 122
        Me.Label348.Text = "自動釣銭機メーカー"
        Me.Label348.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlBCDHYO
        Me.pnlBCDHYO.Controls.Add(Me.Label60)
        Me.pnlBCDHYO.Controls.Add(Me.txtCSHLESS)
        Me.pnlBCDHYO.Controls.Add(Me.Label72)
        Me.pnlBCDHYO.Controls.Add(Me.txtBCDHYO)
        Me.pnlBCDHYO.Controls.Add(Me.Label70)
        Me.pnlBCDHYO.Location = New System.Drawing.Point(481, 335)
        Me.pnlBCDHYO.Name = "pnlBCDHYO"
        Me.pnlBCDHYO.Size = New System.Drawing.Size(541, 40)
        Me.pnlBCDHYO.TabIndex = 120
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(448, 1)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 36)
        Me.Label60.TabIndex = 119
        Me.Label60.Text = "０：しない　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１：する"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtCSHLESS
        Me.txtCSHLESS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSHLESS.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCSHLESS.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCSHLESS.Location = New System.Drawing.Point(416, 0)
        Me.txtCSHLESS.MaxLength = 1
        Me.txtCSHLESS.Name = "txtCSHLESS"
        Me.txtCSHLESS.Size = New System.Drawing.Size(30, 31)
        Me.txtCSHLESS.TabIndex = 114
        'Label72
        Me.Label72.BackColor = System.Drawing.Color.OliveDrab
        Me.Label72.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(300, 1)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(111, 30)
        Me.Label72.TabIndex = 115
        Me.Label72.Text = "ｷｬｯｼｭﾚｽ決済"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtBCDHYO
        Me.txtBCDHYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBCDHYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBCDHYO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBCDHYO.Location = New System.Drawing.Point(158, 0)
        Me.txtBCDHYO.MaxLength = 20
        Me.txtBCDHYO.Name = "txtBCDHYO"
        Me.txtBCDHYO.Size = New System.Drawing.Size(136, 31)
        Me.txtBCDHYO.TabIndex = 111
        'Label70
        Me.Label70.BackColor = System.Drawing.Color.OliveDrab
        Me.Label70.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(3, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(150, 30)
        Me.Label70.TabIndex = 112
        Me.Label70.Text = "バーコード票の名称"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblGROLY
        Me.lblGROLY.AutoSize = True
        Me.lblGROLY.BackColor = System.Drawing.Color.Transparent
        Me.lblGROLY.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGROLY.ForeColor = System.Drawing.Color.Red
        Me.lblGROLY.Location = New System.Drawing.Point(392, 197)
        Me.lblGROLY.Name = "lblGROLY"
        Me.lblGROLY.Size = New System.Drawing.Size(481, 23)
        Me.lblGROLY.TabIndex = 119
        Me.lblGROLY.Text = "※ OPOS つり銭機コントロールソフトがインストールされていません"
        Me.lblGROLY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSmartDetax
        Me.txtSmartDetax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSmartDetax.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSmartDetax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSmartDetax.Location = New System.Drawing.Point(225, 418)
        Me.txtSmartDetax.MaxLength = 1
        Me.txtSmartDetax.Name = "txtSmartDetax"
        Me.txtSmartDetax.Size = New System.Drawing.Size(30, 31)
        Me.txtSmartDetax.TabIndex = 116
        'Label327
        Me.Label327.AutoSize = True
        Me.Label327.BackColor = System.Drawing.Color.Transparent
        Me.Label327.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label327.ForeColor = System.Drawing.Color.Black
        Me.Label327.Location = New System.Drawing.Point(262, 422)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(160, 23)
        Me.Label327.TabIndex = 118
        Me.Label327.Text = "０：しない　１：する"
        Me.Label327.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label328
        Me.Label328.BackColor = System.Drawing.Color.OliveDrab
        Me.Label328.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label328.ForeColor = System.Drawing.Color.White
        Me.Label328.Location = New System.Drawing.Point(70, 418)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(150, 30)
        Me.Label328.TabIndex = 117
        Me.Label328.Text = "ＱＲコード連携"
        Me.Label328.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlGLORY_SUBBTN
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label341)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label190)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label340)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.txtGLORY_PC_KYOYU)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.txtGLORY_SUBBTN)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label191)
        Me.pnlGLORY_SUBBTN.Location = New System.Drawing.Point(481, 292)
        Me.pnlGLORY_SUBBTN.Name = "pnlGLORY_SUBBTN"
        Me.pnlGLORY_SUBBTN.Size = New System.Drawing.Size(541, 41)
        Me.pnlGLORY_SUBBTN.TabIndex = 115
        'Label341
        Me.Label341.AutoSize = True
        Me.Label341.BackColor = System.Drawing.Color.Transparent
        Me.Label341.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label341.ForeColor = System.Drawing.Color.Black
        Me.Label341.Location = New System.Drawing.Point(448, 3)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(80, 36)
        Me.Label341.TabIndex = 118
        Me.Label341.Text = "０：しない　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１：する"
        Me.Label341.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label190
        Me.Label190.AutoSize = True
        Me.Label190.BackColor = System.Drawing.Color.Transparent
        Me.Label190.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label190.ForeColor = System.Drawing.Color.Black
        Me.Label190.Location = New System.Drawing.Point(190, 3)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(80, 36)
        Me.Label190.TabIndex = 117
        Me.Label190.Text = "０：しない　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１：する"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label340
        Me.Label340.BackColor = System.Drawing.Color.OliveDrab
        Me.Label340.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label340.ForeColor = System.Drawing.Color.White
        Me.Label340.Location = New System.Drawing.Point(300, 1)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(111, 31)
        Me.Label340.TabIndex = 115
        Me.Label340.Text = "ＰＣ共有運用"
        Me.Label340.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtGLORY_PC_KYOYU
        Me.txtGLORY_PC_KYOYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY_PC_KYOYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY_PC_KYOYU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY_PC_KYOYU.Location = New System.Drawing.Point(416, 0)
        Me.txtGLORY_PC_KYOYU.MaxLength = 1
        Me.txtGLORY_PC_KYOYU.Name = "txtGLORY_PC_KYOYU"
        Me.txtGLORY_PC_KYOYU.Size = New System.Drawing.Size(28, 31)
        Me.txtGLORY_PC_KYOYU.TabIndex = 114
        'txtGLORY_SUBBTN
        Me.txtGLORY_SUBBTN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY_SUBBTN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY_SUBBTN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY_SUBBTN.Location = New System.Drawing.Point(158, 0)
        Me.txtGLORY_SUBBTN.MaxLength = 1
        Me.txtGLORY_SUBBTN.Name = "txtGLORY_SUBBTN"
        Me.txtGLORY_SUBBTN.Size = New System.Drawing.Size(30, 31)
        Me.txtGLORY_SUBBTN.TabIndex = 111
        'Label191
        Me.Label191.BackColor = System.Drawing.Color.OliveDrab
        Me.Label191.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label191.ForeColor = System.Drawing.Color.White
        Me.Label191.Location = New System.Drawing.Point(3, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(150, 30)
        Me.Label191.TabIndex = 112
        Me.Label191.Text = "サブモニタでの操作"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label326
        Me.Label326.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label326.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label326.ForeColor = System.Drawing.Color.White
        Me.Label326.Location = New System.Drawing.Point(70, 380)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(300, 28)
        Me.Label326.TabIndex = 112
        Me.Label326.Text = "免税システム Smart Detax"
        Me.Label326.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlGLORY_SELF
        Me.pnlGLORY_SELF.Controls.Add(Me.txtGLORY_SELF)
        Me.pnlGLORY_SELF.Controls.Add(Me.Label261)
        Me.pnlGLORY_SELF.Controls.Add(Me.Label262)
        Me.pnlGLORY_SELF.Location = New System.Drawing.Point(481, 231)
        Me.pnlGLORY_SELF.Name = "pnlGLORY_SELF"
        Me.pnlGLORY_SELF.Size = New System.Drawing.Size(323, 58)
        Me.pnlGLORY_SELF.TabIndex = 114
        'txtGLORY_SELF
        Me.txtGLORY_SELF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY_SELF.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY_SELF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY_SELF.Location = New System.Drawing.Point(158, 0)
        Me.txtGLORY_SELF.MaxLength = 1
        Me.txtGLORY_SELF.Name = "txtGLORY_SELF"
        Me.txtGLORY_SELF.Size = New System.Drawing.Size(30, 31)
        Me.txtGLORY_SELF.TabIndex = 111
        'Label261
        Me.Label261.AutoSize = True
        Me.Label261.BackColor = System.Drawing.Color.Transparent
        Me.Label261.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label261.ForeColor = System.Drawing.Color.Black
        Me.Label261.Location = New System.Drawing.Point(190, 3)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(104, 54)
        Me.Label261.TabIndex = 113
        Me.Label261.Text = "０：しない　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１：セミセルフ　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "２：フルセルフ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label262
        Me.Label262.BackColor = System.Drawing.Color.OliveDrab
        Me.Label262.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label262.ForeColor = System.Drawing.Color.White
        Me.Label262.Location = New System.Drawing.Point(3, 1)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(150, 30)
        Me.Label262.TabIndex = 112
        Me.Label262.Text = "セルフ運用"
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label254
        Me.Label254.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label254.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label254.ForeColor = System.Drawing.Color.White
        Me.Label254.Location = New System.Drawing.Point(70, 194)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(300, 28)
        Me.Label254.TabIndex = 110
        Me.Label254.Text = "グローリー自動釣銭機"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtGLORY
        Me.txtGLORY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY.Location = New System.Drawing.Point(225, 232)
        Me.txtGLORY.MaxLength = 1
        Me.txtGLORY.Name = "txtGLORY"
        Me.txtGLORY.Size = New System.Drawing.Size(30, 31)
        Me.txtGLORY.TabIndex = 107
        'cmbPRINTER4
        Me.cmbPRINTER4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER4.FormattingEnabled = True
        Me.cmbPRINTER4.Location = New System.Drawing.Point(285, 99)
        Me.cmbPRINTER4.Name = "cmbPRINTER4"
        Me.cmbPRINTER4.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER4.TabIndex = 101
        'Label255
        Me.Label255.BackColor = System.Drawing.Color.Transparent
        Me.Label255.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label255.ForeColor = System.Drawing.Color.Black
        Me.Label255.Location = New System.Drawing.Point(262, 236)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(160, 23)
        Me.Label255.TabIndex = 109
        Me.Label255.Text = "０：しない　１：する"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label161
        Me.Label161.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label161.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label161.ForeColor = System.Drawing.Color.Black
        Me.Label161.Location = New System.Drawing.Point(178, 99)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(108, 31)
        Me.Label161.TabIndex = 100
        Me.Label161.Text = "納品書用３Ｐ"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label260
        Me.Label260.BackColor = System.Drawing.Color.OliveDrab
        Me.Label260.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label260.ForeColor = System.Drawing.Color.White
        Me.Label260.Location = New System.Drawing.Point(70, 232)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(150, 30)
        Me.Label260.TabIndex = 108
        Me.Label260.Text = "自動釣銭機 接続"
        Me.Label260.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label160
        Me.Label160.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label160.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.Black
        Me.Label160.Location = New System.Drawing.Point(178, 69)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(108, 31)
        Me.Label160.TabIndex = 99
        Me.Label160.Text = "Ａ４用紙"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'chkPREVIEW2
        Me.chkPREVIEW2.AutoSize = True
        Me.chkPREVIEW2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPREVIEW2.Location = New System.Drawing.Point(195, 139)
        Me.chkPREVIEW2.Name = "chkPREVIEW2"
        Me.chkPREVIEW2.Size = New System.Drawing.Size(59, 27)
        Me.chkPREVIEW2.TabIndex = 98
        Me.chkPREVIEW2.Text = "する"
        Me.chkPREVIEW2.UseVisualStyleBackColor = True
        'cmbPRINTER2
        Me.cmbPRINTER2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER2.FormattingEnabled = True
        Me.cmbPRINTER2.Location = New System.Drawing.Point(285, 69)
        Me.cmbPRINTER2.Name = "cmbPRINTER2"
        Me.cmbPRINTER2.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER2.TabIndex = 97
        'Label46
        Me.Label46.BackColor = System.Drawing.Color.OliveDrab
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(70, 136)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(108, 30)
        Me.Label46.TabIndex = 96
        Me.Label46.Text = "プレビュー"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label47
        Me.Label47.BackColor = System.Drawing.Color.OliveDrab
        Me.Label47.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(70, 69)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(108, 61)
        Me.Label47.TabIndex = 95
        Me.Label47.Text = "プリンター"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label45
        Me.Label45.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label45.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(70, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(300, 28)
        Me.Label45.TabIndex = 94
        Me.Label45.Text = "帳票用プリンター"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TabPage05
        Me.TabPage05.Controls.Add(Me.cmbMANKEN)
        Me.TabPage05.Controls.Add(Me.Label68)
        Me.TabPage05.Controls.Add(Me.Label241)
        Me.TabPage05.Controls.Add(Me.txtKIKI5)
        Me.TabPage05.Controls.Add(Me.Label242)
        Me.TabPage05.Controls.Add(Me.chkKIKI4_1)
        Me.TabPage05.Controls.Add(Me.Label166)
        Me.TabPage05.Controls.Add(Me.Label21)
        Me.TabPage05.Controls.Add(Me.pnlSUBDSP)
        Me.TabPage05.Controls.Add(Me.Label228)
        Me.TabPage05.Controls.Add(Me.txtKIKI4)
        Me.TabPage05.Controls.Add(Me.txtKIKI3)
        Me.TabPage05.Controls.Add(Me.txtKIKI1)
        Me.TabPage05.Controls.Add(Me.Label229)
        Me.TabPage05.Controls.Add(Me.Label44)
        Me.TabPage05.Controls.Add(Me.Label24)
        Me.TabPage05.Controls.Add(Me.Label22)
        Me.TabPage05.Controls.Add(Me.Label19)
        Me.TabPage05.Controls.Add(Me.Label20)
        Me.TabPage05.Controls.Add(Me.Label230)
        Me.TabPage05.Location = New System.Drawing.Point(4, 60)
        Me.TabPage05.Name = "TabPage05"
        Me.TabPage05.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage05.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage05.TabIndex = 2
        Me.TabPage05.Text = "■周辺機器１"
        Me.TabPage05.UseVisualStyleBackColor = True
        'cmbMANKEN
        Me.cmbMANKEN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMANKEN.FormattingEnabled = True
        Me.cmbMANKEN.Location = New System.Drawing.Point(1031, 94)
        Me.cmbMANKEN.Name = "cmbMANKEN"
        Me.cmbMANKEN.Size = New System.Drawing.Size(191, 31)
        Me.cmbMANKEN.TabIndex = 131
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(820, 99)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(205, 23)
        Me.Label68.TabIndex = 128
        Me.Label68.Text = "支払金額入力時のボタン表示"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label241
        Me.Label241.AutoSize = True
        Me.Label241.BackColor = System.Drawing.Color.Transparent
        Me.Label241.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label241.ForeColor = System.Drawing.Color.Black
        Me.Label241.Location = New System.Drawing.Point(262, 166)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(190, 23)
        Me.Label241.TabIndex = 123
        Me.Label241.Text = "０：しない　　　１：する"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtKIKI5
        Me.txtKIKI5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI5.Location = New System.Drawing.Point(225, 162)
        Me.txtKIKI5.MaxLength = 1
        Me.txtKIKI5.Name = "txtKIKI5"
        Me.txtKIKI5.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI5.TabIndex = 121
        'Label242
        Me.Label242.BackColor = System.Drawing.Color.OliveDrab
        Me.Label242.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label242.ForeColor = System.Drawing.Color.White
        Me.Label242.Location = New System.Drawing.Point(70, 162)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(150, 30)
        Me.Label242.TabIndex = 122
        Me.Label242.Text = "カナキー表示"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'chkKIKI4_1
        Me.chkKIKI4_1.AutoSize = True
        Me.chkKIKI4_1.Location = New System.Drawing.Point(716, 98)
        Me.chkKIKI4_1.Name = "chkKIKI4_1"
        Me.chkKIKI4_1.Size = New System.Drawing.Size(74, 27)
        Me.chkKIKI4_1.TabIndex = 120
        Me.chkKIKI4_1.Text = "しない"
        Me.chkKIKI4_1.UseVisualStyleBackColor = True
        'Label166
        Me.Label166.AutoSize = True
        Me.Label166.BackColor = System.Drawing.Color.Transparent
        Me.Label166.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Black
        Me.Label166.Location = New System.Drawing.Point(564, 99)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(148, 23)
        Me.Label166.TabIndex = 112
        Me.Label166.Text = "入力額10倍チェック"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(481, 204)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(220, 18)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "（ マルチディスプレイで表示します ）"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlSUBDSP
        Me.pnlSUBDSP.Controls.Add(Me.Label334)
        Me.pnlSUBDSP.Controls.Add(Me.txtSUB_HARAIGO2)
        Me.pnlSUBDSP.Controls.Add(Me.txtSUB_HARAIGO1)
        Me.pnlSUBDSP.Controls.Add(Me.pnlBAITAI1)
        Me.pnlSUBDSP.Controls.Add(Me.lblSUB_KAKUDAI)
        Me.pnlSUBDSP.Controls.Add(Me.cmbSUB_KAKUDAI)
        Me.pnlSUBDSP.Controls.Add(Me.Label338)
        Me.pnlSUBDSP.Controls.Add(Me.cmbSUB_KAIZOUDO)
        Me.pnlSUBDSP.Controls.Add(Me.chkKINGAKU)
        Me.pnlSUBDSP.Controls.Add(Me.Label293)
        Me.pnlSUBDSP.Controls.Add(Me.chkSUBTEST)
        Me.pnlSUBDSP.Controls.Add(Me.Label91)
        Me.pnlSUBDSP.Controls.Add(Me.pnlBAITAI0)
        Me.pnlSUBDSP.Controls.Add(Me.Label87)
        Me.pnlSUBDSP.Controls.Add(Me.txtBAITAI)
        Me.pnlSUBDSP.Controls.Add(Me.Label86)
        Me.pnlSUBDSP.Controls.Add(Me.Label23)
        Me.pnlSUBDSP.Location = New System.Drawing.Point(120, 235)
        Me.pnlSUBDSP.Name = "pnlSUBDSP"
        Me.pnlSUBDSP.Size = New System.Drawing.Size(1182, 225)
        Me.pnlSUBDSP.TabIndex = 110
        'Label334
        Me.Label334.AutoSize = True
        Me.Label334.BackColor = System.Drawing.Color.Transparent
        Me.Label334.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label334.ForeColor = System.Drawing.Color.Black
        Me.Label334.Location = New System.Drawing.Point(633, 79)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(220, 23)
        Me.Label334.TabIndex = 129
        Me.Label334.Text = "調剤負担金支払後のメッセージ"
        Me.Label334.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSUB_HARAIGO2
        Me.txtSUB_HARAIGO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSUB_HARAIGO2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSUB_HARAIGO2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSUB_HARAIGO2.Location = New System.Drawing.Point(637, 144)
        Me.txtSUB_HARAIGO2.MaxLength = 100
        Me.txtSUB_HARAIGO2.Name = "txtSUB_HARAIGO2"
        Me.txtSUB_HARAIGO2.Size = New System.Drawing.Size(498, 31)
        Me.txtSUB_HARAIGO2.TabIndex = 128
        'txtSUB_HARAIGO1
        Me.txtSUB_HARAIGO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSUB_HARAIGO1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSUB_HARAIGO1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSUB_HARAIGO1.Location = New System.Drawing.Point(637, 114)
        Me.txtSUB_HARAIGO1.MaxLength = 100
        Me.txtSUB_HARAIGO1.Name = "txtSUB_HARAIGO1"
        Me.txtSUB_HARAIGO1.Size = New System.Drawing.Size(498, 31)
        Me.txtSUB_HARAIGO1.TabIndex = 127
        'pnlBAITAI1
        Me.pnlBAITAI1.Controls.Add(Me.Label85)
        Me.pnlBAITAI1.Controls.Add(Me.txtNEWSURL)
        Me.pnlBAITAI1.Location = New System.Drawing.Point(29, 186)
        Me.pnlBAITAI1.Name = "pnlBAITAI1"
        Me.pnlBAITAI1.Size = New System.Drawing.Size(582, 35)
        Me.pnlBAITAI1.TabIndex = 116
        'Label85
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(5, 6)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(39, 23)
        Me.Label85.TabIndex = 109
        Me.Label85.Text = "URL"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtNEWSURL
        Me.txtNEWSURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNEWSURL.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNEWSURL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNEWSURL.Location = New System.Drawing.Point(76, 2)
        Me.txtNEWSURL.MaxLength = 100
        Me.txtNEWSURL.Name = "txtNEWSURL"
        Me.txtNEWSURL.Size = New System.Drawing.Size(498, 31)
        Me.txtNEWSURL.TabIndex = 108
        'lblSUB_KAKUDAI
        Me.lblSUB_KAKUDAI.AutoSize = True
        Me.lblSUB_KAKUDAI.BackColor = System.Drawing.Color.Transparent
        Me.lblSUB_KAKUDAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSUB_KAKUDAI.ForeColor = System.Drawing.Color.Black
        Me.lblSUB_KAKUDAI.Location = New System.Drawing.Point(328, 39)
        Me.lblSUB_KAKUDAI.Name = "lblSUB_KAKUDAI"
        Me.lblSUB_KAKUDAI.Size = New System.Drawing.Size(70, 23)
        Me.lblSUB_KAKUDAI.TabIndex = 126
        Me.lblSUB_KAKUDAI.Text = "拡大縮小"
        Me.lblSUB_KAKUDAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbSUB_KAKUDAI
        Me.cmbSUB_KAKUDAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSUB_KAKUDAI.FormattingEnabled = True
        Me.cmbSUB_KAKUDAI.Location = New System.Drawing.Point(402, 36)
        Me.cmbSUB_KAKUDAI.Name = "cmbSUB_KAKUDAI"
        Me.cmbSUB_KAKUDAI.Size = New System.Drawing.Size(201, 31)
        Me.cmbSUB_KAKUDAI.TabIndex = 125
        'Label338
        Me.Label338.AutoSize = True
        Me.Label338.BackColor = System.Drawing.Color.Transparent
        Me.Label338.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label338.ForeColor = System.Drawing.Color.Black
        Me.Label338.Location = New System.Drawing.Point(31, 39)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(55, 23)
        Me.Label338.TabIndex = 124
        Me.Label338.Text = "解像度"
        Me.Label338.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbSUB_KAIZOUDO
        Me.cmbSUB_KAIZOUDO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSUB_KAIZOUDO.FormattingEnabled = True
        Me.cmbSUB_KAIZOUDO.Location = New System.Drawing.Point(105, 36)
        Me.cmbSUB_KAIZOUDO.Name = "cmbSUB_KAIZOUDO"
        Me.cmbSUB_KAIZOUDO.Size = New System.Drawing.Size(191, 31)
        Me.cmbSUB_KAIZOUDO.TabIndex = 123
        'chkKINGAKU
        Me.chkKINGAKU.AutoSize = True
        Me.chkKINGAKU.Location = New System.Drawing.Point(773, 36)
        Me.chkKINGAKU.Name = "chkKINGAKU"
        Me.chkKINGAKU.Size = New System.Drawing.Size(59, 27)
        Me.chkKINGAKU.TabIndex = 121
        Me.chkKINGAKU.Text = "する"
        Me.chkKINGAKU.UseVisualStyleBackColor = True
        'Label293
        Me.Label293.AutoSize = True
        Me.Label293.BackColor = System.Drawing.Color.Transparent
        Me.Label293.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label293.ForeColor = System.Drawing.Color.Black
        Me.Label293.Location = New System.Drawing.Point(633, 39)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(130, 23)
        Me.Label293.TabIndex = 120
        Me.Label293.Text = "売上時の金額表示"
        Me.Label293.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chkSUBTEST
        Me.chkSUBTEST.AutoSize = True
        Me.chkSUBTEST.Location = New System.Drawing.Point(725, 7)
        Me.chkSUBTEST.Name = "chkSUBTEST"
        Me.chkSUBTEST.Size = New System.Drawing.Size(15, 14)
        Me.chkSUBTEST.TabIndex = 119
        Me.chkSUBTEST.UseVisualStyleBackColor = True
        'Label91
        Me.Label91.AutoSize = True
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(633, 3)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(85, 23)
        Me.Label91.TabIndex = 118
        Me.Label91.Text = "テスト表示"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlBAITAI0
        Me.pnlBAITAI0.Controls.Add(Me.Label90)
        Me.pnlBAITAI0.Controls.Add(Me.txtKANKAKU)
        Me.pnlBAITAI0.Controls.Add(Me.Label89)
        Me.pnlBAITAI0.Controls.Add(Me.Label88)
        Me.pnlBAITAI0.Controls.Add(Me.txtIMGFLD)
        Me.pnlBAITAI0.Location = New System.Drawing.Point(29, 112)
        Me.pnlBAITAI0.Name = "pnlBAITAI0"
        Me.pnlBAITAI0.Size = New System.Drawing.Size(582, 70)
        Me.pnlBAITAI0.TabIndex = 117
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(125, 42)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(22, 20)
        Me.Label90.TabIndex = 112
        Me.Label90.Text = "秒"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtKANKAKU
        Me.txtKANKAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKANKAKU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANKAKU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKANKAKU.Location = New System.Drawing.Point(76, 36)
        Me.txtKANKAKU.MaxLength = 3
        Me.txtKANKAKU.Name = "txtKANKAKU"
        Me.txtKANKAKU.Size = New System.Drawing.Size(46, 31)
        Me.txtKANKAKU.TabIndex = 111
        Me.txtKANKAKU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label89
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(5, 41)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(61, 20)
        Me.Label89.TabIndex = 110
        Me.Label89.Text = "切替間隔"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label88
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(5, 7)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(61, 20)
        Me.Label88.TabIndex = 109
        Me.Label88.Text = "フォルダ"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtIMGFLD
        Me.txtIMGFLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIMGFLD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIMGFLD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIMGFLD.Location = New System.Drawing.Point(76, 2)
        Me.txtIMGFLD.MaxLength = 100
        Me.txtIMGFLD.Name = "txtIMGFLD"
        Me.txtIMGFLD.Size = New System.Drawing.Size(498, 31)
        Me.txtIMGFLD.TabIndex = 108
        'Label87
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(153, 79)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(213, 23)
        Me.Label87.TabIndex = 115
        Me.Label87.Text = "０：静止画像　１：WEB URL"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtBAITAI
        Me.txtBAITAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBAITAI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBAITAI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBAITAI.Location = New System.Drawing.Point(105, 75)
        Me.txtBAITAI.MaxLength = 1
        Me.txtBAITAI.Name = "txtBAITAI"
        Me.txtBAITAI.Size = New System.Drawing.Size(30, 31)
        Me.txtBAITAI.TabIndex = 114
        'Label86
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(31, 79)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(70, 23)
        Me.Label86.TabIndex = 113
        Me.Label86.Text = "表示媒体"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(4, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(475, 23)
        Me.Label23.TabIndex = 112
        Me.Label23.Text = "「複数のディスプレイ」を「表示画面を拡張する」にしてください。"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label228
        Me.Label228.AutoSize = True
        Me.Label228.BackColor = System.Drawing.Color.Transparent
        Me.Label228.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.Black
        Me.Label228.Location = New System.Drawing.Point(262, 120)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(190, 23)
        Me.Label228.TabIndex = 96
        Me.Label228.Text = "０：しない　　　１：する"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtKIKI4
        Me.txtKIKI4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI4.Location = New System.Drawing.Point(225, 106)
        Me.txtKIKI4.MaxLength = 1
        Me.txtKIKI4.Name = "txtKIKI4"
        Me.txtKIKI4.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI4.TabIndex = 94
        'txtKIKI3
        Me.txtKIKI3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI3.Location = New System.Drawing.Point(225, 198)
        Me.txtKIKI3.MaxLength = 1
        Me.txtKIKI3.Name = "txtKIKI3"
        Me.txtKIKI3.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI3.TabIndex = 22
        'txtKIKI1
        Me.txtKIKI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI1.Location = New System.Drawing.Point(225, 70)
        Me.txtKIKI1.MaxLength = 1
        Me.txtKIKI1.Name = "txtKIKI1"
        Me.txtKIKI1.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI1.TabIndex = 20
        'Label229
        Me.Label229.BackColor = System.Drawing.Color.OliveDrab
        Me.Label229.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.White
        Me.Label229.Location = New System.Drawing.Point(70, 106)
        Me.Label229.Name = "Label229"
    End Sub
End Class
