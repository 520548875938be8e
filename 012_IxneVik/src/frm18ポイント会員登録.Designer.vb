<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm18ポイント会員登録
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm18ポイント会員登録))
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnKAIJYO = New System.Windows.Forms.Button()
        Me.pnlRENKETSU8 = New System.Windows.Forms.Panel()
        Me.lblKANID08 = New System.Windows.Forms.Label()
        Me.lblTELNO08 = New System.Windows.Forms.Label()
        Me.lblKANJYA08 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU7 = New System.Windows.Forms.Panel()
        Me.lblKANID07 = New System.Windows.Forms.Label()
        Me.lblTELNO07 = New System.Windows.Forms.Label()
        Me.lblKANJYA07 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU6 = New System.Windows.Forms.Panel()
        Me.lblKANID06 = New System.Windows.Forms.Label()
        Me.lblTELNO06 = New System.Windows.Forms.Label()
        Me.lblKANJYA06 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU5 = New System.Windows.Forms.Panel()
        Me.lblKANID05 = New System.Windows.Forms.Label()
        Me.lblTELNO05 = New System.Windows.Forms.Label()
        Me.lblKANJYA05 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU4 = New System.Windows.Forms.Panel()
        Me.lblKANID04 = New System.Windows.Forms.Label()
        Me.lblTELNO04 = New System.Windows.Forms.Label()
        Me.lblKANJYA04 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU3 = New System.Windows.Forms.Panel()
        Me.lblKANID03 = New System.Windows.Forms.Label()
        Me.lblTELNO03 = New System.Windows.Forms.Label()
        Me.lblKANJYA03 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU2 = New System.Windows.Forms.Panel()
        Me.lblKANID02 = New System.Windows.Forms.Label()
        Me.lblTELNO02 = New System.Windows.Forms.Label()
        Me.lblKANJYA02 = New System.Windows.Forms.Label()
        Me.pnlRENKETSU1 = New System.Windows.Forms.Panel()
        Me.lblKANID01 = New System.Windows.Forms.Label()
        Me.lblTELNO01 = New System.Windows.Forms.Label()
        Me.lblKANJYA01 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFUYO = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.picKANAKEY1 = New System.Windows.Forms.PictureBox()
        Me.picTENKEY1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTELNO = New System.Windows.Forms.TextBox()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.txtKANA = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpBDATE = New System.Windows.Forms.DateTimePicker()
        Me.txtPMST_YUBIN = New System.Windows.Forms.TextBox()
        Me.txtSEX = New System.Windows.Forms.TextBox()
        Me.txtPMST_ADDR2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPMST_ADDR1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblKAIIN_NO = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.pnlRENKETSU8.SuspendLayout()
        Me.pnlRENKETSU7.SuspendLayout()
        Me.pnlRENKETSU6.SuspendLayout()
        Me.pnlRENKETSU5.SuspendLayout()
        Me.pnlRENKETSU4.SuspendLayout()
        Me.pnlRENKETSU3.SuspendLayout()
        Me.pnlRENKETSU2.SuspendLayout()
        Me.pnlRENKETSU1.SuspendLayout()
        CType(Me.picKANAKEY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTENKEY1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(443, 67)
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.lblUPDKBN.Size = New System.Drawing.Size(108, 30)
        Me.lblUPDKBN.TabIndex = 4355
        Me.lblUPDKBN.Text = "新規追加"
        Me.lblUPDKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Controls.Add(Me.btnKAIJYO)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU8)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU7)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU6)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU5)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU4)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU3)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU2)
        Me.Panel1.Controls.Add(Me.pnlRENKETSU1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtFUYO)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.picKANAKEY1)
        Me.Panel1.Controls.Add(Me.picTENKEY1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtTELNO)
        Me.Panel1.Controls.Add(Me.btnDELETE)
        Me.Panel1.Controls.Add(Me.btnCANCEL)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnUPDATE)
        Me.Panel1.Controls.Add(Me.btnTSUIKA)
        Me.Panel1.Controls.Add(Me.btnHENKO)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtNAME)
        Me.Panel1.Controls.Add(Me.txtKANA)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Location = New System.Drawing.Point(12, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 496)
        Me.Panel1.TabIndex = 4354
        '
        'btnKAIJYO
        '
        Me.btnKAIJYO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAIJYO.Location = New System.Drawing.Point(660, 332)
        Me.btnKAIJYO.Name = "btnKAIJYO"
        Me.btnKAIJYO.Size = New System.Drawing.Size(98, 28)
        Me.btnKAIJYO.TabIndex = 10236
        Me.btnKAIJYO.Text = "連結解除"
        Me.btnKAIJYO.UseVisualStyleBackColor = True
        '
        'pnlRENKETSU8
        '
        Me.pnlRENKETSU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU8.Controls.Add(Me.lblKANID08)
        Me.pnlRENKETSU8.Controls.Add(Me.lblTELNO08)
        Me.pnlRENKETSU8.Controls.Add(Me.lblKANJYA08)
        Me.pnlRENKETSU8.Location = New System.Drawing.Point(490, 286)
        Me.pnlRENKETSU8.Name = "pnlRENKETSU8"
        Me.pnlRENKETSU8.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU8.TabIndex = 10235
        '
        'lblKANID08
        '
        Me.lblKANID08.AutoSize = True
        Me.lblKANID08.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID08.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID08.ForeColor = System.Drawing.Color.Black
        Me.lblKANID08.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID08.Name = "lblKANID08"
        Me.lblKANID08.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID08.TabIndex = 10229
        Me.lblKANID08.Text = "9999999999999999"
        Me.lblKANID08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO08
        '
        Me.lblTELNO08.AutoSize = True
        Me.lblTELNO08.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO08.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO08.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO08.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO08.Name = "lblTELNO08"
        Me.lblTELNO08.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO08.TabIndex = 10228
        Me.lblTELNO08.Text = "99999999999"
        Me.lblTELNO08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA08
        '
        Me.lblKANJYA08.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA08.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA08.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA08.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA08.Name = "lblKANJYA08"
        Me.lblKANJYA08.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA08.TabIndex = 10227
        Me.lblKANJYA08.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU7
        '
        Me.pnlRENKETSU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU7.Controls.Add(Me.lblKANID07)
        Me.pnlRENKETSU7.Controls.Add(Me.lblTELNO07)
        Me.pnlRENKETSU7.Controls.Add(Me.lblKANJYA07)
        Me.pnlRENKETSU7.Location = New System.Drawing.Point(490, 249)
        Me.pnlRENKETSU7.Name = "pnlRENKETSU7"
        Me.pnlRENKETSU7.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU7.TabIndex = 10234
        '
        'lblKANID07
        '
        Me.lblKANID07.AutoSize = True
        Me.lblKANID07.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID07.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID07.ForeColor = System.Drawing.Color.Black
        Me.lblKANID07.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID07.Name = "lblKANID07"
        Me.lblKANID07.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID07.TabIndex = 10229
        Me.lblKANID07.Text = "9999999999999999"
        Me.lblKANID07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO07
        '
        Me.lblTELNO07.AutoSize = True
        Me.lblTELNO07.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO07.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO07.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO07.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO07.Name = "lblTELNO07"
        Me.lblTELNO07.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO07.TabIndex = 10228
        Me.lblTELNO07.Text = "99999999999"
        Me.lblTELNO07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA07
        '
        Me.lblKANJYA07.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA07.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA07.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA07.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA07.Name = "lblKANJYA07"
        Me.lblKANJYA07.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA07.TabIndex = 10227
        Me.lblKANJYA07.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU6
        '
        Me.pnlRENKETSU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU6.Controls.Add(Me.lblKANID06)
        Me.pnlRENKETSU6.Controls.Add(Me.lblTELNO06)
        Me.pnlRENKETSU6.Controls.Add(Me.lblKANJYA06)
        Me.pnlRENKETSU6.Location = New System.Drawing.Point(490, 212)
        Me.pnlRENKETSU6.Name = "pnlRENKETSU6"
        Me.pnlRENKETSU6.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU6.TabIndex = 10233
        '
        'lblKANID06
        '
        Me.lblKANID06.AutoSize = True
        Me.lblKANID06.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID06.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID06.ForeColor = System.Drawing.Color.Black
        Me.lblKANID06.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID06.Name = "lblKANID06"
        Me.lblKANID06.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID06.TabIndex = 10229
        Me.lblKANID06.Text = "9999999999999999"
        Me.lblKANID06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO06
        '
        Me.lblTELNO06.AutoSize = True
        Me.lblTELNO06.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO06.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO06.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO06.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO06.Name = "lblTELNO06"
        Me.lblTELNO06.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO06.TabIndex = 10228
        Me.lblTELNO06.Text = "99999999999"
        Me.lblTELNO06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA06
        '
        Me.lblKANJYA06.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA06.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA06.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA06.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA06.Name = "lblKANJYA06"
        Me.lblKANJYA06.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA06.TabIndex = 10227
        Me.lblKANJYA06.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU5
        '
        Me.pnlRENKETSU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU5.Controls.Add(Me.lblKANID05)
        Me.pnlRENKETSU5.Controls.Add(Me.lblTELNO05)
        Me.pnlRENKETSU5.Controls.Add(Me.lblKANJYA05)
        Me.pnlRENKETSU5.Location = New System.Drawing.Point(490, 175)
        Me.pnlRENKETSU5.Name = "pnlRENKETSU5"
        Me.pnlRENKETSU5.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU5.TabIndex = 10232
        '
        'lblKANID05
        '
        Me.lblKANID05.AutoSize = True
        Me.lblKANID05.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID05.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID05.ForeColor = System.Drawing.Color.Black
        Me.lblKANID05.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID05.Name = "lblKANID05"
        Me.lblKANID05.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID05.TabIndex = 10229
        Me.lblKANID05.Text = "9999999999999999"
        Me.lblKANID05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO05
        '
        Me.lblTELNO05.AutoSize = True
        Me.lblTELNO05.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO05.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO05.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO05.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO05.Name = "lblTELNO05"
        Me.lblTELNO05.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO05.TabIndex = 10228
        Me.lblTELNO05.Text = "99999999999"
        Me.lblTELNO05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA05
        '
        Me.lblKANJYA05.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA05.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA05.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA05.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA05.Name = "lblKANJYA05"
        Me.lblKANJYA05.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA05.TabIndex = 10227
        Me.lblKANJYA05.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU4
        '
        Me.pnlRENKETSU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU4.Controls.Add(Me.lblKANID04)
        Me.pnlRENKETSU4.Controls.Add(Me.lblTELNO04)
        Me.pnlRENKETSU4.Controls.Add(Me.lblKANJYA04)
        Me.pnlRENKETSU4.Location = New System.Drawing.Point(490, 138)
        Me.pnlRENKETSU4.Name = "pnlRENKETSU4"
        Me.pnlRENKETSU4.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU4.TabIndex = 10231
        '
        'lblKANID04
        '
        Me.lblKANID04.AutoSize = True
        Me.lblKANID04.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID04.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID04.ForeColor = System.Drawing.Color.Black
        Me.lblKANID04.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID04.Name = "lblKANID04"
        Me.lblKANID04.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID04.TabIndex = 10229
        Me.lblKANID04.Text = "9999999999999999"
        Me.lblKANID04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO04
        '
        Me.lblTELNO04.AutoSize = True
        Me.lblTELNO04.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO04.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO04.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO04.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO04.Name = "lblTELNO04"
        Me.lblTELNO04.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO04.TabIndex = 10228
        Me.lblTELNO04.Text = "99999999999"
        Me.lblTELNO04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA04
        '
        Me.lblKANJYA04.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA04.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA04.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA04.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA04.Name = "lblKANJYA04"
        Me.lblKANJYA04.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA04.TabIndex = 10227
        Me.lblKANJYA04.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU3
        '
        Me.pnlRENKETSU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU3.Controls.Add(Me.lblKANID03)
        Me.pnlRENKETSU3.Controls.Add(Me.lblTELNO03)
        Me.pnlRENKETSU3.Controls.Add(Me.lblKANJYA03)
        Me.pnlRENKETSU3.Location = New System.Drawing.Point(490, 101)
        Me.pnlRENKETSU3.Name = "pnlRENKETSU3"
        Me.pnlRENKETSU3.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU3.TabIndex = 10230
        '
        'lblKANID03
        '
        Me.lblKANID03.AutoSize = True
        Me.lblKANID03.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID03.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID03.ForeColor = System.Drawing.Color.Black
        Me.lblKANID03.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID03.Name = "lblKANID03"
        Me.lblKANID03.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID03.TabIndex = 10229
        Me.lblKANID03.Text = "9999999999999999"
        Me.lblKANID03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO03
        '
        Me.lblTELNO03.AutoSize = True
        Me.lblTELNO03.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO03.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO03.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO03.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO03.Name = "lblTELNO03"
        Me.lblTELNO03.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO03.TabIndex = 10228
        Me.lblTELNO03.Text = "99999999999"
        Me.lblTELNO03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA03
        '
        Me.lblKANJYA03.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA03.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA03.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA03.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA03.Name = "lblKANJYA03"
        Me.lblKANJYA03.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA03.TabIndex = 10227
        Me.lblKANJYA03.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU2
        '
        Me.pnlRENKETSU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU2.Controls.Add(Me.lblKANID02)
        Me.pnlRENKETSU2.Controls.Add(Me.lblTELNO02)
        Me.pnlRENKETSU2.Controls.Add(Me.lblKANJYA02)
        Me.pnlRENKETSU2.Location = New System.Drawing.Point(490, 64)
        Me.pnlRENKETSU2.Name = "pnlRENKETSU2"
        Me.pnlRENKETSU2.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU2.TabIndex = 10228
        '
        'lblKANID02
        '
        Me.lblKANID02.AutoSize = True
        Me.lblKANID02.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID02.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID02.ForeColor = System.Drawing.Color.Black
        Me.lblKANID02.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID02.Name = "lblKANID02"
        Me.lblKANID02.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID02.TabIndex = 10229
        Me.lblKANID02.Text = "9999999999999999"
        Me.lblKANID02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO02
        '
        Me.lblTELNO02.AutoSize = True
        Me.lblTELNO02.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO02.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO02.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO02.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO02.Name = "lblTELNO02"
        Me.lblTELNO02.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO02.TabIndex = 10228
        Me.lblTELNO02.Text = "99999999999"
        Me.lblTELNO02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA02
        '
        Me.lblKANJYA02.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA02.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA02.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA02.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA02.Name = "lblKANJYA02"
        Me.lblKANJYA02.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA02.TabIndex = 10227
        Me.lblKANJYA02.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRENKETSU1
        '
        Me.pnlRENKETSU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRENKETSU1.Controls.Add(Me.lblKANID01)
        Me.pnlRENKETSU1.Controls.Add(Me.lblTELNO01)
        Me.pnlRENKETSU1.Controls.Add(Me.lblKANJYA01)
        Me.pnlRENKETSU1.Location = New System.Drawing.Point(490, 27)
        Me.pnlRENKETSU1.Name = "pnlRENKETSU1"
        Me.pnlRENKETSU1.Size = New System.Drawing.Size(268, 38)
        Me.pnlRENKETSU1.TabIndex = 10227
        '
        'lblKANID01
        '
        Me.lblKANID01.AutoSize = True
        Me.lblKANID01.BackColor = System.Drawing.Color.Transparent
        Me.lblKANID01.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID01.ForeColor = System.Drawing.Color.Black
        Me.lblKANID01.Location = New System.Drawing.Point(144, 17)
        Me.lblKANID01.Name = "lblKANID01"
        Me.lblKANID01.Size = New System.Drawing.Size(120, 18)
        Me.lblKANID01.TabIndex = 10229
        Me.lblKANID01.Text = "9999999999999999"
        Me.lblKANID01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTELNO01
        '
        Me.lblTELNO01.AutoSize = True
        Me.lblTELNO01.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO01.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO01.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO01.Location = New System.Drawing.Point(144, 0)
        Me.lblTELNO01.Name = "lblTELNO01"
        Me.lblTELNO01.Size = New System.Drawing.Size(85, 18)
        Me.lblTELNO01.TabIndex = 10228
        Me.lblTELNO01.Text = "99999999999"
        Me.lblTELNO01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA01
        '
        Me.lblKANJYA01.BackColor = System.Drawing.Color.Transparent
        Me.lblKANJYA01.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA01.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA01.Location = New System.Drawing.Point(2, -1)
        Me.lblKANJYA01.Name = "lblKANJYA01"
        Me.lblKANJYA01.Size = New System.Drawing.Size(145, 40)
        Me.lblKANJYA01.TabIndex = 10227
        Me.lblKANJYA01.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKANJYA01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(170, 121)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(297, 30)
        Me.Label11.TabIndex = 10226
        Me.Label11.Text = "1:する  0:しない（購買履歴は表示）"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFUYO
        '
        Me.txtFUYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFUYO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFUYO.Location = New System.Drawing.Point(129, 120)
        Me.txtFUYO.MaxLength = 1
        Me.txtFUYO.Name = "txtFUYO"
        Me.txtFUYO.Size = New System.Drawing.Size(29, 31)
        Me.txtFUYO.TabIndex = 10225
        Me.txtFUYO.Text = "9"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(16, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 30)
        Me.Label8.TabIndex = 10224
        Me.Label8.Text = "ポイント付与"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picKANAKEY1
        '
        Me.picKANAKEY1.Image = CType(resources.GetObject("picKANAKEY1.Image"), System.Drawing.Image)
        Me.picKANAKEY1.Location = New System.Drawing.Point(419, 17)
        Me.picKANAKEY1.Name = "picKANAKEY1"
        Me.picKANAKEY1.Size = New System.Drawing.Size(48, 28)
        Me.picKANAKEY1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKANAKEY1.TabIndex = 10222
        Me.picKANAKEY1.TabStop = False
        '
        'picTENKEY1
        '
        Me.picTENKEY1.Image = CType(resources.GetObject("picTENKEY1.Image"), System.Drawing.Image)
        Me.picTENKEY1.Location = New System.Drawing.Point(297, 15)
        Me.picTENKEY1.Name = "picTENKEY1"
        Me.picTENKEY1.Size = New System.Drawing.Size(44, 28)
        Me.picTENKEY1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY1.TabIndex = 10221
        Me.picTENKEY1.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 30)
        Me.Label6.TabIndex = 4362
        Me.Label6.Text = "電話番号"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTELNO
        '
        Me.txtTELNO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTELNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTELNO.Location = New System.Drawing.Point(129, 15)
        Me.txtTELNO.MaxLength = 15
        Me.txtTELNO.Name = "txtTELNO"
        Me.txtTELNO.Size = New System.Drawing.Size(159, 31)
        Me.txtTELNO.TabIndex = 0
        Me.txtTELNO.Text = "09091234567"
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(500, 407)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 10
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(370, 407)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 9
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(16, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 30)
        Me.Label3.TabIndex = 4356
        Me.Label3.Text = "カナ氏名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(630, 407)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 8
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(651, 386)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 39
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(672, 366)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 40
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(16, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "漢字氏名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNAME
        '
        Me.txtNAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNAME.Location = New System.Drawing.Point(130, 85)
        Me.txtNAME.MaxLength = 20
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(337, 31)
        Me.txtNAME.TabIndex = 2
        Me.txtNAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'txtKANA
        '
        Me.txtKANA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANA.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKANA.Location = New System.Drawing.Point(130, 50)
        Me.txtKANA.MaxLength = 20
        Me.txtKANA.Name = "txtKANA"
        Me.txtKANA.Size = New System.Drawing.Size(337, 31)
        Me.txtKANA.TabIndex = 1
        Me.txtKANA.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.dtpBDATE)
        Me.GroupBox1.Controls.Add(Me.txtPMST_YUBIN)
        Me.GroupBox1.Controls.Add(Me.txtSEX)
        Me.GroupBox1.Controls.Add(Me.txtPMST_ADDR2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPMST_ADDR1)
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 163)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(447, 238)
        Me.GroupBox1.TabIndex = 10223
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "会員詳細情報"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(175, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 30)
        Me.Label10.TabIndex = 4487
        Me.Label10.Text = "1:男  2:女"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(20, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 30)
        Me.Label5.TabIndex = 4358
        Me.Label5.Text = "性別"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(20, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 30)
        Me.Label9.TabIndex = 4368
        Me.Label9.Text = "郵便番号"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpBDATE
        '
        Me.dtpBDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpBDATE.Location = New System.Drawing.Point(134, 61)
        Me.dtpBDATE.Name = "dtpBDATE"
        Me.dtpBDATE.Size = New System.Drawing.Size(209, 31)
        Me.dtpBDATE.TabIndex = 4366
        '
        'txtPMST_YUBIN
        '
        Me.txtPMST_YUBIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPMST_YUBIN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPMST_YUBIN.Location = New System.Drawing.Point(133, 96)
        Me.txtPMST_YUBIN.MaxLength = 10
        Me.txtPMST_YUBIN.Name = "txtPMST_YUBIN"
        Me.txtPMST_YUBIN.Size = New System.Drawing.Size(100, 31)
        Me.txtPMST_YUBIN.TabIndex = 4367
        Me.txtPMST_YUBIN.Text = "999-9999"
        '
        'txtSEX
        '
        Me.txtSEX.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEX.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSEX.Location = New System.Drawing.Point(134, 26)
        Me.txtSEX.MaxLength = 1
        Me.txtSEX.Name = "txtSEX"
        Me.txtSEX.Size = New System.Drawing.Size(29, 31)
        Me.txtSEX.TabIndex = 4357
        Me.txtSEX.Text = "9"
        '
        'txtPMST_ADDR2
        '
        Me.txtPMST_ADDR2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPMST_ADDR2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPMST_ADDR2.Location = New System.Drawing.Point(19, 189)
        Me.txtPMST_ADDR2.MaxLength = 20
        Me.txtPMST_ADDR2.Name = "txtPMST_ADDR2"
        Me.txtPMST_ADDR2.Size = New System.Drawing.Size(392, 31)
        Me.txtPMST_ADDR2.TabIndex = 4365
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(20, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 30)
        Me.Label7.TabIndex = 4359
        Me.Label7.Text = "生年月日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(20, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 20)
        Me.Label1.TabIndex = 4364
        Me.Label1.Text = "住所"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPMST_ADDR1
        '
        Me.txtPMST_ADDR1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPMST_ADDR1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPMST_ADDR1.Location = New System.Drawing.Point(19, 154)
        Me.txtPMST_ADDR1.MaxLength = 20
        Me.txtPMST_ADDR1.Name = "txtPMST_ADDR1"
        Me.txtPMST_ADDR1.Size = New System.Drawing.Size(392, 31)
        Me.txtPMST_ADDR1.TabIndex = 4363
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(489, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(131, 30)
        Me.Label18.TabIndex = 10229
        Me.Label18.Text = "連結している会員"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(27, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 4352
        Me.Label2.Text = "会員コード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 45)
        Me.Panel3.TabIndex = 4351
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4015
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
        Me.lblTITLE.Text = "ポイント会員登録"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAIIN_NO
        '
        Me.lblKAIIN_NO.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKAIIN_NO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAIIN_NO.ForeColor = System.Drawing.Color.Black
        Me.lblKAIIN_NO.Location = New System.Drawing.Point(141, 67)
        Me.lblKAIIN_NO.Name = "lblKAIIN_NO"
        Me.lblKAIIN_NO.Size = New System.Drawing.Size(182, 30)
        Me.lblKAIIN_NO.TabIndex = 4356
        Me.lblKAIIN_NO.Text = "1000120000000000"
        Me.lblKAIIN_NO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 618)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 4486
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(663, 618)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(72, 18)
        Me.btnFOCUS.TabIndex = 10247
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'frm18ポイント会員登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 648)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblKAIIN_NO)
        Me.Controls.Add(Me.lblUPDKBN)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm18ポイント会員登録"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlRENKETSU8.ResumeLayout(False)
        Me.pnlRENKETSU8.PerformLayout()
        Me.pnlRENKETSU7.ResumeLayout(False)
        Me.pnlRENKETSU7.PerformLayout()
        Me.pnlRENKETSU6.ResumeLayout(False)
        Me.pnlRENKETSU6.PerformLayout()
        Me.pnlRENKETSU5.ResumeLayout(False)
        Me.pnlRENKETSU5.PerformLayout()
        Me.pnlRENKETSU4.ResumeLayout(False)
        Me.pnlRENKETSU4.PerformLayout()
        Me.pnlRENKETSU3.ResumeLayout(False)
        Me.pnlRENKETSU3.PerformLayout()
        Me.pnlRENKETSU2.ResumeLayout(False)
        Me.pnlRENKETSU2.PerformLayout()
        Me.pnlRENKETSU1.ResumeLayout(False)
        Me.pnlRENKETSU1.PerformLayout()
        CType(Me.picKANAKEY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTENKEY1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUPDKBN As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtKANA As System.Windows.Forms.TextBox
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnTSUIKA As System.Windows.Forms.Button
    Friend WithEvents btnHENKO As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSEX As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPMST_ADDR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTELNO As System.Windows.Forms.TextBox
    Friend WithEvents txtPMST_ADDR2 As System.Windows.Forms.TextBox
    Friend WithEvents dtpBDATE As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblKAIIN_NO As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPMST_YUBIN As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents picTENKEY1 As System.Windows.Forms.PictureBox
    Friend WithEvents picKANAKEY1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlRENKETSU1 As System.Windows.Forms.Panel
    Friend WithEvents lblTELNO01 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA01 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFUYO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlRENKETSU8 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID08 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO08 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA08 As System.Windows.Forms.Label
    Friend WithEvents pnlRENKETSU7 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID07 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO07 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA07 As System.Windows.Forms.Label
    Friend WithEvents pnlRENKETSU6 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID06 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO06 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA06 As System.Windows.Forms.Label
    Friend WithEvents pnlRENKETSU5 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID05 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO05 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA05 As System.Windows.Forms.Label
    Friend WithEvents pnlRENKETSU4 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID04 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO04 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA04 As System.Windows.Forms.Label
    Friend WithEvents pnlRENKETSU3 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID03 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO03 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA03 As System.Windows.Forms.Label
    Friend WithEvents pnlRENKETSU2 As System.Windows.Forms.Panel
    Friend WithEvents lblKANID02 As System.Windows.Forms.Label
    Friend WithEvents lblTELNO02 As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA02 As System.Windows.Forms.Label
    Friend WithEvents lblKANID01 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Friend WithEvents btnKAIJYO As System.Windows.Forms.Button
End Class
