Partial Class frm28NSIPS受信履歴
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm28NSIPS受信履歴))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.txtDATE = New System.Windows.Forms.DateTimePicker()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.pnlNSIPSDATA = New System.Windows.Forms.Panel()
        Me.lblRSPNO11 = New System.Windows.Forms.Label()
        Me.lblRSPNO12 = New System.Windows.Forms.Label()
        Me.lblRSPNO13 = New System.Windows.Forms.Label()
        Me.lblRSPNO14 = New System.Windows.Forms.Label()
        Me.lblRSPNO15 = New System.Windows.Forms.Label()
        Me.lblRSPNO16 = New System.Windows.Forms.Label()
        Me.lblRSPNO17 = New System.Windows.Forms.Label()
        Me.lblRSPNO18 = New System.Windows.Forms.Label()
        Me.lblRSPNO19 = New System.Windows.Forms.Label()
        Me.lblRSPNO20 = New System.Windows.Forms.Label()
        Me.lblUKENO11 = New System.Windows.Forms.Label()
        Me.lblKANID11 = New System.Windows.Forms.Label()
        Me.lblCYODT11 = New System.Windows.Forms.Label()
        Me.lblUKENO12 = New System.Windows.Forms.Label()
        Me.lblKANID12 = New System.Windows.Forms.Label()
        Me.lblCYODT12 = New System.Windows.Forms.Label()
        Me.lblUKENO13 = New System.Windows.Forms.Label()
        Me.lblKANID13 = New System.Windows.Forms.Label()
        Me.lblCYODT13 = New System.Windows.Forms.Label()
        Me.lblUKENO14 = New System.Windows.Forms.Label()
        Me.lblKANID14 = New System.Windows.Forms.Label()
        Me.lblCYODT14 = New System.Windows.Forms.Label()
        Me.lblUKENO15 = New System.Windows.Forms.Label()
        Me.lblKANID15 = New System.Windows.Forms.Label()
        Me.lblCYODT15 = New System.Windows.Forms.Label()
        Me.lblUKENO16 = New System.Windows.Forms.Label()
        Me.lblKANID16 = New System.Windows.Forms.Label()
        Me.lblCYODT16 = New System.Windows.Forms.Label()
        Me.lblUKENO17 = New System.Windows.Forms.Label()
        Me.lblKANID17 = New System.Windows.Forms.Label()
        Me.lblCYODT17 = New System.Windows.Forms.Label()
        Me.lblUKENO18 = New System.Windows.Forms.Label()
        Me.lblKANID18 = New System.Windows.Forms.Label()
        Me.lblCYODT18 = New System.Windows.Forms.Label()
        Me.lblUKENO19 = New System.Windows.Forms.Label()
        Me.lblKANID19 = New System.Windows.Forms.Label()
        Me.lblCYODT19 = New System.Windows.Forms.Label()
        Me.lblUKENO20 = New System.Windows.Forms.Label()
        Me.lblKANID20 = New System.Windows.Forms.Label()
        Me.lblCYODT20 = New System.Windows.Forms.Label()
        Me.lblKANNA11 = New System.Windows.Forms.Label()
        Me.lblKANNA12 = New System.Windows.Forms.Label()
        Me.lblKANNA13 = New System.Windows.Forms.Label()
        Me.lblKANNA14 = New System.Windows.Forms.Label()
        Me.lblKANNA15 = New System.Windows.Forms.Label()
        Me.lblKANNA16 = New System.Windows.Forms.Label()
        Me.lblKANNA17 = New System.Windows.Forms.Label()
        Me.lblKANNA18 = New System.Windows.Forms.Label()
        Me.lblKANNA19 = New System.Windows.Forms.Label()
        Me.lblKANNA20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRSPNO1 = New System.Windows.Forms.Label()
        Me.lblRSPNO2 = New System.Windows.Forms.Label()
        Me.lblRSPNO3 = New System.Windows.Forms.Label()
        Me.lblRSPNO4 = New System.Windows.Forms.Label()
        Me.lblRSPNO5 = New System.Windows.Forms.Label()
        Me.lblRSPNO6 = New System.Windows.Forms.Label()
        Me.lblRSPNO7 = New System.Windows.Forms.Label()
        Me.lblRSPNO8 = New System.Windows.Forms.Label()
        Me.lblRSPNO9 = New System.Windows.Forms.Label()
        Me.lblRSPNO10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblHeaderKNO = New System.Windows.Forms.Label()
        Me.lblUKENO1 = New System.Windows.Forms.Label()
        Me.lblKANID1 = New System.Windows.Forms.Label()
        Me.lblCYODT1 = New System.Windows.Forms.Label()
        Me.lblUKENO2 = New System.Windows.Forms.Label()
        Me.lblKANID2 = New System.Windows.Forms.Label()
        Me.lblCYODT2 = New System.Windows.Forms.Label()
        Me.lblUKENO3 = New System.Windows.Forms.Label()
        Me.lblKANID3 = New System.Windows.Forms.Label()
        Me.lblCYODT3 = New System.Windows.Forms.Label()
        Me.lblUKENO4 = New System.Windows.Forms.Label()
        Me.lblKANID4 = New System.Windows.Forms.Label()
        Me.lblCYODT4 = New System.Windows.Forms.Label()
        Me.lblUKENO5 = New System.Windows.Forms.Label()
        Me.lblKANID5 = New System.Windows.Forms.Label()
        Me.lblCYODT5 = New System.Windows.Forms.Label()
        Me.lblUKENO6 = New System.Windows.Forms.Label()
        Me.lblKANID6 = New System.Windows.Forms.Label()
        Me.lblCYODT6 = New System.Windows.Forms.Label()
        Me.lblUKENO7 = New System.Windows.Forms.Label()
        Me.lblKANID7 = New System.Windows.Forms.Label()
        Me.lblCYODT7 = New System.Windows.Forms.Label()
        Me.lblUKENO8 = New System.Windows.Forms.Label()
        Me.lblKANID8 = New System.Windows.Forms.Label()
        Me.lblCYODT8 = New System.Windows.Forms.Label()
        Me.lblUKENO9 = New System.Windows.Forms.Label()
        Me.lblKANID9 = New System.Windows.Forms.Label()
        Me.lblCYODT9 = New System.Windows.Forms.Label()
        Me.lblUKENO10 = New System.Windows.Forms.Label()
        Me.lblKANID10 = New System.Windows.Forms.Label()
        Me.lblCYODT10 = New System.Windows.Forms.Label()
        Me.lblKANNA1 = New System.Windows.Forms.Label()
        Me.lblKANNA2 = New System.Windows.Forms.Label()
        Me.lblKANNA3 = New System.Windows.Forms.Label()
        Me.lblKANNA4 = New System.Windows.Forms.Label()
        Me.lblKANNA5 = New System.Windows.Forms.Label()
        Me.lblKANNA6 = New System.Windows.Forms.Label()
        Me.lblKANNA7 = New System.Windows.Forms.Label()
        Me.lblKANNA8 = New System.Windows.Forms.Label()
        Me.lblKANNA9 = New System.Windows.Forms.Label()
        Me.lblKANNA10 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.lblKENSU = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.D0020 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.D1020 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.D1060 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.D1050 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.D1040 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.D1030 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.D1200 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.D1190 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.D1150 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.D1140 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.D1130 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.D1090 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.D1080 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.D1070 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.D1490 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.D1210 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.D2260 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.D2190 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.D2130 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.D2080 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.D2070 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.D2030 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.D2020 = New System.Windows.Forms.Label()
        Me.D1130N = New System.Windows.Forms.Label()
        Me.D1140N = New System.Windows.Forms.Label()
        Me.D1190N = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.D5160 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.D5150 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.D5140 = New System.Windows.Forms.Label()
        Me.D1050N = New System.Windows.Forms.Label()
        Me.txtD5140 = New System.Windows.Forms.TextBox()
        Me.txtD5150 = New System.Windows.Forms.TextBox()
        Me.txtD5160 = New System.Windows.Forms.TextBox()
        Me.cmbSYUBETSU = New System.Windows.Forms.ComboBox()
        Me.txtD2080 = New System.Windows.Forms.TextBox()
        Me.chkUPDATE = New System.Windows.Forms.CheckBox()
        Me.pnlSYOSAI = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.D0040 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkDELETE = New System.Windows.Forms.CheckBox()
        Me.chkADDNEW = New System.Windows.Forms.CheckBox()
        Me.txtD0020 = New System.Windows.Forms.TextBox()
        Me.txtD2070 = New System.Windows.Forms.TextBox()
        Me.txtD2020 = New System.Windows.Forms.TextBox()
        Me.txtD2030 = New System.Windows.Forms.TextBox()
        Me.btnSAKUSEI = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.lblPAGE = New System.Windows.Forms.Label()
        Me.btnRESET = New System.Windows.Forms.Button()
        Me.btnUPLOAD = New System.Windows.Forms.Button()
        Me.lblUPKBN11 = New System.Windows.Forms.Label()
        Me.lblUPKBN12 = New System.Windows.Forms.Label()
        Me.lblUPKBN13 = New System.Windows.Forms.Label()
        Me.lblUPKBN14 = New System.Windows.Forms.Label()
        Me.lblUPKBN15 = New System.Windows.Forms.Label()
        Me.lblUPKBN16 = New System.Windows.Forms.Label()
        Me.lblUPKBN17 = New System.Windows.Forms.Label()
        Me.lblUPKBN18 = New System.Windows.Forms.Label()
        Me.lblUPKBN19 = New System.Windows.Forms.Label()
        Me.lblUPKBN20 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblUPKBN01 = New System.Windows.Forms.Label()
        Me.lblUPKBN02 = New System.Windows.Forms.Label()
        Me.lblUPKBN03 = New System.Windows.Forms.Label()
        Me.lblUPKBN04 = New System.Windows.Forms.Label()
        Me.lblUPKBN05 = New System.Windows.Forms.Label()
        Me.lblUPKBN06 = New System.Windows.Forms.Label()
        Me.lblUPKBN07 = New System.Windows.Forms.Label()
        Me.lblUPKBN08 = New System.Windows.Forms.Label()
        Me.lblUPKBN09 = New System.Windows.Forms.Label()
        Me.lblUPKBN10 = New System.Windows.Forms.Label()
        Me.lblHOKEN11 = New System.Windows.Forms.Label()
        Me.lblHOKEN12 = New System.Windows.Forms.Label()
        Me.lblHOKEN13 = New System.Windows.Forms.Label()
        Me.lblHOKEN14 = New System.Windows.Forms.Label()
        Me.lblHOKEN15 = New System.Windows.Forms.Label()
        Me.lblHOKEN16 = New System.Windows.Forms.Label()
        Me.lblHOKEN17 = New System.Windows.Forms.Label()
        Me.lblHOKEN18 = New System.Windows.Forms.Label()
        Me.lblHOKEN19 = New System.Windows.Forms.Label()
        Me.lblHOKEN20 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lblHOKEN01 = New System.Windows.Forms.Label()
        Me.lblHOKEN02 = New System.Windows.Forms.Label()
        Me.lblHOKEN03 = New System.Windows.Forms.Label()
        Me.lblHOKEN04 = New System.Windows.Forms.Label()
        Me.lblHOKEN05 = New System.Windows.Forms.Label()
        Me.lblHOKEN06 = New System.Windows.Forms.Label()
        Me.lblHOKEN07 = New System.Windows.Forms.Label()
        Me.lblHOKEN08 = New System.Windows.Forms.Label()
        Me.lblHOKEN09 = New System.Windows.Forms.Label()
        Me.lblHOKEN10 = New System.Windows.Forms.Label()
        Me.lblFUTAN11 = New System.Windows.Forms.Label()
        Me.lblFUTAN12 = New System.Windows.Forms.Label()
        Me.lblFUTAN13 = New System.Windows.Forms.Label()
        Me.lblFUTAN14 = New System.Windows.Forms.Label()
        Me.lblFUTAN15 = New System.Windows.Forms.Label()
        Me.lblFUTAN16 = New System.Windows.Forms.Label()
        Me.lblFUTAN17 = New System.Windows.Forms.Label()
        Me.lblFUTAN18 = New System.Windows.Forms.Label()
        Me.lblFUTAN19 = New System.Windows.Forms.Label()
        Me.lblFUTAN20 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.lblFUTAN01 = New System.Windows.Forms.Label()
        Me.lblFUTAN02 = New System.Windows.Forms.Label()
        Me.lblFUTAN03 = New System.Windows.Forms.Label()
        Me.lblFUTAN04 = New System.Windows.Forms.Label()
        Me.lblFUTAN05 = New System.Windows.Forms.Label()
        Me.lblFUTAN06 = New System.Windows.Forms.Label()
        Me.lblFUTAN07 = New System.Windows.Forms.Label()
        Me.lblFUTAN08 = New System.Windows.Forms.Label()
        Me.lblFUTAN09 = New System.Windows.Forms.Label()
        Me.lblFUTAN10 = New System.Windows.Forms.Label()
        Me.lblYOUKI11 = New System.Windows.Forms.Label()
        Me.lblYOUKI12 = New System.Windows.Forms.Label()
        Me.lblYOUKI13 = New System.Windows.Forms.Label()
        Me.lblYOUKI14 = New System.Windows.Forms.Label()
        Me.lblYOUKI15 = New System.Windows.Forms.Label()
        Me.lblYOUKI16 = New System.Windows.Forms.Label()
        Me.lblYOUKI17 = New System.Windows.Forms.Label()
        Me.lblYOUKI18 = New System.Windows.Forms.Label()
        Me.lblYOUKI19 = New System.Windows.Forms.Label()
        Me.lblYOUKI20 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.lblYOUKI01 = New System.Windows.Forms.Label()
        Me.lblYOUKI02 = New System.Windows.Forms.Label()
        Me.lblYOUKI03 = New System.Windows.Forms.Label()
        Me.lblYOUKI04 = New System.Windows.Forms.Label()
        Me.lblYOUKI05 = New System.Windows.Forms.Label()
        Me.lblYOUKI06 = New System.Windows.Forms.Label()
        Me.lblYOUKI07 = New System.Windows.Forms.Label()
        Me.lblYOUKI08 = New System.Windows.Forms.Label()
        Me.lblYOUKI09 = New System.Windows.Forms.Label()
        Me.lblYOUKI10 = New System.Windows.Forms.Label()
        Me.btnSELECT1 = New System.Windows.Forms.Button()
        Me.btnSELECT2 = New System.Windows.Forms.Button()
        Me.btnSEL_RESET = New System.Windows.Forms.Button()
        Me.pnlSELECT = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNSIPSDATA.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlSYOSAI.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlSELECT.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1366, 45)
        Me.Panel1.TabIndex = 4476
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1316, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 6)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(292, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "NSIPSデータ受信状況"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDATE
        '
        Me.txtDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE.Location = New System.Drawing.Point(129, 64)
        Me.txtDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtDATE.Name = "txtDATE"
        Me.txtDATE.Size = New System.Drawing.Size(191, 26)
        Me.txtDATE.TabIndex = 10082
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label70.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(23, 64)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(104, 26)
        Me.Label70.TabIndex = 10083
        Me.Label70.Text = "営業日"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlNSIPSDATA
        '
        Me.pnlNSIPSDATA.BackColor = System.Drawing.Color.LightGray
        Me.pnlNSIPSDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI20)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label109)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI01)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI02)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI03)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI04)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI05)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI06)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI07)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI08)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI09)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblYOUKI10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN20)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label89)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN01)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN02)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN03)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN04)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN05)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN06)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN07)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN08)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN09)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblFUTAN10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN20)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label60)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN01)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN02)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN03)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN04)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN05)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN06)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN07)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN08)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN09)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHOKEN10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN20)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label34)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN01)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN02)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN03)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN04)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN05)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN06)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN07)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN08)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN09)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUPKBN10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO20)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO20)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID20)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT20)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA12)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA13)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA14)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA15)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA16)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA17)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA18)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA19)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA20)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label1)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO1)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO2)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO3)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO4)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO5)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO6)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO7)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO8)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO9)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblRSPNO10)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label9)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label7)
        Me.pnlNSIPSDATA.Controls.Add(Me.Label11)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblHeaderKNO)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO1)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID1)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT1)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO2)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID2)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT2)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO3)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID3)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT3)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO4)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID4)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT4)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO5)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID5)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT5)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO6)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID6)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT6)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO7)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID7)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT7)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO8)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID8)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT8)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO9)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID9)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT9)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblUKENO10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANID10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblCYODT10)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA1)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA2)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA3)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA4)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA5)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA6)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA7)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA8)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA9)
        Me.pnlNSIPSDATA.Controls.Add(Me.lblKANNA10)
        Me.pnlNSIPSDATA.Location = New System.Drawing.Point(23, 98)
        Me.pnlNSIPSDATA.Name = "pnlNSIPSDATA"
        Me.pnlNSIPSDATA.Size = New System.Drawing.Size(988, 584)
        Me.pnlNSIPSDATA.TabIndex = 10164
        '
        'lblRSPNO11
        '
        Me.lblRSPNO11.BackColor = System.Drawing.Color.White
        Me.lblRSPNO11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO11.Location = New System.Drawing.Point(569, 302)
        Me.lblRSPNO11.Name = "lblRSPNO11"
        Me.lblRSPNO11.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO11.TabIndex = 4001
        Me.lblRSPNO11.Text = "2017062800001"
        Me.lblRSPNO11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO12
        '
        Me.lblRSPNO12.BackColor = System.Drawing.Color.White
        Me.lblRSPNO12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO12.Location = New System.Drawing.Point(569, 330)
        Me.lblRSPNO12.Name = "lblRSPNO12"
        Me.lblRSPNO12.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO12.TabIndex = 4002
        Me.lblRSPNO12.Text = "9999"
        Me.lblRSPNO12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO13
        '
        Me.lblRSPNO13.BackColor = System.Drawing.Color.White
        Me.lblRSPNO13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO13.Location = New System.Drawing.Point(569, 358)
        Me.lblRSPNO13.Name = "lblRSPNO13"
        Me.lblRSPNO13.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO13.TabIndex = 4003
        Me.lblRSPNO13.Text = "9999"
        Me.lblRSPNO13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO14
        '
        Me.lblRSPNO14.BackColor = System.Drawing.Color.White
        Me.lblRSPNO14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO14.Location = New System.Drawing.Point(569, 386)
        Me.lblRSPNO14.Name = "lblRSPNO14"
        Me.lblRSPNO14.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO14.TabIndex = 4004
        Me.lblRSPNO14.Text = "9999"
        Me.lblRSPNO14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO15
        '
        Me.lblRSPNO15.BackColor = System.Drawing.Color.White
        Me.lblRSPNO15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO15.Location = New System.Drawing.Point(569, 414)
        Me.lblRSPNO15.Name = "lblRSPNO15"
        Me.lblRSPNO15.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO15.TabIndex = 4005
        Me.lblRSPNO15.Text = "9999"
        Me.lblRSPNO15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO16
        '
        Me.lblRSPNO16.BackColor = System.Drawing.Color.White
        Me.lblRSPNO16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO16.Location = New System.Drawing.Point(569, 442)
        Me.lblRSPNO16.Name = "lblRSPNO16"
        Me.lblRSPNO16.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO16.TabIndex = 4006
        Me.lblRSPNO16.Text = "9999"
        Me.lblRSPNO16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO17
        '
        Me.lblRSPNO17.BackColor = System.Drawing.Color.White
        Me.lblRSPNO17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO17.Location = New System.Drawing.Point(569, 470)
        Me.lblRSPNO17.Name = "lblRSPNO17"
        Me.lblRSPNO17.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO17.TabIndex = 4007
        Me.lblRSPNO17.Text = "9999"
        Me.lblRSPNO17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO18
        '
        Me.lblRSPNO18.BackColor = System.Drawing.Color.White
        Me.lblRSPNO18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO18.Location = New System.Drawing.Point(569, 498)
        Me.lblRSPNO18.Name = "lblRSPNO18"
        Me.lblRSPNO18.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO18.TabIndex = 4008
        Me.lblRSPNO18.Text = "9999"
        Me.lblRSPNO18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO19
        '
        Me.lblRSPNO19.BackColor = System.Drawing.Color.White
        Me.lblRSPNO19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO19.Location = New System.Drawing.Point(569, 526)
        Me.lblRSPNO19.Name = "lblRSPNO19"
        Me.lblRSPNO19.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO19.TabIndex = 4009
        Me.lblRSPNO19.Text = "9999"
        Me.lblRSPNO19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRSPNO20
        '
        Me.lblRSPNO20.BackColor = System.Drawing.Color.White
        Me.lblRSPNO20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRSPNO20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRSPNO20.Location = New System.Drawing.Point(569, 554)
        Me.lblRSPNO20.Name = "lblRSPNO20"
        Me.lblRSPNO20.Size = New System.Drawing.Size(139, 29)
        Me.lblRSPNO20.TabIndex = 4010
        Me.lblRSPNO20.Text = "9999"
        Me.lblRSPNO20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUKENO11
        '
        Me.lblUKENO11.BackColor = System.Drawing.Color.White
        Me.lblUKENO11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO11.Location = New System.Drawing.Point(84, 302)
        Me.lblUKENO11.Name = "lblUKENO11"
        Me.lblUKENO11.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO11.TabIndex = 3963
        Me.lblUKENO11.Text = "A00201706280000100000.txt"
        Me.lblUKENO11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID11
        '
        Me.lblKANID11.BackColor = System.Drawing.Color.White
        Me.lblKANID11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID11.Location = New System.Drawing.Point(295, 302)
        Me.lblKANID11.Name = "lblKANID11"
        Me.lblKANID11.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID11.TabIndex = 3961
        Me.lblKANID11.Text = "12345678"
        Me.lblKANID11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT11
        '
        Me.lblCYODT11.BackColor = System.Drawing.Color.White
        Me.lblCYODT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT11.Location = New System.Drawing.Point(0, 302)
        Me.lblCYODT11.Name = "lblCYODT11"
        Me.lblCYODT11.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT11.TabIndex = 3962
        Me.lblCYODT11.Text = "99:99:99"
        Me.lblCYODT11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO12
        '
        Me.lblUKENO12.BackColor = System.Drawing.Color.White
        Me.lblUKENO12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO12.Location = New System.Drawing.Point(84, 330)
        Me.lblUKENO12.Name = "lblUKENO12"
        Me.lblUKENO12.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO12.TabIndex = 3966
        Me.lblUKENO12.Text = "9999"
        Me.lblUKENO12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID12
        '
        Me.lblKANID12.BackColor = System.Drawing.Color.White
        Me.lblKANID12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID12.Location = New System.Drawing.Point(295, 330)
        Me.lblKANID12.Name = "lblKANID12"
        Me.lblKANID12.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID12.TabIndex = 3964
        Me.lblKANID12.Text = "12345678"
        Me.lblKANID12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT12
        '
        Me.lblCYODT12.BackColor = System.Drawing.Color.White
        Me.lblCYODT12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT12.Location = New System.Drawing.Point(0, 330)
        Me.lblCYODT12.Name = "lblCYODT12"
        Me.lblCYODT12.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT12.TabIndex = 3965
        Me.lblCYODT12.Text = "99:99:99"
        Me.lblCYODT12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO13
        '
        Me.lblUKENO13.BackColor = System.Drawing.Color.White
        Me.lblUKENO13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO13.Location = New System.Drawing.Point(84, 358)
        Me.lblUKENO13.Name = "lblUKENO13"
        Me.lblUKENO13.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO13.TabIndex = 3969
        Me.lblUKENO13.Text = "9999"
        Me.lblUKENO13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID13
        '
        Me.lblKANID13.BackColor = System.Drawing.Color.White
        Me.lblKANID13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID13.Location = New System.Drawing.Point(295, 358)
        Me.lblKANID13.Name = "lblKANID13"
        Me.lblKANID13.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID13.TabIndex = 3967
        Me.lblKANID13.Text = "12345678"
        Me.lblKANID13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT13
        '
        Me.lblCYODT13.BackColor = System.Drawing.Color.White
        Me.lblCYODT13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT13.Location = New System.Drawing.Point(0, 358)
        Me.lblCYODT13.Name = "lblCYODT13"
        Me.lblCYODT13.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT13.TabIndex = 3968
        Me.lblCYODT13.Text = "99:99:99"
        Me.lblCYODT13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO14
        '
        Me.lblUKENO14.BackColor = System.Drawing.Color.White
        Me.lblUKENO14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO14.Location = New System.Drawing.Point(84, 386)
        Me.lblUKENO14.Name = "lblUKENO14"
        Me.lblUKENO14.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO14.TabIndex = 3972
        Me.lblUKENO14.Text = "9999"
        Me.lblUKENO14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID14
        '
        Me.lblKANID14.BackColor = System.Drawing.Color.White
        Me.lblKANID14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID14.Location = New System.Drawing.Point(295, 386)
        Me.lblKANID14.Name = "lblKANID14"
        Me.lblKANID14.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID14.TabIndex = 3970
        Me.lblKANID14.Text = "12345678"
        Me.lblKANID14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT14
        '
        Me.lblCYODT14.BackColor = System.Drawing.Color.White
        Me.lblCYODT14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT14.Location = New System.Drawing.Point(0, 386)
        Me.lblCYODT14.Name = "lblCYODT14"
        Me.lblCYODT14.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT14.TabIndex = 3971
        Me.lblCYODT14.Text = "99:99:99"
        Me.lblCYODT14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO15
        '
        Me.lblUKENO15.BackColor = System.Drawing.Color.White
        Me.lblUKENO15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO15.Location = New System.Drawing.Point(84, 414)
        Me.lblUKENO15.Name = "lblUKENO15"
        Me.lblUKENO15.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO15.TabIndex = 3975
        Me.lblUKENO15.Text = "9999"
        Me.lblUKENO15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID15
        '
        Me.lblKANID15.BackColor = System.Drawing.Color.White
        Me.lblKANID15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID15.Location = New System.Drawing.Point(295, 414)
        Me.lblKANID15.Name = "lblKANID15"
        Me.lblKANID15.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID15.TabIndex = 3973
        Me.lblKANID15.Text = "12345678"
        Me.lblKANID15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT15
        '
        Me.lblCYODT15.BackColor = System.Drawing.Color.White
        Me.lblCYODT15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT15.Location = New System.Drawing.Point(0, 414)
        Me.lblCYODT15.Name = "lblCYODT15"
        Me.lblCYODT15.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT15.TabIndex = 3974
        Me.lblCYODT15.Text = "99:99:99"
        Me.lblCYODT15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO16
        '
        Me.lblUKENO16.BackColor = System.Drawing.Color.White
        Me.lblUKENO16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO16.Location = New System.Drawing.Point(84, 442)
        Me.lblUKENO16.Name = "lblUKENO16"
        Me.lblUKENO16.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO16.TabIndex = 3978
        Me.lblUKENO16.Text = "9999"
        Me.lblUKENO16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID16
        '
        Me.lblKANID16.BackColor = System.Drawing.Color.White
        Me.lblKANID16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID16.Location = New System.Drawing.Point(295, 442)
        Me.lblKANID16.Name = "lblKANID16"
        Me.lblKANID16.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID16.TabIndex = 3976
        Me.lblKANID16.Text = "12345678"
        Me.lblKANID16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT16
        '
        Me.lblCYODT16.BackColor = System.Drawing.Color.White
        Me.lblCYODT16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT16.Location = New System.Drawing.Point(0, 442)
        Me.lblCYODT16.Name = "lblCYODT16"
        Me.lblCYODT16.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT16.TabIndex = 3977
        Me.lblCYODT16.Text = "99:99:99"
        Me.lblCYODT16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO17
        '
        Me.lblUKENO17.BackColor = System.Drawing.Color.White
        Me.lblUKENO17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO17.Location = New System.Drawing.Point(84, 470)
        Me.lblUKENO17.Name = "lblUKENO17"
        Me.lblUKENO17.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO17.TabIndex = 3981
        Me.lblUKENO17.Text = "9999"
        Me.lblUKENO17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID17
        '
        Me.lblKANID17.BackColor = System.Drawing.Color.White
        Me.lblKANID17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID17.Location = New System.Drawing.Point(295, 470)
        Me.lblKANID17.Name = "lblKANID17"
        Me.lblKANID17.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID17.TabIndex = 3979
        Me.lblKANID17.Text = "12345678"
        Me.lblKANID17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT17
        '
        Me.lblCYODT17.BackColor = System.Drawing.Color.White
        Me.lblCYODT17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT17.Location = New System.Drawing.Point(0, 470)
        Me.lblCYODT17.Name = "lblCYODT17"
        Me.lblCYODT17.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT17.TabIndex = 3980
        Me.lblCYODT17.Text = "99:99:99"
        Me.lblCYODT17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO18
        '
        Me.lblUKENO18.BackColor = System.Drawing.Color.White
        Me.lblUKENO18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO18.Location = New System.Drawing.Point(84, 498)
        Me.lblUKENO18.Name = "lblUKENO18"
        Me.lblUKENO18.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO18.TabIndex = 3984
        Me.lblUKENO18.Text = "9999"
        Me.lblUKENO18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID18
        '
        Me.lblKANID18.BackColor = System.Drawing.Color.White
        Me.lblKANID18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID18.Location = New System.Drawing.Point(295, 498)
        Me.lblKANID18.Name = "lblKANID18"
        Me.lblKANID18.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID18.TabIndex = 3982
        Me.lblKANID18.Text = "12345678"
        Me.lblKANID18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT18
        '
        Me.lblCYODT18.BackColor = System.Drawing.Color.White
        Me.lblCYODT18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT18.Location = New System.Drawing.Point(0, 498)
        Me.lblCYODT18.Name = "lblCYODT18"
        Me.lblCYODT18.Size = New System.Drawing.Size(85, 29)
        Me.lblCYODT18.TabIndex = 3983
        Me.lblCYODT18.Text = "99:99:99"
        Me.lblCYODT18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO19
        '
        Me.lblUKENO19.BackColor = System.Drawing.Color.White
        Me.lblUKENO19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO19.Location = New System.Drawing.Point(84, 526)
        Me.lblUKENO19.Name = "lblUKENO19"
        Me.lblUKENO19.Size = New System.Drawing.Size(212, 29)
        Me.lblUKENO19.TabIndex = 3987
        Me.lblUKENO19.Text = "9999"
        Me.lblUKENO19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANID19
        '
        Me.lblKANID19.BackColor = System.Drawing.Color.White
        Me.lblKANID19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANID19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID19.Location = New System.Drawing.Point(295, 526)
        Me.lblKANID19.Name = "lblKANID19"
        Me.lblKANID19.Size = New System.Drawing.Size(90, 29)
        Me.lblKANID19.TabIndex = 3985
        Me.lblKANID19.Text = "12345678"
        Me.lblKANID19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
