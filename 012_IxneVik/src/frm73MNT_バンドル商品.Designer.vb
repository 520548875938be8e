<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm73MNT_バンドル商品
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm73MNT_バンドル商品))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.cmbBDL_CODE = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlSYOHIN_KEY = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblBDL_KBN = New System.Windows.Forms.Label()
        Me.lblBDL_KIN = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblBDL_SUR = New System.Windows.Forms.Label()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.lblCODE_TITLE = New System.Windows.Forms.Label()
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.lblCODE = New System.Windows.Forms.Label()
        Me.lblBDL_KUBUN = New System.Windows.Forms.Label()
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBARHD = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlSYOHIN_MEISAI = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSHINAZOROE = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSNAME = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.lblBAIKA = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSYOHIN_KEY.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlSYOHIN_MEISAI.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1200, 50)
        Me.Panel3.TabIndex = 4412
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1150, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "バンドル商品設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBDL_CODE
        '
        Me.cmbBDL_CODE.BackColor = System.Drawing.Color.White
        Me.cmbBDL_CODE.DropDownHeight = 260
        Me.cmbBDL_CODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBDL_CODE.DropDownWidth = 135
        Me.cmbBDL_CODE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbBDL_CODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBDL_CODE.FormattingEnabled = True
        Me.cmbBDL_CODE.IntegralHeight = False
        Me.cmbBDL_CODE.ItemHeight = 16
        Me.cmbBDL_CODE.Location = New System.Drawing.Point(163, 75)
        Me.cmbBDL_CODE.Name = "cmbBDL_CODE"
        Me.cmbBDL_CODE.Size = New System.Drawing.Size(674, 24)
        Me.cmbBDL_CODE.TabIndex = 10231
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(160, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(678, 31)
        Me.Label13.TabIndex = 10230
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSYOHIN_KEY
        '
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label18)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblBDL_KBN)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblBDL_KIN)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label20)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label21)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label15)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblBDL_SUR)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.btnKENSAKU)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label6)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.btnHYOJI)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblCODE_TITLE)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.txtCODE)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblCODE)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblBDL_KUBUN)
        Me.pnlSYOHIN_KEY.Location = New System.Drawing.Point(5, 120)
        Me.pnlSYOHIN_KEY.Name = "pnlSYOHIN_KEY"
        Me.pnlSYOHIN_KEY.Size = New System.Drawing.Size(576, 118)
        Me.pnlSYOHIN_KEY.TabIndex = 10229
        Me.pnlSYOHIN_KEY.Visible = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(10, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(550, 2)
        Me.Label18.TabIndex = 10220
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBDL_KBN
        '
        Me.lblBDL_KBN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBDL_KBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBDL_KBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDL_KBN.ForeColor = System.Drawing.Color.Black
        Me.lblBDL_KBN.Location = New System.Drawing.Point(324, 36)
        Me.lblBDL_KBN.Name = "lblBDL_KBN"
        Me.lblBDL_KBN.Size = New System.Drawing.Size(96, 30)
        Me.lblBDL_KBN.TabIndex = 10219
        Me.lblBDL_KBN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBDL_KIN
        '
        Me.lblBDL_KIN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBDL_KIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBDL_KIN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDL_KIN.ForeColor = System.Drawing.Color.Black
        Me.lblBDL_KIN.Location = New System.Drawing.Point(135, 36)
        Me.lblBDL_KIN.Name = "lblBDL_KIN"
        Me.lblBDL_KIN.Size = New System.Drawing.Size(96, 30)
        Me.lblBDL_KIN.TabIndex = 10218
        Me.lblBDL_KIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(239, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 30)
        Me.Label20.TabIndex = 10215
        Me.Label20.Text = "金額区分"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(21, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 30)
        Me.Label21.TabIndex = 10214
        Me.Label21.Text = "成立時の金額"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(325, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 30)
        Me.Label15.TabIndex = 10209
        Me.Label15.Text = "成立数量"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBDL_SUR
        '
        Me.lblBDL_SUR.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBDL_SUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBDL_SUR.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDL_SUR.ForeColor = System.Drawing.Color.Black
        Me.lblBDL_SUR.Location = New System.Drawing.Point(439, 2)
        Me.lblBDL_SUR.Name = "lblBDL_SUR"
        Me.lblBDL_SUR.Size = New System.Drawing.Size(32, 30)
        Me.lblBDL_SUR.TabIndex = 10210
        Me.lblBDL_SUR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKENSAKU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.Location = New System.Drawing.Point(430, 84)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(110, 30)
        Me.btnKENSAKU.TabIndex = 10207
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(21, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 30)
        Me.Label6.TabIndex = 4444
        Me.Label6.Text = "バンドル区分"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHYOJI
        '
        Me.btnHYOJI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnHYOJI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHYOJI.Location = New System.Drawing.Point(337, 84)
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.btnHYOJI.Size = New System.Drawing.Size(74, 30)
        Me.btnHYOJI.TabIndex = 4401
        Me.btnHYOJI.Text = "表示"
        Me.btnHYOJI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHYOJI.UseVisualStyleBackColor = False
        '
        'lblCODE_TITLE
        '
        Me.lblCODE_TITLE.BackColor = System.Drawing.Color.SteelBlue
        Me.lblCODE_TITLE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE_TITLE.ForeColor = System.Drawing.Color.White
        Me.lblCODE_TITLE.Location = New System.Drawing.Point(21, 84)
        Me.lblCODE_TITLE.Name = "lblCODE_TITLE"
        Me.lblCODE_TITLE.Size = New System.Drawing.Size(108, 30)
        Me.lblCODE_TITLE.TabIndex = 4405
        Me.lblCODE_TITLE.Text = "商品コード"
        Me.lblCODE_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCODE
        '
        Me.txtCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCODE.Location = New System.Drawing.Point(135, 84)
        Me.txtCODE.MaxLength = 16
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Size = New System.Drawing.Size(193, 30)
        Me.txtCODE.TabIndex = 4400
        Me.txtCODE.Text = "999999999"
        '
        'lblCODE
        '
        Me.lblCODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE.ForeColor = System.Drawing.Color.Black
        Me.lblCODE.Location = New System.Drawing.Point(135, 84)
        Me.lblCODE.Name = "lblCODE"
        Me.lblCODE.Size = New System.Drawing.Size(193, 30)
        Me.lblCODE.TabIndex = 4418
        Me.lblCODE.Text = "99999999"
        Me.lblCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBDL_KUBUN
        '
        Me.lblBDL_KUBUN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBDL_KUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBDL_KUBUN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBDL_KUBUN.ForeColor = System.Drawing.Color.Black
        Me.lblBDL_KUBUN.Location = New System.Drawing.Point(135, 2)
        Me.lblBDL_KUBUN.Name = "lblBDL_KUBUN"
        Me.lblBDL_KUBUN.Size = New System.Drawing.Size(184, 30)
        Me.lblBDL_KUBUN.TabIndex = 10208
        Me.lblBDL_KUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(437, 6)
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.lblUPDKBN.Size = New System.Drawing.Size(108, 20)
        Me.lblUPDKBN.TabIndex = 4408
        Me.lblUPDKBN.Text = "新規追加"
        Me.lblUPDKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(585, 130)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(122, 15)
        Me.Label31.TabIndex = 10228
        Me.Label31.Text = "バンドル商品一覧"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(990, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 21)
        Me.Label14.TabIndex = 10226
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(990, 170)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1, 400)
        Me.Label35.TabIndex = 10222
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(939, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 400)
        Me.Label9.TabIndex = 10221
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBARHD
        '
        Me.lblBARHD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARHD.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD.Location = New System.Drawing.Point(869, 149)
        Me.lblBARHD.Name = "lblBARHD"
        Me.lblBARHD.Size = New System.Drawing.Size(71, 21)
        Me.lblBARHD.TabIndex = 10220
        Me.lblBARHD.Text = "通常価格"
        Me.lblBARHD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(26, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 30)
        Me.Label1.TabIndex = 10219
        Me.Label1.Text = "バンドルコード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(939, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 21)
        Me.Label8.TabIndex = 10218
        Me.Label8.Text = "品揃No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(869, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 400)
        Me.Label7.TabIndex = 10217
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(587, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(283, 21)
        Me.Label5.TabIndex = 10212
        Me.Label5.Text = "商　品　名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1047, 65)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 10211
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 588)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1198, 30)
        Me.StatusStrip1.TabIndex = 10216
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
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader4, Me.ColumnHeader1})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(587, 169)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(422, 400)
        Me.lvwICHIRAN.TabIndex = 10215
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = False
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "コード"
        Me.ColumnHeader11.Width = 280
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 72
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 52
        '
        'pnlSYOHIN_MEISAI
        '
        Me.pnlSYOHIN_MEISAI.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Panel1)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label2)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblSNAME)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label17)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnDELETE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnCANCEL)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnUPDATE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblUPDKBN)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnTSUIKA)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnHENKO)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblBAIKA)
        Me.pnlSYOHIN_MEISAI.Location = New System.Drawing.Point(15, 242)
        Me.pnlSYOHIN_MEISAI.Name = "pnlSYOHIN_MEISAI"
        Me.pnlSYOHIN_MEISAI.Size = New System.Drawing.Size(560, 327)
        Me.pnlSYOHIN_MEISAI.TabIndex = 10214
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSHINAZOROE)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(8, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(161, 56)
        Me.Panel1.TabIndex = 4433
        '
        'txtSHINAZOROE
        '
        Me.txtSHINAZOROE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSHINAZOROE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSHINAZOROE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSHINAZOROE.Location = New System.Drawing.Point(117, 3)
        Me.txtSHINAZOROE.MaxLength = 2
        Me.txtSHINAZOROE.Name = "txtSHINAZOROE"
        Me.txtSHINAZOROE.Size = New System.Drawing.Size(33, 30)
        Me.txtSHINAZOROE.TabIndex = 4427
        Me.txtSHINAZOROE.Text = "99"
        Me.txtSHINAZOROE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "品揃えNo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(11, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 4431
        Me.Label2.Text = "商 品 名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSNAME
        '
        Me.lblSNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSNAME.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSNAME.ForeColor = System.Drawing.Color.Black
        Me.lblSNAME.Location = New System.Drawing.Point(125, 30)
        Me.lblSNAME.Name = "lblSNAME"
        Me.lblSNAME.Size = New System.Drawing.Size(393, 30)
        Me.lblSNAME.TabIndex = 4432
        Me.lblSNAME.Text = "99999999"
        Me.lblSNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(11, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 30)
        Me.Label17.TabIndex = 4428
        Me.Label17.Text = "通常価格"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(290, 238)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 12
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(160, 238)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 13
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(420, 238)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 11
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(441, 217)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 39
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(462, 207)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 40
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'lblBAIKA
        '
        Me.lblBAIKA.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBAIKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBAIKA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAIKA.ForeColor = System.Drawing.Color.Black
        Me.lblBAIKA.Location = New System.Drawing.Point(125, 66)
        Me.lblBAIKA.Name = "lblBAIKA"
        Me.lblBAIKA.Size = New System.Drawing.Size(97, 30)
        Me.lblBAIKA.TabIndex = 4430
        Me.lblBAIKA.Text = "99999999"
        Me.lblBAIKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(11, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1170, 2)
        Me.Label3.TabIndex = 10213
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm73MNT_バンドル商品
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1198, 618)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbBDL_CODE)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.pnlSYOHIN_KEY)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblBARHD)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.Controls.Add(Me.pnlSYOHIN_MEISAI)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm73MNT_バンドル商品"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSYOHIN_KEY.ResumeLayout(False)
        Me.pnlSYOHIN_KEY.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlSYOHIN_MEISAI.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents cmbBDL_CODE As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents pnlSYOHIN_KEY As Panel
    Friend WithEvents btnKENSAKU As Button
    Friend WithEvents lblUPDKBN As Label
    Friend WithEvents btnHYOJI As Button
    Friend WithEvents lblCODE_TITLE As Label
    Friend WithEvents txtCODE As TextBox
    Friend WithEvents lblCODE As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblBARHD As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btnCLOSE As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents lvwICHIRAN As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents pnlSYOHIN_MEISAI As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSNAME As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtSHINAZOROE As TextBox
    Friend WithEvents btnDELETE As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnUPDATE As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents btnTSUIKA As Button
    Friend WithEvents btnHENKO As Button
    Friend WithEvents lblBAIKA As Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblBDL_KUBUN As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblBDL_SUR As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents lblBDL_KIN As Label
    Friend WithEvents lblBDL_KBN As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel1 As Panel
End Class
