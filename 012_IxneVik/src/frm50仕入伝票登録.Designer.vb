Partial Class frm50仕入伝票登録
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm50仕入伝票登録))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.cmbKEIJYO = New System.Windows.Forms.ComboBox()
        Me.lblKEIJYO = New System.Windows.Forms.Label()
        Me.cmbDATEKBN = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnlGOUKEI = New System.Windows.Forms.Panel()
        Me.pnlTOTAL = New System.Windows.Forms.Panel()
        Me.lblGOUKEI = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnlBUTTON = New System.Windows.Forms.Panel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.txtGENKAKEI = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblGENKA = New System.Windows.Forms.Label()
        Me.pnlZEIKIN = New System.Windows.Forms.Panel()
        Me.txtTAXKEI = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblTAX = New System.Windows.Forms.Label()
        Me.lblRKEY = New System.Windows.Forms.Label()
        Me.pnlMEISAI = New System.Windows.Forms.Panel()
        Me.pnlDENMEI = New System.Windows.Forms.Panel()
        Me.txtBAIKA_R = New System.Windows.Forms.TextBox()
        Me.lblBIKOU_R = New System.Windows.Forms.Label()
        Me.lblKENSK_R = New System.Windows.Forms.Label()
        Me.lblZEIRT_R = New System.Windows.Forms.Label()
        Me.txtGEKIN_R = New System.Windows.Forms.TextBox()
        Me.txtJANCD_R = New System.Windows.Forms.TextBox()
        Me.txtGENKA_R = New System.Windows.Forms.TextBox()
        Me.lblGYONO_R = New System.Windows.Forms.Label()
        Me.lblHINME_R = New System.Windows.Forms.Label()
        Me.lblZEIKB_R = New System.Windows.Forms.Label()
        Me.txtSURYO_R = New System.Windows.Forms.TextBox()
        Me.lblZEIKB_T = New System.Windows.Forms.Label()
        Me.lblGYONO_T = New System.Windows.Forms.Label()
        Me.lblGENKA_T = New System.Windows.Forms.Label()
        Me.lblTANKA_T = New System.Windows.Forms.Label()
        Me.lblSURYO_T = New System.Windows.Forms.Label()
        Me.lblJANCD_T = New System.Windows.Forms.Label()
        Me.pnlHEADER = New System.Windows.Forms.Panel()
        Me.pnlBUMON = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmbTAXKBN = New System.Windows.Forms.ComboBox()
        Me.cmbBUMON = New System.Windows.Forms.ComboBox()
        Me.lblBUMON = New System.Windows.Forms.Label()
        Me.lblTAXKBN = New System.Windows.Forms.Label()
        Me.lblTAXRIT = New System.Windows.Forms.Label()
        Me.pnlRIYU = New System.Windows.Forms.Panel()
        Me.txtRIYU = New System.Windows.Forms.TextBox()
        Me.lblRIYUU_T = New System.Windows.Forms.Label()
        Me.pnlDATE = New System.Windows.Forms.Panel()
        Me.lblKEIDT = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblINPDT = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblMEISAI = New System.Windows.Forms.Label()
        Me.picMEISAI_ON = New System.Windows.Forms.PictureBox()
        Me.picMEISAI_OFF = New System.Windows.Forms.PictureBox()
        Me.pnlSIIRE = New System.Windows.Forms.Panel()
        Me.lblSIRTTL = New System.Windows.Forms.Label()
        Me.cmbSHIIRE = New System.Windows.Forms.ComboBox()
        Me.txtSHIIRE = New System.Windows.Forms.TextBox()
        Me.lblKUBUN2 = New System.Windows.Forms.Label()
        Me.txtDENNO = New System.Windows.Forms.TextBox()
        Me.lblDENNO_T = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblKUBUN1 = New System.Windows.Forms.Label()
        Me.txtKUBUN = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDENDT = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbDENKBN = New System.Windows.Forms.ComboBox()
        Me.txtDENKBN = New System.Windows.Forms.TextBox()
        Me.lblDENDT = New System.Windows.Forms.TextBox()
        Me.lblDENNO = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lvwSIRDAT = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblDENPYO = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.pnlMEISAI_ALL = New System.Windows.Forms.Panel()
        Me.lblBAIKA = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlGOUKEI.SuspendLayout()
        Me.pnlTOTAL.SuspendLayout()
        Me.pnlBUTTON.SuspendLayout()
        Me.pnlZEIKIN.SuspendLayout()
        Me.pnlMEISAI.SuspendLayout()
        Me.pnlDENMEI.SuspendLayout()
        Me.pnlHEADER.SuspendLayout()
        Me.pnlBUMON.SuspendLayout()
        Me.pnlRIYU.SuspendLayout()
        Me.pnlDATE.SuspendLayout()
        CType(Me.picMEISAI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMEISAI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSIIRE.SuspendLayout()
        Me.pnlMEISAI_ALL.SuspendLayout()
        Me.SuspendLayout()
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1366, 50)
        Me.Panel3.TabIndex = 4344
        'picHELP
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1310, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        'lblTITLE
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "仕入関連伝票登録"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(9, 116)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.TabIndex = 10103
        Me.Label12.Text = "区分"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'StatusStrip1
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 10106
        Me.StatusStrip1.Text = "StatusStrip1"
        'lblERRMSG
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(1000, 25)
        Me.lblERRMSG.Text = "Error Message"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'btnCLOSE
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1198, 68)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 10107
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        'cmbKEIJYO
        Me.cmbKEIJYO.BackColor = System.Drawing.Color.White
        Me.cmbKEIJYO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKEIJYO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKEIJYO.FormattingEnabled = True
        Me.cmbKEIJYO.Location = New System.Drawing.Point(362, 75)
        Me.cmbKEIJYO.Name = "cmbKEIJYO"
        Me.cmbKEIJYO.Size = New System.Drawing.Size(242, 28)
        Me.cmbKEIJYO.TabIndex = 10113
        'lblKEIJYO
        Me.lblKEIJYO.BackColor = System.Drawing.Color.SteelBlue
        Me.lblKEIJYO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIJYO.ForeColor = System.Drawing.Color.White
        Me.lblKEIJYO.Location = New System.Drawing.Point(252, 76)
        Me.lblKEIJYO.Name = "lblKEIJYO"
        Me.lblKEIJYO.Size = New System.Drawing.Size(108, 26)
        Me.lblKEIJYO.TabIndex = 10114
        Me.lblKEIJYO.Text = "計上日付"
        Me.lblKEIJYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'cmbDATEKBN
        Me.cmbDATEKBN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDATEKBN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDATEKBN.FormattingEnabled = True
        Me.cmbDATEKBN.Location = New System.Drawing.Point(133, 75)
        Me.cmbDATEKBN.Name = "cmbDATEKBN"
        Me.cmbDATEKBN.Size = New System.Drawing.Size(102, 28)
        Me.cmbDATEKBN.TabIndex = 10115
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(23, 76)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 26)
        Me.Label20.TabIndex = 10116
        Me.Label20.Text = "日付区分"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlGOUKEI
        Me.pnlGOUKEI.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlGOUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGOUKEI.Controls.Add(Me.pnlTOTAL)
        Me.pnlGOUKEI.Controls.Add(Me.pnlBUTTON)
        Me.pnlGOUKEI.Controls.Add(Me.txtGENKAKEI)
        Me.pnlGOUKEI.Controls.Add(Me.Label25)
        Me.pnlGOUKEI.Controls.Add(Me.lblGENKA)
        Me.pnlGOUKEI.Controls.Add(Me.pnlZEIKIN)
        Me.pnlGOUKEI.Controls.Add(Me.lblRKEY)
        Me.pnlGOUKEI.Location = New System.Drawing.Point(710, 576)
        Me.pnlGOUKEI.Name = "pnlGOUKEI"
        Me.pnlGOUKEI.Size = New System.Drawing.Size(638, 150)
        Me.pnlGOUKEI.TabIndex = 10122
        Me.pnlGOUKEI.Visible = False
        'pnlTOTAL
        Me.pnlTOTAL.Controls.Add(Me.lblGOUKEI)
        Me.pnlTOTAL.Controls.Add(Me.Label19)
        Me.pnlTOTAL.Location = New System.Drawing.Point(420, 7)
        Me.pnlTOTAL.Name = "pnlTOTAL"
        Me.pnlTOTAL.Size = New System.Drawing.Size(203, 26)
        Me.pnlTOTAL.TabIndex = 77
        'lblGOUKEI
        Me.lblGOUKEI.BackColor = System.Drawing.Color.LightGray
        Me.lblGOUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGOUKEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGOUKEI.ForeColor = System.Drawing.Color.Black
        Me.lblGOUKEI.Location = New System.Drawing.Point(97, 0)
        Me.lblGOUKEI.Name = "lblGOUKEI"
        Me.lblGOUKEI.Size = New System.Drawing.Size(100, 26)
        Me.lblGOUKEI.TabIndex = 63
        Me.lblGOUKEI.Text = "0"
        Me.lblGOUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 26)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "合計金額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlBUTTON
        Me.pnlBUTTON.Controls.Add(Me.btnCANCEL)
        Me.pnlBUTTON.Controls.Add(Me.btnUPDATE)
        Me.pnlBUTTON.Controls.Add(Me.btnTSUIKA)
        Me.pnlBUTTON.Controls.Add(Me.btnHENKO)
        Me.pnlBUTTON.Controls.Add(Me.btnDELETE)
        Me.pnlBUTTON.Location = New System.Drawing.Point(9, 65)
        Me.pnlBUTTON.Name = "pnlBUTTON"
        Me.pnlBUTTON.Size = New System.Drawing.Size(409, 70)
        Me.pnlBUTTON.TabIndex = 76
        'btnCANCEL
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(-1, -1)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 11
        Me.btnCANCEL.UseVisualStyleBackColor = False
        'btnUPDATE
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(215, -1)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 8
        Me.btnUPDATE.UseVisualStyleBackColor = False
        'btnTSUIKA
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(241, -1)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 9
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        'btnHENKO
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(267, -1)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 10
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        'btnDELETE
        Me.btnDELETE.BackColor = System.Drawing.Color.Gray
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.ForeColor = System.Drawing.Color.White
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(123, -1)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(87, 70)
        Me.btnDELETE.TabIndex = 12
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        'txtGENKAKEI
        Me.txtGENKAKEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGENKAKEI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGENKAKEI.Location = New System.Drawing.Point(107, 7)
        Me.txtGENKAKEI.MaxLength = 10
        Me.txtGENKAKEI.Multiline = True
        Me.txtGENKAKEI.Name = "txtGENKAKEI"
        Me.txtGENKAKEI.Size = New System.Drawing.Size(100, 26)
        Me.txtGENKAKEI.TabIndex = 6
        Me.txtGENKAKEI.Text = "999"
        Me.txtGENKAKEI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(10, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(95, 26)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "原価金額"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblGENKA
        Me.lblGENKA.BackColor = System.Drawing.Color.LightGray
        Me.lblGENKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGENKA.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGENKA.ForeColor = System.Drawing.Color.Black
        Me.lblGENKA.Location = New System.Drawing.Point(107, 7)
        Me.lblGENKA.Name = "lblGENKA"
        Me.lblGENKA.Size = New System.Drawing.Size(100, 26)
        Me.lblGENKA.TabIndex = 68
        Me.lblGENKA.Text = "0"
        Me.lblGENKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'pnlZEIKIN
        Me.pnlZEIKIN.Controls.Add(Me.txtTAXKEI)
        Me.pnlZEIKIN.Controls.Add(Me.Label22)
        Me.pnlZEIKIN.Controls.Add(Me.lblTAX)
        Me.pnlZEIKIN.Location = New System.Drawing.Point(215, 7)
        Me.pnlZEIKIN.Name = "pnlZEIKIN"
        Me.pnlZEIKIN.Size = New System.Drawing.Size(203, 26)
        Me.pnlZEIKIN.TabIndex = 75
        'txtTAXKEI
        Me.txtTAXKEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTAXKEI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTAXKEI.Location = New System.Drawing.Point(97, 0)
        Me.txtTAXKEI.MaxLength = 10
        Me.txtTAXKEI.Multiline = True
        Me.txtTAXKEI.Name = "txtTAXKEI"
        Me.txtTAXKEI.Size = New System.Drawing.Size(100, 26)
        Me.txtTAXKEI.TabIndex = 7
        Me.txtTAXKEI.Text = "999"
        Me.txtTAXKEI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(95, 26)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "消費税額"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblTAX
        Me.lblTAX.BackColor = System.Drawing.Color.LightGray
        Me.lblTAX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTAX.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAX.ForeColor = System.Drawing.Color.Black
        Me.lblTAX.Location = New System.Drawing.Point(97, 0)
        Me.lblTAX.Name = "lblTAX"
        Me.lblTAX.Size = New System.Drawing.Size(100, 26)
        Me.lblTAX.TabIndex = 69
        Me.lblTAX.Text = "0"
        Me.lblTAX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblRKEY
        Me.lblRKEY.BackColor = System.Drawing.Color.Transparent
        Me.lblRKEY.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRKEY.ForeColor = System.Drawing.Color.Black
        Me.lblRKEY.Location = New System.Drawing.Point(517, 110)
        Me.lblRKEY.Name = "lblRKEY"
        Me.lblRKEY.Size = New System.Drawing.Size(101, 24)
        Me.lblRKEY.TabIndex = 10120
        Me.lblRKEY.Text = "999999"
        Me.lblRKEY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'pnlMEISAI
        Me.pnlMEISAI.AutoScroll = True
        Me.pnlMEISAI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlMEISAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMEISAI.Controls.Add(Me.pnlDENMEI)
        Me.pnlMEISAI.Location = New System.Drawing.Point(-2, 15)
        Me.pnlMEISAI.Name = "pnlMEISAI"
        Me.pnlMEISAI.Size = New System.Drawing.Size(640, 277)
        Me.pnlMEISAI.TabIndex = 10139
        'pnlDENMEI
        Me.pnlDENMEI.AutoScroll = True
        Me.pnlDENMEI.BackColor = System.Drawing.Color.Silver
        Me.pnlDENMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDENMEI.Controls.Add(Me.txtBAIKA_R)
        Me.pnlDENMEI.Controls.Add(Me.lblBIKOU_R)
        Me.pnlDENMEI.Controls.Add(Me.lblKENSK_R)
        Me.pnlDENMEI.Controls.Add(Me.lblZEIRT_R)
        Me.pnlDENMEI.Controls.Add(Me.txtGEKIN_R)
        Me.pnlDENMEI.Controls.Add(Me.txtJANCD_R)
        Me.pnlDENMEI.Controls.Add(Me.txtGENKA_R)
        Me.pnlDENMEI.Controls.Add(Me.lblGYONO_R)
        Me.pnlDENMEI.Controls.Add(Me.lblHINME_R)
        Me.pnlDENMEI.Controls.Add(Me.lblZEIKB_R)
        Me.pnlDENMEI.Controls.Add(Me.txtSURYO_R)
        Me.pnlDENMEI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDENMEI.Location = New System.Drawing.Point(0, 0)
        Me.pnlDENMEI.Name = "pnlDENMEI"
        Me.pnlDENMEI.Size = New System.Drawing.Size(638, 275)
        Me.pnlDENMEI.TabIndex = 4030
        'txtBAIKA_R
        Me.txtBAIKA_R.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBAIKA_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBAIKA_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBAIKA_R.Location = New System.Drawing.Point(483, -1)
        Me.txtBAIKA_R.Name = "txtBAIKA_R"
        Me.txtBAIKA_R.ReadOnly = True
        Me.txtBAIKA_R.Size = New System.Drawing.Size(108, 27)
        Me.txtBAIKA_R.TabIndex = 10145
        Me.txtBAIKA_R.Text = "12345"
        Me.txtBAIKA_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBAIKA_R.Visible = False
        'lblBIKOU_R
        Me.lblBIKOU_R.BackColor = System.Drawing.Color.Silver
        Me.lblBIKOU_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKOU_R.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKOU_R.Location = New System.Drawing.Point(316, 25)
        Me.lblBIKOU_R.Name = "lblBIKOU_R"
        Me.lblBIKOU_R.Size = New System.Drawing.Size(275, 21)
        Me.lblBIKOU_R.TabIndex = 4026
        Me.lblBIKOU_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBIKOU_R.Visible = False
        'lblKENSK_R
        Me.lblKENSK_R.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKENSK_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSK_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSK_R.ForeColor = System.Drawing.Color.Black
        Me.lblKENSK_R.Location = New System.Drawing.Point(170, -1)
        Me.lblKENSK_R.Name = "lblKENSK_R"
        Me.lblKENSK_R.Size = New System.Drawing.Size(45, 27)
        Me.lblKENSK_R.TabIndex = 4025
        Me.lblKENSK_R.Text = "検索"
        Me.lblKENSK_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKENSK_R.Visible = False
        'lblZEIRT_R
        Me.lblZEIRT_R.BackColor = System.Drawing.Color.Silver
        Me.lblZEIRT_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIRT_R.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIRT_R.Location = New System.Drawing.Point(590, 25)
        Me.lblZEIRT_R.Name = "lblZEIRT_R"
        Me.lblZEIRT_R.Size = New System.Drawing.Size(28, 21)
        Me.lblZEIRT_R.TabIndex = 41
        Me.lblZEIRT_R.Text = "10"
        Me.lblZEIRT_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblZEIRT_R.Visible = False
        'txtGEKIN_R
        Me.txtGEKIN_R.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGEKIN_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGEKIN_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGEKIN_R.Location = New System.Drawing.Point(365, -1)
        Me.txtGEKIN_R.Name = "txtGEKIN_R"
        Me.txtGEKIN_R.ReadOnly = True
        Me.txtGEKIN_R.Size = New System.Drawing.Size(119, 27)
        Me.txtGEKIN_R.TabIndex = 40
        Me.txtGEKIN_R.Text = "12345"
        Me.txtGEKIN_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGEKIN_R.Visible = False
        'txtJANCD_R
        Me.txtJANCD_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJANCD_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJANCD_R.Location = New System.Drawing.Point(26, -1)
        Me.txtJANCD_R.MaxLength = 50
        Me.txtJANCD_R.Name = "txtJANCD_R"
        Me.txtJANCD_R.Size = New System.Drawing.Size(145, 27)
        Me.txtJANCD_R.TabIndex = 35
        Me.txtJANCD_R.Text = "1234567890123456"
        Me.txtJANCD_R.Visible = False
        'txtGENKA_R
        Me.txtGENKA_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGENKA_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGENKA_R.Location = New System.Drawing.Point(266, -1)
        Me.txtGENKA_R.Name = "txtGENKA_R"
        Me.txtGENKA_R.Size = New System.Drawing.Size(100, 27)
        Me.txtGENKA_R.TabIndex = 34
        Me.txtGENKA_R.Text = "12345"
        Me.txtGENKA_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGENKA_R.Visible = False
        'lblGYONO_R
        Me.lblGYONO_R.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblGYONO_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGYONO_R.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGYONO_R.Location = New System.Drawing.Point(-1, -1)
        Me.lblGYONO_R.Name = "lblGYONO_R"
        Me.lblGYONO_R.Size = New System.Drawing.Size(28, 47)
        Me.lblGYONO_R.TabIndex = 30
        Me.lblGYONO_R.Text = "1"
        Me.lblGYONO_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGYONO_R.Visible = False
        'lblHINME_R
        Me.lblHINME_R.BackColor = System.Drawing.Color.Silver
        Me.lblHINME_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHINME_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINME_R.Location = New System.Drawing.Point(26, 25)
        Me.lblHINME_R.Name = "lblHINME_R"
        Me.lblHINME_R.Size = New System.Drawing.Size(291, 21)
        Me.lblHINME_R.TabIndex = 21
        Me.lblHINME_R.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblHINME_R.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHINME_R.Visible = False
        'lblZEIKB_R
        Me.lblZEIKB_R.BackColor = System.Drawing.Color.Gainsboro
        Me.lblZEIKB_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIKB_R.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIKB_R.Location = New System.Drawing.Point(590, -1)
        Me.lblZEIKB_R.Name = "lblZEIKB_R"
        Me.lblZEIKB_R.Size = New System.Drawing.Size(28, 27)
        Me.lblZEIKB_R.TabIndex = 17
        Me.lblZEIKB_R.Text = "内"
        Me.lblZEIKB_R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblZEIKB_R.Visible = False
        'txtSURYO_R
        Me.txtSURYO_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSURYO_R.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSURYO_R.Location = New System.Drawing.Point(214, -1)
        Me.txtSURYO_R.Name = "txtSURYO_R"
        Me.txtSURYO_R.Size = New System.Drawing.Size(53, 27)
        Me.txtSURYO_R.TabIndex = 8
        Me.txtSURYO_R.Text = "2"
        Me.txtSURYO_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSURYO_R.Visible = False
        'lblZEIKB_T
        Me.lblZEIKB_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblZEIKB_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIKB_T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIKB_T.ForeColor = System.Drawing.Color.Black
        Me.lblZEIKB_T.Location = New System.Drawing.Point(590, -1)
        Me.lblZEIKB_T.Name = "lblZEIKB_T"
        Me.lblZEIKB_T.Size = New System.Drawing.Size(28, 18)
        Me.lblZEIKB_T.TabIndex = 4032
        Me.lblZEIKB_T.Text = "税"
        Me.lblZEIKB_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblGYONO_T
        Me.lblGYONO_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblGYONO_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGYONO_T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGYONO_T.ForeColor = System.Drawing.Color.Black
        Me.lblGYONO_T.Location = New System.Drawing.Point(-1, -1)
        Me.lblGYONO_T.Name = "lblGYONO_T"
        Me.lblGYONO_T.Size = New System.Drawing.Size(28, 18)
        Me.lblGYONO_T.TabIndex = 4029
        Me.lblGYONO_T.Text = "No"
        Me.lblGYONO_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblGENKA_T
        Me.lblGENKA_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblGENKA_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGENKA_T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGENKA_T.ForeColor = System.Drawing.Color.Black
        Me.lblGENKA_T.Location = New System.Drawing.Point(365, -1)
        Me.lblGENKA_T.Name = "lblGENKA_T"
        Me.lblGENKA_T.Size = New System.Drawing.Size(119, 18)
        Me.lblGENKA_T.TabIndex = 4028
        Me.lblGENKA_T.Text = "原価金額"
        Me.lblGENKA_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblTANKA_T
        Me.lblTANKA_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTANKA_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA_T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA_T.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA_T.Location = New System.Drawing.Point(266, -1)
        Me.lblTANKA_T.Name = "lblTANKA_T"
        Me.lblTANKA_T.Size = New System.Drawing.Size(100, 18)
        Me.lblTANKA_T.TabIndex = 4027
        Me.lblTANKA_T.Text = "原価単価"
        Me.lblTANKA_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblSURYO_T
        Me.lblSURYO_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSURYO_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSURYO_T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSURYO_T.ForeColor = System.Drawing.Color.Black
        Me.lblSURYO_T.Location = New System.Drawing.Point(214, -1)
        Me.lblSURYO_T.Name = "lblSURYO_T"
        Me.lblSURYO_T.Size = New System.Drawing.Size(53, 18)
        Me.lblSURYO_T.TabIndex = 4026
        Me.lblSURYO_T.Text = "数量"
        Me.lblSURYO_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblJANCD_T
        Me.lblJANCD_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblJANCD_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJANCD_T.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJANCD_T.ForeColor = System.Drawing.Color.Black
        Me.lblJANCD_T.Location = New System.Drawing.Point(26, -1)
        Me.lblJANCD_T.Name = "lblJANCD_T"
        Me.lblJANCD_T.Size = New System.Drawing.Size(189, 18)
        Me.lblJANCD_T.TabIndex = 4025
        Me.lblJANCD_T.Text = "商品コード"
        Me.lblJANCD_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlHEADER
        Me.pnlHEADER.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlHEADER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHEADER.Controls.Add(Me.pnlBUMON)
        Me.pnlHEADER.Controls.Add(Me.pnlRIYU)
        Me.pnlHEADER.Controls.Add(Me.pnlDATE)
        Me.pnlHEADER.Controls.Add(Me.Label14)
        Me.pnlHEADER.Controls.Add(Me.lblMEISAI)
        Me.pnlHEADER.Controls.Add(Me.picMEISAI_ON)
        Me.pnlHEADER.Controls.Add(Me.picMEISAI_OFF)
        Me.pnlHEADER.Controls.Add(Me.pnlSIIRE)
        Me.pnlHEADER.Controls.Add(Me.lblKUBUN2)
        Me.pnlHEADER.Controls.Add(Me.txtDENNO)
        Me.pnlHEADER.Controls.Add(Me.lblDENNO_T)
        Me.pnlHEADER.Controls.Add(Me.Label27)
        Me.pnlHEADER.Controls.Add(Me.lblKUBUN1)
        Me.pnlHEADER.Controls.Add(Me.txtKUBUN)
        Me.pnlHEADER.Controls.Add(Me.Label23)
        Me.pnlHEADER.Controls.Add(Me.txtDENDT)
        Me.pnlHEADER.Controls.Add(Me.Label24)
        Me.pnlHEADER.Controls.Add(Me.cmbDENKBN)
        Me.pnlHEADER.Controls.Add(Me.txtDENKBN)
        Me.pnlHEADER.Controls.Add(Me.lblDENDT)
        Me.pnlHEADER.Controls.Add(Me.lblDENNO)
        Me.pnlHEADER.Location = New System.Drawing.Point(710, 116)
        Me.pnlHEADER.Name = "pnlHEADER"
        Me.pnlHEADER.Size = New System.Drawing.Size(638, 162)
        Me.pnlHEADER.TabIndex = 10138
        'pnlBUMON
        Me.pnlBUMON.Controls.Add(Me.Label11)
        Me.pnlBUMON.Controls.Add(Me.Label31)
        Me.pnlBUMON.Controls.Add(Me.cmbTAXKBN)
        Me.pnlBUMON.Controls.Add(Me.cmbBUMON)
        Me.pnlBUMON.Controls.Add(Me.lblBUMON)
        Me.pnlBUMON.Controls.Add(Me.lblTAXKBN)
        Me.pnlBUMON.Controls.Add(Me.lblTAXRIT)
        Me.pnlBUMON.Location = New System.Drawing.Point(10, 97)
        Me.pnlBUMON.Name = "pnlBUMON"
        Me.pnlBUMON.Size = New System.Drawing.Size(267, 57)
        Me.pnlBUMON.TabIndex = 10241
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(0, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 26)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "税区分"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label31
        Me.Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(95, 26)
        Me.Label31.TabIndex = 59
        Me.Label31.Text = "部門"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'cmbTAXKBN
        Me.cmbTAXKBN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTAXKBN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTAXKBN.FormattingEnabled = True
        Me.cmbTAXKBN.Location = New System.Drawing.Point(97, 30)
        Me.cmbTAXKBN.Name = "cmbTAXKBN"
        Me.cmbTAXKBN.Size = New System.Drawing.Size(82, 26)
        Me.cmbTAXKBN.TabIndex = 70
        'cmbBUMON
        Me.cmbBUMON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUMON.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUMON.FormattingEnabled = True
        Me.cmbBUMON.Location = New System.Drawing.Point(97, 0)
        Me.cmbBUMON.Name = "cmbBUMON"
        Me.cmbBUMON.Size = New System.Drawing.Size(167, 26)
        Me.cmbBUMON.TabIndex = 5
        'lblBUMON
        Me.lblBUMON.BackColor = System.Drawing.Color.LightGray
        Me.lblBUMON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBUMON.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUMON.ForeColor = System.Drawing.Color.Black
        Me.lblBUMON.Location = New System.Drawing.Point(97, 0)
        Me.lblBUMON.Name = "lblBUMON"
        Me.lblBUMON.Size = New System.Drawing.Size(167, 26)
        Me.lblBUMON.TabIndex = 84
        Me.lblBUMON.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTAXKBN
        Me.lblTAXKBN.BackColor = System.Drawing.Color.LightGray
        Me.lblTAXKBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTAXKBN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAXKBN.ForeColor = System.Drawing.Color.Black
        Me.lblTAXKBN.Location = New System.Drawing.Point(97, 30)
        Me.lblTAXKBN.Name = "lblTAXKBN"
        Me.lblTAXKBN.Size = New System.Drawing.Size(82, 26)
        Me.lblTAXKBN.TabIndex = 85
        Me.lblTAXKBN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTAXRIT
        Me.lblTAXRIT.BackColor = System.Drawing.Color.LightGray
        Me.lblTAXRIT.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAXRIT.ForeColor = System.Drawing.Color.Black
        Me.lblTAXRIT.Location = New System.Drawing.Point(182, 30)
        Me.lblTAXRIT.Name = "lblTAXRIT"
        Me.lblTAXRIT.Size = New System.Drawing.Size(82, 26)
        Me.lblTAXRIT.TabIndex = 86
        Me.lblTAXRIT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'pnlRIYU
        Me.pnlRIYU.Controls.Add(Me.txtRIYU)
        Me.pnlRIYU.Controls.Add(Me.lblRIYUU_T)
        Me.pnlRIYU.Location = New System.Drawing.Point(278, 97)
        Me.pnlRIYU.Name = "pnlRIYU"
        Me.pnlRIYU.Size = New System.Drawing.Size(350, 62)
        Me.pnlRIYU.TabIndex = 10240
        Me.pnlRIYU.Visible = False
        'txtRIYU
        Me.txtRIYU.BackColor = System.Drawing.Color.White
        Me.txtRIYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRIYU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRIYU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRIYU.Location = New System.Drawing.Point(0, 29)
        Me.txtRIYU.MaxLength = 40
        Me.txtRIYU.Name = "txtRIYU"
        Me.txtRIYU.Size = New System.Drawing.Size(340, 25)
        Me.txtRIYU.TabIndex = 6
        Me.txtRIYU.Text = "販売期限切れ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あああああ"
        'lblRIYUU_T
        Me.lblRIYUU_T.BackColor = System.Drawing.Color.SteelBlue
        Me.lblRIYUU_T.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYUU_T.ForeColor = System.Drawing.Color.White
        Me.lblRIYUU_T.Location = New System.Drawing.Point(0, 0)
        Me.lblRIYUU_T.Name = "lblRIYUU_T"
        Me.lblRIYUU_T.Size = New System.Drawing.Size(95, 26)
        Me.lblRIYUU_T.TabIndex = 3968
        Me.lblRIYUU_T.Text = "返品理由"
        Me.lblRIYUU_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'pnlDATE
        Me.pnlDATE.Controls.Add(Me.lblKEIDT)
        Me.pnlDATE.Controls.Add(Me.Label26)
        Me.pnlDATE.Controls.Add(Me.lblINPDT)
        Me.pnlDATE.Controls.Add(Me.Label32)
        Me.pnlDATE.Location = New System.Drawing.Point(463, 1)
        Me.pnlDATE.Name = "pnlDATE"
        Me.pnlDATE.Size = New System.Drawing.Size(155, 45)
        Me.pnlDATE.TabIndex = 10239
        'lblKEIDT
        Me.lblKEIDT.AutoSize = True
        Me.lblKEIDT.BackColor = System.Drawing.Color.Transparent
        Me.lblKEIDT.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEIDT.ForeColor = System.Drawing.Color.Black
        Me.lblKEIDT.Location = New System.Drawing.Point(72, 23)
        Me.lblKEIDT.Name = "lblKEIDT"
        Me.lblKEIDT.Size = New System.Drawing.Size(74, 18)
        Me.lblKEIDT.TabIndex = 83
        Me.lblKEIDT.Text = "2016/11/09"
        Me.lblKEIDT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(7, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 18)
        Me.Label26.TabIndex = 82
        Me.Label26.Text = "計上日付"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblINPDT
        Me.lblINPDT.AutoSize = True
        Me.lblINPDT.BackColor = System.Drawing.Color.Transparent
        Me.lblINPDT.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblINPDT.ForeColor = System.Drawing.Color.Black
        Me.lblINPDT.Location = New System.Drawing.Point(72, 3)
        Me.lblINPDT.Name = "lblINPDT"
        Me.lblINPDT.Size = New System.Drawing.Size(74, 18)
        Me.lblINPDT.TabIndex = 65
        Me.lblINPDT.Text = "2016/11/09"
        Me.lblINPDT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(7, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 18)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "入力日付"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(470, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(61, 20)
        Me.Label14.TabIndex = 10237
        Me.Label14.Text = "明細入力"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblMEISAI
        Me.lblMEISAI.AutoSize = True
        Me.lblMEISAI.BackColor = System.Drawing.Color.Transparent
        Me.lblMEISAI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMEISAI.ForeColor = System.Drawing.Color.Black
        Me.lblMEISAI.Location = New System.Drawing.Point(566, 66)
        Me.lblMEISAI.Name = "lblMEISAI"
        Me.lblMEISAI.Size = New System.Drawing.Size(48, 20)
        Me.lblMEISAI.TabIndex = 10236
        Me.lblMEISAI.Text = "しない"
        'picMEISAI_ON
        Me.picMEISAI_ON.Image = CType(resources.GetObject("picMEISAI_ON.Image"), System.Drawing.Image)
        Me.picMEISAI_ON.Location = New System.Drawing.Point(534, 62)
        Me.picMEISAI_ON.Name = "picMEISAI_ON"
        Me.picMEISAI_ON.Size = New System.Drawing.Size(30, 30)
        Me.picMEISAI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEISAI_ON.TabIndex = 10235
        Me.picMEISAI_ON.TabStop = False
        Me.picMEISAI_ON.Visible = False
        Me.picMEISAI_ON.WaitOnLoad = True
        'picMEISAI_OFF
        Me.picMEISAI_OFF.Image = CType(resources.GetObject("picMEISAI_OFF.Image"), System.Drawing.Image)
        Me.picMEISAI_OFF.Location = New System.Drawing.Point(534, 62)
        Me.picMEISAI_OFF.Name = "picMEISAI_OFF"
        Me.picMEISAI_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picMEISAI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMEISAI_OFF.TabIndex = 10234
        Me.picMEISAI_OFF.TabStop = False
        'pnlSIIRE
        Me.pnlSIIRE.Controls.Add(Me.lblSIRTTL)
        Me.pnlSIIRE.Controls.Add(Me.cmbSHIIRE)
        Me.pnlSIIRE.Controls.Add(Me.txtSHIIRE)
        Me.pnlSIIRE.Location = New System.Drawing.Point(5, 37)
        Me.pnlSIIRE.Name = "pnlSIIRE"
        Me.pnlSIIRE.Size = New System.Drawing.Size(340, 28)
        Me.pnlSIIRE.TabIndex = 74
        'lblSIRTTL
        Me.lblSIRTTL.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSIRTTL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIRTTL.ForeColor = System.Drawing.Color.White
        Me.lblSIRTTL.Location = New System.Drawing.Point(5, 0)
        Me.lblSIRTTL.Name = "lblSIRTTL"
        Me.lblSIRTTL.Size = New System.Drawing.Size(95, 26)
        Me.lblSIRTTL.TabIndex = 55
        Me.lblSIRTTL.Text = "仕入先"
        Me.lblSIRTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'cmbSHIIRE
        Me.cmbSHIIRE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSHIIRE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSHIIRE.FormattingEnabled = True
        Me.cmbSHIIRE.Location = New System.Drawing.Point(102, 0)
        Me.cmbSHIIRE.Name = "cmbSHIIRE"
        Me.cmbSHIIRE.Size = New System.Drawing.Size(230, 26)
        Me.cmbSHIIRE.TabIndex = 2
        'txtSHIIRE
        Me.txtSHIIRE.BackColor = System.Drawing.Color.LightGray
        Me.txtSHIIRE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSHIIRE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSHIIRE.Location = New System.Drawing.Point(102, 0)
        Me.txtSHIIRE.MaxLength = 10
        Me.txtSHIIRE.Multiline = True
        Me.txtSHIIRE.Name = "txtSHIIRE"
        Me.txtSHIIRE.ReadOnly = True
        Me.txtSHIIRE.Size = New System.Drawing.Size(230, 26)
        Me.txtSHIIRE.TabIndex = 82
        'lblKUBUN2
        Me.lblKUBUN2.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN2.ForeColor = System.Drawing.Color.Black
        Me.lblKUBUN2.Location = New System.Drawing.Point(369, 27)
        Me.lblKUBUN2.Name = "lblKUBUN2"
        Me.lblKUBUN2.Size = New System.Drawing.Size(68, 16)
        Me.lblKUBUN2.TabIndex = 66
        Me.lblKUBUN2.Text = "１：変更"
        Me.lblKUBUN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtDENNO
        Me.txtDENNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDENNO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDENNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDENNO.Location = New System.Drawing.Point(334, 67)
        Me.txtDENNO.MaxLength = 10
        Me.txtDENNO.Multiline = True
        Me.txtDENNO.Name = "txtDENNO"
        Me.txtDENNO.Size = New System.Drawing.Size(118, 26)
        Me.txtDENNO.TabIndex = 4
        'lblDENNO_T
        Me.lblDENNO_T.BackColor = System.Drawing.Color.SteelBlue
        Me.lblDENNO_T.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDENNO_T.ForeColor = System.Drawing.Color.White
        Me.lblDENNO_T.Location = New System.Drawing.Point(237, 67)
        Me.lblDENNO_T.Name = "lblDENNO_T"
        Me.lblDENNO_T.Size = New System.Drawing.Size(95, 26)
        Me.lblDENNO_T.TabIndex = 58
        Me.lblDENNO_T.Text = "伝票番号"
        Me.lblDENNO_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label27
        Me.Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(10, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 26)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "伝票区分"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblKUBUN1
        Me.lblKUBUN1.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN1.ForeColor = System.Drawing.Color.Black
        Me.lblKUBUN1.Location = New System.Drawing.Point(369, 11)
        Me.lblKUBUN1.Name = "lblKUBUN1"
        Me.lblKUBUN1.Size = New System.Drawing.Size(68, 16)
        Me.lblKUBUN1.TabIndex = 52
        Me.lblKUBUN1.Text = "空白：新規"
        Me.lblKUBUN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtKUBUN
        Me.txtKUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKUBUN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKUBUN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKUBUN.Location = New System.Drawing.Point(334, 7)
        Me.txtKUBUN.MaxLength = 1
        Me.txtKUBUN.Multiline = True
        Me.txtKUBUN.Name = "txtKUBUN"
        Me.txtKUBUN.Size = New System.Drawing.Size(30, 26)
        Me.txtKUBUN.TabIndex = 0
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(237, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(95, 26)
        Me.Label23.TabIndex = 51
        Me.Label23.Text = "入力区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtDENDT
        Me.txtDENDT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDENDT.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDENDT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDENDT.Location = New System.Drawing.Point(107, 67)
        Me.txtDENDT.MaxLength = 10
        Me.txtDENDT.Multiline = True
        Me.txtDENDT.Name = "txtDENDT"
        Me.txtDENDT.Size = New System.Drawing.Size(118, 26)
        Me.txtDENDT.TabIndex = 3
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(10, 67)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 26)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "伝票日付"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'cmbDENKBN
        Me.cmbDENKBN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDENKBN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDENKBN.FormattingEnabled = True
        Me.cmbDENKBN.Location = New System.Drawing.Point(107, 7)
        Me.cmbDENKBN.Name = "cmbDENKBN"
        Me.cmbDENKBN.Size = New System.Drawing.Size(118, 26)
        Me.cmbDENKBN.TabIndex = 1
        'txtDENKBN
        Me.txtDENKBN.BackColor = System.Drawing.Color.LightGray
        Me.txtDENKBN.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDENKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDENKBN.Location = New System.Drawing.Point(107, 7)
        Me.txtDENKBN.MaxLength = 10
        Me.txtDENKBN.Multiline = True
        Me.txtDENKBN.Name = "txtDENKBN"
        Me.txtDENKBN.ReadOnly = True
        Me.txtDENKBN.Size = New System.Drawing.Size(118, 26)
        Me.txtDENKBN.TabIndex = 80
        'lblDENDT
        Me.lblDENDT.BackColor = System.Drawing.Color.LightGray
        Me.lblDENDT.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDENDT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.lblDENDT.Location = New System.Drawing.Point(107, 67)
        Me.lblDENDT.MaxLength = 10
        Me.lblDENDT.Multiline = True
        Me.lblDENDT.Name = "lblDENDT"
        Me.lblDENDT.ReadOnly = True
        Me.lblDENDT.Size = New System.Drawing.Size(118, 26)
        Me.lblDENDT.TabIndex = 85
        'lblDENNO
        Me.lblDENNO.BackColor = System.Drawing.Color.LightGray
        Me.lblDENNO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDENNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.lblDENNO.Location = New System.Drawing.Point(334, 67)
        Me.lblDENNO.MaxLength = 10
        Me.lblDENNO.Multiline = True
        Me.lblDENNO.Name = "lblDENNO"
        Me.lblDENNO.ReadOnly = True
        Me.lblDENNO.Size = New System.Drawing.Size(118, 26)
        Me.lblDENNO.TabIndex = 86
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(537, 135)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1, 485)
        Me.Label17.TabIndex = 10137
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.Gray
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(684, 135)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1, 485)
        Me.Label16.TabIndex = 10136
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.Gray
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(48, 135)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1, 485)
        Me.Label15.TabIndex = 10135
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(333, 116)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 20)
        Me.Label13.TabIndex = 10134
        Me.Label13.Text = "伝票番号"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(684, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 20)
        Me.Label10.TabIndex = 10132
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(437, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 20)
        Me.Label9.TabIndex = 10131
        Me.Label9.Text = "合計金額"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(48, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 20)
        Me.Label7.TabIndex = 10130
        Me.Label7.Text = "仕入先"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(228, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 20)
        Me.Label5.TabIndex = 10129
        Me.Label5.Text = "伝票日付"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(333, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 485)
        Me.Label8.TabIndex = 10127
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label18
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(228, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1, 485)
        Me.Label18.TabIndex = 10126
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label28
        Me.Label28.BackColor = System.Drawing.Color.Gray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(437, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 485)
        Me.Label28.TabIndex = 10125
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lvwSIRDAT
        Me.lvwSIRDAT.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader2, Me.ColumnHeader9, Me.ColumnHeader5, Me.ColumnHeader4})
        Me.lvwSIRDAT.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwSIRDAT.FullRowSelect = True
        Me.lvwSIRDAT.GridLines = True
        Me.lvwSIRDAT.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwSIRDAT.Location = New System.Drawing.Point(8, 135)
        Me.lvwSIRDAT.Name = "lvwSIRDAT"
        Me.lvwSIRDAT.Size = New System.Drawing.Size(696, 485)
        Me.lvwSIRDAT.TabIndex = 10124
        Me.lvwSIRDAT.UseCompatibleStateImageBehavior = False
        Me.lvwSIRDAT.View = System.Windows.Forms.View.Details
        'ColumnHeader3
        Me.ColumnHeader3.Text = "伝票区分"
        Me.ColumnHeader3.Width = 38
        'ColumnHeader1
        Me.ColumnHeader1.Text = "仕入先名"
        Me.ColumnHeader1.Width = 181
        'ColumnHeader6
        Me.ColumnHeader6.Text = "伝票日付"
        Me.ColumnHeader6.Width = 105
        'ColumnHeader2
        Me.ColumnHeader2.Text = "伝票番号"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 103
        'ColumnHeader9
        Me.ColumnHeader9.Text = "合計金額"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 100
        'ColumnHeader5
        Me.ColumnHeader5.Width = 27
        'ColumnHeader4
        Me.ColumnHeader4.Text = "部門"
        Me.ColumnHeader4.Width = 119
        'lblDENPYO
        Me.lblDENPYO.BackColor = System.Drawing.Color.LightCyan
        Me.lblDENPYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDENPYO.ForeColor = System.Drawing.Color.Black
        Me.lblDENPYO.Location = New System.Drawing.Point(711, 88)
        Me.lblDENPYO.Name = "lblDENPYO"
        Me.lblDENPYO.Size = New System.Drawing.Size(138, 24)
        Me.lblDENPYO.TabIndex = 10121
        Me.lblDENPYO.Text = "仕入伝票登録"
        Me.lblDENPYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'btnPRINT
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(564, 641)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10141
        Me.btnPRINT.UseVisualStyleBackColor = False
        'pnlMEISAI_ALL
        Me.pnlMEISAI_ALL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblSURYO_T)
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblJANCD_T)
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblBAIKA)
        Me.pnlMEISAI_ALL.Controls.Add(Me.Label1)
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblZEIKB_T)
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblGYONO_T)
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblGENKA_T)
        Me.pnlMEISAI_ALL.Controls.Add(Me.lblTANKA_T)
        Me.pnlMEISAI_ALL.Controls.Add(Me.pnlMEISAI)
        Me.pnlMEISAI_ALL.Location = New System.Drawing.Point(710, 280)
        Me.pnlMEISAI_ALL.Name = "pnlMEISAI_ALL"
        Me.pnlMEISAI_ALL.Size = New System.Drawing.Size(638, 292)
        Me.pnlMEISAI_ALL.TabIndex = 10142
        'lblBAIKA
        Me.lblBAIKA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBAIKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBAIKA.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAIKA.ForeColor = System.Drawing.Color.Black
        Me.lblBAIKA.Location = New System.Drawing.Point(483, -1)
        Me.lblBAIKA.Name = "lblBAIKA"
        Me.lblBAIKA.Size = New System.Drawing.Size(108, 18)
        Me.lblBAIKA.TabIndex = 10146
        Me.lblBAIKA.Text = "売価単価"
        Me.lblBAIKA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(617, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 18)
        Me.Label1.TabIndex = 10140
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Image = CType(resources.GetObject("Label29.Image"), System.Drawing.Image)
        Me.Label29.Location = New System.Drawing.Point(536, 116)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 20)
        Me.Label29.TabIndex = 10143
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.Gray
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(564, 136)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(1, 485)
        Me.Label33.TabIndex = 10144
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(564, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 20)
        Me.Label2.TabIndex = 10145
        Me.Label2.Text = "備　　考"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.LightCyan
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(180, 644)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(347, 51)
        Me.Label3.TabIndex = 10146
        Me.Label3.Text = "在庫管理を使用している場合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "仕入伝票を登録した時点で在庫を更新します。"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'frm50仕入伝票登録
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.pnlMEISAI_ALL)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.pnlGOUKEI)
        Me.Controls.Add(Me.pnlHEADER)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lvwSIRDAT)
        Me.Controls.Add(Me.lblDENPYO)
        Me.Controls.Add(Me.cmbKEIJYO)
        Me.Controls.Add(Me.cmbDATEKBN)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblKEIJYO)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm50仕入伝票登録"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlGOUKEI.ResumeLayout(False)
        Me.pnlGOUKEI.PerformLayout()
        Me.pnlTOTAL.ResumeLayout(False)
        Me.pnlBUTTON.ResumeLayout(False)
        Me.pnlZEIKIN.ResumeLayout(False)
        Me.pnlZEIKIN.PerformLayout()
        Me.pnlMEISAI.ResumeLayout(False)
        Me.pnlDENMEI.ResumeLayout(False)
        Me.pnlDENMEI.PerformLayout()
        Me.pnlHEADER.ResumeLayout(False)
        Me.pnlHEADER.PerformLayout()
        Me.pnlBUMON.ResumeLayout(False)
        Me.pnlRIYU.ResumeLayout(False)
        Me.pnlRIYU.PerformLayout()
        Me.pnlDATE.ResumeLayout(False)
        Me.pnlDATE.PerformLayout()
        CType(Me.picMEISAI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMEISAI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSIIRE.ResumeLayout(False)
        Me.pnlSIIRE.PerformLayout()
        Me.pnlMEISAI_ALL.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
