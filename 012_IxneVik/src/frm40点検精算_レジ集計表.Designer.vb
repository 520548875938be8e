<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm40点検精算_レジ集計表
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm40点検精算_レジ集計表))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnRECOV = New System.Windows.Forms.Button()
        Me.pnlBUMON = New System.Windows.Forms.Panel()
        Me.cmbBUMON = New System.Windows.Forms.ComboBox()
        Me.lblBUMON = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlZEIKBN = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picKOMI_ON = New System.Windows.Forms.PictureBox()
        Me.picKOMI_OFF = New System.Windows.Forms.PictureBox()
        Me.lblMODE = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpEDATE = New System.Windows.Forms.DateTimePicker()
        Me._lblTitle_0 = New System.Windows.Forms.Label()
        Me.dtpSDATE = New System.Windows.Forms.DateTimePicker()
        Me.btnSYUKEI = New System.Windows.Forms.Button()
        Me.lblKikanStart = New System.Windows.Forms.Label()
        Me.lblZENJISTU = New System.Windows.Forms.Label()
        Me.lblHONJITSU = New System.Windows.Forms.Label()
        Me.btnZenSeisanbi = New System.Windows.Forms.Button()
        Me.btnToujitsu = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblRECOVER = New System.Windows.Forms.Label()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblREPORT_NAME = New System.Windows.Forms.Label()
        Me.lstPRTDSP = New System.Windows.Forms.ListBox()
        Me.cmdFOCUS = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picPRINT2_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picPRINT1_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT1_OFF = New System.Windows.Forms.PictureBox()
        Me.pnlPRTKBN = New System.Windows.Forms.Panel()
        Me.pnlREGNO = New System.Windows.Forms.Panel()
        Me.txtREGNO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlBUMON.SuspendLayout()
        Me.pnlZEIKBN.SuspendLayout()
        CType(Me.picKOMI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKOMI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPRTKBN.SuspendLayout()
        Me.pnlREGNO.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 688)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(934, 30)
        Me.StatusStrip1.TabIndex = 4129
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timSTART
        '
        Me.timSTART.Interval = 50
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnRECOV)
        Me.Panel1.Controls.Add(Me.pnlBUMON)
        Me.Panel1.Controls.Add(Me.pnlZEIKBN)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.dtpEDATE)
        Me.Panel1.Controls.Add(Me._lblTitle_0)
        Me.Panel1.Controls.Add(Me.dtpSDATE)
        Me.Panel1.Controls.Add(Me.btnSYUKEI)
        Me.Panel1.Location = New System.Drawing.Point(450, 254)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 289)
        Me.Panel1.TabIndex = 4162
        '
        'btnRECOV
        '
        Me.btnRECOV.BackColor = System.Drawing.Color.SteelBlue
        Me.btnRECOV.ForeColor = System.Drawing.Color.White
        Me.btnRECOV.Location = New System.Drawing.Point(33, 227)
        Me.btnRECOV.Name = "btnRECOV"
        Me.btnRECOV.Size = New System.Drawing.Size(126, 29)
        Me.btnRECOV.TabIndex = 10201
        Me.btnRECOV.Text = "現金在高リカバリ"
        Me.btnRECOV.UseVisualStyleBackColor = False
        Me.btnRECOV.Visible = False
        '
        'pnlBUMON
        '
        Me.pnlBUMON.Controls.Add(Me.cmbBUMON)
        Me.pnlBUMON.Controls.Add(Me.lblBUMON)
        Me.pnlBUMON.Controls.Add(Me.Label4)
        Me.pnlBUMON.Location = New System.Drawing.Point(17, 109)
        Me.pnlBUMON.Name = "pnlBUMON"
        Me.pnlBUMON.Size = New System.Drawing.Size(423, 52)
        Me.pnlBUMON.TabIndex = 10200
        Me.pnlBUMON.Visible = False
        '
        'cmbBUMON
        '
        Me.cmbBUMON.BackColor = System.Drawing.Color.White
        Me.cmbBUMON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUMON.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUMON.FormattingEnabled = True
        Me.cmbBUMON.Location = New System.Drawing.Point(130, 9)
        Me.cmbBUMON.Name = "cmbBUMON"
        Me.cmbBUMON.Size = New System.Drawing.Size(282, 36)
        Me.cmbBUMON.TabIndex = 10199
        '
        'lblBUMON
        '
        Me.lblBUMON.BackColor = System.Drawing.Color.SteelBlue
        Me.lblBUMON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBUMON.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBUMON.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUMON.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBUMON.Location = New System.Drawing.Point(8, 9)
        Me.lblBUMON.Name = "lblBUMON"
        Me.lblBUMON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBUMON.Size = New System.Drawing.Size(117, 35)
        Me.lblBUMON.TabIndex = 10198
        Me.lblBUMON.Text = "部　門"
        Me.lblBUMON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(129, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(284, 38)
        Me.Label4.TabIndex = 10200
        '
        'pnlZEIKBN
        '
        Me.pnlZEIKBN.Controls.Add(Me.Label2)
        Me.pnlZEIKBN.Controls.Add(Me.picKOMI_ON)
        Me.pnlZEIKBN.Controls.Add(Me.picKOMI_OFF)
        Me.pnlZEIKBN.Controls.Add(Me.lblMODE)
        Me.pnlZEIKBN.Location = New System.Drawing.Point(32, 191)
        Me.pnlZEIKBN.Name = "pnlZEIKBN"
        Me.pnlZEIKBN.Size = New System.Drawing.Size(230, 32)
        Me.pnlZEIKBN.TabIndex = 10197
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(38, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 23)
        Me.Label2.TabIndex = 10194
        Me.Label2.Text = "金額に消費税を"
        '
        'picKOMI_ON
        '
        Me.picKOMI_ON.Image = CType(resources.GetObject("picKOMI_ON.Image"), System.Drawing.Image)
        Me.picKOMI_ON.Location = New System.Drawing.Point(5, 0)
        Me.picKOMI_ON.Name = "picKOMI_ON"
        Me.picKOMI_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKOMI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKOMI_ON.TabIndex = 10192
        Me.picKOMI_ON.TabStop = False
        Me.picKOMI_ON.Visible = False
        Me.picKOMI_ON.WaitOnLoad = True
        '
        'picKOMI_OFF
        '
        Me.picKOMI_OFF.Image = CType(resources.GetObject("picKOMI_OFF.Image"), System.Drawing.Image)
        Me.picKOMI_OFF.Location = New System.Drawing.Point(5, 0)
        Me.picKOMI_OFF.Name = "picKOMI_OFF"
        Me.picKOMI_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKOMI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKOMI_OFF.TabIndex = 10191
        Me.picKOMI_OFF.TabStop = False
        '
        'lblMODE
        '
        Me.lblMODE.AutoSize = True
        Me.lblMODE.BackColor = System.Drawing.Color.Transparent
        Me.lblMODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMODE.ForeColor = System.Drawing.Color.Black
        Me.lblMODE.Location = New System.Drawing.Point(149, 5)
        Me.lblMODE.Name = "lblMODE"
        Me.lblMODE.Size = New System.Drawing.Size(70, 23)
        Me.lblMODE.TabIndex = 10193
        Me.lblMODE.Text = "含まない"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(25, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(117, 35)
        Me.Label1.TabIndex = 4148
        Me.Label1.Text = "期　間"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(147, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(75, 36)
        Me.Label12.TabIndex = 4147
        Me.Label12.Text = "終了"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpEDATE
        '
        Me.dtpEDATE.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEDATE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEDATE.Location = New System.Drawing.Point(224, 59)
        Me.dtpEDATE.Name = "dtpEDATE"
        Me.dtpEDATE.Size = New System.Drawing.Size(205, 36)
        Me.dtpEDATE.TabIndex = 4146
        '
        '_lblTitle_0
        '
        Me._lblTitle_0.BackColor = System.Drawing.Color.LightSteelBlue
        Me._lblTitle_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_0.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTitle_0.Location = New System.Drawing.Point(147, 17)
        Me._lblTitle_0.Name = "_lblTitle_0"
        Me._lblTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_0.Size = New System.Drawing.Size(75, 36)
        Me._lblTitle_0.TabIndex = 4134
        Me._lblTitle_0.Text = "開始"
        Me._lblTitle_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpSDATE
        '
        Me.dtpSDATE.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpSDATE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpSDATE.Location = New System.Drawing.Point(224, 17)
        Me.dtpSDATE.Name = "dtpSDATE"
        Me.dtpSDATE.Size = New System.Drawing.Size(205, 36)
        Me.dtpSDATE.TabIndex = 4135
        '
        'btnSYUKEI
        '
        Me.btnSYUKEI.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSYUKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSYUKEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSYUKEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSYUKEI.Image = CType(resources.GetObject("btnSYUKEI.Image"), System.Drawing.Image)
        Me.btnSYUKEI.Location = New System.Drawing.Point(288, 186)
        Me.btnSYUKEI.Name = "btnSYUKEI"
        Me.btnSYUKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSYUKEI.Size = New System.Drawing.Size(120, 70)
        Me.btnSYUKEI.TabIndex = 4156
        Me.btnSYUKEI.UseVisualStyleBackColor = False
        '
        'lblKikanStart
        '
        Me.lblKikanStart.BackColor = System.Drawing.Color.SteelBlue
        Me.lblKikanStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKikanStart.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikanStart.ForeColor = System.Drawing.Color.White
        Me.lblKikanStart.Location = New System.Drawing.Point(450, 77)
        Me.lblKikanStart.Name = "lblKikanStart"
        Me.lblKikanStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKikanStart.Size = New System.Drawing.Size(219, 36)
        Me.lblKikanStart.TabIndex = 3
        Me.lblKikanStart.Text = "集計条件"
        Me.lblKikanStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZENJISTU
        '
        Me.lblZENJISTU.AutoSize = True
        Me.lblZENJISTU.BackColor = System.Drawing.Color.Transparent
        Me.lblZENJISTU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZENJISTU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZENJISTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZENJISTU.Location = New System.Drawing.Point(258, 87)
        Me.lblZENJISTU.Name = "lblZENJISTU"
        Me.lblZENJISTU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZENJISTU.Size = New System.Drawing.Size(97, 15)
        Me.lblZENJISTU.TabIndex = 3814
        Me.lblZENJISTU.Text = "2001/12/31"
        Me.lblZENJISTU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHONJITSU
        '
        Me.lblHONJITSU.AutoSize = True
        Me.lblHONJITSU.BackColor = System.Drawing.Color.Transparent
        Me.lblHONJITSU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHONJITSU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHONJITSU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHONJITSU.Location = New System.Drawing.Point(98, 87)
        Me.lblHONJITSU.Name = "lblHONJITSU"
        Me.lblHONJITSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHONJITSU.Size = New System.Drawing.Size(97, 15)
        Me.lblHONJITSU.TabIndex = 3813
        Me.lblHONJITSU.Text = "2001/12/31"
        Me.lblHONJITSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnZenSeisanbi
        '
        Me.btnZenSeisanbi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnZenSeisanbi.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnZenSeisanbi.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnZenSeisanbi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZenSeisanbi.Image = CType(resources.GetObject("btnZenSeisanbi.Image"), System.Drawing.Image)
        Me.btnZenSeisanbi.Location = New System.Drawing.Point(245, 13)
        Me.btnZenSeisanbi.Name = "btnZenSeisanbi"
        Me.btnZenSeisanbi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnZenSeisanbi.Size = New System.Drawing.Size(120, 70)
        Me.btnZenSeisanbi.TabIndex = 9
        Me.btnZenSeisanbi.UseVisualStyleBackColor = False
        '
        'btnToujitsu
        '
        Me.btnToujitsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnToujitsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnToujitsu.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnToujitsu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnToujitsu.Image = CType(resources.GetObject("btnToujitsu.Image"), System.Drawing.Image)
        Me.btnToujitsu.Location = New System.Drawing.Point(85, 13)
        Me.btnToujitsu.Name = "btnToujitsu"
        Me.btnToujitsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnToujitsu.Size = New System.Drawing.Size(120, 70)
        Me.btnToujitsu.TabIndex = 8
        Me.btnToujitsu.UseVisualStyleBackColor = False
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.Color.SteelBlue
        Me.btnEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnd.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnd.Image = CType(resources.GetObject("btnEnd.Image"), System.Drawing.Image)
        Me.btnEnd.Location = New System.Drawing.Point(615, 581)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnd.Size = New System.Drawing.Size(120, 70)
        Me.btnEnd.TabIndex = 4158
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrint.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(765, 581)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrint.Size = New System.Drawing.Size(120, 70)
        Me.btnPrint.TabIndex = 4157
        Me.btnPrint.Text = vbCrLf
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblRECOVER)
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblREPORT_NAME)
        Me.Panel3.Location = New System.Drawing.Point(-1, 7)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(935, 54)
        Me.Panel3.TabIndex = 4155
        '
        'lblRECOVER
        '
        Me.lblRECOVER.AutoSize = True
        Me.lblRECOVER.BackColor = System.Drawing.Color.Transparent
        Me.lblRECOVER.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRECOVER.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRECOVER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRECOVER.Location = New System.Drawing.Point(752, 32)
        Me.lblRECOVER.Name = "lblRECOVER"
        Me.lblRECOVER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRECOVER.Size = New System.Drawing.Size(16, 15)
        Me.lblRECOVER.TabIndex = 3815
        Me.lblRECOVER.Text = "1"
        Me.lblRECOVER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(885, 7)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10221
        Me.picHELP.TabStop = False
        '
        'lblREPORT_NAME
        '
        Me.lblREPORT_NAME.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREPORT_NAME.ForeColor = System.Drawing.Color.White
        Me.lblREPORT_NAME.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblREPORT_NAME.Location = New System.Drawing.Point(28, 11)
        Me.lblREPORT_NAME.Name = "lblREPORT_NAME"
        Me.lblREPORT_NAME.Size = New System.Drawing.Size(400, 36)
        Me.lblREPORT_NAME.TabIndex = 0
        Me.lblREPORT_NAME.Text = "店舗売上レポート"
        '
        'lstPRTDSP
        '
        Me.lstPRTDSP.BackColor = System.Drawing.SystemColors.Window
        Me.lstPRTDSP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPRTDSP.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstPRTDSP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstPRTDSP.ItemHeight = 15
        Me.lstPRTDSP.Location = New System.Drawing.Point(20, 77)
        Me.lstPRTDSP.Name = "lstPRTDSP"
        Me.lstPRTDSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPRTDSP.Size = New System.Drawing.Size(397, 589)
        Me.lstPRTDSP.TabIndex = 4154
        '
        'cmdFOCUS
        '
        Me.cmdFOCUS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFOCUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFOCUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFOCUS.Location = New System.Drawing.Point(31, 606)
        Me.cmdFOCUS.Name = "cmdFOCUS"
        Me.cmdFOCUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFOCUS.Size = New System.Drawing.Size(73, 17)
        Me.cmdFOCUS.TabIndex = 4153
        Me.cmdFOCUS.TabStop = False
        Me.cmdFOCUS.Text = "cmdFOCUS"
        Me.cmdFOCUS.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(1238, 736)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(73, 18)
        Me.btnFOCUS.TabIndex = 4163
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblZENJISTU)
        Me.Panel2.Controls.Add(Me.lblHONJITSU)
        Me.Panel2.Controls.Add(Me.btnZenSeisanbi)
        Me.Panel2.Controls.Add(Me.btnToujitsu)
        Me.Panel2.Location = New System.Drawing.Point(450, 126)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 117)
        Me.Panel2.TabIndex = 4164
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(69, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(53, 18)
        Me.Label17.TabIndex = 10247
        Me.Label17.Text = "A４用紙"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT2_ON
        '
        Me.picPRINT2_ON.Image = CType(resources.GetObject("picPRINT2_ON.Image"), System.Drawing.Image)
        Me.picPRINT2_ON.Location = New System.Drawing.Point(37, 67)
        Me.picPRINT2_ON.Name = "picPRINT2_ON"
        Me.picPRINT2_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT2_ON.TabIndex = 10246
        Me.picPRINT2_ON.TabStop = False
        Me.picPRINT2_ON.Visible = False
        Me.picPRINT2_ON.WaitOnLoad = True
        '
        'picPRINT2_OFF
        '
        Me.picPRINT2_OFF.Image = CType(resources.GetObject("picPRINT2_OFF.Image"), System.Drawing.Image)
        Me.picPRINT2_OFF.Location = New System.Drawing.Point(37, 67)
        Me.picPRINT2_OFF.Name = "picPRINT2_OFF"
        Me.picPRINT2_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT2_OFF.TabIndex = 10245
        Me.picPRINT2_OFF.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(69, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(56, 18)
        Me.Label16.TabIndex = 10244
        Me.Label16.Text = "レシート"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(33, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(40, 23)
        Me.Label15.TabIndex = 10243
        Me.Label15.Text = "印刷"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT1_ON
        '
        Me.picPRINT1_ON.Image = CType(resources.GetObject("picPRINT1_ON.Image"), System.Drawing.Image)
        Me.picPRINT1_ON.Location = New System.Drawing.Point(37, 31)
        Me.picPRINT1_ON.Name = "picPRINT1_ON"
        Me.picPRINT1_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_ON.TabIndex = 10242
        Me.picPRINT1_ON.TabStop = False
        Me.picPRINT1_ON.WaitOnLoad = True
        '
        'picPRINT1_OFF
        '
        Me.picPRINT1_OFF.Image = CType(resources.GetObject("picPRINT1_OFF.Image"), System.Drawing.Image)
        Me.picPRINT1_OFF.Location = New System.Drawing.Point(37, 31)
        Me.picPRINT1_OFF.Name = "picPRINT1_OFF"
        Me.picPRINT1_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_OFF.TabIndex = 10241
        Me.picPRINT1_OFF.TabStop = False
        '
        'pnlPRTKBN
        '
        Me.pnlPRTKBN.Controls.Add(Me.Label17)
        Me.pnlPRTKBN.Controls.Add(Me.picPRINT2_ON)
        Me.pnlPRTKBN.Controls.Add(Me.picPRINT2_OFF)
        Me.pnlPRTKBN.Controls.Add(Me.Label16)
        Me.pnlPRTKBN.Controls.Add(Me.Label15)
        Me.pnlPRTKBN.Controls.Add(Me.picPRINT1_ON)
        Me.pnlPRTKBN.Controls.Add(Me.picPRINT1_OFF)
        Me.pnlPRTKBN.Location = New System.Drawing.Point(451, 554)
        Me.pnlPRTKBN.Name = "pnlPRTKBN"
        Me.pnlPRTKBN.Size = New System.Drawing.Size(147, 111)
        Me.pnlPRTKBN.TabIndex = 10248
        '
        'pnlREGNO
        '
        Me.pnlREGNO.Controls.Add(Me.txtREGNO)
        Me.pnlREGNO.Controls.Add(Me.Label3)
        Me.pnlREGNO.Location = New System.Drawing.Point(710, 75)
        Me.pnlREGNO.Name = "pnlREGNO"
        Me.pnlREGNO.Size = New System.Drawing.Size(202, 45)
        Me.pnlREGNO.TabIndex = 10249
        Me.pnlREGNO.Visible = False
        '
        'txtREGNO
        '
        Me.txtREGNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtREGNO.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtREGNO.Location = New System.Drawing.Point(113, 4)
        Me.txtREGNO.Name = "txtREGNO"
        Me.txtREGNO.Size = New System.Drawing.Size(54, 36)
        Me.txtREGNO.TabIndex = 10200
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(10, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(97, 35)
        Me.Label3.TabIndex = 10199
        Me.Label3.Text = "レジNo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm40点検精算_レジ集計表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(934, 718)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlREGNO)
        Me.Controls.Add(Me.pnlPRTKBN)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.lblKikanStart)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lstPRTDSP)
        Me.Controls.Add(Me.cmdFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm40点検精算_レジ集計表"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlBUMON.ResumeLayout(False)
        Me.pnlZEIKBN.ResumeLayout(False)
        Me.pnlZEIKBN.PerformLayout()
        CType(Me.picKOMI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKOMI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPRTKBN.ResumeLayout(False)
        Me.pnlPRTKBN.PerformLayout()
        Me.pnlREGNO.ResumeLayout(False)
        Me.pnlREGNO.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents timSTART As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblKikanStart As System.Windows.Forms.Label
    Friend WithEvents dtpEDATE As System.Windows.Forms.DateTimePicker
    Public WithEvents _lblTitle_0 As System.Windows.Forms.Label
    Public WithEvents lblZENJISTU As System.Windows.Forms.Label
    Friend WithEvents dtpSDATE As System.Windows.Forms.DateTimePicker
    Public WithEvents lblHONJITSU As System.Windows.Forms.Label
    Public WithEvents btnZenSeisanbi As System.Windows.Forms.Button
    Public WithEvents btnToujitsu As System.Windows.Forms.Button
    Public WithEvents btnEnd As System.Windows.Forms.Button
    Public WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents btnSYUKEI As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblREPORT_NAME As System.Windows.Forms.Label
    Public WithEvents lstPRTDSP As System.Windows.Forms.ListBox
    Public WithEvents cmdFOCUS As System.Windows.Forms.Button
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlZEIKBN As System.Windows.Forms.Panel
    Friend WithEvents picKOMI_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKOMI_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents lblMODE As System.Windows.Forms.Label
    Public WithEvents lblBUMON As System.Windows.Forms.Label
    Friend WithEvents pnlBUMON As System.Windows.Forms.Panel
    Friend WithEvents cmbBUMON As System.Windows.Forms.ComboBox
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblRECOVER As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picPRINT2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picPRINT2_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents picPRINT1_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picPRINT1_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPRTKBN As System.Windows.Forms.Panel
    Friend WithEvents pnlREGNO As System.Windows.Forms.Panel
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtREGNO As System.Windows.Forms.TextBox
    Friend WithEvents btnRECOV As System.Windows.Forms.Button
End Class
