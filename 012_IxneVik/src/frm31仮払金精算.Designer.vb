<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm31仮払金精算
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

    'メモ: 次のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm31仮払金精算))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblLISTHEAD = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lvwMAEGARI = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.前借日 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.前借理由 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.前借金額 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.精算予定日 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.前借者 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.精算金額 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.精算日 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblNAIYO = New System.Windows.Forms.Label()
        Me.txtSEISAN = New System.Windows.Forms.TextBox()
        Me.lblRIYUTTL2 = New System.Windows.Forms.Label()
        Me.txtRIYU = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.picPRINT2_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.picPRINT1_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMAEGARI = New System.Windows.Forms.Label()
        Me.lblCODE = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRIYU = New System.Windows.Forms.Label()
        Me.picCHECKBOX_ON = New System.Windows.Forms.PictureBox()
        Me.picCHECKBOX_OFF = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCHECKBOX_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCHECKBOX_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(582, 105)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 4155
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(725, 105)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4156
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(526, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(1, 226)
        Me.Label8.TabIndex = 4153
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkGray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(98, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(1, 226)
        Me.Label7.TabIndex = 4152
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLISTHEAD
        '
        Me.lblLISTHEAD.BackColor = System.Drawing.Color.SeaGreen
        Me.lblLISTHEAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLISTHEAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLISTHEAD.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLISTHEAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLISTHEAD.Location = New System.Drawing.Point(0, 0)
        Me.lblLISTHEAD.Name = "lblLISTHEAD"
        Me.lblLISTHEAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLISTHEAD.Size = New System.Drawing.Size(87, 18)
        Me.lblLISTHEAD.TabIndex = 4151
        Me.lblLISTHEAD.Text = "仮払日"
        Me.lblLISTHEAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(970, 50)
        Me.Panel3.TabIndex = 4150
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(920, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10221
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(256, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "仮払経費精算"
        '
        'lvwMAEGARI
        '
        Me.lvwMAEGARI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwMAEGARI.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.前借日, Me.ColumnHeader1, Me.前借理由, Me.前借金額, Me.精算予定日, Me.前借者, Me.精算金額, Me.精算日})
        Me.lvwMAEGARI.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwMAEGARI.FullRowSelect = True
        Me.lvwMAEGARI.GridLines = True
        Me.lvwMAEGARI.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwMAEGARI.Location = New System.Drawing.Point(11, 129)
        Me.lvwMAEGARI.Name = "lvwMAEGARI"
        Me.lvwMAEGARI.Size = New System.Drawing.Size(943, 226)
        Me.lvwMAEGARI.SmallImageList = Me.ImageList1
        Me.lvwMAEGARI.TabIndex = 4148
        Me.lvwMAEGARI.TabStop = False
        Me.lvwMAEGARI.UseCompatibleStateImageBehavior = False
        Me.lvwMAEGARI.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        '前借日
        '
        Me.前借日.Text = "前借日"
        Me.前借日.Width = 85
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 70
        '
        '前借理由
        '
        Me.前借理由.Text = "前借理由"
        Me.前借理由.Width = 360
        '
        '前借金額
        '
        Me.前借金額.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.前借金額.Width = 80
        '
        '精算予定日
        '
        Me.精算予定日.Width = 85
        '
        '前借者
        '
        Me.前借者.Width = 80
        '
        '精算金額
        '
        Me.精算金額.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.精算金額.Width = 80
        '
        '精算日
        '
        Me.精算日.Text = "精算日"
        Me.精算日.Width = 85
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 36)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(968, 30)
        Me.StatusStrip1.TabIndex = 4146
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
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SeaGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(157, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(358, 18)
        Me.Label6.TabIndex = 4157
        Me.Label6.Text = "使　用　目　的（科目／摘要）"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblLISTHEAD)
        Me.Panel1.Location = New System.Drawing.Point(11, 111)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(943, 19)
        Me.Panel1.TabIndex = 4158
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.SeaGreen
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(88, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(68, 18)
        Me.Label26.TabIndex = 4164
        Me.Label26.Text = "ﾚｼｰﾄNo"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.SeaGreen
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(842, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(82, 18)
        Me.Label18.TabIndex = 4163
        Me.Label18.Text = "精算日"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SeaGreen
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(762, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(79, 18)
        Me.Label19.TabIndex = 4162
        Me.Label19.Text = "精算金額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.SeaGreen
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(925, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(18, 18)
        Me.Label15.TabIndex = 4161
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.SeaGreen
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(683, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(78, 18)
        Me.Label14.TabIndex = 4160
        Me.Label14.Text = "仮払者"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SeaGreen
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(597, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(85, 18)
        Me.Label10.TabIndex = 4159
        Me.Label10.Text = "精算予定日"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SeaGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(516, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(80, 18)
        Me.Label9.TabIndex = 4158
        Me.Label9.Text = "仮払金額"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.DarkGray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(607, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(1, 226)
        Me.Label11.TabIndex = 4159
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.DarkGray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(693, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(1, 226)
        Me.Label12.TabIndex = 4160
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DarkGray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(773, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(1, 226)
        Me.Label13.TabIndex = 4161
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.DarkGray
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(936, 129)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(1, 226)
        Me.Label16.TabIndex = 4163
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.DarkGray
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(852, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(1, 226)
        Me.Label17.TabIndex = 4162
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(17, 79)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(378, 24)
        Me.Label20.TabIndex = 4164
        Me.Label20.Text = "精算する仮払金を選択（クリック）してください。"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAIYO
        '
        Me.lblNAIYO.BackColor = System.Drawing.Color.SeaGreen
        Me.lblNAIYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAIYO.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNAIYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAIYO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNAIYO.Location = New System.Drawing.Point(12, 148)
        Me.lblNAIYO.Name = "lblNAIYO"
        Me.lblNAIYO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNAIYO.Size = New System.Drawing.Size(95, 30)
        Me.lblNAIYO.TabIndex = 4132
        Me.lblNAIYO.Text = "仮払金額"
        Me.lblNAIYO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSEISAN
        '
        Me.txtSEISAN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSEISAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEISAN.Location = New System.Drawing.Point(389, 154)
        Me.txtSEISAN.MaxLength = 7
        Me.txtSEISAN.Name = "txtSEISAN"
        Me.txtSEISAN.Size = New System.Drawing.Size(118, 19)
        Me.txtSEISAN.TabIndex = 3
        Me.txtSEISAN.Text = " 9999999"
        Me.txtSEISAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRIYUTTL2
        '
        Me.lblRIYUTTL2.BackColor = System.Drawing.Color.SeaGreen
        Me.lblRIYUTTL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYUTTL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRIYUTTL2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYUTTL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRIYUTTL2.Location = New System.Drawing.Point(12, 64)
        Me.lblRIYUTTL2.Name = "lblRIYUTTL2"
        Me.lblRIYUTTL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRIYUTTL2.Size = New System.Drawing.Size(95, 36)
        Me.lblRIYUTTL2.TabIndex = 4145
        Me.lblRIYUTTL2.Text = "摘　　要"
        Me.lblRIYUTTL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRIYU
        '
        Me.txtRIYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRIYU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRIYU.Location = New System.Drawing.Point(110, 64)
        Me.txtRIYU.Multiline = True
        Me.txtRIYU.Name = "txtRIYU"
        Me.txtRIYU.Size = New System.Drawing.Size(402, 80)
        Me.txtRIYU.TabIndex = 2
        Me.txtRIYU.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.txtSEISAN)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.lblMAEGARI)
        Me.Panel5.Controls.Add(Me.lblCODE)
        Me.Panel5.Controls.Add(Me.lblNAIYO)
        Me.Panel5.Controls.Add(Me.txtRIYU)
        Me.Panel5.Controls.Add(Me.btnOK)
        Me.Panel5.Controls.Add(Me.lblRIYUTTL2)
        Me.Panel5.Controls.Add(Me.btnCANCEL)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.lblRIYU)
        Me.Panel5.Location = New System.Drawing.Point(11, 362)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(943, 192)
        Me.Panel5.TabIndex = 4166
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(533, 51)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(165, 20)
        Me.Label22.TabIndex = 4172
        Me.Label22.Text = "０円で確定してください。"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.picPRINT2_ON)
        Me.Panel2.Controls.Add(Me.picPRINT2_OFF)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.picPRINT1_ON)
        Me.Panel2.Controls.Add(Me.picPRINT1_OFF)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Location = New System.Drawing.Point(726, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(115, 93)
        Me.Panel2.TabIndex = 10255
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(48, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(53, 18)
        Me.Label23.TabIndex = 10254
        Me.Label23.Text = "A４用紙"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT2_ON
        '
        Me.picPRINT2_ON.Image = CType(resources.GetObject("picPRINT2_ON.Image"), System.Drawing.Image)
        Me.picPRINT2_ON.Location = New System.Drawing.Point(16, 57)
        Me.picPRINT2_ON.Name = "picPRINT2_ON"
        Me.picPRINT2_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT2_ON.TabIndex = 10253
        Me.picPRINT2_ON.TabStop = False
        Me.picPRINT2_ON.Visible = False
        Me.picPRINT2_ON.WaitOnLoad = True
        '
        'picPRINT2_OFF
        '
        Me.picPRINT2_OFF.Image = CType(resources.GetObject("picPRINT2_OFF.Image"), System.Drawing.Image)
        Me.picPRINT2_OFF.Location = New System.Drawing.Point(16, 57)
        Me.picPRINT2_OFF.Name = "picPRINT2_OFF"
        Me.picPRINT2_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT2_OFF.TabIndex = 10252
        Me.picPRINT2_OFF.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(48, 29)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(56, 18)
        Me.Label24.TabIndex = 10251
        Me.Label24.Text = "レシート"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT1_ON
        '
        Me.picPRINT1_ON.Image = CType(resources.GetObject("picPRINT1_ON.Image"), System.Drawing.Image)
        Me.picPRINT1_ON.Location = New System.Drawing.Point(16, 23)
        Me.picPRINT1_ON.Name = "picPRINT1_ON"
        Me.picPRINT1_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_ON.TabIndex = 10249
        Me.picPRINT1_ON.TabStop = False
        Me.picPRINT1_ON.WaitOnLoad = True
        '
        'picPRINT1_OFF
        '
        Me.picPRINT1_OFF.Image = CType(resources.GetObject("picPRINT1_OFF.Image"), System.Drawing.Image)
        Me.picPRINT1_OFF.Location = New System.Drawing.Point(16, 23)
        Me.picPRINT1_OFF.Name = "picPRINT1_OFF"
        Me.picPRINT1_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_OFF.TabIndex = 10248
        Me.picPRINT1_OFF.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(12, 2)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(40, 23)
        Me.Label25.TabIndex = 10250
        Me.Label25.Text = "印刷"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(533, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(165, 20)
        Me.Label2.TabIndex = 4171
        Me.Label2.Text = "仮払金の取消は精算金額を"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(12, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(133, 24)
        Me.Label21.TabIndex = 4170
        Me.Label21.Text = "仮払経費精算"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(388, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(124, 30)
        Me.Label5.TabIndex = 4169
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SeaGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(290, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(95, 30)
        Me.Label4.TabIndex = 4168
        Me.Label4.Text = "精算金額"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAEGARI
        '
        Me.lblMAEGARI.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMAEGARI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAEGARI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAEGARI.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAEGARI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMAEGARI.Location = New System.Drawing.Point(110, 148)
        Me.lblMAEGARI.Name = "lblMAEGARI"
        Me.lblMAEGARI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAEGARI.Size = New System.Drawing.Size(124, 30)
        Me.lblMAEGARI.TabIndex = 4167
        Me.lblMAEGARI.Text = "9,999,999"
        Me.lblMAEGARI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCODE
        '
        Me.lblCODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCODE.Location = New System.Drawing.Point(110, 31)
        Me.lblCODE.Name = "lblCODE"
        Me.lblCODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCODE.Size = New System.Drawing.Size(63, 30)
        Me.lblCODE.TabIndex = 4166
        Me.lblCODE.Text = "9999"
        Me.lblCODE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SeaGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(95, 30)
        Me.Label3.TabIndex = 4157
        Me.Label3.Text = "使用科目"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIYU
        '
        Me.lblRIYU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRIYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRIYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRIYU.Location = New System.Drawing.Point(175, 31)
        Me.lblRIYU.Name = "lblRIYU"
        Me.lblRIYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRIYU.Size = New System.Drawing.Size(337, 30)
        Me.lblRIYU.TabIndex = 4165
        Me.lblRIYU.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblRIYU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCHECKBOX_ON
        '
        Me.picCHECKBOX_ON.Image = CType(resources.GetObject("picCHECKBOX_ON.Image"), System.Drawing.Image)
        Me.picCHECKBOX_ON.Location = New System.Drawing.Point(474, 75)
        Me.picCHECKBOX_ON.Name = "picCHECKBOX_ON"
        Me.picCHECKBOX_ON.Size = New System.Drawing.Size(30, 30)
        Me.picCHECKBOX_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCHECKBOX_ON.TabIndex = 4168
        Me.picCHECKBOX_ON.TabStop = False
        Me.picCHECKBOX_ON.Visible = False
        Me.picCHECKBOX_ON.WaitOnLoad = True
        '
        'picCHECKBOX_OFF
        '
        Me.picCHECKBOX_OFF.Image = CType(resources.GetObject("picCHECKBOX_OFF.Image"), System.Drawing.Image)
        Me.picCHECKBOX_OFF.Location = New System.Drawing.Point(474, 75)
        Me.picCHECKBOX_OFF.Name = "picCHECKBOX_OFF"
        Me.picCHECKBOX_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picCHECKBOX_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCHECKBOX_OFF.TabIndex = 4167
        Me.picCHECKBOX_OFF.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(510, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(138, 24)
        Me.Label1.TabIndex = 4169
        Me.Label1.Text = "精算済も表示する"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(801, 68)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 10256
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.DarkGray
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(167, 128)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(1, 226)
        Me.Label27.TabIndex = 10257
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm31仮払金精算
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(968, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picCHECKBOX_ON)
        Me.Controls.Add(Me.picCHECKBOX_OFF)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lvwMAEGARI)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm31仮払金精算"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCHECKBOX_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCHECKBOX_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCANCEL As Button
    Public WithEvents Label8 As Label
    Public WithEvents Label7 As Label
    Public WithEvents lblLISTHEAD As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents lvwMAEGARI As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents 前借日 As ColumnHeader
    Friend WithEvents 前借理由 As ColumnHeader
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents 前借金額 As ColumnHeader
    Friend WithEvents ImageList1 As ImageList
    Public WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Public WithEvents Label10 As Label
    Public WithEvents Label9 As Label
    Friend WithEvents 精算予定日 As ColumnHeader
    Friend WithEvents 前借者 As ColumnHeader
    Public WithEvents Label11 As Label
    Public WithEvents Label12 As Label
    Public WithEvents Label13 As Label
    Public WithEvents Label15 As Label
    Public WithEvents Label14 As Label
    Friend WithEvents 精算金額 As ColumnHeader
    Friend WithEvents 精算日 As ColumnHeader
    Public WithEvents Label18 As Label
    Public WithEvents Label19 As Label
    Public WithEvents Label16 As Label
    Public WithEvents Label17 As Label
    Public WithEvents Label20 As Label
    Public WithEvents lblNAIYO As Label
    Friend WithEvents txtSEISAN As TextBox
    Public WithEvents lblRIYUTTL2 As Label
    Friend WithEvents txtRIYU As TextBox
    Friend WithEvents Panel5 As Panel
    Public WithEvents Label3 As Label
    Public WithEvents lblRIYU As Label
    Public WithEvents Label21 As Label
    Public WithEvents Label5 As Label
    Public WithEvents Label4 As Label
    Public WithEvents lblMAEGARI As Label
    Public WithEvents lblCODE As Label
    Friend WithEvents picCHECKBOX_ON As PictureBox
    Friend WithEvents picCHECKBOX_OFF As PictureBox
    Public WithEvents Label1 As Label
    Public WithEvents Label22 As Label
    Public WithEvents Label2 As Label
    Friend WithEvents picHELP As PictureBox
    Public WithEvents Label23 As Label
    Friend WithEvents picPRINT2_ON As PictureBox
    Friend WithEvents picPRINT2_OFF As PictureBox
    Public WithEvents Label24 As Label
    Public WithEvents Label25 As Label
    Friend WithEvents picPRINT1_ON As PictureBox
    Friend WithEvents picPRINT1_OFF As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnCLOSE As Button
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Public WithEvents Label26 As Label
    Public WithEvents Label27 As Label
End Class
