<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm73MNT_企画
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm73MNT_企画))
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.pnlKIKAKU = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlWARIBIKI = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtKIKAKU_WARIBIKI = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtKIKAKU_KUBUN = New System.Windows.Forms.TextBox()
        Me.lblKIKAKU_KUBUN = New System.Windows.Forms.Label()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKIKAKU_NAME = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblKIKAKU_NAME = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtKIKAKU_EDATE = New System.Windows.Forms.DateTimePicker()
        Me.txtKIKAKU_SDATE = New System.Windows.Forms.DateTimePicker()
        Me.lblKIKAKU_EDATE = New System.Windows.Forms.Label()
        Me.lblKIKAKU_SDATE = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.txtKIKAKU_CODE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSSTNAM = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lvwMasterList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCLOSE2 = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.lblKIKAKU_CODE = New System.Windows.Forms.Label()
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.pnlKIKAKU.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlWARIBIKI.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnHYOJI
        '
        Me.btnHYOJI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnHYOJI.ForeColor = System.Drawing.Color.White
        Me.btnHYOJI.Location = New System.Drawing.Point(284, 63)
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.btnHYOJI.Size = New System.Drawing.Size(70, 35)
        Me.btnHYOJI.TabIndex = 3838
        Me.btnHYOJI.Text = "表示"
        Me.btnHYOJI.UseVisualStyleBackColor = False
        '
        'pnlKIKAKU
        '
        Me.pnlKIKAKU.BackColor = System.Drawing.Color.Lavender
        Me.pnlKIKAKU.Controls.Add(Me.Panel2)
        Me.pnlKIKAKU.Controls.Add(Me.btnDELETE)
        Me.pnlKIKAKU.Controls.Add(Me.btnUPDATE)
        Me.pnlKIKAKU.Controls.Add(Me.btnCANCEL)
        Me.pnlKIKAKU.Controls.Add(Me.Label23)
        Me.pnlKIKAKU.Controls.Add(Me.Label22)
        Me.pnlKIKAKU.Controls.Add(Me.Label1)
        Me.pnlKIKAKU.Controls.Add(Me.txtKIKAKU_NAME)
        Me.pnlKIKAKU.Controls.Add(Me.Label4)
        Me.pnlKIKAKU.Controls.Add(Me.lblKIKAKU_NAME)
        Me.pnlKIKAKU.Controls.Add(Me.Label19)
        Me.pnlKIKAKU.Controls.Add(Me.txtKIKAKU_EDATE)
        Me.pnlKIKAKU.Controls.Add(Me.txtKIKAKU_SDATE)
        Me.pnlKIKAKU.Controls.Add(Me.lblKIKAKU_EDATE)
        Me.pnlKIKAKU.Controls.Add(Me.lblKIKAKU_SDATE)
        Me.pnlKIKAKU.Controls.Add(Me.btnTSUIKA)
        Me.pnlKIKAKU.Controls.Add(Me.btnHENKO)
        Me.pnlKIKAKU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlKIKAKU.Location = New System.Drawing.Point(10, 106)
        Me.pnlKIKAKU.Name = "pnlKIKAKU"
        Me.pnlKIKAKU.Size = New System.Drawing.Size(560, 463)
        Me.pnlKIKAKU.TabIndex = 3841
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnlWARIBIKI)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.txtKIKAKU_KUBUN)
        Me.Panel2.Controls.Add(Me.lblKIKAKU_KUBUN)
        Me.Panel2.Location = New System.Drawing.Point(9, 88)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(433, 82)
        Me.Panel2.TabIndex = 10207
        Me.Panel2.Visible = False
        '
        'pnlWARIBIKI
        '
        Me.pnlWARIBIKI.Controls.Add(Me.Label38)
        Me.pnlWARIBIKI.Controls.Add(Me.txtKIKAKU_WARIBIKI)
        Me.pnlWARIBIKI.Location = New System.Drawing.Point(0, 35)
        Me.pnlWARIBIKI.Name = "pnlWARIBIKI"
        Me.pnlWARIBIKI.Size = New System.Drawing.Size(274, 36)
        Me.pnlWARIBIKI.TabIndex = 10203
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.SteelBlue
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(1, 1)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(108, 30)
        Me.Label38.TabIndex = 10197
        Me.Label38.Text = "割引率"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKIKAKU_WARIBIKI
        '
        Me.txtKIKAKU_WARIBIKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKAKU_WARIBIKI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_WARIBIKI.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKU_WARIBIKI.Location = New System.Drawing.Point(115, 0)
        Me.txtKIKAKU_WARIBIKI.MaxLength = 2
        Me.txtKIKAKU_WARIBIKI.Name = "txtKIKAKU_WARIBIKI"
        Me.txtKIKAKU_WARIBIKI.Size = New System.Drawing.Size(32, 31)
        Me.txtKIKAKU_WARIBIKI.TabIndex = 10198
        Me.txtKIKAKU_WARIBIKI.Text = "99"
        Me.txtKIKAKU_WARIBIKI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(152, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(198, 18)
        Me.Label37.TabIndex = 10196
        Me.Label37.Text = "1：全品一律割引  2：企画商品指定"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(1, 1)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 30)
        Me.Label36.TabIndex = 10194
        Me.Label36.Text = "企画区分"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKIKAKU_KUBUN
        '
        Me.txtKIKAKU_KUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKAKU_KUBUN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_KUBUN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKU_KUBUN.Location = New System.Drawing.Point(115, 0)
        Me.txtKIKAKU_KUBUN.MaxLength = 1
        Me.txtKIKAKU_KUBUN.Name = "txtKIKAKU_KUBUN"
        Me.txtKIKAKU_KUBUN.Size = New System.Drawing.Size(28, 31)
        Me.txtKIKAKU_KUBUN.TabIndex = 10195
        Me.txtKIKAKU_KUBUN.Text = "9"
        '
        'lblKIKAKU_KUBUN
        '
        Me.lblKIKAKU_KUBUN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_KUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_KUBUN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_KUBUN.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_KUBUN.Location = New System.Drawing.Point(115, 0)
        Me.lblKIKAKU_KUBUN.Name = "lblKIKAKU_KUBUN"
        Me.lblKIKAKU_KUBUN.Size = New System.Drawing.Size(28, 31)
        Me.lblKIKAKU_KUBUN.TabIndex = 10201
        Me.lblKIKAKU_KUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(285, 371)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 10206
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnUPDATE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(415, 371)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 10191
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Tomato
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(155, 371)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10192
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(324, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 18)
        Me.Label23.TabIndex = 3609
        Me.Label23.Text = "終了"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(124, 60)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 18)
        Me.Label22.TabIndex = 3608
        Me.Label22.Text = "開始"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 30)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "販売期間"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKIKAKU_NAME
        '
        Me.txtKIKAKU_NAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKAKU_NAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_NAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKU_NAME.Location = New System.Drawing.Point(124, 20)
        Me.txtKIKAKU_NAME.MaxLength = 40
        Me.txtKIKAKU_NAME.Name = "txtKIKAKU_NAME"
        Me.txtKIKAKU_NAME.Size = New System.Drawing.Size(340, 31)
        Me.txtKIKAKU_NAME.TabIndex = 3
        Me.txtKIKAKU_NAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "企画名称"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIKAKU_NAME
        '
        Me.lblKIKAKU_NAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_NAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_NAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_NAME.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_NAME.Location = New System.Drawing.Point(124, 20)
        Me.lblKIKAKU_NAME.Name = "lblKIKAKU_NAME"
        Me.lblKIKAKU_NAME.Size = New System.Drawing.Size(340, 31)
        Me.lblKIKAKU_NAME.TabIndex = 10199
        Me.lblKIKAKU_NAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblKIKAKU_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(473, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 22)
        Me.Label19.TabIndex = 3612
        Me.Label19.Text = "(全角20文字)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKIKAKU_EDATE
        '
        Me.txtKIKAKU_EDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_EDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_EDATE.Location = New System.Drawing.Point(357, 55)
        Me.txtKIKAKU_EDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtKIKAKU_EDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtKIKAKU_EDATE.Name = "txtKIKAKU_EDATE"
        Me.txtKIKAKU_EDATE.Size = New System.Drawing.Size(160, 30)
        Me.txtKIKAKU_EDATE.TabIndex = 5
        Me.txtKIKAKU_EDATE.Value = New Date(2099, 12, 31, 0, 0, 0, 0)
        '
        'txtKIKAKU_SDATE
        '
        Me.txtKIKAKU_SDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_SDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_SDATE.Location = New System.Drawing.Point(158, 55)
        Me.txtKIKAKU_SDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtKIKAKU_SDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtKIKAKU_SDATE.Name = "txtKIKAKU_SDATE"
        Me.txtKIKAKU_SDATE.Size = New System.Drawing.Size(160, 30)
        Me.txtKIKAKU_SDATE.TabIndex = 4
        '
        'lblKIKAKU_EDATE
        '
        Me.lblKIKAKU_EDATE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_EDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_EDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_EDATE.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_EDATE.Location = New System.Drawing.Point(357, 55)
        Me.lblKIKAKU_EDATE.Name = "lblKIKAKU_EDATE"
        Me.lblKIKAKU_EDATE.Size = New System.Drawing.Size(160, 30)
        Me.lblKIKAKU_EDATE.TabIndex = 3611
        Me.lblKIKAKU_EDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKIKAKU_SDATE
        '
        Me.lblKIKAKU_SDATE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_SDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_SDATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_SDATE.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_SDATE.Location = New System.Drawing.Point(158, 55)
        Me.lblKIKAKU_SDATE.Name = "lblKIKAKU_SDATE"
        Me.lblKIKAKU_SDATE.Size = New System.Drawing.Size(160, 30)
        Me.lblKIKAKU_SDATE.TabIndex = 3610
        Me.lblKIKAKU_SDATE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(440, 351)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 10204
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(461, 331)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 10205
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'txtKIKAKU_CODE
        '
        Me.txtKIKAKU_CODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKIKAKU_CODE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKU_CODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKU_CODE.Location = New System.Drawing.Point(134, 65)
        Me.txtKIKAKU_CODE.MaxLength = 10
        Me.txtKIKAKU_CODE.Name = "txtKIKAKU_CODE"
        Me.txtKIKAKU_CODE.Size = New System.Drawing.Size(124, 31)
        Me.txtKIKAKU_CODE.TabIndex = 3837
        Me.txtKIKAKU_CODE.Text = "XXXXXXXXXX"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(20, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 30)
        Me.Label2.TabIndex = 3839
        Me.Label2.Text = "企画コード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Lavender
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.lblSSTNAM)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.lvwMasterList)
        Me.Panel4.Location = New System.Drawing.Point(580, 105)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(607, 464)
        Me.Panel4.TabIndex = 10001
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.DarkGray
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(583, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1, 403)
        Me.Label35.TabIndex = 10187
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.DarkGray
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(489, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(1, 403)
        Me.Label34.TabIndex = 10186
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(583, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 22)
        Me.Label27.TabIndex = 10185
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(489, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 22)
        Me.Label26.TabIndex = 10184
        Me.Label26.Text = "終了日"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(394, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 22)
        Me.Label3.TabIndex = 10183
        Me.Label3.Text = "開始日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(9, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 22)
        Me.Label11.TabIndex = 10182
        Me.Label11.Text = "企画コード"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSTNAM
        '
        Me.lblSSTNAM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSSTNAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSSTNAM.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSTNAM.ForeColor = System.Drawing.Color.Black
        Me.lblSSTNAM.Location = New System.Drawing.Point(102, 26)
        Me.lblSSTNAM.Name = "lblSSTNAM"
        Me.lblSSTNAM.Size = New System.Drawing.Size(293, 22)
        Me.lblSSTNAM.TabIndex = 10181
        Me.lblSSTNAM.Text = "企画名称"
        Me.lblSSTNAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(10, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 15)
        Me.Label31.TabIndex = 3594
        Me.Label31.Text = "企画一覧"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DarkGray
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(394, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(1, 403)
        Me.Label29.TabIndex = 3593
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(102, 47)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 403)
        Me.Label28.TabIndex = 3592
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwMasterList
        '
        Me.lvwMasterList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvwMasterList.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwMasterList.FullRowSelect = True
        Me.lvwMasterList.GridLines = True
        Me.lvwMasterList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwMasterList.Location = New System.Drawing.Point(9, 47)
        Me.lvwMasterList.Name = "lvwMasterList"
        Me.lvwMasterList.Size = New System.Drawing.Size(592, 403)
        Me.lvwMasterList.SmallImageList = Me.ImageList1
        Me.lvwMasterList.TabIndex = 3591
        Me.lvwMasterList.UseCompatibleStateImageBehavior = False
        Me.lvwMasterList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "企画ｺｰﾄﾞ"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 92
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "企画名称"
        Me.ColumnHeader3.Width = 290
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Width = 95
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Width = 95
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 24)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel6.Controls.Add(Me.picHELP)
        Me.Panel6.Controls.Add(Me.lblTITLE)
        Me.Panel6.Location = New System.Drawing.Point(-1, 10)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1200, 45)
        Me.Panel6.TabIndex = 10003
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1150, 3)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10191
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
        Me.lblTITLE.Text = "企画設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 588)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1198, 30)
        Me.StatusStrip1.TabIndex = 10004
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCLOSE2
        '
        Me.btnCLOSE2.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE2.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE2.Location = New System.Drawing.Point(1047, 63)
        Me.btnCLOSE2.Name = "btnCLOSE2"
        Me.btnCLOSE2.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE2.TabIndex = 10005
        Me.btnCLOSE2.Text = "閉じる（ESC）"
        Me.btnCLOSE2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE2.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFOCUS.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFOCUS.Location = New System.Drawing.Point(965, 575)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(80, 25)
        Me.btnFOCUS.TabIndex = 10193
        Me.btnFOCUS.Text = "FOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = False
        '
        'lblKIKAKU_CODE
        '
        Me.lblKIKAKU_CODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_CODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_CODE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_CODE.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_CODE.Location = New System.Drawing.Point(134, 65)
        Me.lblKIKAKU_CODE.Name = "lblKIKAKU_CODE"
        Me.lblKIKAKU_CODE.Size = New System.Drawing.Size(124, 31)
        Me.lblKIKAKU_CODE.TabIndex = 10200
        Me.lblKIKAKU_CODE.Text = "99999999"
        Me.lblKIKAKU_CODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(377, 65)
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.lblUPDKBN.Size = New System.Drawing.Size(108, 30)
        Me.lblUPDKBN.TabIndex = 10201
        Me.lblUPDKBN.Text = "新規追加"
        Me.lblUPDKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm73MNT_企画
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1198, 618)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUPDKBN)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.pnlKIKAKU)
        Me.Controls.Add(Me.btnCLOSE2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.btnHYOJI)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtKIKAKU_CODE)
        Me.Controls.Add(Me.lblKIKAKU_CODE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm73MNT_企画"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pnlKIKAKU.ResumeLayout(False)
        Me.pnlKIKAKU.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlWARIBIKI.ResumeLayout(False)
        Me.pnlWARIBIKI.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnHYOJI As Button
    Friend WithEvents pnlKIKAKU As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents txtKIKAKU_EDATE As DateTimePicker
    Friend WithEvents lblKIKAKU_EDATE As Label
    Friend WithEvents txtKIKAKU_SDATE As DateTimePicker
    Friend WithEvents Label23 As Label
    Friend WithEvents lblKIKAKU_SDATE As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtKIKAKU_NAME As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtKIKAKU_CODE As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label31 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents lvwMasterList As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents Panel6 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblSSTNAM As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents btnCLOSE2 As Button
    Friend WithEvents btnUPDATE As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents Label36 As Label
    Friend WithEvents txtKIKAKU_KUBUN As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents txtKIKAKU_WARIBIKI As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents lblKIKAKU_NAME As Label
    Friend WithEvents lblKIKAKU_KUBUN As Label
    Friend WithEvents pnlWARIBIKI As Panel
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents lblKIKAKU_CODE As Label
    Friend WithEvents lblUPDKBN As Label
    Friend WithEvents btnTSUIKA As Button
    Friend WithEvents btnHENKO As Button
    Friend WithEvents btnDELETE As Button
    Friend WithEvents Panel2 As Panel
End Class
