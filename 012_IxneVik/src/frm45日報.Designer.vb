<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm45日報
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm45日報))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.radTSUKIKEI = New System.Windows.Forms.RadioButton()
        Me.radNIKKEI = New System.Windows.Forms.RadioButton()
        Me.cmbNENGETSU = New System.Windows.Forms.ComboBox()
        Me.txtDATE = New System.Windows.Forms.Label()
        Me.btnHENKOU = New System.Windows.Forms.Button()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblSEL_TITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvwNIPOU = New System.Windows.Forms.ListView()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.pnlSYUKEI = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSYUKEI = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlSYUKEI.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.cmbNENGETSU)
        Me.Panel3.Controls.Add(Me.txtDATE)
        Me.Panel3.Controls.Add(Me.btnHENKOU)
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Controls.Add(Me.lblSEL_TITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1366, 50)
        Me.Panel3.TabIndex = 4343
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.radTSUKIKEI)
        Me.Panel2.Controls.Add(Me.radNIKKEI)
        Me.Panel2.Location = New System.Drawing.Point(736, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(197, 26)
        Me.Panel2.TabIndex = 10093
        '
        'radTSUKIKEI
        '
        Me.radTSUKIKEI.AutoSize = True
        Me.radTSUKIKEI.BackColor = System.Drawing.Color.White
        Me.radTSUKIKEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radTSUKIKEI.Location = New System.Drawing.Point(105, -1)
        Me.radTSUKIKEI.Name = "radTSUKIKEI"
        Me.radTSUKIKEI.Size = New System.Drawing.Size(58, 27)
        Me.radTSUKIKEI.TabIndex = 10089
        Me.radTSUKIKEI.Text = "月計"
        Me.radTSUKIKEI.UseVisualStyleBackColor = False
        '
        'radNIKKEI
        '
        Me.radNIKKEI.AutoSize = True
        Me.radNIKKEI.BackColor = System.Drawing.Color.White
        Me.radNIKKEI.Checked = True
        Me.radNIKKEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radNIKKEI.Location = New System.Drawing.Point(36, -1)
        Me.radNIKKEI.Name = "radNIKKEI"
        Me.radNIKKEI.Size = New System.Drawing.Size(58, 27)
        Me.radNIKKEI.TabIndex = 10088
        Me.radNIKKEI.TabStop = True
        Me.radNIKKEI.Text = "日計"
        Me.radNIKKEI.UseVisualStyleBackColor = False
        '
        'cmbNENGETSU
        '
        Me.cmbNENGETSU.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbNENGETSU.FormattingEnabled = True
        Me.cmbNENGETSU.Location = New System.Drawing.Point(416, 29)
        Me.cmbNENGETSU.Name = "cmbNENGETSU"
        Me.cmbNENGETSU.Size = New System.Drawing.Size(192, 27)
        Me.cmbNENGETSU.TabIndex = 10086
        '
        'txtDATE
        '
        Me.txtDATE.BackColor = System.Drawing.Color.White
        Me.txtDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDATE.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE.ForeColor = System.Drawing.Color.Black
        Me.txtDATE.Location = New System.Drawing.Point(416, 13)
        Me.txtDATE.Name = "txtDATE"
        Me.txtDATE.Size = New System.Drawing.Size(164, 26)
        Me.txtDATE.TabIndex = 10092
        Me.txtDATE.Text = "2019年02月02日"
        Me.txtDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHENKOU
        '
        Me.btnHENKOU.Location = New System.Drawing.Point(579, 13)
        Me.btnHENKOU.Name = "btnHENKOU"
        Me.btnHENKOU.Size = New System.Drawing.Size(29, 26)
        Me.btnHENKOU.TabIndex = 10091
        Me.btnHENKOU.Text = "▼"
        Me.btnHENKOU.UseVisualStyleBackColor = True
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1316, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10090
        Me.picHELP.TabStop = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(631, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 26)
        Me.Label12.TabIndex = 10087
        Me.Label12.Text = "集計"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "日 次 報 告"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSEL_TITLE
        '
        Me.lblSEL_TITLE.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSEL_TITLE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEL_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEL_TITLE.ForeColor = System.Drawing.Color.White
        Me.lblSEL_TITLE.Location = New System.Drawing.Point(310, 13)
        Me.lblSEL_TITLE.Name = "lblSEL_TITLE"
        Me.lblSEL_TITLE.Size = New System.Drawing.Size(104, 26)
        Me.lblSEL_TITLE.TabIndex = 10081
        Me.lblSEL_TITLE.Text = "営業日"
        Me.lblSEL_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 736)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 30)
        Me.StatusStrip1.TabIndex = 4376
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.Text = "ERROR MESSAGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(590, 640)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 4377
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(730, 640)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10072
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(1200, 640)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10073
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(1178, 735)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(88, 19)
        Me.btnFOCUS.TabIndex = 0
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(738, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 535)
        Me.Label4.TabIndex = 10079
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(1169, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 535)
        Me.Label2.TabIndex = 10078
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(639, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 535)
        Me.Label1.TabIndex = 10077
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(502, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 535)
        Me.Label8.TabIndex = 10076
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timSTART
        '
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Black
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(1330, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1, 535)
        Me.Label13.TabIndex = 10085
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "区分"
        Me.ColumnHeader6.Width = 155
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "詳細"
        Me.ColumnHeader4.Width = 331
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "摘要"
        Me.ColumnHeader1.Width = 431
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "金額"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 137
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "チェック"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 99
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Width = 158
        '
        'lvwNIPOU
        '
        Me.lvwNIPOU.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader2, Me.ColumnHeader1, Me.ColumnHeader7})
        Me.lvwNIPOU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwNIPOU.FullRowSelect = True
        Me.lvwNIPOU.GridLines = True
        Me.lvwNIPOU.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwNIPOU.Location = New System.Drawing.Point(14, 81)
        Me.lvwNIPOU.Name = "lvwNIPOU"
        Me.lvwNIPOU.Size = New System.Drawing.Size(1337, 537)
        Me.lvwNIPOU.TabIndex = 10074
        Me.lvwNIPOU.UseCompatibleStateImageBehavior = False
        Me.lvwNIPOU.View = System.Windows.Forms.View.Details
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Black
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(171, 82)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 535)
        Me.Label28.TabIndex = 10075
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSYUKEI
        '
        Me.pnlSYUKEI.BackColor = System.Drawing.Color.Gold
        Me.pnlSYUKEI.Controls.Add(Me.Label5)
        Me.pnlSYUKEI.Controls.Add(Me.lblSYUKEI)
        Me.pnlSYUKEI.Location = New System.Drawing.Point(400, 274)
        Me.pnlSYUKEI.Name = "pnlSYUKEI"
        Me.pnlSYUKEI.Size = New System.Drawing.Size(566, 143)
        Me.pnlSYUKEI.TabIndex = 10086
        Me.pnlSYUKEI.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(112, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(339, 44)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "しばらくお待ちください"
        '
        'lblSYUKEI
        '
        Me.lblSYUKEI.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYUKEI.Location = New System.Drawing.Point(81, 13)
        Me.lblSYUKEI.Name = "lblSYUKEI"
        Me.lblSYUKEI.Size = New System.Drawing.Size(400, 55)
        Me.lblSYUKEI.TabIndex = 0
        Me.lblSYUKEI.Text = "集　計　中"
        Me.lblSYUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(878, 640)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 70)
        Me.Panel1.TabIndex = 10087
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(230, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "間の仕訳データを一度に作成します）"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(295, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "作成します。（月計を表示して確定すると１ヶ月"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(295, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "確定を行うと日報に表示した内容で仕訳データを"
        '
        'frm45日報
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSYUKEI)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lvwNIPOU)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm45日報"
        Me.ShowInTaskbar = False
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlSYUKEI.ResumeLayout(False)
        Me.pnlSYUKEI.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Public WithEvents btnCLOSE As Button
    Friend WithEvents btnPRINT As Button
    Friend WithEvents lblSEL_TITLE As Label
    Friend WithEvents btnKAKUTEI As Button
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents radTSUKIKEI As RadioButton
    Friend WithEvents radNIKKEI As RadioButton
    Friend WithEvents Label12 As Label
    Friend WithEvents timSTART As Timer
    Friend WithEvents Label13 As Label
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents lvwNIPOU As ListView
    Friend WithEvents Label28 As Label
    Friend WithEvents cmbNENGETSU As ComboBox
    Friend WithEvents pnlSYUKEI As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents lblSYUKEI As Label
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents btnHENKOU As Button
    Friend WithEvents txtDATE As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel2 As Panel
End Class
