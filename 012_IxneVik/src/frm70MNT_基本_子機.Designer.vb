Partial Class frm70MNT_基本_子機
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm70MNT_基本_子機))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage01 = New System.Windows.Forms.TabPage()
        Me.lblTENMEI = New System.Windows.Forms.Label()
        Me.lblTENBAN = New System.Windows.Forms.Label()
        Me.cmbKAIZOUDO = New System.Windows.Forms.ComboBox()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage03 = New System.Windows.Forms.TabPage()
        Me.chkTENPRT = New System.Windows.Forms.CheckBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.chkLOGOICHI = New System.Windows.Forms.CheckBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.radPRINT3 = New System.Windows.Forms.RadioButton()
        Me.radPRINT1 = New System.Windows.Forms.RadioButton()
        Me.radPRINT2 = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.radSII58 = New System.Windows.Forms.RadioButton()
        Me.radSII80 = New System.Windows.Forms.RadioButton()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.radHABA48 = New System.Windows.Forms.RadioButton()
        Me.radHABA58 = New System.Windows.Forms.RadioButton()
        Me.radHABA80 = New System.Windows.Forms.RadioButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkPREVIEW1 = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.chkPRT1A4 = New System.Windows.Forms.CheckBox()
        Me.chkBOLD = New System.Windows.Forms.CheckBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.chkLOGO = New System.Windows.Forms.CheckBox()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtLOGO = New System.Windows.Forms.TextBox()
        Me.cmbPRINTER1 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblBASYO = New System.Windows.Forms.Label()
        Me.TabPage05 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlSUBDSP = New System.Windows.Forms.Panel()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.txtSUB_HARAIGO2 = New System.Windows.Forms.TextBox()
        Me.txtSUB_HARAIGO1 = New System.Windows.Forms.TextBox()
        Me.lblSUB_KAKUDAI = New System.Windows.Forms.Label()
        Me.cmbSUB_KAKUDAI = New System.Windows.Forms.ComboBox()
        Me.Label338 = New System.Windows.Forms.Label()
        Me.cmbSUB_KAIZOUDO = New System.Windows.Forms.ComboBox()
        Me.chkKINGAKU = New System.Windows.Forms.CheckBox()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.chkSUBTEST = New System.Windows.Forms.CheckBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.pnlBAITAI0 = New System.Windows.Forms.Panel()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtKANKAKU = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtIMGFLD = New System.Windows.Forms.TextBox()
        Me.pnlBAITAI1 = New System.Windows.Forms.Panel()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtNEWSURL = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtBAITAI = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.txtKIKI4 = New System.Windows.Forms.TextBox()
        Me.txtKIKI3 = New System.Windows.Forms.TextBox()
        Me.txtKIKI1 = New System.Windows.Forms.TextBox()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage06 = New System.Windows.Forms.TabPage()
        Me.lblGROLY = New System.Windows.Forms.Label()
        Me.txtSmartDetax = New System.Windows.Forms.TextBox()
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.pnlGLORY_SUBBTN = New System.Windows.Forms.Panel()
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label340 = New System.Windows.Forms.Label()
        Me.txtPC_KYOYU = New System.Windows.Forms.TextBox()
        Me.txtGLORY_SUBBTN = New System.Windows.Forms.TextBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.pnlGLORY_SELF = New System.Windows.Forms.Panel()
        Me.txtGLORY_SELF = New System.Windows.Forms.TextBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.txtGLORY = New System.Windows.Forms.TextBox()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.cmbPRINTER4 = New System.Windows.Forms.ComboBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkPREVIEW2 = New System.Windows.Forms.CheckBox()
        Me.cmbPRINTER2 = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabPage07 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblCYOZAI_PRINT = New System.Windows.Forms.Label()
        Me.lblPRTKBN2 = New System.Windows.Forms.Label()
        Me.pnlCYOZAI_PRINTER = New System.Windows.Forms.Panel()
        Me.cmbPRINTER3 = New System.Windows.Forms.ComboBox()
        Me.lblRZPTPRT = New System.Windows.Forms.Label()
        Me.lblPSIZE = New System.Windows.Forms.Label()
        Me.lblPRINTER3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNSIPS_SANTEI = New System.Windows.Forms.TextBox()
        Me.TabPage09 = New System.Windows.Forms.TabPage()
        Me.radCAT_ON3 = New System.Windows.Forms.RadioButton()
        Me.pnlFENRADOR_ON = New System.Windows.Forms.Panel()
        Me.pnlTSUSIN = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.radTSUSIN9600 = New System.Windows.Forms.RadioButton()
        Me.radTSUSIN4800 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnREGIADD = New System.Windows.Forms.Button()
        Me.pnlFENRADOR_MODE = New System.Windows.Forms.Panel()
        Me.btnREGUPD = New System.Windows.Forms.Button()
        Me.txtFENRADOR_MODE = New System.Windows.Forms.TextBox()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.lblCOMPORT = New System.Windows.Forms.Label()
        Me.txtCOMPORT = New System.Windows.Forms.TextBox()
        Me.lblFENRADOR_MODE = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.radCAT_ON2 = New System.Windows.Forms.RadioButton()
        Me.radCAT_ON1 = New System.Windows.Forms.RadioButton()
        Me.radCAT_OFF = New System.Windows.Forms.RadioButton()
        Me.pnlDRANONOR_ON = New System.Windows.Forms.Panel()
        Me.btnDRANONOR_TEST2 = New System.Windows.Forms.Button()
        Me.btnDRANONOR_TEST = New System.Windows.Forms.Button()
        Me.btnDRANONOR_HENKOU = New System.Windows.Forms.Button()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.txtDRANONOR_NINSYO = New System.Windows.Forms.TextBox()
        Me.lblDRANONOR_NINSYO = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.radSTARPAY_ON = New System.Windows.Forms.RadioButton()
        Me.radSTARPAY_OFF = New System.Windows.Forms.RadioButton()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.pnlSTARPAY_ON = New System.Windows.Forms.Panel()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtSTARPAY_LISENCE = New System.Windows.Forms.TextBox()
        Me.lblSTARPAY_LISENCE = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnSTARPAY_HENKOU = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSTARPAY_NINSYO = New System.Windows.Forms.TextBox()
        Me.lblSTARPAY_NINSYO = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.btnSVFDEL = New System.Windows.Forms.Button()
        Me.pnlSVRPSWD = New System.Windows.Forms.Panel()
        Me.lblSVRPSWD = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.btnCreateStart = New System.Windows.Forms.Button()
        Me.lblTEST = New System.Windows.Forms.Label()
        Me.lblVERSION = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.lblINSTALL_FOLDER = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage01.SuspendLayout()
        Me.TabPage03.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage05.SuspendLayout()
        Me.pnlSUBDSP.SuspendLayout()
        Me.pnlBAITAI0.SuspendLayout()
        Me.pnlBAITAI1.SuspendLayout()
        Me.TabPage06.SuspendLayout()
        Me.pnlGLORY_SUBBTN.SuspendLayout()
        Me.pnlGLORY_SELF.SuspendLayout()
        Me.TabPage07.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlCYOZAI_PRINTER.SuspendLayout()
        Me.TabPage09.SuspendLayout()
        Me.pnlFENRADOR_ON.SuspendLayout()
        Me.pnlTSUSIN.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.pnlFENRADOR_MODE.SuspendLayout()
        Me.pnlDRANONOR_ON.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.pnlSTARPAY_ON.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.pnlSVRPSWD.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1115, 45)
        Me.Panel3.TabIndex = 4344
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(381, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "基本設定（子機）"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage01)
        Me.TabControl1.Controls.Add(Me.TabPage03)
        Me.TabControl1.Controls.Add(Me.TabPage05)
        Me.TabControl1.Controls.Add(Me.TabPage06)
        Me.TabControl1.Controls.Add(Me.TabPage07)
        Me.TabControl1.Controls.Add(Me.TabPage09)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 68)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1340, 549)
        Me.TabControl1.TabIndex = 4346
        '
        'TabPage01
        '
        Me.TabPage01.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage01.Controls.Add(Me.lblTENMEI)
        Me.TabPage01.Controls.Add(Me.lblTENBAN)
        Me.TabPage01.Controls.Add(Me.cmbKAIZOUDO)
        Me.TabPage01.Controls.Add(Me.Label226)
        Me.TabPage01.Controls.Add(Me.Label2)
        Me.TabPage01.Controls.Add(Me.Label4)
        Me.TabPage01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage01.Location = New System.Drawing.Point(4, 32)
        Me.TabPage01.Name = "TabPage01"
        Me.TabPage01.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage01.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage01.TabIndex = 0
        Me.TabPage01.Text = "■店舗情報"
        '
        'lblTENMEI
        '
        Me.lblTENMEI.BackColor = System.Drawing.Color.LightGray
        Me.lblTENMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENMEI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENMEI.ForeColor = System.Drawing.Color.Black
        Me.lblTENMEI.Location = New System.Drawing.Point(154, 70)
        Me.lblTENMEI.Name = "lblTENMEI"
        Me.lblTENMEI.Size = New System.Drawing.Size(503, 30)
        Me.lblTENMEI.TabIndex = 113
        Me.lblTENMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblTENMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTENBAN
        '
        Me.lblTENBAN.BackColor = System.Drawing.Color.LightGray
        Me.lblTENBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTENBAN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENBAN.ForeColor = System.Drawing.Color.Black
        Me.lblTENBAN.Location = New System.Drawing.Point(154, 30)
        Me.lblTENBAN.Name = "lblTENBAN"
        Me.lblTENBAN.Size = New System.Drawing.Size(80, 30)
        Me.lblTENBAN.TabIndex = 112
        Me.lblTENBAN.Text = "10001"
        Me.lblTENBAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbKAIZOUDO
        '
        Me.cmbKAIZOUDO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKAIZOUDO.FormattingEnabled = True
        Me.cmbKAIZOUDO.Location = New System.Drawing.Point(154, 109)
        Me.cmbKAIZOUDO.Name = "cmbKAIZOUDO"
        Me.cmbKAIZOUDO.Size = New System.Drawing.Size(230, 31)
        Me.cmbKAIZOUDO.TabIndex = 93
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label226.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label226.ForeColor = System.Drawing.Color.White
        Me.Label226.Location = New System.Drawing.Point(40, 110)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(108, 30)
        Me.Label226.TabIndex = 67
        Me.Label226.Text = "パソコン画面"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(40, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "ユーザーID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(40, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "店舗名称"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage03
        '
        Me.TabPage03.Controls.Add(Me.chkTENPRT)
        Me.TabPage03.Controls.Add(Me.Label168)
        Me.TabPage03.Controls.Add(Me.chkLOGOICHI)
        Me.TabPage03.Controls.Add(Me.Label159)
        Me.TabPage03.Controls.Add(Me.Panel9)
        Me.TabPage03.Controls.Add(Me.Panel8)
        Me.TabPage03.Controls.Add(Me.Label48)
        Me.TabPage03.Controls.Add(Me.chkPREVIEW1)
        Me.TabPage03.Controls.Add(Me.Label43)
        Me.TabPage03.Controls.Add(Me.Label99)
        Me.TabPage03.Controls.Add(Me.chkPRT1A4)
        Me.TabPage03.Controls.Add(Me.chkBOLD)
        Me.TabPage03.Controls.Add(Me.Label98)
        Me.TabPage03.Controls.Add(Me.chkLOGO)
        Me.TabPage03.Controls.Add(Me.Label240)
        Me.TabPage03.Controls.Add(Me.Label74)
        Me.TabPage03.Controls.Add(Me.txtLOGO)
        Me.TabPage03.Controls.Add(Me.cmbPRINTER1)
        Me.TabPage03.Controls.Add(Me.Label42)
        Me.TabPage03.Controls.Add(Me.Label41)
        Me.TabPage03.Controls.Add(Me.lblBASYO)
        Me.TabPage03.Location = New System.Drawing.Point(4, 32)
        Me.TabPage03.Name = "TabPage03"
        Me.TabPage03.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage03.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage03.TabIndex = 1
        Me.TabPage03.Text = "■レシート 印刷"
        Me.TabPage03.UseVisualStyleBackColor = True
        '
        'chkTENPRT
        '
        Me.chkTENPRT.AutoSize = True
        Me.chkTENPRT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTENPRT.Location = New System.Drawing.Point(406, 285)
        Me.chkTENPRT.Name = "chkTENPRT"
        Me.chkTENPRT.Size = New System.Drawing.Size(59, 27)
        Me.chkTENPRT.TabIndex = 121
        Me.chkTENPRT.Text = "する"
        Me.chkTENPRT.UseVisualStyleBackColor = True
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.OliveDrab
        Me.Label168.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label168.ForeColor = System.Drawing.Color.White
        Me.Label168.Location = New System.Drawing.Point(290, 282)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(108, 30)
        Me.Label168.TabIndex = 120
        Me.Label168.Text = "店名の印刷"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLOGOICHI
        '
        Me.chkLOGOICHI.AutoSize = True
        Me.chkLOGOICHI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkLOGOICHI.Location = New System.Drawing.Point(184, 285)
        Me.chkLOGOICHI.Name = "chkLOGOICHI"
        Me.chkLOGOICHI.Size = New System.Drawing.Size(89, 27)
        Me.chkLOGOICHI.TabIndex = 119
        Me.chkLOGOICHI.Text = "店名の上"
        Me.chkLOGOICHI.UseVisualStyleBackColor = True
        '
        'Label159
        '
        Me.Label159.BackColor = System.Drawing.Color.OliveDrab
        Me.Label159.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.White
        Me.Label159.Location = New System.Drawing.Point(69, 282)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(108, 30)
        Me.Label159.TabIndex = 118
        Me.Label159.Text = "ロゴの位置"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.radPRINT3)
        Me.Panel9.Controls.Add(Me.radPRINT1)
        Me.Panel9.Controls.Add(Me.radPRINT2)
        Me.Panel9.Location = New System.Drawing.Point(182, 177)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(534, 30)
        Me.Panel9.TabIndex = 112
        '
        'radPRINT3
        '
        Me.radPRINT3.AutoSize = True
        Me.radPRINT3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRINT3.Location = New System.Drawing.Point(270, 5)
        Me.radPRINT3.Name = "radPRINT3"
        Me.radPRINT3.Size = New System.Drawing.Size(137, 17)
        Me.radPRINT3.TabIndex = 93
        Me.radPRINT3.TabStop = True
        Me.radPRINT3.Text = "必要な時だけ印刷"
        Me.radPRINT3.UseVisualStyleBackColor = True
        '
        'radPRINT1
        '
        Me.radPRINT1.AutoSize = True
        Me.radPRINT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRINT1.Location = New System.Drawing.Point(30, 5)
        Me.radPRINT1.Name = "radPRINT1"
        Me.radPRINT1.Size = New System.Drawing.Size(53, 17)
        Me.radPRINT1.TabIndex = 99
        Me.radPRINT1.TabStop = True
        Me.radPRINT1.Text = "印刷"
        Me.radPRINT1.UseVisualStyleBackColor = True
        '
        'radPRINT2
        '
        Me.radPRINT2.AutoSize = True
        Me.radPRINT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPRINT2.Location = New System.Drawing.Point(115, 5)
        Me.radPRINT2.Name = "radPRINT2"
        Me.radPRINT2.Size = New System.Drawing.Size(95, 17)
        Me.radPRINT2.TabIndex = 92
        Me.radPRINT2.TabStop = True
        Me.radPRINT2.Text = "プレビュー"
        Me.radPRINT2.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label265)
        Me.Panel8.Controls.Add(Me.radSII58)
        Me.Panel8.Controls.Add(Me.radSII80)
        Me.Panel8.Controls.Add(Me.Label264)
        Me.Panel8.Controls.Add(Me.Label263)
        Me.Panel8.Controls.Add(Me.radHABA48)
        Me.Panel8.Controls.Add(Me.radHABA58)
        Me.Panel8.Controls.Add(Me.radHABA80)
        Me.Panel8.Location = New System.Drawing.Point(182, 128)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(534, 45)
        Me.Panel8.TabIndex = 111
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.BackColor = System.Drawing.Color.Transparent
        Me.Label265.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label265.ForeColor = System.Drawing.Color.Black
        Me.Label265.Location = New System.Drawing.Point(281, 2)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(105, 18)
        Me.Label265.TabIndex = 110
        Me.Label265.Text = "SII RP-E10 / F10"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radSII58
        '
        Me.radSII58.AutoSize = True
        Me.radSII58.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radSII58.Location = New System.Drawing.Point(270, 20)
        Me.radSII58.Name = "radSII58"
        Me.radSII58.Size = New System.Drawing.Size(57, 19)
        Me.radSII58.TabIndex = 108
        Me.radSII58.TabStop = True
        Me.radSII58.Text = "58mm"
        Me.radSII58.UseVisualStyleBackColor = True
        '
        'radSII80
        '
        Me.radSII80.AutoSize = True
        Me.radSII80.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radSII80.Location = New System.Drawing.Point(340, 20)
        Me.radSII80.Name = "radSII80"
        Me.radSII80.Size = New System.Drawing.Size(57, 19)
        Me.radSII80.TabIndex = 109
        Me.radSII80.TabStop = True
        Me.radSII80.Text = "80mm"
        Me.radSII80.UseVisualStyleBackColor = True
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.BackColor = System.Drawing.Color.Transparent
        Me.Label264.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label264.ForeColor = System.Drawing.Color.Black
        Me.Label264.Location = New System.Drawing.Point(131, 2)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(98, 18)
        Me.Label264.TabIndex = 107
        Me.Label264.Text = "ｽﾀｰ精密 TSP143"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.BackColor = System.Drawing.Color.Transparent
        Me.Label263.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label263.ForeColor = System.Drawing.Color.Black
        Me.Label263.Location = New System.Drawing.Point(12, 2)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(89, 18)
        Me.Label263.TabIndex = 106
        Me.Label263.Text = "ｽﾀｰ精密 mPOP"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radHABA48
        '
        Me.radHABA48.AutoSize = True
        Me.radHABA48.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHABA48.Location = New System.Drawing.Point(30, 20)
        Me.radHABA48.Name = "radHABA48"
        Me.radHABA48.Size = New System.Drawing.Size(57, 19)
        Me.radHABA48.TabIndex = 99
        Me.radHABA48.TabStop = True
        Me.radHABA48.Text = "48mm"
        Me.radHABA48.UseVisualStyleBackColor = True
        '
        'radHABA58
        '
        Me.radHABA58.AutoSize = True
        Me.radHABA58.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHABA58.Location = New System.Drawing.Point(115, 20)
        Me.radHABA58.Name = "radHABA58"
        Me.radHABA58.Size = New System.Drawing.Size(57, 19)
        Me.radHABA58.TabIndex = 92
        Me.radHABA58.TabStop = True
        Me.radHABA58.Text = "58mm"
        Me.radHABA58.UseVisualStyleBackColor = True
        '
        'radHABA80
        '
        Me.radHABA80.AutoSize = True
        Me.radHABA80.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radHABA80.Location = New System.Drawing.Point(185, 20)
        Me.radHABA80.Name = "radHABA80"
        Me.radHABA80.Size = New System.Drawing.Size(57, 19)
        Me.radHABA80.TabIndex = 93
        Me.radHABA80.TabStop = True
        Me.radHABA80.Text = "80mm"
        Me.radHABA80.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.OliveDrab
        Me.Label48.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(70, 128)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(108, 30)
        Me.Label48.TabIndex = 110
        Me.Label48.Text = "用紙幅"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPREVIEW1
        '
        Me.chkPREVIEW1.AutoSize = True
        Me.chkPREVIEW1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPREVIEW1.Location = New System.Drawing.Point(195, 180)
        Me.chkPREVIEW1.Name = "chkPREVIEW1"
        Me.chkPREVIEW1.Size = New System.Drawing.Size(74, 27)
        Me.chkPREVIEW1.TabIndex = 109
        Me.chkPREVIEW1.Text = "しない"
        Me.chkPREVIEW1.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.OliveDrab
        Me.Label43.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(70, 177)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 30)
        Me.Label43.TabIndex = 108
        Me.Label43.Text = "レシート印刷"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(184, 366)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(243, 18)
        Me.Label99.TabIndex = 105
        Me.Label99.Text = "bmp 300×60 ピクセルで作成してください"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPRT1A4
        '
        Me.chkPRT1A4.AutoSize = True
        Me.chkPRT1A4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPRT1A4.Location = New System.Drawing.Point(187, 105)
        Me.chkPRT1A4.Name = "chkPRT1A4"
        Me.chkPRT1A4.Size = New System.Drawing.Size(246, 22)
        Me.chkPRT1A4.TabIndex = 104
        Me.chkPRT1A4.Text = "A4用紙に印刷するプリンタ（改ページ）"
        Me.chkPRT1A4.UseVisualStyleBackColor = True
        '
        'chkBOLD
        '
        Me.chkBOLD.AutoSize = True
        Me.chkBOLD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBOLD.Location = New System.Drawing.Point(184, 215)
        Me.chkBOLD.Name = "chkBOLD"
        Me.chkBOLD.Size = New System.Drawing.Size(59, 27)
        Me.chkBOLD.TabIndex = 103
        Me.chkBOLD.Text = "する"
        Me.chkBOLD.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.OliveDrab
        Me.Label98.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.White
        Me.Label98.Location = New System.Drawing.Point(70, 212)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(108, 30)
        Me.Label98.TabIndex = 102
        Me.Label98.Text = "Bold印刷"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLOGO
        '
        Me.chkLOGO.AutoSize = True
        Me.chkLOGO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkLOGO.Location = New System.Drawing.Point(184, 250)
        Me.chkLOGO.Name = "chkLOGO"
        Me.chkLOGO.Size = New System.Drawing.Size(74, 27)
        Me.chkLOGO.TabIndex = 101
        Me.chkLOGO.Text = "しない"
        Me.chkLOGO.UseVisualStyleBackColor = True
        '
        'Label240
        '
        Me.Label240.BackColor = System.Drawing.Color.OliveDrab
        Me.Label240.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.White
        Me.Label240.Location = New System.Drawing.Point(70, 247)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(108, 30)
        Me.Label240.TabIndex = 100
        Me.Label240.Text = "ロゴの印刷"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.OliveDrab
        Me.Label74.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(70, 317)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 30)
        Me.Label74.TabIndex = 95
        Me.Label74.Text = "ロゴファイル"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLOGO
        '
        Me.txtLOGO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLOGO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLOGO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtLOGO.Location = New System.Drawing.Point(182, 317)
        Me.txtLOGO.MaxLength = 30
        Me.txtLOGO.Name = "txtLOGO"
        Me.txtLOGO.Size = New System.Drawing.Size(336, 31)
        Me.txtLOGO.TabIndex = 94
        '
        'cmbPRINTER1
        '
        Me.cmbPRINTER1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER1.FormattingEnabled = True
        Me.cmbPRINTER1.Location = New System.Drawing.Point(182, 73)
        Me.cmbPRINTER1.Name = "cmbPRINTER1"
        Me.cmbPRINTER1.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER1.TabIndex = 88
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.OliveDrab
        Me.Label42.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(70, 73)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(108, 30)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "プリンター"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label41.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(70, 30)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(300, 28)
        Me.Label41.TabIndex = 84
        Me.Label41.Text = "レシートの印刷"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBASYO
        '
        Me.lblBASYO.AutoSize = True
        Me.lblBASYO.BackColor = System.Drawing.Color.Transparent
        Me.lblBASYO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBASYO.ForeColor = System.Drawing.Color.Black
        Me.lblBASYO.Location = New System.Drawing.Point(184, 348)
        Me.lblBASYO.Name = "lblBASYO"
        Me.lblBASYO.Size = New System.Drawing.Size(315, 18)
        Me.lblBASYO.TabIndex = 96
        Me.lblBASYO.Text = "ロゴファイルは C:\IxneVik\LGO の下に置いてください"
        Me.lblBASYO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage05
        '
        Me.TabPage05.Controls.Add(Me.Label21)
        Me.TabPage05.Controls.Add(Me.pnlSUBDSP)
        Me.TabPage05.Controls.Add(Me.Label230)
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
        Me.TabPage05.Location = New System.Drawing.Point(4, 32)
        Me.TabPage05.Name = "TabPage05"
        Me.TabPage05.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage05.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage05.TabIndex = 2
        Me.TabPage05.Text = "■周辺機器１"
        Me.TabPage05.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(514, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(275, 23)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "（ マルチディスプレイで表示します ）"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSUBDSP
        '
        Me.pnlSUBDSP.Controls.Add(Me.Label334)
        Me.pnlSUBDSP.Controls.Add(Me.txtSUB_HARAIGO2)
        Me.pnlSUBDSP.Controls.Add(Me.txtSUB_HARAIGO1)
        Me.pnlSUBDSP.Controls.Add(Me.lblSUB_KAKUDAI)
        Me.pnlSUBDSP.Controls.Add(Me.cmbSUB_KAKUDAI)
        Me.pnlSUBDSP.Controls.Add(Me.Label338)
        Me.pnlSUBDSP.Controls.Add(Me.cmbSUB_KAIZOUDO)
        Me.pnlSUBDSP.Controls.Add(Me.chkKINGAKU)
        Me.pnlSUBDSP.Controls.Add(Me.Label293)
        Me.pnlSUBDSP.Controls.Add(Me.chkSUBTEST)
        Me.pnlSUBDSP.Controls.Add(Me.Label91)
        Me.pnlSUBDSP.Controls.Add(Me.pnlBAITAI0)
        Me.pnlSUBDSP.Controls.Add(Me.pnlBAITAI1)
        Me.pnlSUBDSP.Controls.Add(Me.Label87)
        Me.pnlSUBDSP.Controls.Add(Me.txtBAITAI)
        Me.pnlSUBDSP.Controls.Add(Me.Label86)
        Me.pnlSUBDSP.Controls.Add(Me.Label23)
        Me.pnlSUBDSP.Location = New System.Drawing.Point(120, 195)
        Me.pnlSUBDSP.Name = "pnlSUBDSP"
        Me.pnlSUBDSP.Size = New System.Drawing.Size(1182, 225)
        Me.pnlSUBDSP.TabIndex = 110
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.BackColor = System.Drawing.Color.Transparent
        Me.Label334.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label334.ForeColor = System.Drawing.Color.Black
        Me.Label334.Location = New System.Drawing.Point(633, 79)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(220, 23)
        Me.Label334.TabIndex = 135
        Me.Label334.Text = "調剤負担金支払後のメッセージ"
        Me.Label334.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSUB_HARAIGO2
        '
        Me.txtSUB_HARAIGO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSUB_HARAIGO2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSUB_HARAIGO2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSUB_HARAIGO2.Location = New System.Drawing.Point(637, 144)
        Me.txtSUB_HARAIGO2.MaxLength = 100
        Me.txtSUB_HARAIGO2.Name = "txtSUB_HARAIGO2"
        Me.txtSUB_HARAIGO2.Size = New System.Drawing.Size(498, 31)
        Me.txtSUB_HARAIGO2.TabIndex = 134
        '
        'txtSUB_HARAIGO1
        '
        Me.txtSUB_HARAIGO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSUB_HARAIGO1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSUB_HARAIGO1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSUB_HARAIGO1.Location = New System.Drawing.Point(637, 114)
        Me.txtSUB_HARAIGO1.MaxLength = 100
        Me.txtSUB_HARAIGO1.Name = "txtSUB_HARAIGO1"
        Me.txtSUB_HARAIGO1.Size = New System.Drawing.Size(498, 31)
        Me.txtSUB_HARAIGO1.TabIndex = 133
        '
        'lblSUB_KAKUDAI
        '
        Me.lblSUB_KAKUDAI.AutoSize = True
        Me.lblSUB_KAKUDAI.BackColor = System.Drawing.Color.Transparent
        Me.lblSUB_KAKUDAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSUB_KAKUDAI.ForeColor = System.Drawing.Color.Black
        Me.lblSUB_KAKUDAI.Location = New System.Drawing.Point(328, 39)
        Me.lblSUB_KAKUDAI.Name = "lblSUB_KAKUDAI"
        Me.lblSUB_KAKUDAI.Size = New System.Drawing.Size(70, 23)
        Me.lblSUB_KAKUDAI.TabIndex = 132
        Me.lblSUB_KAKUDAI.Text = "拡大縮小"
        Me.lblSUB_KAKUDAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSUB_KAKUDAI
        '
        Me.cmbSUB_KAKUDAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSUB_KAKUDAI.FormattingEnabled = True
        Me.cmbSUB_KAKUDAI.Location = New System.Drawing.Point(402, 36)
        Me.cmbSUB_KAKUDAI.Name = "cmbSUB_KAKUDAI"
        Me.cmbSUB_KAKUDAI.Size = New System.Drawing.Size(201, 31)
        Me.cmbSUB_KAKUDAI.TabIndex = 131
        '
        'Label338
        '
        Me.Label338.AutoSize = True
        Me.Label338.BackColor = System.Drawing.Color.Transparent
        Me.Label338.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label338.ForeColor = System.Drawing.Color.Black
        Me.Label338.Location = New System.Drawing.Point(31, 39)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(55, 23)
        Me.Label338.TabIndex = 130
        Me.Label338.Text = "解像度"
        Me.Label338.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSUB_KAIZOUDO
        '
        Me.cmbSUB_KAIZOUDO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSUB_KAIZOUDO.FormattingEnabled = True
        Me.cmbSUB_KAIZOUDO.Location = New System.Drawing.Point(105, 36)
        Me.cmbSUB_KAIZOUDO.Name = "cmbSUB_KAIZOUDO"
        Me.cmbSUB_KAIZOUDO.Size = New System.Drawing.Size(191, 31)
        Me.cmbSUB_KAIZOUDO.TabIndex = 129
        '
        'chkKINGAKU
        '
        Me.chkKINGAKU.AutoSize = True
        Me.chkKINGAKU.Location = New System.Drawing.Point(773, 36)
        Me.chkKINGAKU.Name = "chkKINGAKU"
        Me.chkKINGAKU.Size = New System.Drawing.Size(59, 27)
        Me.chkKINGAKU.TabIndex = 128
        Me.chkKINGAKU.Text = "する"
        Me.chkKINGAKU.UseVisualStyleBackColor = True
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.BackColor = System.Drawing.Color.Transparent
        Me.Label293.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label293.ForeColor = System.Drawing.Color.Black
        Me.Label293.Location = New System.Drawing.Point(633, 39)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(130, 23)
        Me.Label293.TabIndex = 127
        Me.Label293.Text = "売上時の金額表示"
        Me.Label293.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSUBTEST
        '
        Me.chkSUBTEST.AutoSize = True
        Me.chkSUBTEST.Location = New System.Drawing.Point(725, 7)
        Me.chkSUBTEST.Name = "chkSUBTEST"
        Me.chkSUBTEST.Size = New System.Drawing.Size(15, 14)
        Me.chkSUBTEST.TabIndex = 119
        Me.chkSUBTEST.UseVisualStyleBackColor = True
        '
        'Label91
        '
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
        '
        'pnlBAITAI0
        '
        Me.pnlBAITAI0.Controls.Add(Me.Label90)
        Me.pnlBAITAI0.Controls.Add(Me.txtKANKAKU)
        Me.pnlBAITAI0.Controls.Add(Me.Label89)
        Me.pnlBAITAI0.Controls.Add(Me.Label88)
        Me.pnlBAITAI0.Controls.Add(Me.txtIMGFLD)
        Me.pnlBAITAI0.Location = New System.Drawing.Point(29, 112)
        Me.pnlBAITAI0.Name = "pnlBAITAI0"
        Me.pnlBAITAI0.Size = New System.Drawing.Size(584, 70)
        Me.pnlBAITAI0.TabIndex = 117
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(115, 42)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(22, 20)
        Me.Label90.TabIndex = 112
        Me.Label90.Text = "秒"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKANKAKU
        '
        Me.txtKANKAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKANKAKU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANKAKU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKANKAKU.Location = New System.Drawing.Point(66, 36)
        Me.txtKANKAKU.MaxLength = 3
        Me.txtKANKAKU.Name = "txtKANKAKU"
        Me.txtKANKAKU.Size = New System.Drawing.Size(46, 31)
        Me.txtKANKAKU.TabIndex = 111
        Me.txtKANKAKU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label89
        '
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
        '
        'Label88
        '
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
        '
        'txtIMGFLD
        '
        Me.txtIMGFLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIMGFLD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIMGFLD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIMGFLD.Location = New System.Drawing.Point(66, 2)
        Me.txtIMGFLD.MaxLength = 100
        Me.txtIMGFLD.Name = "txtIMGFLD"
        Me.txtIMGFLD.Size = New System.Drawing.Size(508, 31)
        Me.txtIMGFLD.TabIndex = 108
        '
        'pnlBAITAI1
        '
        Me.pnlBAITAI1.Controls.Add(Me.Label85)
        Me.pnlBAITAI1.Controls.Add(Me.txtNEWSURL)
        Me.pnlBAITAI1.Location = New System.Drawing.Point(29, 186)
        Me.pnlBAITAI1.Name = "pnlBAITAI1"
        Me.pnlBAITAI1.Size = New System.Drawing.Size(584, 35)
        Me.pnlBAITAI1.TabIndex = 116
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(12, 6)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(39, 23)
        Me.Label85.TabIndex = 109
        Me.Label85.Text = "URL"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNEWSURL
        '
        Me.txtNEWSURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNEWSURL.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNEWSURL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNEWSURL.Location = New System.Drawing.Point(66, 2)
        Me.txtNEWSURL.MaxLength = 100
        Me.txtNEWSURL.Name = "txtNEWSURL"
        Me.txtNEWSURL.Size = New System.Drawing.Size(508, 31)
        Me.txtNEWSURL.TabIndex = 108
        '
        'Label87
        '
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
        '
        'txtBAITAI
        '
        Me.txtBAITAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBAITAI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBAITAI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBAITAI.Location = New System.Drawing.Point(105, 75)
        Me.txtBAITAI.MaxLength = 1
        Me.txtBAITAI.Name = "txtBAITAI"
        Me.txtBAITAI.Size = New System.Drawing.Size(30, 31)
        Me.txtBAITAI.TabIndex = 114
        '
        'Label86
        '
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
        '
        'Label23
        '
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
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.BackColor = System.Drawing.Color.Transparent
        Me.Label230.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label230.ForeColor = System.Drawing.Color.Black
        Me.Label230.Location = New System.Drawing.Point(455, 124)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(500, 23)
        Me.Label230.TabIndex = 97
        Me.Label230.Text = "（ タッチパネルでテンキーボードが無い時、「する」にしてください ）"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.BackColor = System.Drawing.Color.Transparent
        Me.Label228.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.Black
        Me.Label228.Location = New System.Drawing.Point(273, 124)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(160, 23)
        Me.Label228.TabIndex = 96
        Me.Label228.Text = "０：しない　１：する"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKIKI4
        '
        Me.txtKIKI4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI4.Location = New System.Drawing.Point(225, 120)
        Me.txtKIKI4.MaxLength = 1
        Me.txtKIKI4.Name = "txtKIKI4"
        Me.txtKIKI4.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI4.TabIndex = 94
        '
        'txtKIKI3
        '
        Me.txtKIKI3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI3.Location = New System.Drawing.Point(225, 160)
        Me.txtKIKI3.MaxLength = 1
        Me.txtKIKI3.Name = "txtKIKI3"
        Me.txtKIKI3.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI3.TabIndex = 22
        '
        'txtKIKI1
        '
        Me.txtKIKI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKI1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKI1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKI1.Location = New System.Drawing.Point(225, 80)
        Me.txtKIKI1.MaxLength = 1
        Me.txtKIKI1.Name = "txtKIKI1"
        Me.txtKIKI1.Size = New System.Drawing.Size(30, 31)
        Me.txtKIKI1.TabIndex = 20
        '
        'Label229
        '
        Me.Label229.BackColor = System.Drawing.Color.OliveDrab
        Me.Label229.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.White
        Me.Label229.Location = New System.Drawing.Point(70, 120)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(150, 30)
        Me.Label229.TabIndex = 95
        Me.Label229.Text = "テンキー表示"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(70, 30)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(300, 28)
        Me.Label44.TabIndex = 85
        Me.Label44.Text = "レジ接続機器"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(273, 164)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(220, 23)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "０：接続しない　１：接続する"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(273, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(220, 23)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "０：接続しない　１：接続する"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.OliveDrab
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(70, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 30)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "レシートプリンター"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.OliveDrab
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(70, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 30)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "サブディスプレイ"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage06
        '
        Me.TabPage06.Controls.Add(Me.lblGROLY)
        Me.TabPage06.Controls.Add(Me.txtSmartDetax)
        Me.TabPage06.Controls.Add(Me.Label327)
        Me.TabPage06.Controls.Add(Me.Label328)
        Me.TabPage06.Controls.Add(Me.pnlGLORY_SUBBTN)
        Me.TabPage06.Controls.Add(Me.Label326)
        Me.TabPage06.Controls.Add(Me.pnlGLORY_SELF)
        Me.TabPage06.Controls.Add(Me.Label254)
        Me.TabPage06.Controls.Add(Me.txtGLORY)
        Me.TabPage06.Controls.Add(Me.Label255)
        Me.TabPage06.Controls.Add(Me.Label260)
        Me.TabPage06.Controls.Add(Me.cmbPRINTER4)
        Me.TabPage06.Controls.Add(Me.Label161)
        Me.TabPage06.Controls.Add(Me.Label160)
        Me.TabPage06.Controls.Add(Me.Label1)
        Me.TabPage06.Controls.Add(Me.chkPREVIEW2)
        Me.TabPage06.Controls.Add(Me.cmbPRINTER2)
        Me.TabPage06.Controls.Add(Me.Label46)
        Me.TabPage06.Controls.Add(Me.Label45)
        Me.TabPage06.Location = New System.Drawing.Point(4, 32)
        Me.TabPage06.Name = "TabPage06"
        Me.TabPage06.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage06.TabIndex = 14
        Me.TabPage06.Text = "■周辺機器２"
        Me.TabPage06.UseVisualStyleBackColor = True
        '
        'lblGROLY
        '
        Me.lblGROLY.AutoSize = True
        Me.lblGROLY.BackColor = System.Drawing.Color.Transparent
        Me.lblGROLY.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGROLY.ForeColor = System.Drawing.Color.Red
        Me.lblGROLY.Location = New System.Drawing.Point(392, 197)
        Me.lblGROLY.Name = "lblGROLY"
        Me.lblGROLY.Size = New System.Drawing.Size(481, 23)
        Me.lblGROLY.TabIndex = 130
        Me.lblGROLY.Text = "※ OPOS つり銭機コントロールソフトがインストールされていません"
        Me.lblGROLY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSmartDetax
        '
        Me.txtSmartDetax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSmartDetax.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSmartDetax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSmartDetax.Location = New System.Drawing.Point(225, 366)
        Me.txtSmartDetax.MaxLength = 1
        Me.txtSmartDetax.Name = "txtSmartDetax"
        Me.txtSmartDetax.Size = New System.Drawing.Size(30, 31)
        Me.txtSmartDetax.TabIndex = 127
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.BackColor = System.Drawing.Color.Transparent
        Me.Label327.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label327.ForeColor = System.Drawing.Color.Black
        Me.Label327.Location = New System.Drawing.Point(262, 370)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(160, 23)
        Me.Label327.TabIndex = 129
        Me.Label327.Text = "０：しない　１：する"
        Me.Label327.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label328
        '
        Me.Label328.BackColor = System.Drawing.Color.OliveDrab
        Me.Label328.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label328.ForeColor = System.Drawing.Color.White
        Me.Label328.Location = New System.Drawing.Point(70, 366)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(150, 30)
        Me.Label328.TabIndex = 128
        Me.Label328.Text = "ＱＲコード連携"
        Me.Label328.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlGLORY_SUBBTN
        '
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label341)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label340)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.txtPC_KYOYU)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.txtGLORY_SUBBTN)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label190)
        Me.pnlGLORY_SUBBTN.Controls.Add(Me.Label191)
        Me.pnlGLORY_SUBBTN.Location = New System.Drawing.Point(481, 269)
        Me.pnlGLORY_SUBBTN.Name = "pnlGLORY_SUBBTN"
        Me.pnlGLORY_SUBBTN.Size = New System.Drawing.Size(848, 34)
        Me.pnlGLORY_SUBBTN.TabIndex = 126
        '
        'Label341
        '
        Me.Label341.AutoSize = True
        Me.Label341.BackColor = System.Drawing.Color.Transparent
        Me.Label341.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label341.ForeColor = System.Drawing.Color.Black
        Me.Label341.Location = New System.Drawing.Point(668, 5)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(160, 23)
        Me.Label341.TabIndex = 119
        Me.Label341.Text = "０：しない　１：する"
        Me.Label341.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label340
        '
        Me.Label340.BackColor = System.Drawing.Color.OliveDrab
        Me.Label340.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label340.ForeColor = System.Drawing.Color.White
        Me.Label340.Location = New System.Drawing.Point(368, 1)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(262, 31)
        Me.Label340.TabIndex = 118
        Me.Label340.Text = "ＰＣを共有し入金中に薬歴の入力をする"
        Me.Label340.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPC_KYOYU
        '
        Me.txtPC_KYOYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPC_KYOYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPC_KYOYU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPC_KYOYU.Location = New System.Drawing.Point(636, 1)
        Me.txtPC_KYOYU.MaxLength = 1
        Me.txtPC_KYOYU.Name = "txtPC_KYOYU"
        Me.txtPC_KYOYU.Size = New System.Drawing.Size(28, 31)
        Me.txtPC_KYOYU.TabIndex = 117
        '
        'txtGLORY_SUBBTN
        '
        Me.txtGLORY_SUBBTN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY_SUBBTN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY_SUBBTN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY_SUBBTN.Location = New System.Drawing.Point(158, 0)
        Me.txtGLORY_SUBBTN.MaxLength = 1
        Me.txtGLORY_SUBBTN.Name = "txtGLORY_SUBBTN"
        Me.txtGLORY_SUBBTN.Size = New System.Drawing.Size(30, 31)
        Me.txtGLORY_SUBBTN.TabIndex = 111
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.BackColor = System.Drawing.Color.Transparent
        Me.Label190.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label190.ForeColor = System.Drawing.Color.Black
        Me.Label190.Location = New System.Drawing.Point(195, 4)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(160, 23)
        Me.Label190.TabIndex = 113
        Me.Label190.Text = "０：しない　１：する"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label191
        '
        Me.Label191.BackColor = System.Drawing.Color.OliveDrab
        Me.Label191.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label191.ForeColor = System.Drawing.Color.White
        Me.Label191.Location = New System.Drawing.Point(3, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(150, 30)
        Me.Label191.TabIndex = 112
        Me.Label191.Text = "サブモニタでの操作"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label326
        '
        Me.Label326.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label326.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label326.ForeColor = System.Drawing.Color.White
        Me.Label326.Location = New System.Drawing.Point(70, 328)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(300, 28)
        Me.Label326.TabIndex = 124
        Me.Label326.Text = "免税システム Smart Detax"
        Me.Label326.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlGLORY_SELF
        '
        Me.pnlGLORY_SELF.Controls.Add(Me.txtGLORY_SELF)
        Me.pnlGLORY_SELF.Controls.Add(Me.Label261)
        Me.pnlGLORY_SELF.Controls.Add(Me.Label262)
        Me.pnlGLORY_SELF.Location = New System.Drawing.Point(481, 231)
        Me.pnlGLORY_SELF.Name = "pnlGLORY_SELF"
        Me.pnlGLORY_SELF.Size = New System.Drawing.Size(530, 34)
        Me.pnlGLORY_SELF.TabIndex = 125
        '
        'txtGLORY_SELF
        '
        Me.txtGLORY_SELF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY_SELF.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY_SELF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY_SELF.Location = New System.Drawing.Point(158, 1)
        Me.txtGLORY_SELF.MaxLength = 1
        Me.txtGLORY_SELF.Name = "txtGLORY_SELF"
        Me.txtGLORY_SELF.Size = New System.Drawing.Size(30, 31)
        Me.txtGLORY_SELF.TabIndex = 111
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.BackColor = System.Drawing.Color.Transparent
        Me.Label261.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label261.ForeColor = System.Drawing.Color.Black
        Me.Label261.Location = New System.Drawing.Point(195, 5)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(325, 23)
        Me.Label261.TabIndex = 113
        Me.Label261.Text = "０：しない　１：セミセルフ　２：フルセルフ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label262
        '
        Me.Label262.BackColor = System.Drawing.Color.OliveDrab
        Me.Label262.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label262.ForeColor = System.Drawing.Color.White
        Me.Label262.Location = New System.Drawing.Point(3, 1)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(150, 30)
        Me.Label262.TabIndex = 112
        Me.Label262.Text = "セミセルフ運用"
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label254
        '
        Me.Label254.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label254.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label254.ForeColor = System.Drawing.Color.White
        Me.Label254.Location = New System.Drawing.Point(70, 194)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(300, 28)
        Me.Label254.TabIndex = 123
        Me.Label254.Text = "グローリー自動釣銭機"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGLORY
        '
        Me.txtGLORY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGLORY.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGLORY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGLORY.Location = New System.Drawing.Point(225, 232)
        Me.txtGLORY.MaxLength = 1
        Me.txtGLORY.Name = "txtGLORY"
        Me.txtGLORY.Size = New System.Drawing.Size(30, 31)
        Me.txtGLORY.TabIndex = 120
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.BackColor = System.Drawing.Color.Transparent
        Me.Label255.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label255.ForeColor = System.Drawing.Color.Black
        Me.Label255.Location = New System.Drawing.Point(262, 236)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(160, 23)
        Me.Label255.TabIndex = 122
        Me.Label255.Text = "０：しない　１：する"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label260
        '
        Me.Label260.BackColor = System.Drawing.Color.OliveDrab
        Me.Label260.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label260.ForeColor = System.Drawing.Color.White
        Me.Label260.Location = New System.Drawing.Point(70, 232)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(150, 30)
        Me.Label260.TabIndex = 121
        Me.Label260.Text = "自動釣銭機 接続"
        Me.Label260.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbPRINTER4
        '
        Me.cmbPRINTER4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER4.FormattingEnabled = True
        Me.cmbPRINTER4.Location = New System.Drawing.Point(285, 99)
        Me.cmbPRINTER4.Name = "cmbPRINTER4"
        Me.cmbPRINTER4.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER4.TabIndex = 106
        '
        'Label161
        '
        Me.Label161.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label161.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label161.ForeColor = System.Drawing.Color.Black
        Me.Label161.Location = New System.Drawing.Point(178, 99)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(108, 31)
        Me.Label161.TabIndex = 105
        Me.Label161.Text = "納品書用３Ｐ"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label160
        '
        Me.Label160.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label160.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.Black
        Me.Label160.Location = New System.Drawing.Point(178, 69)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(108, 31)
        Me.Label160.TabIndex = 104
        Me.Label160.Text = "Ａ４用紙"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.OliveDrab
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(70, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 61)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "プリンター"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPREVIEW2
        '
        Me.chkPREVIEW2.AutoSize = True
        Me.chkPREVIEW2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPREVIEW2.Location = New System.Drawing.Point(195, 138)
        Me.chkPREVIEW2.Name = "chkPREVIEW2"
        Me.chkPREVIEW2.Size = New System.Drawing.Size(59, 27)
        Me.chkPREVIEW2.TabIndex = 98
        Me.chkPREVIEW2.Text = "する"
        Me.chkPREVIEW2.UseVisualStyleBackColor = True
        '
        'cmbPRINTER2
        '
        Me.cmbPRINTER2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER2.FormattingEnabled = True
        Me.cmbPRINTER2.Location = New System.Drawing.Point(285, 69)
        Me.cmbPRINTER2.Name = "cmbPRINTER2"
        Me.cmbPRINTER2.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER2.TabIndex = 97
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.OliveDrab
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(70, 136)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(108, 30)
        Me.Label46.TabIndex = 96
        Me.Label46.Text = "プレビュー"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label45.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(70, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(300, 28)
        Me.Label45.TabIndex = 94
        Me.Label45.Text = "帳票用プリンター"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage07
        '
        Me.TabPage07.Controls.Add(Me.GroupBox3)
        Me.TabPage07.Controls.Add(Me.Label26)
        Me.TabPage07.Controls.Add(Me.Label25)
        Me.TabPage07.Controls.Add(Me.Label27)
        Me.TabPage07.Controls.Add(Me.txtNSIPS_SANTEI)
        Me.TabPage07.Location = New System.Drawing.Point(4, 32)
        Me.TabPage07.Name = "TabPage07"
        Me.TabPage07.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage07.TabIndex = 9
        Me.TabPage07.Text = "■レセコン連携"
        Me.TabPage07.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblCYOZAI_PRINT)
        Me.GroupBox3.Controls.Add(Me.lblPRTKBN2)
        Me.GroupBox3.Controls.Add(Me.pnlCYOZAI_PRINTER)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.Label174)
        Me.GroupBox3.Controls.Add(Me.Label175)
        Me.GroupBox3.Controls.Add(Me.Label176)
        Me.GroupBox3.Location = New System.Drawing.Point(29, 56)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(791, 251)
        Me.GroupBox3.TabIndex = 141
        Me.GroupBox3.TabStop = False
        '
        'lblCYOZAI_PRINT
        '
        Me.lblCYOZAI_PRINT.BackColor = System.Drawing.Color.LightGray
        Me.lblCYOZAI_PRINT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYOZAI_PRINT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYOZAI_PRINT.ForeColor = System.Drawing.Color.Black
        Me.lblCYOZAI_PRINT.Location = New System.Drawing.Point(135, 23)
        Me.lblCYOZAI_PRINT.Name = "lblCYOZAI_PRINT"
        Me.lblCYOZAI_PRINT.Size = New System.Drawing.Size(31, 31)
        Me.lblCYOZAI_PRINT.TabIndex = 148
        Me.lblCYOZAI_PRINT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPRTKBN2
        '
        Me.lblPRTKBN2.BackColor = System.Drawing.Color.LightGray
        Me.lblPRTKBN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPRTKBN2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRTKBN2.ForeColor = System.Drawing.Color.Black
        Me.lblPRTKBN2.Location = New System.Drawing.Point(135, 58)
        Me.lblPRTKBN2.Name = "lblPRTKBN2"
        Me.lblPRTKBN2.Size = New System.Drawing.Size(336, 31)
        Me.lblPRTKBN2.TabIndex = 147
        Me.lblPRTKBN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCYOZAI_PRINTER
        '
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.cmbPRINTER3)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.lblRZPTPRT)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.lblPSIZE)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.lblPRINTER3)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label6)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label177)
        Me.pnlCYOZAI_PRINTER.Controls.Add(Me.Label7)
        Me.pnlCYOZAI_PRINTER.Location = New System.Drawing.Point(5, 96)
        Me.pnlCYOZAI_PRINTER.Name = "pnlCYOZAI_PRINTER"
        Me.pnlCYOZAI_PRINTER.Size = New System.Drawing.Size(713, 149)
        Me.pnlCYOZAI_PRINTER.TabIndex = 146
        '
        'cmbPRINTER3
        '
        Me.cmbPRINTER3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPRINTER3.FormattingEnabled = True
        Me.cmbPRINTER3.Location = New System.Drawing.Point(129, 115)
        Me.cmbPRINTER3.Name = "cmbPRINTER3"
        Me.cmbPRINTER3.Size = New System.Drawing.Size(336, 31)
        Me.cmbPRINTER3.TabIndex = 149
        '
        'lblRZPTPRT
        '
        Me.lblRZPTPRT.BackColor = System.Drawing.Color.LightGray
        Me.lblRZPTPRT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRZPTPRT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRZPTPRT.ForeColor = System.Drawing.Color.Black
        Me.lblRZPTPRT.Location = New System.Drawing.Point(129, 81)
        Me.lblRZPTPRT.Name = "lblRZPTPRT"
        Me.lblRZPTPRT.Size = New System.Drawing.Size(336, 31)
        Me.lblRZPTPRT.TabIndex = 148
        Me.lblRZPTPRT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPSIZE
        '
        Me.lblPSIZE.BackColor = System.Drawing.Color.LightGray
        Me.lblPSIZE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPSIZE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPSIZE.ForeColor = System.Drawing.Color.Black
        Me.lblPSIZE.Location = New System.Drawing.Point(129, 6)
        Me.lblPSIZE.Name = "lblPSIZE"
        Me.lblPSIZE.Size = New System.Drawing.Size(149, 31)
        Me.lblPSIZE.TabIndex = 147
        Me.lblPSIZE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPRINTER3
        '
        Me.lblPRINTER3.BackColor = System.Drawing.Color.LightGray
        Me.lblPRINTER3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPRINTER3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRINTER3.ForeColor = System.Drawing.Color.Black
        Me.lblPRINTER3.Location = New System.Drawing.Point(129, 44)
        Me.lblPRINTER3.Name = "lblPRINTER3"
        Me.lblPRINTER3.Size = New System.Drawing.Size(336, 31)
        Me.lblPRINTER3.TabIndex = 146
        Me.lblPRINTER3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(5, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 30)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "プリンター"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(5, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 30)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "調剤領収印刷"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(40, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(119, 30)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "お薬手帳算定"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(315, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 20)
        Me.Label25.TabIndex = 111
        Me.Label25.Text = "1：できる"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(209, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 20)
        Me.Label27.TabIndex = 108
        Me.Label27.Text = "0：できない"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNSIPS_SANTEI
        '
        Me.txtNSIPS_SANTEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNSIPS_SANTEI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNSIPS_SANTEI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNSIPS_SANTEI.Location = New System.Drawing.Point(163, 16)
        Me.txtNSIPS_SANTEI.MaxLength = 1
        Me.txtNSIPS_SANTEI.Name = "txtNSIPS_SANTEI"
        Me.txtNSIPS_SANTEI.Size = New System.Drawing.Size(31, 31)
        Me.txtNSIPS_SANTEI.TabIndex = 110
        Me.txtNSIPS_SANTEI.Text = "9"
        '
        'TabPage09
        '
        Me.TabPage09.Controls.Add(Me.radCAT_ON3)
        Me.TabPage09.Controls.Add(Me.pnlFENRADOR_ON)
        Me.TabPage09.Controls.Add(Me.Label8)
        Me.TabPage09.Controls.Add(Me.radCAT_ON2)
        Me.TabPage09.Controls.Add(Me.radCAT_ON1)
        Me.TabPage09.Controls.Add(Me.radCAT_OFF)
        Me.TabPage09.Controls.Add(Me.pnlDRANONOR_ON)
        Me.TabPage09.Controls.Add(Me.Label136)
        Me.TabPage09.Controls.Add(Me.Label137)
        Me.TabPage09.Location = New System.Drawing.Point(4, 32)
        Me.TabPage09.Name = "TabPage09"
        Me.TabPage09.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage09.TabIndex = 18
        Me.TabPage09.Text = "■クレジット"
        Me.TabPage09.UseVisualStyleBackColor = True
        '
        'radCAT_ON3
        '
        Me.radCAT_ON3.AutoSize = True
        Me.radCAT_ON3.Location = New System.Drawing.Point(595, 84)
        Me.radCAT_ON3.Name = "radCAT_ON3"
        Me.radCAT_ON3.Size = New System.Drawing.Size(103, 27)
        Me.radCAT_ON3.TabIndex = 10168
        Me.radCAT_ON3.Text = "Stera 連動"
        Me.radCAT_ON3.UseVisualStyleBackColor = True
        '
        'pnlFENRADOR_ON
        '
        Me.pnlFENRADOR_ON.Controls.Add(Me.pnlTSUSIN)
        Me.pnlFENRADOR_ON.Controls.Add(Me.btnREGIADD)
        Me.pnlFENRADOR_ON.Controls.Add(Me.pnlFENRADOR_MODE)
        Me.pnlFENRADOR_ON.Controls.Add(Me.Label283)
        Me.pnlFENRADOR_ON.Controls.Add(Me.lblCOMPORT)
        Me.pnlFENRADOR_ON.Controls.Add(Me.txtCOMPORT)
        Me.pnlFENRADOR_ON.Controls.Add(Me.lblFENRADOR_MODE)
        Me.pnlFENRADOR_ON.Location = New System.Drawing.Point(74, 234)
        Me.pnlFENRADOR_ON.Name = "pnlFENRADOR_ON"
        Me.pnlFENRADOR_ON.Size = New System.Drawing.Size(548, 113)
        Me.pnlFENRADOR_ON.TabIndex = 10154
        Me.pnlFENRADOR_ON.Visible = False
        '
        'pnlTSUSIN
        '
        Me.pnlTSUSIN.Controls.Add(Me.Panel24)
        Me.pnlTSUSIN.Controls.Add(Me.Label5)
        Me.pnlTSUSIN.Location = New System.Drawing.Point(11, 74)
        Me.pnlTSUSIN.Name = "pnlTSUSIN"
        Me.pnlTSUSIN.Size = New System.Drawing.Size(356, 33)
        Me.pnlTSUSIN.TabIndex = 78
        '
        'Panel24
        '
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.radTSUSIN9600)
        Me.Panel24.Controls.Add(Me.radTSUSIN4800)
        Me.Panel24.Location = New System.Drawing.Point(143, 0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(200, 31)
        Me.Panel24.TabIndex = 75
        '
        'radTSUSIN9600
        '
        Me.radTSUSIN9600.AutoSize = True
        Me.radTSUSIN9600.Location = New System.Drawing.Point(105, 1)
        Me.radTSUSIN9600.Name = "radTSUSIN9600"
        Me.radTSUSIN9600.Size = New System.Drawing.Size(89, 27)
        Me.radTSUSIN9600.TabIndex = 10169
        Me.radTSUSIN9600.Text = "9600bps"
        Me.radTSUSIN9600.UseVisualStyleBackColor = True
        '
        'radTSUSIN4800
        '
        Me.radTSUSIN4800.AutoSize = True
        Me.radTSUSIN4800.Location = New System.Drawing.Point(14, 1)
        Me.radTSUSIN4800.Name = "radTSUSIN4800"
        Me.radTSUSIN4800.Size = New System.Drawing.Size(89, 27)
        Me.radTSUSIN4800.TabIndex = 10168
        Me.radTSUSIN4800.Text = "4800bps"
        Me.radTSUSIN4800.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 31)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "通信速度"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnREGIADD
        '
        Me.btnREGIADD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnREGIADD.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnREGIADD.ForeColor = System.Drawing.Color.White
        Me.btnREGIADD.Location = New System.Drawing.Point(374, 76)
        Me.btnREGIADD.Name = "btnREGIADD"
        Me.btnREGIADD.Size = New System.Drawing.Size(130, 29)
        Me.btnREGIADD.TabIndex = 77
        Me.btnREGIADD.Text = "レジストリ登録"
        Me.btnREGIADD.UseVisualStyleBackColor = False
        '
        'pnlFENRADOR_MODE
        '
        Me.pnlFENRADOR_MODE.Controls.Add(Me.btnREGUPD)
        Me.pnlFENRADOR_MODE.Controls.Add(Me.txtFENRADOR_MODE)
        Me.pnlFENRADOR_MODE.Location = New System.Drawing.Point(421, 0)
        Me.pnlFENRADOR_MODE.Name = "pnlFENRADOR_MODE"
        Me.pnlFENRADOR_MODE.Size = New System.Drawing.Size(108, 33)
        Me.pnlFENRADOR_MODE.TabIndex = 70
        '
        'btnREGUPD
        '
        Me.btnREGUPD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnREGUPD.ForeColor = System.Drawing.Color.White
        Me.btnREGUPD.Location = New System.Drawing.Point(36, 2)
        Me.btnREGUPD.Name = "btnREGUPD"
        Me.btnREGUPD.Size = New System.Drawing.Size(59, 29)
        Me.btnREGUPD.TabIndex = 69
        Me.btnREGUPD.Text = "変更"
        Me.btnREGUPD.UseVisualStyleBackColor = False
        '
        'txtFENRADOR_MODE
        '
        Me.txtFENRADOR_MODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFENRADOR_MODE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFENRADOR_MODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFENRADOR_MODE.Location = New System.Drawing.Point(4, 0)
        Me.txtFENRADOR_MODE.MaxLength = 1
        Me.txtFENRADOR_MODE.Name = "txtFENRADOR_MODE"
        Me.txtFENRADOR_MODE.Size = New System.Drawing.Size(26, 31)
        Me.txtFENRADOR_MODE.TabIndex = 66
        '
        'Label283
        '
        Me.Label283.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label283.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label283.ForeColor = System.Drawing.Color.Black
        Me.Label283.Location = New System.Drawing.Point(16, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(135, 31)
        Me.Label283.TabIndex = 67
        Me.Label283.Text = "通信ｲﾝﾀｰﾌｪｲｽ"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCOMPORT
        '
        Me.lblCOMPORT.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblCOMPORT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOMPORT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOMPORT.ForeColor = System.Drawing.Color.Black
        Me.lblCOMPORT.Location = New System.Drawing.Point(16, 37)
        Me.lblCOMPORT.Name = "lblCOMPORT"
        Me.lblCOMPORT.Size = New System.Drawing.Size(135, 31)
        Me.lblCOMPORT.TabIndex = 65
        Me.lblCOMPORT.Text = "接続COMポート"
        Me.lblCOMPORT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCOMPORT
        '
        Me.txtCOMPORT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOMPORT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCOMPORT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCOMPORT.Location = New System.Drawing.Point(154, 37)
        Me.txtCOMPORT.MaxLength = 5
        Me.txtCOMPORT.Name = "txtCOMPORT"
        Me.txtCOMPORT.Size = New System.Drawing.Size(150, 31)
        Me.txtCOMPORT.TabIndex = 60
        Me.txtCOMPORT.Text = "192.168.1.100"
        '
        'lblFENRADOR_MODE
        '
        Me.lblFENRADOR_MODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFENRADOR_MODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFENRADOR_MODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFENRADOR_MODE.ForeColor = System.Drawing.Color.Black
        Me.lblFENRADOR_MODE.Location = New System.Drawing.Point(154, 0)
        Me.lblFENRADOR_MODE.Name = "lblFENRADOR_MODE"
        Me.lblFENRADOR_MODE.Size = New System.Drawing.Size(260, 31)
        Me.lblFENRADOR_MODE.TabIndex = 68
        Me.lblFENRADOR_MODE.Text = "シリアル（ RS232c/USB mini-B ）"
        Me.lblFENRADOR_MODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(70, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(370, 28)
        Me.Label8.TabIndex = 10153
        Me.Label8.Text = "クレジット連動設定"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radCAT_ON2
        '
        Me.radCAT_ON2.AutoSize = True
        Me.radCAT_ON2.Location = New System.Drawing.Point(474, 84)
        Me.radCAT_ON2.Name = "radCAT_ON2"
        Me.radCAT_ON2.Size = New System.Drawing.Size(105, 27)
        Me.radCAT_ON2.TabIndex = 10151
        Me.radCAT_ON2.Text = "Fenrador 連動"
        Me.radCAT_ON2.UseVisualStyleBackColor = True
        '
        'radCAT_ON1
        '
        Me.radCAT_ON1.AutoSize = True
        Me.radCAT_ON1.Location = New System.Drawing.Point(353, 84)
        Me.radCAT_ON1.Name = "radCAT_ON1"
        Me.radCAT_ON1.Size = New System.Drawing.Size(101, 27)
        Me.radCAT_ON1.TabIndex = 10149
        Me.radCAT_ON1.Text = "dranoNor 連動"
        Me.radCAT_ON1.UseVisualStyleBackColor = True
        '
        'radCAT_OFF
        '
        Me.radCAT_OFF.AutoSize = True
        Me.radCAT_OFF.Checked = True
        Me.radCAT_OFF.Location = New System.Drawing.Point(263, 84)
        Me.radCAT_OFF.Name = "radCAT_OFF"
        Me.radCAT_OFF.Size = New System.Drawing.Size(73, 27)
        Me.radCAT_OFF.TabIndex = 10148
        Me.radCAT_OFF.TabStop = True
        Me.radCAT_OFF.Text = "しない"
        Me.radCAT_OFF.UseVisualStyleBackColor = True
        '
        'pnlDRANONOR_ON
        '
        Me.pnlDRANONOR_ON.Controls.Add(Me.btnDRANONOR_TEST2)
        Me.pnlDRANONOR_ON.Controls.Add(Me.btnDRANONOR_TEST)
        Me.pnlDRANONOR_ON.Controls.Add(Me.btnDRANONOR_HENKOU)
        Me.pnlDRANONOR_ON.Controls.Add(Me.Label134)
        Me.pnlDRANONOR_ON.Controls.Add(Me.txtDRANONOR_NINSYO)
        Me.pnlDRANONOR_ON.Controls.Add(Me.lblDRANONOR_NINSYO)
        Me.pnlDRANONOR_ON.Location = New System.Drawing.Point(74, 127)
        Me.pnlDRANONOR_ON.Name = "pnlDRANONOR_ON"
        Me.pnlDRANONOR_ON.Size = New System.Drawing.Size(967, 101)
        Me.pnlDRANONOR_ON.TabIndex = 10147
        '
        'btnDRANONOR_TEST2
        '
        Me.btnDRANONOR_TEST2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDRANONOR_TEST2.Location = New System.Drawing.Point(261, 50)
        Me.btnDRANONOR_TEST2.Name = "btnDRANONOR_TEST2"
        Me.btnDRANONOR_TEST2.Size = New System.Drawing.Size(192, 45)
        Me.btnDRANONOR_TEST2.TabIndex = 68
        Me.btnDRANONOR_TEST2.Text = "dranoNor 売上テスト"
        Me.btnDRANONOR_TEST2.UseVisualStyleBackColor = False
        '
        'btnDRANONOR_TEST
        '
        Me.btnDRANONOR_TEST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDRANONOR_TEST.Location = New System.Drawing.Point(16, 50)
        Me.btnDRANONOR_TEST.Name = "btnDRANONOR_TEST"
        Me.btnDRANONOR_TEST.Size = New System.Drawing.Size(192, 45)
        Me.btnDRANONOR_TEST.TabIndex = 67
        Me.btnDRANONOR_TEST.Text = "dranoNor カード有効性判定"
        Me.btnDRANONOR_TEST.UseVisualStyleBackColor = False
        '
        'btnDRANONOR_HENKOU
        '
        Me.btnDRANONOR_HENKOU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnDRANONOR_HENKOU.ForeColor = System.Drawing.Color.White
        Me.btnDRANONOR_HENKOU.Location = New System.Drawing.Point(867, 39)
        Me.btnDRANONOR_HENKOU.Name = "btnDRANONOR_HENKOU"
        Me.btnDRANONOR_HENKOU.Size = New System.Drawing.Size(97, 29)
        Me.btnDRANONOR_HENKOU.TabIndex = 66
        Me.btnDRANONOR_HENKOU.Text = "変更する"
        Me.btnDRANONOR_HENKOU.UseVisualStyleBackColor = False
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label134.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(16, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(135, 36)
        Me.Label134.TabIndex = 65
        Me.Label134.Text = "認証コード"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDRANONOR_NINSYO
        '
        Me.txtDRANONOR_NINSYO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDRANONOR_NINSYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDRANONOR_NINSYO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDRANONOR_NINSYO.Location = New System.Drawing.Point(158, 3)
        Me.txtDRANONOR_NINSYO.MaxLength = 255
        Me.txtDRANONOR_NINSYO.Multiline = True
        Me.txtDRANONOR_NINSYO.Name = "txtDRANONOR_NINSYO"
        Me.txtDRANONOR_NINSYO.Size = New System.Drawing.Size(800, 33)
        Me.txtDRANONOR_NINSYO.TabIndex = 60
        '
        'lblDRANONOR_NINSYO
        '
        Me.lblDRANONOR_NINSYO.BackColor = System.Drawing.Color.LightGray
        Me.lblDRANONOR_NINSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDRANONOR_NINSYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDRANONOR_NINSYO.ForeColor = System.Drawing.Color.Black
        Me.lblDRANONOR_NINSYO.Location = New System.Drawing.Point(154, 0)
        Me.lblDRANONOR_NINSYO.Name = "lblDRANONOR_NINSYO"
        Me.lblDRANONOR_NINSYO.Size = New System.Drawing.Size(810, 38)
        Me.lblDRANONOR_NINSYO.TabIndex = 10150
        Me.lblDRANONOR_NINSYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.White
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(228, 80)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(502, 36)
        Me.Label136.TabIndex = 10146
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Black
        Me.Label137.Location = New System.Drawing.Point(90, 80)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(135, 36)
        Me.Label137.TabIndex = 10145
        Me.Label137.Text = "クレジット連動"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.radSTARPAY_ON)
        Me.TabPage10.Controls.Add(Me.radSTARPAY_OFF)
        Me.TabPage10.Controls.Add(Me.Label104)
        Me.TabPage10.Controls.Add(Me.pnlSTARPAY_ON)
        Me.TabPage10.Controls.Add(Me.Label102)
        Me.TabPage10.Controls.Add(Me.Label103)
        Me.TabPage10.Location = New System.Drawing.Point(4, 32)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage10.TabIndex = 19
        Me.TabPage10.Text = "■QRｺｰﾄﾞ決済"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'radSTARPAY_ON
        '
        Me.radSTARPAY_ON.AutoSize = True
        Me.radSTARPAY_ON.Location = New System.Drawing.Point(354, 94)
        Me.radSTARPAY_ON.Name = "radSTARPAY_ON"
        Me.radSTARPAY_ON.Size = New System.Drawing.Size(58, 27)
        Me.radSTARPAY_ON.TabIndex = 10153
        Me.radSTARPAY_ON.Text = "する"
        Me.radSTARPAY_ON.UseVisualStyleBackColor = True
        '
        'radSTARPAY_OFF
        '
        Me.radSTARPAY_OFF.AutoSize = True
        Me.radSTARPAY_OFF.Checked = True
        Me.radSTARPAY_OFF.Location = New System.Drawing.Point(264, 94)
        Me.radSTARPAY_OFF.Name = "radSTARPAY_OFF"
        Me.radSTARPAY_OFF.Size = New System.Drawing.Size(73, 27)
        Me.radSTARPAY_OFF.TabIndex = 10152
        Me.radSTARPAY_OFF.TabStop = True
        Me.radSTARPAY_OFF.Text = "しない"
        Me.radSTARPAY_OFF.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.White
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Location = New System.Drawing.Point(229, 90)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(222, 36)
        Me.Label104.TabIndex = 10151
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSTARPAY_ON
        '
        Me.pnlSTARPAY_ON.Controls.Add(Me.Label105)
        Me.pnlSTARPAY_ON.Controls.Add(Me.txtSTARPAY_LISENCE)
        Me.pnlSTARPAY_ON.Controls.Add(Me.lblSTARPAY_LISENCE)
        Me.pnlSTARPAY_ON.Controls.Add(Me.Button4)
        Me.pnlSTARPAY_ON.Controls.Add(Me.btnSTARPAY_HENKOU)
        Me.pnlSTARPAY_ON.Controls.Add(Me.Label3)
        Me.pnlSTARPAY_ON.Controls.Add(Me.txtSTARPAY_NINSYO)
        Me.pnlSTARPAY_ON.Controls.Add(Me.lblSTARPAY_NINSYO)
        Me.pnlSTARPAY_ON.Location = New System.Drawing.Point(74, 137)
        Me.pnlSTARPAY_ON.Name = "pnlSTARPAY_ON"
        Me.pnlSTARPAY_ON.Size = New System.Drawing.Size(967, 243)
        Me.pnlSTARPAY_ON.TabIndex = 10150
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label105.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Location = New System.Drawing.Point(16, 45)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(135, 36)
        Me.Label105.TabIndex = 10152
        Me.Label105.Text = "ライセンス番号"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSTARPAY_LISENCE
        '
        Me.txtSTARPAY_LISENCE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSTARPAY_LISENCE.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSTARPAY_LISENCE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSTARPAY_LISENCE.Location = New System.Drawing.Point(158, 55)
        Me.txtSTARPAY_LISENCE.MaxLength = 100
        Me.txtSTARPAY_LISENCE.Name = "txtSTARPAY_LISENCE"
        Me.txtSTARPAY_LISENCE.Size = New System.Drawing.Size(261, 16)
        Me.txtSTARPAY_LISENCE.TabIndex = 10151
        '
        'lblSTARPAY_LISENCE
        '
        Me.lblSTARPAY_LISENCE.BackColor = System.Drawing.Color.White
        Me.lblSTARPAY_LISENCE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSTARPAY_LISENCE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSTARPAY_LISENCE.ForeColor = System.Drawing.Color.Black
        Me.lblSTARPAY_LISENCE.Location = New System.Drawing.Point(154, 45)
        Me.lblSTARPAY_LISENCE.Name = "lblSTARPAY_LISENCE"
        Me.lblSTARPAY_LISENCE.Size = New System.Drawing.Size(275, 36)
        Me.lblSTARPAY_LISENCE.TabIndex = 10153
        Me.lblSTARPAY_LISENCE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button4.Location = New System.Drawing.Point(16, 90)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(192, 45)
        Me.Button4.TabIndex = 68
        Me.Button4.Text = "dranoNor 売上テスト"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'btnSTARPAY_HENKOU
        '
        Me.btnSTARPAY_HENKOU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnSTARPAY_HENKOU.ForeColor = System.Drawing.Color.White
        Me.btnSTARPAY_HENKOU.Location = New System.Drawing.Point(460, 4)
        Me.btnSTARPAY_HENKOU.Name = "btnSTARPAY_HENKOU"
        Me.btnSTARPAY_HENKOU.Size = New System.Drawing.Size(97, 29)
        Me.btnSTARPAY_HENKOU.TabIndex = 66
        Me.btnSTARPAY_HENKOU.Text = "変更する"
        Me.btnSTARPAY_HENKOU.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 36)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "通信用認証キー"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSTARPAY_NINSYO
        '
        Me.txtSTARPAY_NINSYO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSTARPAY_NINSYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSTARPAY_NINSYO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSTARPAY_NINSYO.Location = New System.Drawing.Point(158, 10)
        Me.txtSTARPAY_NINSYO.MaxLength = 100
        Me.txtSTARPAY_NINSYO.Name = "txtSTARPAY_NINSYO"
        Me.txtSTARPAY_NINSYO.Size = New System.Drawing.Size(261, 16)
        Me.txtSTARPAY_NINSYO.TabIndex = 60
        '
        'lblSTARPAY_NINSYO
        '
        Me.lblSTARPAY_NINSYO.BackColor = System.Drawing.Color.White
        Me.lblSTARPAY_NINSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSTARPAY_NINSYO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSTARPAY_NINSYO.ForeColor = System.Drawing.Color.Black
        Me.lblSTARPAY_NINSYO.Location = New System.Drawing.Point(154, 0)
        Me.lblSTARPAY_NINSYO.Name = "lblSTARPAY_NINSYO"
        Me.lblSTARPAY_NINSYO.Size = New System.Drawing.Size(275, 36)
        Me.lblSTARPAY_NINSYO.TabIndex = 10150
        Me.lblSTARPAY_NINSYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Location = New System.Drawing.Point(90, 90)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(135, 36)
        Me.Label102.TabIndex = 10149
        Me.Label102.Text = "QRコード決済"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label103.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.White
        Me.Label103.Location = New System.Drawing.Point(70, 30)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(370, 28)
        Me.Label103.TabIndex = 10148
        Me.Label103.Text = "QRｺｰﾄﾞ決済（StarPay）設定"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.btnSVFDEL)
        Me.TabPage17.Controls.Add(Me.pnlSVRPSWD)
        Me.TabPage17.Controls.Add(Me.btnCreateStart)
        Me.TabPage17.Controls.Add(Me.lblTEST)
        Me.TabPage17.Controls.Add(Me.lblVERSION)
        Me.TabPage17.Controls.Add(Me.Label216)
        Me.TabPage17.Controls.Add(Me.lblINSTALL_FOLDER)
        Me.TabPage17.Controls.Add(Me.Label214)
        Me.TabPage17.Location = New System.Drawing.Point(4, 32)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(1332, 513)
        Me.TabPage17.TabIndex = 8
        Me.TabPage17.Text = "■その他"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'btnSVFDEL
        '
        Me.btnSVFDEL.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnSVFDEL.ForeColor = System.Drawing.Color.White
        Me.btnSVFDEL.Location = New System.Drawing.Point(39, 257)
        Me.btnSVFDEL.Name = "btnSVFDEL"
        Me.btnSVFDEL.Size = New System.Drawing.Size(194, 50)
        Me.btnSVFDEL.TabIndex = 83
        Me.btnSVFDEL.Text = "IxneVik.txt の削除"
        Me.btnSVFDEL.UseVisualStyleBackColor = False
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
        'btnCreateStart
        '
        Me.btnCreateStart.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCreateStart.ForeColor = System.Drawing.Color.White
        Me.btnCreateStart.Location = New System.Drawing.Point(39, 187)
        Me.btnCreateStart.Name = "btnCreateStart"
        Me.btnCreateStart.Size = New System.Drawing.Size(194, 50)
        Me.btnCreateStart.TabIndex = 65
        Me.btnCreateStart.Text = "start.txt の作成"
        Me.btnCreateStart.UseVisualStyleBackColor = False
        '
        'lblTEST
        '
        Me.lblTEST.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTEST.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTEST.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblTEST.Location = New System.Drawing.Point(976, 30)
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
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 728)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1356, 30)
        Me.StatusStrip1.TabIndex = 4347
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
        Me.btnCANCEL.Location = New System.Drawing.Point(1051, 636)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4349
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(1181, 636)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 4348
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'frm70MNT_基本_子機
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1356, 758)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnUPDATE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm70MNT_基本_子機"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage01.ResumeLayout(False)
        Me.TabPage03.ResumeLayout(False)
        Me.TabPage03.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage05.ResumeLayout(False)
        Me.TabPage05.PerformLayout()
        Me.pnlSUBDSP.ResumeLayout(False)
        Me.pnlSUBDSP.PerformLayout()
        Me.pnlBAITAI0.ResumeLayout(False)
        Me.pnlBAITAI0.PerformLayout()
        Me.pnlBAITAI1.ResumeLayout(False)
        Me.pnlBAITAI1.PerformLayout()
        Me.TabPage06.ResumeLayout(False)
        Me.TabPage06.PerformLayout()
        Me.pnlGLORY_SUBBTN.ResumeLayout(False)
        Me.pnlGLORY_SUBBTN.PerformLayout()
        Me.pnlGLORY_SELF.ResumeLayout(False)
        Me.pnlGLORY_SELF.PerformLayout()
        Me.TabPage07.ResumeLayout(False)
        Me.TabPage07.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlCYOZAI_PRINTER.ResumeLayout(False)
        Me.TabPage09.ResumeLayout(False)
        Me.TabPage09.PerformLayout()
        Me.pnlFENRADOR_ON.ResumeLayout(False)
        Me.pnlFENRADOR_ON.PerformLayout()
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
        Me.TabPage17.ResumeLayout(False)
        Me.pnlSVRPSWD.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
