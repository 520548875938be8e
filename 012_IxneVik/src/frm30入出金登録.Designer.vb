<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm30入出金登録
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm30入出金登録))
        Me.lvwRIYU = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.lblNAIYO = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblRIYUTTL = New System.Windows.Forms.Label()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.PanelHD = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblLISTHEAD = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.txtRIYU = New System.Windows.Forms.TextBox()
        Me.lblMEAGARI = New System.Windows.Forms.Label()
        Me.lblRIYUTTL2 = New System.Windows.Forms.Label()
        Me.pnlYOTEI = New System.Windows.Forms.Panel()
        Me.dtpYOTEI = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLINE = New System.Windows.Forms.Label()
        Me.lblRIYU = New System.Windows.Forms.Label()
        Me.txtCODE2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlMAEBARAI = New System.Windows.Forms.Panel()
        Me.cmbSINSEI = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblKANJYA = New System.Windows.Forms.Label()
        Me.pnlKINGAKU = New System.Windows.Forms.Panel()
        Me.pnlZEIKBN = New System.Windows.Forms.Panel()
        Me.cmbZEIRIT = New System.Windows.Forms.ComboBox()
        Me.cmbZEIKBN = New System.Windows.Forms.ComboBox()
        Me.lblZEIKBN = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.timTORIKESHI = New System.Windows.Forms.Timer(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picPRINT2_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picPRINT1_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT1_OFF = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelHD.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlYOTEI.SuspendLayout()
        Me.pnlMAEBARAI.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlKINGAKU.SuspendLayout()
        Me.pnlZEIKBN.SuspendLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwRIYU
        '
        Me.lvwRIYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwRIYU.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader8})
        Me.lvwRIYU.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwRIYU.FullRowSelect = True
        Me.lvwRIYU.GridLines = True
        Me.lvwRIYU.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwRIYU.Location = New System.Drawing.Point(12, 115)
        Me.lvwRIYU.Name = "lvwRIYU"
        Me.lvwRIYU.Size = New System.Drawing.Size(458, 393)
        Me.lvwRIYU.SmallImageList = Me.ImageList1
        Me.lvwRIYU.TabIndex = 4133
        Me.lvwRIYU.TabStop = False
        Me.lvwRIYU.UseCompatibleStateImageBehavior = False
        Me.lvwRIYU.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "No"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 65
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "商品名"
        Me.ColumnHeader8.Width = 375
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'txtCODE
        '
        Me.txtCODE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE.Location = New System.Drawing.Point(602, 96)
        Me.txtCODE.MaxLength = 4
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Size = New System.Drawing.Size(58, 24)
        Me.txtCODE.TabIndex = 1
        Me.txtCODE.Text = "9999"
        Me.txtCODE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNAIYO
        '
        Me.lblNAIYO.BackColor = System.Drawing.Color.SeaGreen
        Me.lblNAIYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAIYO.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNAIYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAIYO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNAIYO.Location = New System.Drawing.Point(0, 0)
        Me.lblNAIYO.Name = "lblNAIYO"
        Me.lblNAIYO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNAIYO.Size = New System.Drawing.Size(102, 36)
        Me.lblNAIYO.TabIndex = 4132
        Me.lblNAIYO.Text = "金　　額"
        Me.lblNAIYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(898, 30)
        Me.StatusStrip1.TabIndex = 4131
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRIYUTTL
        '
        Me.lblRIYUTTL.BackColor = System.Drawing.Color.SeaGreen
        Me.lblRIYUTTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYUTTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRIYUTTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYUTTL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRIYUTTL.Location = New System.Drawing.Point(496, 90)
        Me.lblRIYUTTL.Name = "lblRIYUTTL"
        Me.lblRIYUTTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRIYUTTL.Size = New System.Drawing.Size(102, 36)
        Me.lblRIYUTTL.TabIndex = 4130
        Me.lblRIYUTTL.Text = "科目コード"
        Me.lblRIYUTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.Location = New System.Drawing.Point(110, 5)
        Me.txtINDATA.MaxLength = 7
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(96, 24)
        Me.txtINDATA.TabIndex = 3
        Me.txtINDATA.Text = " 9999999"
        Me.txtINDATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelHD
        '
        Me.PanelHD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PanelHD.Controls.Add(Me.picHELP)
        Me.PanelHD.Controls.Add(Me.lblTITLE)
        Me.PanelHD.Location = New System.Drawing.Point(0, 13)
        Me.PanelHD.Name = "PanelHD"
        Me.PanelHD.Size = New System.Drawing.Size(900, 50)
        Me.PanelHD.TabIndex = 4135
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(850, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10220
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(500, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "出金登録"
        '
        'lblLISTHEAD
        '
        Me.lblLISTHEAD.BackColor = System.Drawing.Color.SeaGreen
        Me.lblLISTHEAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLISTHEAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLISTHEAD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLISTHEAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLISTHEAD.Location = New System.Drawing.Point(12, 90)
        Me.lblLISTHEAD.Name = "lblLISTHEAD"
        Me.lblLISTHEAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLISTHEAD.Size = New System.Drawing.Size(458, 26)
        Me.lblLISTHEAD.TabIndex = 4136
        Me.lblLISTHEAD.Text = "出金科目"
        Me.lblLISTHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkGray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(80, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(1, 393)
        Me.Label7.TabIndex = 4137
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(451, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(1, 393)
        Me.Label8.TabIndex = 4138
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(750, 456)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 7
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(620, 457)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 8
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'txtRIYU
        '
        Me.txtRIYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRIYU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRIYU.Location = New System.Drawing.Point(105, 0)
        Me.txtRIYU.Multiline = True
        Me.txtRIYU.Name = "txtRIYU"
        Me.txtRIYU.Size = New System.Drawing.Size(261, 54)
        Me.txtRIYU.TabIndex = 2
        Me.txtRIYU.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'lblMEAGARI
        '
        Me.lblMEAGARI.BackColor = System.Drawing.Color.Khaki
        Me.lblMEAGARI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMEAGARI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMEAGARI.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMEAGARI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMEAGARI.Location = New System.Drawing.Point(739, 90)
        Me.lblMEAGARI.Name = "lblMEAGARI"
        Me.lblMEAGARI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMEAGARI.Size = New System.Drawing.Size(102, 36)
        Me.lblMEAGARI.TabIndex = 4144
        Me.lblMEAGARI.Text = "仮払金"
        Me.lblMEAGARI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIYUTTL2
        '
        Me.lblRIYUTTL2.BackColor = System.Drawing.Color.SeaGreen
        Me.lblRIYUTTL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYUTTL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRIYUTTL2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYUTTL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRIYUTTL2.Location = New System.Drawing.Point(0, 0)
        Me.lblRIYUTTL2.Name = "lblRIYUTTL2"
        Me.lblRIYUTTL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRIYUTTL2.Size = New System.Drawing.Size(102, 85)
        Me.lblRIYUTTL2.TabIndex = 4145
        Me.lblRIYUTTL2.Text = "摘　　要"
        Me.lblRIYUTTL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlYOTEI
        '
        Me.pnlYOTEI.Controls.Add(Me.dtpYOTEI)
        Me.pnlYOTEI.Controls.Add(Me.Label1)
        Me.pnlYOTEI.Location = New System.Drawing.Point(495, 393)
        Me.pnlYOTEI.Name = "pnlYOTEI"
        Me.pnlYOTEI.Size = New System.Drawing.Size(378, 42)
        Me.pnlYOTEI.TabIndex = 4153
        '
        'dtpYOTEI
        '
        Me.dtpYOTEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpYOTEI.Location = New System.Drawing.Point(105, 0)
        Me.dtpYOTEI.Name = "dtpYOTEI"
        Me.dtpYOTEI.Size = New System.Drawing.Size(202, 36)
        Me.dtpYOTEI.TabIndex = 4154
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SeaGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(102, 36)
        Me.Label1.TabIndex = 4147
        Me.Label1.Text = "精算予定日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLINE
        '
        Me.lblLINE.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblLINE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLINE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLINE.Location = New System.Drawing.Point(496, 135)
        Me.lblLINE.Name = "lblLINE"
        Me.lblLINE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE.Size = New System.Drawing.Size(370, 1)
        Me.lblLINE.TabIndex = 4154
        Me.lblLINE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIYU
        '
        Me.lblRIYU.BackColor = System.Drawing.Color.LightGray
        Me.lblRIYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRIYU.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.lblRIYU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRIYU.Location = New System.Drawing.Point(496, 223)
        Me.lblRIYU.Name = "lblRIYU"
        Me.lblRIYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRIYU.Size = New System.Drawing.Size(365, 27)
        Me.lblRIYU.TabIndex = 4155
        Me.lblRIYU.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblRIYU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCODE2
        '
        Me.txtCODE2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCODE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE2.Location = New System.Drawing.Point(107, 46)
        Me.txtCODE2.MaxLength = 4
        Me.txtCODE2.Name = "txtCODE2"
        Me.txtCODE2.Size = New System.Drawing.Size(58, 24)
        Me.txtCODE2.TabIndex = 4156
        Me.txtCODE2.Text = "9999"
        Me.txtCODE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SeaGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(0, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(102, 36)
        Me.Label3.TabIndex = 4157
        Me.Label3.Text = "使用科目"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMAEBARAI
        '
        Me.pnlMAEBARAI.Controls.Add(Me.cmbSINSEI)
        Me.pnlMAEBARAI.Controls.Add(Me.Label9)
        Me.pnlMAEBARAI.Controls.Add(Me.Label2)
        Me.pnlMAEBARAI.Controls.Add(Me.txtCODE2)
        Me.pnlMAEBARAI.Controls.Add(Me.Label3)
        Me.pnlMAEBARAI.Controls.Add(Me.Label5)
        Me.pnlMAEBARAI.Location = New System.Drawing.Point(495, 141)
        Me.pnlMAEBARAI.Name = "pnlMAEBARAI"
        Me.pnlMAEBARAI.Size = New System.Drawing.Size(378, 79)
        Me.pnlMAEBARAI.TabIndex = 4158
        '
        'cmbSINSEI
        '
        Me.cmbSINSEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSINSEI.FormattingEnabled = True
        Me.cmbSINSEI.Location = New System.Drawing.Point(106, 0)
        Me.cmbSINSEI.Name = "cmbSINSEI"
        Me.cmbSINSEI.Size = New System.Drawing.Size(240, 36)
        Me.cmbSINSEI.TabIndex = 4166
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SeaGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(102, 36)
        Me.Label9.TabIndex = 4164
        Me.Label9.Text = "申 請 者"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(181, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(165, 36)
        Me.Label2.TabIndex = 4158
        Me.Label2.Text = "仮払金を使用する目的の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "科目コード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(106, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(71, 36)
        Me.Label5.TabIndex = 4162
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblRIYUTTL2)
        Me.Panel2.Controls.Add(Me.txtRIYU)
        Me.Panel2.Controls.Add(Me.lblKANJYA)
        Me.Panel2.Location = New System.Drawing.Point(495, 255)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(378, 88)
        Me.Panel2.TabIndex = 4159
        '
        'lblKANJYA
        '
        Me.lblKANJYA.BackColor = System.Drawing.Color.LightGray
        Me.lblKANJYA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.lblKANJYA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA.Location = New System.Drawing.Point(105, 1)
        Me.lblKANJYA.Name = "lblKANJYA"
        Me.lblKANJYA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA.Size = New System.Drawing.Size(261, 84)
        Me.lblKANJYA.TabIndex = 4156
        Me.lblKANJYA.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKINGAKU
        '
        Me.pnlKINGAKU.Controls.Add(Me.pnlZEIKBN)
        Me.pnlKINGAKU.Controls.Add(Me.lblZEIKBN)
        Me.pnlKINGAKU.Controls.Add(Me.lblNAIYO)
        Me.pnlKINGAKU.Controls.Add(Me.txtINDATA)
        Me.pnlKINGAKU.Controls.Add(Me.Label6)
        Me.pnlKINGAKU.Location = New System.Drawing.Point(495, 346)
        Me.pnlKINGAKU.Name = "pnlKINGAKU"
        Me.pnlKINGAKU.Size = New System.Drawing.Size(378, 38)
        Me.pnlKINGAKU.TabIndex = 4160
        '
        'pnlZEIKBN
        '
        Me.pnlZEIKBN.BackColor = System.Drawing.Color.DimGray
        Me.pnlZEIKBN.Controls.Add(Me.cmbZEIRIT)
        Me.pnlZEIKBN.Controls.Add(Me.cmbZEIKBN)
        Me.pnlZEIKBN.Location = New System.Drawing.Point(223, 22)
        Me.pnlZEIKBN.Name = "pnlZEIKBN"
        Me.pnlZEIKBN.Size = New System.Drawing.Size(142, 33)
        Me.pnlZEIKBN.TabIndex = 4404
        Me.pnlZEIKBN.Visible = False
        '
        'cmbZEIRIT
        '
        Me.cmbZEIRIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZEIRIT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbZEIRIT.FormattingEnabled = True
        Me.cmbZEIRIT.Location = New System.Drawing.Point(84, 2)
        Me.cmbZEIRIT.Name = "cmbZEIRIT"
        Me.cmbZEIRIT.Size = New System.Drawing.Size(57, 31)
        Me.cmbZEIRIT.TabIndex = 4403
        '
        'cmbZEIKBN
        '
        Me.cmbZEIKBN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZEIKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbZEIKBN.FormattingEnabled = True
        Me.cmbZEIKBN.Location = New System.Drawing.Point(1, 2)
        Me.cmbZEIKBN.Name = "cmbZEIKBN"
        Me.cmbZEIKBN.Size = New System.Drawing.Size(82, 31)
        Me.cmbZEIKBN.TabIndex = 4402
        '
        'lblZEIKBN
        '
        Me.lblZEIKBN.AutoSize = True
        Me.lblZEIKBN.BackColor = System.Drawing.Color.Transparent
        Me.lblZEIKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZEIKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIKBN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZEIKBN.Location = New System.Drawing.Point(228, 8)
        Me.lblZEIKBN.Name = "lblZEIKBN"
        Me.lblZEIKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZEIKBN.Size = New System.Drawing.Size(123, 23)
        Me.lblZEIKBN.TabIndex = 4164
        Me.lblZEIKBN.Text = "消費税込み 10%"
        Me.lblZEIKBN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(105, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(114, 36)
        Me.Label6.TabIndex = 4163
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(601, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(71, 36)
        Me.Label4.TabIndex = 4161
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timTORIKESHI
        '
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(50, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(32, 18)
        Me.Label17.TabIndex = 10247
        Me.Label17.Text = "伝票"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT2_ON
        '
        Me.picPRINT2_ON.Image = CType(resources.GetObject("picPRINT2_ON.Image"), System.Drawing.Image)
        Me.picPRINT2_ON.Location = New System.Drawing.Point(18, 62)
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
        Me.picPRINT2_OFF.Location = New System.Drawing.Point(18, 62)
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
        Me.Label16.Location = New System.Drawing.Point(50, 32)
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
        Me.Label15.Location = New System.Drawing.Point(14, 0)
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
        Me.picPRINT1_ON.Location = New System.Drawing.Point(18, 26)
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
        Me.picPRINT1_OFF.Location = New System.Drawing.Point(18, 26)
        Me.picPRINT1_OFF.Name = "picPRINT1_OFF"
        Me.picPRINT1_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_OFF.TabIndex = 10241
        Me.picPRINT1_OFF.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.picPRINT2_ON)
        Me.Panel1.Controls.Add(Me.picPRINT2_OFF)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.picPRINT1_ON)
        Me.Panel1.Controls.Add(Me.picPRINT1_OFF)
        Me.Panel1.Location = New System.Drawing.Point(496, 438)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(109, 101)
        Me.Panel1.TabIndex = 10248
        '
        'frm30入出金登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(898, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlKINGAKU)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlMAEBARAI)
        Me.Controls.Add(Me.lblRIYU)
        Me.Controls.Add(Me.lblLINE)
        Me.Controls.Add(Me.pnlYOTEI)
        Me.Controls.Add(Me.lblMEAGARI)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblLISTHEAD)
        Me.Controls.Add(Me.PanelHD)
        Me.Controls.Add(Me.lvwRIYU)
        Me.Controls.Add(Me.txtCODE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblRIYUTTL)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm30入出金登録"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelHD.ResumeLayout(False)
        Me.PanelHD.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlYOTEI.ResumeLayout(False)
        Me.pnlMAEBARAI.ResumeLayout(False)
        Me.pnlMAEBARAI.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlKINGAKU.ResumeLayout(False)
        Me.pnlKINGAKU.PerformLayout()
        Me.pnlZEIKBN.ResumeLayout(False)
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwRIYU As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtCODE As System.Windows.Forms.TextBox
    Public WithEvents lblNAIYO As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents lblRIYUTTL As System.Windows.Forms.Label
    Friend WithEvents txtINDATA As System.Windows.Forms.TextBox
    Friend WithEvents PanelHD As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Public WithEvents lblLISTHEAD As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents txtRIYU As System.Windows.Forms.TextBox
    Public WithEvents lblMEAGARI As System.Windows.Forms.Label
    Public WithEvents lblRIYUTTL2 As System.Windows.Forms.Label
    Friend WithEvents pnlYOTEI As System.Windows.Forms.Panel
    Friend WithEvents dtpYOTEI As System.Windows.Forms.DateTimePicker
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblLINE As System.Windows.Forms.Label
    Public WithEvents lblRIYU As System.Windows.Forms.Label
    Friend WithEvents txtCODE2 As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlMAEBARAI As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlKINGAKU As System.Windows.Forms.Panel
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblKANJYA As System.Windows.Forms.Label
    Friend WithEvents timTORIKESHI As System.Windows.Forms.Timer
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Public WithEvents lblZEIKBN As System.Windows.Forms.Label
    Friend WithEvents pnlZEIKBN As System.Windows.Forms.Panel
    Friend WithEvents cmbZEIRIT As System.Windows.Forms.ComboBox
    Friend WithEvents cmbZEIKBN As System.Windows.Forms.ComboBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picPRINT2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picPRINT2_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents picPRINT1_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picPRINT1_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSINSEI As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
