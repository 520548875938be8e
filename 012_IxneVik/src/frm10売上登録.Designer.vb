Partial Class frm10売上登録
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblGOUKEI = New System.Windows.Forms.Label()
        Me.lblPointTotal_H = New System.Windows.Forms.Label()
        Me.lblPointFuyo_H = New System.Windows.Forms.Label()
        Me.lblPointTaisyo = New System.Windows.Forms.Label()
        Me.lblPointFuyo = New System.Windows.Forms.Label()
        Me.lblPointGoukei = New System.Windows.Forms.Label()
        Me.lblPointTaisyo_H = New System.Windows.Forms.Label()
        Me.lblTAX3_H = New System.Windows.Forms.Label()
        Me.lblZEIKIN2 = New System.Windows.Forms.Label()
        Me.lblTAX2_H = New System.Windows.Forms.Label()
        Me.lblSOTZEI2_H = New System.Windows.Forms.Label()
        Me.lblTAX1_H = New System.Windows.Forms.Label()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblZEIKIN1 = New System.Windows.Forms.Label()
        Me.lblSOTZEI1_H = New System.Windows.Forms.Label()
        Me.lblZEITAI1 = New System.Windows.Forms.Label()
        Me.lblZEITAI2 = New System.Windows.Forms.Label()
        Me.pnlSYOHIN = New System.Windows.Forms.Panel()
        Me.btnTNEB_CANCEL = New System.Windows.Forms.Button()
        Me.lblTABLINE = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnTABNEB02 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnTABNEB04 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblWAKU3 = New System.Windows.Forms.Label()
        Me.lblWAKU1 = New System.Windows.Forms.Label()
        Me.lblWAKU4 = New System.Windows.Forms.Label()
        Me.lblWAKU2 = New System.Windows.Forms.Label()
        Me.lblTANKA30 = New System.Windows.Forms.Label()
        Me.lblTANKA29 = New System.Windows.Forms.Label()
        Me.lblTANKA28 = New System.Windows.Forms.Label()
        Me.lblTANKA27 = New System.Windows.Forms.Label()
        Me.lblTANKA26 = New System.Windows.Forms.Label()
        Me.btnSHO26 = New System.Windows.Forms.Button()
        Me.btnSHO27 = New System.Windows.Forms.Button()
        Me.btnSHO28 = New System.Windows.Forms.Button()
        Me.btnSHO29 = New System.Windows.Forms.Button()
        Me.btnSHO30 = New System.Windows.Forms.Button()
        Me.lblTANKA02 = New System.Windows.Forms.Label()
        Me.lblTANKA25 = New System.Windows.Forms.Label()
        Me.lblTANKA24 = New System.Windows.Forms.Label()
        Me.lblTANKA23 = New System.Windows.Forms.Label()
        Me.lblTANKA22 = New System.Windows.Forms.Label()
        Me.lblTANKA21 = New System.Windows.Forms.Label()
        Me.lblTANKA20 = New System.Windows.Forms.Label()
        Me.lblTANKA19 = New System.Windows.Forms.Label()
        Me.lblTANKA18 = New System.Windows.Forms.Label()
        Me.lblTANKA17 = New System.Windows.Forms.Label()
        Me.lblTANKA16 = New System.Windows.Forms.Label()
        Me.lblTANKA15 = New System.Windows.Forms.Label()
        Me.lblTANKA14 = New System.Windows.Forms.Label()
        Me.lblTANKA13 = New System.Windows.Forms.Label()
        Me.lblTANKA12 = New System.Windows.Forms.Label()
        Me.lblTANKA11 = New System.Windows.Forms.Label()
        Me.lblTANKA10 = New System.Windows.Forms.Label()
        Me.lblTANKA09 = New System.Windows.Forms.Label()
        Me.lblTANKA08 = New System.Windows.Forms.Label()
        Me.lblTANKA07 = New System.Windows.Forms.Label()
        Me.lblTANKA05 = New System.Windows.Forms.Label()
        Me.lblTANKA04 = New System.Windows.Forms.Label()
        Me.lblTANKA03 = New System.Windows.Forms.Label()
        Me.lblTANKA01 = New System.Windows.Forms.Label()
        Me.btnSHO21 = New System.Windows.Forms.Button()
        Me.btnSHO22 = New System.Windows.Forms.Button()
        Me.btnSHO23 = New System.Windows.Forms.Button()
        Me.btnSHO24 = New System.Windows.Forms.Button()
        Me.btnSHO25 = New System.Windows.Forms.Button()
        Me.btnSHO16 = New System.Windows.Forms.Button()
        Me.btnSHO17 = New System.Windows.Forms.Button()
        Me.btnSHO18 = New System.Windows.Forms.Button()
        Me.btnSHO19 = New System.Windows.Forms.Button()
        Me.btnSHO20 = New System.Windows.Forms.Button()
        Me.btnSHO11 = New System.Windows.Forms.Button()
        Me.btnSHO12 = New System.Windows.Forms.Button()
        Me.btnSHO13 = New System.Windows.Forms.Button()
        Me.btnSHO14 = New System.Windows.Forms.Button()
        Me.btnSHO15 = New System.Windows.Forms.Button()
        Me.btnSHO07 = New System.Windows.Forms.Button()
        Me.btnSHO08 = New System.Windows.Forms.Button()
        Me.btnSHO09 = New System.Windows.Forms.Button()
        Me.btnSHO10 = New System.Windows.Forms.Button()
        Me.btnSHO01 = New System.Windows.Forms.Button()
        Me.btnSHO03 = New System.Windows.Forms.Button()
        Me.btnSHO04 = New System.Windows.Forms.Button()
        Me.btnSHO05 = New System.Windows.Forms.Button()
        Me.lblTANKA06 = New System.Windows.Forms.Label()
        Me.btnSHO06 = New System.Windows.Forms.Button()
        Me.btnSHO02 = New System.Windows.Forms.Button()
        Me.btnTABNEB03 = New System.Windows.Forms.Button()
        Me.lblTABKEY5 = New System.Windows.Forms.Label()
        Me.btnTABNEB01 = New System.Windows.Forms.Button()
        Me.lblTABKEY4 = New System.Windows.Forms.Label()
        Me.lblTABKEY3 = New System.Windows.Forms.Label()
        Me.lblTABKEY2 = New System.Windows.Forms.Label()
        Me.lblTABKEY1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnlTORIHIKI = New System.Windows.Forms.Panel()
        Me.btnSNBKEY05 = New System.Windows.Forms.Button()
        Me.btnSNEB_CANCEL = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnSNBKEY02 = New System.Windows.Forms.Button()
        Me.pnlTORIHIKI3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnHRAI_CANCEL2 = New System.Windows.Forms.Button()
        Me.btnTRIKEY16 = New System.Windows.Forms.Button()
        Me.btnTRIKEY15 = New System.Windows.Forms.Button()
        Me.btnTRIKEY14 = New System.Windows.Forms.Button()
        Me.btnTRIKEY13 = New System.Windows.Forms.Button()
        Me.btnTRIKEY10 = New System.Windows.Forms.Button()
        Me.btnTRIKEY12 = New System.Windows.Forms.Button()
        Me.btnTRIKEY11 = New System.Windows.Forms.Button()
        Me.btnTRIKEY09 = New System.Windows.Forms.Button()
        Me.btnSNBKEY04 = New System.Windows.Forms.Button()
        Me.btnSNBKEY03 = New System.Windows.Forms.Button()
        Me.btnSNBKEY01 = New System.Windows.Forms.Button()
        Me.pnlTORIHIKI2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnHRAI_CANCEL = New System.Windows.Forms.Button()
        Me.btnTRIKEY08 = New System.Windows.Forms.Button()
        Me.btnTRIKEY07 = New System.Windows.Forms.Button()
        Me.btnTRIKEY06 = New System.Windows.Forms.Button()
        Me.btnTRIKEY05 = New System.Windows.Forms.Button()
        Me.btnTRIKEY02 = New System.Windows.Forms.Button()
        Me.btnTRIKEY04 = New System.Windows.Forms.Button()
        Me.btnTRIKEY03 = New System.Windows.Forms.Button()
        Me.btnTRIKEY01 = New System.Windows.Forms.Button()
        Me.lblINPUT_GUIDE1 = New System.Windows.Forms.Label()
        Me.lblINPUT_GUIDE1B = New System.Windows.Forms.Label()
        Me.pnlKINOU2_1 = New System.Windows.Forms.Panel()
        Me.btnKINOU22 = New System.Windows.Forms.Button()
        Me.btnKINOU23 = New System.Windows.Forms.Button()
        Me.btnKINOU24 = New System.Windows.Forms.Button()
        Me.btnKINOU19 = New System.Windows.Forms.Button()
        Me.btnKINOU20 = New System.Windows.Forms.Button()
        Me.btnKINOU21 = New System.Windows.Forms.Button()
        Me.btnKINOU16 = New System.Windows.Forms.Button()
        Me.btnKINOU17 = New System.Windows.Forms.Button()
        Me.btnKINOU18 = New System.Windows.Forms.Button()
        Me.btnKINOU13 = New System.Windows.Forms.Button()
        Me.btnKINOU14 = New System.Windows.Forms.Button()
        Me.btnKINOU15 = New System.Windows.Forms.Button()
        Me.btnKINOU10 = New System.Windows.Forms.Button()
        Me.btnKINOU11 = New System.Windows.Forms.Button()
        Me.btnKINOU12 = New System.Windows.Forms.Button()
        Me.lblGOUKEI_H = New System.Windows.Forms.Label()
        Me.lblSYONEB_H2 = New System.Windows.Forms.Label()
        Me.lblSYONEB_H1 = New System.Windows.Forms.Label()
        Me.lblSYONEB2 = New System.Windows.Forms.Label()
        Me.lblSYONEB1 = New System.Windows.Forms.Label()
        Me.lblMODE = New System.Windows.Forms.Label()
        Me.lblHEADER7 = New System.Windows.Forms.Label()
        Me.lblHEADER6 = New System.Windows.Forms.Label()
        Me.lblHEADER5 = New System.Windows.Forms.Label()
        Me.lblHEAD3 = New System.Windows.Forms.Label()
        Me.lblHEADER3 = New System.Windows.Forms.Label()
        Me.lblHEADER4 = New System.Windows.Forms.Label()
        Me.pnlKINOU1 = New System.Windows.Forms.Panel()
        Me.btnKINOU07 = New System.Windows.Forms.Button()
        Me.btnKINOU08 = New System.Windows.Forms.Button()
        Me.btnKINOU06 = New System.Windows.Forms.Button()
        Me.btnKINOU04 = New System.Windows.Forms.Button()
        Me.btnKINOU03 = New System.Windows.Forms.Button()
        Me.btnKINOU05 = New System.Windows.Forms.Button()
        Me.btnKINOU02 = New System.Windows.Forms.Button()
        Me.btnKINOU09 = New System.Windows.Forms.Button()
        Me.btnKINOU01 = New System.Windows.Forms.Button()
        Me.lblHEADER2 = New System.Windows.Forms.Label()
        Me.lblHEADER1 = New System.Windows.Forms.Label()
        Me.lblLine6 = New System.Windows.Forms.Label()
        Me.lblLine7 = New System.Windows.Forms.Label()
        Me.lblLine5 = New System.Windows.Forms.Label()
        Me.lblLine4 = New System.Windows.Forms.Label()
        Me.lblLine3 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.lvwUriage = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlSIHARAI = New System.Windows.Forms.Panel()
        Me.Font18n = New System.Windows.Forms.Label()
        Me.Font18 = New System.Windows.Forms.Label()
        Me.Font16 = New System.Windows.Forms.Label()
        Me.Font14 = New System.Windows.Forms.Label()
        Me.Font12 = New System.Windows.Forms.Label()
        Me.Font11 = New System.Windows.Forms.Label()
        Me.Font10 = New System.Windows.Forms.Label()
        Me.Font09 = New System.Windows.Forms.Label()
        Me.Font08 = New System.Windows.Forms.Label()
        Me.lblTRINAM3 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblZNGAKU = New System.Windows.Forms.Label()
        Me.lblZNGAKU_H = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHAGAKU = New System.Windows.Forms.Label()
        Me.lblTRINAM2 = New System.Windows.Forms.Label()
        Me.lblTRINAM1 = New System.Windows.Forms.Label()
        Me.lblTRIKIN3 = New System.Windows.Forms.Label()
        Me.lblTRIKIN2 = New System.Windows.Forms.Label()
        Me.lblTRIKIN1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picSYOHIN = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip1_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.timPSET_MENU = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip3_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip4_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip4_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblSYOKEI = New System.Windows.Forms.Label()
        Me.lblNEB1_H = New System.Windows.Forms.Label()
        Me.lblHEADER8 = New System.Windows.Forms.Label()
        Me.lblNEB2_H = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblFUTAN = New System.Windows.Forms.Label()
        Me.lblHEADER9 = New System.Windows.Forms.Label()
        Me.pnlPOINT = New System.Windows.Forms.Panel()
        Me.lblPointRaiten_H = New System.Windows.Forms.Label()
        Me.lblPointRaiten = New System.Windows.Forms.Label()
        Me.lblPointRitsu_H = New System.Windows.Forms.Label()
        Me.lblPointRitsu = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblHEAD1 = New System.Windows.Forms.Label()
        Me.lblHEAD2 = New System.Windows.Forms.Label()
        Me.lblHEAD4 = New System.Windows.Forms.Label()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnlKINOU2_2 = New System.Windows.Forms.Panel()
        Me.btnKINOU37 = New System.Windows.Forms.Button()
        Me.btnKINOU38 = New System.Windows.Forms.Button()
        Me.btnKINOU39 = New System.Windows.Forms.Button()
        Me.btnKINOU34 = New System.Windows.Forms.Button()
        Me.btnKINOU35 = New System.Windows.Forms.Button()
        Me.btnKINOU36 = New System.Windows.Forms.Button()
        Me.btnKINOU31 = New System.Windows.Forms.Button()
        Me.btnKINOU32 = New System.Windows.Forms.Button()
        Me.btnKINOU33 = New System.Windows.Forms.Button()
        Me.btnKINOU28 = New System.Windows.Forms.Button()
        Me.btnKINOU29 = New System.Windows.Forms.Button()
        Me.btnKINOU30 = New System.Windows.Forms.Button()
        Me.btnKINOU25 = New System.Windows.Forms.Button()
        Me.btnKINOU26 = New System.Windows.Forms.Button()
        Me.btnKINOU27 = New System.Windows.Forms.Button()
        Me.timMODORU = New System.Windows.Forms.Timer(Me.components)
        Me.timHENKIN = New System.Windows.Forms.Timer(Me.components)
        Me.timGS1_128_KAIHI = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSYORI = New System.Windows.Forms.Label()
        Me.pnlSIDE = New System.Windows.Forms.Panel()
        Me.pnlHeaderBar = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.lblSYORICHU = New System.Windows.Forms.Label()
        Me.timKAIKEICHU = New System.Windows.Forms.Timer(Me.components)
        Me.pnlSELF_MODE = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlCANCEL = New System.Windows.Forms.Panel()
        Me.picCANCEL = New System.Windows.Forms.PictureBox()
        Me.pnlTRIBASE = New System.Windows.Forms.Panel()
        Me.btnTRIKEY20 = New System.Windows.Forms.Button()
        Me.btnTRIKEY19 = New System.Windows.Forms.Button()
        Me.btnTRIKEY18 = New System.Windows.Forms.Button()
        Me.btnTRIKEY17 = New System.Windows.Forms.Button()
        Me.pnlHEADER = New System.Windows.Forms.Panel()
        Me.lblURIAGE = New System.Windows.Forms.Label()
        Me.lblKANJYA = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblCLOSE = New System.Windows.Forms.Label()
        Me.lblBOTTOM_BAR = New System.Windows.Forms.Label()
        Me.pnlGUIDE = New System.Windows.Forms.Panel()
        Me.lblGUIDE = New System.Windows.Forms.Label()
        Me.lblTOP_BAR = New System.Windows.Forms.Label()
        Me.pnlSETSUMEI = New System.Windows.Forms.Panel()
        Me.picSETSUMEI = New System.Windows.Forms.PictureBox()
        Me.pnlKESSAI = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.pnlSYOHIN.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlTORIHIKI.SuspendLayout()
        Me.pnlTORIHIKI3.SuspendLayout()
        Me.pnlTORIHIKI2.SuspendLayout()
        Me.pnlKINOU2_1.SuspendLayout()
        Me.pnlKINOU1.SuspendLayout()
        Me.pnlSIHARAI.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picSYOHIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPOINT.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pnlKINOU2_2.SuspendLayout()
        Me.pnlSIDE.SuspendLayout()
        Me.pnlHeaderBar.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSELF_MODE.SuspendLayout()
        Me.pnlCANCEL.SuspendLayout()
        CType(Me.picCANCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTRIBASE.SuspendLayout()
        Me.pnlHEADER.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGUIDE.SuspendLayout()
        Me.pnlSETSUMEI.SuspendLayout()
        CType(Me.picSETSUMEI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKESSAI.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGOUKEI
        '
        Me.lblGOUKEI.BackColor = System.Drawing.Color.White
        Me.lblGOUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGOUKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGOUKEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGOUKEI.ForeColor = System.Drawing.Color.Black
        Me.lblGOUKEI.Location = New System.Drawing.Point(-1, 219)
        Me.lblGOUKEI.Name = "lblGOUKEI"
        Me.lblGOUKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGOUKEI.Size = New System.Drawing.Size(236, 42)
        Me.lblGOUKEI.TabIndex = 4186
        Me.lblGOUKEI.Text = "\9,999,999"
        Me.lblGOUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPointTotal_H
        '
        Me.lblPointTotal_H.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblPointTotal_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointTotal_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointTotal_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointTotal_H.ForeColor = System.Drawing.Color.White
        Me.lblPointTotal_H.Location = New System.Drawing.Point(175, 1)
        Me.lblPointTotal_H.Name = "lblPointTotal_H"
        Me.lblPointTotal_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointTotal_H.Size = New System.Drawing.Size(61, 21)
        Me.lblPointTotal_H.TabIndex = 4220
        Me.lblPointTotal_H.Text = "現在Ｐ"
        Me.lblPointTotal_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPointFuyo_H
        '
        Me.lblPointFuyo_H.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblPointFuyo_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointFuyo_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointFuyo_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointFuyo_H.ForeColor = System.Drawing.Color.White
        Me.lblPointFuyo_H.Location = New System.Drawing.Point(89, 1)
        Me.lblPointFuyo_H.Name = "lblPointFuyo_H"
        Me.lblPointFuyo_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointFuyo_H.Size = New System.Drawing.Size(53, 21)
        Me.lblPointFuyo_H.TabIndex = 4219
        Me.lblPointFuyo_H.Text = "今回Ｐ"
        Me.lblPointFuyo_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPointTaisyo
        '
        Me.lblPointTaisyo.BackColor = System.Drawing.Color.White
        Me.lblPointTaisyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointTaisyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointTaisyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointTaisyo.ForeColor = System.Drawing.Color.Black
        Me.lblPointTaisyo.Location = New System.Drawing.Point(0, 21)
        Me.lblPointTaisyo.Name = "lblPointTaisyo"
        Me.lblPointTaisyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointTaisyo.Size = New System.Drawing.Size(67, 22)
        Me.lblPointTaisyo.TabIndex = 4218
        Me.lblPointTaisyo.Text = "999,999"
        Me.lblPointTaisyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPointFuyo
        '
        Me.lblPointFuyo.BackColor = System.Drawing.Color.White
        Me.lblPointFuyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointFuyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointFuyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointFuyo.ForeColor = System.Drawing.Color.Black
        Me.lblPointFuyo.Location = New System.Drawing.Point(89, 21)
        Me.lblPointFuyo.Name = "lblPointFuyo"
        Me.lblPointFuyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointFuyo.Size = New System.Drawing.Size(52, 22)
        Me.lblPointFuyo.TabIndex = 4217
        Me.lblPointFuyo.Text = "99,999"
        Me.lblPointFuyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPointGoukei
        '
        Me.lblPointGoukei.BackColor = System.Drawing.Color.White
        Me.lblPointGoukei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointGoukei.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointGoukei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointGoukei.ForeColor = System.Drawing.Color.Black
        Me.lblPointGoukei.Location = New System.Drawing.Point(175, 21)
        Me.lblPointGoukei.Name = "lblPointGoukei"
        Me.lblPointGoukei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointGoukei.Size = New System.Drawing.Size(61, 22)
        Me.lblPointGoukei.TabIndex = 4216
        Me.lblPointGoukei.Text = "999,999"
        Me.lblPointGoukei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPointTaisyo_H
        '
        Me.lblPointTaisyo_H.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblPointTaisyo_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPointTaisyo_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointTaisyo_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPointTaisyo_H.ForeColor = System.Drawing.Color.White
        Me.lblPointTaisyo_H.Location = New System.Drawing.Point(0, 1)
        Me.lblPointTaisyo_H.Name = "lblPointTaisyo_H"
        Me.lblPointTaisyo_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointTaisyo_H.Size = New System.Drawing.Size(67, 21)
        Me.lblPointTaisyo_H.TabIndex = 4215
        Me.lblPointTaisyo_H.Text = "Ｐ対象額"
        Me.lblPointTaisyo_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTAX3_H
        '
        Me.lblTAX3_H.BackColor = System.Drawing.Color.SteelBlue
        Me.lblTAX3_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTAX3_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTAX3_H.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAX3_H.ForeColor = System.Drawing.Color.Black
        Me.lblTAX3_H.Location = New System.Drawing.Point(142, 136)
        Me.lblTAX3_H.Name = "lblTAX3_H"
        Me.lblTAX3_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTAX3_H.Size = New System.Drawing.Size(93, 18)
        Me.lblTAX3_H.TabIndex = 4211
        Me.lblTAX3_H.Text = "外税額"
        Me.lblTAX3_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZEIKIN2
        '
        Me.lblZEIKIN2.BackColor = System.Drawing.Color.White
        Me.lblZEIKIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIKIN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZEIKIN2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIKIN2.ForeColor = System.Drawing.Color.Black
        Me.lblZEIKIN2.Location = New System.Drawing.Point(142, 177)
        Me.lblZEIKIN2.Name = "lblZEIKIN2"
        Me.lblZEIKIN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZEIKIN2.Size = New System.Drawing.Size(93, 25)
        Me.lblZEIKIN2.TabIndex = 4210
        Me.lblZEIKIN2.Text = "0"
        Me.lblZEIKIN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTAX2_H
        '
        Me.lblTAX2_H.BackColor = System.Drawing.Color.SteelBlue
        Me.lblTAX2_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTAX2_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTAX2_H.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAX2_H.ForeColor = System.Drawing.Color.Black
        Me.lblTAX2_H.Location = New System.Drawing.Point(30, 136)
        Me.lblTAX2_H.Name = "lblTAX2_H"
        Me.lblTAX2_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTAX2_H.Size = New System.Drawing.Size(114, 18)
        Me.lblTAX2_H.TabIndex = 4205
        Me.lblTAX2_H.Text = "外税対象額"
        Me.lblTAX2_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSOTZEI2_H
        '
        Me.lblSOTZEI2_H.BackColor = System.Drawing.Color.White
        Me.lblSOTZEI2_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSOTZEI2_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOTZEI2_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSOTZEI2_H.ForeColor = System.Drawing.Color.Black
        Me.lblSOTZEI2_H.Location = New System.Drawing.Point(-1, 177)
        Me.lblSOTZEI2_H.Name = "lblSOTZEI2_H"
        Me.lblSOTZEI2_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOTZEI2_H.Size = New System.Drawing.Size(32, 25)
        Me.lblSOTZEI2_H.TabIndex = 4204
        Me.lblSOTZEI2_H.Text = "8%"
        Me.lblSOTZEI2_H.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTAX1_H
        '
        Me.lblTAX1_H.BackColor = System.Drawing.Color.SteelBlue
        Me.lblTAX1_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTAX1_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTAX1_H.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAX1_H.ForeColor = System.Drawing.Color.Black
        Me.lblTAX1_H.Location = New System.Drawing.Point(-1, 136)
        Me.lblTAX1_H.Name = "lblTAX1_H"
        Me.lblTAX1_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTAX1_H.Size = New System.Drawing.Size(32, 18)
        Me.lblTAX1_H.TabIndex = 4200
        Me.lblTAX1_H.Text = "率"
        Me.lblTAX1_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtINDATA
        '
        Me.txtINDATA.BackColor = System.Drawing.Color.Black
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.ForeColor = System.Drawing.Color.LightGreen
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(7, 12)
        Me.txtINDATA.MaxLength = 40
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(348, 48)
        Me.txtINDATA.TabIndex = 1
        Me.txtINDATA.Text = "12345678901234"
        Me.txtINDATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(7, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(352, 70)
        Me.Label21.TabIndex = 3832
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZEIKIN1
        '
        Me.lblZEIKIN1.BackColor = System.Drawing.Color.White
        Me.lblZEIKIN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIKIN1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZEIKIN1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIKIN1.ForeColor = System.Drawing.Color.Black
        Me.lblZEIKIN1.Location = New System.Drawing.Point(142, 153)
        Me.lblZEIKIN1.Name = "lblZEIKIN1"
        Me.lblZEIKIN1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZEIKIN1.Size = New System.Drawing.Size(93, 25)
        Me.lblZEIKIN1.TabIndex = 4199
        Me.lblZEIKIN1.Text = "999,999"
        Me.lblZEIKIN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSOTZEI1_H
        '
        Me.lblSOTZEI1_H.BackColor = System.Drawing.Color.White
        Me.lblSOTZEI1_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSOTZEI1_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOTZEI1_H.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSOTZEI1_H.ForeColor = System.Drawing.Color.Black
        Me.lblSOTZEI1_H.Location = New System.Drawing.Point(-1, 153)
        Me.lblSOTZEI1_H.Name = "lblSOTZEI1_H"
        Me.lblSOTZEI1_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOTZEI1_H.Size = New System.Drawing.Size(32, 25)
        Me.lblSOTZEI1_H.TabIndex = 4189
        Me.lblSOTZEI1_H.Text = "10%"
        Me.lblSOTZEI1_H.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZEITAI1
        '
        Me.lblZEITAI1.BackColor = System.Drawing.Color.White
        Me.lblZEITAI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEITAI1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZEITAI1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEITAI1.ForeColor = System.Drawing.Color.Black
        Me.lblZEITAI1.Location = New System.Drawing.Point(30, 153)
        Me.lblZEITAI1.Name = "lblZEITAI1"
        Me.lblZEITAI1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZEITAI1.Size = New System.Drawing.Size(114, 25)
        Me.lblZEITAI1.TabIndex = 4185
        Me.lblZEITAI1.Text = "9,999,999"
        Me.lblZEITAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZEITAI2
        '
        Me.lblZEITAI2.BackColor = System.Drawing.Color.White
        Me.lblZEITAI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEITAI2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZEITAI2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEITAI2.ForeColor = System.Drawing.Color.Black
        Me.lblZEITAI2.Location = New System.Drawing.Point(30, 177)
        Me.lblZEITAI2.Name = "lblZEITAI2"
        Me.lblZEITAI2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZEITAI2.Size = New System.Drawing.Size(114, 25)
        Me.lblZEITAI2.TabIndex = 4190
        Me.lblZEITAI2.Text = "0"
        Me.lblZEITAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSYOHIN
        '
        Me.pnlSYOHIN.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlSYOHIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSYOHIN.Controls.Add(Me.btnTNEB_CANCEL)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABLINE)
        Me.pnlSYOHIN.Controls.Add(Me.Label18)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB02)
        Me.pnlSYOHIN.Controls.Add(Me.Label17)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB04)
        Me.pnlSYOHIN.Controls.Add(Me.Panel3)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB03)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY5)
        Me.pnlSYOHIN.Controls.Add(Me.btnTABNEB01)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY4)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY3)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY2)
        Me.pnlSYOHIN.Controls.Add(Me.lblTABKEY1)
        Me.pnlSYOHIN.Controls.Add(Me.Label15)
        Me.pnlSYOHIN.Location = New System.Drawing.Point(0, 349)
        Me.pnlSYOHIN.Name = "pnlSYOHIN"
        Me.pnlSYOHIN.Size = New System.Drawing.Size(327, 387)
        Me.pnlSYOHIN.TabIndex = 4201
        '
        'btnTNEB_CANCEL
        '
        Me.btnTNEB_CANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnTNEB_CANCEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTNEB_CANCEL.Location = New System.Drawing.Point(876, 45)
        Me.btnTNEB_CANCEL.Name = "btnTNEB_CANCEL"
        Me.btnTNEB_CANCEL.Size = New System.Drawing.Size(112, 36)
        Me.btnTNEB_CANCEL.TabIndex = 3916
        Me.btnTNEB_CANCEL.Text = "値引取消"
        Me.btnTNEB_CANCEL.UseVisualStyleBackColor = False
        '
        'lblTABLINE
        '
        Me.lblTABLINE.BackColor = System.Drawing.Color.White
        Me.lblTABLINE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABLINE.ForeColor = System.Drawing.Color.Black
        Me.lblTABLINE.Location = New System.Drawing.Point(111, 18)
        Me.lblTABLINE.Name = "lblTABLINE"
        Me.lblTABLINE.Size = New System.Drawing.Size(4, 65)
        Me.lblTABLINE.TabIndex = 3948
        Me.lblTABLINE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Maroon
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(876, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(112, 35)
        Me.Label18.TabIndex = 3914
        Me.Label18.Text = "単品値引"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTABNEB02
        '
        Me.btnTABNEB02.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTABNEB02.Location = New System.Drawing.Point(876, 158)
        Me.btnTABNEB02.Name = "btnTABNEB02"
        Me.btnTABNEB02.Size = New System.Drawing.Size(112, 71)
        Me.btnTABNEB02.TabIndex = 24
        Me.btnTABNEB02.Text = "2"
        Me.btnTABNEB02.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(112, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(2, 65)
        Me.Label17.TabIndex = 3947
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTABNEB04
        '
        Me.btnTABNEB04.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTABNEB04.Location = New System.Drawing.Point(876, 298)
        Me.btnTABNEB04.Name = "btnTABNEB04"
        Me.btnTABNEB04.Size = New System.Drawing.Size(112, 71)
        Me.btnTABNEB04.TabIndex = 19
        Me.btnTABNEB04.Text = "4"
        Me.btnTABNEB04.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblWAKU3)
        Me.Panel3.Controls.Add(Me.lblWAKU1)
        Me.Panel3.Controls.Add(Me.lblWAKU4)
        Me.Panel3.Controls.Add(Me.lblWAKU2)
        Me.Panel3.Controls.Add(Me.lblTANKA30)
        Me.Panel3.Controls.Add(Me.lblTANKA29)
        Me.Panel3.Controls.Add(Me.lblTANKA28)
        Me.Panel3.Controls.Add(Me.lblTANKA27)
        Me.Panel3.Controls.Add(Me.lblTANKA26)
        Me.Panel3.Controls.Add(Me.btnSHO26)
        Me.Panel3.Controls.Add(Me.btnSHO27)
        Me.Panel3.Controls.Add(Me.btnSHO28)
        Me.Panel3.Controls.Add(Me.btnSHO29)
        Me.Panel3.Controls.Add(Me.btnSHO30)
        Me.Panel3.Controls.Add(Me.lblTANKA02)
        Me.Panel3.Controls.Add(Me.lblTANKA25)
        Me.Panel3.Controls.Add(Me.lblTANKA24)
        Me.Panel3.Controls.Add(Me.lblTANKA23)
        Me.Panel3.Controls.Add(Me.lblTANKA22)
        Me.Panel3.Controls.Add(Me.lblTANKA21)
        Me.Panel3.Controls.Add(Me.lblTANKA20)
        Me.Panel3.Controls.Add(Me.lblTANKA19)
        Me.Panel3.Controls.Add(Me.lblTANKA18)
        Me.Panel3.Controls.Add(Me.lblTANKA17)
        Me.Panel3.Controls.Add(Me.lblTANKA16)
        Me.Panel3.Controls.Add(Me.lblTANKA15)
        Me.Panel3.Controls.Add(Me.lblTANKA14)
        Me.Panel3.Controls.Add(Me.lblTANKA13)
        Me.Panel3.Controls.Add(Me.lblTANKA12)
        Me.Panel3.Controls.Add(Me.lblTANKA11)
        Me.Panel3.Controls.Add(Me.lblTANKA10)
        Me.Panel3.Controls.Add(Me.lblTANKA09)
        Me.Panel3.Controls.Add(Me.lblTANKA08)
        Me.Panel3.Controls.Add(Me.lblTANKA07)
        Me.Panel3.Controls.Add(Me.lblTANKA05)
        Me.Panel3.Controls.Add(Me.lblTANKA04)
        Me.Panel3.Controls.Add(Me.lblTANKA03)
        Me.Panel3.Controls.Add(Me.lblTANKA01)
        Me.Panel3.Controls.Add(Me.btnSHO21)
        Me.Panel3.Controls.Add(Me.btnSHO22)
        Me.Panel3.Controls.Add(Me.btnSHO23)
        Me.Panel3.Controls.Add(Me.btnSHO24)
        Me.Panel3.Controls.Add(Me.btnSHO25)
        Me.Panel3.Controls.Add(Me.btnSHO16)
        Me.Panel3.Controls.Add(Me.btnSHO17)
        Me.Panel3.Controls.Add(Me.btnSHO18)
        Me.Panel3.Controls.Add(Me.btnSHO19)
        Me.Panel3.Controls.Add(Me.btnSHO20)
        Me.Panel3.Controls.Add(Me.btnSHO11)
        Me.Panel3.Controls.Add(Me.btnSHO12)
        Me.Panel3.Controls.Add(Me.btnSHO13)
        Me.Panel3.Controls.Add(Me.btnSHO14)
        Me.Panel3.Controls.Add(Me.btnSHO15)
        Me.Panel3.Controls.Add(Me.btnSHO07)
        Me.Panel3.Controls.Add(Me.btnSHO08)
        Me.Panel3.Controls.Add(Me.btnSHO09)
        Me.Panel3.Controls.Add(Me.btnSHO10)
        Me.Panel3.Controls.Add(Me.btnSHO01)
        Me.Panel3.Controls.Add(Me.btnSHO03)
        Me.Panel3.Controls.Add(Me.btnSHO04)
        Me.Panel3.Controls.Add(Me.btnSHO05)
        Me.Panel3.Controls.Add(Me.lblTANKA06)
        Me.Panel3.Controls.Add(Me.btnSHO06)
        Me.Panel3.Controls.Add(Me.btnSHO02)
        Me.Panel3.Location = New System.Drawing.Point(121, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(746, 353)
        Me.Panel3.TabIndex = 3945
        '
        'lblWAKU3
        '
        Me.lblWAKU3.BackColor = System.Drawing.Color.Red
        Me.lblWAKU3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWAKU3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWAKU3.ForeColor = System.Drawing.Color.Red
        Me.lblWAKU3.Location = New System.Drawing.Point(0, 69)
        Me.lblWAKU3.Name = "lblWAKU3"
        Me.lblWAKU3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWAKU3.Size = New System.Drawing.Size(124, 3)
        Me.lblWAKU3.TabIndex = 4185
        Me.lblWAKU3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWAKU3.Visible = False
        '
        'lblWAKU1
        '
        Me.lblWAKU1.BackColor = System.Drawing.Color.Red
        Me.lblWAKU1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWAKU1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWAKU1.ForeColor = System.Drawing.Color.Red
        Me.lblWAKU1.Location = New System.Drawing.Point(0, 1)
        Me.lblWAKU1.Name = "lblWAKU1"
        Me.lblWAKU1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWAKU1.Size = New System.Drawing.Size(124, 3)
        Me.lblWAKU1.TabIndex = 4184
        Me.lblWAKU1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWAKU1.Visible = False
        '
        'lblWAKU4
        '
        Me.lblWAKU4.BackColor = System.Drawing.Color.Red
        Me.lblWAKU4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWAKU4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWAKU4.ForeColor = System.Drawing.Color.Red
        Me.lblWAKU4.Location = New System.Drawing.Point(123, 2)
        Me.lblWAKU4.Name = "lblWAKU4"
        Me.lblWAKU4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWAKU4.Size = New System.Drawing.Size(3, 71)
        Me.lblWAKU4.TabIndex = 4183
        Me.lblWAKU4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWAKU4.Visible = False
        '
        'lblWAKU2
        '
        Me.lblWAKU2.BackColor = System.Drawing.Color.Red
        Me.lblWAKU2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWAKU2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWAKU2.ForeColor = System.Drawing.Color.Red
        Me.lblWAKU2.Location = New System.Drawing.Point(0, 0)
        Me.lblWAKU2.Name = "lblWAKU2"
        Me.lblWAKU2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWAKU2.Size = New System.Drawing.Size(3, 71)
        Me.lblWAKU2.TabIndex = 4182
        Me.lblWAKU2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWAKU2.Visible = False
        '
        'lblTANKA30
        '
        Me.lblTANKA30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA30.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA30.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA30.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA30.Location = New System.Drawing.Point(634, 330)
        Me.lblTANKA30.Name = "lblTANKA30"
        Me.lblTANKA30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA30.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA30.TabIndex = 3922
        Me.lblTANKA30.Text = "1,500"
        Me.lblTANKA30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA29
        '
        Me.lblTANKA29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA29.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA29.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA29.Location = New System.Drawing.Point(631, 260)
        Me.lblTANKA29.Name = "lblTANKA29"
        Me.lblTANKA29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA29.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA29.TabIndex = 3921
        Me.lblTANKA29.Text = "1,500"
        Me.lblTANKA29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA28
        '
        Me.lblTANKA28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA28.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA28.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA28.Location = New System.Drawing.Point(631, 190)
        Me.lblTANKA28.Name = "lblTANKA28"
        Me.lblTANKA28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA28.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA28.TabIndex = 3920
        Me.lblTANKA28.Text = "1,500"
        Me.lblTANKA28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA27
        '
        Me.lblTANKA27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA27.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA27.Location = New System.Drawing.Point(631, 120)
        Me.lblTANKA27.Name = "lblTANKA27"
        Me.lblTANKA27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA27.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA27.TabIndex = 3919
        Me.lblTANKA27.Text = "1,500"
        Me.lblTANKA27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA26
        '
        Me.lblTANKA26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA26.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA26.Location = New System.Drawing.Point(631, 50)
        Me.lblTANKA26.Name = "lblTANKA26"
        Me.lblTANKA26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA26.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA26.TabIndex = 3918
        Me.lblTANKA26.Text = "1,500"
        Me.lblTANKA26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSHO26
        '
        Me.btnSHO26.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO26.Location = New System.Drawing.Point(621, 1)
        Me.btnSHO26.Name = "btnSHO26"
        Me.btnSHO26.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO26.TabIndex = 3917
        Me.btnSHO26.Text = "26"
        Me.btnSHO26.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO26.UseVisualStyleBackColor = True
        '
        'btnSHO27
        '
        Me.btnSHO27.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO27.Location = New System.Drawing.Point(621, 71)
        Me.btnSHO27.Name = "btnSHO27"
        Me.btnSHO27.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO27.TabIndex = 3916
        Me.btnSHO27.Text = "27"
        Me.btnSHO27.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO27.UseVisualStyleBackColor = True
        '
        'btnSHO28
        '
        Me.btnSHO28.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO28.Location = New System.Drawing.Point(621, 141)
        Me.btnSHO28.Name = "btnSHO28"
        Me.btnSHO28.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO28.TabIndex = 3915
        Me.btnSHO28.Text = "28"
        Me.btnSHO28.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO28.UseVisualStyleBackColor = True
        '
        'btnSHO29
        '
        Me.btnSHO29.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO29.Location = New System.Drawing.Point(621, 211)
        Me.btnSHO29.Name = "btnSHO29"
        Me.btnSHO29.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO29.TabIndex = 3914
        Me.btnSHO29.Text = "29"
        Me.btnSHO29.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO29.UseVisualStyleBackColor = True
        '
        'btnSHO30
        '
        Me.btnSHO30.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSHO30.Location = New System.Drawing.Point(621, 281)
        Me.btnSHO30.Name = "btnSHO30"
        Me.btnSHO30.Size = New System.Drawing.Size(124, 71)
        Me.btnSHO30.TabIndex = 3913
        Me.btnSHO30.Text = "30"
        Me.btnSHO30.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSHO30.UseVisualStyleBackColor = True
        '
        'lblTANKA02
        '
        Me.lblTANKA02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA02.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA02.Location = New System.Drawing.Point(11, 121)
        Me.lblTANKA02.Name = "lblTANKA02"
        Me.lblTANKA02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA02.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA02.TabIndex = 3889
        Me.lblTANKA02.Text = "1,500"
        Me.lblTANKA02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA25
        '
        Me.lblTANKA25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA25.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA25.Location = New System.Drawing.Point(510, 330)
        Me.lblTANKA25.Name = "lblTANKA25"
        Me.lblTANKA25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA25.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA25.TabIndex = 3912
        Me.lblTANKA25.Text = "1,500"
        Me.lblTANKA25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA24
        '
        Me.lblTANKA24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA24.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA24.Location = New System.Drawing.Point(507, 260)
        Me.lblTANKA24.Name = "lblTANKA24"
        Me.lblTANKA24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTANKA24.Size = New System.Drawing.Size(105, 16)
        Me.lblTANKA24.TabIndex = 3911
        Me.lblTANKA24.Text = "1,500"
        Me.lblTANKA24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANKA23
        '
        Me.lblTANKA23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTANKA23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTANKA23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA23.ForeColor = System.Drawing.Color.Black
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
