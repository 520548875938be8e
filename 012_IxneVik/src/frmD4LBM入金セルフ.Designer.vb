<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmD4LBM入金セルフ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD4LBM入金セルフ))
        Me.pnlNYUKIN = New System.Windows.Forms.Panel()
        Me.picERROR_ON = New System.Windows.Forms.PictureBox()
        Me.picERROR_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNYUKIN = New System.Windows.Forms.TextBox()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.lblMINI2 = New System.Windows.Forms.Label()
        Me.lblMINI = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblURIMEI = New System.Windows.Forms.Label()
        Me.lblZANMEI = New System.Windows.Forms.Label()
        Me.lblZANKIN = New System.Windows.Forms.Label()
        Me.lblNYUMEI = New System.Windows.Forms.Label()
        Me.lblURIAGE = New System.Windows.Forms.Label()
        Me.lblNYUKIN = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.pnlKINGAKU2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblZANMEI2_2 = New System.Windows.Forms.Label()
        Me.lblZANKIN2_2 = New System.Windows.Forms.Label()
        Me.lblNYUKIN2_2 = New System.Windows.Forms.Label()
        Me.lblURIAGE2_2 = New System.Windows.Forms.Label()
        Me.lblMSG1_2 = New System.Windows.Forms.Label()
        Me.picKANRYO2_2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picKANRYO2 = New System.Windows.Forms.PictureBox()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.pnlKINGAKU = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblZANMEI2 = New System.Windows.Forms.Label()
        Me.lblNYUMEI2 = New System.Windows.Forms.Label()
        Me.lblURIMEI2 = New System.Windows.Forms.Label()
        Me.lblZANKIN2 = New System.Windows.Forms.Label()
        Me.lblNYUKIN2 = New System.Windows.Forms.Label()
        Me.lblURIAGE2 = New System.Windows.Forms.Label()
        Me.lblERRMSG = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.btnKANRYO = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.pnlHeaderBar = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnRYOGAE = New System.Windows.Forms.Button()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.pnlNYUKIN.SuspendLayout()
        CType(Me.picERROR_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picERROR_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlKINGAKU2.SuspendLayout()
        CType(Me.picKANRYO2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picKANRYO2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKINGAKU.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlHeaderBar.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlNYUKIN
        '
        Me.pnlNYUKIN.Controls.Add(Me.picERROR_ON)
        Me.pnlNYUKIN.Controls.Add(Me.picERROR_OFF)
        Me.pnlNYUKIN.Controls.Add(Me.Label6)
        Me.pnlNYUKIN.Controls.Add(Me.txtNYUKIN)
        Me.pnlNYUKIN.Controls.Add(Me.btnNYUKIN)
        Me.pnlNYUKIN.Location = New System.Drawing.Point(2, 539)
        Me.pnlNYUKIN.Name = "pnlNYUKIN"
        Me.pnlNYUKIN.Size = New System.Drawing.Size(89, 60)
        Me.pnlNYUKIN.TabIndex = 10374
        Me.pnlNYUKIN.Visible = False
        '
        'picERROR_ON
        '
        Me.picERROR_ON.Image = CType(resources.GetObject("picERROR_ON.Image"), System.Drawing.Image)
        Me.picERROR_ON.Location = New System.Drawing.Point(49, 31)
        Me.picERROR_ON.Name = "picERROR_ON"
        Me.picERROR_ON.Size = New System.Drawing.Size(30, 30)
        Me.picERROR_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picERROR_ON.TabIndex = 10299
        Me.picERROR_ON.TabStop = False
        Me.picERROR_ON.Visible = False
        Me.picERROR_ON.WaitOnLoad = True
        '
        'picERROR_OFF
        '
        Me.picERROR_OFF.Image = CType(resources.GetObject("picERROR_OFF.Image"), System.Drawing.Image)
        Me.picERROR_OFF.Location = New System.Drawing.Point(49, 31)
        Me.picERROR_OFF.Name = "picERROR_OFF"
        Me.picERROR_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picERROR_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picERROR_OFF.TabIndex = 10298
        Me.picERROR_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(5, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(44, 18)
        Me.Label6.TabIndex = 10300
        Me.Label6.Text = "エラー"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNYUKIN
        '
        Me.txtNYUKIN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNYUKIN.Location = New System.Drawing.Point(2, 9)
        Me.txtNYUKIN.Name = "txtNYUKIN"
        Me.txtNYUKIN.Size = New System.Drawing.Size(45, 25)
        Me.txtNYUKIN.TabIndex = 0
        Me.txtNYUKIN.Text = "1000"
        Me.txtNYUKIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnNYUKIN
        '
        Me.btnNYUKIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNYUKIN.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNYUKIN.Location = New System.Drawing.Point(46, 7)
        Me.btnNYUKIN.Name = "btnNYUKIN"
        Me.btnNYUKIN.Size = New System.Drawing.Size(42, 24)
        Me.btnNYUKIN.TabIndex = 1
        Me.btnNYUKIN.Text = "入金"
        Me.btnNYUKIN.UseVisualStyleBackColor = False
        '
        'lblMINI2
        '
        Me.lblMINI2.AutoSize = True
        Me.lblMINI2.BackColor = System.Drawing.Color.Transparent
        Me.lblMINI2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMINI2.ForeColor = System.Drawing.Color.Black
        Me.lblMINI2.Location = New System.Drawing.Point(217, 666)
        Me.lblMINI2.Name = "lblMINI2"
        Me.lblMINI2.Size = New System.Drawing.Size(89, 19)
        Me.lblMINI2.TabIndex = 10372
        Me.lblMINI2.Text = "漢漢漢漢"
        Me.lblMINI2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMINI2.Visible = False
        '
        'lblMINI
        '
        Me.lblMINI.BackColor = System.Drawing.Color.Transparent
        Me.lblMINI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMINI.ForeColor = System.Drawing.Color.Black
        Me.lblMINI.Location = New System.Drawing.Point(144, 661)
        Me.lblMINI.Name = "lblMINI"
        Me.lblMINI.Size = New System.Drawing.Size(67, 26)
        Me.lblMINI.TabIndex = 10371
        Me.lblMINI.Text = "9,999"
        Me.lblMINI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMINI.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblURIMEI)
        Me.Panel5.Controls.Add(Me.lblZANMEI)
        Me.Panel5.Controls.Add(Me.lblZANKIN)
        Me.Panel5.Controls.Add(Me.lblNYUMEI)
        Me.Panel5.Controls.Add(Me.lblURIAGE)
        Me.Panel5.Controls.Add(Me.lblNYUKIN)
        Me.Panel5.Location = New System.Drawing.Point(75, 115)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(214, 295)
        Me.Panel5.TabIndex = 10370
        '
        'lblURIMEI
        '
        Me.lblURIMEI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblURIMEI.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblURIMEI.Location = New System.Drawing.Point(0, 3)
        Me.lblURIMEI.Name = "lblURIMEI"
        Me.lblURIMEI.Size = New System.Drawing.Size(208, 36)
        Me.lblURIMEI.TabIndex = 10
        Me.lblURIMEI.Text = "ご請求額"
        Me.lblURIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZANMEI
        '
        Me.lblZANMEI.BackColor = System.Drawing.Color.LightPink
        Me.lblZANMEI.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANMEI.ForeColor = System.Drawing.Color.Black
        Me.lblZANMEI.Location = New System.Drawing.Point(0, 203)
        Me.lblZANMEI.Name = "lblZANMEI"
        Me.lblZANMEI.Size = New System.Drawing.Size(208, 36)
        Me.lblZANMEI.TabIndex = 14
        Me.lblZANMEI.Text = "残　　　額"
        Me.lblZANMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZANKIN
        '
        Me.lblZANKIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblZANKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZANKIN.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANKIN.ForeColor = System.Drawing.Color.Black
        Me.lblZANKIN.Location = New System.Drawing.Point(0, 241)
        Me.lblZANKIN.Name = "lblZANKIN"
        Me.lblZANKIN.Size = New System.Drawing.Size(208, 50)
        Me.lblZANKIN.TabIndex = 15
        Me.lblZANKIN.Text = "0"
        Me.lblZANKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUMEI
        '
        Me.lblNYUMEI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblNYUMEI.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUMEI.ForeColor = System.Drawing.Color.Black
        Me.lblNYUMEI.Location = New System.Drawing.Point(0, 103)
        Me.lblNYUMEI.Name = "lblNYUMEI"
        Me.lblNYUMEI.Size = New System.Drawing.Size(208, 36)
        Me.lblNYUMEI.TabIndex = 12
        Me.lblNYUMEI.Text = "ご入金額"
        Me.lblNYUMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblURIAGE
        '
        Me.lblURIAGE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblURIAGE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE.ForeColor = System.Drawing.Color.Black
        Me.lblURIAGE.Location = New System.Drawing.Point(0, 41)
        Me.lblURIAGE.Name = "lblURIAGE"
        Me.lblURIAGE.Size = New System.Drawing.Size(208, 50)
        Me.lblURIAGE.TabIndex = 11
        Me.lblURIAGE.Text = "9,999,999"
        Me.lblURIAGE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKIN
        '
        Me.lblNYUKIN.BackColor = System.Drawing.Color.White
        Me.lblNYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKIN.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKIN.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKIN.Location = New System.Drawing.Point(0, 141)
        Me.lblNYUKIN.Name = "lblNYUKIN"
        Me.lblNYUKIN.Size = New System.Drawing.Size(208, 50)
        Me.lblNYUKIN.TabIndex = 13
        Me.lblNYUKIN.Text = "0"
        Me.lblNYUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightCyan
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.pnlKINGAKU2)
        Me.Panel2.Controls.Add(Me.lblMSG1_2)
        Me.Panel2.Controls.Add(Me.picKANRYO2_2)
        Me.Panel2.Location = New System.Drawing.Point(322, 366)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(533, 400)
        Me.Panel2.TabIndex = 10368
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Location = New System.Drawing.Point(138, 97)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(352, 48)
        Me.Panel3.TabIndex = 10313
        Me.Panel3.Visible = False
        '
        'pnlKINGAKU2
        '
        Me.pnlKINGAKU2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlKINGAKU2.Controls.Add(Me.Panel4)
        Me.pnlKINGAKU2.Controls.Add(Me.Label3)
        Me.pnlKINGAKU2.Controls.Add(Me.Label2)
        Me.pnlKINGAKU2.Controls.Add(Me.lblZANMEI2_2)
        Me.pnlKINGAKU2.Controls.Add(Me.lblZANKIN2_2)
        Me.pnlKINGAKU2.Controls.Add(Me.lblNYUKIN2_2)
        Me.pnlKINGAKU2.Controls.Add(Me.lblURIAGE2_2)
        Me.pnlKINGAKU2.Location = New System.Drawing.Point(49, 114)
        Me.pnlKINGAKU2.Name = "pnlKINGAKU2"
        Me.pnlKINGAKU2.Size = New System.Drawing.Size(439, 186)
        Me.pnlKINGAKU2.TabIndex = 10310
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel4.Location = New System.Drawing.Point(84, 148)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(352, 48)
        Me.Panel4.TabIndex = 10312
        Me.Panel4.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(42, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 48)
        Me.Label3.TabIndex = 10309
        Me.Label3.Text = "ご請求額"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(42, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 48)
        Me.Label2.TabIndex = 10308
        Me.Label2.Text = "ご入金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZANMEI2_2
        '
        Me.lblZANMEI2_2.BackColor = System.Drawing.Color.LightPink
        Me.lblZANMEI2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZANMEI2_2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANMEI2_2.ForeColor = System.Drawing.Color.Black
        Me.lblZANMEI2_2.Location = New System.Drawing.Point(42, 123)
        Me.lblZANMEI2_2.Name = "lblZANMEI2_2"
        Me.lblZANMEI2_2.Size = New System.Drawing.Size(136, 48)
        Me.lblZANMEI2_2.TabIndex = 10307
        Me.lblZANMEI2_2.Text = "残　額"
        Me.lblZANMEI2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZANKIN2_2
        '
        Me.lblZANKIN2_2.BackColor = System.Drawing.Color.White
        Me.lblZANKIN2_2.Font = New System.Drawing.Font("MS UI Gothic", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANKIN2_2.ForeColor = System.Drawing.Color.Black
        Me.lblZANKIN2_2.Location = New System.Drawing.Point(184, 123)
        Me.lblZANKIN2_2.Name = "lblZANKIN2_2"
        Me.lblZANKIN2_2.Size = New System.Drawing.Size(210, 48)
        Me.lblZANKIN2_2.TabIndex = 10306
        Me.lblZANKIN2_2.Text = "\9,999,999"
        Me.lblZANKIN2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKIN2_2
        '
        Me.lblNYUKIN2_2.BackColor = System.Drawing.Color.White
        Me.lblNYUKIN2_2.Font = New System.Drawing.Font("MS UI Gothic", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKIN2_2.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKIN2_2.Location = New System.Drawing.Point(184, 68)
        Me.lblNYUKIN2_2.Name = "lblNYUKIN2_2"
        Me.lblNYUKIN2_2.Size = New System.Drawing.Size(210, 48)
        Me.lblNYUKIN2_2.TabIndex = 10305
        Me.lblNYUKIN2_2.Text = "\9,999,999"
        Me.lblNYUKIN2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIAGE2_2
        '
        Me.lblURIAGE2_2.BackColor = System.Drawing.Color.White
        Me.lblURIAGE2_2.Font = New System.Drawing.Font("MS UI Gothic", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE2_2.ForeColor = System.Drawing.Color.Black
        Me.lblURIAGE2_2.Location = New System.Drawing.Point(184, 14)
        Me.lblURIAGE2_2.Name = "lblURIAGE2_2"
        Me.lblURIAGE2_2.Size = New System.Drawing.Size(210, 48)
        Me.lblURIAGE2_2.TabIndex = 10304
        Me.lblURIAGE2_2.Text = "\9,999,999"
        Me.lblURIAGE2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSG1_2
        '
        Me.lblMSG1_2.BackColor = System.Drawing.Color.White
        Me.lblMSG1_2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1_2.ForeColor = System.Drawing.Color.Black
        Me.lblMSG1_2.Location = New System.Drawing.Point(13, 30)
        Me.lblMSG1_2.Name = "lblMSG1_2"
        Me.lblMSG1_2.Size = New System.Drawing.Size(508, 43)
        Me.lblMSG1_2.TabIndex = 10303
        Me.lblMSG1_2.Text = "  入金機に現金を投入してください。"
        Me.lblMSG1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picKANRYO2_2
        '
        Me.picKANRYO2_2.Image = CType(resources.GetObject("picKANRYO2_2.Image"), System.Drawing.Image)
        Me.picKANRYO2_2.Location = New System.Drawing.Point(319, 316)
        Me.picKANRYO2_2.Name = "picKANRYO2_2"
        Me.picKANRYO2_2.Size = New System.Drawing.Size(168, 66)
        Me.picKANRYO2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKANRYO2_2.TabIndex = 10303
        Me.picKANRYO2_2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCyan
        Me.Panel1.Controls.Add(Me.picKANRYO2)
        Me.Panel1.Controls.Add(Me.lblMSG1)
        Me.Panel1.Controls.Add(Me.pnlKINGAKU)
        Me.Panel1.Location = New System.Drawing.Point(341, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 600)
        Me.Panel1.TabIndex = 10367
        '
        'picKANRYO2
        '
        Me.picKANRYO2.Image = CType(resources.GetObject("picKANRYO2.Image"), System.Drawing.Image)
        Me.picKANRYO2.Location = New System.Drawing.Point(477, 425)
        Me.picKANRYO2.Name = "picKANRYO2"
        Me.picKANRYO2.Size = New System.Drawing.Size(253, 99)
        Me.picKANRYO2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKANRYO2.TabIndex = 10302
        Me.picKANRYO2.TabStop = False
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.White
        Me.lblMSG1.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.Color.Black
        Me.lblMSG1.Location = New System.Drawing.Point(12, 30)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(775, 70)
        Me.lblMSG1.TabIndex = 10298
        Me.lblMSG1.Text = "  入金機に現金を投入してください。"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKINGAKU
        '
        Me.pnlKINGAKU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlKINGAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINGAKU.Controls.Add(Me.Panel6)
        Me.pnlKINGAKU.Location = New System.Drawing.Point(72, 123)
        Me.pnlKINGAKU.Name = "pnlKINGAKU"
        Me.pnlKINGAKU.Size = New System.Drawing.Size(660, 280)
        Me.pnlKINGAKU.TabIndex = 10295
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblZANMEI2)
        Me.Panel6.Controls.Add(Me.lblNYUMEI2)
        Me.Panel6.Controls.Add(Me.lblURIMEI2)
        Me.Panel6.Controls.Add(Me.lblZANKIN2)
        Me.Panel6.Controls.Add(Me.lblNYUKIN2)
        Me.Panel6.Controls.Add(Me.lblURIAGE2)
        Me.Panel6.Location = New System.Drawing.Point(60, 21)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(536, 237)
        Me.Panel6.TabIndex = 12
        '
        'lblZANMEI2
        '
        Me.lblZANMEI2.BackColor = System.Drawing.Color.LightPink
        Me.lblZANMEI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZANMEI2.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANMEI2.ForeColor = System.Drawing.Color.Black
        Me.lblZANMEI2.Location = New System.Drawing.Point(5, 162)
        Me.lblZANMEI2.Name = "lblZANMEI2"
        Me.lblZANMEI2.Size = New System.Drawing.Size(202, 72)
        Me.lblZANMEI2.TabIndex = 11
        Me.lblZANMEI2.Text = "残　額"
        Me.lblZANMEI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNYUMEI2
        '
        Me.lblNYUMEI2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblNYUMEI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUMEI2.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUMEI2.ForeColor = System.Drawing.Color.Black
        Me.lblNYUMEI2.Location = New System.Drawing.Point(5, 81)
        Me.lblNYUMEI2.Name = "lblNYUMEI2"
        Me.lblNYUMEI2.Size = New System.Drawing.Size(202, 72)
        Me.lblNYUMEI2.TabIndex = 10
        Me.lblNYUMEI2.Text = "ご入金額"
        Me.lblNYUMEI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblURIMEI2
        '
        Me.lblURIMEI2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblURIMEI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIMEI2.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIMEI2.ForeColor = System.Drawing.Color.Black
        Me.lblURIMEI2.Location = New System.Drawing.Point(5, 0)
        Me.lblURIMEI2.Name = "lblURIMEI2"
        Me.lblURIMEI2.Size = New System.Drawing.Size(202, 72)
        Me.lblURIMEI2.TabIndex = 9
        Me.lblURIMEI2.Text = "ご請求額"
        Me.lblURIMEI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZANKIN2
        '
        Me.lblZANKIN2.BackColor = System.Drawing.Color.White
        Me.lblZANKIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZANKIN2.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANKIN2.ForeColor = System.Drawing.Color.Black
        Me.lblZANKIN2.Location = New System.Drawing.Point(213, 162)
        Me.lblZANKIN2.Name = "lblZANKIN2"
        Me.lblZANKIN2.Size = New System.Drawing.Size(321, 72)
        Me.lblZANKIN2.TabIndex = 8
        Me.lblZANKIN2.Text = "\9,999,999"
        Me.lblZANKIN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKIN2
        '
        Me.lblNYUKIN2.BackColor = System.Drawing.Color.White
        Me.lblNYUKIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKIN2.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKIN2.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKIN2.Location = New System.Drawing.Point(213, 81)
        Me.lblNYUKIN2.Name = "lblNYUKIN2"
        Me.lblNYUKIN2.Size = New System.Drawing.Size(321, 72)
        Me.lblNYUKIN2.TabIndex = 7
        Me.lblNYUKIN2.Text = "\9,999,999"
        Me.lblNYUKIN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIAGE2
        '
        Me.lblURIAGE2.BackColor = System.Drawing.Color.White
        Me.lblURIAGE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE2.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE2.ForeColor = System.Drawing.Color.Black
        Me.lblURIAGE2.Location = New System.Drawing.Point(213, 0)
        Me.lblURIAGE2.Name = "lblURIAGE2"
        Me.lblURIAGE2.Size = New System.Drawing.Size(321, 72)
        Me.lblURIAGE2.TabIndex = 6
        Me.lblURIAGE2.Text = "\9,999,999"
        Me.lblURIAGE2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblERRMSG
        '
        Me.lblERRMSG.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Location = New System.Drawing.Point(0, 736)
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(366, 30)
        Me.lblERRMSG.TabIndex = 10366
        Me.lblERRMSG.Text = "ERRER MESSAGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(6, 83)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(335, 24)
        Me.lblMSG.TabIndex = 10362
        Me.lblMSG.Text = "入金機に現金を投入してください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKANRYO
        '
        Me.btnKANRYO.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANRYO.Image = CType(resources.GetObject("btnKANRYO.Image"), System.Drawing.Image)
        Me.btnKANRYO.Location = New System.Drawing.Point(196, 463)
        Me.btnKANRYO.Name = "btnKANRYO"
        Me.btnKANRYO.Size = New System.Drawing.Size(120, 70)
        Me.btnKANRYO.TabIndex = 10365
        Me.btnKANRYO.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(46, 463)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10364
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'pnlHeaderBar
        '
        Me.pnlHeaderBar.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlHeaderBar.Controls.Add(Me.picHELP)
        Me.pnlHeaderBar.Controls.Add(Me.lblTITLE)
        Me.pnlHeaderBar.Location = New System.Drawing.Point(-1, 10)
        Me.pnlHeaderBar.Name = "pnlHeaderBar"
        Me.pnlHeaderBar.Size = New System.Drawing.Size(342, 50)
        Me.pnlHeaderBar.TabIndex = 10363
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(298, 5)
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
        Me.lblTITLE.Location = New System.Drawing.Point(15, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(279, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "セルフ入金機　入金処理"
        '
        'btnRYOGAE
        '
        Me.btnRYOGAE.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRYOGAE.Image = CType(resources.GetObject("btnRYOGAE.Image"), System.Drawing.Image)
        Me.btnRYOGAE.Location = New System.Drawing.Point(221, 442)
        Me.btnRYOGAE.Name = "btnRYOGAE"
        Me.btnRYOGAE.Size = New System.Drawing.Size(120, 70)
        Me.btnRYOGAE.TabIndex = 10369
        Me.btnRYOGAE.UseVisualStyleBackColor = True
        Me.btnRYOGAE.Visible = False
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.Location = New System.Drawing.Point(26, 667)
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(23, 18)
        Me.txtINDATA.TabIndex = 10428
        Me.txtINDATA.Visible = False
        '
        'frmD4LBM入金セルフ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1164, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.pnlNYUKIN)
        Me.Controls.Add(Me.lblMINI2)
        Me.Controls.Add(Me.lblMINI)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblERRMSG)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.btnKANRYO)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.pnlHeaderBar)
        Me.Controls.Add(Me.btnRYOGAE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmD4LBM入金セルフ"
        Me.pnlNYUKIN.ResumeLayout(False)
        Me.pnlNYUKIN.PerformLayout()
        CType(Me.picERROR_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picERROR_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlKINGAKU2.ResumeLayout(False)
        CType(Me.picKANRYO2_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picKANRYO2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKINGAKU.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pnlHeaderBar.ResumeLayout(False)
        Me.pnlHeaderBar.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlNYUKIN As Panel
    Friend WithEvents picERROR_ON As PictureBox
    Friend WithEvents picERROR_OFF As PictureBox
    Public WithEvents Label6 As Label
    Friend WithEvents txtNYUKIN As TextBox
    Friend WithEvents btnNYUKIN As Button
    Friend WithEvents lblMINI2 As Label
    Friend WithEvents lblMINI As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents lblURIMEI As Label
    Friend WithEvents lblZANMEI As Label
    Friend WithEvents lblZANKIN As Label
    Friend WithEvents lblNYUMEI As Label
    Friend WithEvents lblURIAGE As Label
    Friend WithEvents lblNYUKIN As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents pnlKINGAKU2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblZANMEI2_2 As Label
    Friend WithEvents lblZANKIN2_2 As Label
    Friend WithEvents lblNYUKIN2_2 As Label
    Friend WithEvents lblURIAGE2_2 As Label
    Friend WithEvents lblMSG1_2 As Label
    Friend WithEvents picKANRYO2_2 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents picKANRYO2 As PictureBox
    Friend WithEvents lblMSG1 As Label
    Friend WithEvents pnlKINGAKU As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblZANMEI2 As Label
    Friend WithEvents lblNYUMEI2 As Label
    Friend WithEvents lblURIMEI2 As Label
    Friend WithEvents lblZANKIN2 As Label
    Friend WithEvents lblNYUKIN2 As Label
    Friend WithEvents lblURIAGE2 As Label
    Friend WithEvents lblERRMSG As Label
    Friend WithEvents lblMSG As Label
    Friend WithEvents btnKANRYO As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents pnlHeaderBar As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents btnRYOGAE As Button
    Friend WithEvents txtINDATA As System.Windows.Forms.TextBox
End Class
