<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm93ユーザーＩＤ取得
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm93ユーザーＩＤ取得))
        Me.txtTELNO = New System.Windows.Forms.TextBox()
        Me.txtUSERMAIL = New System.Windows.Forms.TextBox()
        Me.txtUSERNAME = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTANTO = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblKEIYAKU = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblKIGEN = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTENPO = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.lblADDDATE = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbUSERADDR = New System.Windows.Forms.ComboBox()
        Me.cmbRESECON = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCHAIN = New System.Windows.Forms.TextBox()
        Me.lblCHAINNAME = New System.Windows.Forms.Label()
        Me.txtPSWD = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnlCHAIN = New System.Windows.Forms.Panel()
        Me.lblTENNAME = New System.Windows.Forms.Label()
        Me.chkSETTEI = New System.Windows.Forms.CheckBox()
        Me.lblMASTER = New System.Windows.Forms.Label()
        Me.lblCHAIN = New System.Windows.Forms.Label()
        Me.lblTENPO = New System.Windows.Forms.Label()
        Me.txtUSERADR1 = New System.Windows.Forms.TextBox()
        Me.txtUSERADR2 = New System.Windows.Forms.TextBox()
        Me.lblUSERID = New System.Windows.Forms.TextBox()
        Me.btnUSERID = New System.Windows.Forms.Button()
        Me.txtFAXNO = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPASSWORD = New System.Windows.Forms.TextBox()
        Me.pnlPASSWORD = New System.Windows.Forms.Panel()
        Me.pnlNAIYO = New System.Windows.Forms.Panel()
        Me.btnUSERID_TORIKESHI = New System.Windows.Forms.Button()
        Me.lblJYOTAI = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblADAPTER = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlCHAIN.SuspendLayout()
        Me.pnlPASSWORD.SuspendLayout()
        Me.pnlNAIYO.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTELNO
        '
        Me.txtTELNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTELNO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTELNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTELNO.Location = New System.Drawing.Point(132, 199)
        Me.txtTELNO.MaxLength = 15
        Me.txtTELNO.Multiline = True
        Me.txtTELNO.Name = "txtTELNO"
        Me.txtTELNO.Size = New System.Drawing.Size(145, 30)
        Me.txtTELNO.TabIndex = 2
        Me.txtTELNO.Text = "03-0000-0000"
        '
        'txtUSERMAIL
        '
        Me.txtUSERMAIL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUSERMAIL.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUSERMAIL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUSERMAIL.Location = New System.Drawing.Point(132, 233)
        Me.txtUSERMAIL.MaxLength = 30
        Me.txtUSERMAIL.Multiline = True
        Me.txtUSERMAIL.Name = "txtUSERMAIL"
        Me.txtUSERMAIL.Size = New System.Drawing.Size(408, 30)
        Me.txtUSERMAIL.TabIndex = 3
        Me.txtUSERMAIL.Text = "taro@sample.example"
        '
        'txtUSERNAME
        '
        Me.txtUSERNAME.BackColor = System.Drawing.Color.White
        Me.txtUSERNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUSERNAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUSERNAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUSERNAME.Location = New System.Drawing.Point(132, 25)
        Me.txtUSERNAME.MaxLength = 30
        Me.txtUSERNAME.Multiline = True
        Me.txtUSERNAME.Name = "txtUSERNAME"
        Me.txtUSERNAME.Size = New System.Drawing.Size(311, 30)
        Me.txtUSERNAME.TabIndex = 0
        Me.txtUSERNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(30, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 30)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "ユーザーＩＤ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(8, 199)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 30)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "電話番号"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 30)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "メールアドレス"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 30)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "店舗名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTANTO
        '
        Me.txtTANTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTANTO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTANTO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTANTO.Location = New System.Drawing.Point(132, 267)
        Me.txtTANTO.MaxLength = 15
        Me.txtTANTO.Multiline = True
        Me.txtTANTO.Name = "txtTANTO"
        Me.txtTANTO.Size = New System.Drawing.Size(230, 30)
        Me.txtTANTO.TabIndex = 4
        Me.txtTANTO.Text = "山田　太郎"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 267)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 30)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "担当者名"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKEIYAKU
        '
        Me.lblKEIYAKU.BackColor = System.Drawing.Color.LightGray
        Me.lblKEIYAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEIYAKU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIYAKU.ForeColor = System.Drawing.Color.Black
        Me.lblKEIYAKU.Location = New System.Drawing.Point(132, 347)
        Me.lblKEIYAKU.Name = "lblKEIYAKU"
        Me.lblKEIYAKU.Size = New System.Drawing.Size(90, 30)
        Me.lblKEIYAKU.TabIndex = 8
        Me.lblKEIYAKU.Text = "期限切れ"
        Me.lblKEIYAKU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 347)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 30)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "保守契約"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIGEN
        '
        Me.lblKIGEN.BackColor = System.Drawing.Color.LightGray
        Me.lblKIGEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIGEN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIGEN.ForeColor = System.Drawing.Color.Black
        Me.lblKIGEN.Location = New System.Drawing.Point(132, 382)
        Me.lblKIGEN.Name = "lblKIGEN"
        Me.lblKIGEN.Size = New System.Drawing.Size(151, 30)
        Me.lblKIGEN.TabIndex = 9
        Me.lblKIGEN.Text = "2017年10月31日"
        Me.lblKIGEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 382)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(118, 30)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "保守契約期限"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(11, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 30)
        Me.Label13.TabIndex = 81
        Me.Label13.Text = "チェーンID"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTENPO
        '
        Me.txtTENPO.BackColor = System.Drawing.Color.White
        Me.txtTENPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTENPO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTENPO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTENPO.Location = New System.Drawing.Point(135, 69)
        Me.txtTENPO.MaxLength = 30
        Me.txtTENPO.Multiline = True
        Me.txtTENPO.Name = "txtTENPO"
        Me.txtTENPO.Size = New System.Drawing.Size(58, 30)
        Me.txtTENPO.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(11, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 30)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "店舗番号"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 30)
        Me.StatusStrip1.TabIndex = 4376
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
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(673, 335)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 6
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(809, 335)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 5
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(129, 325)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(295, 20)
        Me.Label15.TabIndex = 4379
        Me.Label15.Text = "保守契約を行って頂いたとき弊社で設定します。"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(9, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 95)
        Me.Label16.TabIndex = 4381
        Me.Label16.Text = "所在地"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 23)
        Me.Label3.TabIndex = 4382
        Me.Label3.Text = "ユーザー情報"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(809, 262)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 4384
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(819, 232)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 4385
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'lblADDDATE
        '
        Me.lblADDDATE.BackColor = System.Drawing.Color.Transparent
        Me.lblADDDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblADDDATE.ForeColor = System.Drawing.Color.Black
        Me.lblADDDATE.Location = New System.Drawing.Point(574, 273)
        Me.lblADDDATE.Name = "lblADDDATE"
        Me.lblADDDATE.Size = New System.Drawing.Size(181, 21)
        Me.lblADDDATE.TabIndex = 4386
        Me.lblADDDATE.Text = "登録日 9999/99/99"
        Me.lblADDDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(930, 1)
        Me.Label4.TabIndex = 4388
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(11, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 21)
        Me.Label17.TabIndex = 4391
        Me.Label17.Text = "チェーン店情報"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(9, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 30)
        Me.Label7.TabIndex = 4393
        Me.Label7.Text = "レセコンメーカー"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbUSERADDR
        '
        Me.cmbUSERADDR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUSERADDR.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbUSERADDR.FormattingEnabled = True
        Me.cmbUSERADDR.Location = New System.Drawing.Point(133, 100)
        Me.cmbUSERADDR.Name = "cmbUSERADDR"
        Me.cmbUSERADDR.Size = New System.Drawing.Size(132, 31)
        Me.cmbUSERADDR.TabIndex = 4396
        '
        'cmbRESECON
        '
        Me.cmbRESECON.DropDownHeight = 150
        Me.cmbRESECON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRESECON.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRESECON.FormattingEnabled = True
        Me.cmbRESECON.IntegralHeight = False
        Me.cmbRESECON.ItemHeight = 23
        Me.cmbRESECON.Location = New System.Drawing.Point(132, 58)
        Me.cmbRESECON.Name = "cmbRESECON"
        Me.cmbRESECON.Size = New System.Drawing.Size(230, 31)
        Me.cmbRESECON.TabIndex = 4398
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 323)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 23)
        Me.Label19.TabIndex = 4402
        Me.Label19.Text = "保守契約"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCHAIN
        '
        Me.txtCHAIN.BackColor = System.Drawing.Color.White
        Me.txtCHAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCHAIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCHAIN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCHAIN.Location = New System.Drawing.Point(135, 35)
        Me.txtCHAIN.MaxLength = 4
        Me.txtCHAIN.Multiline = True
        Me.txtCHAIN.Name = "txtCHAIN"
        Me.txtCHAIN.Size = New System.Drawing.Size(58, 30)
        Me.txtCHAIN.TabIndex = 4403
        Me.txtCHAIN.Text = "9999"
        '
        'lblCHAINNAME
        '
        Me.lblCHAINNAME.BackColor = System.Drawing.Color.Transparent
        Me.lblCHAINNAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHAINNAME.ForeColor = System.Drawing.Color.Black
        Me.lblCHAINNAME.Location = New System.Drawing.Point(195, 37)
        Me.lblCHAINNAME.Name = "lblCHAINNAME"
        Me.lblCHAINNAME.Size = New System.Drawing.Size(179, 28)
        Me.lblCHAINNAME.TabIndex = 4404
        Me.lblCHAINNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblCHAINNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPSWD
        '
        Me.txtPSWD.BackColor = System.Drawing.Color.White
        Me.txtPSWD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPSWD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPSWD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPSWD.Location = New System.Drawing.Point(135, 103)
        Me.txtPSWD.MaxLength = 30
        Me.txtPSWD.Multiline = False
        Me.txtPSWD.Name = "txtPSWD"
        Me.txtPSWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPSWD.Size = New System.Drawing.Size(144, 30)
        Me.txtPSWD.TabIndex = 4405
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(11, 103)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(118, 30)
        Me.Label20.TabIndex = 4406
        Me.Label20.Text = "パスワード"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCHAIN
        '
        Me.pnlCHAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCHAIN.Controls.Add(Me.lblTENNAME)
        Me.pnlCHAIN.Controls.Add(Me.chkSETTEI)
        Me.pnlCHAIN.Controls.Add(Me.lblMASTER)
        Me.pnlCHAIN.Controls.Add(Me.txtPSWD)
        Me.pnlCHAIN.Controls.Add(Me.Label20)
        Me.pnlCHAIN.Controls.Add(Me.Label17)
        Me.pnlCHAIN.Controls.Add(Me.Label14)
        Me.pnlCHAIN.Controls.Add(Me.Label13)
        Me.pnlCHAIN.Controls.Add(Me.txtCHAIN)
        Me.pnlCHAIN.Controls.Add(Me.txtTENPO)
        Me.pnlCHAIN.Controls.Add(Me.lblCHAIN)
        Me.pnlCHAIN.Controls.Add(Me.lblTENPO)
        Me.pnlCHAIN.Controls.Add(Me.lblCHAINNAME)
        Me.pnlCHAIN.Location = New System.Drawing.Point(564, 11)
        Me.pnlCHAIN.Name = "pnlCHAIN"
        Me.pnlCHAIN.Size = New System.Drawing.Size(375, 200)
        Me.pnlCHAIN.TabIndex = 4407
        Me.pnlCHAIN.Visible = False
        '
        'lblTENNAME
        '
        Me.lblTENNAME.BackColor = System.Drawing.Color.Transparent
        Me.lblTENNAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENNAME.ForeColor = System.Drawing.Color.Black
        Me.lblTENNAME.Location = New System.Drawing.Point(195, 71)
        Me.lblTENNAME.Name = "lblTENNAME"
        Me.lblTENNAME.Size = New System.Drawing.Size(179, 28)
        Me.lblTENNAME.TabIndex = 4411
        Me.lblTENNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblTENNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSETTEI
        '
        Me.chkSETTEI.AutoSize = True
        Me.chkSETTEI.Location = New System.Drawing.Point(171, 10)
        Me.chkSETTEI.Name = "chkSETTEI"
        Me.chkSETTEI.Size = New System.Drawing.Size(77, 16)
        Me.chkSETTEI.TabIndex = 4410
        Me.chkSETTEI.Text = "設定しない"
        Me.chkSETTEI.UseVisualStyleBackColor = True
        '
        'lblMASTER
        '
        Me.lblMASTER.BackColor = System.Drawing.Color.Tomato
        Me.lblMASTER.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMASTER.ForeColor = System.Drawing.Color.White
        Me.lblMASTER.Location = New System.Drawing.Point(11, 143)
        Me.lblMASTER.Name = "lblMASTER"
        Me.lblMASTER.Size = New System.Drawing.Size(268, 30)
        Me.lblMASTER.TabIndex = 4407
        Me.lblMASTER.Text = "マスタアップロード機能　有"
        Me.lblMASTER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCHAIN
        '
        Me.lblCHAIN.BackColor = System.Drawing.Color.LightGray
        Me.lblCHAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHAIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHAIN.ForeColor = System.Drawing.Color.Black
        Me.lblCHAIN.Location = New System.Drawing.Point(135, 35)
        Me.lblCHAIN.Name = "lblCHAIN"
        Me.lblCHAIN.Size = New System.Drawing.Size(58, 30)
        Me.lblCHAIN.TabIndex = 4408
        Me.lblCHAIN.Text = "9999"
        Me.lblCHAIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTENPO
        '
        Me.lblTENPO.BackColor = System.Drawing.Color.LightGray
        Me.lblTENPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENPO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENPO.ForeColor = System.Drawing.Color.Black
        Me.lblTENPO.Location = New System.Drawing.Point(135, 69)
        Me.lblTENPO.Name = "lblTENPO"
        Me.lblTENPO.Size = New System.Drawing.Size(58, 30)
        Me.lblTENPO.TabIndex = 4409
        Me.lblTENPO.Text = "9999"
        Me.lblTENPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUSERADR1
        '
        Me.txtUSERADR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUSERADR1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUSERADR1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUSERADR1.Location = New System.Drawing.Point(132, 134)
        Me.txtUSERADR1.MaxLength = 30
        Me.txtUSERADR1.Multiline = True
        Me.txtUSERADR1.Name = "txtUSERADR1"
        Me.txtUSERADR1.Size = New System.Drawing.Size(408, 30)
        Me.txtUSERADR1.TabIndex = 4408
        '
        'txtUSERADR2
        '
        Me.txtUSERADR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUSERADR2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUSERADR2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUSERADR2.Location = New System.Drawing.Point(132, 165)
        Me.txtUSERADR2.MaxLength = 30
        Me.txtUSERADR2.Multiline = True
        Me.txtUSERADR2.Name = "txtUSERADR2"
        Me.txtUSERADR2.Size = New System.Drawing.Size(408, 30)
        Me.txtUSERADR2.TabIndex = 4409
        '
        'lblUSERID
        '
        Me.lblUSERID.BackColor = System.Drawing.Color.LightGray
        Me.lblUSERID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUSERID.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUSERID.Location = New System.Drawing.Point(154, 65)
        Me.lblUSERID.Name = "lblUSERID"
        Me.lblUSERID.ReadOnly = True
        Me.lblUSERID.Size = New System.Drawing.Size(90, 31)
        Me.lblUSERID.TabIndex = 4410
        '
        'btnUSERID
        '
        Me.btnUSERID.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnUSERID.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUSERID.ForeColor = System.Drawing.Color.White
        Me.btnUSERID.Location = New System.Drawing.Point(376, 1)
        Me.btnUSERID.Name = "btnUSERID"
        Me.btnUSERID.Size = New System.Drawing.Size(116, 34)
        Me.btnUSERID.TabIndex = 4411
        Me.btnUSERID.Text = "ユーザー登録"
        Me.btnUSERID.UseVisualStyleBackColor = False
        '
        'txtFAXNO
        '
        Me.txtFAXNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFAXNO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFAXNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFAXNO.Location = New System.Drawing.Point(395, 199)
        Me.txtFAXNO.MaxLength = 15
        Me.txtFAXNO.Multiline = True
        Me.txtFAXNO.Name = "txtFAXNO"
        Me.txtFAXNO.Size = New System.Drawing.Size(145, 30)
        Me.txtFAXNO.TabIndex = 4413
        Me.txtFAXNO.Text = "03-0000-0000"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(291, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 30)
        Me.Label5.TabIndex = 4414
        Me.Label5.Text = "ＦＡＸ番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(5, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 30)
        Me.Label11.TabIndex = 4415
        Me.Label11.Text = "パスワード"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPASSWORD
        '
        Me.txtPASSWORD.BackColor = System.Drawing.Color.White
        Me.txtPASSWORD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPASSWORD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPASSWORD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPASSWORD.Location = New System.Drawing.Point(128, 2)
        Me.txtPASSWORD.MaxLength = 16
        Me.txtPASSWORD.Multiline = True
        Me.txtPASSWORD.Name = "txtPASSWORD"
        Me.txtPASSWORD.Size = New System.Drawing.Size(235, 30)
        Me.txtPASSWORD.TabIndex = 4416
        '
        'pnlPASSWORD
        '
        Me.pnlPASSWORD.Controls.Add(Me.txtPASSWORD)
        Me.pnlPASSWORD.Controls.Add(Me.Label11)
        Me.pnlPASSWORD.Controls.Add(Me.btnUSERID)
        Me.pnlPASSWORD.Location = New System.Drawing.Point(259, 63)
        Me.pnlPASSWORD.Name = "pnlPASSWORD"
        Me.pnlPASSWORD.Size = New System.Drawing.Size(499, 36)
        Me.pnlPASSWORD.TabIndex = 4417
        '
        'pnlNAIYO
        '
        Me.pnlNAIYO.Controls.Add(Me.btnUSERID_TORIKESHI)
        Me.pnlNAIYO.Controls.Add(Me.lblJYOTAI)
        Me.pnlNAIYO.Controls.Add(Me.txtFAXNO)
        Me.pnlNAIYO.Controls.Add(Me.Label5)
        Me.pnlNAIYO.Controls.Add(Me.txtUSERADR2)
        Me.pnlNAIYO.Controls.Add(Me.txtUSERADR1)
        Me.pnlNAIYO.Controls.Add(Me.pnlCHAIN)
        Me.pnlNAIYO.Controls.Add(Me.Label19)
        Me.pnlNAIYO.Controls.Add(Me.cmbRESECON)
        Me.pnlNAIYO.Controls.Add(Me.cmbUSERADDR)
        Me.pnlNAIYO.Controls.Add(Me.Label7)
        Me.pnlNAIYO.Controls.Add(Me.Label15)
        Me.pnlNAIYO.Controls.Add(Me.lblKIGEN)
        Me.pnlNAIYO.Controls.Add(Me.Label12)
        Me.pnlNAIYO.Controls.Add(Me.lblKEIYAKU)
        Me.pnlNAIYO.Controls.Add(Me.lblADDDATE)
        Me.pnlNAIYO.Controls.Add(Me.Label8)
        Me.pnlNAIYO.Controls.Add(Me.btnTSUIKA)
        Me.pnlNAIYO.Controls.Add(Me.btnHENKO)
        Me.pnlNAIYO.Controls.Add(Me.Label3)
        Me.pnlNAIYO.Controls.Add(Me.Label16)
        Me.pnlNAIYO.Controls.Add(Me.btnCANCEL)
        Me.pnlNAIYO.Controls.Add(Me.btnUPDATE)
        Me.pnlNAIYO.Controls.Add(Me.txtTANTO)
        Me.pnlNAIYO.Controls.Add(Me.Label6)
        Me.pnlNAIYO.Controls.Add(Me.txtTELNO)
        Me.pnlNAIYO.Controls.Add(Me.txtUSERMAIL)
        Me.pnlNAIYO.Controls.Add(Me.txtUSERNAME)
        Me.pnlNAIYO.Controls.Add(Me.Label10)
        Me.pnlNAIYO.Controls.Add(Me.Label9)
        Me.pnlNAIYO.Controls.Add(Me.Label1)
        Me.pnlNAIYO.Controls.Add(Me.Label4)
        Me.pnlNAIYO.Location = New System.Drawing.Point(22, 112)
        Me.pnlNAIYO.Name = "pnlNAIYO"
        Me.pnlNAIYO.Size = New System.Drawing.Size(948, 422)
        Me.pnlNAIYO.TabIndex = 4418
        '
        'btnUSERID_TORIKESHI
        '
        Me.btnUSERID_TORIKESHI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnUSERID_TORIKESHI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUSERID_TORIKESHI.ForeColor = System.Drawing.Color.White
        Me.btnUSERID_TORIKESHI.Location = New System.Drawing.Point(468, 335)
        Me.btnUSERID_TORIKESHI.Name = "btnUSERID_TORIKESHI"
        Me.btnUSERID_TORIKESHI.Size = New System.Drawing.Size(155, 34)
        Me.btnUSERID_TORIKESHI.TabIndex = 4416
        Me.btnUSERID_TORIKESHI.Text = "ユーザー登録　削除"
        Me.btnUSERID_TORIKESHI.UseVisualStyleBackColor = False
        Me.btnUSERID_TORIKESHI.Visible = False
        '
        'lblJYOTAI
        '
        Me.lblJYOTAI.BackColor = System.Drawing.Color.Transparent
        Me.lblJYOTAI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI.Location = New System.Drawing.Point(290, 385)
        Me.lblJYOTAI.Name = "lblJYOTAI"
        Me.lblJYOTAI.Size = New System.Drawing.Size(119, 23)
        Me.lblJYOTAI.TabIndex = 4415
        Me.lblJYOTAI.Text = "保守契約"
        Me.lblJYOTAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(985, 45)
        Me.Panel3.TabIndex = 4419
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(935, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(500, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "ユーザー登録情報"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(845, 65)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(116, 34)
        Me.btnCLOSE.TabIndex = 4420
        Me.btnCLOSE.Text = "終　了"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gold
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.lblADAPTER)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Location = New System.Drawing.Point(147, 173)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 243)
        Me.Panel1.TabIndex = 4421
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightGray
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(45, 187)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 23)
        Me.Label25.TabIndex = 4408
        Me.Label25.Text = "処置"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(141, 128)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(474, 48)
        Me.Label24.TabIndex = 4407
        Me.Label24.Text = "インターネットに接続するネットワークアダプターを変更した。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（ 例えば無" & _
    "線LANから有線LANに変更した )"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(141, 188)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(508, 24)
        Me.Label23.TabIndex = 4406
        Me.Label23.Text = "サポート担当者に連絡してユーザIDとパスワードを聞いてください。"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.LightGray
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(45, 128)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 23)
        Me.Label22.TabIndex = 4405
        Me.Label22.Text = "原因"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblADAPTER
        '
        Me.lblADAPTER.AutoSize = True
        Me.lblADAPTER.BackColor = System.Drawing.Color.Transparent
        Me.lblADAPTER.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblADAPTER.ForeColor = System.Drawing.Color.Black
        Me.lblADAPTER.Location = New System.Drawing.Point(25, 66)
        Me.lblADAPTER.Name = "lblADAPTER"
        Me.lblADAPTER.Size = New System.Drawing.Size(620, 48)
        Me.lblADAPTER.TabIndex = 4404
        Me.lblADAPTER.Text = "この画面は ONレジ管理サーバー にネットワークアダプターが登録されていないとき" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示します。"
        Me.lblADAPTER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Black
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(25, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(361, 32)
        Me.Label18.TabIndex = 4403
        Me.Label18.Text = "ネットワークアダプター未登録"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm93ユーザーＩＤ取得
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(984, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.pnlPASSWORD)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblUSERID)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlNAIYO)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm93ユーザーＩＤ取得"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlCHAIN.ResumeLayout(False)
        Me.pnlCHAIN.PerformLayout()
        Me.pnlPASSWORD.ResumeLayout(False)
        Me.pnlPASSWORD.PerformLayout()
        Me.pnlNAIYO.ResumeLayout(False)
        Me.pnlNAIYO.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTELNO As System.Windows.Forms.TextBox
    Friend WithEvents txtUSERMAIL As System.Windows.Forms.TextBox
    Friend WithEvents txtUSERNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTANTO As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblKEIYAKU As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblKIGEN As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTENPO As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTSUIKA As System.Windows.Forms.Button
    Friend WithEvents btnHENKO As System.Windows.Forms.Button
    Friend WithEvents lblADDDATE As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbUSERADDR As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRESECON As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCHAIN As System.Windows.Forms.TextBox
    Friend WithEvents lblCHAINNAME As System.Windows.Forms.Label
    Friend WithEvents txtPSWD As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pnlCHAIN As System.Windows.Forms.Panel
    Friend WithEvents txtUSERADR1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUSERADR2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMASTER As System.Windows.Forms.Label
    Friend WithEvents lblUSERID As System.Windows.Forms.TextBox
    Friend WithEvents btnUSERID As System.Windows.Forms.Button
    Friend WithEvents lblCHAIN As System.Windows.Forms.Label
    Friend WithEvents chkSETTEI As System.Windows.Forms.CheckBox
    Friend WithEvents lblTENPO As System.Windows.Forms.Label
    Friend WithEvents lblTENNAME As System.Windows.Forms.Label
    Friend WithEvents txtFAXNO As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPASSWORD As System.Windows.Forms.TextBox
    Friend WithEvents pnlPASSWORD As System.Windows.Forms.Panel
    Friend WithEvents pnlNAIYO As System.Windows.Forms.Panel
    Friend WithEvents lblJYOTAI As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblADAPTER As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnUSERID_TORIKESHI As Button
End Class
