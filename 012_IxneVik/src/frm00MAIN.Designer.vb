Partial Class frm00MAIN
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm00MAIN))
        Me.lblHEAD_TOKEI = New System.Windows.Forms.Label()
        Me.timTOKEI = New System.Windows.Forms.Timer(Me.components)
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.lblHEAD_OPENAME = New System.Windows.Forms.Label()
        Me.lblUSERID = New System.Windows.Forms.Label()
        Me.lblHEAD_POSNO = New System.Windows.Forms.Label()
        Me.lblHEAD_TENPO = New System.Windows.Forms.Label()
        Me.lblHEAD_EDATE = New System.Windows.Forms.Label()
        Me.btnFKEY08 = New System.Windows.Forms.Button()
        Me.btnFKEY04 = New System.Windows.Forms.Button()
        Me.btnFKEY07 = New System.Windows.Forms.Button()
        Me.btnFKEY03 = New System.Windows.Forms.Button()
        Me.btnFKEY02 = New System.Windows.Forms.Button()
        Me.btnFKEY01 = New System.Windows.Forms.Button()
        Me.btnFKEY06 = New System.Windows.Forms.Button()
        Me.btnFKEY05 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picOSI_08 = New System.Windows.Forms.PictureBox()
        Me.picOSI_07 = New System.Windows.Forms.PictureBox()
        Me.picTANAOROSHI = New System.Windows.Forms.PictureBox()
        Me.picGLORY = New System.Windows.Forms.PictureBox()
        Me.btnBACKUP = New System.Windows.Forms.Button()
        Me.pnlOSHIRASE = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkKIDOKU = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picOSHIRASE_CLOSE = New System.Windows.Forms.PictureBox()
        Me.lvwOSHIRASE = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnDBEXPT = New System.Windows.Forms.Button()
        Me.pnlJYUYOU = New System.Windows.Forms.Panel()
        Me.lblOSHIMSG = New System.Windows.Forms.Label()
        Me.picOSI_06 = New System.Windows.Forms.PictureBox()
        Me.picOSI_05 = New System.Windows.Forms.PictureBox()
        Me.picOSI_04 = New System.Windows.Forms.PictureBox()
        Me.picOSI_03 = New System.Windows.Forms.PictureBox()
        Me.picOSHIRASE_ON = New System.Windows.Forms.PictureBox()
        Me.picOSHIRASE_OFF = New System.Windows.Forms.PictureBox()
        Me.picOSI_02 = New System.Windows.Forms.PictureBox()
        Me.picOSI_01 = New System.Windows.Forms.PictureBox()
        Me.picOSHIRASE = New System.Windows.Forms.PictureBox()
        Me.pnlGNO = New System.Windows.Forms.Panel()
        Me.txtGYOMU = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.picNOJOB = New System.Windows.Forms.PictureBox()
        Me.pnlFKEY21 = New System.Windows.Forms.Panel()
        Me.btnFKEY21 = New System.Windows.Forms.Button()
        Me.pnlFKEY20 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnFKEY20 = New System.Windows.Forms.Button()
        Me.pnlFKEY19 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFKEY19 = New System.Windows.Forms.Button()
        Me.pnlFKEY18 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFKEY18 = New System.Windows.Forms.Button()
        Me.lblCOL3 = New System.Windows.Forms.Label()
        Me.lblCOL2 = New System.Windows.Forms.Label()
        Me.lblCOL1 = New System.Windows.Forms.Label()
        Me.pnlFKEY17 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnFKEY17 = New System.Windows.Forms.Button()
        Me.pnlFKEY16 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnFKEY16 = New System.Windows.Forms.Button()
        Me.pnlFKEY15 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnFKEY15 = New System.Windows.Forms.Button()
        Me.pnlFKEY14 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnFKEY14 = New System.Windows.Forms.Button()
        Me.pnlFKEY13 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnFKEY13 = New System.Windows.Forms.Button()
        Me.pnlFKEY12 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnFKEY12 = New System.Windows.Forms.Button()
        Me.pnlFKEY10 = New System.Windows.Forms.Panel()
        Me.lblNO10 = New System.Windows.Forms.Label()
        Me.btnFKEY10 = New System.Windows.Forms.Button()
        Me.pnlFKEY09 = New System.Windows.Forms.Panel()
        Me.lblNO9 = New System.Windows.Forms.Label()
        Me.btnFKEY09 = New System.Windows.Forms.Button()
        Me.pnlFKEY11 = New System.Windows.Forms.Panel()
        Me.lblNO11 = New System.Windows.Forms.Label()
        Me.btnFKEY11 = New System.Windows.Forms.Button()
        Me.pnlESC = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnESC = New System.Windows.Forms.Button()
        Me.pnlFKEY08 = New System.Windows.Forms.Panel()
        Me.lblNO8 = New System.Windows.Forms.Label()
        Me.pnlFKEY07 = New System.Windows.Forms.Panel()
        Me.lblNO7 = New System.Windows.Forms.Label()
        Me.pnlFKEY06 = New System.Windows.Forms.Panel()
        Me.lblNO6 = New System.Windows.Forms.Label()
        Me.pnlFKEY05 = New System.Windows.Forms.Panel()
        Me.lblNO5 = New System.Windows.Forms.Label()
        Me.pnlFKEY01 = New System.Windows.Forms.Panel()
        Me.lblNO1 = New System.Windows.Forms.Label()
        Me.pnlFKEY02 = New System.Windows.Forms.Panel()
        Me.lblNO2 = New System.Windows.Forms.Label()
        Me.pnlFKEY03 = New System.Windows.Forms.Panel()
        Me.lblNO3 = New System.Windows.Forms.Label()
        Me.pnlFKEY04 = New System.Windows.Forms.Panel()
        Me.lblNO4 = New System.Windows.Forms.Label()
        Me.picIMG01 = New System.Windows.Forms.PictureBox()
        Me.picREPORT = New System.Windows.Forms.PictureBox()
        Me.picIMG05 = New System.Windows.Forms.PictureBox()
        Me.picARIDAKA = New System.Windows.Forms.PictureBox()
        Me.picSEISAN = New System.Windows.Forms.PictureBox()
        Me.picREPORT2 = New System.Windows.Forms.PictureBox()
        Me.picNYUKIN = New System.Windows.Forms.PictureBox()
        Me.picIMG02 = New System.Windows.Forms.PictureBox()
        Me.picTERMINAL = New System.Windows.Forms.PictureBox()
        Me.picKIKI = New System.Windows.Forms.PictureBox()
        Me.picIMG03 = New System.Windows.Forms.PictureBox()
        Me.picJOURNAL = New System.Windows.Forms.PictureBox()
        Me.picLOGOFF = New System.Windows.Forms.PictureBox()
        Me.picIMG08 = New System.Windows.Forms.PictureBox()
        Me.picIMG09 = New System.Windows.Forms.PictureBox()
        Me.picSETTEI = New System.Windows.Forms.PictureBox()
        Me.picBACK = New System.Windows.Forms.PictureBox()
        Me.picPOWER = New System.Windows.Forms.PictureBox()
        Me.picREBOOT = New System.Windows.Forms.PictureBox()
        Me.picPGEND = New System.Windows.Forms.PictureBox()
        Me.picLOGIN = New System.Windows.Forms.PictureBox()
        Me.picGOMIBAKO = New System.Windows.Forms.PictureBox()
        Me.picEND = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblSVRPARA = New System.Windows.Forms.Label()
        Me.lblCORP = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlTRIAL = New System.Windows.Forms.Panel()
        Me.lblTRIAL = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.picGLYON = New System.Windows.Forms.PictureBox()
        Me.pnlKOGUCHI = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblMENU_TITLE = New System.Windows.Forms.Label()
        Me.lblMENU_TITLE2 = New System.Windows.Forms.Label()
        Me.pnlKAISETSU = New System.Windows.Forms.Panel()
        Me.lblKAISETSU_MSG1 = New System.Windows.Forms.Label()
        Me.lblKAISETSU_MSG2 = New System.Windows.Forms.Label()
        Me.lblKAISETSU = New System.Windows.Forms.Label()
        Me.picOPEMANI = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.picCSV = New System.Windows.Forms.PictureBox()
        Me.picTeamViewer = New System.Windows.Forms.PictureBox()
        Me.lblPCNAME = New System.Windows.Forms.Label()
        Me.lblKAKO_MISYU = New System.Windows.Forms.Label()
        Me.pnlRECOVERY = New System.Windows.Forms.Panel()
        Me.btnRECOVERY = New System.Windows.Forms.Button()
        Me.pnlSYSPARA = New System.Windows.Forms.Panel()
        Me.btnSYSPARA = New System.Windows.Forms.Button()
        Me.pnlUPLOAD = New System.Windows.Forms.Panel()
        Me.btnUPLOAD = New System.Windows.Forms.Button()
        Me.picDIVPRT = New System.Windows.Forms.PictureBox()
        Me.picCONTROL = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timNSIPS = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblPRITSU = New System.Windows.Forms.Label()
        Me.lblVERSION = New System.Windows.Forms.Label()
        Me.timEND = New System.Windows.Forms.Timer(Me.components)
        Me.timACCESS = New System.Windows.Forms.Timer(Me.components)
        Me.picHACYU = New System.Windows.Forms.PictureBox()
        Me.lblCHECK = New System.Windows.Forms.Label()
        Me.lblMSTUP = New System.Windows.Forms.Label()
        Me.lblCHAIN = New System.Windows.Forms.Label()
        Me.lblOFFLINE = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblDLKBN = New System.Windows.Forms.Label()
        Me.lblKAISETSU_NO = New System.Windows.Forms.Label()
        Me.timDBERR = New System.Windows.Forms.Timer(Me.components)
        Me.timOFFLINE = New System.Windows.Forms.Timer(Me.components)
        Me.timSUBPOS = New System.Windows.Forms.Timer(Me.components)
        Me.lblNSIPS_OFFLINE = New System.Windows.Forms.Label()
        Me.lblGYOTAI = New System.Windows.Forms.Label()
        Me.picEPARK = New System.Windows.Forms.PictureBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.timBackgroundWorker = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picOSI_08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSI_07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTANAOROSHI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGLORY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOSHIRASE.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.picOSHIRASE_CLOSE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJYUYOU.SuspendLayout()
        CType(Me.picOSI_06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSI_05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSI_04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSI_03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSHIRASE_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSHIRASE_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSI_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSI_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOSHIRASE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGNO.SuspendLayout()
        CType(Me.picNOJOB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFKEY21.SuspendLayout()
        Me.pnlFKEY20.SuspendLayout()
        Me.pnlFKEY19.SuspendLayout()
        Me.pnlFKEY18.SuspendLayout()
        Me.pnlFKEY17.SuspendLayout()
        Me.pnlFKEY16.SuspendLayout()
        Me.pnlFKEY15.SuspendLayout()
        Me.pnlFKEY14.SuspendLayout()
        Me.pnlFKEY13.SuspendLayout()
        Me.pnlFKEY12.SuspendLayout()
        Me.pnlFKEY10.SuspendLayout()
        Me.pnlFKEY09.SuspendLayout()
        Me.pnlFKEY11.SuspendLayout()
        Me.pnlESC.SuspendLayout()
        Me.pnlFKEY08.SuspendLayout()
        Me.pnlFKEY07.SuspendLayout()
        Me.pnlFKEY06.SuspendLayout()
        Me.pnlFKEY05.SuspendLayout()
        Me.pnlFKEY01.SuspendLayout()
        Me.pnlFKEY02.SuspendLayout()
        Me.pnlFKEY03.SuspendLayout()
        Me.pnlFKEY04.SuspendLayout()
        CType(Me.picIMG01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREPORT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIMG05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picARIDAKA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSEISAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREPORT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNYUKIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIMG02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTERMINAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKIKI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIMG03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJOURNAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLOGOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIMG08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIMG09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSETTEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBACK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPOWER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picREBOOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPGEND, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLOGIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGOMIBAKO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEND, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlTRIAL.SuspendLayout()
        CType(Me.picGLYON, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKOGUCHI.SuspendLayout()
        Me.pnlKAISETSU.SuspendLayout()
        CType(Me.picOPEMANI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.picCSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRECOVERY.SuspendLayout()
        Me.pnlSYSPARA.SuspendLayout()
        Me.pnlUPLOAD.SuspendLayout()
        CType(Me.picDIVPRT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCONTROL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHACYU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEPARK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHEAD_TOKEI
        '
        Me.lblHEAD_TOKEI.BackColor = System.Drawing.Color.White
        Me.lblHEAD_TOKEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD_TOKEI.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD_TOKEI.Location = New System.Drawing.Point(838, 4)
        Me.lblHEAD_TOKEI.Name = "lblHEAD_TOKEI"
        Me.lblHEAD_TOKEI.Size = New System.Drawing.Size(160, 18)
        Me.lblHEAD_TOKEI.TabIndex = 3828
        Me.lblHEAD_TOKEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timTOKEI
        '
        Me.timTOKEI.Interval = 1000
        '
        'timSTART
        '
        Me.timSTART.Interval = 1000
        '
        'lblHEAD_OPENAME
        '
        Me.lblHEAD_OPENAME.BackColor = System.Drawing.Color.White
        Me.lblHEAD_OPENAME.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD_OPENAME.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD_OPENAME.Location = New System.Drawing.Point(838, 28)
        Me.lblHEAD_OPENAME.Name = "lblHEAD_OPENAME"
        Me.lblHEAD_OPENAME.Size = New System.Drawing.Size(160, 18)
        Me.lblHEAD_OPENAME.TabIndex = 4011
        Me.lblHEAD_OPENAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUSERID
        '
        Me.lblUSERID.BackColor = System.Drawing.Color.Transparent
        Me.lblUSERID.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUSERID.ForeColor = System.Drawing.Color.Black
        Me.lblUSERID.Location = New System.Drawing.Point(583, 28)
        Me.lblUSERID.Name = "lblUSERID"
        Me.lblUSERID.Size = New System.Drawing.Size(121, 17)
        Me.lblUSERID.TabIndex = 4018
        Me.lblUSERID.Text = "USERID : "
        Me.lblUSERID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEAD_POSNO
        '
        Me.lblHEAD_POSNO.BackColor = System.Drawing.Color.Transparent
        Me.lblHEAD_POSNO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD_POSNO.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD_POSNO.Location = New System.Drawing.Point(649, 4)
        Me.lblHEAD_POSNO.Name = "lblHEAD_POSNO"
        Me.lblHEAD_POSNO.Size = New System.Drawing.Size(55, 17)
        Me.lblHEAD_POSNO.TabIndex = 3888
        Me.lblHEAD_POSNO.Text = "ーーー"
        Me.lblHEAD_POSNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEAD_TENPO
        '
        Me.lblHEAD_TENPO.BackColor = System.Drawing.Color.Transparent
        Me.lblHEAD_TENPO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD_TENPO.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD_TENPO.Location = New System.Drawing.Point(403, 4)
        Me.lblHEAD_TENPO.Name = "lblHEAD_TENPO"
        Me.lblHEAD_TENPO.Size = New System.Drawing.Size(155, 17)
        Me.lblHEAD_TENPO.TabIndex = 3890
        Me.lblHEAD_TENPO.Text = "ーーー"
        Me.lblHEAD_TENPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEAD_EDATE
        '
        Me.lblHEAD_EDATE.BackColor = System.Drawing.Color.White
        Me.lblHEAD_EDATE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD_EDATE.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD_EDATE.Location = New System.Drawing.Point(403, 28)
        Me.lblHEAD_EDATE.Name = "lblHEAD_EDATE"
        Me.lblHEAD_EDATE.Size = New System.Drawing.Size(140, 17)
        Me.lblHEAD_EDATE.TabIndex = 4015
        Me.lblHEAD_EDATE.Text = "ーーー"
        Me.lblHEAD_EDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFKEY08
        '
        Me.btnFKEY08.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY08.Image = CType(resources.GetObject("btnFKEY08.Image"), System.Drawing.Image)
        Me.btnFKEY08.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY08.Name = "btnFKEY08"
        Me.btnFKEY08.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY08.TabIndex = 3884
        Me.btnFKEY08.Text = "月間実績帳票"
        Me.btnFKEY08.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY08.UseVisualStyleBackColor = False
        '
        'btnFKEY04
        '
        Me.btnFKEY04.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY04.Image = CType(resources.GetObject("btnFKEY04.Image"), System.Drawing.Image)
        Me.btnFKEY04.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY04.Name = "btnFKEY04"
        Me.btnFKEY04.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY04.TabIndex = 3885
        Me.btnFKEY04.Text = "日報・仕訳"
        Me.btnFKEY04.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY04.UseVisualStyleBackColor = False
        '
        'btnFKEY07
        '
        Me.btnFKEY07.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY07.Image = CType(resources.GetObject("btnFKEY07.Image"), System.Drawing.Image)
        Me.btnFKEY07.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY07.Name = "btnFKEY07"
        Me.btnFKEY07.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY07.TabIndex = 3888
        Me.btnFKEY07.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY07.UseVisualStyleBackColor = False
        '
        'btnFKEY03
        '
        Me.btnFKEY03.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY03.Image = CType(resources.GetObject("btnFKEY03.Image"), System.Drawing.Image)
        Me.btnFKEY03.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY03.Name = "btnFKEY03"
        Me.btnFKEY03.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY03.TabIndex = 3889
        Me.btnFKEY03.Text = "仕入・月末在庫"
        Me.btnFKEY03.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY03.UseVisualStyleBackColor = False
        '
        'btnFKEY02
        '
        Me.btnFKEY02.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY02.Image = CType(resources.GetObject("btnFKEY02.Image"), System.Drawing.Image)
        Me.btnFKEY02.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY02.Name = "btnFKEY02"
        Me.btnFKEY02.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY02.TabIndex = 3891
        Me.btnFKEY02.Text = "レジ点検・精算"
        Me.btnFKEY02.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY02.UseVisualStyleBackColor = False
        '
        'btnFKEY01
        '
        Me.btnFKEY01.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY01.Image = CType(resources.GetObject("btnFKEY01.Image"), System.Drawing.Image)
        Me.btnFKEY01.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY01.Name = "btnFKEY01"
        Me.btnFKEY01.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY01.TabIndex = 3893
        Me.btnFKEY01.Text = "レジ登録"
        Me.btnFKEY01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY01.UseVisualStyleBackColor = False
        '
        'btnFKEY06
        '
        Me.btnFKEY06.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY06.Image = CType(resources.GetObject("btnFKEY06.Image"), System.Drawing.Image)
        Me.btnFKEY06.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY06.Name = "btnFKEY06"
        Me.btnFKEY06.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY06.TabIndex = 3892
        Me.btnFKEY06.Text = "小口現金"
        Me.btnFKEY06.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY06.UseVisualStyleBackColor = False
        '
        'btnFKEY05
        '
        Me.btnFKEY05.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY05.Image = CType(resources.GetObject("btnFKEY05.Image"), System.Drawing.Image)
        Me.btnFKEY05.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY05.Name = "btnFKEY05"
        Me.btnFKEY05.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY05.TabIndex = 3894
        Me.btnFKEY05.Text = "売掛管理"
        Me.btnFKEY05.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY05.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(580, 400)
        Me.PictureBox4.TabIndex = 4124
        Me.PictureBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Panel1.Controls.Add(Me.picOSI_08)
        Me.Panel1.Controls.Add(Me.picOSI_07)
        Me.Panel1.Controls.Add(Me.picTANAOROSHI)
        Me.Panel1.Controls.Add(Me.picGLORY)
        Me.Panel1.Controls.Add(Me.btnBACKUP)
        Me.Panel1.Controls.Add(Me.pnlOSHIRASE)
        Me.Panel1.Controls.Add(Me.btnDBEXPT)
        Me.Panel1.Controls.Add(Me.pnlJYUYOU)
        Me.Panel1.Controls.Add(Me.picOSI_06)
        Me.Panel1.Controls.Add(Me.picOSI_05)
        Me.Panel1.Controls.Add(Me.picOSI_04)
        Me.Panel1.Controls.Add(Me.picOSI_03)
        Me.Panel1.Controls.Add(Me.picOSHIRASE_ON)
        Me.Panel1.Controls.Add(Me.picOSHIRASE_OFF)
        Me.Panel1.Controls.Add(Me.picOSI_02)
        Me.Panel1.Controls.Add(Me.picOSI_01)
        Me.Panel1.Controls.Add(Me.picOSHIRASE)
        Me.Panel1.Controls.Add(Me.pnlGNO)
        Me.Panel1.Controls.Add(Me.picNOJOB)
        Me.Panel1.Controls.Add(Me.pnlFKEY21)
        Me.Panel1.Controls.Add(Me.pnlFKEY20)
        Me.Panel1.Controls.Add(Me.pnlFKEY19)
        Me.Panel1.Controls.Add(Me.pnlFKEY18)
        Me.Panel1.Controls.Add(Me.lblCOL3)
        Me.Panel1.Controls.Add(Me.lblCOL2)
        Me.Panel1.Controls.Add(Me.lblCOL1)
        Me.Panel1.Controls.Add(Me.pnlFKEY17)
        Me.Panel1.Controls.Add(Me.pnlFKEY16)
        Me.Panel1.Controls.Add(Me.pnlFKEY15)
        Me.Panel1.Controls.Add(Me.pnlFKEY14)
        Me.Panel1.Controls.Add(Me.pnlFKEY13)
        Me.Panel1.Controls.Add(Me.pnlFKEY12)
        Me.Panel1.Controls.Add(Me.pnlFKEY10)
        Me.Panel1.Controls.Add(Me.pnlFKEY09)
        Me.Panel1.Controls.Add(Me.pnlFKEY11)
        Me.Panel1.Controls.Add(Me.pnlESC)
        Me.Panel1.Controls.Add(Me.pnlFKEY08)
        Me.Panel1.Controls.Add(Me.pnlFKEY07)
        Me.Panel1.Controls.Add(Me.pnlFKEY06)
        Me.Panel1.Controls.Add(Me.pnlFKEY05)
        Me.Panel1.Controls.Add(Me.pnlFKEY01)
        Me.Panel1.Controls.Add(Me.pnlFKEY02)
        Me.Panel1.Controls.Add(Me.pnlFKEY03)
        Me.Panel1.Controls.Add(Me.pnlFKEY04)
        Me.Panel1.Controls.Add(Me.picIMG01)
        Me.Panel1.Controls.Add(Me.picREPORT)
        Me.Panel1.Controls.Add(Me.picIMG05)
        Me.Panel1.Controls.Add(Me.picARIDAKA)
        Me.Panel1.Controls.Add(Me.picSEISAN)
        Me.Panel1.Controls.Add(Me.picREPORT2)
        Me.Panel1.Controls.Add(Me.picNYUKIN)
        Me.Panel1.Controls.Add(Me.picIMG02)
        Me.Panel1.Controls.Add(Me.picTERMINAL)
        Me.Panel1.Controls.Add(Me.picKIKI)
        Me.Panel1.Controls.Add(Me.picIMG03)
        Me.Panel1.Controls.Add(Me.picJOURNAL)
        Me.Panel1.Controls.Add(Me.picLOGOFF)
        Me.Panel1.Controls.Add(Me.picIMG08)
        Me.Panel1.Controls.Add(Me.picIMG09)
        Me.Panel1.Controls.Add(Me.picSETTEI)
        Me.Panel1.Controls.Add(Me.picBACK)
        Me.Panel1.Controls.Add(Me.picPOWER)
        Me.Panel1.Controls.Add(Me.picREBOOT)
        Me.Panel1.Controls.Add(Me.picPGEND)
        Me.Panel1.Controls.Add(Me.picLOGIN)
        Me.Panel1.Controls.Add(Me.picGOMIBAKO)
        Me.Panel1.Controls.Add(Me.picEND)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.picOPEMANI)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.picCSV)
        Me.Panel1.Controls.Add(Me.picTeamViewer)
        Me.Panel1.Controls.Add(Me.lblPCNAME)
        Me.Panel1.Controls.Add(Me.lblKAKO_MISYU)
        Me.Panel1.Controls.Add(Me.pnlRECOVERY)
        Me.Panel1.Controls.Add(Me.pnlSYSPARA)
        Me.Panel1.Controls.Add(Me.pnlUPLOAD)
        Me.Panel1.Controls.Add(Me.picDIVPRT)
        Me.Panel1.Controls.Add(Me.picCONTROL)
        Me.Panel1.Location = New System.Drawing.Point(7, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1352, 679)
        Me.Panel1.TabIndex = 4125
        '
        'picOSI_08
        '
        Me.picOSI_08.Image = CType(resources.GetObject("picOSI_08.Image"), System.Drawing.Image)
        Me.picOSI_08.Location = New System.Drawing.Point(1032, 83)
        Me.picOSI_08.Name = "picOSI_08"
        Me.picOSI_08.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_08.TabIndex = 4417
        Me.picOSI_08.TabStop = False
        Me.picOSI_08.Visible = False
        '
        'picOSI_07
        '
        Me.picOSI_07.Image = CType(resources.GetObject("picOSI_07.Image"), System.Drawing.Image)
        Me.picOSI_07.Location = New System.Drawing.Point(996, 83)
        Me.picOSI_07.Name = "picOSI_07"
        Me.picOSI_07.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_07.TabIndex = 4416
        Me.picOSI_07.TabStop = False
        Me.picOSI_07.Visible = False
        '
        'picTANAOROSHI
        '
        Me.picTANAOROSHI.Image = CType(resources.GetObject("picTANAOROSHI.Image"), System.Drawing.Image)
        Me.picTANAOROSHI.InitialImage = Nothing
        Me.picTANAOROSHI.Location = New System.Drawing.Point(1301, 365)
        Me.picTANAOROSHI.Name = "picTANAOROSHI"
        Me.picTANAOROSHI.Size = New System.Drawing.Size(80, 60)
        Me.picTANAOROSHI.TabIndex = 4415
        Me.picTANAOROSHI.TabStop = False
        Me.picTANAOROSHI.Visible = False
        '
        'picGLORY
        '
        Me.picGLORY.Image = CType(resources.GetObject("picGLORY.Image"), System.Drawing.Image)
        Me.picGLORY.InitialImage = Nothing
        Me.picGLORY.Location = New System.Drawing.Point(1301, 200)
        Me.picGLORY.Name = "picGLORY"
        Me.picGLORY.Size = New System.Drawing.Size(80, 60)
        Me.picGLORY.TabIndex = 4413
        Me.picGLORY.TabStop = False
        Me.picGLORY.Visible = False
        '
        'btnBACKUP
        '
        Me.btnBACKUP.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnBACKUP.ForeColor = System.Drawing.Color.White
        Me.btnBACKUP.Location = New System.Drawing.Point(62, 584)
        Me.btnBACKUP.Name = "btnBACKUP"
        Me.btnBACKUP.Size = New System.Drawing.Size(76, 24)
        Me.btnBACKUP.TabIndex = 4411
        Me.btnBACKUP.Text = "DB Backup"
        Me.btnBACKUP.UseVisualStyleBackColor = False
        Me.btnBACKUP.Visible = False
        '
        'pnlOSHIRASE
        '
        Me.pnlOSHIRASE.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlOSHIRASE.Controls.Add(Me.Panel6)
        Me.pnlOSHIRASE.Controls.Add(Me.Label15)
        Me.pnlOSHIRASE.Controls.Add(Me.picOSHIRASE_CLOSE)
        Me.pnlOSHIRASE.Controls.Add(Me.lvwOSHIRASE)
        Me.pnlOSHIRASE.Location = New System.Drawing.Point(637, 136)
        Me.pnlOSHIRASE.Name = "pnlOSHIRASE"
        Me.pnlOSHIRASE.Size = New System.Drawing.Size(590, 450)
        Me.pnlOSHIRASE.TabIndex = 4351
        Me.pnlOSHIRASE.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.chkKIDOKU)
        Me.Panel6.Location = New System.Drawing.Point(11, 416)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(312, 28)
        Me.Panel6.TabIndex = 4355
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(9, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(190, 23)
        Me.Label17.TabIndex = 4354
        Me.Label17.Text = "既読の「お知らせ」の表示"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkKIDOKU
        '
        Me.chkKIDOKU.AutoSize = True
        Me.chkKIDOKU.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKIDOKU.ForeColor = System.Drawing.Color.White
        Me.chkKIDOKU.Location = New System.Drawing.Point(221, 1)
        Me.chkKIDOKU.Name = "chkKIDOKU"
        Me.chkKIDOKU.Size = New System.Drawing.Size(67, 24)
        Me.chkKIDOKU.TabIndex = 4353
        Me.chkKIDOKU.Text = "しない"
        Me.chkKIDOKU.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(10, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 24)
        Me.Label15.TabIndex = 4352
        Me.Label15.Text = "お知らせ掲示板"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picOSHIRASE_CLOSE
        '
        Me.picOSHIRASE_CLOSE.Image = CType(resources.GetObject("picOSHIRASE_CLOSE.Image"), System.Drawing.Image)
        Me.picOSHIRASE_CLOSE.Location = New System.Drawing.Point(552, 4)
        Me.picOSHIRASE_CLOSE.Name = "picOSHIRASE_CLOSE"
        Me.picOSHIRASE_CLOSE.Size = New System.Drawing.Size(31, 22)
        Me.picOSHIRASE_CLOSE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSHIRASE_CLOSE.TabIndex = 4351
        Me.picOSHIRASE_CLOSE.TabStop = False
        '
        'lvwOSHIRASE
        '
        Me.lvwOSHIRASE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwOSHIRASE.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader12, Me.ColumnHeader11})
        Me.lvwOSHIRASE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwOSHIRASE.FullRowSelect = True
        Me.lvwOSHIRASE.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwOSHIRASE.HideSelection = False
        Me.lvwOSHIRASE.Location = New System.Drawing.Point(3, 29)
        Me.lvwOSHIRASE.MultiSelect = False
        Me.lvwOSHIRASE.Name = "lvwOSHIRASE"
        Me.lvwOSHIRASE.Size = New System.Drawing.Size(583, 369)
        Me.lvwOSHIRASE.TabIndex = 4350
        Me.lvwOSHIRASE.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ICON"
        Me.ColumnHeader2.Width = 42
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "TITLE"
        Me.ColumnHeader12.Width = 423
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "DATE"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 100
        '
        'btnDBEXPT
        '
        Me.btnDBEXPT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnDBEXPT.ForeColor = System.Drawing.Color.White
        Me.btnDBEXPT.Location = New System.Drawing.Point(62, 560)
        Me.btnDBEXPT.Name = "btnDBEXPT"
        Me.btnDBEXPT.Size = New System.Drawing.Size(76, 24)
        Me.btnDBEXPT.TabIndex = 4409
        Me.btnDBEXPT.Text = "mdb Export"
        Me.btnDBEXPT.UseVisualStyleBackColor = False
        Me.btnDBEXPT.Visible = False
        '
        'pnlJYUYOU
        '
        Me.pnlJYUYOU.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.pnlJYUYOU.Controls.Add(Me.lblOSHIMSG)
        Me.pnlJYUYOU.Location = New System.Drawing.Point(781, 514)
        Me.pnlJYUYOU.Name = "pnlJYUYOU"
        Me.pnlJYUYOU.Size = New System.Drawing.Size(372, 40)
        Me.pnlJYUYOU.TabIndex = 4361
        Me.pnlJYUYOU.Visible = False
        '
        'lblOSHIMSG
        '
        Me.lblOSHIMSG.AutoSize = True
        Me.lblOSHIMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblOSHIMSG.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOSHIMSG.ForeColor = System.Drawing.Color.Transparent
        Me.lblOSHIMSG.Location = New System.Drawing.Point(16, 7)
        Me.lblOSHIMSG.Name = "lblOSHIMSG"
        Me.lblOSHIMSG.Size = New System.Drawing.Size(343, 27)
        Me.lblOSHIMSG.TabIndex = 3843
        Me.lblOSHIMSG.Text = "重要なお知らせがあります" & Global.Microsoft.VisualBasic.ChrW(12288) & "➡"
        Me.lblOSHIMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picOSI_06
        '
        Me.picOSI_06.Image = CType(resources.GetObject("picOSI_06.Image"), System.Drawing.Image)
        Me.picOSI_06.Location = New System.Drawing.Point(960, 83)
        Me.picOSI_06.Name = "picOSI_06"
        Me.picOSI_06.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_06.TabIndex = 4360
        Me.picOSI_06.TabStop = False
        Me.picOSI_06.Visible = False
        '
        'picOSI_05
        '
        Me.picOSI_05.Image = CType(resources.GetObject("picOSI_05.Image"), System.Drawing.Image)
        Me.picOSI_05.Location = New System.Drawing.Point(924, 83)
        Me.picOSI_05.Name = "picOSI_05"
        Me.picOSI_05.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_05.TabIndex = 4359
        Me.picOSI_05.TabStop = False
        Me.picOSI_05.Visible = False
        '
        'picOSI_04
        '
        Me.picOSI_04.Image = CType(resources.GetObject("picOSI_04.Image"), System.Drawing.Image)
        Me.picOSI_04.Location = New System.Drawing.Point(886, 83)
        Me.picOSI_04.Name = "picOSI_04"
        Me.picOSI_04.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_04.TabIndex = 4358
        Me.picOSI_04.TabStop = False
        Me.picOSI_04.Visible = False
        '
        'picOSI_03
        '
        Me.picOSI_03.Image = CType(resources.GetObject("picOSI_03.Image"), System.Drawing.Image)
        Me.picOSI_03.Location = New System.Drawing.Point(850, 83)
        Me.picOSI_03.Name = "picOSI_03"
        Me.picOSI_03.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_03.TabIndex = 4357
        Me.picOSI_03.TabStop = False
        Me.picOSI_03.Visible = False
        '
        'picOSHIRASE_ON
        '
        Me.picOSHIRASE_ON.Image = CType(resources.GetObject("picOSHIRASE_ON.Image"), System.Drawing.Image)
        Me.picOSHIRASE_ON.Location = New System.Drawing.Point(1312, 318)
        Me.picOSHIRASE_ON.Name = "picOSHIRASE_ON"
        Me.picOSHIRASE_ON.Size = New System.Drawing.Size(120, 38)
        Me.picOSHIRASE_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSHIRASE_ON.TabIndex = 4356
        Me.picOSHIRASE_ON.TabStop = False
        Me.picOSHIRASE_ON.Visible = False
        '
        'picOSHIRASE_OFF
        '
        Me.picOSHIRASE_OFF.Image = CType(resources.GetObject("picOSHIRASE_OFF.Image"), System.Drawing.Image)
        Me.picOSHIRASE_OFF.Location = New System.Drawing.Point(1312, 274)
        Me.picOSHIRASE_OFF.Name = "picOSHIRASE_OFF"
        Me.picOSHIRASE_OFF.Size = New System.Drawing.Size(120, 38)
        Me.picOSHIRASE_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSHIRASE_OFF.TabIndex = 4355
        Me.picOSHIRASE_OFF.TabStop = False
        Me.picOSHIRASE_OFF.Visible = False
        '
        'picOSI_02
        '
        Me.picOSI_02.Image = CType(resources.GetObject("picOSI_02.Image"), System.Drawing.Image)
        Me.picOSI_02.Location = New System.Drawing.Point(812, 83)
        Me.picOSI_02.Name = "picOSI_02"
        Me.picOSI_02.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_02.TabIndex = 4354
        Me.picOSI_02.TabStop = False
        Me.picOSI_02.Visible = False
        '
        'picOSI_01
        '
        Me.picOSI_01.Image = CType(resources.GetObject("picOSI_01.Image"), System.Drawing.Image)
        Me.picOSI_01.Location = New System.Drawing.Point(776, 83)
        Me.picOSI_01.Name = "picOSI_01"
        Me.picOSI_01.Size = New System.Drawing.Size(32, 40)
        Me.picOSI_01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSI_01.TabIndex = 4352
        Me.picOSI_01.TabStop = False
        Me.picOSI_01.Visible = False
        '
        'picOSHIRASE
        '
        Me.picOSHIRASE.Image = CType(resources.GetObject("picOSHIRASE.Image"), System.Drawing.Image)
        Me.picOSHIRASE.Location = New System.Drawing.Point(1158, 515)
        Me.picOSHIRASE.Name = "picOSHIRASE"
        Me.picOSHIRASE.Size = New System.Drawing.Size(120, 38)
        Me.picOSHIRASE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOSHIRASE.TabIndex = 4177
        Me.picOSHIRASE.TabStop = False
        Me.picOSHIRASE.Visible = False
        '
        'pnlGNO
        '
        Me.pnlGNO.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlGNO.Controls.Add(Me.txtGYOMU)
        Me.pnlGNO.Controls.Add(Me.Label14)
        Me.pnlGNO.Location = New System.Drawing.Point(63, 516)
        Me.pnlGNO.Name = "pnlGNO"
        Me.pnlGNO.Size = New System.Drawing.Size(129, 42)
        Me.pnlGNO.TabIndex = 4156
        '
        'txtGYOMU
        '
        Me.txtGYOMU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGYOMU.Location = New System.Drawing.Point(78, 3)
        Me.txtGYOMU.MaxLength = 2
        Me.txtGYOMU.Name = "txtGYOMU"
        Me.txtGYOMU.Size = New System.Drawing.Size(48, 36)
        Me.txtGYOMU.TabIndex = 0
        Me.txtGYOMU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 35)
        Me.Label14.TabIndex = 4177
        Me.Label14.Text = "業務No"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picNOJOB
        '
        Me.picNOJOB.Image = CType(resources.GetObject("picNOJOB.Image"), System.Drawing.Image)
        Me.picNOJOB.Location = New System.Drawing.Point(1, 636)
        Me.picNOJOB.Name = "picNOJOB"
        Me.picNOJOB.Size = New System.Drawing.Size(43, 60)
        Me.picNOJOB.TabIndex = 4043
        Me.picNOJOB.TabStop = False
        Me.picNOJOB.Visible = False
        '
        'pnlFKEY21
        '
        Me.pnlFKEY21.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY21.Controls.Add(Me.btnFKEY21)
        Me.pnlFKEY21.Location = New System.Drawing.Point(1246, 532)
        Me.pnlFKEY21.Name = "pnlFKEY21"
        Me.pnlFKEY21.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY21.TabIndex = 4176
        Me.pnlFKEY21.Visible = False
        '
        'btnFKEY21
        '
        Me.btnFKEY21.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY21.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY21.Image = CType(resources.GetObject("btnFKEY21.Image"), System.Drawing.Image)
        Me.btnFKEY21.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY21.Name = "btnFKEY21"
        Me.btnFKEY21.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY21.TabIndex = 3888
        Me.btnFKEY21.Text = "端末設定"
        Me.btnFKEY21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY21.UseVisualStyleBackColor = False
        '
        'pnlFKEY20
        '
        Me.pnlFKEY20.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY20.Controls.Add(Me.Label13)
        Me.pnlFKEY20.Controls.Add(Me.btnFKEY20)
        Me.pnlFKEY20.Location = New System.Drawing.Point(1114, 532)
        Me.pnlFKEY20.Name = "pnlFKEY20"
        Me.pnlFKEY20.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY20.TabIndex = 4175
        Me.pnlFKEY20.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(6, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 20)
        Me.Label13.TabIndex = 4033
        Me.Label13.Text = "F20"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY20
        '
        Me.btnFKEY20.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY20.Image = CType(resources.GetObject("btnFKEY20.Image"), System.Drawing.Image)
        Me.btnFKEY20.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY20.Name = "btnFKEY20"
        Me.btnFKEY20.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY20.TabIndex = 3888
        Me.btnFKEY20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY20.UseVisualStyleBackColor = False
        '
        'pnlFKEY19
        '
        Me.pnlFKEY19.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY19.Controls.Add(Me.Label6)
        Me.pnlFKEY19.Controls.Add(Me.btnFKEY19)
        Me.pnlFKEY19.Location = New System.Drawing.Point(983, 514)
        Me.pnlFKEY19.Name = "pnlFKEY19"
        Me.pnlFKEY19.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY19.TabIndex = 4174
        Me.pnlFKEY19.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 20)
        Me.Label6.TabIndex = 4033
        Me.Label6.Text = "F19"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY19
        '
        Me.btnFKEY19.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY19.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY19.Image = CType(resources.GetObject("btnFKEY19.Image"), System.Drawing.Image)
        Me.btnFKEY19.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY19.Name = "btnFKEY19"
        Me.btnFKEY19.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY19.TabIndex = 3888
        Me.btnFKEY19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY19.UseVisualStyleBackColor = False
        '
        'pnlFKEY18
        '
        Me.pnlFKEY18.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY18.Controls.Add(Me.Label3)
        Me.pnlFKEY18.Controls.Add(Me.btnFKEY18)
        Me.pnlFKEY18.Location = New System.Drawing.Point(851, 514)
        Me.pnlFKEY18.Name = "pnlFKEY18"
        Me.pnlFKEY18.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY18.TabIndex = 4170
        Me.pnlFKEY18.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 20)
        Me.Label3.TabIndex = 4033
        Me.Label3.Text = "F18"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY18
        '
        Me.btnFKEY18.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY18.Image = CType(resources.GetObject("btnFKEY18.Image"), System.Drawing.Image)
        Me.btnFKEY18.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY18.Name = "btnFKEY18"
        Me.btnFKEY18.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY18.TabIndex = 3888
        Me.btnFKEY18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY18.UseVisualStyleBackColor = False
        '
        'lblCOL3
        '
        Me.lblCOL3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCOL3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOL3.ForeColor = System.Drawing.Color.Transparent
        Me.lblCOL3.Location = New System.Drawing.Point(1302, 200)
        Me.lblCOL3.Name = "lblCOL3"
        Me.lblCOL3.Size = New System.Drawing.Size(23, 23)
        Me.lblCOL3.TabIndex = 4169
        Me.lblCOL3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCOL3.Visible = False
        '
        'lblCOL2
        '
        Me.lblCOL2.BackColor = System.Drawing.Color.Navy
        Me.lblCOL2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOL2.ForeColor = System.Drawing.Color.Transparent
        Me.lblCOL2.Location = New System.Drawing.Point(1302, 168)
        Me.lblCOL2.Name = "lblCOL2"
        Me.lblCOL2.Size = New System.Drawing.Size(23, 23)
        Me.lblCOL2.TabIndex = 4168
        Me.lblCOL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCOL2.Visible = False
        '
        'lblCOL1
        '
        Me.lblCOL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lblCOL1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOL1.ForeColor = System.Drawing.Color.Transparent
        Me.lblCOL1.Location = New System.Drawing.Point(1302, 136)
        Me.lblCOL1.Name = "lblCOL1"
        Me.lblCOL1.Size = New System.Drawing.Size(23, 23)
        Me.lblCOL1.TabIndex = 4167
        Me.lblCOL1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCOL1.Visible = False
        '
        'pnlFKEY17
        '
        Me.pnlFKEY17.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY17.Controls.Add(Me.Label12)
        Me.pnlFKEY17.Controls.Add(Me.btnFKEY17)
        Me.pnlFKEY17.Location = New System.Drawing.Point(719, 514)
        Me.pnlFKEY17.Name = "pnlFKEY17"
        Me.pnlFKEY17.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY17.TabIndex = 4158
        Me.pnlFKEY17.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(6, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 20)
        Me.Label12.TabIndex = 4032
        Me.Label12.Text = "F17"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY17
        '
        Me.btnFKEY17.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY17.Image = CType(resources.GetObject("btnFKEY17.Image"), System.Drawing.Image)
        Me.btnFKEY17.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY17.Name = "btnFKEY17"
        Me.btnFKEY17.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY17.TabIndex = 3888
        Me.btnFKEY17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY17.UseVisualStyleBackColor = False
        '
        'pnlFKEY16
        '
        Me.pnlFKEY16.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY16.Controls.Add(Me.Label11)
        Me.pnlFKEY16.Controls.Add(Me.btnFKEY16)
        Me.pnlFKEY16.Location = New System.Drawing.Point(588, 514)
        Me.pnlFKEY16.Name = "pnlFKEY16"
        Me.pnlFKEY16.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY16.TabIndex = 4161
        Me.pnlFKEY16.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 4032
        Me.Label11.Text = "F16"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY16
        '
        Me.btnFKEY16.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY16.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY16.Image = CType(resources.GetObject("btnFKEY16.Image"), System.Drawing.Image)
        Me.btnFKEY16.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY16.Name = "btnFKEY16"
        Me.btnFKEY16.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY16.TabIndex = 3888
        Me.btnFKEY16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY16.UseVisualStyleBackColor = False
        '
        'pnlFKEY15
        '
        Me.pnlFKEY15.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY15.Controls.Add(Me.Label10)
        Me.pnlFKEY15.Controls.Add(Me.btnFKEY15)
        Me.pnlFKEY15.Location = New System.Drawing.Point(457, 514)
        Me.pnlFKEY15.Name = "pnlFKEY15"
        Me.pnlFKEY15.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY15.TabIndex = 4160
        Me.pnlFKEY15.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 20)
        Me.Label10.TabIndex = 4032
        Me.Label10.Text = "F15"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY15
        '
        Me.btnFKEY15.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY15.Image = CType(resources.GetObject("btnFKEY15.Image"), System.Drawing.Image)
        Me.btnFKEY15.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY15.Name = "btnFKEY15"
        Me.btnFKEY15.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY15.TabIndex = 3888
        Me.btnFKEY15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY15.UseVisualStyleBackColor = False
        '
        'pnlFKEY14
        '
        Me.pnlFKEY14.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY14.Controls.Add(Me.Label9)
        Me.pnlFKEY14.Controls.Add(Me.btnFKEY14)
        Me.pnlFKEY14.Location = New System.Drawing.Point(326, 514)
        Me.pnlFKEY14.Name = "pnlFKEY14"
        Me.pnlFKEY14.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY14.TabIndex = 4159
        Me.pnlFKEY14.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 4032
        Me.Label9.Text = "F14"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY14
        '
        Me.btnFKEY14.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY14.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY14.Image = CType(resources.GetObject("btnFKEY14.Image"), System.Drawing.Image)
        Me.btnFKEY14.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY14.Name = "btnFKEY14"
        Me.btnFKEY14.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY14.TabIndex = 3888
        Me.btnFKEY14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY14.UseVisualStyleBackColor = False
        '
        'pnlFKEY13
        '
        Me.pnlFKEY13.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY13.Controls.Add(Me.Label8)
        Me.pnlFKEY13.Controls.Add(Me.btnFKEY13)
        Me.pnlFKEY13.Location = New System.Drawing.Point(195, 514)
        Me.pnlFKEY13.Name = "pnlFKEY13"
        Me.pnlFKEY13.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY13.TabIndex = 4158
        Me.pnlFKEY13.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 20)
        Me.Label8.TabIndex = 4032
        Me.Label8.Text = "F13"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY13
        '
        Me.btnFKEY13.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY13.Image = CType(resources.GetObject("btnFKEY13.Image"), System.Drawing.Image)
        Me.btnFKEY13.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY13.Name = "btnFKEY13"
        Me.btnFKEY13.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY13.TabIndex = 3888
        Me.btnFKEY13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY13.UseVisualStyleBackColor = False
        '
        'pnlFKEY12
        '
        Me.pnlFKEY12.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY12.Controls.Add(Me.Label5)
        Me.pnlFKEY12.Controls.Add(Me.btnFKEY12)
        Me.pnlFKEY12.Location = New System.Drawing.Point(646, 379)
        Me.pnlFKEY12.Name = "pnlFKEY12"
        Me.pnlFKEY12.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY12.TabIndex = 4157
        Me.pnlFKEY12.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 20)
        Me.Label5.TabIndex = 4032
        Me.Label5.Text = "F12"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY12
        '
        Me.btnFKEY12.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY12.Image = CType(resources.GetObject("btnFKEY12.Image"), System.Drawing.Image)
        Me.btnFKEY12.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY12.Name = "btnFKEY12"
        Me.btnFKEY12.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY12.TabIndex = 3888
        Me.btnFKEY12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY12.UseVisualStyleBackColor = False
        '
        'pnlFKEY10
        '
        Me.pnlFKEY10.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY10.Controls.Add(Me.lblNO10)
        Me.pnlFKEY10.Controls.Add(Me.btnFKEY10)
        Me.pnlFKEY10.Location = New System.Drawing.Point(209, 380)
        Me.pnlFKEY10.Name = "pnlFKEY10"
        Me.pnlFKEY10.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY10.TabIndex = 4156
        '
        'lblNO10
        '
        Me.lblNO10.BackColor = System.Drawing.Color.White
        Me.lblNO10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO10.ForeColor = System.Drawing.Color.Black
        Me.lblNO10.Location = New System.Drawing.Point(6, 6)
        Me.lblNO10.Name = "lblNO10"
        Me.lblNO10.Size = New System.Drawing.Size(36, 18)
        Me.lblNO10.TabIndex = 4059
        Me.lblNO10.Text = "F10"
        Me.lblNO10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY10
        '
        Me.btnFKEY10.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY10.Image = CType(resources.GetObject("btnFKEY10.Image"), System.Drawing.Image)
        Me.btnFKEY10.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY10.Name = "btnFKEY10"
        Me.btnFKEY10.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY10.TabIndex = 4056
        Me.btnFKEY10.Text = "基礎情報設定"
        Me.btnFKEY10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY10.UseVisualStyleBackColor = False
        '
        'pnlFKEY09
        '
        Me.pnlFKEY09.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY09.Controls.Add(Me.lblNO9)
        Me.pnlFKEY09.Controls.Add(Me.btnFKEY09)
        Me.pnlFKEY09.Location = New System.Drawing.Point(64, 379)
        Me.pnlFKEY09.Name = "pnlFKEY09"
        Me.pnlFKEY09.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY09.TabIndex = 4155
        '
        'lblNO9
        '
        Me.lblNO9.BackColor = System.Drawing.Color.White
        Me.lblNO9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO9.ForeColor = System.Drawing.Color.Black
        Me.lblNO9.Location = New System.Drawing.Point(6, 6)
        Me.lblNO9.Name = "lblNO9"
        Me.lblNO9.Size = New System.Drawing.Size(28, 18)
        Me.lblNO9.TabIndex = 4058
        Me.lblNO9.Text = "F9"
        Me.lblNO9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY09
        '
        Me.btnFKEY09.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY09.Image = CType(resources.GetObject("btnFKEY09.Image"), System.Drawing.Image)
        Me.btnFKEY09.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY09.Name = "btnFKEY09"
        Me.btnFKEY09.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY09.TabIndex = 4057
        Me.btnFKEY09.Text = "操作開始"
        Me.btnFKEY09.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY09.UseVisualStyleBackColor = False
        '
        'pnlFKEY11
        '
        Me.pnlFKEY11.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY11.Controls.Add(Me.lblNO11)
        Me.pnlFKEY11.Controls.Add(Me.btnFKEY11)
        Me.pnlFKEY11.Location = New System.Drawing.Point(354, 379)
        Me.pnlFKEY11.Name = "pnlFKEY11"
        Me.pnlFKEY11.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY11.TabIndex = 4154
        '
        'lblNO11
        '
        Me.lblNO11.BackColor = System.Drawing.Color.White
        Me.lblNO11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO11.ForeColor = System.Drawing.Color.Black
        Me.lblNO11.Location = New System.Drawing.Point(6, 6)
        Me.lblNO11.Name = "lblNO11"
        Me.lblNO11.Size = New System.Drawing.Size(36, 18)
        Me.lblNO11.TabIndex = 4060
        Me.lblNO11.Text = "F11"
        Me.lblNO11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFKEY11
        '
        Me.btnFKEY11.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY11.Image = CType(resources.GetObject("btnFKEY11.Image"), System.Drawing.Image)
        Me.btnFKEY11.Location = New System.Drawing.Point(2, 2)
        Me.btnFKEY11.Name = "btnFKEY11"
        Me.btnFKEY11.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY11.TabIndex = 4055
        Me.btnFKEY11.Text = "操作マニュアル"
        Me.btnFKEY11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY11.UseVisualStyleBackColor = False
        '
        'pnlESC
        '
        Me.pnlESC.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlESC.Controls.Add(Me.Label4)
        Me.pnlESC.Controls.Add(Me.btnESC)
        Me.pnlESC.Location = New System.Drawing.Point(499, 379)
        Me.pnlESC.Name = "pnlESC"
        Me.pnlESC.Size = New System.Drawing.Size(129, 129)
        Me.pnlESC.TabIndex = 4153
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 18)
        Me.Label4.TabIndex = 4061
        Me.Label4.Text = "ESC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnESC
        '
        Me.btnESC.BackColor = System.Drawing.Color.LightGray
        Me.btnESC.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnESC.Image = CType(resources.GetObject("btnESC.Image"), System.Drawing.Image)
        Me.btnESC.Location = New System.Drawing.Point(2, 2)
        Me.btnESC.Name = "btnESC"
        Me.btnESC.Size = New System.Drawing.Size(125, 125)
        Me.btnESC.TabIndex = 4054
        Me.btnESC.Text = "終" & Global.Microsoft.VisualBasic.ChrW(12288) & "了"
        Me.btnESC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnESC.UseVisualStyleBackColor = False
        '
        'pnlFKEY08
        '
        Me.pnlFKEY08.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY08.Controls.Add(Me.lblNO8)
        Me.pnlFKEY08.Controls.Add(Me.btnFKEY08)
        Me.pnlFKEY08.Location = New System.Drawing.Point(499, 241)
        Me.pnlFKEY08.Name = "pnlFKEY08"
        Me.pnlFKEY08.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY08.TabIndex = 4152
        '
        'lblNO8
        '
        Me.lblNO8.BackColor = System.Drawing.Color.White
        Me.lblNO8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO8.ForeColor = System.Drawing.Color.Black
        Me.lblNO8.Location = New System.Drawing.Point(6, 6)
        Me.lblNO8.Name = "lblNO8"
        Me.lblNO8.Size = New System.Drawing.Size(28, 18)
        Me.lblNO8.TabIndex = 4052
        Me.lblNO8.Text = "F8"
        Me.lblNO8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY07
        '
        Me.pnlFKEY07.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY07.Controls.Add(Me.lblNO7)
        Me.pnlFKEY07.Controls.Add(Me.btnFKEY07)
        Me.pnlFKEY07.Location = New System.Drawing.Point(354, 241)
        Me.pnlFKEY07.Name = "pnlFKEY07"
        Me.pnlFKEY07.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY07.TabIndex = 4151
        '
        'lblNO7
        '
        Me.lblNO7.BackColor = System.Drawing.Color.White
        Me.lblNO7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO7.ForeColor = System.Drawing.Color.Black
        Me.lblNO7.Location = New System.Drawing.Point(6, 6)
        Me.lblNO7.Name = "lblNO7"
        Me.lblNO7.Size = New System.Drawing.Size(28, 18)
        Me.lblNO7.TabIndex = 4032
        Me.lblNO7.Text = "F7"
        Me.lblNO7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY06
        '
        Me.pnlFKEY06.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY06.Controls.Add(Me.lblNO6)
        Me.pnlFKEY06.Controls.Add(Me.btnFKEY06)
        Me.pnlFKEY06.Location = New System.Drawing.Point(209, 241)
        Me.pnlFKEY06.Name = "pnlFKEY06"
        Me.pnlFKEY06.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY06.TabIndex = 4150
        '
        'lblNO6
        '
        Me.lblNO6.BackColor = System.Drawing.Color.White
        Me.lblNO6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO6.ForeColor = System.Drawing.Color.Black
        Me.lblNO6.Location = New System.Drawing.Point(6, 6)
        Me.lblNO6.Name = "lblNO6"
        Me.lblNO6.Size = New System.Drawing.Size(28, 18)
        Me.lblNO6.TabIndex = 4031
        Me.lblNO6.Text = "F6"
        Me.lblNO6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY05
        '
        Me.pnlFKEY05.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY05.Controls.Add(Me.lblNO5)
        Me.pnlFKEY05.Controls.Add(Me.btnFKEY05)
        Me.pnlFKEY05.Location = New System.Drawing.Point(64, 241)
        Me.pnlFKEY05.Name = "pnlFKEY05"
        Me.pnlFKEY05.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY05.TabIndex = 4149
        '
        'lblNO5
        '
        Me.lblNO5.BackColor = System.Drawing.Color.White
        Me.lblNO5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO5.ForeColor = System.Drawing.Color.Black
        Me.lblNO5.Location = New System.Drawing.Point(6, 6)
        Me.lblNO5.Name = "lblNO5"
        Me.lblNO5.Size = New System.Drawing.Size(28, 18)
        Me.lblNO5.TabIndex = 4030
        Me.lblNO5.Text = "F5"
        Me.lblNO5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY01
        '
        Me.pnlFKEY01.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY01.Controls.Add(Me.lblNO1)
        Me.pnlFKEY01.Controls.Add(Me.btnFKEY01)
        Me.pnlFKEY01.Location = New System.Drawing.Point(64, 103)
        Me.pnlFKEY01.Name = "pnlFKEY01"
        Me.pnlFKEY01.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY01.TabIndex = 4148
        '
        'lblNO1
        '
        Me.lblNO1.BackColor = System.Drawing.Color.White
        Me.lblNO1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO1.ForeColor = System.Drawing.Color.Black
        Me.lblNO1.Location = New System.Drawing.Point(6, 6)
        Me.lblNO1.Name = "lblNO1"
        Me.lblNO1.Size = New System.Drawing.Size(28, 18)
        Me.lblNO1.TabIndex = 4026
        Me.lblNO1.Text = "F1"
        Me.lblNO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY02
        '
        Me.pnlFKEY02.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY02.Controls.Add(Me.lblNO2)
        Me.pnlFKEY02.Controls.Add(Me.btnFKEY02)
        Me.pnlFKEY02.Location = New System.Drawing.Point(209, 103)
        Me.pnlFKEY02.Name = "pnlFKEY02"
        Me.pnlFKEY02.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY02.TabIndex = 4147
        '
        'lblNO2
        '
        Me.lblNO2.BackColor = System.Drawing.Color.White
        Me.lblNO2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO2.ForeColor = System.Drawing.Color.Black
        Me.lblNO2.Location = New System.Drawing.Point(6, 6)
        Me.lblNO2.Name = "lblNO2"
        Me.lblNO2.Size = New System.Drawing.Size(28, 18)
        Me.lblNO2.TabIndex = 4027
        Me.lblNO2.Text = "F2"
        Me.lblNO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY03
        '
        Me.pnlFKEY03.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY03.Controls.Add(Me.lblNO3)
        Me.pnlFKEY03.Controls.Add(Me.btnFKEY03)
        Me.pnlFKEY03.Location = New System.Drawing.Point(354, 103)
        Me.pnlFKEY03.Name = "pnlFKEY03"
        Me.pnlFKEY03.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY03.TabIndex = 4146
        '
        'lblNO3
        '
        Me.lblNO3.BackColor = System.Drawing.Color.White
        Me.lblNO3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO3.ForeColor = System.Drawing.Color.Black
        Me.lblNO3.Location = New System.Drawing.Point(6, 6)
        Me.lblNO3.Name = "lblNO3"
        Me.lblNO3.Size = New System.Drawing.Size(28, 18)
        Me.lblNO3.TabIndex = 4028
        Me.lblNO3.Text = "F3"
        Me.lblNO3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFKEY04
        '
        Me.pnlFKEY04.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlFKEY04.Controls.Add(Me.lblNO4)
        Me.pnlFKEY04.Controls.Add(Me.btnFKEY04)
        Me.pnlFKEY04.Location = New System.Drawing.Point(499, 103)
        Me.pnlFKEY04.Name = "pnlFKEY04"
        Me.pnlFKEY04.Size = New System.Drawing.Size(129, 129)
        Me.pnlFKEY04.TabIndex = 4145
        '
        'lblNO4
        '
        Me.lblNO4.BackColor = System.Drawing.Color.White
        Me.lblNO4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNO4.ForeColor = System.Drawing.Color.Black
        Me.lblNO4.Location = New System.Drawing.Point(6, 6)
        Me.lblNO4.Name = "lblNO4"
        Me.lblNO4.Size = New System.Drawing.Size(28, 18)
        Me.lblNO4.TabIndex = 4029
        Me.lblNO4.Text = "F4"
        Me.lblNO4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picIMG01
        '
        Me.picIMG01.Image = CType(resources.GetObject("picIMG01.Image"), System.Drawing.Image)
        Me.picIMG01.Location = New System.Drawing.Point(-3, 636)
        Me.picIMG01.Name = "picIMG01"
        Me.picIMG01.Size = New System.Drawing.Size(80, 60)
        Me.picIMG01.TabIndex = 4040
        Me.picIMG01.TabStop = False
        Me.picIMG01.Visible = False
        '
        'picREPORT
        '
        Me.picREPORT.Image = CType(resources.GetObject("picREPORT.Image"), System.Drawing.Image)
        Me.picREPORT.Location = New System.Drawing.Point(40, 636)
        Me.picREPORT.Name = "picREPORT"
        Me.picREPORT.Size = New System.Drawing.Size(80, 60)
        Me.picREPORT.TabIndex = 4046
        Me.picREPORT.TabStop = False
        Me.picREPORT.Visible = False
        '
        'picIMG05
        '
        Me.picIMG05.Image = CType(resources.GetObject("picIMG05.Image"), System.Drawing.Image)
        Me.picIMG05.InitialImage = Nothing
        Me.picIMG05.Location = New System.Drawing.Point(80, 636)
        Me.picIMG05.Name = "picIMG05"
        Me.picIMG05.Size = New System.Drawing.Size(80, 60)
        Me.picIMG05.TabIndex = 4044
        Me.picIMG05.TabStop = False
        Me.picIMG05.Visible = False
        '
        'picARIDAKA
        '
        Me.picARIDAKA.Image = CType(resources.GetObject("picARIDAKA.Image"), System.Drawing.Image)
        Me.picARIDAKA.InitialImage = Nothing
        Me.picARIDAKA.Location = New System.Drawing.Point(120, 636)
        Me.picARIDAKA.Name = "picARIDAKA"
        Me.picARIDAKA.Size = New System.Drawing.Size(80, 60)
        Me.picARIDAKA.TabIndex = 4045
        Me.picARIDAKA.TabStop = False
        Me.picARIDAKA.Visible = False
        '
        'picSEISAN
        '
        Me.picSEISAN.Image = CType(resources.GetObject("picSEISAN.Image"), System.Drawing.Image)
        Me.picSEISAN.InitialImage = Nothing
        Me.picSEISAN.Location = New System.Drawing.Point(160, 636)
        Me.picSEISAN.Name = "picSEISAN"
        Me.picSEISAN.Size = New System.Drawing.Size(80, 60)
        Me.picSEISAN.TabIndex = 4049
        Me.picSEISAN.TabStop = False
        Me.picSEISAN.Visible = False
        '
        'picREPORT2
        '
        Me.picREPORT2.Image = CType(resources.GetObject("picREPORT2.Image"), System.Drawing.Image)
        Me.picREPORT2.InitialImage = Nothing
        Me.picREPORT2.Location = New System.Drawing.Point(200, 636)
        Me.picREPORT2.Name = "picREPORT2"
        Me.picREPORT2.Size = New System.Drawing.Size(80, 60)
        Me.picREPORT2.TabIndex = 4142
        Me.picREPORT2.TabStop = False
        Me.picREPORT2.Visible = False
        '
        'picNYUKIN
        '
        Me.picNYUKIN.Image = CType(resources.GetObject("picNYUKIN.Image"), System.Drawing.Image)
        Me.picNYUKIN.Location = New System.Drawing.Point(240, 636)
        Me.picNYUKIN.Name = "picNYUKIN"
        Me.picNYUKIN.Size = New System.Drawing.Size(80, 60)
        Me.picNYUKIN.TabIndex = 4141
        Me.picNYUKIN.TabStop = False
        Me.picNYUKIN.Visible = False
        '
        'picIMG02
        '
        Me.picIMG02.Image = CType(resources.GetObject("picIMG02.Image"), System.Drawing.Image)
        Me.picIMG02.Location = New System.Drawing.Point(280, 636)
        Me.picIMG02.Name = "picIMG02"
        Me.picIMG02.Size = New System.Drawing.Size(80, 60)
        Me.picIMG02.TabIndex = 4041
        Me.picIMG02.TabStop = False
        Me.picIMG02.Visible = False
        '
        'picTERMINAL
        '
        Me.picTERMINAL.Image = CType(resources.GetObject("picTERMINAL.Image"), System.Drawing.Image)
        Me.picTERMINAL.Location = New System.Drawing.Point(320, 636)
        Me.picTERMINAL.Name = "picTERMINAL"
        Me.picTERMINAL.Size = New System.Drawing.Size(80, 60)
        Me.picTERMINAL.TabIndex = 4048
        Me.picTERMINAL.TabStop = False
        Me.picTERMINAL.Visible = False
        '
        'picKIKI
        '
        Me.picKIKI.Image = CType(resources.GetObject("picKIKI.Image"), System.Drawing.Image)
        Me.picKIKI.Location = New System.Drawing.Point(360, 636)
        Me.picKIKI.Name = "picKIKI"
        Me.picKIKI.Size = New System.Drawing.Size(80, 60)
        Me.picKIKI.TabIndex = 4050
        Me.picKIKI.TabStop = False
        Me.picKIKI.Visible = False
        '
        'picIMG03
        '
        Me.picIMG03.Image = CType(resources.GetObject("picIMG03.Image"), System.Drawing.Image)
        Me.picIMG03.Location = New System.Drawing.Point(400, 636)
        Me.picIMG03.Name = "picIMG03"
        Me.picIMG03.Size = New System.Drawing.Size(80, 60)
        Me.picIMG03.TabIndex = 4053
        Me.picIMG03.TabStop = False
        Me.picIMG03.Visible = False
        '
        'picJOURNAL
        '
        Me.picJOURNAL.Image = CType(resources.GetObject("picJOURNAL.Image"), System.Drawing.Image)
        Me.picJOURNAL.Location = New System.Drawing.Point(440, 636)
        Me.picJOURNAL.Name = "picJOURNAL"
        Me.picJOURNAL.Size = New System.Drawing.Size(80, 60)
        Me.picJOURNAL.TabIndex = 4047
        Me.picJOURNAL.TabStop = False
        Me.picJOURNAL.Visible = False
        '
        'picLOGOFF
        '
        Me.picLOGOFF.Image = CType(resources.GetObject("picLOGOFF.Image"), System.Drawing.Image)
        Me.picLOGOFF.Location = New System.Drawing.Point(480, 636)
        Me.picLOGOFF.Name = "picLOGOFF"
        Me.picLOGOFF.Size = New System.Drawing.Size(80, 60)
        Me.picLOGOFF.TabIndex = 4038
        Me.picLOGOFF.TabStop = False
        Me.picLOGOFF.Visible = False
        '
        'picIMG08
        '
        Me.picIMG08.Image = CType(resources.GetObject("picIMG08.Image"), System.Drawing.Image)
        Me.picIMG08.Location = New System.Drawing.Point(520, 636)
        Me.picIMG08.Name = "picIMG08"
        Me.picIMG08.Size = New System.Drawing.Size(80, 60)
        Me.picIMG08.TabIndex = 4140
        Me.picIMG08.TabStop = False
        Me.picIMG08.Visible = False
        '
        'picIMG09
        '
        Me.picIMG09.Image = CType(resources.GetObject("picIMG09.Image"), System.Drawing.Image)
        Me.picIMG09.InitialImage = Nothing
        Me.picIMG09.Location = New System.Drawing.Point(560, 636)
        Me.picIMG09.Name = "picIMG09"
        Me.picIMG09.Size = New System.Drawing.Size(80, 60)
        Me.picIMG09.TabIndex = 4062
        Me.picIMG09.TabStop = False
        Me.picIMG09.Visible = False
        '
        'picSETTEI
        '
        Me.picSETTEI.Image = CType(resources.GetObject("picSETTEI.Image"), System.Drawing.Image)
        Me.picSETTEI.InitialImage = Nothing
        Me.picSETTEI.Location = New System.Drawing.Point(600, 636)
        Me.picSETTEI.Name = "picSETTEI"
        Me.picSETTEI.Size = New System.Drawing.Size(80, 60)
        Me.picSETTEI.TabIndex = 4063
        Me.picSETTEI.TabStop = False
        Me.picSETTEI.Visible = False
        '
        'picBACK
        '
        Me.picBACK.Image = CType(resources.GetObject("picBACK.Image"), System.Drawing.Image)
        Me.picBACK.Location = New System.Drawing.Point(640, 636)
        Me.picBACK.Name = "picBACK"
        Me.picBACK.Size = New System.Drawing.Size(80, 60)
        Me.picBACK.TabIndex = 4033
        Me.picBACK.TabStop = False
        Me.picBACK.Visible = False
        '
        'picPOWER
        '
        Me.picPOWER.Image = CType(resources.GetObject("picPOWER.Image"), System.Drawing.Image)
        Me.picPOWER.Location = New System.Drawing.Point(680, 636)
        Me.picPOWER.Name = "picPOWER"
        Me.picPOWER.Size = New System.Drawing.Size(80, 60)
        Me.picPOWER.TabIndex = 4034
        Me.picPOWER.TabStop = False
        Me.picPOWER.Visible = False
        '
        'picREBOOT
        '
        Me.picREBOOT.Image = CType(resources.GetObject("picREBOOT.Image"), System.Drawing.Image)
        Me.picREBOOT.Location = New System.Drawing.Point(720, 636)
        Me.picREBOOT.Name = "picREBOOT"
        Me.picREBOOT.Size = New System.Drawing.Size(80, 60)
        Me.picREBOOT.TabIndex = 4035
        Me.picREBOOT.TabStop = False
        Me.picREBOOT.Visible = False
        '
        'picPGEND
        '
        Me.picPGEND.Image = CType(resources.GetObject("picPGEND.Image"), System.Drawing.Image)
        Me.picPGEND.Location = New System.Drawing.Point(760, 636)
        Me.picPGEND.Name = "picPGEND"
        Me.picPGEND.Size = New System.Drawing.Size(80, 60)
        Me.picPGEND.TabIndex = 4036
        Me.picPGEND.TabStop = False
        Me.picPGEND.Visible = False
        '
        'picLOGIN
        '
        Me.picLOGIN.Image = CType(resources.GetObject("picLOGIN.Image"), System.Drawing.Image)
        Me.picLOGIN.Location = New System.Drawing.Point(800, 636)
        Me.picLOGIN.Name = "picLOGIN"
        Me.picLOGIN.Size = New System.Drawing.Size(80, 60)
        Me.picLOGIN.TabIndex = 4037
        Me.picLOGIN.TabStop = False
        Me.picLOGIN.Visible = False
        '
        'picGOMIBAKO
        '
        Me.picGOMIBAKO.Image = CType(resources.GetObject("picGOMIBAKO.Image"), System.Drawing.Image)
        Me.picGOMIBAKO.Location = New System.Drawing.Point(8040, 636)
        Me.picGOMIBAKO.Name = "picGOMIBAKO"
        Me.picGOMIBAKO.Size = New System.Drawing.Size(80, 60)
        Me.picGOMIBAKO.TabIndex = 4143
        Me.picGOMIBAKO.TabStop = False
        Me.picGOMIBAKO.Visible = False
        '
        'picEND
        '
        Me.picEND.Image = CType(resources.GetObject("picEND.Image"), System.Drawing.Image)
        Me.picEND.Location = New System.Drawing.Point(840, 636)
        Me.picEND.Name = "picEND"
        Me.picEND.Size = New System.Drawing.Size(80, 60)
        Me.picEND.TabIndex = 4042
        Me.picEND.TabStop = False
        Me.picEND.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblSVRPARA)
        Me.Panel3.Controls.Add(Me.lblCORP)
        Me.Panel3.Location = New System.Drawing.Point(0, 610)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1352, 27)
        Me.Panel3.TabIndex = 4139
        '
        'lblSVRPARA
        '
        Me.lblSVRPARA.AutoSize = True
        Me.lblSVRPARA.BackColor = System.Drawing.Color.Transparent
        Me.lblSVRPARA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSVRPARA.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVRPARA.ForeColor = System.Drawing.Color.White
        Me.lblSVRPARA.Location = New System.Drawing.Point(19, 5)
        Me.lblSVRPARA.Name = "lblSVRPARA"
        Me.lblSVRPARA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSVRPARA.Size = New System.Drawing.Size(99, 18)
        Me.lblSVRPARA.TabIndex = 4407
        Me.lblSVRPARA.Text = "1-1-onregisvr-K"
        Me.lblSVRPARA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCORP
        '
        Me.lblCORP.BackColor = System.Drawing.Color.Transparent
        Me.lblCORP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCORP.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCORP.ForeColor = System.Drawing.Color.White
        Me.lblCORP.Location = New System.Drawing.Point(900, 5)
        Me.lblCORP.Name = "lblCORP"
        Me.lblCORP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCORP.Size = New System.Drawing.Size(400, 19)
        Me.lblCORP.TabIndex = 4406
        Me.lblCORP.Text = "Copyright © Example Works LLC.All Rights Reserved"
        Me.lblCORP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.Controls.Add(Me.pnlTRIAL)
        Me.Panel2.Controls.Add(Me.picGLYON)
        Me.Panel2.Controls.Add(Me.pnlKOGUCHI)
        Me.Panel2.Controls.Add(Me.lblMENU_TITLE)
        Me.Panel2.Controls.Add(Me.lblMENU_TITLE2)
        Me.Panel2.Controls.Add(Me.pnlKAISETSU)
        Me.Panel2.Location = New System.Drawing.Point(0, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1352, 58)
        Me.Panel2.TabIndex = 4125
        '
        'pnlTRIAL
        '
        Me.pnlTRIAL.BackColor = System.Drawing.Color.Red
        Me.pnlTRIAL.Controls.Add(Me.lblTRIAL)
        Me.pnlTRIAL.Controls.Add(Me.Label19)
        Me.pnlTRIAL.Controls.Add(Me.Label18)
        Me.pnlTRIAL.Location = New System.Drawing.Point(1224, 3)
        Me.pnlTRIAL.Name = "pnlTRIAL"
        Me.pnlTRIAL.Size = New System.Drawing.Size(117, 52)
        Me.pnlTRIAL.TabIndex = 4174
        Me.pnlTRIAL.Visible = False
        '
        'lblTRIAL
        '
        Me.lblTRIAL.BackColor = System.Drawing.Color.White
        Me.lblTRIAL.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRIAL.ForeColor = System.Drawing.Color.Red
        Me.lblTRIAL.Location = New System.Drawing.Point(3, 16)
        Me.lblTRIAL.Name = "lblTRIAL"
        Me.lblTRIAL.Size = New System.Drawing.Size(111, 18)
        Me.lblTRIAL.TabIndex = 4417
        Me.lblTRIAL.Text = "2019/12/02 まで"
        Me.lblTRIAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(3, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(111, 18)
        Me.Label19.TabIndex = 4419
        Me.Label19.Text = "使用できます"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(2, -1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 18)
        Me.Label18.TabIndex = 4418
        Me.Label18.Text = "試使用モード"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picGLYON
        '
        Me.picGLYON.Image = CType(resources.GetObject("picGLYON.Image"), System.Drawing.Image)
        Me.picGLYON.Location = New System.Drawing.Point(1175, -1)
        Me.picGLYON.Name = "picGLYON"
        Me.picGLYON.Size = New System.Drawing.Size(60, 61)
        Me.picGLYON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGLYON.TabIndex = 4423
        Me.picGLYON.TabStop = False
        Me.picGLYON.Visible = False
        '
        'pnlKOGUCHI
        '
        Me.pnlKOGUCHI.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.pnlKOGUCHI.Controls.Add(Me.Label7)
        Me.pnlKOGUCHI.Location = New System.Drawing.Point(366, 9)
        Me.pnlKOGUCHI.Name = "pnlKOGUCHI"
        Me.pnlKOGUCHI.Size = New System.Drawing.Size(260, 40)
        Me.pnlKOGUCHI.TabIndex = 4173
        Me.pnlKOGUCHI.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(16, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(227, 27)
        Me.Label7.TabIndex = 3843
        Me.Label7.Text = "小口現金" & Global.Microsoft.VisualBasic.ChrW(12288) & "開設中"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMENU_TITLE
        '
        Me.lblMENU_TITLE.BackColor = System.Drawing.Color.White
        Me.lblMENU_TITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMENU_TITLE.ForeColor = System.Drawing.Color.Black
        Me.lblMENU_TITLE.Location = New System.Drawing.Point(56, 13)
        Me.lblMENU_TITLE.Name = "lblMENU_TITLE"
        Me.lblMENU_TITLE.Size = New System.Drawing.Size(276, 32)
        Me.lblMENU_TITLE.TabIndex = 4025
        Me.lblMENU_TITLE.Text = "業務選択トップ"
        Me.lblMENU_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMENU_TITLE2
        '
        Me.lblMENU_TITLE2.BackColor = System.Drawing.Color.White
        Me.lblMENU_TITLE2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMENU_TITLE2.ForeColor = System.Drawing.Color.Black
        Me.lblMENU_TITLE2.Location = New System.Drawing.Point(49, 9)
        Me.lblMENU_TITLE2.Name = "lblMENU_TITLE2"
        Me.lblMENU_TITLE2.Size = New System.Drawing.Size(294, 39)
        Me.lblMENU_TITLE2.TabIndex = 4024
        Me.lblMENU_TITLE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKAISETSU
        '
        Me.pnlKAISETSU.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.pnlKAISETSU.Controls.Add(Me.lblKAISETSU_MSG1)
        Me.pnlKAISETSU.Controls.Add(Me.lblKAISETSU_MSG2)
        Me.pnlKAISETSU.Controls.Add(Me.lblKAISETSU)
        Me.pnlKAISETSU.Location = New System.Drawing.Point(697, 9)
        Me.pnlKAISETSU.Name = "pnlKAISETSU"
        Me.pnlKAISETSU.Size = New System.Drawing.Size(514, 40)
        Me.pnlKAISETSU.TabIndex = 4165
        Me.pnlKAISETSU.Visible = False
        '
        'lblKAISETSU_MSG1
        '
        Me.lblKAISETSU_MSG1.AutoSize = True
        Me.lblKAISETSU_MSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblKAISETSU_MSG1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISETSU_MSG1.ForeColor = System.Drawing.Color.Transparent
        Me.lblKAISETSU_MSG1.Location = New System.Drawing.Point(233, 6)
        Me.lblKAISETSU_MSG1.Name = "lblKAISETSU_MSG1"
        Me.lblKAISETSU_MSG1.Size = New System.Drawing.Size(325, 13)
        Me.lblKAISETSU_MSG1.TabIndex = 3842
        Me.lblKAISETSU_MSG1.Text = "レジ登録をクリックして、つり銭準備金を登録してください。"
        Me.lblKAISETSU_MSG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAISETSU_MSG2
        '
        Me.lblKAISETSU_MSG2.AutoSize = True
        Me.lblKAISETSU_MSG2.BackColor = System.Drawing.Color.Transparent
        Me.lblKAISETSU_MSG2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISETSU_MSG2.ForeColor = System.Drawing.Color.Transparent
        Me.lblKAISETSU_MSG2.Location = New System.Drawing.Point(233, 22)
        Me.lblKAISETSU_MSG2.Name = "lblKAISETSU_MSG2"
        Me.lblKAISETSU_MSG2.Size = New System.Drawing.Size(264, 13)
        Me.lblKAISETSU_MSG2.TabIndex = 3840
        Me.lblKAISETSU_MSG2.Text = "精算を行わないとレジ登録が選択できません。"
        Me.lblKAISETSU_MSG2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKAISETSU
        '
        Me.lblKAISETSU.AutoSize = True
        Me.lblKAISETSU.BackColor = System.Drawing.Color.Transparent
        Me.lblKAISETSU.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISETSU.ForeColor = System.Drawing.Color.Transparent
        Me.lblKAISETSU.Location = New System.Drawing.Point(15, 7)
        Me.lblKAISETSU.Name = "lblKAISETSU"
        Me.lblKAISETSU.Size = New System.Drawing.Size(215, 27)
        Me.lblKAISETSU.TabIndex = 3843
        Me.lblKAISETSU.Text = "レジ" & Global.Microsoft.VisualBasic.ChrW(12288) & "精算未実行"
        Me.lblKAISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picOPEMANI
        '
        Me.picOPEMANI.Image = CType(resources.GetObject("picOPEMANI.Image"), System.Drawing.Image)
        Me.picOPEMANI.Location = New System.Drawing.Point(880, 636)
        Me.picOPEMANI.Name = "picOPEMANI"
        Me.picOPEMANI.Size = New System.Drawing.Size(80, 60)
        Me.picOPEMANI.TabIndex = 4144
        Me.picOPEMANI.TabStop = False
        Me.picOPEMANI.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Location = New System.Drawing.Point(694, 103)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(586, 406)
        Me.Panel4.TabIndex = 4162
        '
        'picCSV
        '
        Me.picCSV.Image = CType(resources.GetObject("picCSV.Image"), System.Drawing.Image)
        Me.picCSV.Location = New System.Drawing.Point(920, 636)
        Me.picCSV.Name = "picCSV"
        Me.picCSV.Size = New System.Drawing.Size(80, 60)
        Me.picCSV.TabIndex = 4163
        Me.picCSV.TabStop = False
        Me.picCSV.Visible = False
        '
        'picTeamViewer
        '
        Me.picTeamViewer.Image = CType(resources.GetObject("picTeamViewer.Image"), System.Drawing.Image)
        Me.picTeamViewer.Location = New System.Drawing.Point(960, 636)
        Me.picTeamViewer.Name = "picTeamViewer"
        Me.picTeamViewer.Size = New System.Drawing.Size(80, 60)
        Me.picTeamViewer.TabIndex = 4173
        Me.picTeamViewer.TabStop = False
        Me.picTeamViewer.Visible = False
        '
        'lblPCNAME
        '
        Me.lblPCNAME.AutoSize = True
        Me.lblPCNAME.BackColor = System.Drawing.Color.Transparent
        Me.lblPCNAME.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPCNAME.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCNAME.ForeColor = System.Drawing.Color.Black
        Me.lblPCNAME.Location = New System.Drawing.Point(6, 657)
        Me.lblPCNAME.Name = "lblPCNAME"
        Me.lblPCNAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPCNAME.Size = New System.Drawing.Size(58, 18)
        Me.lblPCNAME.TabIndex = 4408
        Me.lblPCNAME.Text = "IxneVik1"
        Me.lblPCNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAKO_MISYU
        '
        Me.lblKAKO_MISYU.BackColor = System.Drawing.Color.Red
        Me.lblKAKO_MISYU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKO_MISYU.ForeColor = System.Drawing.Color.White
        Me.lblKAKO_MISYU.Location = New System.Drawing.Point(400, 550)
        Me.lblKAKO_MISYU.Name = "lblKAKO_MISYU"
        Me.lblKAKO_MISYU.Size = New System.Drawing.Size(554, 44)
        Me.lblKAKO_MISYU.TabIndex = 4412
        Me.lblKAKO_MISYU.Text = "過去未収金取込みモード（運用開始前）"
        Me.lblKAKO_MISYU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKAKO_MISYU.Visible = False
        '
        'pnlRECOVERY
        '
        Me.pnlRECOVERY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlRECOVERY.Controls.Add(Me.btnRECOVERY)
        Me.pnlRECOVERY.Location = New System.Drawing.Point(1210, 242)
        Me.pnlRECOVERY.Name = "pnlRECOVERY"
        Me.pnlRECOVERY.Size = New System.Drawing.Size(129, 129)
        Me.pnlRECOVERY.TabIndex = 4414
        Me.pnlRECOVERY.Visible = False
        '
        'btnRECOVERY
        '
        Me.btnRECOVERY.BackColor = System.Drawing.Color.LightGray
        Me.btnRECOVERY.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRECOVERY.Image = CType(resources.GetObject("btnRECOVERY.Image"), System.Drawing.Image)
        Me.btnRECOVERY.Location = New System.Drawing.Point(2, 2)
        Me.btnRECOVERY.Name = "btnRECOVERY"
        Me.btnRECOVERY.Size = New System.Drawing.Size(125, 125)
        Me.btnRECOVERY.TabIndex = 3888
        Me.btnRECOVERY.Text = "リカバリ"
        Me.btnRECOVERY.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRECOVERY.UseVisualStyleBackColor = False
        '
        'pnlSYSPARA
        '
        Me.pnlSYSPARA.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlSYSPARA.Controls.Add(Me.btnSYSPARA)
        Me.pnlSYSPARA.Location = New System.Drawing.Point(1210, 379)
        Me.pnlSYSPARA.Name = "pnlSYSPARA"
        Me.pnlSYSPARA.Size = New System.Drawing.Size(129, 129)
        Me.pnlSYSPARA.TabIndex = 4171
        Me.pnlSYSPARA.Visible = False
        '
        'btnSYSPARA
        '
        Me.btnSYSPARA.BackColor = System.Drawing.Color.LightGray
        Me.btnSYSPARA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSYSPARA.Image = CType(resources.GetObject("btnSYSPARA.Image"), System.Drawing.Image)
        Me.btnSYSPARA.Location = New System.Drawing.Point(2, 2)
        Me.btnSYSPARA.Name = "btnSYSPARA"
        Me.btnSYSPARA.Size = New System.Drawing.Size(125, 125)
        Me.btnSYSPARA.TabIndex = 3888
        Me.btnSYSPARA.Text = "システム設定"
        Me.btnSYSPARA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSYSPARA.UseVisualStyleBackColor = False
        '
        'pnlUPLOAD
        '
        Me.pnlUPLOAD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlUPLOAD.Controls.Add(Me.btnUPLOAD)
        Me.pnlUPLOAD.Location = New System.Drawing.Point(1210, 103)
        Me.pnlUPLOAD.Name = "pnlUPLOAD"
        Me.pnlUPLOAD.Size = New System.Drawing.Size(129, 129)
        Me.pnlUPLOAD.TabIndex = 4172
        Me.pnlUPLOAD.Visible = False
        '
        'btnUPLOAD
        '
        Me.btnUPLOAD.BackColor = System.Drawing.Color.LightGray
        Me.btnUPLOAD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUPLOAD.Image = CType(resources.GetObject("btnUPLOAD.Image"), System.Drawing.Image)
        Me.btnUPLOAD.Location = New System.Drawing.Point(2, 2)
        Me.btnUPLOAD.Name = "btnUPLOAD"
        Me.btnUPLOAD.Size = New System.Drawing.Size(125, 125)
        Me.btnUPLOAD.TabIndex = 3888
        Me.btnUPLOAD.Text = "アップロード"
        Me.btnUPLOAD.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUPLOAD.UseVisualStyleBackColor = False
        '
        'picDIVPRT
        '
        Me.picDIVPRT.Image = CType(resources.GetObject("picDIVPRT.Image"), System.Drawing.Image)
        Me.picDIVPRT.Location = New System.Drawing.Point(1000, 636)
        Me.picDIVPRT.Name = "picDIVPRT"
        Me.picDIVPRT.Size = New System.Drawing.Size(80, 60)
        Me.picDIVPRT.TabIndex = 4419
        Me.picDIVPRT.TabStop = False
        Me.picDIVPRT.Visible = False
        '
        'picCONTROL
        '
        Me.picCONTROL.Image = CType(resources.GetObject("picCONTROL.Image"), System.Drawing.Image)
        Me.picCONTROL.Location = New System.Drawing.Point(1040, 638)
        Me.picCONTROL.Name = "picCONTROL"
        Me.picCONTROL.Size = New System.Drawing.Size(80, 60)
        Me.picCONTROL.TabIndex = 4420
        Me.picCONTROL.TabStop = False
        Me.picCONTROL.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 39)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 4126
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(900, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timNSIPS
        '
        Me.timNSIPS.Interval = 10000
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(3, 768)
        Me.Label1.TabIndex = 4407
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(1362, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 768)
        Me.Label2.TabIndex = 4408
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1366, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 4409
        Me.PictureBox1.TabStop = False
        '
        'lblPRITSU
        '
        Me.lblPRITSU.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPRITSU.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRITSU.ForeColor = System.Drawing.Color.Yellow
        Me.lblPRITSU.Location = New System.Drawing.Point(1028, 25)
        Me.lblPRITSU.Name = "lblPRITSU"
        Me.lblPRITSU.Size = New System.Drawing.Size(75, 19)
        Me.lblPRITSU.TabIndex = 4411
        Me.lblPRITSU.Text = "Point:5"
        Me.lblPRITSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPRITSU.Visible = False
        '
        'lblVERSION
        '
        Me.lblVERSION.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVERSION.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVERSION.ForeColor = System.Drawing.Color.Yellow
        Me.lblVERSION.Location = New System.Drawing.Point(1170, 25)
        Me.lblVERSION.Name = "lblVERSION"
        Me.lblVERSION.Size = New System.Drawing.Size(83, 19)
        Me.lblVERSION.TabIndex = 4412
        Me.lblVERSION.Text = "V 1.0.0.0"
        Me.lblVERSION.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timEND
        '
        '
        'timACCESS
        '
        '
        'picHACYU
        '
        Me.picHACYU.BackColor = System.Drawing.SystemColors.Window
        Me.picHACYU.Image = CType(resources.GetObject("picHACYU.Image"), System.Drawing.Image)
        Me.picHACYU.Location = New System.Drawing.Point(1270, 5)
        Me.picHACYU.Name = "picHACYU"
        Me.picHACYU.Size = New System.Drawing.Size(40, 40)
        Me.picHACYU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHACYU.TabIndex = 4413
        Me.picHACYU.TabStop = False
        '
        'lblCHECK
        '
        Me.lblCHECK.AutoSize = True
        Me.lblCHECK.BackColor = System.Drawing.Color.Red
        Me.lblCHECK.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK.Location = New System.Drawing.Point(1007, 4)
        Me.lblCHECK.Name = "lblCHECK"
        Me.lblCHECK.Size = New System.Drawing.Size(17, 12)
        Me.lblCHECK.TabIndex = 4414
        Me.lblCHECK.Text = "●"
        Me.lblCHECK.Visible = False
        '
        'lblMSTUP
        '
        Me.lblMSTUP.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblMSTUP.ForeColor = System.Drawing.Color.Black
        Me.lblMSTUP.Location = New System.Drawing.Point(1007, 32)
        Me.lblMSTUP.Name = "lblMSTUP"
        Me.lblMSTUP.Size = New System.Drawing.Size(17, 12)
        Me.lblMSTUP.TabIndex = 4415
        Me.lblMSTUP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCHAIN
        '
        Me.lblCHAIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCHAIN.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHAIN.ForeColor = System.Drawing.Color.White
        Me.lblCHAIN.Location = New System.Drawing.Point(1025, 3)
        Me.lblCHAIN.Name = "lblCHAIN"
        Me.lblCHAIN.Size = New System.Drawing.Size(220, 18)
        Me.lblCHAIN.TabIndex = 4416
        Me.lblCHAIN.Text = "101 サンプル店舗"
        Me.lblCHAIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOFFLINE
        '
        Me.lblOFFLINE.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOFFLINE.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOFFLINE.ForeColor = System.Drawing.Color.White
        Me.lblOFFLINE.Location = New System.Drawing.Point(1104, 25)
        Me.lblOFFLINE.Name = "lblOFFLINE"
        Me.lblOFFLINE.Size = New System.Drawing.Size(60, 18)
        Me.lblOFFLINE.TabIndex = 4417
        Me.lblOFFLINE.Text = "OFFLINE"
        Me.lblOFFLINE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel5.Controls.Add(Me.picHELP)
        Me.Panel5.Location = New System.Drawing.Point(1313, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(52, 46)
        Me.Panel5.TabIndex = 4418
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(6, 3)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4233
        Me.picHELP.TabStop = False
        '
        'lblDLKBN
        '
        Me.lblDLKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDLKBN.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDLKBN.ForeColor = System.Drawing.Color.White
        Me.lblDLKBN.Location = New System.Drawing.Point(1253, 3)
        Me.lblDLKBN.Name = "lblDLKBN"
        Me.lblDLKBN.Size = New System.Drawing.Size(18, 18)
        Me.lblDLKBN.TabIndex = 4419
        Me.lblDLKBN.Text = "1"
        Me.lblDLKBN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAISETSU_NO
        '
        Me.lblKAISETSU_NO.BackColor = System.Drawing.Color.White
        Me.lblKAISETSU_NO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAISETSU_NO.ForeColor = System.Drawing.Color.Black
        Me.lblKAISETSU_NO.Location = New System.Drawing.Point(549, 27)
        Me.lblKAISETSU_NO.Name = "lblKAISETSU_NO"
        Me.lblKAISETSU_NO.Size = New System.Drawing.Size(17, 17)
        Me.lblKAISETSU_NO.TabIndex = 4420
        Me.lblKAISETSU_NO.Text = "1"
        Me.lblKAISETSU_NO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timDBERR
        '
        '
        'timOFFLINE
        '
        '
        'timSUBPOS
        '
        Me.timSUBPOS.Interval = 5000
        '
        'lblNSIPS_OFFLINE
        '
        Me.lblNSIPS_OFFLINE.BackColor = System.Drawing.Color.Red
        Me.lblNSIPS_OFFLINE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNSIPS_OFFLINE.ForeColor = System.Drawing.Color.White
        Me.lblNSIPS_OFFLINE.Location = New System.Drawing.Point(725, 5)
        Me.lblNSIPS_OFFLINE.Name = "lblNSIPS_OFFLINE"
        Me.lblNSIPS_OFFLINE.Size = New System.Drawing.Size(91, 38)
        Me.lblNSIPS_OFFLINE.TabIndex = 4421
        Me.lblNSIPS_OFFLINE.Text = "NSIPS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "オフライン"
        Me.lblNSIPS_OFFLINE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNSIPS_OFFLINE.Visible = False
        '
        'lblGYOTAI
        '
        Me.lblGYOTAI.BackColor = System.Drawing.Color.Yellow
        Me.lblGYOTAI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGYOTAI.ForeColor = System.Drawing.Color.Black
        Me.lblGYOTAI.Location = New System.Drawing.Point(314, 8)
        Me.lblGYOTAI.Name = "lblGYOTAI"
        Me.lblGYOTAI.Size = New System.Drawing.Size(16, 16)
        Me.lblGYOTAI.TabIndex = 4422
        Me.lblGYOTAI.Text = "P"
        Me.lblGYOTAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picEPARK
        '
        Me.picEPARK.Image = CType(resources.GetObject("picEPARK.Image"), System.Drawing.Image)
        Me.picEPARK.Location = New System.Drawing.Point(6, 39)
        Me.picEPARK.Name = "picEPARK"
        Me.picEPARK.Size = New System.Drawing.Size(323, 50)
        Me.picEPARK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEPARK.TabIndex = 4423
        Me.picEPARK.TabStop = False
        Me.picEPARK.Visible = False
        '
        'BackgroundWorker1
        '
        '
        'timBackgroundWorker
        '
        Me.timBackgroundWorker.Interval = 1000
        '
        'frm00MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblGYOTAI)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblNSIPS_OFFLINE)
        Me.Controls.Add(Me.lblKAISETSU_NO)
        Me.Controls.Add(Me.lblDLKBN)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.lblOFFLINE)
        Me.Controls.Add(Me.lblMSTUP)
        Me.Controls.Add(Me.lblCHECK)
        Me.Controls.Add(Me.picHACYU)
        Me.Controls.Add(Me.lblVERSION)
        Me.Controls.Add(Me.lblPRITSU)
        Me.Controls.Add(Me.lblUSERID)
        Me.Controls.Add(Me.lblHEAD_TOKEI)
        Me.Controls.Add(Me.lblHEAD_OPENAME)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHEAD_POSNO)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHEAD_TENPO)
        Me.Controls.Add(Me.lblHEAD_EDATE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblCHAIN)
        Me.Controls.Add(Me.picEPARK)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm00MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picOSI_08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSI_07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTANAOROSHI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGLORY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOSHIRASE.ResumeLayout(False)
        Me.pnlOSHIRASE.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.picOSHIRASE_CLOSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJYUYOU.ResumeLayout(False)
        Me.pnlJYUYOU.PerformLayout()
        CType(Me.picOSI_06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSI_05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSI_04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSI_03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSHIRASE_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSHIRASE_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSI_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSI_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOSHIRASE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGNO.ResumeLayout(False)
        Me.pnlGNO.PerformLayout()
        CType(Me.picNOJOB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFKEY21.ResumeLayout(False)
        Me.pnlFKEY20.ResumeLayout(False)
        Me.pnlFKEY20.PerformLayout()
        Me.pnlFKEY19.ResumeLayout(False)
        Me.pnlFKEY19.PerformLayout()
        Me.pnlFKEY18.ResumeLayout(False)
        Me.pnlFKEY18.PerformLayout()
        Me.pnlFKEY17.ResumeLayout(False)
        Me.pnlFKEY17.PerformLayout()
        Me.pnlFKEY16.ResumeLayout(False)
        Me.pnlFKEY16.PerformLayout()
        Me.pnlFKEY15.ResumeLayout(False)
        Me.pnlFKEY15.PerformLayout()
        Me.pnlFKEY14.ResumeLayout(False)
        Me.pnlFKEY14.PerformLayout()
        Me.pnlFKEY13.ResumeLayout(False)
        Me.pnlFKEY13.PerformLayout()
        Me.pnlFKEY12.ResumeLayout(False)
        Me.pnlFKEY12.PerformLayout()
        Me.pnlFKEY10.ResumeLayout(False)
        Me.pnlFKEY09.ResumeLayout(False)
        Me.pnlFKEY11.ResumeLayout(False)
        Me.pnlESC.ResumeLayout(False)
        Me.pnlFKEY08.ResumeLayout(False)
        Me.pnlFKEY07.ResumeLayout(False)
        Me.pnlFKEY06.ResumeLayout(False)
        Me.pnlFKEY05.ResumeLayout(False)
        Me.pnlFKEY01.ResumeLayout(False)
        Me.pnlFKEY02.ResumeLayout(False)
        Me.pnlFKEY03.ResumeLayout(False)
        Me.pnlFKEY04.ResumeLayout(False)
        CType(Me.picIMG01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREPORT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIMG05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picARIDAKA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSEISAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREPORT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNYUKIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIMG02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTERMINAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKIKI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIMG03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJOURNAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLOGOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIMG08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIMG09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSETTEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBACK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPOWER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picREBOOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPGEND, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLOGIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGOMIBAKO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEND, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlTRIAL.ResumeLayout(False)
        CType(Me.picGLYON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKOGUCHI.ResumeLayout(False)
        Me.pnlKOGUCHI.PerformLayout()
        Me.pnlKAISETSU.ResumeLayout(False)
        Me.pnlKAISETSU.PerformLayout()
        CType(Me.picOPEMANI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.picCSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRECOVERY.ResumeLayout(False)
        Me.pnlSYSPARA.ResumeLayout(False)
        Me.pnlUPLOAD.ResumeLayout(False)
        CType(Me.picDIVPRT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCONTROL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHACYU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEPARK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
