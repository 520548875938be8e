<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm85MNT_売掛患者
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm85MNT_売掛患者))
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
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtBIKO = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlKOUFURI = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtKOUZA = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtYOKINSYA = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSYUMOKU = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkBANK = New System.Windows.Forms.CheckBox()
        Me.txtSITEN = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtBANK = New System.Windows.Forms.TextBox()
        Me.lblBANKNAME = New System.Windows.Forms.Label()
        Me.lblSITENNAME = New System.Windows.Forms.Label()
        Me.pnlSOUFUSAKI = New System.Windows.Forms.Panel()
        Me.btnRESCOPY = New System.Windows.Forms.Button()
        Me.radADKBN2 = New System.Windows.Forms.RadioButton()
        Me.radADKBN1 = New System.Windows.Forms.RadioButton()
        Me.txtADDR2 = New System.Windows.Forms.TextBox()
        Me.txtADDR1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblADDR2 = New System.Windows.Forms.Label()
        Me.lblADDR1 = New System.Windows.Forms.Label()
        Me.txtATENA = New System.Windows.Forms.TextBox()
        Me.lblATENA = New System.Windows.Forms.Label()
        Me.txtYUBIN = New System.Windows.Forms.TextBox()
        Me.lblYUBIN = New System.Windows.Forms.Label()
        Me.pnlKAKEZAN = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblSTARTDATE = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtKAKEZAN4 = New System.Windows.Forms.TextBox()
        Me.lblSIME4 = New System.Windows.Forms.Label()
        Me.txtKAKEZAN3 = New System.Windows.Forms.TextBox()
        Me.lblSIME3 = New System.Windows.Forms.Label()
        Me.txtKAKEZAN2 = New System.Windows.Forms.TextBox()
        Me.lblSIME2 = New System.Windows.Forms.Label()
        Me.lblSIME1 = New System.Windows.Forms.Label()
        Me.txtKAKEZAN1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnIDOU = New System.Windows.Forms.Button()
        Me.txtKANA2 = New System.Windows.Forms.TextBox()
        Me.txtKANA1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblKARI = New System.Windows.Forms.Label()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.lblNAME = New System.Windows.Forms.Label()
        Me.lblKANA2 = New System.Windows.Forms.Label()
        Me.lblKANA1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.cmbSISETSU = New System.Windows.Forms.ComboBox()
        Me.lblSISETSU = New System.Windows.Forms.Label()
        Me.lblCODE = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnCSVIMP = New System.Windows.Forms.Button()
        Me.lblBARHD2 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlKOUFURI.SuspendLayout()
        Me.pnlSOUFUSAKI.SuspendLayout()
        Me.pnlKAKEZAN.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(861, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 456)
        Me.Label9.TabIndex = 4416
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBARHD
        '
        Me.lblBARHD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARHD.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD.Location = New System.Drawing.Point(861, 166)
        Me.lblBARHD.Name = "lblBARHD"
        Me.lblBARHD.Size = New System.Drawing.Size(36, 21)
        Me.lblBARHD.TabIndex = 4415
        Me.lblBARHD.Text = "口座"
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
        Me.Label1.Text = "施　　設"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(583, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 21)
        Me.Label8.TabIndex = 4412
        Me.Label8.Text = "患者ＩＤ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(669, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 461)
        Me.Label7.TabIndex = 4411
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(669, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 21)
        Me.Label5.TabIndex = 4404
        Me.Label5.Text = "患者名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(744, 68)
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
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 693)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(933, 30)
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
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader2})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.Location = New System.Drawing.Point(583, 186)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(335, 458)
        Me.lvwICHIRAN.TabIndex = 4409
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = False
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "コード"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 85
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "名前"
        Me.ColumnHeader12.Width = 190
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 35
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(331, 111)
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
        Me.btnHYOJI.Location = New System.Drawing.Point(236, 111)
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.btnHYOJI.Size = New System.Drawing.Size(74, 30)
        Me.btnHYOJI.TabIndex = 4401
        Me.btnHYOJI.Text = "表示"
        Me.btnHYOJI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHYOJI.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtBIKO)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.pnlKOUFURI)
        Me.Panel1.Controls.Add(Me.pnlSOUFUSAKI)
        Me.Panel1.Controls.Add(Me.pnlKAKEZAN)
        Me.Panel1.Controls.Add(Me.btnIDOU)
        Me.Panel1.Controls.Add(Me.txtKANA2)
        Me.Panel1.Controls.Add(Me.txtKANA1)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lblKARI)
        Me.Panel1.Controls.Add(Me.btnDELETE)
        Me.Panel1.Controls.Add(Me.btnCANCEL)
        Me.Panel1.Controls.Add(Me.btnUPDATE)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnTSUIKA)
        Me.Panel1.Controls.Add(Me.btnHENKO)
        Me.Panel1.Controls.Add(Me.txtNAME)
        Me.Panel1.Controls.Add(Me.lblNAME)
        Me.Panel1.Controls.Add(Me.lblKANA2)
        Me.Panel1.Controls.Add(Me.lblKANA1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Location = New System.Drawing.Point(15, 166)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(560, 514)
        Me.Panel1.TabIndex = 4407
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(11, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 22)
        Me.Label20.TabIndex = 4451
        Me.Label20.Text = "備　考"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBIKO
        '
        Me.txtBIKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBIKO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBIKO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBIKO.Location = New System.Drawing.Point(125, 65)
        Me.txtBIKO.MaxLength = 20
        Me.txtBIKO.Name = "txtBIKO"
        Me.txtBIKO.Size = New System.Drawing.Size(340, 23)
        Me.txtBIKO.TabIndex = 4452
        Me.txtBIKO.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gainsboro
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(125, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(340, 22)
        Me.Label21.TabIndex = 4453
        Me.Label21.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKOUFURI
        '
        Me.pnlKOUFURI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKOUFURI.Controls.Add(Me.Label31)
        Me.pnlKOUFURI.Controls.Add(Me.txtKOUZA)
        Me.pnlKOUFURI.Controls.Add(Me.Label33)
        Me.pnlKOUFURI.Controls.Add(Me.txtYOKINSYA)
        Me.pnlKOUFURI.Controls.Add(Me.Label32)
        Me.pnlKOUFURI.Controls.Add(Me.txtSYUMOKU)
        Me.pnlKOUFURI.Controls.Add(Me.Label24)
        Me.pnlKOUFURI.Controls.Add(Me.chkBANK)
        Me.pnlKOUFURI.Controls.Add(Me.txtSITEN)
        Me.pnlKOUFURI.Controls.Add(Me.Label28)
        Me.pnlKOUFURI.Controls.Add(Me.Label29)
        Me.pnlKOUFURI.Controls.Add(Me.Label30)
        Me.pnlKOUFURI.Controls.Add(Me.txtBANK)
        Me.pnlKOUFURI.Controls.Add(Me.lblBANKNAME)
        Me.pnlKOUFURI.Controls.Add(Me.lblSITENNAME)
        Me.pnlKOUFURI.Location = New System.Drawing.Point(11, 204)
        Me.pnlKOUFURI.Name = "pnlKOUFURI"
        Me.pnlKOUFURI.Size = New System.Drawing.Size(543, 111)
        Me.pnlKOUFURI.TabIndex = 4450
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(8, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 20)
        Me.Label31.TabIndex = 4455
        Me.Label31.Text = "引落"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKOUZA
        '
        Me.txtKOUZA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKOUZA.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKOUZA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKOUZA.Location = New System.Drawing.Point(286, 54)
        Me.txtKOUZA.MaxLength = 7
        Me.txtKOUZA.Name = "txtKOUZA"
        Me.txtKOUZA.Size = New System.Drawing.Size(69, 23)
        Me.txtKOUZA.TabIndex = 4454
        Me.txtKOUZA.Text = "9999"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(113, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 22)
        Me.Label33.TabIndex = 4453
        Me.Label33.Text = "預金者名"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYOKINSYA
        '
        Me.txtYOKINSYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYOKINSYA.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYOKINSYA.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtYOKINSYA.Location = New System.Drawing.Point(186, 79)
        Me.txtYOKINSYA.MaxLength = 40
        Me.txtYOKINSYA.Name = "txtYOKINSYA"
        Me.txtYOKINSYA.Size = New System.Drawing.Size(340, 23)
        Me.txtYOKINSYA.TabIndex = 4451
        Me.txtYOKINSYA.Text = "KKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKKK"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(216, 54)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(68, 22)
        Me.Label32.TabIndex = 4450
        Me.Label32.Text = "口座番号"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSYUMOKU
        '
        Me.txtSYUMOKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSYUMOKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSYUMOKU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSYUMOKU.Location = New System.Drawing.Point(186, 54)
        Me.txtSYUMOKU.MaxLength = 1
        Me.txtSYUMOKU.Name = "txtSYUMOKU"
        Me.txtSYUMOKU.Size = New System.Drawing.Size(19, 23)
        Me.txtSYUMOKU.TabIndex = 4449
        Me.txtSYUMOKU.Text = "9"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(113, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 22)
        Me.Label24.TabIndex = 4448
        Me.Label24.Text = "預金種目"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkBANK
        '
        Me.chkBANK.AutoSize = True
        Me.chkBANK.Location = New System.Drawing.Point(44, 46)
        Me.chkBANK.Name = "chkBANK"
        Me.chkBANK.Size = New System.Drawing.Size(53, 16)
        Me.chkBANK.TabIndex = 4447
        Me.chkBANK.Text = "しない"
        Me.chkBANK.UseVisualStyleBackColor = True
        '
        'txtSITEN
        '
        Me.txtSITEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSITEN.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSITEN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSITEN.Location = New System.Drawing.Point(186, 29)
        Me.txtSITEN.MaxLength = 3
        Me.txtSITEN.Name = "txtSITEN"
        Me.txtSITEN.Size = New System.Drawing.Size(42, 23)
        Me.txtSITEN.TabIndex = 4436
        Me.txtSITEN.Text = "999"
        Me.txtSITEN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(113, 29)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 22)
        Me.Label28.TabIndex = 4423
        Me.Label28.Text = "支店"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(113, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 22)
        Me.Label29.TabIndex = 4422
        Me.Label29.Text = "銀行"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(108, 30)
        Me.Label30.TabIndex = 4420
        Me.Label30.Text = "引落口座"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBANK
        '
        Me.txtBANK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBANK.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBANK.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBANK.Location = New System.Drawing.Point(186, 4)
        Me.txtBANK.MaxLength = 4
        Me.txtBANK.Name = "txtBANK"
        Me.txtBANK.Size = New System.Drawing.Size(42, 23)
        Me.txtBANK.TabIndex = 4428
        Me.txtBANK.Text = "9999"
        Me.txtBANK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBANKNAME
        '
        Me.lblBANKNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBANKNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBANKNAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBANKNAME.ForeColor = System.Drawing.Color.Black
        Me.lblBANKNAME.Location = New System.Drawing.Point(230, 4)
        Me.lblBANKNAME.Name = "lblBANKNAME"
        Me.lblBANKNAME.Size = New System.Drawing.Size(146, 23)
        Me.lblBANKNAME.TabIndex = 4458
        Me.lblBANKNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSITENNAME
        '
        Me.lblSITENNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSITENNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSITENNAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSITENNAME.ForeColor = System.Drawing.Color.Black
        Me.lblSITENNAME.Location = New System.Drawing.Point(230, 29)
        Me.lblSITENNAME.Name = "lblSITENNAME"
        Me.lblSITENNAME.Size = New System.Drawing.Size(146, 23)
        Me.lblSITENNAME.TabIndex = 4459
        Me.lblSITENNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSOUFUSAKI
        '
        Me.pnlSOUFUSAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSOUFUSAKI.Controls.Add(Me.btnRESCOPY)
        Me.pnlSOUFUSAKI.Controls.Add(Me.radADKBN2)
        Me.pnlSOUFUSAKI.Controls.Add(Me.radADKBN1)
        Me.pnlSOUFUSAKI.Controls.Add(Me.txtADDR2)
        Me.pnlSOUFUSAKI.Controls.Add(Me.txtADDR1)
        Me.pnlSOUFUSAKI.Controls.Add(Me.Label23)
        Me.pnlSOUFUSAKI.Controls.Add(Me.Label25)
        Me.pnlSOUFUSAKI.Controls.Add(Me.Label26)
        Me.pnlSOUFUSAKI.Controls.Add(Me.Label27)
        Me.pnlSOUFUSAKI.Controls.Add(Me.lblADDR2)
        Me.pnlSOUFUSAKI.Controls.Add(Me.lblADDR1)
        Me.pnlSOUFUSAKI.Controls.Add(Me.txtATENA)
        Me.pnlSOUFUSAKI.Controls.Add(Me.lblATENA)
        Me.pnlSOUFUSAKI.Controls.Add(Me.txtYUBIN)
        Me.pnlSOUFUSAKI.Controls.Add(Me.lblYUBIN)
        Me.pnlSOUFUSAKI.Location = New System.Drawing.Point(11, 93)
        Me.pnlSOUFUSAKI.Name = "pnlSOUFUSAKI"
        Me.pnlSOUFUSAKI.Size = New System.Drawing.Size(543, 106)
        Me.pnlSOUFUSAKI.TabIndex = 4441
        '
        'btnRESCOPY
        '
        Me.btnRESCOPY.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnRESCOPY.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRESCOPY.ForeColor = System.Drawing.Color.White
        Me.btnRESCOPY.Location = New System.Drawing.Point(295, 0)
        Me.btnRESCOPY.Name = "btnRESCOPY"
        Me.btnRESCOPY.Size = New System.Drawing.Size(175, 28)
        Me.btnRESCOPY.TabIndex = 4441
        Me.btnRESCOPY.Text = "レセコンの内容をコピー"
        Me.btnRESCOPY.UseVisualStyleBackColor = False
        '
        'radADKBN2
        '
        Me.radADKBN2.AutoSize = True
        Me.radADKBN2.Location = New System.Drawing.Point(11, 68)
        Me.radADKBN2.Name = "radADKBN2"
        Me.radADKBN2.Size = New System.Drawing.Size(89, 16)
        Me.radADKBN2.TabIndex = 4433
        Me.radADKBN2.TabStop = True
        Me.radADKBN2.Text = "登録した住所"
        Me.radADKBN2.UseVisualStyleBackColor = True
        '
        'radADKBN1
        '
        Me.radADKBN1.AutoSize = True
        Me.radADKBN1.Location = New System.Drawing.Point(11, 45)
        Me.radADKBN1.Name = "radADKBN1"
        Me.radADKBN1.Size = New System.Drawing.Size(93, 16)
        Me.radADKBN1.TabIndex = 4432
        Me.radADKBN1.TabStop = True
        Me.radADKBN1.Text = "レセコンの住所"
        Me.radADKBN1.UseVisualStyleBackColor = True
        '
        'txtADDR2
        '
        Me.txtADDR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADDR2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtADDR2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtADDR2.Location = New System.Drawing.Point(186, 54)
        Me.txtADDR2.MaxLength = 20
        Me.txtADDR2.Name = "txtADDR2"
        Me.txtADDR2.Size = New System.Drawing.Size(340, 23)
        Me.txtADDR2.TabIndex = 4430
        Me.txtADDR2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtADDR1
        '
        Me.txtADDR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADDR1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtADDR1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtADDR1.Location = New System.Drawing.Point(186, 29)
        Me.txtADDR1.MaxLength = 20
        Me.txtADDR1.Name = "txtADDR1"
        Me.txtADDR1.Size = New System.Drawing.Size(340, 23)
        Me.txtADDR1.TabIndex = 4429
        Me.txtADDR1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(113, 79)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 22)
        Me.Label23.TabIndex = 4427
        Me.Label23.Text = "宛名"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(113, 29)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 22)
        Me.Label25.TabIndex = 4423
        Me.Label25.Text = "住所"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(113, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 22)
        Me.Label26.TabIndex = 4422
        Me.Label26.Text = "郵便番号"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 30)
        Me.Label27.TabIndex = 4420
        Me.Label27.Text = "請求書送付先"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblADDR2
        '
        Me.lblADDR2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblADDR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblADDR2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblADDR2.ForeColor = System.Drawing.Color.Black
        Me.lblADDR2.Location = New System.Drawing.Point(186, 54)
        Me.lblADDR2.Name = "lblADDR2"
        Me.lblADDR2.Size = New System.Drawing.Size(340, 23)
        Me.lblADDR2.TabIndex = 4435
        Me.lblADDR2.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblADDR2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblADDR1
        '
        Me.lblADDR1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblADDR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblADDR1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblADDR1.ForeColor = System.Drawing.Color.Black
        Me.lblADDR1.Location = New System.Drawing.Point(186, 29)
        Me.lblADDR1.Name = "lblADDR1"
        Me.lblADDR1.Size = New System.Drawing.Size(340, 23)
        Me.lblADDR1.TabIndex = 4434
        Me.lblADDR1.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblADDR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtATENA
        '
        Me.txtATENA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtATENA.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtATENA.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtATENA.Location = New System.Drawing.Point(186, 79)
        Me.txtATENA.MaxLength = 20
        Me.txtATENA.Name = "txtATENA"
        Me.txtATENA.Size = New System.Drawing.Size(340, 23)
        Me.txtATENA.TabIndex = 4431
        Me.txtATENA.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'lblATENA
        '
        Me.lblATENA.BackColor = System.Drawing.Color.Gainsboro
        Me.lblATENA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblATENA.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblATENA.ForeColor = System.Drawing.Color.Black
        Me.lblATENA.Location = New System.Drawing.Point(186, 79)
        Me.lblATENA.Name = "lblATENA"
        Me.lblATENA.Size = New System.Drawing.Size(340, 23)
        Me.lblATENA.TabIndex = 4436
        Me.lblATENA.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblATENA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtYUBIN
        '
        Me.txtYUBIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYUBIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYUBIN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtYUBIN.Location = New System.Drawing.Point(186, 4)
        Me.txtYUBIN.MaxLength = 20
        Me.txtYUBIN.Name = "txtYUBIN"
        Me.txtYUBIN.Size = New System.Drawing.Size(82, 23)
        Me.txtYUBIN.TabIndex = 4428
        Me.txtYUBIN.Text = "999-9999"
        '
        'lblYUBIN
        '
        Me.lblYUBIN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblYUBIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYUBIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYUBIN.ForeColor = System.Drawing.Color.Black
        Me.lblYUBIN.Location = New System.Drawing.Point(186, 4)
        Me.lblYUBIN.Name = "lblYUBIN"
        Me.lblYUBIN.Size = New System.Drawing.Size(82, 23)
        Me.lblYUBIN.TabIndex = 4437
        Me.lblYUBIN.Text = "999-9999"
        Me.lblYUBIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKAKEZAN
        '
        Me.pnlKAKEZAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKAKEZAN.Controls.Add(Me.Label14)
        Me.pnlKAKEZAN.Controls.Add(Me.lblSTARTDATE)
        Me.pnlKAKEZAN.Controls.Add(Me.Label18)
        Me.pnlKAKEZAN.Controls.Add(Me.txtKAKEZAN4)
        Me.pnlKAKEZAN.Controls.Add(Me.lblSIME4)
        Me.pnlKAKEZAN.Controls.Add(Me.txtKAKEZAN3)
        Me.pnlKAKEZAN.Controls.Add(Me.lblSIME3)
        Me.pnlKAKEZAN.Controls.Add(Me.txtKAKEZAN2)
        Me.pnlKAKEZAN.Controls.Add(Me.lblSIME2)
        Me.pnlKAKEZAN.Controls.Add(Me.lblSIME1)
        Me.pnlKAKEZAN.Controls.Add(Me.txtKAKEZAN1)
        Me.pnlKAKEZAN.Controls.Add(Me.Label6)
        Me.pnlKAKEZAN.Location = New System.Drawing.Point(11, 320)
        Me.pnlKAKEZAN.Name = "pnlKAKEZAN"
        Me.pnlKAKEZAN.Size = New System.Drawing.Size(455, 106)
        Me.pnlKAKEZAN.TabIndex = 4440
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(275, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(165, 58)
        Me.Label14.TabIndex = 4431
        Me.Label14.Text = "より前の入金を行うときは、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ここに請求金額を設定して" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ください。"
        '
        'lblSTARTDATE
        '
        Me.lblSTARTDATE.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSTARTDATE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSTARTDATE.ForeColor = System.Drawing.Color.Black
        Me.lblSTARTDATE.Location = New System.Drawing.Point(275, 13)
        Me.lblSTARTDATE.Name = "lblSTARTDATE"
        Me.lblSTARTDATE.Size = New System.Drawing.Size(165, 21)
        Me.lblSTARTDATE.TabIndex = 4430
        Me.lblSTARTDATE.Text = "運用開始日(9999/99/99)"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(263, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(187, 97)
        Me.Label18.TabIndex = 4429
        '
        'txtKAKEZAN4
        '
        Me.txtKAKEZAN4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAKEZAN4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAKEZAN4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKAKEZAN4.Location = New System.Drawing.Point(186, 79)
        Me.txtKAKEZAN4.MaxLength = 8
        Me.txtKAKEZAN4.Name = "txtKAKEZAN4"
        Me.txtKAKEZAN4.Size = New System.Drawing.Size(74, 22)
        Me.txtKAKEZAN4.TabIndex = 10
        Me.txtKAKEZAN4.Text = "99999999"
        Me.txtKAKEZAN4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSIME4
        '
        Me.lblSIME4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSIME4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIME4.ForeColor = System.Drawing.Color.Black
        Me.lblSIME4.Location = New System.Drawing.Point(113, 79)
        Me.lblSIME4.Name = "lblSIME4"
        Me.lblSIME4.Size = New System.Drawing.Size(70, 22)
        Me.lblSIME4.TabIndex = 4427
        Me.lblSIME4.Text = "2017/11"
        Me.lblSIME4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKAKEZAN3
        '
        Me.txtKAKEZAN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAKEZAN3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAKEZAN3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKAKEZAN3.Location = New System.Drawing.Point(186, 54)
        Me.txtKAKEZAN3.MaxLength = 8
        Me.txtKAKEZAN3.Name = "txtKAKEZAN3"
        Me.txtKAKEZAN3.Size = New System.Drawing.Size(74, 22)
        Me.txtKAKEZAN3.TabIndex = 9
        Me.txtKAKEZAN3.Text = "99999999"
        Me.txtKAKEZAN3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSIME3
        '
        Me.lblSIME3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSIME3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIME3.ForeColor = System.Drawing.Color.Black
        Me.lblSIME3.Location = New System.Drawing.Point(113, 54)
        Me.lblSIME3.Name = "lblSIME3"
        Me.lblSIME3.Size = New System.Drawing.Size(70, 22)
        Me.lblSIME3.TabIndex = 4425
        Me.lblSIME3.Text = "2017/11"
        Me.lblSIME3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKAKEZAN2
        '
        Me.txtKAKEZAN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAKEZAN2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAKEZAN2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKAKEZAN2.Location = New System.Drawing.Point(186, 29)
        Me.txtKAKEZAN2.MaxLength = 8
        Me.txtKAKEZAN2.Name = "txtKAKEZAN2"
        Me.txtKAKEZAN2.Size = New System.Drawing.Size(74, 22)
        Me.txtKAKEZAN2.TabIndex = 8
        Me.txtKAKEZAN2.Text = "99999999"
        Me.txtKAKEZAN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSIME2
        '
        Me.lblSIME2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSIME2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIME2.ForeColor = System.Drawing.Color.Black
        Me.lblSIME2.Location = New System.Drawing.Point(113, 29)
        Me.lblSIME2.Name = "lblSIME2"
        Me.lblSIME2.Size = New System.Drawing.Size(70, 22)
        Me.lblSIME2.TabIndex = 4423
        Me.lblSIME2.Text = "2017/11"
        Me.lblSIME2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSIME1
        '
        Me.lblSIME1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSIME1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIME1.ForeColor = System.Drawing.Color.Black
        Me.lblSIME1.Location = New System.Drawing.Point(113, 4)
        Me.lblSIME1.Name = "lblSIME1"
        Me.lblSIME1.Size = New System.Drawing.Size(70, 22)
        Me.lblSIME1.TabIndex = 4422
        Me.lblSIME1.Text = "2017/11"
        Me.lblSIME1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKAKEZAN1
        '
        Me.txtKAKEZAN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAKEZAN1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAKEZAN1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKAKEZAN1.Location = New System.Drawing.Point(186, 4)
        Me.txtKAKEZAN1.MaxLength = 8
        Me.txtKAKEZAN1.Name = "txtKAKEZAN1"
        Me.txtKAKEZAN1.Size = New System.Drawing.Size(74, 22)
        Me.txtKAKEZAN1.TabIndex = 7
        Me.txtKAKEZAN1.Text = "99999999"
        Me.txtKAKEZAN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 51)
        Me.Label6.TabIndex = 4420
        Me.Label6.Text = "運用開始前" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "売掛残"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnIDOU
        '
        Me.btnIDOU.BackColor = System.Drawing.SystemColors.Control
        Me.btnIDOU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIDOU.Image = CType(resources.GetObject("btnIDOU.Image"), System.Drawing.Image)
        Me.btnIDOU.Location = New System.Drawing.Point(160, 432)
        Me.btnIDOU.Name = "btnIDOU"
        Me.btnIDOU.Size = New System.Drawing.Size(120, 70)
        Me.btnIDOU.TabIndex = 4439
        Me.btnIDOU.TabStop = False
        Me.btnIDOU.UseVisualStyleBackColor = False
        '
        'txtKANA2
        '
        Me.txtKANA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKANA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANA2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKANA2.Location = New System.Drawing.Point(316, 36)
        Me.txtKANA2.MaxLength = 20
        Me.txtKANA2.Name = "txtKANA2"
        Me.txtKANA2.Size = New System.Drawing.Size(148, 23)
        Me.txtKANA2.TabIndex = 6
        Me.txtKANA2.Text = "漢漢漢漢漢漢漢漢漢漢"
        '
        'txtKANA1
        '
        Me.txtKANA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKANA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANA1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKANA1.Location = New System.Drawing.Point(143, 36)
        Me.txtKANA1.MaxLength = 20
        Me.txtKANA1.Name = "txtKANA1"
        Me.txtKANA1.Size = New System.Drawing.Size(150, 23)
        Me.txtKANA1.TabIndex = 5
        Me.txtKANA1.Text = "漢漢漢漢漢漢漢漢漢漢"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(11, 37)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 22)
        Me.Label15.TabIndex = 4432
        Me.Label15.Text = "患者カナ名"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKARI
        '
        Me.lblKARI.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblKARI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKARI.ForeColor = System.Drawing.Color.Black
        Me.lblKARI.Location = New System.Drawing.Point(469, 11)
        Me.lblKARI.Name = "lblKARI"
        Me.lblKARI.Size = New System.Drawing.Size(85, 30)
        Me.lblKARI.TabIndex = 4419
        Me.lblKARI.Text = "独自登録"
        Me.lblKARI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(290, 432)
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
        Me.btnCANCEL.Location = New System.Drawing.Point(20, 432)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 13
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(420, 432)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 11
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(11, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 22)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "患者名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(441, 411)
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
        Me.btnHENKO.Location = New System.Drawing.Point(462, 401)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 40
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'txtNAME
        '
        Me.txtNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNAME.Location = New System.Drawing.Point(125, 10)
        Me.txtNAME.MaxLength = 20
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(340, 23)
        Me.txtNAME.TabIndex = 4
        Me.txtNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'lblNAME
        '
        Me.lblNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME.ForeColor = System.Drawing.Color.Black
        Me.lblNAME.Location = New System.Drawing.Point(125, 10)
        Me.lblNAME.Name = "lblNAME"
        Me.lblNAME.Size = New System.Drawing.Size(340, 22)
        Me.lblNAME.TabIndex = 4419
        Me.lblNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANA2
        '
        Me.lblKANA2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA2.ForeColor = System.Drawing.Color.Black
        Me.lblKANA2.Location = New System.Drawing.Point(316, 36)
        Me.lblKANA2.Name = "lblKANA2"
        Me.lblKANA2.Size = New System.Drawing.Size(148, 23)
        Me.lblKANA2.TabIndex = 4436
        Me.lblKANA2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANA1
        '
        Me.lblKANA1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA1.ForeColor = System.Drawing.Color.Black
        Me.lblKANA1.Location = New System.Drawing.Point(143, 36)
        Me.lblKANA1.Name = "lblKANA1"
        Me.lblKANA1.Size = New System.Drawing.Size(150, 23)
        Me.lblKANA1.TabIndex = 4435
        Me.lblKANA1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(125, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 18)
        Me.Label16.TabIndex = 4437
        Me.Label16.Text = "姓"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(298, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 18)
        Me.Label17.TabIndex = 4438
        Me.Label17.Text = "名"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(11, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(910, 2)
        Me.Label3.TabIndex = 4406
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCODE
        '
        Me.txtCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCODE.Location = New System.Drawing.Point(140, 111)
        Me.txtCODE.MaxLength = 9
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Size = New System.Drawing.Size(90, 30)
        Me.txtCODE.TabIndex = 4400
        Me.txtCODE.Text = "999999999"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 4405
        Me.Label2.Text = "患者コード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(935, 50)
        Me.Panel3.TabIndex = 4403
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(885, 5)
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
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "売掛患者設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSISETSU
        '
        Me.cmbSISETSU.DropDownHeight = 500
        Me.cmbSISETSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSISETSU.DropDownWidth = 500
        Me.cmbSISETSU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSISETSU.FormattingEnabled = True
        Me.cmbSISETSU.IntegralHeight = False
        Me.cmbSISETSU.Location = New System.Drawing.Point(140, 72)
        Me.cmbSISETSU.Name = "cmbSISETSU"
        Me.cmbSISETSU.Size = New System.Drawing.Size(409, 31)
        Me.cmbSISETSU.TabIndex = 4417
        '
        'lblSISETSU
        '
        Me.lblSISETSU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSISETSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU.ForeColor = System.Drawing.Color.Black
        Me.lblSISETSU.Location = New System.Drawing.Point(140, 72)
        Me.lblSISETSU.Name = "lblSISETSU"
        Me.lblSISETSU.Size = New System.Drawing.Size(300, 31)
        Me.lblSISETSU.TabIndex = 41
        Me.lblSISETSU.Text = "患者名"
        Me.lblSISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCODE
        '
        Me.lblCODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE.ForeColor = System.Drawing.Color.Black
        Me.lblCODE.Location = New System.Drawing.Point(140, 111)
        Me.lblCODE.Name = "lblCODE"
        Me.lblCODE.Size = New System.Drawing.Size(90, 30)
        Me.lblCODE.TabIndex = 4418
        Me.lblCODE.Text = "99999999"
        Me.lblCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(607, 653)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 17)
        Me.Label10.TabIndex = 4419
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(637, 653)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 18)
        Me.Label11.TabIndex = 4420
        Me.Label11.Text = "独自登録"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(728, 653)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 18)
        Me.Label12.TabIndex = 4422
        Me.Label12.Text = "レセコン情報から更新"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(698, 653)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 17)
        Me.Label13.TabIndex = 4421
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(455, 111)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(426, 36)
        Me.Label19.TabIndex = 4439
        Me.Label19.Text = "レセコンに登録の無い売掛患者を登録する場合は、レセコンの患者IDと重複しないようにしてください。重複時はレセコンデータ発生時に上書" & _
    "きされます。"
        '
        'btnCSVIMP
        '
        Me.btnCSVIMP.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCSVIMP.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCSVIMP.ForeColor = System.Drawing.Color.White
        Me.btnCSVIMP.Location = New System.Drawing.Point(581, 68)
        Me.btnCSVIMP.Name = "btnCSVIMP"
        Me.btnCSVIMP.Size = New System.Drawing.Size(137, 36)
        Me.btnCSVIMP.TabIndex = 4440
        Me.btnCSVIMP.Text = "CSVインポート"
        Me.btnCSVIMP.UseVisualStyleBackColor = False
        '
        'lblBARHD2
        '
        Me.lblBARHD2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBARHD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBARHD2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARHD2.ForeColor = System.Drawing.Color.Black
        Me.lblBARHD2.Location = New System.Drawing.Point(896, 166)
        Me.lblBARHD2.Name = "lblBARHD2"
        Me.lblBARHD2.Size = New System.Drawing.Size(22, 21)
        Me.lblBARHD2.TabIndex = 4441
        Me.lblBARHD2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(896, 187)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1, 456)
        Me.Label35.TabIndex = 4442
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm85MNT_売掛患者
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(933, 723)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.lblBARHD2)
        Me.Controls.Add(Me.btnCSVIMP)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblBARHD)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.Controls.Add(Me.lblUPDKBN)
        Me.Controls.Add(Me.btnHYOJI)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.cmbSISETSU)
        Me.Controls.Add(Me.lblSISETSU)
        Me.Controls.Add(Me.txtCODE)
        Me.Controls.Add(Me.lblCODE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm85MNT_売掛患者"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlKOUFURI.ResumeLayout(False)
        Me.pnlKOUFURI.PerformLayout()
        Me.pnlSOUFUSAKI.ResumeLayout(False)
        Me.pnlSOUFUSAKI.PerformLayout()
        Me.pnlKAKEZAN.ResumeLayout(False)
        Me.pnlKAKEZAN.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblBARHD As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblUPDKBN As System.Windows.Forms.Label
    Friend WithEvents btnHYOJI As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnTSUIKA As System.Windows.Forms.Button
    Friend WithEvents btnHENKO As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCODE As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblKARI As System.Windows.Forms.Label
    Friend WithEvents lblNAME As System.Windows.Forms.Label
    Friend WithEvents cmbSISETSU As System.Windows.Forms.ComboBox
    Friend WithEvents lblSISETSU As System.Windows.Forms.Label
    Friend WithEvents lblCODE As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSIME1 As System.Windows.Forms.Label
    Friend WithEvents txtKAKEZAN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSIME2 As System.Windows.Forms.Label
    Friend WithEvents lblSTARTDATE As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtKAKEZAN4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSIME4 As System.Windows.Forms.Label
    Friend WithEvents txtKAKEZAN3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSIME3 As System.Windows.Forms.Label
    Friend WithEvents txtKAKEZAN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtKANA2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKANA1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblKANA2 As System.Windows.Forms.Label
    Friend WithEvents lblKANA1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnIDOU As System.Windows.Forms.Button
    Friend WithEvents pnlKAKEZAN As System.Windows.Forms.Panel
    Friend WithEvents btnCSVIMP As System.Windows.Forms.Button
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSOUFUSAKI As System.Windows.Forms.Panel
    Friend WithEvents radADKBN2 As System.Windows.Forms.RadioButton
    Friend WithEvents radADKBN1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtATENA As System.Windows.Forms.TextBox
    Friend WithEvents txtADDR2 As System.Windows.Forms.TextBox
    Friend WithEvents txtADDR1 As System.Windows.Forms.TextBox
    Friend WithEvents txtYUBIN As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblATENA As System.Windows.Forms.Label
    Friend WithEvents lblADDR2 As System.Windows.Forms.Label
    Friend WithEvents lblADDR1 As System.Windows.Forms.Label
    Friend WithEvents pnlKOUFURI As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtYOKINSYA As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtSYUMOKU As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents chkBANK As System.Windows.Forms.CheckBox
    Friend WithEvents txtSITEN As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtBANK As System.Windows.Forms.TextBox
    Friend WithEvents lblYUBIN As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtKOUZA As System.Windows.Forms.TextBox
    Friend WithEvents lblBANKNAME As System.Windows.Forms.Label
    Friend WithEvents lblSITENNAME As System.Windows.Forms.Label
    Friend WithEvents lblBARHD2 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRESCOPY As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtBIKO As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
