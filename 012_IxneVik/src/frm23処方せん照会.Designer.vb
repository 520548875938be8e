Partial Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm23処方せん照会))
        Me.timKOUSIN_CHECK = New System.Windows.Forms.Timer(Me.components)
        Me.picPINS1 = New System.Windows.Forms.PictureBox()
        Me.picPINS2 = New System.Windows.Forms.PictureBox()
        Me.picPINS3 = New System.Windows.Forms.PictureBox()
        Me.picPINS4 = New System.Windows.Forms.PictureBox()
        Me.picPINS5 = New System.Windows.Forms.PictureBox()
        Me.picPINS6 = New System.Windows.Forms.PictureBox()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label229 = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblBARCD = New System.Windows.Forms.Label()
        Me.picDRWOPEN = New System.Windows.Forms.PictureBox()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.picNYUKIN_ON = New System.Windows.Forms.PictureBox()
        Me.picNYUKIN_OFF = New System.Windows.Forms.PictureBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.picJYOEN3_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOEN3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.picJYOEN2_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOEN2_OFF = New System.Windows.Forms.PictureBox()
        Me.picJYOEN1_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOEN1_OFF = New System.Windows.Forms.PictureBox()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnRIREKI = New System.Windows.Forms.Button()
        Me.btnSENTAKU = New System.Windows.Forms.Button()
        Me.lblPAGE = New System.Windows.Forms.Label()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.btnKAKESET = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHOKEN1 = New System.Windows.Forms.Label()
        Me.lblHOKEN2 = New System.Windows.Forms.Label()
        Me.lblHOKEN3 = New System.Windows.Forms.Label()
        Me.lblHOKEN4 = New System.Windows.Forms.Label()
        Me.lblHOKEN5 = New System.Windows.Forms.Label()
        Me.lblHOKEN6 = New System.Windows.Forms.Label()
        Me.lblHOKEN7 = New System.Windows.Forms.Label()
        Me.lblHOKEN8 = New System.Windows.Forms.Label()
        Me.lblHOKEN9 = New System.Windows.Forms.Label()
        Me.lblHOKEN10 = New System.Windows.Forms.Label()
        Me.pnlMEMO10 = New System.Windows.Forms.Panel()
        Me.picMEMO10 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO9 = New System.Windows.Forms.Panel()
        Me.picMEMO9 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO8 = New System.Windows.Forms.Panel()
        Me.picMEMO8 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO7 = New System.Windows.Forms.Panel()
        Me.picMEMO7 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO6 = New System.Windows.Forms.Panel()
        Me.picMEMO6 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO5 = New System.Windows.Forms.Panel()
        Me.picMEMO5 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO4 = New System.Windows.Forms.Panel()
        Me.picMEMO4 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO3 = New System.Windows.Forms.Panel()
        Me.picMEMO3 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO2 = New System.Windows.Forms.Panel()
        Me.picMEMO2 = New System.Windows.Forms.PictureBox()
        Me.pnlMEMO1 = New System.Windows.Forms.Panel()
        Me.picMEMO1 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO10 = New System.Windows.Forms.Panel()
        Me.lblSANT10 = New System.Windows.Forms.Label()
        Me.picTECYO10 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO9 = New System.Windows.Forms.Panel()
        Me.lblSANT9 = New System.Windows.Forms.Label()
        Me.picTECYO9 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO8 = New System.Windows.Forms.Panel()
        Me.lblSANT8 = New System.Windows.Forms.Label()
        Me.picTECYO8 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO7 = New System.Windows.Forms.Panel()
        Me.lblSANT7 = New System.Windows.Forms.Label()
        Me.picTECYO7 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO6 = New System.Windows.Forms.Panel()
        Me.lblSANT6 = New System.Windows.Forms.Label()
        Me.picTECYO6 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO5 = New System.Windows.Forms.Panel()
        Me.lblSANT5 = New System.Windows.Forms.Label()
        Me.picTECYO5 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO4 = New System.Windows.Forms.Panel()
        Me.lblSANT4 = New System.Windows.Forms.Label()
        Me.picTECYO4 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO3 = New System.Windows.Forms.Panel()
        Me.lblSANT3 = New System.Windows.Forms.Label()
        Me.picTECYO3 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO2 = New System.Windows.Forms.Panel()
        Me.lblSANT2 = New System.Windows.Forms.Label()
        Me.picTECYO2 = New System.Windows.Forms.PictureBox()
        Me.pnlTECYO1 = New System.Windows.Forms.Panel()
        Me.lblSANT1 = New System.Windows.Forms.Label()
        Me.picTECYO1 = New System.Windows.Forms.PictureBox()
        Me.lblTTLBAR10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNAMKA1 = New System.Windows.Forms.Label()
        Me.lblNAMKA2 = New System.Windows.Forms.Label()
        Me.lblNAMKA3 = New System.Windows.Forms.Label()
        Me.lblNAMKA4 = New System.Windows.Forms.Label()
        Me.lblNAMKA5 = New System.Windows.Forms.Label()
        Me.lblNAMKA6 = New System.Windows.Forms.Label()
        Me.lblNAMKA7 = New System.Windows.Forms.Label()
        Me.lblNAMKA8 = New System.Windows.Forms.Label()
        Me.lblNAMKA9 = New System.Windows.Forms.Label()
        Me.lblNAMKA10 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblKEIJO1 = New System.Windows.Forms.Label()
        Me.lblKEIJO2 = New System.Windows.Forms.Label()
        Me.lblKEIJO3 = New System.Windows.Forms.Label()
        Me.lblKEIJO4 = New System.Windows.Forms.Label()
        Me.lblKEIJO5 = New System.Windows.Forms.Label()
        Me.lblKEIJO6 = New System.Windows.Forms.Label()
        Me.lblKEIJO7 = New System.Windows.Forms.Label()
        Me.lblKEIJO8 = New System.Windows.Forms.Label()
        Me.lblKEIJO9 = New System.Windows.Forms.Label()
        Me.lblKEIJO10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblBIKOU1 = New System.Windows.Forms.Label()
        Me.lblBIKOU2 = New System.Windows.Forms.Label()
        Me.lblBIKOU3 = New System.Windows.Forms.Label()
        Me.lblBIKOU4 = New System.Windows.Forms.Label()
        Me.lblBIKOU5 = New System.Windows.Forms.Label()
        Me.lblBIKOU6 = New System.Windows.Forms.Label()
        Me.lblBIKOU7 = New System.Windows.Forms.Label()
        Me.lblBIKOU8 = New System.Windows.Forms.Label()
        Me.lblBIKOU9 = New System.Windows.Forms.Label()
        Me.lblBIKOU10 = New System.Windows.Forms.Label()
        Me.lblSEXKB1 = New System.Windows.Forms.Label()
        Me.lblSEXKB2 = New System.Windows.Forms.Label()
        Me.lblSEXKB3 = New System.Windows.Forms.Label()
        Me.lblSEXKB4 = New System.Windows.Forms.Label()
        Me.lblSEXKB5 = New System.Windows.Forms.Label()
        Me.lblSEXKB6 = New System.Windows.Forms.Label()
        Me.lblSEXKB7 = New System.Windows.Forms.Label()
        Me.lblSEXKB8 = New System.Windows.Forms.Label()
        Me.lblSEXKB9 = New System.Windows.Forms.Label()
        Me.lblSEXKB10 = New System.Windows.Forms.Label()
        Me.lblTTLBAR01 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblHeaderKNO = New System.Windows.Forms.Label()
        Me.lblUKENO1 = New System.Windows.Forms.Label()
        Me.lblKANID1 = New System.Windows.Forms.Label()
        Me.lblKANNA1 = New System.Windows.Forms.Label()
        Me.lblBADAY1 = New System.Windows.Forms.Label()
        Me.lblCYODT1 = New System.Windows.Forms.Label()
        Me.lblMISYU1 = New System.Windows.Forms.Label()
        Me.lblUKENO2 = New System.Windows.Forms.Label()
        Me.lblKANID2 = New System.Windows.Forms.Label()
        Me.lblKANNA2 = New System.Windows.Forms.Label()
        Me.lblBADAY2 = New System.Windows.Forms.Label()
        Me.lblCYODT2 = New System.Windows.Forms.Label()
        Me.lblMISYU2 = New System.Windows.Forms.Label()
        Me.lblUKENO3 = New System.Windows.Forms.Label()
        Me.lblKANID3 = New System.Windows.Forms.Label()
        Me.lblKANNA3 = New System.Windows.Forms.Label()
        Me.lblBADAY3 = New System.Windows.Forms.Label()
        Me.lblCYODT3 = New System.Windows.Forms.Label()
        Me.lblMISYU3 = New System.Windows.Forms.Label()
        Me.lblUKENO4 = New System.Windows.Forms.Label()
        Me.lblKANID4 = New System.Windows.Forms.Label()
        Me.lblKANNA4 = New System.Windows.Forms.Label()
        Me.lblBADAY4 = New System.Windows.Forms.Label()
        Me.lblCYODT4 = New System.Windows.Forms.Label()
        Me.lblMISYU4 = New System.Windows.Forms.Label()
        Me.lblUKENO5 = New System.Windows.Forms.Label()
        Me.lblKANID5 = New System.Windows.Forms.Label()
        Me.lblKANNA5 = New System.Windows.Forms.Label()
        Me.lblBADAY5 = New System.Windows.Forms.Label()
        Me.lblCYODT5 = New System.Windows.Forms.Label()
        Me.lblMISYU5 = New System.Windows.Forms.Label()
        Me.lblUKENO6 = New System.Windows.Forms.Label()
        Me.lblKANID6 = New System.Windows.Forms.Label()
        Me.lblKANNA6 = New System.Windows.Forms.Label()
        Me.lblBADAY6 = New System.Windows.Forms.Label()
        Me.lblCYODT6 = New System.Windows.Forms.Label()
        Me.lblMISYU6 = New System.Windows.Forms.Label()
        Me.lblUKENO7 = New System.Windows.Forms.Label()
        Me.lblKANID7 = New System.Windows.Forms.Label()
        Me.lblKANNA7 = New System.Windows.Forms.Label()
        Me.lblBADAY7 = New System.Windows.Forms.Label()
        Me.lblCYODT7 = New System.Windows.Forms.Label()
        Me.lblMISYU7 = New System.Windows.Forms.Label()
        Me.lblUKENO8 = New System.Windows.Forms.Label()
        Me.lblKANID8 = New System.Windows.Forms.Label()
        Me.lblKANNA8 = New System.Windows.Forms.Label()
        Me.lblBADAY8 = New System.Windows.Forms.Label()
        Me.lblCYODT8 = New System.Windows.Forms.Label()
        Me.lblMISYU8 = New System.Windows.Forms.Label()
        Me.lblUKENO9 = New System.Windows.Forms.Label()
        Me.lblKANID9 = New System.Windows.Forms.Label()
        Me.lblKANNA9 = New System.Windows.Forms.Label()
        Me.lblBADAY9 = New System.Windows.Forms.Label()
        Me.lblCYODT9 = New System.Windows.Forms.Label()
        Me.lblMISYU9 = New System.Windows.Forms.Label()
        Me.lblUKENO10 = New System.Windows.Forms.Label()
        Me.lblKANID10 = New System.Windows.Forms.Label()
        Me.lblKANNA10 = New System.Windows.Forms.Label()
        Me.lblBADAY10 = New System.Windows.Forms.Label()
        Me.lblCYODT10 = New System.Windows.Forms.Label()
        Me.lblMISYU10 = New System.Windows.Forms.Label()
        Me.lblNAMBK1 = New System.Windows.Forms.Label()
        Me.lblNAMBK2 = New System.Windows.Forms.Label()
        Me.lblNAMBK3 = New System.Windows.Forms.Label()
        Me.lblNAMBK4 = New System.Windows.Forms.Label()
        Me.lblNAMBK5 = New System.Windows.Forms.Label()
        Me.lblNAMBK6 = New System.Windows.Forms.Label()
        Me.lblNAMBK7 = New System.Windows.Forms.Label()
        Me.lblNAMBK8 = New System.Windows.Forms.Label()
        Me.lblNAMBK9 = New System.Windows.Forms.Label()
        Me.lblNAMBK10 = New System.Windows.Forms.Label()
        Me.lblKENSU1 = New System.Windows.Forms.Label()
        Me.lblKENSU2 = New System.Windows.Forms.Label()
        Me.lblKENSU3 = New System.Windows.Forms.Label()
        Me.lblKENSU4 = New System.Windows.Forms.Label()
        Me.lblKENSU5 = New System.Windows.Forms.Label()
        Me.lblKENSU6 = New System.Windows.Forms.Label()
        Me.lblKENSU7 = New System.Windows.Forms.Label()
        Me.lblKENSU8 = New System.Windows.Forms.Label()
        Me.lblKENSU9 = New System.Windows.Forms.Label()
        Me.lblKENSU20 = New System.Windows.Forms.Label()
        Me.lblTTLBAR02 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlJYOKEN = New System.Windows.Forms.Panel()
        Me.pnlYYMM = New System.Windows.Forms.Panel()
        Me.txtINDD = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtINMM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.btnKENSAKU_KAIJO = New System.Windows.Forms.Button()
        Me.pnlUKETSUKE = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnKANA50 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnKANA45 = New System.Windows.Forms.Button()
        Me.btnKANA40 = New System.Windows.Forms.Button()
        Me.btnKANA35 = New System.Windows.Forms.Button()
        Me.btnKANA30 = New System.Windows.Forms.Button()
        Me.btnKANA25 = New System.Windows.Forms.Button()
        Me.btnKANA20 = New System.Windows.Forms.Button()
        Me.btnKANA15 = New System.Windows.Forms.Button()
        Me.btnKANA10 = New System.Windows.Forms.Button()
        Me.btnKANA05 = New System.Windows.Forms.Button()
        Me.btnKANA49 = New System.Windows.Forms.Button()
        Me.btnKANA44 = New System.Windows.Forms.Button()
        Me.btnKANA39 = New System.Windows.Forms.Button()
        Me.btnKANA34 = New System.Windows.Forms.Button()
        Me.btnKANA29 = New System.Windows.Forms.Button()
        Me.btnKANA24 = New System.Windows.Forms.Button()
        Me.btnKANA19 = New System.Windows.Forms.Button()
        Me.btnKANA14 = New System.Windows.Forms.Button()
        Me.btnKANA09 = New System.Windows.Forms.Button()
        Me.btnKANA04 = New System.Windows.Forms.Button()
        Me.btnKANA48 = New System.Windows.Forms.Button()
        Me.btnKANA43 = New System.Windows.Forms.Button()
        Me.btnKANA38 = New System.Windows.Forms.Button()
        Me.btnKANA33 = New System.Windows.Forms.Button()
        Me.btnKANA28 = New System.Windows.Forms.Button()
        Me.btnKANA23 = New System.Windows.Forms.Button()
        Me.btnKANA18 = New System.Windows.Forms.Button()
        Me.btnKANA13 = New System.Windows.Forms.Button()
        Me.btnKANA08 = New System.Windows.Forms.Button()
        Me.btnKANA03 = New System.Windows.Forms.Button()
        Me.btnKANA47 = New System.Windows.Forms.Button()
        Me.btnKANA42 = New System.Windows.Forms.Button()
        Me.btnKANA37 = New System.Windows.Forms.Button()
        Me.btnKANA32 = New System.Windows.Forms.Button()
        Me.btnKANA27 = New System.Windows.Forms.Button()
        Me.btnKANA22 = New System.Windows.Forms.Button()
        Me.btnKANA17 = New System.Windows.Forms.Button()
        Me.btnKANA12 = New System.Windows.Forms.Button()
        Me.btnKANA07 = New System.Windows.Forms.Button()
        Me.btnKANA02 = New System.Windows.Forms.Button()
        Me.btnKANA46 = New System.Windows.Forms.Button()
        Me.btnKANA41 = New System.Windows.Forms.Button()
        Me.btnKANA36 = New System.Windows.Forms.Button()
        Me.btnKANA31 = New System.Windows.Forms.Button()
        Me.btnKANA26 = New System.Windows.Forms.Button()
        Me.btnKANA21 = New System.Windows.Forms.Button()
        Me.btnKANA16 = New System.Windows.Forms.Button()
        Me.btnKANA11 = New System.Windows.Forms.Button()
        Me.btnKANA06 = New System.Windows.Forms.Button()
        Me.btnKANA01 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.picURIKAKE_ON = New System.Windows.Forms.PictureBox()
        Me.picURIKAKE_OFF = New System.Windows.Forms.PictureBox()
        Me.lblREFRESH = New System.Windows.Forms.Label()
        Me.lblKAKE = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.picTODAY_ON = New System.Windows.Forms.PictureBox()
        Me.picTODAY_OFF = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.picKAKO_ON = New System.Windows.Forms.PictureBox()
        Me.picKAKO_OFF = New System.Windows.Forms.PictureBox()
        Me.lblHYOUI = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.picMISYU_ON = New System.Windows.Forms.PictureBox()
        Me.picMISYU_OFF = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFOCUS = New System.Windows.Forms.TextBox()
        Me.lblSELKENSU = New System.Windows.Forms.Label()
        Me.picJYOEN0_ON = New System.Windows.Forms.PictureBox()
        Me.picJYOKEN0_OFF = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnREFRESH = New System.Windows.Forms.Button()
        Me.pnlMEMOMSG = New System.Windows.Forms.Panel()
        Me.lblEND = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblMEMO = New System.Windows.Forms.Label()
        Me.timMEMO = New System.Windows.Forms.Timer(Me.components)
        Me.picSANT_OFF = New System.Windows.Forms.PictureBox()
        Me.picSANT_ON = New System.Windows.Forms.PictureBox()
        Me.btnICHIBU = New System.Windows.Forms.Button()
        Me.btnMEMO = New System.Windows.Forms.Button()
        Me.lblKOSIN = New System.Windows.Forms.Label()
        Me.timJIDOU = New System.Windows.Forms.Timer(Me.components)
        Me.pnlSELF_MODE = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.picUKETSUKE = New System.Windows.Forms.PictureBox()
        Me.picBC_READER = New System.Windows.Forms.PictureBox()
        Me.lblYOBIDASHI = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblGUIDE = New System.Windows.Forms.Label()
        Me.btnSEIKYU = New System.Windows.Forms.Button()
        Me.lblKAKUNIN1 = New System.Windows.Forms.Label()
        CType(Me.picPINS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPINS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPINS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPINS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPINS5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPINS6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picDRWOPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNYUKIN_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNYUKIN_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlMEMO10.SuspendLayout()
        CType(Me.picMEMO10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO9.SuspendLayout()
        CType(Me.picMEMO9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO8.SuspendLayout()
        CType(Me.picMEMO8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO7.SuspendLayout()
        CType(Me.picMEMO7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO6.SuspendLayout()
        CType(Me.picMEMO6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO5.SuspendLayout()
        CType(Me.picMEMO5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO4.SuspendLayout()
        CType(Me.picMEMO4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO3.SuspendLayout()
        CType(Me.picMEMO3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO2.SuspendLayout()
        CType(Me.picMEMO2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMO1.SuspendLayout()
        CType(Me.picMEMO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO10.SuspendLayout()
        CType(Me.picTECYO10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO9.SuspendLayout()
        CType(Me.picTECYO9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO8.SuspendLayout()
        CType(Me.picTECYO8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO7.SuspendLayout()
        CType(Me.picTECYO7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO6.SuspendLayout()
        CType(Me.picTECYO6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO5.SuspendLayout()
        CType(Me.picTECYO5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO4.SuspendLayout()
        CType(Me.picTECYO4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO3.SuspendLayout()
        CType(Me.picTECYO3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO2.SuspendLayout()
        CType(Me.picTECYO2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTECYO1.SuspendLayout()
        CType(Me.picTECYO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlJYOKEN.SuspendLayout()
        Me.pnlYYMM.SuspendLayout()
        Me.pnlUKETSUKE.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picURIKAKE_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picURIKAKE_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTODAY_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTODAY_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKAKO_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKAKO_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMISYU_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMISYU_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOEN0_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJYOKEN0_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMEMOMSG.SuspendLayout()
        CType(Me.picSANT_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSANT_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSELF_MODE.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUKETSUKE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBC_READER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'timKOUSIN_CHECK
        '
        Me.timKOUSIN_CHECK.Interval = 3000
        '
        'picPINS1
        '
        Me.picPINS1.BackColor = System.Drawing.Color.White
        Me.picPINS1.Image = CType(resources.GetObject("picPINS1.Image"), System.Drawing.Image)
        Me.picPINS1.Location = New System.Drawing.Point(934, 988)
        Me.picPINS1.Name = "picPINS1"
        Me.picPINS1.Size = New System.Drawing.Size(15, 12)
        Me.picPINS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPINS1.TabIndex = 221
        Me.picPINS1.TabStop = False
        Me.picPINS1.Visible = False
        '
        'picPINS2
        '
        Me.picPINS2.BackColor = System.Drawing.Color.White
        Me.picPINS2.Image = CType(resources.GetObject("picPINS2.Image"), System.Drawing.Image)
        Me.picPINS2.Location = New System.Drawing.Point(966, 988)
        Me.picPINS2.Name = "picPINS2"
        Me.picPINS2.Size = New System.Drawing.Size(15, 12)
        Me.picPINS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPINS2.TabIndex = 222
        Me.picPINS2.TabStop = False
        Me.picPINS2.Visible = False
        '
        'picPINS3
        '
        Me.picPINS3.BackColor = System.Drawing.Color.White
        Me.picPINS3.Image = CType(resources.GetObject("picPINS3.Image"), System.Drawing.Image)
        Me.picPINS3.Location = New System.Drawing.Point(998, 988)
        Me.picPINS3.Name = "picPINS3"
        Me.picPINS3.Size = New System.Drawing.Size(15, 12)
        Me.picPINS3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPINS3.TabIndex = 223
        Me.picPINS3.TabStop = False
        Me.picPINS3.Visible = False
        '
        'picPINS4
        '
        Me.picPINS4.BackColor = System.Drawing.Color.White
        Me.picPINS4.Image = CType(resources.GetObject("picPINS4.Image"), System.Drawing.Image)
        Me.picPINS4.Location = New System.Drawing.Point(1030, 988)
        Me.picPINS4.Name = "picPINS4"
        Me.picPINS4.Size = New System.Drawing.Size(15, 12)
        Me.picPINS4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPINS4.TabIndex = 224
        Me.picPINS4.TabStop = False
        Me.picPINS4.Visible = False
        '
        'picPINS5
        '
        Me.picPINS5.BackColor = System.Drawing.Color.White
        Me.picPINS5.Image = CType(resources.GetObject("picPINS5.Image"), System.Drawing.Image)
        Me.picPINS5.Location = New System.Drawing.Point(1062, 988)
        Me.picPINS5.Name = "picPINS5"
        Me.picPINS5.Size = New System.Drawing.Size(15, 12)
        Me.picPINS5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPINS5.TabIndex = 225
        Me.picPINS5.TabStop = False
        Me.picPINS5.Visible = False
        '
        'picPINS6
        '
        Me.picPINS6.BackColor = System.Drawing.Color.White
        Me.picPINS6.Image = CType(resources.GetObject("picPINS6.Image"), System.Drawing.Image)
        Me.picPINS6.Location = New System.Drawing.Point(1094, 988)
        Me.picPINS6.Name = "picPINS6"
        Me.picPINS6.Size = New System.Drawing.Size(15, 12)
        Me.picPINS6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPINS6.TabIndex = 226
        Me.picPINS6.TabStop = False
        Me.picPINS6.Visible = False
        '
        'Label228
        '
        Me.Label228.BackColor = System.Drawing.Color.SteelBlue
        Me.Label228.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.White
        Me.Label228.Location = New System.Drawing.Point(935, 959)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(239, 20)
        Me.Label228.TabIndex = 231
        Me.Label228.Text = "Copyright (C) 2008 IXTERIA All right Reserved"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label229
        '
        Me.Label229.BackColor = System.Drawing.Color.SteelBlue
        Me.Label229.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label229.ForeColor = System.Drawing.Color.White
        Me.Label229.Location = New System.Drawing.Point(1185, 958)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(65, 20)
        Me.Label229.TabIndex = 232
        Me.Label229.Text = "V 1.0.0.3"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(183, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "調剤負担金照会"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.lblBARCD)
        Me.Panel1.Controls.Add(Me.picDRWOPEN)
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1366, 50)
        Me.Panel1.TabIndex = 4409
        '
        'lblBARCD
        '
        Me.lblBARCD.BackColor = System.Drawing.Color.Red
        Me.lblBARCD.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARCD.ForeColor = System.Drawing.Color.White
        Me.lblBARCD.Location = New System.Drawing.Point(1043, 14)
        Me.lblBARCD.Name = "lblBARCD"
        Me.lblBARCD.Size = New System.Drawing.Size(22, 22)
        Me.lblBARCD.TabIndex = 10205
        Me.lblBARCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picDRWOPEN
        '
        Me.picDRWOPEN.Image = CType(resources.GetObject("picDRWOPEN.Image"), System.Drawing.Image)
        Me.picDRWOPEN.Location = New System.Drawing.Point(1109, 7)
        Me.picDRWOPEN.Name = "picDRWOPEN"
        Me.picDRWOPEN.Size = New System.Drawing.Size(82, 36)
        Me.picDRWOPEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDRWOPEN.TabIndex = 4234
        Me.picDRWOPEN.TabStop = False
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1317, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4233
        Me.picHELP.TabStop = False
        '
        'picNYUKIN_ON
        '
        Me.picNYUKIN_ON.Image = CType(resources.GetObject("picNYUKIN_ON.Image"), System.Drawing.Image)
        Me.picNYUKIN_ON.Location = New System.Drawing.Point(476, 89)
        Me.picNYUKIN_ON.Name = "picNYUKIN_ON"
        Me.picNYUKIN_ON.Size = New System.Drawing.Size(48, 48)
        Me.picNYUKIN_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNYUKIN_ON.TabIndex = 4468
        Me.picNYUKIN_ON.TabStop = False
        Me.picNYUKIN_ON.Visible = False
        Me.picNYUKIN_ON.WaitOnLoad = True
        '
        'picNYUKIN_OFF
        '
        Me.picNYUKIN_OFF.Image = CType(resources.GetObject("picNYUKIN_OFF.Image"), System.Drawing.Image)
        Me.picNYUKIN_OFF.Location = New System.Drawing.Point(476, 89)
        Me.picNYUKIN_OFF.Name = "picNYUKIN_OFF"
        Me.picNYUKIN_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picNYUKIN_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNYUKIN_OFF.TabIndex = 4467
        Me.picNYUKIN_OFF.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(5, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(74, 24)
        Me.Label65.TabIndex = 4466
        Me.Label65.Text = "受付番号"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(1186, 99)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(74, 24)
        Me.Label64.TabIndex = 4465
        Me.Label64.Text = "生年月日"
        '
        'picJYOEN3_ON
        '
        Me.picJYOEN3_ON.Image = CType(resources.GetObject("picJYOEN3_ON.Image"), System.Drawing.Image)
        Me.picJYOEN3_ON.Location = New System.Drawing.Point(18, 34)
        Me.picJYOEN3_ON.Name = "picJYOEN3_ON"
        Me.picJYOEN3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN3_ON.TabIndex = 4464
        Me.picJYOEN3_ON.TabStop = False
        Me.picJYOEN3_ON.Visible = False
        Me.picJYOEN3_ON.WaitOnLoad = True
        '
        'picJYOEN3_OFF
        '
        Me.picJYOEN3_OFF.Image = CType(resources.GetObject("picJYOEN3_OFF.Image"), System.Drawing.Image)
        Me.picJYOEN3_OFF.Location = New System.Drawing.Point(18, 34)
        Me.picJYOEN3_OFF.Name = "picJYOEN3_OFF"
        Me.picJYOEN3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN3_OFF.TabIndex = 4463
        Me.picJYOEN3_OFF.TabStop = False
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(1110, 99)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 24)
        Me.Label63.TabIndex = 4462
        Me.Label63.Text = "カナ名"
        '
        'picJYOEN2_ON
        '
        Me.picJYOEN2_ON.Image = CType(resources.GetObject("picJYOEN2_ON.Image"), System.Drawing.Image)
        Me.picJYOEN2_ON.Location = New System.Drawing.Point(1200, 133)
        Me.picJYOEN2_ON.Name = "picJYOEN2_ON"
        Me.picJYOEN2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN2_ON.TabIndex = 4461
        Me.picJYOEN2_ON.TabStop = False
        Me.picJYOEN2_ON.Visible = False
        Me.picJYOEN2_ON.WaitOnLoad = True
        '
        'picJYOEN2_OFF
        '
        Me.picJYOEN2_OFF.Image = CType(resources.GetObject("picJYOEN2_OFF.Image"), System.Drawing.Image)
        Me.picJYOEN2_OFF.Location = New System.Drawing.Point(1200, 133)
        Me.picJYOEN2_OFF.Name = "picJYOEN2_OFF"
        Me.picJYOEN2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN2_OFF.TabIndex = 4460
        Me.picJYOEN2_OFF.TabStop = False
        '
        'picJYOEN1_ON
        '
        Me.picJYOEN1_ON.Image = CType(resources.GetObject("picJYOEN1_ON.Image"), System.Drawing.Image)
        Me.picJYOEN1_ON.Location = New System.Drawing.Point(1115, 133)
        Me.picJYOEN1_ON.Name = "picJYOEN1_ON"
        Me.picJYOEN1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN1_ON.TabIndex = 4459
        Me.picJYOEN1_ON.TabStop = False
        Me.picJYOEN1_ON.Visible = False
        Me.picJYOEN1_ON.WaitOnLoad = True
        '
        'picJYOEN1_OFF
        '
        Me.picJYOEN1_OFF.Image = CType(resources.GetObject("picJYOEN1_OFF.Image"), System.Drawing.Image)
        Me.picJYOEN1_OFF.Location = New System.Drawing.Point(1115, 133)
        Me.picJYOEN1_OFF.Name = "picJYOEN1_OFF"
        Me.picJYOEN1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picJYOEN1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJYOEN1_OFF.TabIndex = 4458
        Me.picJYOEN1_OFF.TabStop = False
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.LightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(1088, 635)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 4436
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnRIREKI
        '
        Me.btnRIREKI.BackColor = System.Drawing.Color.Khaki
        Me.btnRIREKI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRIREKI.Location = New System.Drawing.Point(1220, 570)
        Me.btnRIREKI.Name = "btnRIREKI"
        Me.btnRIREKI.Size = New System.Drawing.Size(120, 60)
        Me.btnRIREKI.TabIndex = 4438
        Me.btnRIREKI.Text = "履歴表示"
        Me.btnRIREKI.UseVisualStyleBackColor = False
        '
        'btnSENTAKU
        '
        Me.btnSENTAKU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSENTAKU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSENTAKU.Image = CType(resources.GetObject("btnSENTAKU.Image"), System.Drawing.Image)
        Me.btnSENTAKU.Location = New System.Drawing.Point(1220, 635)
        Me.btnSENTAKU.Name = "btnSENTAKU"
        Me.btnSENTAKU.Size = New System.Drawing.Size(120, 70)
        Me.btnSENTAKU.TabIndex = 4437
        Me.btnSENTAKU.UseVisualStyleBackColor = False
        '
        'lblPAGE
        '
        Me.lblPAGE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPAGE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPAGE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE.ForeColor = System.Drawing.Color.Black
        Me.lblPAGE.Location = New System.Drawing.Point(661, 101)
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Size = New System.Drawing.Size(125, 32)
        Me.lblPAGE.TabIndex = 4442
        Me.lblPAGE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.Color.LightBlue
        Me.btnDOWN.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(871, 73)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(60, 53)
        Me.btnDOWN.TabIndex = 4440
        Me.btnDOWN.Text = "▼"
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.Color.LightBlue
        Me.btnUP.Enabled = False
        Me.btnUP.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Location = New System.Drawing.Point(936, 73)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(60, 53)
        Me.btnUP.TabIndex = 4439
        Me.btnUP.Text = "▲"
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'btnKAKESET
        '
        Me.btnKAKESET.BackColor = System.Drawing.Color.LightGreen
        Me.btnKAKESET.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKESET.Location = New System.Drawing.Point(1088, 569)
        Me.btnKAKESET.Name = "btnKAKESET"
        Me.btnKAKESET.Size = New System.Drawing.Size(120, 60)
        Me.btnKAKESET.TabIndex = 4446
        Me.btnKAKESET.Text = "売掛設定"
        Me.btnKAKESET.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(1010, 61)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(340, 28)
        Me.Label32.TabIndex = 4443
        Me.Label32.Text = "検索条件"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.lblHOKEN1)
        Me.Panel2.Controls.Add(Me.lblHOKEN2)
        Me.Panel2.Controls.Add(Me.lblHOKEN3)
        Me.Panel2.Controls.Add(Me.lblHOKEN4)
        Me.Panel2.Controls.Add(Me.lblHOKEN5)
        Me.Panel2.Controls.Add(Me.lblHOKEN6)
        Me.Panel2.Controls.Add(Me.lblHOKEN7)
        Me.Panel2.Controls.Add(Me.lblHOKEN8)
        Me.Panel2.Controls.Add(Me.lblHOKEN9)
        Me.Panel2.Controls.Add(Me.lblHOKEN10)
        Me.Panel2.Controls.Add(Me.pnlMEMO10)
        Me.Panel2.Controls.Add(Me.pnlMEMO9)
        Me.Panel2.Controls.Add(Me.pnlMEMO8)
        Me.Panel2.Controls.Add(Me.pnlMEMO7)
        Me.Panel2.Controls.Add(Me.pnlMEMO6)
        Me.Panel2.Controls.Add(Me.pnlMEMO5)
        Me.Panel2.Controls.Add(Me.pnlMEMO4)
        Me.Panel2.Controls.Add(Me.pnlMEMO3)
        Me.Panel2.Controls.Add(Me.pnlMEMO2)
        Me.Panel2.Controls.Add(Me.pnlMEMO1)
        Me.Panel2.Controls.Add(Me.pnlTECYO10)
        Me.Panel2.Controls.Add(Me.pnlTECYO9)
        Me.Panel2.Controls.Add(Me.pnlTECYO8)
        Me.Panel2.Controls.Add(Me.pnlTECYO7)
        Me.Panel2.Controls.Add(Me.pnlTECYO6)
        Me.Panel2.Controls.Add(Me.pnlTECYO5)
        Me.Panel2.Controls.Add(Me.pnlTECYO4)
        Me.Panel2.Controls.Add(Me.pnlTECYO3)
        Me.Panel2.Controls.Add(Me.pnlTECYO2)
        Me.Panel2.Controls.Add(Me.pnlTECYO1)
        Me.Panel2.Controls.Add(Me.lblTTLBAR10)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lblNAMKA1)
        Me.Panel2.Controls.Add(Me.lblNAMKA2)
        Me.Panel2.Controls.Add(Me.lblNAMKA3)
        Me.Panel2.Controls.Add(Me.lblNAMKA4)
        Me.Panel2.Controls.Add(Me.lblNAMKA5)
        Me.Panel2.Controls.Add(Me.lblNAMKA6)
        Me.Panel2.Controls.Add(Me.lblNAMKA7)
        Me.Panel2.Controls.Add(Me.lblNAMKA8)
        Me.Panel2.Controls.Add(Me.lblNAMKA9)
        Me.Panel2.Controls.Add(Me.lblNAMKA10)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.lblKEIJO1)
        Me.Panel2.Controls.Add(Me.lblKEIJO2)
        Me.Panel2.Controls.Add(Me.lblKEIJO3)
        Me.Panel2.Controls.Add(Me.lblKEIJO4)
        Me.Panel2.Controls.Add(Me.lblKEIJO5)
        Me.Panel2.Controls.Add(Me.lblKEIJO6)
        Me.Panel2.Controls.Add(Me.lblKEIJO7)
        Me.Panel2.Controls.Add(Me.lblKEIJO8)
        Me.Panel2.Controls.Add(Me.lblKEIJO9)
        Me.Panel2.Controls.Add(Me.lblKEIJO10)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.lblBIKOU1)
        Me.Panel2.Controls.Add(Me.lblBIKOU2)
        Me.Panel2.Controls.Add(Me.lblBIKOU3)
        Me.Panel2.Controls.Add(Me.lblBIKOU4)
        Me.Panel2.Controls.Add(Me.lblBIKOU5)
        Me.Panel2.Controls.Add(Me.lblBIKOU6)
        Me.Panel2.Controls.Add(Me.lblBIKOU7)
        Me.Panel2.Controls.Add(Me.lblBIKOU8)
        Me.Panel2.Controls.Add(Me.lblBIKOU9)
        Me.Panel2.Controls.Add(Me.lblBIKOU10)
        Me.Panel2.Controls.Add(Me.lblSEXKB1)
        Me.Panel2.Controls.Add(Me.lblSEXKB2)
        Me.Panel2.Controls.Add(Me.lblSEXKB3)
        Me.Panel2.Controls.Add(Me.lblSEXKB4)
        Me.Panel2.Controls.Add(Me.lblSEXKB5)
        Me.Panel2.Controls.Add(Me.lblSEXKB6)
        Me.Panel2.Controls.Add(Me.lblSEXKB7)
        Me.Panel2.Controls.Add(Me.lblSEXKB8)
        Me.Panel2.Controls.Add(Me.lblSEXKB9)
        Me.Panel2.Controls.Add(Me.lblSEXKB10)
        Me.Panel2.Controls.Add(Me.lblTTLBAR01)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.lblHeaderKNO)
        Me.Panel2.Controls.Add(Me.lblUKENO1)
        Me.Panel2.Controls.Add(Me.lblKANID1)
        Me.Panel2.Controls.Add(Me.lblKANNA1)
        Me.Panel2.Controls.Add(Me.lblBADAY1)
        Me.Panel2.Controls.Add(Me.lblCYODT1)
        Me.Panel2.Controls.Add(Me.lblMISYU1)
        Me.Panel2.Controls.Add(Me.lblUKENO2)
        Me.Panel2.Controls.Add(Me.lblKANID2)
        Me.Panel2.Controls.Add(Me.lblKANNA2)
        Me.Panel2.Controls.Add(Me.lblBADAY2)
        Me.Panel2.Controls.Add(Me.lblCYODT2)
        Me.Panel2.Controls.Add(Me.lblMISYU2)
        Me.Panel2.Controls.Add(Me.lblUKENO3)
        Me.Panel2.Controls.Add(Me.lblKANID3)
        Me.Panel2.Controls.Add(Me.lblKANNA3)
        Me.Panel2.Controls.Add(Me.lblBADAY3)
        Me.Panel2.Controls.Add(Me.lblCYODT3)
        Me.Panel2.Controls.Add(Me.lblMISYU3)
        Me.Panel2.Controls.Add(Me.lblUKENO4)
        Me.Panel2.Controls.Add(Me.lblKANID4)
        Me.Panel2.Controls.Add(Me.lblKANNA4)
        Me.Panel2.Controls.Add(Me.lblBADAY4)
        Me.Panel2.Controls.Add(Me.lblCYODT4)
        Me.Panel2.Controls.Add(Me.lblMISYU4)
        Me.Panel2.Controls.Add(Me.lblUKENO5)
        Me.Panel2.Controls.Add(Me.lblKANID5)
        Me.Panel2.Controls.Add(Me.lblKANNA5)
        Me.Panel2.Controls.Add(Me.lblBADAY5)
        Me.Panel2.Controls.Add(Me.lblCYODT5)
        Me.Panel2.Controls.Add(Me.lblMISYU5)
        Me.Panel2.Controls.Add(Me.lblUKENO6)
        Me.Panel2.Controls.Add(Me.lblKANID6)
        Me.Panel2.Controls.Add(Me.lblKANNA6)
        Me.Panel2.Controls.Add(Me.lblBADAY6)
        Me.Panel2.Controls.Add(Me.lblCYODT6)
        Me.Panel2.Controls.Add(Me.lblMISYU6)
        Me.Panel2.Controls.Add(Me.lblUKENO7)
        Me.Panel2.Controls.Add(Me.lblKANID7)
        Me.Panel2.Controls.Add(Me.lblKANNA7)
        Me.Panel2.Controls.Add(Me.lblBADAY7)
        Me.Panel2.Controls.Add(Me.lblCYODT7)
        Me.Panel2.Controls.Add(Me.lblMISYU7)
        Me.Panel2.Controls.Add(Me.lblUKENO8)
        Me.Panel2.Controls.Add(Me.lblKANID8)
        Me.Panel2.Controls.Add(Me.lblKANNA8)
        Me.Panel2.Controls.Add(Me.lblBADAY8)
        Me.Panel2.Controls.Add(Me.lblCYODT8)
        Me.Panel2.Controls.Add(Me.lblMISYU8)
        Me.Panel2.Controls.Add(Me.lblUKENO9)
        Me.Panel2.Controls.Add(Me.lblKANID9)
        Me.Panel2.Controls.Add(Me.lblKANNA9)
        Me.Panel2.Controls.Add(Me.lblBADAY9)
        Me.Panel2.Controls.Add(Me.lblCYODT9)
        Me.Panel2.Controls.Add(Me.lblMISYU9)
        Me.Panel2.Controls.Add(Me.lblUKENO10)
        Me.Panel2.Controls.Add(Me.lblKANID10)
        Me.Panel2.Controls.Add(Me.lblKANNA10)
        Me.Panel2.Controls.Add(Me.lblBADAY10)
        Me.Panel2.Controls.Add(Me.lblCYODT10)
        Me.Panel2.Controls.Add(Me.lblMISYU10)
        Me.Panel2.Controls.Add(Me.lblNAMBK1)
        Me.Panel2.Controls.Add(Me.lblNAMBK2)
        Me.Panel2.Controls.Add(Me.lblNAMBK3)
        Me.Panel2.Controls.Add(Me.lblNAMBK4)
        Me.Panel2.Controls.Add(Me.lblNAMBK5)
        Me.Panel2.Controls.Add(Me.lblNAMBK6)
        Me.Panel2.Controls.Add(Me.lblNAMBK7)
        Me.Panel2.Controls.Add(Me.lblNAMBK8)
        Me.Panel2.Controls.Add(Me.lblNAMBK9)
        Me.Panel2.Controls.Add(Me.lblNAMBK10)
        Me.Panel2.Controls.Add(Me.lblKENSU1)
        Me.Panel2.Controls.Add(Me.lblKENSU2)
        Me.Panel2.Controls.Add(Me.lblKENSU3)
        Me.Panel2.Controls.Add(Me.lblKENSU4)
        Me.Panel2.Controls.Add(Me.lblKENSU5)
        Me.Panel2.Controls.Add(Me.lblKENSU6)
        Me.Panel2.Controls.Add(Me.lblKENSU7)
        Me.Panel2.Controls.Add(Me.lblKENSU8)
        Me.Panel2.Controls.Add(Me.lblKENSU9)
        Me.Panel2.Controls.Add(Me.lblKENSU20)
        Me.Panel2.Controls.Add(Me.lblTTLBAR02)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(16, 143)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 566)
        Me.Panel2.TabIndex = 4441
        '
        'lblHOKEN1
        '
        Me.lblHOKEN1.BackColor = System.Drawing.Color.White
        Me.lblHOKEN1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN1.Location = New System.Drawing.Point(412, 28)
        Me.lblHOKEN1.Name = "lblHOKEN1"
        Me.lblHOKEN1.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN1.TabIndex = 10211
        Me.lblHOKEN1.Text = "社保"
        Me.lblHOKEN1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN2
        '
        Me.lblHOKEN2.BackColor = System.Drawing.Color.White
        Me.lblHOKEN2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN2.Location = New System.Drawing.Point(412, 81)
        Me.lblHOKEN2.Name = "lblHOKEN2"
        Me.lblHOKEN2.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN2.TabIndex = 10210
        Me.lblHOKEN2.Text = "社保"
        Me.lblHOKEN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN3
        '
        Me.lblHOKEN3.BackColor = System.Drawing.Color.White
        Me.lblHOKEN3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN3.Location = New System.Drawing.Point(412, 135)
        Me.lblHOKEN3.Name = "lblHOKEN3"
        Me.lblHOKEN3.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN3.TabIndex = 10209
        Me.lblHOKEN3.Text = "社保"
        Me.lblHOKEN3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN4
        '
        Me.lblHOKEN4.BackColor = System.Drawing.Color.White
        Me.lblHOKEN4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN4.Location = New System.Drawing.Point(412, 189)
        Me.lblHOKEN4.Name = "lblHOKEN4"
        Me.lblHOKEN4.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN4.TabIndex = 10208
        Me.lblHOKEN4.Text = "社保"
        Me.lblHOKEN4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN5
        '
        Me.lblHOKEN5.BackColor = System.Drawing.Color.White
        Me.lblHOKEN5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN5.Location = New System.Drawing.Point(412, 243)
        Me.lblHOKEN5.Name = "lblHOKEN5"
        Me.lblHOKEN5.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN5.TabIndex = 10207
        Me.lblHOKEN5.Text = "社保"
        Me.lblHOKEN5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN6
        '
        Me.lblHOKEN6.BackColor = System.Drawing.Color.White
        Me.lblHOKEN6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN6.Location = New System.Drawing.Point(412, 297)
        Me.lblHOKEN6.Name = "lblHOKEN6"
        Me.lblHOKEN6.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN6.TabIndex = 10206
        Me.lblHOKEN6.Text = "社保"
        Me.lblHOKEN6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN7
        '
        Me.lblHOKEN7.BackColor = System.Drawing.Color.White
        Me.lblHOKEN7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOKEN7.Location = New System.Drawing.Point(412, 351)
        Me.lblHOKEN7.Name = "lblHOKEN7"
        Me.lblHOKEN7.Size = New System.Drawing.Size(36, 18)
        Me.lblHOKEN7.TabIndex = 10205
        Me.lblHOKEN7.Text = "社保"
        Me.lblHOKEN7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOKEN8
        '
        Me.lblHOKEN8.BackColor = System.Drawing.Color.White
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
    End Sub

End Class
