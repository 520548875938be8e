Partial Class frm70MNT_KIHON
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlNSIS_RESET.Controls.Add(Me.btnSQL_JIKKOU)
        Me.pnlNSIS_RESET.Controls.Add(Me.Label113)
        Me.pnlNSIS_RESET.Controls.Add(Me.cmbRESET_DATE)
        Me.pnlNSIS_RESET.Controls.Add(Me.chkDAT_MISYORI)
        Me.pnlNSIS_RESET.Controls.Add(Me.btnNSIS_RESET)
        Me.pnlNSIS_RESET.Location = New System.Drawing.Point(524, 166)
        Me.pnlNSIS_RESET.Name = "pnlNSIS_RESET"
        Me.pnlNSIS_RESET.Size = New System.Drawing.Size(257, 237)
        Me.pnlNSIS_RESET.TabIndex = 71
        '
        'btnSQL_JIKKOU
        '
        Me.btnSQL_JIKKOU.AutoSize = True
        Me.btnSQL_JIKKOU.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnSQL_JIKKOU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSQL_JIKKOU.ForeColor = System.Drawing.Color.White
        Me.btnSQL_JIKKOU.Location = New System.Drawing.Point(0, 119)
        Me.btnSQL_JIKKOU.Name = "btnSQL_JIKKOU"
        Me.btnSQL_JIKKOU.Size = New System.Drawing.Size(194, 50)
        Me.btnSQL_JIKKOU.TabIndex = 71
        Me.btnSQL_JIKKOU.Text = "SQL文の実行"
        Me.btnSQL_JIKKOU.UseVisualStyleBackColor = False
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Location = New System.Drawing.Point(11, 61)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(80, 18)
        Me.Label113.TabIndex = 70
        Me.Label113.Text = "リセット日付"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRESET_DATE
        '
        Me.cmbRESET_DATE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRESET_DATE.FormattingEnabled = True
        Me.cmbRESET_DATE.Location = New System.Drawing.Point(99, 56)
        Me.cmbRESET_DATE.Name = "cmbRESET_DATE"
        Me.cmbRESET_DATE.Size = New System.Drawing.Size(130, 26)
        Me.cmbRESET_DATE.TabIndex = 69
        '
        'chkDAT_MISYORI
        '
        Me.chkDAT_MISYORI.AutoSize = True
        Me.chkDAT_MISYORI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkDAT_MISYORI.Location = New System.Drawing.Point(41, 88)
        Me.chkDAT_MISYORI.Name = "chkDAT_MISYORI"
        Me.chkDAT_MISYORI.Size = New System.Drawing.Size(171, 22)
        Me.chkDAT_MISYORI.TabIndex = 67
        Me.chkDAT_MISYORI.Text = "データを未処理状態にする"
        Me.chkDAT_MISYORI.UseVisualStyleBackColor = True
        '
        'btnNSIS_RESET
        '
        Me.btnNSIS_RESET.AutoSize = True
        Me.btnNSIS_RESET.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnNSIS_RESET.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNSIS_RESET.ForeColor = System.Drawing.Color.White
        Me.btnNSIS_RESET.Location = New System.Drawing.Point(-1, 0)
        Me.btnNSIS_RESET.Name = "btnNSIS_RESET"
        Me.btnNSIS_RESET.Size = New System.Drawing.Size(194, 50)
        Me.btnNSIS_RESET.TabIndex = 66
        Me.btnNSIS_RESET.Text = "NSIPS 更新リセット"
        Me.btnNSIS_RESET.UseVisualStyleBackColor = False
        '
        'pnlSVRPSWD
        '
        Me.pnlSVRPSWD.Controls.Add(Me.lblSVRPSWD)
        Me.pnlSVRPSWD.Controls.Add(Me.Label101)
        Me.pnlSVRPSWD.Location = New System.Drawing.Point(30, 105)
        Me.pnlSVRPSWD.Name = "pnlSVRPSWD"
        Me.pnlSVRPSWD.Size = New System.Drawing.Size(546, 42)
        Me.pnlSVRPSWD.TabIndex = 68
        '
        'lblSVRPSWD
        '
        Me.lblSVRPSWD.BackColor = System.Drawing.Color.Lavender
        Me.lblSVRPSWD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVRPSWD.ForeColor = System.Drawing.Color.Black
        Me.lblSVRPSWD.Location = New System.Drawing.Point(209, 5)
        Me.lblSVRPSWD.Name = "lblSVRPSWD"
        Me.lblSVRPSWD.Size = New System.Drawing.Size(320, 30)
        Me.lblSVRPSWD.TabIndex = 67
        Me.lblSVRPSWD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label101.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(10, 5)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(193, 30)
        Me.Label101.TabIndex = 66
        Me.Label101.Text = "サーバー パスワード"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTEST
        '
        Me.lblTEST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTEST.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTEST.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblTEST.Location = New System.Drawing.Point(1235, 21)
        Me.lblTEST.Name = "lblTEST"
        Me.lblTEST.Size = New System.Drawing.Size(68, 30)
        Me.lblTEST.TabIndex = 64
        Me.lblTEST.Text = "TEST"
        Me.lblTEST.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVERSION
        '
        Me.lblVERSION.BackColor = System.Drawing.Color.Lavender
        Me.lblVERSION.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVERSION.ForeColor = System.Drawing.Color.Black
        Me.lblVERSION.Location = New System.Drawing.Point(239, 30)
        Me.lblVERSION.Name = "lblVERSION"
        Me.lblVERSION.Size = New System.Drawing.Size(320, 30)
        Me.lblVERSION.TabIndex = 63
        Me.lblVERSION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label216
        '
        Me.Label216.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label216.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label216.ForeColor = System.Drawing.Color.White
        Me.Label216.Location = New System.Drawing.Point(40, 30)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(193, 30)
        Me.Label216.TabIndex = 62
        Me.Label216.Text = "バージョン"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblINSTALL_FOLDER
        '
        Me.lblINSTALL_FOLDER.BackColor = System.Drawing.Color.Lavender
        Me.lblINSTALL_FOLDER.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblINSTALL_FOLDER.ForeColor = System.Drawing.Color.Black
        Me.lblINSTALL_FOLDER.Location = New System.Drawing.Point(239, 70)
        Me.lblINSTALL_FOLDER.Name = "lblINSTALL_FOLDER"
        Me.lblINSTALL_FOLDER.Size = New System.Drawing.Size(320, 30)
        Me.lblINSTALL_FOLDER.TabIndex = 61
        Me.lblINSTALL_FOLDER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label214
        '
        Me.Label214.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label214.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label214.ForeColor = System.Drawing.Color.White
        Me.Label214.Location = New System.Drawing.Point(40, 70)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(193, 30)
        Me.Label214.TabIndex = 60
        Me.Label214.Text = "インストールフォルダ"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTEST
        '
        Me.pnlTEST.Controls.Add(Me.Label306)
        Me.pnlTEST.Controls.Add(Me.chkSAKUJYO)
        Me.pnlTEST.Controls.Add(Me.btnSVFDEL)
        Me.pnlTEST.Controls.Add(Me.Label250)
        Me.pnlTEST.Controls.Add(Me.Label249)
        Me.pnlTEST.Controls.Add(Me.txtDEMODT)
        Me.pnlTEST.Controls.Add(Me.Label198)
        Me.pnlTEST.Controls.Add(Me.btnDEMO)
        Me.pnlTEST.Controls.Add(Me.btnCreateStart)
        Me.pnlTEST.Controls.Add(Me.chkHENKAN)
        Me.pnlTEST.Controls.Add(Me.Label307)
        Me.pnlTEST.Location = New System.Drawing.Point(40, 166)
        Me.pnlTEST.Name = "pnlTEST"
        Me.pnlTEST.Size = New System.Drawing.Size(424, 237)
        Me.pnlTEST.TabIndex = 77
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.BackColor = System.Drawing.Color.Transparent
        Me.Label306.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label306.ForeColor = System.Drawing.Color.Black
        Me.Label306.Location = New System.Drawing.Point(4, 129)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(92, 18)
        Me.Label306.TabIndex = 83
        Me.Label306.Text = "実績データ削除"
        Me.Label306.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSAKUJYO
        '
        Me.chkSAKUJYO.AutoSize = True
        Me.chkSAKUJYO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSAKUJYO.Location = New System.Drawing.Point(102, 128)
        Me.chkSAKUJYO.Name = "chkSAKUJYO"
        Me.chkSAKUJYO.Size = New System.Drawing.Size(63, 22)
        Me.chkSAKUJYO.TabIndex = 84
        Me.chkSAKUJYO.Text = "しない"
        Me.chkSAKUJYO.UseVisualStyleBackColor = True
        '
        'btnSVFDEL
        '
        Me.btnSVFDEL.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnSVFDEL.ForeColor = System.Drawing.Color.White
        Me.btnSVFDEL.Location = New System.Drawing.Point(0, 187)
        Me.btnSVFDEL.Name = "btnSVFDEL"
        Me.btnSVFDEL.Size = New System.Drawing.Size(194, 50)
        Me.btnSVFDEL.TabIndex = 82
        Me.btnSVFDEL.Text = "IxneVik.txt の削除"
        Me.btnSVFDEL.UseVisualStyleBackColor = False
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.BackColor = System.Drawing.Color.Transparent
        Me.Label250.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label250.ForeColor = System.Drawing.Color.Black
        Me.Label250.Location = New System.Drawing.Point(117, 151)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(276, 18)
        Me.Label250.TabIndex = 81
        Me.Label250.Text = "★SIPSデータは当日変換して未処理状態にします"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.BackColor = System.Drawing.Color.Transparent
        Me.Label249.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label249.ForeColor = System.Drawing.Color.Black
        Me.Label249.Location = New System.Drawing.Point(4, 107)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(92, 18)
        Me.Label249.TabIndex = 79
        Me.Label249.Text = "患者マスタ変換"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDEMODT
        '
        Me.txtDEMODT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEMODT.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDEMODT.Location = New System.Drawing.Point(221, 128)
        Me.txtDEMODT.Name = "txtDEMODT"
        Me.txtDEMODT.Size = New System.Drawing.Size(104, 20)
        Me.txtDEMODT.TabIndex = 78
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.BackColor = System.Drawing.Color.Transparent
        Me.Label198.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.Black
        Me.Label198.Location = New System.Drawing.Point(165, 129)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(56, 18)
        Me.Label198.TabIndex = 77
        Me.Label198.Text = "削除日付"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDEMO
        '
        Me.btnDEMO.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnDEMO.ForeColor = System.Drawing.Color.White
        Me.btnDEMO.Location = New System.Drawing.Point(-1, 55)
        Me.btnDEMO.Name = "btnDEMO"
        Me.btnDEMO.Size = New System.Drawing.Size(194, 50)
        Me.btnDEMO.TabIndex = 73
        Me.btnDEMO.Text = "デモデータ作成"
        Me.btnDEMO.UseVisualStyleBackColor = False
        '
        'btnCreateStart
        '
        Me.btnCreateStart.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCreateStart.ForeColor = System.Drawing.Color.White
        Me.btnCreateStart.Location = New System.Drawing.Point(-1, 0)
        Me.btnCreateStart.Name = "btnCreateStart"
        Me.btnCreateStart.Size = New System.Drawing.Size(194, 50)
        Me.btnCreateStart.TabIndex = 65
        Me.btnCreateStart.Text = "start.txt の作成"
        Me.btnCreateStart.UseVisualStyleBackColor = False
        '
        'chkHENKAN
        '
        Me.chkHENKAN.AutoSize = True
        Me.chkHENKAN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkHENKAN.Location = New System.Drawing.Point(102, 106)
        Me.chkHENKAN.Name = "chkHENKAN"
        Me.chkHENKAN.Size = New System.Drawing.Size(63, 22)
        Me.chkHENKAN.TabIndex = 80
        Me.chkHENKAN.Text = "しない"
        Me.chkHENKAN.UseVisualStyleBackColor = True
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.BackColor = System.Drawing.Color.Transparent
        Me.Label307.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label307.ForeColor = System.Drawing.Color.Black
        Me.Label307.Location = New System.Drawing.Point(326, 129)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(32, 18)
        Me.Label307.TabIndex = 85
        Me.Label307.Text = "以降"
        Me.Label307.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.btnDEL_MASTER)
        Me.TabPage16.Controls.Add(Me.chkMST_CLEAR)
        Me.TabPage16.Controls.Add(Me.btnDEL_KAISETSU)
        Me.TabPage16.Controls.Add(Me.chkNSIPS_KUBUN)
        Me.TabPage16.Controls.Add(Me.chkDAT_KANJYA)
        Me.TabPage16.Controls.Add(Me.btnDEL_JISSEKI)
        Me.TabPage16.Controls.Add(Me.Label223)
        Me.TabPage16.Controls.Add(Me.Label222)
        Me.TabPage16.Location = New System.Drawing.Point(4, 60)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage16.TabIndex = 10
        Me.TabPage16.Text = "■実績データ削除"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'btnDEL_MASTER
        '
        Me.btnDEL_MASTER.AutoSize = True
        Me.btnDEL_MASTER.BackColor = System.Drawing.Color.Yellow
        Me.btnDEL_MASTER.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDEL_MASTER.ForeColor = System.Drawing.Color.Black
        Me.btnDEL_MASTER.Location = New System.Drawing.Point(810, 120)
        Me.btnDEL_MASTER.Name = "btnDEL_MASTER"
        Me.btnDEL_MASTER.Size = New System.Drawing.Size(246, 68)
        Me.btnDEL_MASTER.TabIndex = 71
        Me.btnDEL_MASTER.Text = "マスタデータ削除"
        Me.btnDEL_MASTER.UseVisualStyleBackColor = False
        '
        'chkMST_CLEAR
        '
        Me.chkMST_CLEAR.AutoSize = True
        Me.chkMST_CLEAR.Location = New System.Drawing.Point(122, 230)
        Me.chkMST_CLEAR.Name = "chkMST_CLEAR"
        Me.chkMST_CLEAR.Size = New System.Drawing.Size(164, 27)
        Me.chkMST_CLEAR.TabIndex = 70
        Me.chkMST_CLEAR.Text = "商品マスタのクリア"
        Me.chkMST_CLEAR.UseVisualStyleBackColor = True
        '
        'btnDEL_KAISETSU
        '
        Me.btnDEL_KAISETSU.AutoSize = True
        Me.btnDEL_KAISETSU.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnDEL_KAISETSU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDEL_KAISETSU.ForeColor = System.Drawing.Color.White
        Me.btnDEL_KAISETSU.Location = New System.Drawing.Point(460, 120)
        Me.btnDEL_KAISETSU.Name = "btnDEL_KAISETSU"
        Me.btnDEL_KAISETSU.Size = New System.Drawing.Size(246, 68)
        Me.btnDEL_KAISETSU.TabIndex = 69
        Me.btnDEL_KAISETSU.Text = "当日開設データ削除"
        Me.btnDEL_KAISETSU.UseVisualStyleBackColor = False
        '
        'chkNSIPS_KUBUN
        '
        Me.chkNSIPS_KUBUN.AutoSize = True
        Me.chkNSIPS_KUBUN.Location = New System.Drawing.Point(122, 260)
        Me.chkNSIPS_KUBUN.Name = "chkNSIPS_KUBUN"
        Me.chkNSIPS_KUBUN.Size = New System.Drawing.Size(225, 27)
        Me.chkNSIPS_KUBUN.TabIndex = 65
        Me.chkNSIPS_KUBUN.Text = "NSIPS更新済フラグリセット"
        Me.chkNSIPS_KUBUN.UseVisualStyleBackColor = True
        '
        'chkDAT_KANJYA
        '
        Me.chkDAT_KANJYA.AutoSize = True
        Me.chkDAT_KANJYA.Checked = True
        Me.chkDAT_KANJYA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDAT_KANJYA.Location = New System.Drawing.Point(122, 200)
        Me.chkDAT_KANJYA.Name = "chkDAT_KANJYA"
        Me.chkDAT_KANJYA.Size = New System.Drawing.Size(104, 27)
        Me.chkDAT_KANJYA.TabIndex = 64
        Me.chkDAT_KANJYA.Text = "患者を残す"
        Me.chkDAT_KANJYA.UseVisualStyleBackColor = True
        '
        'btnDEL_JISSEKI
        '
        Me.btnDEL_JISSEKI.AutoSize = True
        Me.btnDEL_JISSEKI.BackColor = System.Drawing.Color.Red
        Me.btnDEL_JISSEKI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDEL_JISSEKI.ForeColor = System.Drawing.Color.White
        Me.btnDEL_JISSEKI.Location = New System.Drawing.Point(110, 120)
        Me.btnDEL_JISSEKI.Name = "btnDEL_JISSEKI"
        Me.btnDEL_JISSEKI.Size = New System.Drawing.Size(246, 68)
        Me.btnDEL_JISSEKI.TabIndex = 63
        Me.btnDEL_JISSEKI.Text = "全実績データ削除"
        Me.btnDEL_JISSEKI.UseVisualStyleBackColor = False
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.BackColor = System.Drawing.Color.Transparent
        Me.Label223.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label223.ForeColor = System.Drawing.Color.Black
        Me.Label223.Location = New System.Drawing.Point(52, 65)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(475, 23)
        Me.Label223.TabIndex = 62
        Me.Label223.Text = "削除した実績データは復旧できないので注意して実行してください。"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.BackColor = System.Drawing.Color.Transparent
        Me.Label222.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label222.ForeColor = System.Drawing.Color.Black
        Me.Label222.Location = New System.Drawing.Point(52, 36)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(370, 23)
        Me.Label222.TabIndex = 61
        Me.Label222.Text = "現在保存されている全ての実績データを削除します。"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.btnDLOG2)
        Me.TabPage14.Controls.Add(Me.btnDLOG1)
        Me.TabPage14.Controls.Add(Me.Label209)
        Me.TabPage14.Controls.Add(Me.txtEJNL_KKAN)
        Me.TabPage14.Controls.Add(Me.txtEJNL_PATH)
        Me.TabPage14.Controls.Add(Me.txtJISK_KKAN)
        Me.TabPage14.Controls.Add(Me.txtDBBK_KKAN)
        Me.TabPage14.Controls.Add(Me.txtDBBK_PATH)
        Me.TabPage14.Controls.Add(Me.Label210)
        Me.TabPage14.Controls.Add(Me.Label213)
        Me.TabPage14.Controls.Add(Me.Label206)
        Me.TabPage14.Controls.Add(Me.Label207)
        Me.TabPage14.Controls.Add(Me.Label205)
        Me.TabPage14.Controls.Add(Me.Label204)
        Me.TabPage14.Controls.Add(Me.Label201)
        Me.TabPage14.Controls.Add(Me.Label211)
        Me.TabPage14.Controls.Add(Me.Label212)
        Me.TabPage14.Controls.Add(Me.Label208)
        Me.TabPage14.Controls.Add(Me.Label203)
        Me.TabPage14.Controls.Add(Me.Label202)
        Me.TabPage14.Location = New System.Drawing.Point(4, 60)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage14.TabIndex = 7
        Me.TabPage14.Text = "■バックアップ"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'btnDLOG2
        '
        Me.btnDLOG2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDLOG2.Location = New System.Drawing.Point(769, 259)
        Me.btnDLOG2.Name = "btnDLOG2"
        Me.btnDLOG2.Size = New System.Drawing.Size(79, 30)
        Me.btnDLOG2.TabIndex = 69
        Me.btnDLOG2.Text = "検索"
        Me.btnDLOG2.UseVisualStyleBackColor = False
        '
        'btnDLOG1
        '
        Me.btnDLOG1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDLOG1.Location = New System.Drawing.Point(769, 47)
        Me.btnDLOG1.Name = "btnDLOG1"
        Me.btnDLOG1.Size = New System.Drawing.Size(79, 30)
        Me.btnDLOG1.TabIndex = 68
        Me.btnDLOG1.Text = "検索"
        Me.btnDLOG1.UseVisualStyleBackColor = False
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.BackColor = System.Drawing.Color.Transparent
        Me.Label209.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label209.ForeColor = System.Drawing.Color.Black
        Me.Label209.Location = New System.Drawing.Point(221, 325)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(26, 24)
        Me.Label209.TabIndex = 67
        Me.Label209.Text = "年"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEJNL_KKAN
        '
        Me.txtEJNL_KKAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEJNL_KKAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEJNL_KKAN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEJNL_KKAN.Location = New System.Drawing.Point(154, 321)
        Me.txtEJNL_KKAN.MaxLength = 30
        Me.txtEJNL_KKAN.Name = "txtEJNL_KKAN"
        Me.txtEJNL_KKAN.Size = New System.Drawing.Size(63, 31)
        Me.txtEJNL_KKAN.TabIndex = 65
        '
        'txtEJNL_PATH
        '
        Me.txtEJNL_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEJNL_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEJNL_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEJNL_PATH.Location = New System.Drawing.Point(154, 259)
        Me.txtEJNL_PATH.MaxLength = 30
        Me.txtEJNL_PATH.Name = "txtEJNL_PATH"
        Me.txtEJNL_PATH.Size = New System.Drawing.Size(606, 31)
        Me.txtEJNL_PATH.TabIndex = 61
        '
        'txtJISK_KKAN
        '
        Me.txtJISK_KKAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJISK_KKAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJISK_KKAN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJISK_KKAN.Location = New System.Drawing.Point(154, 171)
        Me.txtJISK_KKAN.MaxLength = 30
        Me.txtJISK_KKAN.Name = "txtJISK_KKAN"
        Me.txtJISK_KKAN.Size = New System.Drawing.Size(63, 31)
        Me.txtJISK_KKAN.TabIndex = 58
        '
        'txtDBBK_KKAN
        '
        Me.txtDBBK_KKAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDBBK_KKAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDBBK_KKAN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDBBK_KKAN.Location = New System.Drawing.Point(154, 109)
        Me.txtDBBK_KKAN.MaxLength = 30
        Me.txtDBBK_KKAN.Name = "txtDBBK_KKAN"
        Me.txtDBBK_KKAN.Size = New System.Drawing.Size(63, 31)
        Me.txtDBBK_KKAN.TabIndex = 54
        '
        'txtDBBK_PATH
        '
        Me.txtDBBK_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDBBK_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDBBK_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDBBK_PATH.Location = New System.Drawing.Point(154, 47)
        Me.txtDBBK_PATH.MaxLength = 30
        Me.txtDBBK_PATH.Name = "txtDBBK_PATH"
        Me.txtDBBK_PATH.Size = New System.Drawing.Size(606, 31)
        Me.txtDBBK_PATH.TabIndex = 50
        '
        'Label210
        '
        Me.Label210.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label210.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label210.ForeColor = System.Drawing.Color.White
        Me.Label210.Location = New System.Drawing.Point(40, 321)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(108, 30)
        Me.Label210.TabIndex = 66
        Me.Label210.Text = "ＤＢ"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label213
        '
        Me.Label213.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label213.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.White
        Me.Label213.Location = New System.Drawing.Point(40, 259)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(108, 30)
        Me.Label213.TabIndex = 62
        Me.Label213.Text = "フォルダ"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.BackColor = System.Drawing.Color.Transparent
        Me.Label206.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label206.ForeColor = System.Drawing.Color.Black
        Me.Label206.Location = New System.Drawing.Point(221, 175)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(26, 24)
        Me.Label206.TabIndex = 60
        Me.Label206.Text = "年"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label207
        '
        Me.Label207.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label207.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label207.ForeColor = System.Drawing.Color.White
        Me.Label207.Location = New System.Drawing.Point(40, 171)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(108, 30)
        Me.Label207.TabIndex = 59
        Me.Label207.Text = "ＤＢ"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.BackColor = System.Drawing.Color.Transparent
        Me.Label205.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label205.ForeColor = System.Drawing.Color.Black
        Me.Label205.Location = New System.Drawing.Point(221, 113)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(42, 24)
        Me.Label205.TabIndex = 56
        Me.Label205.Text = "ヶ月"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label204
        '
        Me.Label204.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label204.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label204.ForeColor = System.Drawing.Color.White
        Me.Label204.Location = New System.Drawing.Point(40, 109)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(108, 30)
        Me.Label204.TabIndex = 55
        Me.Label204.Text = "ＤＢ"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label201
        '
        Me.Label201.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label201.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label201.ForeColor = System.Drawing.Color.White
        Me.Label201.Location = New System.Drawing.Point(40, 47)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(108, 30)
        Me.Label201.TabIndex = 51
        Me.Label201.Text = "フォルダ"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.BackColor = System.Drawing.Color.Transparent
        Me.Label211.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label211.ForeColor = System.Drawing.Color.Black
        Me.Label211.Location = New System.Drawing.Point(40, 296)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(186, 24)
        Me.Label211.TabIndex = 64
        Me.Label211.Text = "電子ジャーナル保存期間"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.BackColor = System.Drawing.Color.Transparent
        Me.Label212.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label212.ForeColor = System.Drawing.Color.Black
        Me.Label212.Location = New System.Drawing.Point(40, 234)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(282, 24)
        Me.Label212.TabIndex = 63
        Me.Label212.Text = "電子ジャーナルバックアップフォルダ"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.BackColor = System.Drawing.Color.Transparent
        Me.Label208.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label208.ForeColor = System.Drawing.Color.Black
        Me.Label208.Location = New System.Drawing.Point(40, 146)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(202, 24)
        Me.Label208.TabIndex = 57
        Me.Label208.Text = "ＤＢ内実績データ保存期間"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.BackColor = System.Drawing.Color.Transparent
        Me.Label203.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label203.ForeColor = System.Drawing.Color.Black
        Me.Label203.Location = New System.Drawing.Point(40, 84)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(202, 24)
        Me.Label203.TabIndex = 53
        Me.Label203.Text = "ＤＢバックアップ保存期間"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.BackColor = System.Drawing.Color.Transparent
        Me.Label202.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label202.ForeColor = System.Drawing.Color.Black
        Me.Label202.Location = New System.Drawing.Point(40, 22)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(202, 24)
        Me.Label202.TabIndex = 52
        Me.Label202.Text = "ＤＢバックアップフォルダ"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel23)
        Me.TabPage12.Controls.Add(Me.Panel22)
        Me.TabPage12.Controls.Add(Me.Panel21)
        Me.TabPage12.Controls.Add(Me.Panel5)
        Me.TabPage12.Controls.Add(Me.Label57)
        Me.TabPage12.Controls.Add(Me.Label58)
        Me.TabPage12.Controls.Add(Me.btnKAIIN)
        Me.TabPage12.Controls.Add(Me.btnPMAT_IMPORT)
        Me.TabPage12.Location = New System.Drawing.Point(4, 60)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1332, 485)
        Me.TabPage12.TabIndex = 5
        Me.TabPage12.Text = "■ポイント付与サービス"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.Panel20)
        Me.Panel23.Controls.Add(Me.Label312)
        Me.Panel23.Controls.Add(Me.Label304)
        Me.Panel23.Controls.Add(Me.Panel19)
        Me.Panel23.Controls.Add(Me.Panel17)
        Me.Panel23.Controls.Add(Me.Label308)
        Me.Panel23.Location = New System.Drawing.Point(536, 224)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(766, 246)
        Me.Panel23.TabIndex = 121
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.radPMST_KAKUNIN2)
        Me.Panel20.Controls.Add(Me.radPMST_KAKUNIN1)
        Me.Panel20.Location = New System.Drawing.Point(213, 83)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(184, 30)
        Me.Panel20.TabIndex = 118
        '
        'radPMST_KAKUNIN2
        '
        Me.radPMST_KAKUNIN2.AutoSize = True
        Me.radPMST_KAKUNIN2.Location = New System.Drawing.Point(95, 1)
        Me.radPMST_KAKUNIN2.Name = "radPMST_KAKUNIN2"
        Me.radPMST_KAKUNIN2.Size = New System.Drawing.Size(58, 27)
        Me.radPMST_KAKUNIN2.TabIndex = 101
        Me.radPMST_KAKUNIN2.TabStop = True
        Me.radPMST_KAKUNIN2.Text = "する"
        Me.radPMST_KAKUNIN2.UseVisualStyleBackColor = True
        '
        'radPMST_KAKUNIN1
        '
        Me.radPMST_KAKUNIN1.AutoSize = True
        Me.radPMST_KAKUNIN1.Location = New System.Drawing.Point(11, 1)
        Me.radPMST_KAKUNIN1.Name = "radPMST_KAKUNIN1"
        Me.radPMST_KAKUNIN1.Size = New System.Drawing.Size(73, 27)
        Me.radPMST_KAKUNIN1.TabIndex = 100
        Me.radPMST_KAKUNIN1.TabStop = True
        Me.radPMST_KAKUNIN1.Text = "しない"
        Me.radPMST_KAKUNIN1.UseVisualStyleBackColor = True
        '
        'Label312
        '
        Me.Label312.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label312.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label312.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label312.ForeColor = System.Drawing.Color.Black
        Me.Label312.Location = New System.Drawing.Point(16, 83)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(196, 30)
        Me.Label312.TabIndex = 119
        Me.Label312.Text = "売上時の会員入力確認"
        Me.Label312.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label304
        '
        Me.Label304.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label304.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label304.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label304.ForeColor = System.Drawing.Color.Black
        Me.Label304.Location = New System.Drawing.Point(17, 11)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(196, 30)
        Me.Label304.TabIndex = 102
        Me.Label304.Text = "レシートへのポイント印字"
        Me.Label304.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.radPNTPRT2)
        Me.Panel19.Controls.Add(Me.radPNTPRT1)
        Me.Panel19.Location = New System.Drawing.Point(214, 11)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(184, 30)
        Me.Panel19.TabIndex = 107
        '
        'radPNTPRT2
        '
        Me.radPNTPRT2.AutoSize = True
        Me.radPNTPRT2.Location = New System.Drawing.Point(95, 1)
        Me.radPNTPRT2.Name = "radPNTPRT2"
        Me.radPNTPRT2.Size = New System.Drawing.Size(58, 27)
        Me.radPNTPRT2.TabIndex = 101
        Me.radPNTPRT2.TabStop = True
        Me.radPNTPRT2.Text = "する"
        Me.radPNTPRT2.UseVisualStyleBackColor = True
        '
        'radPNTPRT1
        '
        Me.radPNTPRT1.AutoSize = True
        Me.radPNTPRT1.Location = New System.Drawing.Point(11, 1)
        Me.radPNTPRT1.Name = "radPNTPRT1"
        Me.radPNTPRT1.Size = New System.Drawing.Size(73, 27)
        Me.radPNTPRT1.TabIndex = 100
        Me.radPNTPRT1.TabStop = True
        Me.radPNTPRT1.Text = "しない"
        Me.radPNTPRT1.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.radPMST_SYOSAI2)
        Me.Panel17.Controls.Add(Me.radPMST_SYOSAI1)
        Me.Panel17.Location = New System.Drawing.Point(213, 46)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(184, 30)
        Me.Panel17.TabIndex = 107
        '
        'radPMST_SYOSAI2
        '
        Me.radPMST_SYOSAI2.AutoSize = True
        Me.radPMST_SYOSAI2.Location = New System.Drawing.Point(95, 1)
        Me.radPMST_SYOSAI2.Name = "radPMST_SYOSAI2"
        Me.radPMST_SYOSAI2.Size = New System.Drawing.Size(58, 27)
        Me.radPMST_SYOSAI2.TabIndex = 101
        Me.radPMST_SYOSAI2.TabStop = True
        Me.radPMST_SYOSAI2.Text = "する"
        Me.radPMST_SYOSAI2.UseVisualStyleBackColor = True
        '
        'radPMST_SYOSAI1
        '
        Me.radPMST_SYOSAI1.AutoSize = True
        Me.radPMST_SYOSAI1.Location = New System.Drawing.Point(11, 1)
        Me.radPMST_SYOSAI1.Name = "radPMST_SYOSAI1"
        Me.radPMST_SYOSAI1.Size = New System.Drawing.Size(73, 27)
        Me.radPMST_SYOSAI1.TabIndex = 100
        Me.radPMST_SYOSAI1.TabStop = True
        Me.radPMST_SYOSAI1.Text = "しない"
        Me.radPMST_SYOSAI1.UseVisualStyleBackColor = True
        '
        'Label308
        '
        Me.Label308.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label308.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label308.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label308.ForeColor = System.Drawing.Color.Black
        Me.Label308.Location = New System.Drawing.Point(16, 46)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(196, 30)
        Me.Label308.TabIndex = 114
        Me.Label308.Text = "会員詳細情報の設定"
        Me.Label308.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.Label231)
        Me.Panel22.Controls.Add(Me.Label309)
        Me.Panel22.Controls.Add(Me.Panel18)
        Me.Panel22.Controls.Add(Me.txtPBAR_PFX)
        Me.Panel22.Controls.Add(Me.btnBCLIST)
        Me.Panel22.Location = New System.Drawing.Point(536, 118)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(766, 96)
        Me.Panel22.TabIndex = 120
        '
        'Label231
        '
        Me.Label231.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label231.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label231.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label231.ForeColor = System.Drawing.Color.Black
        Me.Label231.Location = New System.Drawing.Point(16, 12)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(196, 31)
        Me.Label231.TabIndex = 98
        Me.Label231.Text = "バーコードの使用"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label309
        '
        Me.Label309.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label309.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label309.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label309.ForeColor = System.Drawing.Color.Black
        Me.Label309.Location = New System.Drawing.Point(399, 12)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(91, 31)
        Me.Label309.TabIndex = 116
        Me.Label309.Text = "プリフィクス"
        Me.Label309.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.radPointBarcodeOn)
        Me.Panel18.Controls.Add(Me.radPointBarcodeOff)
        Me.Panel18.Location = New System.Drawing.Point(213, 12)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(184, 31)
        Me.Panel18.TabIndex = 106
        '
        'radPointBarcodeOn
        '
        Me.radPointBarcodeOn.AutoSize = True
        Me.radPointBarcodeOn.Location = New System.Drawing.Point(95, 1)
        Me.radPointBarcodeOn.Name = "radPointBarcodeOn"
        Me.radPointBarcodeOn.Size = New System.Drawing.Size(58, 27)
        Me.radPointBarcodeOn.TabIndex = 101
        Me.radPointBarcodeOn.TabStop = True
        Me.radPointBarcodeOn.Text = "する"
        Me.radPointBarcodeOn.UseVisualStyleBackColor = True
        '
        'radPointBarcodeOff
        '
        Me.radPointBarcodeOff.AutoSize = True
        Me.radPointBarcodeOff.Location = New System.Drawing.Point(11, 1)
        Me.radPointBarcodeOff.Name = "radPointBarcodeOff"
        Me.radPointBarcodeOff.Size = New System.Drawing.Size(73, 27)
        Me.radPointBarcodeOff.TabIndex = 100
        Me.radPointBarcodeOff.TabStop = True
        Me.radPointBarcodeOff.Text = "しない"
        Me.radPointBarcodeOff.UseVisualStyleBackColor = True
        '
        'txtPBAR_PFX
        '
        Me.txtPBAR_PFX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPBAR_PFX.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPBAR_PFX.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPBAR_PFX.Location = New System.Drawing.Point(491, 12)
        Me.txtPBAR_PFX.MaxLength = 4
        Me.txtPBAR_PFX.Name = "txtPBAR_PFX"
        Me.txtPBAR_PFX.Size = New System.Drawing.Size(32, 31)
        Me.txtPBAR_PFX.TabIndex = 115
        '
        'btnBCLIST
        '
        Me.btnBCLIST.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.btnBCLIST.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBCLIST.Location = New System.Drawing.Point(545, 10)
        Me.btnBCLIST.Name = "btnBCLIST"
        Me.btnBCLIST.Size = New System.Drawing.Size(203, 49)
        Me.btnBCLIST.TabIndex = 86
        Me.btnBCLIST.Text = "バーコードシール印刷"
        Me.btnBCLIST.UseVisualStyleBackColor = False
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.radPointON)
        Me.Panel21.Controls.Add(Me.radPointOFF)
        Me.Panel21.Location = New System.Drawing.Point(287, 70)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(184, 36)
        Me.Panel21.TabIndex = 112
        '
        'radPointON
        '
        Me.radPointON.AutoSize = True
        Me.radPointON.Location = New System.Drawing.Point(95, 4)
        Me.radPointON.Name = "radPointON"
        Me.radPointON.Size = New System.Drawing.Size(58, 27)
        Me.radPointON.TabIndex = 88
        Me.radPointON.Text = "する"
        Me.radPointON.UseVisualStyleBackColor = True
        '
        'radPointOFF
        '
        Me.radPointOFF.AutoSize = True
        Me.radPointOFF.Checked = True
        Me.radPointOFF.Location = New System.Drawing.Point(11, 4)
        Me.radPointOFF.Name = "radPointOFF"
        Me.radPointOFF.Size = New System.Drawing.Size(73, 27)
        Me.radPointOFF.TabIndex = 87
        Me.radPointOFF.TabStop = True
        Me.radPointOFF.Text = "しない"
        Me.radPointOFF.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label314)
        Me.Panel5.Controls.Add(Me.Label315)
        Me.Panel5.Controls.Add(Me.Label313)
        Me.Panel5.Controls.Add(Me.Label73)
        Me.Panel5.Controls.Add(Me.Label53)
        Me.Panel5.Controls.Add(Me.dtpPointBai2To)
        Me.Panel5.Controls.Add(Me.dtpPointBai2From)
        Me.Panel5.Controls.Add(Me.Panel16)
        Me.Panel5.Controls.Add(Me.Label200)
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Controls.Add(Me.Label199)
        Me.Panel5.Controls.Add(Me.Label71)
        Me.Panel5.Controls.Add(Me.txtPointBai1Sitei)
        Me.Panel5.Controls.Add(Me.Label69)
        Me.Panel5.Controls.Add(Me.Label61)
        Me.Panel5.Controls.Add(Me.Label65)
        Me.Panel5.Controls.Add(Me.Label66)
        Me.Panel5.Controls.Add(Me.txtPointNyukai)
        Me.Panel5.Controls.Add(Me.Label64)
        Me.Panel5.Controls.Add(Me.txtPointBai2)
        Me.Panel5.Controls.Add(Me.Label52)
        Me.Panel5.Controls.Add(Me.txtPointRaiten)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.Label55)
        Me.Panel5.Controls.Add(Me.txtPointBai1)
        Me.Panel5.Controls.Add(Me.txtPointRitsu)
        Me.Panel5.Controls.Add(Me.Label59)
        Me.Panel5.Controls.Add(Me.Label62)
        Me.Panel5.Controls.Add(Me.Label50)
        Me.Panel5.Controls.Add(Me.Label56)
        Me.Panel5.Controls.Add(Me.Label63)
        Me.Panel5.Location = New System.Drawing.Point(74, 118)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(444, 352)
        Me.Panel5.TabIndex = 85
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.BackColor = System.Drawing.Color.Transparent
        Me.Label314.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label314.ForeColor = System.Drawing.Color.Black
        Me.Label314.Location = New System.Drawing.Point(359, 236)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(79, 18)
        Me.Label314.TabIndex = 128
        Me.Label314.Text = "は 1倍を設定"
        Me.Label314.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.BackColor = System.Drawing.Color.Transparent
        Me.Label315.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label315.ForeColor = System.Drawing.Color.Black
        Me.Label315.Location = New System.Drawing.Point(347, 219)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(92, 18)
        Me.Label315.TabIndex = 127
        Me.Label315.Text = "※使用しない時"
        Me.Label315.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label313
        '
        Me.Label313.AutoSize = True
        Me.Label313.BackColor = System.Drawing.Color.Transparent
        Me.Label313.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label313.ForeColor = System.Drawing.Color.Black
        Me.Label313.Location = New System.Drawing.Point(359, 109)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(74, 18)
        Me.Label313.TabIndex = 126
        Me.Label313.Text = "は 0Pを設定"
        Me.Label313.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(347, 92)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(92, 18)
        Me.Label73.TabIndex = 125
        Me.Label73.Text = "※使用しない時"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label53.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(16, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(263, 28)
        Me.Label53.TabIndex = 122
        Me.Label53.Text = "付与ポイントの設定"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpPointBai2To
        '
        Me.dtpPointBai2To.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpPointBai2To.Location = New System.Drawing.Point(146, 281)
        Me.dtpPointBai2To.Name = "dtpPointBai2To"
        Me.dtpPointBai2To.Size = New System.Drawing.Size(171, 31)
        Me.dtpPointBai2To.TabIndex = 121
        '
        'dtpPointBai2From
        '
        Me.dtpPointBai2From.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpPointBai2From.Location = New System.Drawing.Point(146, 249)
        Me.dtpPointBai2From.Name = "dtpPointBai2From"
        Me.dtpPointBai2From.Size = New System.Drawing.Size(171, 31)
        Me.dtpPointBai2From.TabIndex = 120
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.radPOINT_GENKIN2)
        Me.Panel16.Controls.Add(Me.radPOINT_GENKIN1)
        Me.Panel16.Location = New System.Drawing.Point(213, 180)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(184, 31)
        Me.Panel16.TabIndex = 113
        '
        'radPOINT_GENKIN2
        '
        Me.radPOINT_GENKIN2.AutoSize = True
        Me.radPOINT_GENKIN2.Location = New System.Drawing.Point(95, 1)
        Me.radPOINT_GENKIN2.Name = "radPOINT_GENKIN2"
        Me.radPOINT_GENKIN2.Size = New System.Drawing.Size(58, 27)
        Me.radPOINT_GENKIN2.TabIndex = 105
        Me.radPOINT_GENKIN2.TabStop = True
        Me.radPOINT_GENKIN2.Text = "する"
        Me.radPOINT_GENKIN2.UseVisualStyleBackColor = True
        '
        'radPOINT_GENKIN1
        '
        Me.radPOINT_GENKIN1.AutoSize = True
        Me.radPOINT_GENKIN1.Location = New System.Drawing.Point(11, 1)
        Me.radPOINT_GENKIN1.Name = "radPOINT_GENKIN1"
        Me.radPOINT_GENKIN1.Size = New System.Drawing.Size(73, 27)
        Me.radPOINT_GENKIN1.TabIndex = 104
        Me.radPOINT_GENKIN1.TabStop = True
        Me.radPOINT_GENKIN1.Text = "しない"
        Me.radPOINT_GENKIN1.UseVisualStyleBackColor = True
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label200.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label200.ForeColor = System.Drawing.Color.Black
        Me.Label200.Location = New System.Drawing.Point(16, 180)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(196, 31)
        Me.Label200.TabIndex = 112
        Me.Label200.Text = "現金以外へのポイント付与"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.radPOINT_FUTAN2)
        Me.Panel10.Controls.Add(Me.radPOINT_FUTAN1)
        Me.Panel10.Location = New System.Drawing.Point(213, 146)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(184, 31)
        Me.Panel10.TabIndex = 111
        '
        'radPOINT_FUTAN2
        '
        Me.radPOINT_FUTAN2.AutoSize = True
        Me.radPOINT_FUTAN2.Location = New System.Drawing.Point(95, 1)
        Me.radPOINT_FUTAN2.Name = "radPOINT_FUTAN2"
        Me.radPOINT_FUTAN2.Size = New System.Drawing.Size(58, 27)
        Me.radPOINT_FUTAN2.TabIndex = 103
        Me.radPOINT_FUTAN2.TabStop = True
        Me.radPOINT_FUTAN2.Text = "する"
        Me.radPOINT_FUTAN2.UseVisualStyleBackColor = True
        '
        'radPOINT_FUTAN1
        '
        Me.radPOINT_FUTAN1.AutoSize = True
        Me.radPOINT_FUTAN1.Location = New System.Drawing.Point(11, 1)
        Me.radPOINT_FUTAN1.Name = "radPOINT_FUTAN1"
        Me.radPOINT_FUTAN1.Size = New System.Drawing.Size(73, 27)
        Me.radPOINT_FUTAN1.TabIndex = 102
        Me.radPOINT_FUTAN1.TabStop = True
        Me.radPOINT_FUTAN1.Text = "しない"
        Me.radPOINT_FUTAN1.UseVisualStyleBackColor = True
        '
        'Label199
        '
        Me.Label199.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label199.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label199.ForeColor = System.Drawing.Color.Black
        Me.Label199.Location = New System.Drawing.Point(16, 146)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(196, 31)
        Me.Label199.TabIndex = 110
        Me.Label199.Text = "負担金へのポイント付与"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(178, 219)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(85, 23)
        Me.Label71.TabIndex = 92
        Me.Label71.Text = "の付く日は"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPointBai1Sitei
        '
        Me.txtPointBai1Sitei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointBai1Sitei.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPointBai1Sitei.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPointBai1Sitei.Location = New System.Drawing.Point(146, 215)
        Me.txtPointBai1Sitei.MaxLength = 2
        Me.txtPointBai1Sitei.Name = "txtPointBai1Sitei"
        Me.txtPointBai1Sitei.Size = New System.Drawing.Size(32, 31)
        Me.txtPointBai1Sitei.TabIndex = 89
        Me.txtPointBai1Sitei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(97, 215)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(48, 31)
        Me.Label69.TabIndex = 87
        Me.Label69.Text = "指定日"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(97, 249)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 63)
        Me.Label61.TabIndex = 80
        Me.Label61.Text = "期間"

    End Sub
End Class
