<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm73MNT_企画商品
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm73MNT_企画商品))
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
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.pnlSYOHIN_MEISAI = New System.Windows.Forms.Panel()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.lblKIKAN = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblHINTTL = New System.Windows.Forms.Label()
        Me.lblSNAME = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtHANBAI = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEDATE = New System.Windows.Forms.DateTimePicker()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.txtSDATE = New System.Windows.Forms.DateTimePicker()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.lblKIKAKU_EDATE = New System.Windows.Forms.Label()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.lblKIKAKU_SDATE = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.lblBAIKA = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.lblCODE_TITLE = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblCODE = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKUBUN = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.pnlSYOHIN_KEY = New System.Windows.Forms.Panel()
        Me.pnlSYOHIN = New System.Windows.Forms.Panel()
        Me.cmbKIKAKU = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlSYOHIN_MEISAI.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSYOHIN_KEY.SuspendLayout()
        Me.pnlSYOHIN.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(887, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 400)
        Me.Label9.TabIndex = 4416
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBARHD
        '
        Me.lblBARHD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARHD.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD.Location = New System.Drawing.Point(887, 149)
        Me.lblBARHD.Name = "lblBARHD"
        Me.lblBARHD.Size = New System.Drawing.Size(63, 21)
        Me.lblBARHD.TabIndex = 4415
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
        Me.Label1.Size = New System.Drawing.Size(108, 30)
        Me.Label1.TabIndex = 4413
        Me.Label1.Text = "企画コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(587, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 21)
        Me.Label8.TabIndex = 4412
        Me.Label8.Text = "区分"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(628, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 400)
        Me.Label7.TabIndex = 4411
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(628, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(260, 21)
        Me.Label5.TabIndex = 4404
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
        Me.btnCLOSE.TabIndex = 14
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
        Me.StatusStrip1.TabIndex = 4410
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
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader11, Me.ColumnHeader4, Me.ColumnHeader12, Me.ColumnHeader2})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(587, 169)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(590, 400)
        Me.lvwICHIRAN.TabIndex = 4409
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = False
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "コード"
        Me.ColumnHeader11.Width = 260
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "名前"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 62
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 149
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(422, 2)
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.lblUPDKBN.Size = New System.Drawing.Size(108, 30)
        Me.lblUPDKBN.TabIndex = 4408
        Me.lblUPDKBN.Text = "新規追加"
        Me.lblUPDKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHYOJI
        '
        Me.btnHYOJI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnHYOJI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHYOJI.Location = New System.Drawing.Point(322, 2)
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.btnHYOJI.Size = New System.Drawing.Size(74, 30)
        Me.btnHYOJI.TabIndex = 4401
        Me.btnHYOJI.Text = "表示"
        Me.btnHYOJI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHYOJI.UseVisualStyleBackColor = False
        '
        'pnlSYOHIN_MEISAI
        '
        Me.pnlSYOHIN_MEISAI.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblKUBUN)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblKIKAN)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label18)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblHINTTL)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblSNAME)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label17)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label15)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label22)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.txtHANBAI)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label16)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.txtEDATE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnDELETE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.txtSDATE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnCANCEL)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblKIKAKU_EDATE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnUPDATE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblKIKAKU_SDATE)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.Label4)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnTSUIKA)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.btnHENKO)
        Me.pnlSYOHIN_MEISAI.Controls.Add(Me.lblBAIKA)
        Me.pnlSYOHIN_MEISAI.Location = New System.Drawing.Point(15, 197)
        Me.pnlSYOHIN_MEISAI.Name = "pnlSYOHIN_MEISAI"
        Me.pnlSYOHIN_MEISAI.Size = New System.Drawing.Size(560, 373)
        Me.pnlSYOHIN_MEISAI.TabIndex = 4407
        '
        'lblKUBUN
        '
        Me.lblKUBUN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKUBUN.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.Black
        Me.lblKUBUN.Location = New System.Drawing.Point(453, 9)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.Size = New System.Drawing.Size(95, 30)
        Me.lblKUBUN.TabIndex = 4435
        Me.lblKUBUN.Text = "99999999"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIKAN
        '
        Me.lblKIKAN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAN.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAN.Location = New System.Drawing.Point(324, 45)
        Me.lblKIKAN.Name = "lblKIKAN"
        Me.lblKIKAN.Size = New System.Drawing.Size(225, 30)
        Me.lblKIKAN.TabIndex = 4434
        Me.lblKIKAN.Text = "99999999"
        Me.lblKIKAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(228, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 30)
        Me.Label18.TabIndex = 4433
        Me.Label18.Text = "有効期間"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHINTTL
        '
        Me.lblHINTTL.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHINTTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINTTL.ForeColor = System.Drawing.Color.White
        Me.lblHINTTL.Location = New System.Drawing.Point(11, 10)
        Me.lblHINTTL.Name = "lblHINTTL"
        Me.lblHINTTL.Size = New System.Drawing.Size(108, 30)
        Me.lblHINTTL.TabIndex = 4431
        Me.lblHINTTL.Text = "商 品 名"
        Me.lblHINTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSNAME
        '
        Me.lblSNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSNAME.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSNAME.ForeColor = System.Drawing.Color.Black
        Me.lblSNAME.Location = New System.Drawing.Point(125, 9)
        Me.lblSNAME.Name = "lblSNAME"
        Me.lblSNAME.Size = New System.Drawing.Size(323, 30)
        Me.lblSNAME.TabIndex = 4432
        Me.lblSNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblSNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(11, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 30)
        Me.Label17.TabIndex = 4428
        Me.Label17.Text = "通常価格"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(325, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 18)
        Me.Label15.TabIndex = 4424
        Me.Label15.Text = "終了"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(125, 123)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 18)
        Me.Label22.TabIndex = 4423
        Me.Label22.Text = "開始"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHANBAI
        '
        Me.txtHANBAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHANBAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHANBAI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHANBAI.Location = New System.Drawing.Point(125, 81)
        Me.txtHANBAI.MaxLength = 16
        Me.txtHANBAI.Name = "txtHANBAI"
        Me.txtHANBAI.Size = New System.Drawing.Size(97, 30)
        Me.txtHANBAI.TabIndex = 4427
        Me.txtHANBAI.Text = "999999999"
        Me.txtHANBAI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(11, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 30)
        Me.Label16.TabIndex = 4422
        Me.Label16.Text = "販売期間"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEDATE
        '
        Me.txtEDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEDATE.Location = New System.Drawing.Point(358, 118)
        Me.txtEDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtEDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtEDATE.Name = "txtEDATE"
        Me.txtEDATE.Size = New System.Drawing.Size(160, 30)
        Me.txtEDATE.TabIndex = 4421
        Me.txtEDATE.Value = New Date(2099, 12, 31, 0, 0, 0, 0)
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(290, 283)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 12
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'txtSDATE
        '
        Me.txtSDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSDATE.Location = New System.Drawing.Point(159, 118)
        Me.txtSDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtSDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtSDATE.Name = "txtSDATE"
        Me.txtSDATE.Size = New System.Drawing.Size(160, 30)
        Me.txtSDATE.TabIndex = 4420
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(160, 283)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 13
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'lblKIKAKU_EDATE
        '
        Me.lblKIKAKU_EDATE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_EDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_EDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_EDATE.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_EDATE.Location = New System.Drawing.Point(358, 118)
        Me.lblKIKAKU_EDATE.Name = "lblKIKAKU_EDATE"
        Me.lblKIKAKU_EDATE.Size = New System.Drawing.Size(160, 30)
        Me.lblKIKAKU_EDATE.TabIndex = 4426
        Me.lblKIKAKU_EDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(420, 283)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 11
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'lblKIKAKU_SDATE
        '
        Me.lblKIKAKU_SDATE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_SDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_SDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_SDATE.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_SDATE.Location = New System.Drawing.Point(159, 118)
        Me.lblKIKAKU_SDATE.Name = "lblKIKAKU_SDATE"
        Me.lblKIKAKU_SDATE.Size = New System.Drawing.Size(160, 30)
        Me.lblKIKAKU_SDATE.TabIndex = 4425
        Me.lblKIKAKU_SDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(11, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "販売価格"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(441, 262)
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
        Me.btnHENKO.Location = New System.Drawing.Point(462, 252)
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
        Me.lblBAIKA.Location = New System.Drawing.Point(125, 45)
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
        Me.Label3.TabIndex = 4406
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCODE
        '
        Me.txtCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCODE.Location = New System.Drawing.Point(120, 2)
        Me.txtCODE.MaxLength = 16
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Size = New System.Drawing.Size(193, 30)
        Me.txtCODE.TabIndex = 4400
        Me.txtCODE.Text = "999999999"
        '
        'lblCODE_TITLE
        '
        Me.lblCODE_TITLE.BackColor = System.Drawing.Color.SteelBlue
        Me.lblCODE_TITLE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE_TITLE.ForeColor = System.Drawing.Color.White
        Me.lblCODE_TITLE.Location = New System.Drawing.Point(6, 2)
        Me.lblCODE_TITLE.Name = "lblCODE_TITLE"
        Me.lblCODE_TITLE.Size = New System.Drawing.Size(108, 30)
        Me.lblCODE_TITLE.TabIndex = 4405
        Me.lblCODE_TITLE.Text = "商品コード"
        Me.lblCODE_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1200, 45)
        Me.Panel3.TabIndex = 4403
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1150, 3)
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
        Me.lblTITLE.Text = "企画商品設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCODE
        '
        Me.lblCODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE.ForeColor = System.Drawing.Color.Black
        Me.lblCODE.Location = New System.Drawing.Point(120, 2)
        Me.lblCODE.Name = "lblCODE"
        Me.lblCODE.Size = New System.Drawing.Size(193, 30)
        Me.lblCODE.TabIndex = 4418
        Me.lblCODE.Text = "99999999"
        Me.lblCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(949, 170)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1, 400)
        Me.Label35.TabIndex = 4442
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(11, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 30)
        Me.Label6.TabIndex = 4444
        Me.Label6.Text = "商品区分"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKUBUN
        '
        Me.txtKUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKUBUN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKUBUN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKUBUN.Location = New System.Drawing.Point(125, 2)
        Me.txtKUBUN.MaxLength = 1
        Me.txtKUBUN.Name = "txtKUBUN"
        Me.txtKUBUN.Size = New System.Drawing.Size(20, 30)
        Me.txtKUBUN.TabIndex = 4443
        Me.txtKUBUN.Text = "9"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(156, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(154, 18)
        Me.Label37.TabIndex = 10197
        Me.Label37.Text = "1：単品　2：バンドル商品"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(1011, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 400)
        Me.Label10.TabIndex = 10198
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(949, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 21)
        Me.Label11.TabIndex = 10199
        Me.Label11.Text = "販売価格"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(1011, 149)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 21)
        Me.Label12.TabIndex = 10200
        Me.Label12.Text = "販売期間"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(1159, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 21)
        Me.Label14.TabIndex = 10202
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(1159, 170)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1, 400)
        Me.Label19.TabIndex = 10204
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(585, 130)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(103, 15)
        Me.Label31.TabIndex = 10206
        Me.Label31.Text = "企画商品一覧"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKENSAKU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.Location = New System.Drawing.Point(415, 2)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(110, 30)
        Me.btnKENSAKU.TabIndex = 10207
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'pnlSYOHIN_KEY
        '
        Me.pnlSYOHIN_KEY.Controls.Add(Me.pnlSYOHIN)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label37)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.Label6)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.txtKUBUN)
        Me.pnlSYOHIN_KEY.Controls.Add(Me.lblUPDKBN)
        Me.pnlSYOHIN_KEY.Location = New System.Drawing.Point(15, 120)
        Me.pnlSYOHIN_KEY.Name = "pnlSYOHIN_KEY"
        Me.pnlSYOHIN_KEY.Size = New System.Drawing.Size(559, 74)
        Me.pnlSYOHIN_KEY.TabIndex = 10208
        Me.pnlSYOHIN_KEY.Visible = False
        '
        'pnlSYOHIN
        '
        Me.pnlSYOHIN.Controls.Add(Me.btnKENSAKU)
        Me.pnlSYOHIN.Controls.Add(Me.btnHYOJI)
        Me.pnlSYOHIN.Controls.Add(Me.lblCODE_TITLE)
        Me.pnlSYOHIN.Controls.Add(Me.txtCODE)
        Me.pnlSYOHIN.Controls.Add(Me.lblCODE)
        Me.pnlSYOHIN.Location = New System.Drawing.Point(5, 36)
        Me.pnlSYOHIN.Name = "pnlSYOHIN"
        Me.pnlSYOHIN.Size = New System.Drawing.Size(540, 34)
        Me.pnlSYOHIN.TabIndex = 10208
        '
        'cmbKIKAKU
        '
        Me.cmbKIKAKU.BackColor = System.Drawing.Color.White
        Me.cmbKIKAKU.DropDownHeight = 260
        Me.cmbKIKAKU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKIKAKU.DropDownWidth = 135
        Me.cmbKIKAKU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbKIKAKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKIKAKU.FormattingEnabled = True
        Me.cmbKIKAKU.IntegralHeight = False
        Me.cmbKIKAKU.ItemHeight = 16
        Me.cmbKIKAKU.Location = New System.Drawing.Point(143, 75)
        Me.cmbKIKAKU.Name = "cmbKIKAKU"
        Me.cmbKIKAKU.Size = New System.Drawing.Size(674, 24)
        Me.cmbKIKAKU.TabIndex = 10210
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(140, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(678, 31)
        Me.Label13.TabIndex = 10209
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm73MNT_企画商品
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1198, 618)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbKIKAKU)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.pnlSYOHIN_KEY)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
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
        Me.KeyPreview = True
        Me.Name = "frm73MNT_企画商品"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlSYOHIN_MEISAI.ResumeLayout(False)
        Me.pnlSYOHIN_MEISAI.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSYOHIN_KEY.ResumeLayout(False)
        Me.pnlSYOHIN_KEY.PerformLayout()
        Me.pnlSYOHIN.ResumeLayout(False)
        Me.pnlSYOHIN.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents lblUPDKBN As Label
    Friend WithEvents btnHYOJI As Button
    Friend WithEvents pnlSYOHIN_MEISAI As Panel
    Friend WithEvents btnDELETE As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnUPDATE As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents btnTSUIKA As Button
    Friend WithEvents btnHENKO As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCODE As TextBox
    Friend WithEvents lblCODE_TITLE As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents lblCODE As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents Label35 As Label
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents Label6 As Label
    Friend WithEvents txtKUBUN As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents txtHANBAI As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtEDATE As DateTimePicker
    Friend WithEvents txtSDATE As DateTimePicker
    Friend WithEvents lblKIKAKU_EDATE As Label
    Friend WithEvents lblKIKAKU_SDATE As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents btnKENSAKU As Button
    Friend WithEvents lblBAIKA As Label
    Friend WithEvents lblHINTTL As Label
    Friend WithEvents lblSNAME As Label
    Friend WithEvents pnlSYOHIN_KEY As Panel
    Friend WithEvents cmbKIKAKU As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents pnlSYOHIN As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents lblKIKAN As Label
    Friend WithEvents lblKUBUN As Label
End Class
