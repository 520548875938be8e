<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm49ジャーナル検索
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナーで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents btnFOCUS As System.Windows.Forms.Button
    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm49ジャーナル検索))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lvwJNLDSP = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMOJI = New System.Windows.Forms.TextBox()
        Me.cmbJYOKEN = New System.Windows.Forms.ComboBox()
        Me.txtRES2 = New System.Windows.Forms.TextBox()
        Me.txtRES1 = New System.Windows.Forms.TextBox()
        Me.btnCLEAR = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me.lblKensuu = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dtpEIGYOU1 = New System.Windows.Forms.DateTimePicker()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtPOSNO = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picPRINT2_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picPRINT1_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT1_OFF = New System.Windows.Forms.PictureBox()
        Me.pnlUSERID = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUSERID = New System.Windows.Forms.TextBox()
        Me.pnlPOSSEL = New System.Windows.Forms.Panel()
        Me.radPOS3 = New System.Windows.Forms.RadioButton()
        Me.radPOS2 = New System.Windows.Forms.RadioButton()
        Me.radPOS1 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnDATALOAD = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpEIGYOU2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUSERID.SuspendLayout()
        Me.pnlPOSSEL.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFOCUS
        '
        Me.btnFOCUS.BackColor = System.Drawing.SystemColors.Control
        Me.btnFOCUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFOCUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFOCUS.Location = New System.Drawing.Point(637, 739)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFOCUS.Size = New System.Drawing.Size(113, 27)
        Me.btnFOCUS.TabIndex = 18
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = False
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.Color.SteelBlue
        Me.btnEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnd.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEnd.Image = CType(resources.GetObject("btnEnd.Image"), System.Drawing.Image)
        Me.btnEnd.Location = New System.Drawing.Point(191, 493)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnd.Size = New System.Drawing.Size(120, 70)
        Me.btnEnd.TabIndex = 16
        Me.btnEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrint.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(325, 493)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrint.Size = New System.Drawing.Size(120, 70)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'lvwJNLDSP
        '
        Me.lvwJNLDSP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwJNLDSP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader1})
        Me.lvwJNLDSP.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwJNLDSP.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwJNLDSP.Location = New System.Drawing.Point(10, 73)
        Me.lvwJNLDSP.Name = "lvwJNLDSP"
        Me.lvwJNLDSP.Size = New System.Drawing.Size(486, 592)
        Me.lvwJNLDSP.TabIndex = 3816
        Me.lvwJNLDSP.UseCompatibleStateImageBehavior = False
        Me.lvwJNLDSP.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ﾚｼｰﾄ番号"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "検索結果"
        Me.ColumnHeader6.Width = 420
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DimGray
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 454)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(445, 1)
        Me.Label5.TabIndex = 4139
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(15, 319)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(119, 43)
        Me.Label4.TabIndex = 4138
        Me.Label4.Text = "検索文字"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(15, 269)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(119, 41)
        Me.Label3.TabIndex = 4137
        Me.Label3.Text = "レシート区分"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(16, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(119, 43)
        Me.Label2.TabIndex = 4136
        Me.Label2.Text = "レシートNo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMOJI
        '
        Me.txtMOJI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMOJI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMOJI.Location = New System.Drawing.Point(135, 319)
        Me.txtMOJI.MaxLength = 30
        Me.txtMOJI.Name = "txtMOJI"
        Me.txtMOJI.Size = New System.Drawing.Size(254, 43)
        Me.txtMOJI.TabIndex = 7
        '
        'cmbJYOKEN
        '
        Me.cmbJYOKEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJYOKEN.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbJYOKEN.FormattingEnabled = True
        Me.cmbJYOKEN.Location = New System.Drawing.Point(136, 270)
        Me.cmbJYOKEN.Name = "cmbJYOKEN"
        Me.cmbJYOKEN.Size = New System.Drawing.Size(252, 39)
        Me.cmbJYOKEN.TabIndex = 6
        '
        'txtRES2
        '
        Me.txtRES2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRES2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRES2.Location = New System.Drawing.Point(241, 219)
        Me.txtRES2.MaxLength = 4
        Me.txtRES2.Name = "txtRES2"
        Me.txtRES2.Size = New System.Drawing.Size(70, 43)
        Me.txtRES2.TabIndex = 5
        Me.txtRES2.Text = "1234"
        Me.txtRES2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRES1
        '
        Me.txtRES1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRES1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRES1.Location = New System.Drawing.Point(136, 219)
        Me.txtRES1.MaxLength = 4
        Me.txtRES1.Name = "txtRES1"
        Me.txtRES1.Size = New System.Drawing.Size(70, 43)
        Me.txtRES1.TabIndex = 4
        Me.txtRES1.Text = "1234"
        Me.txtRES1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCLEAR
        '
        Me.btnCLEAR.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCLEAR.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR.ForeColor = System.Drawing.Color.Black
        Me.btnCLEAR.Location = New System.Drawing.Point(221, 383)
        Me.btnCLEAR.Name = "btnCLEAR"
        Me.btnCLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCLEAR.Size = New System.Drawing.Size(108, 45)
        Me.btnCLEAR.TabIndex = 15
        Me.btnCLEAR.Text = "条件解除"
        Me.btnCLEAR.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(209, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(31, 21)
        Me.Label1.TabIndex = 3847
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.White
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(118, 412)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(25, 16)
        Me._Label1_6.TabIndex = 16
        Me._Label1_6.Text = "行"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKensuu
        '
        Me.lblKensuu.BackColor = System.Drawing.Color.White
        Me.lblKensuu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKensuu.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKensuu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKensuu.Location = New System.Drawing.Point(23, 408)
        Me.lblKensuu.Name = "lblKensuu"
        Me.lblKensuu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKensuu.Size = New System.Drawing.Size(95, 25)
        Me.lblKensuu.TabIndex = 15
        Me.lblKensuu.Text = "0"
        Me.lblKensuu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.Color.White
        Me._Label1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(16, 383)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(130, 25)
        Me._Label1_5.TabIndex = 9
        Me._Label1_5.Text = "検索結果"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKENSAKU.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKENSAKU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKENSAKU.Location = New System.Drawing.Point(337, 383)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKENSAKU.Size = New System.Drawing.Size(108, 45)
        Me.btnKENSAKU.TabIndex = 8
        Me.btnKENSAKU.Text = "絞込み実行"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 688)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(978, 30)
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
        'dtpEIGYOU1
        '
        Me.dtpEIGYOU1.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEIGYOU1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEIGYOU1.Location = New System.Drawing.Point(90, 43)
        Me.dtpEIGYOU1.Name = "dtpEIGYOU1"
        Me.dtpEIGYOU1.Size = New System.Drawing.Size(239, 43)
        Me.dtpEIGYOU1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(980, 50)
        Me.Panel3.TabIndex = 4348
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(930, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "ジャーナル検索"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(5, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(448, 24)
        Me.Label9.TabIndex = 4350
        Me.Label9.Text = "絞　込　み　条　件"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtPOSNO)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.pnlUSERID)
        Me.Panel1.Controls.Add(Me.pnlPOSSEL)
        Me.Panel1.Controls.Add(Me.btnDATALOAD)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.dtpEIGYOU2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dtpEIGYOU1)
        Me.Panel1.Controls.Add(Me.txtMOJI)
        Me.Panel1.Controls.Add(Me.btnEnd)
        Me.Panel1.Controls.Add(Me.cmbJYOKEN)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.txtRES2)
        Me.Panel1.Controls.Add(Me.btnKENSAKU)
        Me.Panel1.Controls.Add(Me.txtRES1)
        Me.Panel1.Controls.Add(Me.btnCLEAR)
        Me.Panel1.Controls.Add(Me._Label1_5)
        Me.Panel1.Controls.Add(Me._Label1_6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblKensuu)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(508, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 592)
        Me.Panel1.TabIndex = 4351
        '
        'txtPOSNO
        '
        Me.txtPOSNO.Location = New System.Drawing.Point(420, 42)
        Me.txtPOSNO.Name = "txtPOSNO"
        Me.txtPOSNO.Size = New System.Drawing.Size(24, 19)
        Me.txtPOSNO.TabIndex = 10242
        Me.txtPOSNO.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.picPRINT2_ON)
        Me.Panel2.Controls.Add(Me.picPRINT2_OFF)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.picPRINT1_ON)
        Me.Panel2.Controls.Add(Me.picPRINT1_OFF)
        Me.Panel2.Location = New System.Drawing.Point(23, 468)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(120, 105)
        Me.Panel2.TabIndex = 10241
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(47, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(53, 18)
        Me.Label17.TabIndex = 10240
        Me.Label17.Text = "A４用紙"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT2_ON
        '
        Me.picPRINT2_ON.Image = CType(resources.GetObject("picPRINT2_ON.Image"), System.Drawing.Image)
        Me.picPRINT2_ON.Location = New System.Drawing.Point(15, 68)
        Me.picPRINT2_ON.Name = "picPRINT2_ON"
        Me.picPRINT2_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT2_ON.TabIndex = 10239
        Me.picPRINT2_ON.TabStop = False
        Me.picPRINT2_ON.Visible = False
        Me.picPRINT2_ON.WaitOnLoad = True
        '
        'picPRINT2_OFF
        '
        Me.picPRINT2_OFF.Image = CType(resources.GetObject("picPRINT2_OFF.Image"), System.Drawing.Image)
        Me.picPRINT2_OFF.Location = New System.Drawing.Point(15, 68)
        Me.picPRINT2_OFF.Name = "picPRINT2_OFF"
        Me.picPRINT2_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT2_OFF.TabIndex = 10238
        Me.picPRINT2_OFF.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(47, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(56, 18)
        Me.Label16.TabIndex = 10237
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
        Me.Label15.Location = New System.Drawing.Point(11, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(40, 23)
        Me.Label15.TabIndex = 10236
        Me.Label15.Text = "印刷"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT1_ON
        '
        Me.picPRINT1_ON.Image = CType(resources.GetObject("picPRINT1_ON.Image"), System.Drawing.Image)
        Me.picPRINT1_ON.Location = New System.Drawing.Point(15, 32)
        Me.picPRINT1_ON.Name = "picPRINT1_ON"
        Me.picPRINT1_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_ON.TabIndex = 10235
        Me.picPRINT1_ON.TabStop = False
        Me.picPRINT1_ON.WaitOnLoad = True
        '
        'picPRINT1_OFF
        '
        Me.picPRINT1_OFF.Image = CType(resources.GetObject("picPRINT1_OFF.Image"), System.Drawing.Image)
        Me.picPRINT1_OFF.Location = New System.Drawing.Point(15, 32)
        Me.picPRINT1_OFF.Name = "picPRINT1_OFF"
        Me.picPRINT1_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT1_OFF.TabIndex = 10234
        Me.picPRINT1_OFF.TabStop = False
        '
        'pnlUSERID
        '
        Me.pnlUSERID.Controls.Add(Me.Label14)
        Me.pnlUSERID.Controls.Add(Me.txtUSERID)
        Me.pnlUSERID.Location = New System.Drawing.Point(337, 217)
        Me.pnlUSERID.Name = "pnlUSERID"
        Me.pnlUSERID.Size = New System.Drawing.Size(100, 45)
        Me.pnlUSERID.TabIndex = 4365
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(11, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(81, 18)
        Me.Label14.TabIndex = 4363
        Me.Label14.Text = "ユーザーID"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUSERID
        '
        Me.txtUSERID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUSERID.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUSERID.Location = New System.Drawing.Point(11, 20)
        Me.txtUSERID.MaxLength = 5
        Me.txtUSERID.Name = "txtUSERID"
        Me.txtUSERID.Size = New System.Drawing.Size(81, 23)
        Me.txtUSERID.TabIndex = 4362
        Me.txtUSERID.Text = "1234"
        Me.txtUSERID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlPOSSEL
        '
        Me.pnlPOSSEL.Controls.Add(Me.radPOS3)
        Me.pnlPOSSEL.Controls.Add(Me.radPOS2)
        Me.pnlPOSSEL.Controls.Add(Me.radPOS1)
        Me.pnlPOSSEL.Controls.Add(Me.Label13)
        Me.pnlPOSSEL.Controls.Add(Me.Label12)
        Me.pnlPOSSEL.Location = New System.Drawing.Point(9, 141)
        Me.pnlPOSSEL.Name = "pnlPOSSEL"
        Me.pnlPOSSEL.Size = New System.Drawing.Size(436, 32)
        Me.pnlPOSSEL.TabIndex = 4361
        '
        'radPOS3
        '
        Me.radPOS3.AutoSize = True
        Me.radPOS3.BackColor = System.Drawing.Color.White
        Me.radPOS3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPOS3.Location = New System.Drawing.Point(240, 6)
        Me.radPOS3.Name = "radPOS3"
        Me.radPOS3.Size = New System.Drawing.Size(62, 22)
        Me.radPOS3.TabIndex = 4361
        Me.radPOS3.TabStop = True
        Me.radPOS3.Text = "レジ３"
        Me.radPOS3.UseVisualStyleBackColor = False
        '
        'radPOS2
        '
        Me.radPOS2.AutoSize = True
        Me.radPOS2.BackColor = System.Drawing.Color.White
        Me.radPOS2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPOS2.Location = New System.Drawing.Point(170, 6)
        Me.radPOS2.Name = "radPOS2"
        Me.radPOS2.Size = New System.Drawing.Size(62, 22)
        Me.radPOS2.TabIndex = 4360
        Me.radPOS2.TabStop = True
        Me.radPOS2.Text = "レジ２"
        Me.radPOS2.UseVisualStyleBackColor = False
        '
        'radPOS1
        '
        Me.radPOS1.AutoSize = True
        Me.radPOS1.BackColor = System.Drawing.Color.White
        Me.radPOS1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radPOS1.Location = New System.Drawing.Point(100, 6)
        Me.radPOS1.Name = "radPOS1"
        Me.radPOS1.Size = New System.Drawing.Size(62, 22)
        Me.radPOS1.TabIndex = 4359
        Me.radPOS1.TabStop = True
        Me.radPOS1.Text = "レジ１"
        Me.radPOS1.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(80, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(240, 28)
        Me.Label13.TabIndex = 4358
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(6, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(73, 28)
        Me.Label12.TabIndex = 4357
        Me.Label12.Text = "レ ジ"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDATALOAD
        '
        Me.btnDATALOAD.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDATALOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDATALOAD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDATALOAD.ForeColor = System.Drawing.Color.Black
        Me.btnDATALOAD.Location = New System.Drawing.Point(337, 92)
        Me.btnDATALOAD.Name = "btnDATALOAD"
        Me.btnDATALOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDATALOAD.Size = New System.Drawing.Size(108, 45)
        Me.btnDATALOAD.TabIndex = 3
        Me.btnDATALOAD.Text = "データ読込み"
        Me.btnDATALOAD.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(5, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(448, 24)
        Me.Label11.TabIndex = 4355
        Me.Label11.Text = "検　索　期　間"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(16, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(73, 43)
        Me.Label10.TabIndex = 4354
        Me.Label10.Text = "終 了"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(16, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(73, 43)
        Me.Label8.TabIndex = 4353
        Me.Label8.Text = "開 始"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpEIGYOU2
        '
        Me.dtpEIGYOU2.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEIGYOU2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpEIGYOU2.Location = New System.Drawing.Point(90, 93)
        Me.dtpEIGYOU2.Name = "dtpEIGYOU2"
        Me.dtpEIGYOU2.Size = New System.Drawing.Size(239, 43)
        Me.dtpEIGYOU2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(135, 269)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(254, 41)
        Me.Label6.TabIndex = 4351
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 407)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(130, 28)
        Me.Label7.TabIndex = 4356
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm49ジャーナル検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(978, 718)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lvwJNLDSP)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm49ジャーナル検索"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picPRINT2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUSERID.ResumeLayout(False)
        Me.pnlUSERID.PerformLayout()
        Me.pnlPOSSEL.ResumeLayout(False)
        Me.pnlPOSSEL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents btnEnd As System.Windows.Forms.Button
    Public WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lvwJNLDSP As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbJYOKEN As System.Windows.Forms.ComboBox
    Friend WithEvents txtRES2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRES1 As System.Windows.Forms.TextBox
    Public WithEvents btnCLEAR As System.Windows.Forms.Button
    Public WithEvents btnKENSAKU As System.Windows.Forms.Button
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents lblKensuu As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMOJI As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpEIGYOU1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpEIGYOU2 As System.Windows.Forms.DateTimePicker
    Public WithEvents btnDATALOAD As System.Windows.Forms.Button
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPOSSEL As Panel
    Friend WithEvents radPOS2 As RadioButton
    Friend WithEvents radPOS1 As RadioButton
    Public WithEvents Label13 As Label
    Public WithEvents Label12 As Label
    Friend WithEvents pnlUSERID As Panel
    Public WithEvents Label14 As Label
    Friend WithEvents txtUSERID As TextBox
    Public WithEvents Label17 As Label
    Friend WithEvents picPRINT2_ON As PictureBox
    Friend WithEvents picPRINT2_OFF As PictureBox
    Public WithEvents Label16 As Label
    Public WithEvents Label15 As Label
    Friend WithEvents picPRINT1_ON As PictureBox
    Friend WithEvents picPRINT1_OFF As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents radPOS3 As RadioButton
    Friend WithEvents txtPOSNO As TextBox
#End Region
End Class
