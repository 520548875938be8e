<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm73MNT_バンドル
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm73MNT_バンドル))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.pnlKIKAKU = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBDL_KBN = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtBDL_KIN = New System.Windows.Forms.TextBox()
        Me.txtBDL_KUBUN = New System.Windows.Forms.TextBox()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.lblSUR_TTL = New System.Windows.Forms.Label()
        Me.txtBDL_SUR = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.btnKIKAKU_UPDATE = New System.Windows.Forms.Button()
        Me.btnKIKAKU_CALCEL = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBDL_NAME = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblKIKAKU_NAME = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBDL_EDATE = New System.Windows.Forms.DateTimePicker()
        Me.txtBDL_SDATE = New System.Windows.Forms.DateTimePicker()
        Me.lblKIKAKU_EDATE = New System.Windows.Forms.Label()
        Me.lblKIKAKU_SDATE = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBDL_CODE = New System.Windows.Forms.TextBox()
        Me.lblKIKAKU_CODE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKIKAKU.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1200, 50)
        Me.Panel3.TabIndex = 4404
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1150, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "バンドルコード設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUPDKBN
        '
        Me.lblUPDKBN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUPDKBN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Black
        Me.lblUPDKBN.Location = New System.Drawing.Point(377, 65)
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.lblUPDKBN.Size = New System.Drawing.Size(108, 30)
        Me.lblUPDKBN.TabIndex = 10208
        Me.lblUPDKBN.Text = "新規追加"
        Me.lblUPDKBN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKIKAKU
        '
        Me.pnlKIKAKU.BackColor = System.Drawing.Color.Lavender
        Me.pnlKIKAKU.Controls.Add(Me.Panel1)
        Me.pnlKIKAKU.Controls.Add(Me.Label16)
        Me.pnlKIKAKU.Controls.Add(Me.Label15)
        Me.pnlKIKAKU.Controls.Add(Me.Label13)
        Me.pnlKIKAKU.Controls.Add(Me.Label14)
        Me.pnlKIKAKU.Controls.Add(Me.Label12)
        Me.pnlKIKAKU.Controls.Add(Me.Label8)
        Me.pnlKIKAKU.Controls.Add(Me.Label5)
        Me.pnlKIKAKU.Controls.Add(Me.Label37)
        Me.pnlKIKAKU.Controls.Add(Me.txtBDL_KIN)
        Me.pnlKIKAKU.Controls.Add(Me.txtBDL_KUBUN)
        Me.pnlKIKAKU.Controls.Add(Me.btnDELETE)
        Me.pnlKIKAKU.Controls.Add(Me.lblSUR_TTL)
        Me.pnlKIKAKU.Controls.Add(Me.txtBDL_SUR)
        Me.pnlKIKAKU.Controls.Add(Me.Label36)
        Me.pnlKIKAKU.Controls.Add(Me.btnKIKAKU_UPDATE)
        Me.pnlKIKAKU.Controls.Add(Me.btnKIKAKU_CALCEL)
        Me.pnlKIKAKU.Controls.Add(Me.Label23)
        Me.pnlKIKAKU.Controls.Add(Me.Label22)
        Me.pnlKIKAKU.Controls.Add(Me.Label1)
        Me.pnlKIKAKU.Controls.Add(Me.txtBDL_NAME)
        Me.pnlKIKAKU.Controls.Add(Me.Label4)
        Me.pnlKIKAKU.Controls.Add(Me.lblKIKAKU_NAME)
        Me.pnlKIKAKU.Controls.Add(Me.Label19)
        Me.pnlKIKAKU.Controls.Add(Me.txtBDL_EDATE)
        Me.pnlKIKAKU.Controls.Add(Me.txtBDL_SDATE)
        Me.pnlKIKAKU.Controls.Add(Me.lblKIKAKU_EDATE)
        Me.pnlKIKAKU.Controls.Add(Me.lblKIKAKU_SDATE)
        Me.pnlKIKAKU.Controls.Add(Me.btnTSUIKA)
        Me.pnlKIKAKU.Controls.Add(Me.btnHENKO)
        Me.pnlKIKAKU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlKIKAKU.Location = New System.Drawing.Point(10, 106)
        Me.pnlKIKAKU.Name = "pnlKIKAKU"
        Me.pnlKIKAKU.Size = New System.Drawing.Size(555, 463)
        Me.pnlKIKAKU.TabIndex = 10205
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(169, 260)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(284, 18)
        Me.Label16.TabIndex = 10218
        Me.Label16.Text = "購入すると販売価格を成立時の金額に変更します。"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(169, 218)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(224, 18)
        Me.Label15.TabIndex = 10217
        Me.Label15.Text = "販売価格を成立時の金額に変更します。"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(169, 243)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(376, 18)
        Me.Label13.TabIndex = 10216
        Me.Label13.Text = "バンドル商品設定で登録した商品から品揃えNo１～成立Noまで１つ"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(28, 243)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(124, 18)
        Me.Label14.TabIndex = 10215
        Me.Label14.Text = "セット"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(169, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 18)
        Me.Label12.TabIndex = 10214
        Me.Label12.Text = "バンドル商品設定で登録した商品からどれでも成立数量購入すると"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(28, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 18)
        Me.Label8.TabIndex = 10213
        Me.Label8.Text = "ミックスマッチ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(119, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 18)
        Me.Label6.TabIndex = 10212
        Me.Label6.Text = "1：販売価格  2：値引額"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBDL_KBN
        '
        Me.txtBDL_KBN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBDL_KBN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_KBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDL_KBN.Location = New System.Drawing.Point(89, 0)
        Me.txtBDL_KBN.MaxLength = 2
        Me.txtBDL_KBN.Name = "txtBDL_KBN"
        Me.txtBDL_KBN.Size = New System.Drawing.Size(24, 31)
        Me.txtBDL_KBN.TabIndex = 10211
        Me.txtBDL_KBN.Text = "9"
        Me.txtBDL_KBN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(4, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 30)
        Me.Label7.TabIndex = 10210
        Me.Label7.Text = "金額区分"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 30)
        Me.Label5.TabIndex = 10209
        Me.Label5.Text = "成立時の金額"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(159, 94)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(174, 18)
        Me.Label37.TabIndex = 10208
        Me.Label37.Text = "1：ミックスマッチ  2：セット"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBDL_KIN
        '
        Me.txtBDL_KIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBDL_KIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_KIN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDL_KIN.Location = New System.Drawing.Point(124, 157)
        Me.txtBDL_KIN.MaxLength = 8
        Me.txtBDL_KIN.Name = "txtBDL_KIN"
        Me.txtBDL_KIN.Size = New System.Drawing.Size(96, 31)
        Me.txtBDL_KIN.TabIndex = 10201
        Me.txtBDL_KIN.Text = "99"
        Me.txtBDL_KIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBDL_KUBUN
        '
        Me.txtBDL_KUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBDL_KUBUN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_KUBUN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDL_KUBUN.Location = New System.Drawing.Point(124, 88)
        Me.txtBDL_KUBUN.MaxLength = 2
        Me.txtBDL_KUBUN.Name = "txtBDL_KUBUN"
        Me.txtBDL_KUBUN.Size = New System.Drawing.Size(24, 31)
        Me.txtBDL_KUBUN.TabIndex = 10207
        Me.txtBDL_KUBUN.Text = "9"
        Me.txtBDL_KUBUN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.Control
        Me.btnDELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDELETE.Image = CType(resources.GetObject("btnDELETE.Image"), System.Drawing.Image)
        Me.btnDELETE.Location = New System.Drawing.Point(280, 371)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(120, 70)
        Me.btnDELETE.TabIndex = 10206
        Me.btnDELETE.TabStop = False
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'lblSUR_TTL
        '
        Me.lblSUR_TTL.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSUR_TTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSUR_TTL.ForeColor = System.Drawing.Color.White
        Me.lblSUR_TTL.Location = New System.Drawing.Point(10, 123)
        Me.lblSUR_TTL.Name = "lblSUR_TTL"
        Me.lblSUR_TTL.Size = New System.Drawing.Size(108, 30)
        Me.lblSUR_TTL.TabIndex = 10197
        Me.lblSUR_TTL.Text = "成立数量"
        Me.lblSUR_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBDL_SUR
        '
        Me.txtBDL_SUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBDL_SUR.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_SUR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDL_SUR.Location = New System.Drawing.Point(124, 123)
        Me.txtBDL_SUR.MaxLength = 2
        Me.txtBDL_SUR.Name = "txtBDL_SUR"
        Me.txtBDL_SUR.Size = New System.Drawing.Size(32, 31)
        Me.txtBDL_SUR.TabIndex = 10198
        Me.txtBDL_SUR.Text = "99"
        Me.txtBDL_SUR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(10, 89)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 30)
        Me.Label36.TabIndex = 10194
        Me.Label36.Text = "バンドル区分"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKIKAKU_UPDATE
        '
        Me.btnKIKAKU_UPDATE.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKIKAKU_UPDATE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKIKAKU_UPDATE.Image = CType(resources.GetObject("btnKIKAKU_UPDATE.Image"), System.Drawing.Image)
        Me.btnKIKAKU_UPDATE.Location = New System.Drawing.Point(410, 371)
        Me.btnKIKAKU_UPDATE.Name = "btnKIKAKU_UPDATE"
        Me.btnKIKAKU_UPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnKIKAKU_UPDATE.TabIndex = 10191
        Me.btnKIKAKU_UPDATE.UseVisualStyleBackColor = False
        '
        'btnKIKAKU_CALCEL
        '
        Me.btnKIKAKU_CALCEL.BackColor = System.Drawing.Color.Tomato
        Me.btnKIKAKU_CALCEL.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKIKAKU_CALCEL.Image = CType(resources.GetObject("btnKIKAKU_CALCEL.Image"), System.Drawing.Image)
        Me.btnKIKAKU_CALCEL.Location = New System.Drawing.Point(150, 371)
        Me.btnKIKAKU_CALCEL.Name = "btnKIKAKU_CALCEL"
        Me.btnKIKAKU_CALCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnKIKAKU_CALCEL.TabIndex = 10192
        Me.btnKIKAKU_CALCEL.UseVisualStyleBackColor = False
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
        'txtBDL_NAME
        '
        Me.txtBDL_NAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBDL_NAME.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_NAME.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBDL_NAME.Location = New System.Drawing.Point(124, 20)
        Me.txtBDL_NAME.MaxLength = 40
        Me.txtBDL_NAME.Name = "txtBDL_NAME"
        Me.txtBDL_NAME.Size = New System.Drawing.Size(340, 31)
        Me.txtBDL_NAME.TabIndex = 3
        Me.txtBDL_NAME.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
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
        Me.Label4.Text = "バンドル名称"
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
        'txtBDL_EDATE
        '
        Me.txtBDL_EDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_EDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_EDATE.Location = New System.Drawing.Point(357, 55)
        Me.txtBDL_EDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtBDL_EDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtBDL_EDATE.Name = "txtBDL_EDATE"
        Me.txtBDL_EDATE.Size = New System.Drawing.Size(160, 30)
        Me.txtBDL_EDATE.TabIndex = 5
        Me.txtBDL_EDATE.Value = New Date(2099, 12, 31, 0, 0, 0, 0)
        '
        'txtBDL_SDATE
        '
        Me.txtBDL_SDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_SDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_SDATE.Location = New System.Drawing.Point(158, 55)
        Me.txtBDL_SDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtBDL_SDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtBDL_SDATE.Name = "txtBDL_SDATE"
        Me.txtBDL_SDATE.Size = New System.Drawing.Size(160, 30)
        Me.txtBDL_SDATE.TabIndex = 4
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
        Me.btnTSUIKA.Location = New System.Drawing.Point(435, 351)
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
        Me.btnHENKO.Location = New System.Drawing.Point(456, 331)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 10205
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'btnHYOJI
        '
        Me.btnHYOJI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnHYOJI.ForeColor = System.Drawing.Color.White
        Me.btnHYOJI.Location = New System.Drawing.Point(284, 63)
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.btnHYOJI.Size = New System.Drawing.Size(70, 35)
        Me.btnHYOJI.TabIndex = 10203
        Me.btnHYOJI.Text = "表示"
        Me.btnHYOJI.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Lavender
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label9)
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
        Me.Panel4.Location = New System.Drawing.Point(570, 105)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(617, 464)
        Me.Panel4.TabIndex = 10206
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(545, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 22)
        Me.Label10.TabIndex = 10189
        Me.Label10.Text = "区分"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(545, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 403)
        Me.Label9.TabIndex = 10188
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.DarkGray
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(589, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1, 403)
        Me.Label35.TabIndex = 10187
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.DarkGray
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(451, 48)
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
        Me.Label27.Location = New System.Drawing.Point(589, 26)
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
        Me.Label26.Location = New System.Drawing.Point(451, 26)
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
        Me.Label3.Location = New System.Drawing.Point(356, 26)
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
        Me.Label11.Size = New System.Drawing.Size(56, 22)
        Me.Label11.TabIndex = 10182
        Me.Label11.Text = "コード"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSTNAM
        '
        Me.lblSSTNAM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSSTNAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSSTNAM.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSTNAM.ForeColor = System.Drawing.Color.Black
        Me.lblSSTNAM.Location = New System.Drawing.Point(64, 26)
        Me.lblSSTNAM.Name = "lblSSTNAM"
        Me.lblSSTNAM.Size = New System.Drawing.Size(293, 22)
        Me.lblSSTNAM.TabIndex = 10181
        Me.lblSSTNAM.Text = "バンドル名称"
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
        Me.Label31.Size = New System.Drawing.Size(90, 15)
        Me.Label31.TabIndex = 3594
        Me.Label31.Text = "バンドル一覧"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.DarkGray
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(356, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(1, 403)
        Me.Label29.TabIndex = 3593
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(64, 47)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 403)
        Me.Label28.TabIndex = 3592
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwMasterList
        '
        Me.lvwMasterList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader4})
        Me.lvwMasterList.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwMasterList.FullRowSelect = True
        Me.lvwMasterList.GridLines = True
        Me.lvwMasterList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwMasterList.Location = New System.Drawing.Point(9, 47)
        Me.lvwMasterList.Name = "lvwMasterList"
        Me.lvwMasterList.Size = New System.Drawing.Size(598, 403)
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
        Me.ColumnHeader2.Width = 53
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "企画名称"
        Me.ColumnHeader3.Width = 291
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Width = 95
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Width = 95
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 44
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(20, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 30)
        Me.Label2.TabIndex = 10204
        Me.Label2.Text = "バンドルコード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBDL_CODE
        '
        Me.txtBDL_CODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBDL_CODE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBDL_CODE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBDL_CODE.Location = New System.Drawing.Point(167, 65)
        Me.txtBDL_CODE.MaxLength = 5
        Me.txtBDL_CODE.Name = "txtBDL_CODE"
        Me.txtBDL_CODE.Size = New System.Drawing.Size(68, 31)
        Me.txtBDL_CODE.TabIndex = 10202
        Me.txtBDL_CODE.Text = "XXXXX"
        '
        'lblKIKAKU_CODE
        '
        Me.lblKIKAKU_CODE.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKU_CODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIKAKU_CODE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKU_CODE.ForeColor = System.Drawing.Color.Black
        Me.lblKIKAKU_CODE.Location = New System.Drawing.Point(167, 65)
        Me.lblKIKAKU_CODE.Name = "lblKIKAKU_CODE"
        Me.lblKIKAKU_CODE.Size = New System.Drawing.Size(68, 31)
        Me.lblKIKAKU_CODE.TabIndex = 10207
        Me.lblKIKAKU_CODE.Text = "99999"
        Me.lblKIKAKU_CODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 588)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1198, 30)
        Me.StatusStrip1.TabIndex = 10209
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
        'btnFOCUS
        '
        Me.btnFOCUS.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFOCUS.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFOCUS.Location = New System.Drawing.Point(559, 578)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(80, 25)
        Me.btnFOCUS.TabIndex = 10210
        Me.btnFOCUS.Text = "FOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = False
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1047, 63)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 10211
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtBDL_KBN)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(224, 157)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(268, 38)
        Me.Panel1.TabIndex = 10219
        Me.Panel1.Visible = False
        '
        'frm73MNT_バンドル
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1198, 618)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblUPDKBN)
        Me.Controls.Add(Me.pnlKIKAKU)
        Me.Controls.Add(Me.btnHYOJI)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBDL_CODE)
        Me.Controls.Add(Me.lblKIKAKU_CODE)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm73MNT_バンドル"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKIKAKU.ResumeLayout(False)
        Me.pnlKIKAKU.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents lblUPDKBN As Label
    Friend WithEvents pnlKIKAKU As Panel
    Friend WithEvents btnDELETE As Button
    Friend WithEvents lblSUR_TTL As Label
    Friend WithEvents txtBDL_SUR As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents btnKIKAKU_UPDATE As Button
    Friend WithEvents btnKIKAKU_CALCEL As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBDL_NAME As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblKIKAKU_NAME As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtBDL_EDATE As DateTimePicker
    Friend WithEvents txtBDL_SDATE As DateTimePicker
    Friend WithEvents lblKIKAKU_EDATE As Label
    Friend WithEvents lblKIKAKU_SDATE As Label
    Friend WithEvents btnTSUIKA As Button
    Friend WithEvents btnHENKO As Button
    Friend WithEvents btnHYOJI As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblSSTNAM As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents lvwMasterList As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBDL_CODE As TextBox
    Friend WithEvents lblKIKAKU_CODE As Label
    Friend WithEvents txtBDL_KIN As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents btnCLOSE As Button
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents txtBDL_KUBUN As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtBDL_KBN As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Panel1 As Panel
End Class
