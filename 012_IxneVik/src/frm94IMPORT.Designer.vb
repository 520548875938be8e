Partial Class frm94IMPORT
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm94IMPORT))
        Me.lblKOU05 = New System.Windows.Forms.Label()
        Me.lblKOU08 = New System.Windows.Forms.Label()
        Me.lblKOU07 = New System.Windows.Forms.Label()
        Me.lblKOU04 = New System.Windows.Forms.Label()
        Me.lblKOU03 = New System.Windows.Forms.Label()
        Me.lblKOU02 = New System.Windows.Forms.Label()
        Me.txtKOU01 = New System.Windows.Forms.TextBox()
        Me.lblKOU01 = New System.Windows.Forms.Label()
        Me.txtKOU03 = New System.Windows.Forms.TextBox()
        Me.txtKOU04 = New System.Windows.Forms.TextBox()
        Me.txtKOU05 = New System.Windows.Forms.TextBox()
        Me.txtKOU07 = New System.Windows.Forms.TextBox()
        Me.txtKOU08 = New System.Windows.Forms.TextBox()
        Me.txtKOU09 = New System.Windows.Forms.TextBox()
        Me.lblKOU09 = New System.Windows.Forms.Label()
        Me.lvwImportDataList = New System.Windows.Forms.ListView()
        Me.btnIMPORT = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.txtKOU06 = New System.Windows.Forms.TextBox()
        Me.lblKOU06 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnHOZON = New System.Windows.Forms.Button()
        Me.lblKOU10 = New System.Windows.Forms.Label()
        Me.lblKOU20 = New System.Windows.Forms.Label()
        Me.lblKOU16 = New System.Windows.Forms.Label()
        Me.lblKOU19 = New System.Windows.Forms.Label()
        Me.lblKOU11 = New System.Windows.Forms.Label()
        Me.lblKOU15 = New System.Windows.Forms.Label()
        Me.lblKOU18 = New System.Windows.Forms.Label()
        Me.lblKOU17 = New System.Windows.Forms.Label()
        Me.lblKOU14 = New System.Windows.Forms.Label()
        Me.lblKOU13 = New System.Windows.Forms.Label()
        Me.lblKOU12 = New System.Windows.Forms.Label()
        Me.txtKOU15 = New System.Windows.Forms.TextBox()
        Me.txtKOU18 = New System.Windows.Forms.TextBox()
        Me.txtKOU17 = New System.Windows.Forms.TextBox()
        Me.txtKOU16 = New System.Windows.Forms.TextBox()
        Me.txtKOU14 = New System.Windows.Forms.TextBox()
        Me.txtKOU13 = New System.Windows.Forms.TextBox()
        Me.txtKOU12 = New System.Windows.Forms.TextBox()
        Me.txtKOU11 = New System.Windows.Forms.TextBox()
        Me.txtKOU10 = New System.Windows.Forms.TextBox()
        Me.txtKOU20 = New System.Windows.Forms.TextBox()
        Me.txtKOU19 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtVAL20 = New System.Windows.Forms.TextBox()
        Me.txtVAL19 = New System.Windows.Forms.TextBox()
        Me.txtVAL15 = New System.Windows.Forms.TextBox()
        Me.txtVAL18 = New System.Windows.Forms.TextBox()
        Me.txtVAL17 = New System.Windows.Forms.TextBox()
        Me.txtVAL16 = New System.Windows.Forms.TextBox()
        Me.txtVAL14 = New System.Windows.Forms.TextBox()
        Me.txtVAL13 = New System.Windows.Forms.TextBox()
        Me.txtVAL12 = New System.Windows.Forms.TextBox()
        Me.txtVAL11 = New System.Windows.Forms.TextBox()
        Me.txtVAL10 = New System.Windows.Forms.TextBox()
        Me.txtVAL06 = New System.Windows.Forms.TextBox()
        Me.txtVAL09 = New System.Windows.Forms.TextBox()
        Me.txtVAL08 = New System.Windows.Forms.TextBox()
        Me.txtVAL07 = New System.Windows.Forms.TextBox()
        Me.txtVAL05 = New System.Windows.Forms.TextBox()
        Me.txtVAL04 = New System.Windows.Forms.TextBox()
        Me.txtVAL03 = New System.Windows.Forms.TextBox()
        Me.txtVAL02 = New System.Windows.Forms.TextBox()
        Me.txtVAL01 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkDATADEL = New System.Windows.Forms.CheckBox()
        Me.lblDELMSG = New System.Windows.Forms.Label()
        Me.chkTITLE = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlDELKBN = New System.Windows.Forms.Panel()
        Me.txtKOU02 = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlDELKBN.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblKOU05
        '
        Me.lblKOU05.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU05.ForeColor = System.Drawing.Color.Black
        Me.lblKOU05.Location = New System.Drawing.Point(18, 212)
        Me.lblKOU05.Name = "lblKOU05"
        Me.lblKOU05.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU05.TabIndex = 97
        Me.lblKOU05.Text = "原価"
        Me.lblKOU05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU08
        '
        Me.lblKOU08.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU08.ForeColor = System.Drawing.Color.Black
        Me.lblKOU08.Location = New System.Drawing.Point(18, 266)
        Me.lblKOU08.Name = "lblKOU08"
        Me.lblKOU08.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU08.TabIndex = 81
        Me.lblKOU08.Text = "商品分類２"
        Me.lblKOU08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU07
        '
        Me.lblKOU07.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU07.ForeColor = System.Drawing.Color.Black
        Me.lblKOU07.Location = New System.Drawing.Point(18, 248)
        Me.lblKOU07.Name = "lblKOU07"
        Me.lblKOU07.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU07.TabIndex = 80
        Me.lblKOU07.Text = "商品分類１"
        Me.lblKOU07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU04
        '
        Me.lblKOU04.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU04.ForeColor = System.Drawing.Color.Black
        Me.lblKOU04.Location = New System.Drawing.Point(18, 194)
        Me.lblKOU04.Name = "lblKOU04"
        Me.lblKOU04.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU04.TabIndex = 79
        Me.lblKOU04.Text = "売価"
        Me.lblKOU04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU03
        '
        Me.lblKOU03.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU03.ForeColor = System.Drawing.Color.Black
        Me.lblKOU03.Location = New System.Drawing.Point(18, 176)
        Me.lblKOU03.Name = "lblKOU03"
        Me.lblKOU03.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU03.TabIndex = 77
        Me.lblKOU03.Text = "カナ名"
        Me.lblKOU03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU02
        '
        Me.lblKOU02.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU02.ForeColor = System.Drawing.Color.Black
        Me.lblKOU02.Location = New System.Drawing.Point(18, 158)
        Me.lblKOU02.Name = "lblKOU02"
        Me.lblKOU02.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU02.TabIndex = 71
        Me.lblKOU02.Text = "商品名"
        Me.lblKOU02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKOU01
        '
        Me.txtKOU01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU01.Location = New System.Drawing.Point(117, 140)
        Me.txtKOU01.MaxLength = 2
        Me.txtKOU01.Multiline = True
        Me.txtKOU01.Name = "txtKOU01"
        Me.txtKOU01.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU01.TabIndex = 98
        Me.txtKOU01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKOU01
        '
        Me.lblKOU01.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU01.ForeColor = System.Drawing.Color.Black
        Me.lblKOU01.Location = New System.Drawing.Point(18, 140)
        Me.lblKOU01.Name = "lblKOU01"
        Me.lblKOU01.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU01.TabIndex = 99
        Me.lblKOU01.Text = "バーコード"
        Me.lblKOU01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKOU03
        '
        Me.txtKOU03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU03.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU03.Location = New System.Drawing.Point(117, 176)
        Me.txtKOU03.MaxLength = 2
        Me.txtKOU03.Multiline = True
        Me.txtKOU03.Name = "txtKOU03"
        Me.txtKOU03.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU03.TabIndex = 101
        Me.txtKOU03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU04
        '
        Me.txtKOU04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU04.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU04.Location = New System.Drawing.Point(117, 194)
        Me.txtKOU04.MaxLength = 2
        Me.txtKOU04.Multiline = True
        Me.txtKOU04.Name = "txtKOU04"
        Me.txtKOU04.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU04.TabIndex = 102
        Me.txtKOU04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU05
        '
        Me.txtKOU05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU05.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU05.Location = New System.Drawing.Point(117, 212)
        Me.txtKOU05.MaxLength = 2
        Me.txtKOU05.Multiline = True
        Me.txtKOU05.Name = "txtKOU05"
        Me.txtKOU05.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU05.TabIndex = 103
        Me.txtKOU05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU07
        '
        Me.txtKOU07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU07.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU07.Location = New System.Drawing.Point(117, 248)
        Me.txtKOU07.MaxLength = 2
        Me.txtKOU07.Multiline = True
        Me.txtKOU07.Name = "txtKOU07"
        Me.txtKOU07.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU07.TabIndex = 104
        Me.txtKOU07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU08
        '
        Me.txtKOU08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU08.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU08.Location = New System.Drawing.Point(117, 266)
        Me.txtKOU08.MaxLength = 2
        Me.txtKOU08.Multiline = True
        Me.txtKOU08.Name = "txtKOU08"
        Me.txtKOU08.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU08.TabIndex = 105
        Me.txtKOU08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU09
        '
        Me.txtKOU09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU09.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU09.Location = New System.Drawing.Point(117, 284)
        Me.txtKOU09.MaxLength = 2
        Me.txtKOU09.Multiline = True
        Me.txtKOU09.Name = "txtKOU09"
        Me.txtKOU09.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU09.TabIndex = 107
        Me.txtKOU09.Text = " "
        Me.txtKOU09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKOU09
        '
        Me.lblKOU09.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU09.ForeColor = System.Drawing.Color.Black
        Me.lblKOU09.Location = New System.Drawing.Point(18, 284)
        Me.lblKOU09.Name = "lblKOU09"
        Me.lblKOU09.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU09.TabIndex = 106
        Me.lblKOU09.Text = "消費税区分"
        Me.lblKOU09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvwImportDataList
        '
        Me.lvwImportDataList.BackColor = System.Drawing.Color.Gainsboro
        Me.lvwImportDataList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwImportDataList.GridLines = True
        Me.lvwImportDataList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwImportDataList.Location = New System.Drawing.Point(200, 122)
        Me.lvwImportDataList.Margin = New System.Windows.Forms.Padding(4)
        Me.lvwImportDataList.Name = "lvwImportDataList"
        Me.lvwImportDataList.Size = New System.Drawing.Size(979, 522)
        Me.lvwImportDataList.TabIndex = 10175
        Me.lvwImportDataList.UseCompatibleStateImageBehavior = False
        Me.lvwImportDataList.View = System.Windows.Forms.View.Details
        '
        'btnIMPORT
        '
        Me.btnIMPORT.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnIMPORT.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMPORT.ForeColor = System.Drawing.Color.White
        Me.btnIMPORT.Location = New System.Drawing.Point(200, 69)
        Me.btnIMPORT.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIMPORT.Name = "btnIMPORT"
        Me.btnIMPORT.Size = New System.Drawing.Size(158, 39)
        Me.btnIMPORT.TabIndex = 10189
        Me.btnIMPORT.Text = "インポートデータ選択"
        Me.btnIMPORT.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1200, 45)
        Me.Panel3.TabIndex = 10191
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1150, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4015
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(400, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "ＯＴＣ商品設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1021, 72)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(158, 36)
        Me.btnCLOSE.TabIndex = 4369
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'txtKOU06
        '
        Me.txtKOU06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU06.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU06.Location = New System.Drawing.Point(117, 230)
        Me.txtKOU06.MaxLength = 2
        Me.txtKOU06.Multiline = True
        Me.txtKOU06.Name = "txtKOU06"
        Me.txtKOU06.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU06.TabIndex = 10201
        Me.txtKOU06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKOU06
        '
        Me.lblKOU06.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU06.ForeColor = System.Drawing.Color.Black
        Me.lblKOU06.Location = New System.Drawing.Point(18, 230)
        Me.lblKOU06.Name = "lblKOU06"
        Me.lblKOU06.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU06.TabIndex = 10200
        Me.lblKOU06.Text = "部門"
        Me.lblKOU06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1198, 30)
        Me.StatusStrip1.TabIndex = 10248
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(18, 98)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(166, 19)
        Me.Label31.TabIndex = 10249
        Me.Label31.Text = "インポートファイル設定"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHOZON
        '
        Me.btnHOZON.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnHOZON.Enabled = False
        Me.btnHOZON.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHOZON.ForeColor = System.Drawing.Color.White
        Me.btnHOZON.Location = New System.Drawing.Point(847, 70)
        Me.btnHOZON.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHOZON.Name = "btnHOZON"
        Me.btnHOZON.Size = New System.Drawing.Size(158, 39)
        Me.btnHOZON.TabIndex = 10251
        Me.btnHOZON.Text = "インポート実行"
        Me.btnHOZON.UseVisualStyleBackColor = False
        '
        'lblKOU10
        '
        Me.lblKOU10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU10.ForeColor = System.Drawing.Color.Black
        Me.lblKOU10.Location = New System.Drawing.Point(18, 302)
        Me.lblKOU10.Name = "lblKOU10"
        Me.lblKOU10.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU10.TabIndex = 10252
        Me.lblKOU10.Text = "消費税区分"
        Me.lblKOU10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU20
        '
        Me.lblKOU20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU20.ForeColor = System.Drawing.Color.Black
        Me.lblKOU20.Location = New System.Drawing.Point(18, 482)
        Me.lblKOU20.Name = "lblKOU20"
        Me.lblKOU20.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU20.TabIndex = 10262
        Me.lblKOU20.Text = "消費税区分"
        Me.lblKOU20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU16
        '
        Me.lblKOU16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU16.ForeColor = System.Drawing.Color.Black
        Me.lblKOU16.Location = New System.Drawing.Point(18, 410)
        Me.lblKOU16.Name = "lblKOU16"
        Me.lblKOU16.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU16.TabIndex = 10261
        Me.lblKOU16.Text = "部門"
        Me.lblKOU16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU19
        '
        Me.lblKOU19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU19.ForeColor = System.Drawing.Color.Black
        Me.lblKOU19.Location = New System.Drawing.Point(18, 464)
        Me.lblKOU19.Name = "lblKOU19"
        Me.lblKOU19.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU19.TabIndex = 10260
        Me.lblKOU19.Text = "消費税区分"
        Me.lblKOU19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU11
        '
        Me.lblKOU11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU11.ForeColor = System.Drawing.Color.Black
        Me.lblKOU11.Location = New System.Drawing.Point(18, 320)
        Me.lblKOU11.Name = "lblKOU11"
        Me.lblKOU11.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU11.TabIndex = 10259
        Me.lblKOU11.Text = "バーコード"
        Me.lblKOU11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU15
        '
        Me.lblKOU15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU15.ForeColor = System.Drawing.Color.Black
        Me.lblKOU15.Location = New System.Drawing.Point(18, 392)
        Me.lblKOU15.Name = "lblKOU15"
        Me.lblKOU15.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU15.TabIndex = 10258
        Me.lblKOU15.Text = "原価"
        Me.lblKOU15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU18
        '
        Me.lblKOU18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU18.ForeColor = System.Drawing.Color.Black
        Me.lblKOU18.Location = New System.Drawing.Point(18, 446)
        Me.lblKOU18.Name = "lblKOU18"
        Me.lblKOU18.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU18.TabIndex = 10257
        Me.lblKOU18.Text = "商品分類２"
        Me.lblKOU18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU17
        '
        Me.lblKOU17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU17.ForeColor = System.Drawing.Color.Black
        Me.lblKOU17.Location = New System.Drawing.Point(18, 428)
        Me.lblKOU17.Name = "lblKOU17"
        Me.lblKOU17.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU17.TabIndex = 10256
        Me.lblKOU17.Text = "商品分類１"
        Me.lblKOU17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU14
        '
        Me.lblKOU14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU14.ForeColor = System.Drawing.Color.Black
        Me.lblKOU14.Location = New System.Drawing.Point(18, 374)
        Me.lblKOU14.Name = "lblKOU14"
        Me.lblKOU14.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU14.TabIndex = 10255
        Me.lblKOU14.Text = "売価"
        Me.lblKOU14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU13
        '
        Me.lblKOU13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU13.ForeColor = System.Drawing.Color.Black
        Me.lblKOU13.Location = New System.Drawing.Point(18, 356)
        Me.lblKOU13.Name = "lblKOU13"
        Me.lblKOU13.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU13.TabIndex = 10254
        Me.lblKOU13.Text = "カナ名"
        Me.lblKOU13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOU12
        '
        Me.lblKOU12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOU12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOU12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOU12.ForeColor = System.Drawing.Color.Black
        Me.lblKOU12.Location = New System.Drawing.Point(18, 338)
        Me.lblKOU12.Name = "lblKOU12"
        Me.lblKOU12.Size = New System.Drawing.Size(100, 19)
        Me.lblKOU12.TabIndex = 10253
        Me.lblKOU12.Text = "商品名"
        Me.lblKOU12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKOU15
        '
        Me.txtKOU15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU15.Location = New System.Drawing.Point(117, 392)
        Me.txtKOU15.MaxLength = 2
        Me.txtKOU15.Multiline = True
        Me.txtKOU15.Name = "txtKOU15"
        Me.txtKOU15.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU15.TabIndex = 10271
        Me.txtKOU15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU18
        '
        Me.txtKOU18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU18.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU18.Location = New System.Drawing.Point(117, 446)
        Me.txtKOU18.MaxLength = 2
        Me.txtKOU18.Multiline = True
        Me.txtKOU18.Name = "txtKOU18"
        Me.txtKOU18.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU18.TabIndex = 10270
        Me.txtKOU18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU17
        '
        Me.txtKOU17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU17.Location = New System.Drawing.Point(117, 428)
        Me.txtKOU17.MaxLength = 2
        Me.txtKOU17.Multiline = True
        Me.txtKOU17.Name = "txtKOU17"
        Me.txtKOU17.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU17.TabIndex = 10269
        Me.txtKOU17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU16
        '
        Me.txtKOU16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU16.Location = New System.Drawing.Point(117, 410)
        Me.txtKOU16.MaxLength = 2
        Me.txtKOU16.Multiline = True
        Me.txtKOU16.Name = "txtKOU16"
        Me.txtKOU16.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU16.TabIndex = 10268
        Me.txtKOU16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU14
        '
        Me.txtKOU14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU14.Location = New System.Drawing.Point(117, 374)
        Me.txtKOU14.MaxLength = 2
        Me.txtKOU14.Multiline = True
        Me.txtKOU14.Name = "txtKOU14"
        Me.txtKOU14.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU14.TabIndex = 10267
        Me.txtKOU14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU13
        '
        Me.txtKOU13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU13.Location = New System.Drawing.Point(117, 356)
        Me.txtKOU13.MaxLength = 2
        Me.txtKOU13.Multiline = True
        Me.txtKOU13.Name = "txtKOU13"
        Me.txtKOU13.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU13.TabIndex = 10266
        Me.txtKOU13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU12
        '
        Me.txtKOU12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU12.Location = New System.Drawing.Point(117, 338)
        Me.txtKOU12.MaxLength = 2
        Me.txtKOU12.Multiline = True
        Me.txtKOU12.Name = "txtKOU12"
        Me.txtKOU12.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU12.TabIndex = 10265
        Me.txtKOU12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU11
        '
        Me.txtKOU11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU11.Location = New System.Drawing.Point(117, 320)
        Me.txtKOU11.MaxLength = 2
        Me.txtKOU11.Multiline = True
        Me.txtKOU11.Name = "txtKOU11"
        Me.txtKOU11.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU11.TabIndex = 10264
        Me.txtKOU11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU10
        '
        Me.txtKOU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU10.Location = New System.Drawing.Point(117, 302)
        Me.txtKOU10.MaxLength = 2
        Me.txtKOU10.Multiline = True
        Me.txtKOU10.Name = "txtKOU10"
        Me.txtKOU10.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU10.TabIndex = 10263
        Me.txtKOU10.Text = " "
        Me.txtKOU10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU20
        '
        Me.txtKOU20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU20.Location = New System.Drawing.Point(117, 482)
        Me.txtKOU20.MaxLength = 2
        Me.txtKOU20.Multiline = True
        Me.txtKOU20.Name = "txtKOU20"
        Me.txtKOU20.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU20.TabIndex = 10273
        Me.txtKOU20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKOU19
        '
        Me.txtKOU19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU19.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU19.Location = New System.Drawing.Point(117, 464)
        Me.txtKOU19.MaxLength = 2
        Me.txtKOU19.Multiline = True
        Me.txtKOU19.Name = "txtKOU19"
        Me.txtKOU19.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU19.TabIndex = 10272
        Me.txtKOU19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(117, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 19)
        Me.Label19.TabIndex = 10274
        Me.Label19.Text = "位置"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(150, 122)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 19)
        Me.Label20.TabIndex = 10275
        Me.Label20.Text = "固定"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVAL20
        '
        Me.txtVAL20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL20.Location = New System.Drawing.Point(150, 482)
        Me.txtVAL20.MaxLength = 2
        Me.txtVAL20.Multiline = True
        Me.txtVAL20.Name = "txtVAL20"
        Me.txtVAL20.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL20.TabIndex = 10295
        Me.txtVAL20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL19
        '
        Me.txtVAL19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL19.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL19.Location = New System.Drawing.Point(150, 464)
        Me.txtVAL19.MaxLength = 2
        Me.txtVAL19.Multiline = True
        Me.txtVAL19.Name = "txtVAL19"
        Me.txtVAL19.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL19.TabIndex = 10294
        Me.txtVAL19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL15
        '
        Me.txtVAL15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL15.Location = New System.Drawing.Point(150, 392)
        Me.txtVAL15.MaxLength = 2
        Me.txtVAL15.Multiline = True
        Me.txtVAL15.Name = "txtVAL15"
        Me.txtVAL15.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL15.TabIndex = 10293
        Me.txtVAL15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL18
        '
        Me.txtVAL18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL18.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL18.Location = New System.Drawing.Point(150, 446)
        Me.txtVAL18.MaxLength = 2
        Me.txtVAL18.Multiline = True
        Me.txtVAL18.Name = "txtVAL18"
        Me.txtVAL18.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL18.TabIndex = 10292
        Me.txtVAL18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL17
        '
        Me.txtVAL17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL17.Location = New System.Drawing.Point(150, 428)
        Me.txtVAL17.MaxLength = 2
        Me.txtVAL17.Multiline = True
        Me.txtVAL17.Name = "txtVAL17"
        Me.txtVAL17.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL17.TabIndex = 10291
        Me.txtVAL17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL16
        '
        Me.txtVAL16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL16.Location = New System.Drawing.Point(150, 410)
        Me.txtVAL16.MaxLength = 2
        Me.txtVAL16.Multiline = True
        Me.txtVAL16.Name = "txtVAL16"
        Me.txtVAL16.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL16.TabIndex = 10290
        Me.txtVAL16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL14
        '
        Me.txtVAL14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL14.Location = New System.Drawing.Point(150, 374)
        Me.txtVAL14.MaxLength = 2
        Me.txtVAL14.Multiline = True
        Me.txtVAL14.Name = "txtVAL14"
        Me.txtVAL14.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL14.TabIndex = 10289
        Me.txtVAL14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL13
        '
        Me.txtVAL13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL13.Location = New System.Drawing.Point(150, 356)
        Me.txtVAL13.MaxLength = 2
        Me.txtVAL13.Multiline = True
        Me.txtVAL13.Name = "txtVAL13"
        Me.txtVAL13.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL13.TabIndex = 10288
        Me.txtVAL13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL12
        '
        Me.txtVAL12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL12.Location = New System.Drawing.Point(150, 338)
        Me.txtVAL12.MaxLength = 2
        Me.txtVAL12.Multiline = True
        Me.txtVAL12.Name = "txtVAL12"
        Me.txtVAL12.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL12.TabIndex = 10287
        Me.txtVAL12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL11
        '
        Me.txtVAL11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL11.Location = New System.Drawing.Point(150, 320)
        Me.txtVAL11.MaxLength = 2
        Me.txtVAL11.Multiline = True
        Me.txtVAL11.Name = "txtVAL11"
        Me.txtVAL11.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL11.TabIndex = 10286
        Me.txtVAL11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL10
        '
        Me.txtVAL10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL10.Location = New System.Drawing.Point(150, 302)
        Me.txtVAL10.MaxLength = 2
        Me.txtVAL10.Multiline = True
        Me.txtVAL10.Name = "txtVAL10"
        Me.txtVAL10.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL10.TabIndex = 10285
        Me.txtVAL10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL06
        '
        Me.txtVAL06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL06.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL06.Location = New System.Drawing.Point(150, 230)
        Me.txtVAL06.MaxLength = 2
        Me.txtVAL06.Multiline = True
        Me.txtVAL06.Name = "txtVAL06"
        Me.txtVAL06.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL06.TabIndex = 10284
        Me.txtVAL06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL09
        '
        Me.txtVAL09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL09.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL09.Location = New System.Drawing.Point(150, 284)
        Me.txtVAL09.MaxLength = 2
        Me.txtVAL09.Multiline = True
        Me.txtVAL09.Name = "txtVAL09"
        Me.txtVAL09.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL09.TabIndex = 10283
        Me.txtVAL09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL08
        '
        Me.txtVAL08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL08.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL08.Location = New System.Drawing.Point(150, 266)
        Me.txtVAL08.MaxLength = 2
        Me.txtVAL08.Multiline = True
        Me.txtVAL08.Name = "txtVAL08"
        Me.txtVAL08.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL08.TabIndex = 10282
        Me.txtVAL08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL07
        '
        Me.txtVAL07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL07.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL07.Location = New System.Drawing.Point(150, 248)
        Me.txtVAL07.MaxLength = 2
        Me.txtVAL07.Multiline = True
        Me.txtVAL07.Name = "txtVAL07"
        Me.txtVAL07.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL07.TabIndex = 10281
        Me.txtVAL07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL05
        '
        Me.txtVAL05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL05.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL05.Location = New System.Drawing.Point(150, 212)
        Me.txtVAL05.MaxLength = 2
        Me.txtVAL05.Multiline = True
        Me.txtVAL05.Name = "txtVAL05"
        Me.txtVAL05.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL05.TabIndex = 10280
        Me.txtVAL05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL04
        '
        Me.txtVAL04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL04.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL04.Location = New System.Drawing.Point(150, 194)
        Me.txtVAL04.MaxLength = 2
        Me.txtVAL04.Multiline = True
        Me.txtVAL04.Name = "txtVAL04"
        Me.txtVAL04.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL04.TabIndex = 10279
        Me.txtVAL04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL03
        '
        Me.txtVAL03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL03.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL03.Location = New System.Drawing.Point(150, 176)
        Me.txtVAL03.MaxLength = 2
        Me.txtVAL03.Multiline = True
        Me.txtVAL03.Name = "txtVAL03"
        Me.txtVAL03.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL03.TabIndex = 10278
        Me.txtVAL03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL02
        '
        Me.txtVAL02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL02.Location = New System.Drawing.Point(150, 158)
        Me.txtVAL02.MaxLength = 2
        Me.txtVAL02.Multiline = True
        Me.txtVAL02.Name = "txtVAL02"
        Me.txtVAL02.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL02.TabIndex = 10277
        Me.txtVAL02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVAL01
        '
        Me.txtVAL01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAL01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVAL01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtVAL01.Location = New System.Drawing.Point(150, 140)
        Me.txtVAL01.MaxLength = 2
        Me.txtVAL01.Multiline = True
        Me.txtVAL01.Name = "txtVAL01"
        Me.txtVAL01.Size = New System.Drawing.Size(34, 19)
        Me.txtVAL01.TabIndex = 10276
        Me.txtVAL01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(18, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 19)
        Me.Label21.TabIndex = 10296
        Me.Label21.Text = "項目名"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkDATADEL
        '
        Me.chkDATADEL.AutoSize = True
        Me.chkDATADEL.BackColor = System.Drawing.Color.White
        Me.chkDATADEL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkDATADEL.Location = New System.Drawing.Point(179, 9)
        Me.chkDATADEL.Name = "chkDATADEL"
        Me.chkDATADEL.Size = New System.Drawing.Size(67, 24)
        Me.chkDATADEL.TabIndex = 10297
        Me.chkDATADEL.Text = "しない"
        Me.chkDATADEL.UseVisualStyleBackColor = False
        '
        'lblDELMSG
        '
        Me.lblDELMSG.BackColor = System.Drawing.Color.White
        Me.lblDELMSG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDELMSG.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDELMSG.Location = New System.Drawing.Point(4, 3)
        Me.lblDELMSG.Name = "lblDELMSG"
        Me.lblDELMSG.Size = New System.Drawing.Size(273, 34)
        Me.lblDELMSG.TabIndex = 10298
        Me.lblDELMSG.Text = "　未確定データの削除"
        Me.lblDELMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTITLE
        '
        Me.chkTITLE.AutoSize = True
        Me.chkTITLE.BackColor = System.Drawing.Color.LightGray
        Me.chkTITLE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTITLE.Location = New System.Drawing.Point(473, 82)
        Me.chkTITLE.Name = "chkTITLE"
        Me.chkTITLE.Size = New System.Drawing.Size(15, 14)
        Me.chkTITLE.TabIndex = 10299
        Me.chkTITLE.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(365, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 34)
        Me.Label1.TabIndex = 10300
        Me.Label1.Text = " タイトル行有り"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDELKBN
        '
        Me.pnlDELKBN.Controls.Add(Me.chkDATADEL)
        Me.pnlDELKBN.Controls.Add(Me.lblDELMSG)
        Me.pnlDELKBN.Location = New System.Drawing.Point(538, 69)
        Me.pnlDELKBN.Name = "pnlDELKBN"
        Me.pnlDELKBN.Size = New System.Drawing.Size(280, 40)
        Me.pnlDELKBN.TabIndex = 10301
        '
        'txtKOU02
        '
        Me.txtKOU02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOU02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOU02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOU02.Location = New System.Drawing.Point(117, 158)
        Me.txtKOU02.MaxLength = 2
        Me.txtKOU02.Multiline = True
        Me.txtKOU02.Name = "txtKOU02"
        Me.txtKOU02.Size = New System.Drawing.Size(34, 19)
        Me.txtKOU02.TabIndex = 10302
        Me.txtKOU02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm94IMPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1198, 698)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtKOU02)
        Me.Controls.Add(Me.pnlDELKBN)
        Me.Controls.Add(Me.chkTITLE)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtVAL20)
        Me.Controls.Add(Me.txtVAL19)
        Me.Controls.Add(Me.txtVAL15)
        Me.Controls.Add(Me.txtVAL18)
        Me.Controls.Add(Me.txtVAL17)
        Me.Controls.Add(Me.txtVAL16)
        Me.Controls.Add(Me.txtVAL14)
        Me.Controls.Add(Me.txtVAL13)
        Me.Controls.Add(Me.txtVAL12)
        Me.Controls.Add(Me.txtVAL11)
        Me.Controls.Add(Me.txtVAL10)
        Me.Controls.Add(Me.txtVAL06)
        Me.Controls.Add(Me.txtVAL09)
        Me.Controls.Add(Me.txtVAL08)
        Me.Controls.Add(Me.txtVAL07)
        Me.Controls.Add(Me.txtVAL05)
        Me.Controls.Add(Me.txtVAL04)
        Me.Controls.Add(Me.txtVAL03)
        Me.Controls.Add(Me.txtVAL02)
        Me.Controls.Add(Me.txtVAL01)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtKOU20)
        Me.Controls.Add(Me.txtKOU19)
        Me.Controls.Add(Me.txtKOU15)
        Me.Controls.Add(Me.txtKOU18)
        Me.Controls.Add(Me.txtKOU17)
        Me.Controls.Add(Me.txtKOU16)
        Me.Controls.Add(Me.txtKOU14)
        Me.Controls.Add(Me.txtKOU13)
        Me.Controls.Add(Me.txtKOU12)
        Me.Controls.Add(Me.txtKOU11)
        Me.Controls.Add(Me.txtKOU10)
        Me.Controls.Add(Me.lblKOU20)
        Me.Controls.Add(Me.lblKOU16)
        Me.Controls.Add(Me.lblKOU19)
        Me.Controls.Add(Me.lblKOU11)
        Me.Controls.Add(Me.lblKOU15)
        Me.Controls.Add(Me.lblKOU18)
        Me.Controls.Add(Me.lblKOU17)
        Me.Controls.Add(Me.lblKOU14)
        Me.Controls.Add(Me.lblKOU13)
        Me.Controls.Add(Me.lblKOU12)
        Me.Controls.Add(Me.lblKOU10)
        Me.Controls.Add(Me.btnHOZON)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtKOU06)
        Me.Controls.Add(Me.lblKOU06)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnIMPORT)
        Me.Controls.Add(Me.lvwImportDataList)
        Me.Controls.Add(Me.txtKOU09)
        Me.Controls.Add(Me.lblKOU09)
        Me.Controls.Add(Me.txtKOU08)
        Me.Controls.Add(Me.txtKOU07)
        Me.Controls.Add(Me.txtKOU05)
        Me.Controls.Add(Me.txtKOU04)
        Me.Controls.Add(Me.txtKOU03)
        Me.Controls.Add(Me.txtKOU01)
        Me.Controls.Add(Me.lblKOU01)
        Me.Controls.Add(Me.lblKOU05)
        Me.Controls.Add(Me.lblKOU08)
        Me.Controls.Add(Me.lblKOU07)
        Me.Controls.Add(Me.lblKOU04)
        Me.Controls.Add(Me.lblKOU03)
        Me.Controls.Add(Me.lblKOU02)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm94IMPORT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlDELKBN.ResumeLayout(False)
        Me.pnlDELKBN.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
