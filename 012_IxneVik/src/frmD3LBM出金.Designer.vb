<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmD3LBM出金
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD3LBM出金))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlERROR = New System.Windows.Forms.Panel()
        Me.picERROR_ON = New System.Windows.Forms.PictureBox()
        Me.picERROR_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AxOPOSCashChanger1 = New AxOposCashChanger_CCO.AxOPOSCashChanger()
        Me.pnlKINSYU = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblKIN103 = New System.Windows.Forms.Label()
        Me.txtMAI103 = New System.Windows.Forms.TextBox()
        Me.lblKINSYU103 = New System.Windows.Forms.Label()
        Me.picTENKEY = New System.Windows.Forms.PictureBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblKIN110 = New System.Windows.Forms.Label()
        Me.lblKIN109 = New System.Windows.Forms.Label()
        Me.lblKIN108 = New System.Windows.Forms.Label()
        Me.lblKIN104 = New System.Windows.Forms.Label()
        Me.lblKIN102 = New System.Windows.Forms.Label()
        Me.lblKIN101 = New System.Windows.Forms.Label()
        Me.lblKIN107 = New System.Windows.Forms.Label()
        Me.lblKIN106 = New System.Windows.Forms.Label()
        Me.lblKIN105 = New System.Windows.Forms.Label()
        Me.txtMAI108 = New System.Windows.Forms.TextBox()
        Me.txtMAI109 = New System.Windows.Forms.TextBox()
        Me.txtMAI110 = New System.Windows.Forms.TextBox()
        Me.txtMAI106 = New System.Windows.Forms.TextBox()
        Me.lblGOUKEI = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMAI105 = New System.Windows.Forms.TextBox()
        Me.lblKINSYU110 = New System.Windows.Forms.Label()
        Me.lblKINSYU109 = New System.Windows.Forms.Label()
        Me.lblKINSYU108 = New System.Windows.Forms.Label()
        Me.txtMAI104 = New System.Windows.Forms.TextBox()
        Me.txtMAI102 = New System.Windows.Forms.TextBox()
        Me.txtMAI101 = New System.Windows.Forms.TextBox()
        Me.lblKINSYU104 = New System.Windows.Forms.Label()
        Me.lblKINSYU102 = New System.Windows.Forms.Label()
        Me.lblKINSYU101 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblKINSYU107 = New System.Windows.Forms.Label()
        Me.lblKINSYU106 = New System.Windows.Forms.Label()
        Me.lblKINSYU105 = New System.Windows.Forms.Label()
        Me.txtMAI107 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picKINSYU_ON = New System.Windows.Forms.PictureBox()
        Me.picKINSYU_OFF = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.lblHENKIN = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnHENKIN = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.pnlERROR.SuspendLayout()
        CType(Me.picERROR_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picERROR_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKINSYU.SuspendLayout()
        CType(Me.picTENKEY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picKINSYU_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKINSYU_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(575, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(57, 18)
        Me.Label7.TabIndex = 10430
        Me.Label7.Text = "LAUREL"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlERROR
        '
        Me.pnlERROR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlERROR.Controls.Add(Me.picERROR_ON)
        Me.pnlERROR.Controls.Add(Me.picERROR_OFF)
        Me.pnlERROR.Controls.Add(Me.Label6)
        Me.pnlERROR.Location = New System.Drawing.Point(43, 425)
        Me.pnlERROR.Name = "pnlERROR"
        Me.pnlERROR.Size = New System.Drawing.Size(127, 60)
        Me.pnlERROR.TabIndex = 10429
        '
        'picERROR_ON
        '
        Me.picERROR_ON.Image = CType(resources.GetObject("picERROR_ON.Image"), System.Drawing.Image)
        Me.picERROR_ON.Location = New System.Drawing.Point(81, 15)
        Me.picERROR_ON.Name = "picERROR_ON"
        Me.picERROR_ON.Size = New System.Drawing.Size(30, 30)
        Me.picERROR_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picERROR_ON.TabIndex = 10296
        Me.picERROR_ON.TabStop = False
        Me.picERROR_ON.Visible = False
        Me.picERROR_ON.WaitOnLoad = True
        '
        'picERROR_OFF
        '
        Me.picERROR_OFF.Image = CType(resources.GetObject("picERROR_OFF.Image"), System.Drawing.Image)
        Me.picERROR_OFF.Location = New System.Drawing.Point(81, 15)
        Me.picERROR_OFF.Name = "picERROR_OFF"
        Me.picERROR_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picERROR_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picERROR_OFF.TabIndex = 10295
        Me.picERROR_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(11, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 28)
        Me.Label6.TabIndex = 10297
        Me.Label6.Text = "エラー"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AxOPOSCashChanger1
        '
        Me.AxOPOSCashChanger1.Enabled = True
        Me.AxOPOSCashChanger1.Location = New System.Drawing.Point(402, 501)
        Me.AxOPOSCashChanger1.Name = "AxOPOSCashChanger1"
        Me.AxOPOSCashChanger1.OcxState = CType(resources.GetObject("AxOPOSCashChanger1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOPOSCashChanger1.Size = New System.Drawing.Size(192, 192)
        Me.AxOPOSCashChanger1.TabIndex = 10428
        '
        'pnlKINSYU
        '
        Me.pnlKINSYU.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlKINSYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINSYU.Controls.Add(Me.Label1)
        Me.pnlKINSYU.Controls.Add(Me.Label2)
        Me.pnlKINSYU.Controls.Add(Me.Label5)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN103)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI103)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU103)
        Me.pnlKINSYU.Controls.Add(Me.picTENKEY)
        Me.pnlKINSYU.Controls.Add(Me.Label29)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN110)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN109)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN108)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN104)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN102)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN101)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN107)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN106)
        Me.pnlKINSYU.Controls.Add(Me.lblKIN105)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI108)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI109)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI110)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI106)
        Me.pnlKINSYU.Controls.Add(Me.lblGOUKEI)
        Me.pnlKINSYU.Controls.Add(Me.Label14)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI105)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU110)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU109)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU108)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI104)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI102)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI101)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU104)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU102)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU101)
        Me.pnlKINSYU.Controls.Add(Me.Label67)
        Me.pnlKINSYU.Controls.Add(Me.Label47)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU107)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU106)
        Me.pnlKINSYU.Controls.Add(Me.lblKINSYU105)
        Me.pnlKINSYU.Controls.Add(Me.txtMAI107)
        Me.pnlKINSYU.Controls.Add(Me.Label3)
        Me.pnlKINSYU.Location = New System.Drawing.Point(43, 194)
        Me.pnlKINSYU.Name = "pnlKINSYU"
        Me.pnlKINSYU.Size = New System.Drawing.Size(551, 210)
        Me.pnlKINSYU.TabIndex = 10426
        Me.pnlKINSYU.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(380, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(104, 18)
        Me.Label1.TabIndex = 10315
        Me.Label1.Text = "金　　　額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(258, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 18)
        Me.Label2.TabIndex = 10313
        Me.Label2.Text = "金　種"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(332, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(47, 18)
        Me.Label5.TabIndex = 10314
        Me.Label5.Text = "枚数"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIN103
        '
        Me.lblKIN103.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN103.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN103.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN103.Location = New System.Drawing.Point(487, 175)
        Me.lblKIN103.Name = "lblKIN103"
        Me.lblKIN103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN103.Size = New System.Drawing.Size(53, 25)
        Me.lblKIN103.TabIndex = 10312
        Me.lblKIN103.Text = "0"
        Me.lblKIN103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIN103.Visible = False
        '
        'txtMAI103
        '
        Me.txtMAI103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI103.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI103.Location = New System.Drawing.Point(487, 148)
        Me.txtMAI103.MaxLength = 3
        Me.txtMAI103.Name = "txtMAI103"
        Me.txtMAI103.Size = New System.Drawing.Size(53, 25)
        Me.txtMAI103.TabIndex = 10311
        Me.txtMAI103.Text = "0"
        Me.txtMAI103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMAI103.Visible = False
        '
        'lblKINSYU103
        '
        Me.lblKINSYU103.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU103.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU103.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU103.Location = New System.Drawing.Point(487, 121)
        Me.lblKINSYU103.Name = "lblKINSYU103"
        Me.lblKINSYU103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU103.Size = New System.Drawing.Size(53, 25)
        Me.lblKINSYU103.TabIndex = 10310
        Me.lblKINSYU103.Text = "2,000"
        Me.lblKINSYU103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKINSYU103.Visible = False
        '
        'picTENKEY
        '
        Me.picTENKEY.Image = CType(resources.GetObject("picTENKEY.Image"), System.Drawing.Image)
        Me.picTENKEY.Location = New System.Drawing.Point(493, 27)
        Me.picTENKEY.Name = "picTENKEY"
        Me.picTENKEY.Size = New System.Drawing.Size(44, 56)
        Me.picTENKEY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY.TabIndex = 10309
        Me.picTENKEY.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(145, 27)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(104, 18)
        Me.Label29.TabIndex = 10308
        Me.Label29.Text = "金　　　額"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIN110
        '
        Me.lblKIN110.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN110.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN110.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN110.Location = New System.Drawing.Point(379, 136)
        Me.lblKIN110.Name = "lblKIN110"
        Me.lblKIN110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN110.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN110.TabIndex = 10307
        Me.lblKIN110.Text = "1"
        Me.lblKIN110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN109
        '
        Me.lblKIN109.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN109.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN109.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN109.Location = New System.Drawing.Point(379, 106)
        Me.lblKIN109.Name = "lblKIN109"
        Me.lblKIN109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN109.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN109.TabIndex = 10306
        Me.lblKIN109.Text = "5"
        Me.lblKIN109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN108
        '
        Me.lblKIN108.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN108.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN108.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN108.Location = New System.Drawing.Point(379, 76)
        Me.lblKIN108.Name = "lblKIN108"
        Me.lblKIN108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN108.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN108.TabIndex = 10305
        Me.lblKIN108.Text = "10"
        Me.lblKIN108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN104
        '
        Me.lblKIN104.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN104.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN104.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN104.Location = New System.Drawing.Point(144, 106)
        Me.lblKIN104.Name = "lblKIN104"
        Me.lblKIN104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN104.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN104.TabIndex = 10301
        Me.lblKIN104.Text = "1,000"
        Me.lblKIN104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN102
        '
        Me.lblKIN102.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN102.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN102.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN102.Location = New System.Drawing.Point(144, 76)
        Me.lblKIN102.Name = "lblKIN102"
        Me.lblKIN102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN102.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN102.TabIndex = 10300
        Me.lblKIN102.Text = "5,000"
        Me.lblKIN102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN101
        '
        Me.lblKIN101.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN101.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN101.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN101.Location = New System.Drawing.Point(144, 46)
        Me.lblKIN101.Name = "lblKIN101"
        Me.lblKIN101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN101.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN101.TabIndex = 10299
        Me.lblKIN101.Text = "1,000,000"
        Me.lblKIN101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN107
        '
        Me.lblKIN107.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN107.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN107.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN107.Location = New System.Drawing.Point(379, 46)
        Me.lblKIN107.Name = "lblKIN107"
        Me.lblKIN107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN107.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN107.TabIndex = 10304
        Me.lblKIN107.Text = "50"
        Me.lblKIN107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN106
        '
        Me.lblKIN106.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN106.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN106.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN106.Location = New System.Drawing.Point(144, 166)
        Me.lblKIN106.Name = "lblKIN106"
        Me.lblKIN106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN106.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN106.TabIndex = 10303
        Me.lblKIN106.Text = "100"
        Me.lblKIN106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKIN105
        '
        Me.lblKIN105.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIN105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIN105.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKIN105.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIN105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKIN105.Location = New System.Drawing.Point(144, 136)
        Me.lblKIN105.Name = "lblKIN105"
        Me.lblKIN105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKIN105.Size = New System.Drawing.Size(105, 31)
        Me.lblKIN105.TabIndex = 10302
        Me.lblKIN105.Text = "500"
        Me.lblKIN105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI108
        '
        Me.txtMAI108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI108.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI108.Location = New System.Drawing.Point(331, 76)
        Me.txtMAI108.MaxLength = 3
        Me.txtMAI108.Name = "txtMAI108"
        Me.txtMAI108.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI108.TabIndex = 4039
        Me.txtMAI108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI109
        '
        Me.txtMAI109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI109.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI109.Location = New System.Drawing.Point(331, 106)
        Me.txtMAI109.MaxLength = 3
        Me.txtMAI109.Name = "txtMAI109"
        Me.txtMAI109.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI109.TabIndex = 4040
        Me.txtMAI109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI110
        '
        Me.txtMAI110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI110.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI110.Location = New System.Drawing.Point(331, 136)
        Me.txtMAI110.MaxLength = 3
        Me.txtMAI110.Name = "txtMAI110"
        Me.txtMAI110.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI110.TabIndex = 4041
        Me.txtMAI110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI106
        '
        Me.txtMAI106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI106.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI106.Location = New System.Drawing.Point(96, 166)
        Me.txtMAI106.MaxLength = 3
        Me.txtMAI106.Name = "txtMAI106"
        Me.txtMAI106.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI106.TabIndex = 4034
        Me.txtMAI106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGOUKEI
        '
        Me.lblGOUKEI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblGOUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGOUKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGOUKEI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGOUKEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGOUKEI.Location = New System.Drawing.Point(333, 170)
        Me.lblGOUKEI.Name = "lblGOUKEI"
        Me.lblGOUKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGOUKEI.Size = New System.Drawing.Size(151, 32)
        Me.lblGOUKEI.TabIndex = 4045
        Me.lblGOUKEI.Text = "0"
        Me.lblGOUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(258, 170)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(74, 32)
        Me.Label14.TabIndex = 4044
        Me.Label14.Text = "合 計"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMAI105
        '
        Me.txtMAI105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI105.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI105.Location = New System.Drawing.Point(96, 136)
        Me.txtMAI105.MaxLength = 3
        Me.txtMAI105.Name = "txtMAI105"
        Me.txtMAI105.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI105.TabIndex = 4033
        Me.txtMAI105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKINSYU110
        '
        Me.lblKINSYU110.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU110.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU110.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU110.Location = New System.Drawing.Point(258, 136)
        Me.lblKINSYU110.Name = "lblKINSYU110"
        Me.lblKINSYU110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU110.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU110.TabIndex = 4038
        Me.lblKINSYU110.Text = "1"
        Me.lblKINSYU110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU109
        '
        Me.lblKINSYU109.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU109.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU109.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU109.Location = New System.Drawing.Point(258, 106)
        Me.lblKINSYU109.Name = "lblKINSYU109"
        Me.lblKINSYU109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU109.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU109.TabIndex = 4037
        Me.lblKINSYU109.Text = "5"
        Me.lblKINSYU109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU108
        '
        Me.lblKINSYU108.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU108.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU108.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU108.Location = New System.Drawing.Point(258, 76)
        Me.lblKINSYU108.Name = "lblKINSYU108"
        Me.lblKINSYU108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU108.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU108.TabIndex = 4036
        Me.lblKINSYU108.Text = "10"
        Me.lblKINSYU108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI104
        '
        Me.txtMAI104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI104.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI104.Location = New System.Drawing.Point(96, 106)
        Me.txtMAI104.MaxLength = 3
        Me.txtMAI104.Name = "txtMAI104"
        Me.txtMAI104.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI104.TabIndex = 4029
        Me.txtMAI104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI102
        '
        Me.txtMAI102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI102.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI102.Location = New System.Drawing.Point(96, 76)
        Me.txtMAI102.MaxLength = 3
        Me.txtMAI102.Name = "txtMAI102"
        Me.txtMAI102.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI102.TabIndex = 4026
        Me.txtMAI102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMAI101
        '
        Me.txtMAI101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI101.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI101.Location = New System.Drawing.Point(96, 46)
        Me.txtMAI101.MaxLength = 3
        Me.txtMAI101.Name = "txtMAI101"
        Me.txtMAI101.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI101.TabIndex = 4025
        Me.txtMAI101.Text = "1"
        Me.txtMAI101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKINSYU104
        '
        Me.lblKINSYU104.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU104.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU104.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU104.Location = New System.Drawing.Point(23, 106)
        Me.lblKINSYU104.Name = "lblKINSYU104"
        Me.lblKINSYU104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU104.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU104.TabIndex = 4009
        Me.lblKINSYU104.Text = "1,000"
        Me.lblKINSYU104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU102
        '
        Me.lblKINSYU102.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU102.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU102.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU102.Location = New System.Drawing.Point(23, 76)
        Me.lblKINSYU102.Name = "lblKINSYU102"
        Me.lblKINSYU102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU102.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU102.TabIndex = 3996
        Me.lblKINSYU102.Text = "5,000"
        Me.lblKINSYU102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU101
        '
        Me.lblKINSYU101.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU101.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU101.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU101.Location = New System.Drawing.Point(23, 46)
        Me.lblKINSYU101.Name = "lblKINSYU101"
        Me.lblKINSYU101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU101.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU101.TabIndex = 3993
        Me.lblKINSYU101.Text = "10,000"
        Me.lblKINSYU101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.SteelBlue
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(23, 27)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(73, 18)
        Me.Label67.TabIndex = 3995
        Me.Label67.Text = "金　種"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.SteelBlue
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(97, 27)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(47, 18)
        Me.Label47.TabIndex = 4022
        Me.Label47.Text = "枚数"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKINSYU107
        '
        Me.lblKINSYU107.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU107.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU107.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU107.Location = New System.Drawing.Point(258, 46)
        Me.lblKINSYU107.Name = "lblKINSYU107"
        Me.lblKINSYU107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU107.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU107.TabIndex = 4032
        Me.lblKINSYU107.Text = "50"
        Me.lblKINSYU107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU106
        '
        Me.lblKINSYU106.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU106.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU106.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU106.Location = New System.Drawing.Point(23, 166)
        Me.lblKINSYU106.Name = "lblKINSYU106"
        Me.lblKINSYU106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU106.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU106.TabIndex = 4031
        Me.lblKINSYU106.Text = "100"
        Me.lblKINSYU106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU105
        '
        Me.lblKINSYU105.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKINSYU105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU105.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU105.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU105.Location = New System.Drawing.Point(23, 136)
        Me.lblKINSYU105.Name = "lblKINSYU105"
        Me.lblKINSYU105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU105.Size = New System.Drawing.Size(74, 31)
        Me.lblKINSYU105.TabIndex = 4030
        Me.lblKINSYU105.Text = "500"
        Me.lblKINSYU105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAI107
        '
        Me.txtMAI107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMAI107.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAI107.Location = New System.Drawing.Point(331, 46)
        Me.txtMAI107.MaxLength = 3
        Me.txtMAI107.Name = "txtMAI107"
        Me.txtMAI107.Size = New System.Drawing.Size(49, 31)
        Me.txtMAI107.TabIndex = 4035
        Me.txtMAI107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(20, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(106, 24)
        Me.Label3.TabIndex = 10298
        Me.Label3.Text = "金種別出金数"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.picKINSYU_ON)
        Me.Panel2.Controls.Add(Me.picKINSYU_OFF)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Location = New System.Drawing.Point(450, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(142, 60)
        Me.Panel2.TabIndex = 10427
        '
        'picKINSYU_ON
        '
        Me.picKINSYU_ON.Image = CType(resources.GetObject("picKINSYU_ON.Image"), System.Drawing.Image)
        Me.picKINSYU_ON.Location = New System.Drawing.Point(100, 15)
        Me.picKINSYU_ON.Name = "picKINSYU_ON"
        Me.picKINSYU_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKINSYU_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKINSYU_ON.TabIndex = 10296
        Me.picKINSYU_ON.TabStop = False
        Me.picKINSYU_ON.Visible = False
        Me.picKINSYU_ON.WaitOnLoad = True
        '
        'picKINSYU_OFF
        '
        Me.picKINSYU_OFF.Image = CType(resources.GetObject("picKINSYU_OFF.Image"), System.Drawing.Image)
        Me.picKINSYU_OFF.Location = New System.Drawing.Point(100, 15)
        Me.picKINSYU_OFF.Name = "picKINSYU_OFF"
        Me.picKINSYU_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKINSYU_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKINSYU_OFF.TabIndex = 10295
        Me.picKINSYU_OFF.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(7, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(88, 28)
        Me.Label17.TabIndex = 10297
        Me.Label17.Text = "金種指定"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMSG
        '
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(60, 77)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(530, 26)
        Me.lblMSG.TabIndex = 10425
        Me.lblMSG.Text = "以下の金額を出金しますか。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHENKIN
        '
        Me.lblHENKIN.BackColor = System.Drawing.Color.White
        Me.lblHENKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHENKIN.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHENKIN.ForeColor = System.Drawing.Color.Black
        Me.lblHENKIN.Location = New System.Drawing.Point(191, 120)
        Me.lblHENKIN.Name = "lblHENKIN"
        Me.lblHENKIN.Size = New System.Drawing.Size(244, 60)
        Me.lblHENKIN.TabIndex = 10424
        Me.lblHENKIN.Text = "0"
        Me.lblHENKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(43, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 60)
        Me.Label4.TabIndex = 10423
        Me.Label4.Text = "出 金 額"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHENKIN
        '
        Me.btnHENKIN.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHENKIN.Image = CType(resources.GetObject("btnHENKIN.Image"), System.Drawing.Image)
        Me.btnHENKIN.Location = New System.Drawing.Point(460, 425)
        Me.btnHENKIN.Name = "btnHENKIN"
        Me.btnHENKIN.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKIN.TabIndex = 10422
        Me.btnHENKIN.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(310, 425)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10421
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 518)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(638, 30)
        Me.StatusStrip1.TabIndex = 10420
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(550, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 50)
        Me.Panel1.TabIndex = 10419
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(590, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10219
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(40, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(279, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "セルフ入金機　出金処理"
        '
        'timSTART
        '
        Me.timSTART.Interval = 50
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.Location = New System.Drawing.Point(603, 77)
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(23, 18)
        Me.txtINDATA.TabIndex = 10431
        Me.txtINDATA.Visible = False
        '
        'frmD3LBM出金
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(638, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.pnlERROR)
        Me.Controls.Add(Me.AxOPOSCashChanger1)
        Me.Controls.Add(Me.pnlKINSYU)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.lblHENKIN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnHENKIN)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmD3LBM出金"
        Me.pnlERROR.ResumeLayout(False)
        Me.pnlERROR.PerformLayout()
        CType(Me.picERROR_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picERROR_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKINSYU.ResumeLayout(False)
        Me.pnlKINSYU.PerformLayout()
        CType(Me.picTENKEY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picKINSYU_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKINSYU_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Label7 As Label
    Friend WithEvents pnlERROR As Panel
    Friend WithEvents picERROR_ON As PictureBox
    Friend WithEvents picERROR_OFF As PictureBox
    Public WithEvents Label6 As Label
    Friend WithEvents AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger
    Friend WithEvents pnlKINSYU As Panel
    Public WithEvents Label1 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label5 As Label
    Public WithEvents lblKIN103 As Label
    Friend WithEvents txtMAI103 As TextBox
    Public WithEvents lblKINSYU103 As Label
    Friend WithEvents picTENKEY As PictureBox
    Public WithEvents Label29 As Label
    Public WithEvents lblKIN110 As Label
    Public WithEvents lblKIN109 As Label
    Public WithEvents lblKIN108 As Label
    Public WithEvents lblKIN104 As Label
    Public WithEvents lblKIN102 As Label
    Public WithEvents lblKIN101 As Label
    Public WithEvents lblKIN107 As Label
    Public WithEvents lblKIN106 As Label
    Public WithEvents lblKIN105 As Label
    Friend WithEvents txtMAI108 As TextBox
    Friend WithEvents txtMAI109 As TextBox
    Friend WithEvents txtMAI110 As TextBox
    Friend WithEvents txtMAI106 As TextBox
    Public WithEvents lblGOUKEI As Label
    Public WithEvents Label14 As Label
    Friend WithEvents txtMAI105 As TextBox
    Public WithEvents lblKINSYU110 As Label
    Public WithEvents lblKINSYU109 As Label
    Public WithEvents lblKINSYU108 As Label
    Friend WithEvents txtMAI104 As TextBox
    Friend WithEvents txtMAI102 As TextBox
    Friend WithEvents txtMAI101 As TextBox
    Public WithEvents lblKINSYU104 As Label
    Public WithEvents lblKINSYU102 As Label
    Public WithEvents lblKINSYU101 As Label
    Public WithEvents Label67 As Label
    Public WithEvents Label47 As Label
    Public WithEvents lblKINSYU107 As Label
    Public WithEvents lblKINSYU106 As Label
    Public WithEvents lblKINSYU105 As Label
    Friend WithEvents txtMAI107 As TextBox
    Public WithEvents Label3 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents picKINSYU_ON As PictureBox
    Friend WithEvents picKINSYU_OFF As PictureBox
    Public WithEvents Label17 As Label
    Friend WithEvents lblMSG As Label
    Friend WithEvents lblHENKIN As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnHENKIN As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents timSTART As Timer
    Friend WithEvents txtINDATA As TextBox
End Class
