<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm36StarPay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm36StarPay))
        Me.btnSEND = New System.Windows.Forms.Button()
        Me.txtCARD = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblKINGAKU = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.lblZENJISTU = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.lblHOHOU = New System.Windows.Forms.Label()
        Me.lblERRMSG2 = New System.Windows.Forms.TextBox()
        Me.lblBARCODE = New System.Windows.Forms.Label()
        Me.picStarPay05 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.picStarPay01 = New System.Windows.Forms.PictureBox()
        Me.picStarPay02 = New System.Windows.Forms.PictureBox()
        Me.picStarPay03 = New System.Windows.Forms.PictureBox()
        Me.picStarPay04 = New System.Windows.Forms.PictureBox()
        Me.picStarPay10 = New System.Windows.Forms.PictureBox()
        Me.picStarPay09 = New System.Windows.Forms.PictureBox()
        Me.picStarPay08 = New System.Windows.Forms.PictureBox()
        Me.picStarPay07 = New System.Windows.Forms.PictureBox()
        Me.picStarPay06 = New System.Windows.Forms.PictureBox()
        Me.picStarPay14 = New System.Windows.Forms.PictureBox()
        Me.picStarPay13 = New System.Windows.Forms.PictureBox()
        Me.picStarPay12 = New System.Windows.Forms.PictureBox()
        Me.picStarPay11 = New System.Windows.Forms.PictureBox()
        Me.timTIMEOUT = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picBRAND24 = New System.Windows.Forms.PictureBox()
        Me.picBRAND23 = New System.Windows.Forms.PictureBox()
        Me.picBRAND22 = New System.Windows.Forms.PictureBox()
        Me.picBRAND21 = New System.Windows.Forms.PictureBox()
        Me.picBRAND20 = New System.Windows.Forms.PictureBox()
        Me.picBRAND19 = New System.Windows.Forms.PictureBox()
        Me.picBRAND14 = New System.Windows.Forms.PictureBox()
        Me.picBRAND09 = New System.Windows.Forms.PictureBox()
        Me.picBRAND04 = New System.Windows.Forms.PictureBox()
        Me.picBRAND18 = New System.Windows.Forms.PictureBox()
        Me.picBRAND13 = New System.Windows.Forms.PictureBox()
        Me.picBRAND08 = New System.Windows.Forms.PictureBox()
        Me.picBRAND03 = New System.Windows.Forms.PictureBox()
        Me.picBRAND17 = New System.Windows.Forms.PictureBox()
        Me.picBRAND12 = New System.Windows.Forms.PictureBox()
        Me.picBRAND07 = New System.Windows.Forms.PictureBox()
        Me.picBRAND02 = New System.Windows.Forms.PictureBox()
        Me.picBRAND16 = New System.Windows.Forms.PictureBox()
        Me.picBRAND11 = New System.Windows.Forms.PictureBox()
        Me.picBRAND06 = New System.Windows.Forms.PictureBox()
        Me.picBRAND01 = New System.Windows.Forms.PictureBox()
        Me.picBRAND15 = New System.Windows.Forms.PictureBox()
        Me.picBRAND10 = New System.Windows.Forms.PictureBox()
        Me.picBRAND05 = New System.Windows.Forms.PictureBox()
        Me.picBRAND00 = New System.Windows.Forms.PictureBox()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picStarPay05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStarPay11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picBRAND24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBRAND00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSEND
        '
        Me.btnSEND.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnSEND.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSEND.ForeColor = System.Drawing.Color.White
        Me.btnSEND.Image = CType(resources.GetObject("btnSEND.Image"), System.Drawing.Image)
        Me.btnSEND.Location = New System.Drawing.Point(756, 303)
        Me.btnSEND.Name = "btnSEND"
        Me.btnSEND.Size = New System.Drawing.Size(120, 70)
        Me.btnSEND.TabIndex = 5
        Me.btnSEND.UseVisualStyleBackColor = False
        '
        'txtCARD
        '
        Me.txtCARD.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCARD.Location = New System.Drawing.Point(26, 464)
        Me.txtCARD.Name = "txtCARD"
        Me.txtCARD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCARD.Size = New System.Drawing.Size(620, 26)
        Me.txtCARD.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(899, 50)
        Me.Panel3.TabIndex = 4528
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(841, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10203
        Me.picHELP.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10202
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(142, 8)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(328, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "QRｺｰﾄﾞ決済サービス"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(898, 60)
        Me.StatusStrip1.TabIndex = 4529
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(8, 55)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKINGAKU
        '
        Me.lblKINGAKU.BackColor = System.Drawing.Color.White
        Me.lblKINGAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU.ForeColor = System.Drawing.Color.Black
        Me.lblKINGAKU.Location = New System.Drawing.Point(147, 127)
        Me.lblKINGAKU.Name = "lblKINGAKU"
        Me.lblKINGAKU.Size = New System.Drawing.Size(185, 46)
        Me.lblKINGAKU.TabIndex = 4534
        Me.lblKINGAKU.Text = "1,000,000"
        Me.lblKINGAKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(57, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 45)
        Me.Label5.TabIndex = 4533
        Me.Label5.Text = "金額"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Salmon
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(756, 395)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4535
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'lblZENJISTU
        '
        Me.lblZENJISTU.AutoSize = True
        Me.lblZENJISTU.BackColor = System.Drawing.Color.Transparent
        Me.lblZENJISTU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZENJISTU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZENJISTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZENJISTU.Location = New System.Drawing.Point(27, 193)
        Me.lblZENJISTU.Name = "lblZENJISTU"
        Me.lblZENJISTU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZENJISTU.Size = New System.Drawing.Size(620, 28)
        Me.lblZENJISTU.TabIndex = 4537
        Me.lblZENJISTU.Text = "利用可能な決済サービス（利用には事前の利用申請・承認が必要です）"
        Me.lblZENJISTU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMSG.Location = New System.Drawing.Point(27, 79)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG.Size = New System.Drawing.Size(810, 28)
        Me.lblMSG.TabIndex = 4543
        Me.lblMSG.Text = "スマホで表示した各種決済サービスのバーコードをバーコードリーダーで読取ってください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHOHOU
        '
        Me.lblHOHOU.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHOHOU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOHOU.ForeColor = System.Drawing.Color.Black
        Me.lblHOHOU.Location = New System.Drawing.Point(363, 127)
        Me.lblHOHOU.Name = "lblHOHOU"
        Me.lblHOHOU.Size = New System.Drawing.Size(187, 45)
        Me.lblHOHOU.TabIndex = 4544
        Me.lblHOHOU.Text = "支払"
        Me.lblHOHOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblERRMSG2
        '
        Me.lblERRMSG2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblERRMSG2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblERRMSG2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG2.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG2.Location = New System.Drawing.Point(7, 498)
        Me.lblERRMSG2.Multiline = True
        Me.lblERRMSG2.Name = "lblERRMSG2"
        Me.lblERRMSG2.ReadOnly = True
        Me.lblERRMSG2.Size = New System.Drawing.Size(849, 60)
        Me.lblERRMSG2.TabIndex = 4545
        Me.lblERRMSG2.Text = "ああああああああああああああああああああああああああああああああああああああああああああああああああああああ"
        '
        'lblBARCODE
        '
        Me.lblBARCODE.BackColor = System.Drawing.Color.Transparent
        Me.lblBARCODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBARCODE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARCODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBARCODE.Location = New System.Drawing.Point(567, 135)
        Me.lblBARCODE.Name = "lblBARCODE"
        Me.lblBARCODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBARCODE.Size = New System.Drawing.Size(284, 28)
        Me.lblBARCODE.TabIndex = 4546
        Me.lblBARCODE.Text = "99999999999999999999"
        Me.lblBARCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBARCODE.Visible = False
        '
        'picStarPay05
        '
        Me.picStarPay05.Image = CType(resources.GetObject("picStarPay05.Image"), System.Drawing.Image)
        Me.picStarPay05.Location = New System.Drawing.Point(849, 140)
        Me.picStarPay05.Name = "picStarPay05"
        Me.picStarPay05.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay05.TabIndex = 4549
        Me.picStarPay05.TabStop = False
        Me.picStarPay05.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'picStarPay01
        '
        Me.picStarPay01.Image = CType(resources.GetObject("picStarPay01.Image"), System.Drawing.Image)
        Me.picStarPay01.Location = New System.Drawing.Point(849, 60)
        Me.picStarPay01.Name = "picStarPay01"
        Me.picStarPay01.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay01.TabIndex = 4550
        Me.picStarPay01.TabStop = False
        Me.picStarPay01.Visible = False
        '
        'picStarPay02
        '
        Me.picStarPay02.Image = CType(resources.GetObject("picStarPay02.Image"), System.Drawing.Image)
        Me.picStarPay02.Location = New System.Drawing.Point(849, 80)
        Me.picStarPay02.Name = "picStarPay02"
        Me.picStarPay02.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay02.TabIndex = 4551
        Me.picStarPay02.TabStop = False
        Me.picStarPay02.Visible = False
        '
        'picStarPay03
        '
        Me.picStarPay03.Image = CType(resources.GetObject("picStarPay03.Image"), System.Drawing.Image)
        Me.picStarPay03.Location = New System.Drawing.Point(849, 100)
        Me.picStarPay03.Name = "picStarPay03"
        Me.picStarPay03.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay03.TabIndex = 4552
        Me.picStarPay03.TabStop = False
        Me.picStarPay03.Visible = False
        '
        'picStarPay04
        '
        Me.picStarPay04.Image = CType(resources.GetObject("picStarPay04.Image"), System.Drawing.Image)
        Me.picStarPay04.Location = New System.Drawing.Point(849, 120)
        Me.picStarPay04.Name = "picStarPay04"
        Me.picStarPay04.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay04.TabIndex = 4553
        Me.picStarPay04.TabStop = False
        Me.picStarPay04.Visible = False
        '
        'picStarPay10
        '
        Me.picStarPay10.Image = CType(resources.GetObject("picStarPay10.Image"), System.Drawing.Image)
        Me.picStarPay10.Location = New System.Drawing.Point(849, 240)
        Me.picStarPay10.Name = "picStarPay10"
        Me.picStarPay10.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay10.TabIndex = 4554
        Me.picStarPay10.TabStop = False
        Me.picStarPay10.Visible = False
        '
        'picStarPay09
        '
        Me.picStarPay09.Image = CType(resources.GetObject("picStarPay09.Image"), System.Drawing.Image)
        Me.picStarPay09.Location = New System.Drawing.Point(849, 220)
        Me.picStarPay09.Name = "picStarPay09"
        Me.picStarPay09.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay09.TabIndex = 4558
        Me.picStarPay09.TabStop = False
        Me.picStarPay09.Visible = False
        '
        'picStarPay08
        '
        Me.picStarPay08.Image = CType(resources.GetObject("picStarPay08.Image"), System.Drawing.Image)
        Me.picStarPay08.Location = New System.Drawing.Point(849, 200)
        Me.picStarPay08.Name = "picStarPay08"
        Me.picStarPay08.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay08.TabIndex = 4557
        Me.picStarPay08.TabStop = False
        Me.picStarPay08.Visible = False
        '
        'picStarPay07
        '
        Me.picStarPay07.Image = CType(resources.GetObject("picStarPay07.Image"), System.Drawing.Image)
        Me.picStarPay07.Location = New System.Drawing.Point(849, 180)
        Me.picStarPay07.Name = "picStarPay07"
        Me.picStarPay07.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay07.TabIndex = 4556
        Me.picStarPay07.TabStop = False
        Me.picStarPay07.Visible = False
        '
        'picStarPay06
        '
        Me.picStarPay06.Image = CType(resources.GetObject("picStarPay06.Image"), System.Drawing.Image)
        Me.picStarPay06.Location = New System.Drawing.Point(849, 160)
        Me.picStarPay06.Name = "picStarPay06"
        Me.picStarPay06.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay06.TabIndex = 4555
        Me.picStarPay06.TabStop = False
        Me.picStarPay06.Visible = False
        '
        'picStarPay14
        '
        Me.picStarPay14.Image = CType(resources.GetObject("picStarPay14.Image"), System.Drawing.Image)
        Me.picStarPay14.Location = New System.Drawing.Point(849, 320)
        Me.picStarPay14.Name = "picStarPay14"
        Me.picStarPay14.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay14.TabIndex = 4559
        Me.picStarPay14.TabStop = False
        Me.picStarPay14.Visible = False
        '
        'picStarPay13
        '
        Me.picStarPay13.Image = CType(resources.GetObject("picStarPay13.Image"), System.Drawing.Image)
        Me.picStarPay13.Location = New System.Drawing.Point(849, 300)
        Me.picStarPay13.Name = "picStarPay13"
        Me.picStarPay13.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay13.TabIndex = 4562
        Me.picStarPay13.TabStop = False
        Me.picStarPay13.Visible = False
        '
        'picStarPay12
        '
        Me.picStarPay12.Image = CType(resources.GetObject("picStarPay12.Image"), System.Drawing.Image)
        Me.picStarPay12.Location = New System.Drawing.Point(849, 280)
        Me.picStarPay12.Name = "picStarPay12"
        Me.picStarPay12.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay12.TabIndex = 4561
        Me.picStarPay12.TabStop = False
        Me.picStarPay12.Visible = False
        '
        'picStarPay11
        '
        Me.picStarPay11.Image = CType(resources.GetObject("picStarPay11.Image"), System.Drawing.Image)
        Me.picStarPay11.Location = New System.Drawing.Point(849, 260)
        Me.picStarPay11.Name = "picStarPay11"
        Me.picStarPay11.Size = New System.Drawing.Size(100, 38)
        Me.picStarPay11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStarPay11.TabIndex = 4560
        Me.picStarPay11.TabStop = False
        Me.picStarPay11.Visible = False
        '
        'timTIMEOUT
        '
        Me.timTIMEOUT.Interval = 60000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.picBRAND24)
        Me.Panel1.Controls.Add(Me.picBRAND23)
        Me.Panel1.Controls.Add(Me.picBRAND22)
        Me.Panel1.Controls.Add(Me.picBRAND21)
        Me.Panel1.Controls.Add(Me.picBRAND20)
        Me.Panel1.Controls.Add(Me.picBRAND19)
        Me.Panel1.Controls.Add(Me.picBRAND14)
        Me.Panel1.Controls.Add(Me.picBRAND09)
        Me.Panel1.Controls.Add(Me.picBRAND04)
        Me.Panel1.Controls.Add(Me.picBRAND18)
        Me.Panel1.Controls.Add(Me.picBRAND13)
        Me.Panel1.Controls.Add(Me.picBRAND08)
        Me.Panel1.Controls.Add(Me.picBRAND03)
        Me.Panel1.Controls.Add(Me.picBRAND17)
        Me.Panel1.Controls.Add(Me.picBRAND12)
        Me.Panel1.Controls.Add(Me.picBRAND07)
        Me.Panel1.Controls.Add(Me.picBRAND02)
        Me.Panel1.Controls.Add(Me.picBRAND16)
        Me.Panel1.Controls.Add(Me.picBRAND11)
        Me.Panel1.Controls.Add(Me.picBRAND06)
        Me.Panel1.Controls.Add(Me.picBRAND01)
        Me.Panel1.Controls.Add(Me.picBRAND15)
        Me.Panel1.Controls.Add(Me.picBRAND10)
        Me.Panel1.Controls.Add(Me.picBRAND05)
        Me.Panel1.Controls.Add(Me.picBRAND00)
        Me.Panel1.Location = New System.Drawing.Point(26, 221)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(720, 244)
        Me.Panel1.TabIndex = 4563
        '
        'picBRAND24
        '
        Me.picBRAND24.Location = New System.Drawing.Point(587, 192)
        Me.picBRAND24.Name = "picBRAND24"
        Me.picBRAND24.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND24.TabIndex = 10206
        Me.picBRAND24.TabStop = False
        '
        'picBRAND23
        '
        Me.picBRAND23.Location = New System.Drawing.Point(449, 192)
        Me.picBRAND23.Name = "picBRAND23"
        Me.picBRAND23.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND23.TabIndex = 10205
        Me.picBRAND23.TabStop = False
        '
        'picBRAND22
        '
        Me.picBRAND22.Location = New System.Drawing.Point(311, 192)
        Me.picBRAND22.Name = "picBRAND22"
        Me.picBRAND22.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND22.TabIndex = 10204
        Me.picBRAND22.TabStop = False
        '
        'picBRAND21
        '
        Me.picBRAND21.Location = New System.Drawing.Point(173, 192)
        Me.picBRAND21.Name = "picBRAND21"
        Me.picBRAND21.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND21.TabIndex = 10203
        Me.picBRAND21.TabStop = False
        '
        'picBRAND20
        '
        Me.picBRAND20.Location = New System.Drawing.Point(35, 192)
        Me.picBRAND20.Name = "picBRAND20"
        Me.picBRAND20.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND20.TabIndex = 10202
        Me.picBRAND20.TabStop = False
        '
        'picBRAND19
        '
        Me.picBRAND19.InitialImage = Nothing
        Me.picBRAND19.Location = New System.Drawing.Point(587, 148)
        Me.picBRAND19.Name = "picBRAND19"
        Me.picBRAND19.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND19.TabIndex = 10200
        Me.picBRAND19.TabStop = False
        '
        'picBRAND14
        '
        Me.picBRAND14.Location = New System.Drawing.Point(587, 104)
        Me.picBRAND14.Name = "picBRAND14"
        Me.picBRAND14.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND14.TabIndex = 10201
        Me.picBRAND14.TabStop = False
        '
        'picBRAND09
        '
        Me.picBRAND09.Location = New System.Drawing.Point(587, 60)
        Me.picBRAND09.Name = "picBRAND09"
        Me.picBRAND09.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND09.TabIndex = 10198
        Me.picBRAND09.TabStop = False
        '
        'picBRAND04
        '
        Me.picBRAND04.Location = New System.Drawing.Point(587, 16)
        Me.picBRAND04.Name = "picBRAND04"
        Me.picBRAND04.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND04.TabIndex = 10199
        Me.picBRAND04.TabStop = False
        '
        'picBRAND18
        '
        Me.picBRAND18.Location = New System.Drawing.Point(449, 148)
        Me.picBRAND18.Name = "picBRAND18"
        Me.picBRAND18.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND18.TabIndex = 10196
        Me.picBRAND18.TabStop = False
        '
        'picBRAND13
        '
        Me.picBRAND13.Location = New System.Drawing.Point(449, 104)
        Me.picBRAND13.Name = "picBRAND13"
        Me.picBRAND13.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND13.TabIndex = 10197
        Me.picBRAND13.TabStop = False
        '
        'picBRAND08
        '
        Me.picBRAND08.Location = New System.Drawing.Point(449, 60)
        Me.picBRAND08.Name = "picBRAND08"
        Me.picBRAND08.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND08.TabIndex = 10192
        Me.picBRAND08.TabStop = False
        '
        'picBRAND03
        '
        Me.picBRAND03.Location = New System.Drawing.Point(449, 16)
        Me.picBRAND03.Name = "picBRAND03"
        Me.picBRAND03.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND03.TabIndex = 10195
        Me.picBRAND03.TabStop = False
        '
        'picBRAND17
        '
        Me.picBRAND17.Location = New System.Drawing.Point(311, 148)
        Me.picBRAND17.Name = "picBRAND17"
        Me.picBRAND17.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND17.TabIndex = 10194
        Me.picBRAND17.TabStop = False
        '
        'picBRAND12
        '
        Me.picBRAND12.Location = New System.Drawing.Point(311, 104)
        Me.picBRAND12.Name = "picBRAND12"
        Me.picBRAND12.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND12.TabIndex = 10193
        Me.picBRAND12.TabStop = False
        '
        'picBRAND07
        '
        Me.picBRAND07.Location = New System.Drawing.Point(311, 60)
        Me.picBRAND07.Name = "picBRAND07"
        Me.picBRAND07.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND07.TabIndex = 10187
        Me.picBRAND07.TabStop = False
        '
        'picBRAND02
        '
        Me.picBRAND02.Location = New System.Drawing.Point(311, 16)
        Me.picBRAND02.Name = "picBRAND02"
        Me.picBRAND02.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND02.TabIndex = 10191
        Me.picBRAND02.TabStop = False
        '
        'picBRAND16
        '
        Me.picBRAND16.Location = New System.Drawing.Point(173, 148)
        Me.picBRAND16.Name = "picBRAND16"
        Me.picBRAND16.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND16.TabIndex = 10190
        Me.picBRAND16.TabStop = False
        '
        'picBRAND11
        '
        Me.picBRAND11.Location = New System.Drawing.Point(173, 104)
        Me.picBRAND11.Name = "picBRAND11"
        Me.picBRAND11.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND11.TabIndex = 10189
        Me.picBRAND11.TabStop = False
        '
        'picBRAND06
        '
        Me.picBRAND06.Location = New System.Drawing.Point(173, 60)
        Me.picBRAND06.Name = "picBRAND06"
        Me.picBRAND06.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND06.TabIndex = 10188
        Me.picBRAND06.TabStop = False
        '
        'picBRAND01
        '
        Me.picBRAND01.Location = New System.Drawing.Point(173, 16)
        Me.picBRAND01.Name = "picBRAND01"
        Me.picBRAND01.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND01.TabIndex = 10182
        Me.picBRAND01.TabStop = False
        '
        'picBRAND15
        '
        Me.picBRAND15.Location = New System.Drawing.Point(35, 148)
        Me.picBRAND15.Name = "picBRAND15"
        Me.picBRAND15.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND15.TabIndex = 10186
        Me.picBRAND15.TabStop = False
        '
        'picBRAND10
        '
        Me.picBRAND10.Location = New System.Drawing.Point(35, 104)
        Me.picBRAND10.Name = "picBRAND10"
        Me.picBRAND10.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND10.TabIndex = 10185
        Me.picBRAND10.TabStop = False
        '
        'picBRAND05
        '
        Me.picBRAND05.Location = New System.Drawing.Point(35, 60)
        Me.picBRAND05.Name = "picBRAND05"
        Me.picBRAND05.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND05.TabIndex = 10184
        Me.picBRAND05.TabStop = False
        '
        'picBRAND00
        '
        Me.picBRAND00.Location = New System.Drawing.Point(35, 16)
        Me.picBRAND00.Name = "picBRAND00"
        Me.picBRAND00.Size = New System.Drawing.Size(100, 38)
        Me.picBRAND00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBRAND00.TabIndex = 10183
        Me.picBRAND00.TabStop = False
        '
        'frm36StarPay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(898, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picStarPay14)
        Me.Controls.Add(Me.picStarPay13)
        Me.Controls.Add(Me.picStarPay12)
        Me.Controls.Add(Me.picStarPay11)
        Me.Controls.Add(Me.picStarPay10)
        Me.Controls.Add(Me.picStarPay09)
        Me.Controls.Add(Me.picStarPay08)
        Me.Controls.Add(Me.picStarPay07)
        Me.Controls.Add(Me.picStarPay06)
        Me.Controls.Add(Me.picStarPay05)
        Me.Controls.Add(Me.picStarPay04)
        Me.Controls.Add(Me.picStarPay03)
        Me.Controls.Add(Me.picStarPay02)
        Me.Controls.Add(Me.picStarPay01)
        Me.Controls.Add(Me.lblBARCODE)
        Me.Controls.Add(Me.lblERRMSG2)
        Me.Controls.Add(Me.lblHOHOU)
        Me.Controls.Add(Me.txtCARD)
        Me.Controls.Add(Me.btnSEND)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.lblZENJISTU)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.lblKINGAKU)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm36StarPay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picStarPay05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStarPay11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picBRAND24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBRAND00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSEND As Button
    Friend WithEvents txtCARD As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblKINGAKU As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btnCANCEL As Button
    Public WithEvents lblZENJISTU As Label
    Public WithEvents lblMSG As Label
    Friend WithEvents lblHOHOU As Label
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents lblERRMSG2 As TextBox
    Public WithEvents lblBARCODE As Label
    Friend WithEvents picStarPay05 As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents picStarPay01 As PictureBox
    Friend WithEvents picStarPay02 As PictureBox
    Friend WithEvents picStarPay03 As PictureBox
    Friend WithEvents picStarPay04 As PictureBox
    Friend WithEvents picStarPay10 As PictureBox
    Friend WithEvents picStarPay09 As PictureBox
    Friend WithEvents picStarPay08 As PictureBox
    Friend WithEvents picStarPay07 As PictureBox
    Friend WithEvents picStarPay06 As PictureBox
    Friend WithEvents picStarPay14 As PictureBox
    Friend WithEvents picStarPay13 As PictureBox
    Friend WithEvents picStarPay12 As PictureBox
    Friend WithEvents picStarPay11 As PictureBox
    Friend WithEvents timTIMEOUT As Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents picBRAND24 As PictureBox
    Friend WithEvents picBRAND23 As PictureBox
    Friend WithEvents picBRAND22 As PictureBox
    Friend WithEvents picBRAND21 As PictureBox
    Friend WithEvents picBRAND20 As PictureBox
    Friend WithEvents picBRAND19 As PictureBox
    Friend WithEvents picBRAND14 As PictureBox
    Friend WithEvents picBRAND09 As PictureBox
    Friend WithEvents picBRAND04 As PictureBox
    Friend WithEvents picBRAND18 As PictureBox
    Friend WithEvents picBRAND13 As PictureBox
    Friend WithEvents picBRAND08 As PictureBox
    Friend WithEvents picBRAND03 As PictureBox
    Friend WithEvents picBRAND17 As PictureBox
    Friend WithEvents picBRAND12 As PictureBox
    Friend WithEvents picBRAND07 As PictureBox
    Friend WithEvents picBRAND02 As PictureBox
    Friend WithEvents picBRAND16 As PictureBox
    Friend WithEvents picBRAND11 As PictureBox
    Friend WithEvents picBRAND06 As PictureBox
    Friend WithEvents picBRAND01 As PictureBox
    Friend WithEvents picBRAND15 As PictureBox
    Friend WithEvents picBRAND10 As PictureBox
    Friend WithEvents picBRAND05 As PictureBox
    Friend WithEvents picBRAND00 As PictureBox
End Class
