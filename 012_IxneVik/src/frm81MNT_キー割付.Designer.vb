<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm81MNT_キー割付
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm81MNT_キー割付))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblMENU_TITLE = New System.Windows.Forms.Label()
        Me.lblTABNO_H = New System.Windows.Forms.Label()
        Me.lblTABNO = New System.Windows.Forms.Label()
        Me.lblKEYNO = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKEYTOP = New System.Windows.Forms.TextBox()
        Me.lblRETSU1 = New System.Windows.Forms.Label()
        Me.lblKEISEN1 = New System.Windows.Forms.Label()
        Me.lblRETSU2 = New System.Windows.Forms.Label()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.lblKEYTTL = New System.Windows.Forms.Label()
        Me.lblHINMEI = New System.Windows.Forms.Label()
        Me.lblHAIKEI = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnCOLOR_SETTEI1 = New System.Windows.Forms.Button()
        Me.btnCOLOR_SETTEI2 = New System.Windows.Forms.Button()
        Me.lblZENKEI = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblNAME = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKEN_KANA = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbBUMON = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblHORYU = New System.Windows.Forms.Label()
        Me.lblKIRIKAE2_1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblKIRIKAE1_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlHYOJI = New System.Windows.Forms.Panel()
        Me.lblPRINT = New System.Windows.Forms.Label()
        Me.picHYOJI_ON = New System.Windows.Forms.PictureBox()
        Me.picHYOJI_OFF = New System.Windows.Forms.PictureBox()
        Me.lblHYOJI = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlHYOJI.SuspendLayout()
        CType(Me.picHYOJI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHYOJI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.Controls.Add(Me.picHELP)
        Me.Panel2.Controls.Add(Me.lblMENU_TITLE)
        Me.Panel2.Location = New System.Drawing.Point(-1, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 45)
        Me.Panel2.TabIndex = 4126
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4026
        Me.picHELP.TabStop = False
        '
        'lblMENU_TITLE
        '
        Me.lblMENU_TITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblMENU_TITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMENU_TITLE.ForeColor = System.Drawing.Color.White
        Me.lblMENU_TITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblMENU_TITLE.Name = "lblMENU_TITLE"
        Me.lblMENU_TITLE.Size = New System.Drawing.Size(276, 35)
        Me.lblMENU_TITLE.TabIndex = 4025
        Me.lblMENU_TITLE.Text = "部門の割付"
        Me.lblMENU_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTABNO_H
        '
        Me.lblTABNO_H.BackColor = System.Drawing.Color.SeaGreen
        Me.lblTABNO_H.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABNO_H.ForeColor = System.Drawing.Color.White
        Me.lblTABNO_H.Location = New System.Drawing.Point(4, 3)
        Me.lblTABNO_H.Name = "lblTABNO_H"
        Me.lblTABNO_H.Size = New System.Drawing.Size(102, 31)
        Me.lblTABNO_H.TabIndex = 4026
        Me.lblTABNO_H.Text = " タブNo."
        Me.lblTABNO_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTABNO
        '
        Me.lblTABNO.BackColor = System.Drawing.Color.LightCyan
        Me.lblTABNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTABNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTABNO.ForeColor = System.Drawing.Color.Black
        Me.lblTABNO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTABNO.Location = New System.Drawing.Point(106, 3)
        Me.lblTABNO.Name = "lblTABNO"
        Me.lblTABNO.Size = New System.Drawing.Size(40, 31)
        Me.lblTABNO.TabIndex = 4127
        Me.lblTABNO.Text = "99"
        Me.lblTABNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKEYNO
        '
        Me.lblKEYNO.BackColor = System.Drawing.Color.LightCyan
        Me.lblKEYNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEYNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEYNO.ForeColor = System.Drawing.Color.Black
        Me.lblKEYNO.Location = New System.Drawing.Point(265, 3)
        Me.lblKEYNO.Name = "lblKEYNO"
        Me.lblKEYNO.Size = New System.Drawing.Size(40, 31)
        Me.lblKEYNO.TabIndex = 4129
        Me.lblKEYNO.Text = "99"
        Me.lblKEYNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SeaGreen
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(163, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 31)
        Me.Label4.TabIndex = 4128
        Me.Label4.Text = " キーNo."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SeaGreen
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(4, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 47)
        Me.Label5.TabIndex = 4130
        Me.Label5.Text = " キートップ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKEYTOP
        '
        Me.txtKEYTOP.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKEYTOP.Location = New System.Drawing.Point(106, 104)
        Me.txtKEYTOP.Multiline = True
        Me.txtKEYTOP.Name = "txtKEYTOP"
        Me.txtKEYTOP.Size = New System.Drawing.Size(144, 47)
        Me.txtKEYTOP.TabIndex = 1
        Me.txtKEYTOP.Text = "漢漢漢漢漢" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "漢漢漢漢漢"
        '
        'lblRETSU1
        '
        Me.lblRETSU1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblRETSU1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRETSU1.ForeColor = System.Drawing.Color.White
        Me.lblRETSU1.Location = New System.Drawing.Point(20, 114)
        Me.lblRETSU1.Name = "lblRETSU1"
        Me.lblRETSU1.Size = New System.Drawing.Size(72, 21)
        Me.lblRETSU1.TabIndex = 4357
        Me.lblRETSU1.Text = "コード"
        Me.lblRETSU1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKEISEN1
        '
        Me.lblKEISEN1.BackColor = System.Drawing.Color.SteelBlue
        Me.lblKEISEN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKEISEN1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEISEN1.ForeColor = System.Drawing.Color.White
        Me.lblKEISEN1.Location = New System.Drawing.Point(156, 134)
        Me.lblKEISEN1.Name = "lblKEISEN1"
        Me.lblKEISEN1.Size = New System.Drawing.Size(1, 404)
        Me.lblKEISEN1.TabIndex = 4356
        Me.lblKEISEN1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRETSU2
        '
        Me.lblRETSU2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblRETSU2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRETSU2.ForeColor = System.Drawing.Color.White
        Me.lblRETSU2.Location = New System.Drawing.Point(91, 114)
        Me.lblRETSU2.Name = "lblRETSU2"
        Me.lblRETSU2.Size = New System.Drawing.Size(259, 21)
        Me.lblRETSU2.TabIndex = 4354
        Me.lblRETSU2.Text = "名" & Global.Microsoft.VisualBasic.ChrW(12288) & Global.Microsoft.VisualBasic.ChrW(12288) & "称"
        Me.lblRETSU2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.HideSelection = False
        Me.lvwICHIRAN.LargeImageList = Me.ImageList1
        Me.lvwICHIRAN.Location = New System.Drawing.Point(20, 134)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(330, 404)
        Me.lvwICHIRAN.TabIndex = 4355
        Me.lvwICHIRAN.UseCompatibleStateImageBehavior = False
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "コード"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 135
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "名前"
        Me.ColumnHeader12.Width = 170
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 24)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(134, 401)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4359
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHENKO.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHENKO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(264, 401)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 4358
        Me.btnHENKO.UseVisualStyleBackColor = False
        '
        'txtCODE
        '
        Me.txtCODE.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCODE.Location = New System.Drawing.Point(106, 47)
        Me.txtCODE.MaxLength = 16
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Size = New System.Drawing.Size(199, 31)
        Me.txtCODE.TabIndex = 0
        Me.txtCODE.Text = "9999999999999999"
        '
        'lblKEYTTL
        '
        Me.lblKEYTTL.BackColor = System.Drawing.Color.SeaGreen
        Me.lblKEYTTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKEYTTL.ForeColor = System.Drawing.Color.White
        Me.lblKEYTTL.Location = New System.Drawing.Point(4, 47)
        Me.lblKEYTTL.Name = "lblKEYTTL"
        Me.lblKEYTTL.Size = New System.Drawing.Size(102, 31)
        Me.lblKEYTTL.TabIndex = 4360
        Me.lblKEYTTL.Text = " 部門コード"
        Me.lblKEYTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHINMEI
        '
        Me.lblHINMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblHINMEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI.ForeColor = System.Drawing.Color.Black
        Me.lblHINMEI.Location = New System.Drawing.Point(106, 78)
        Me.lblHINMEI.Name = "lblHINMEI"
        Me.lblHINMEI.Size = New System.Drawing.Size(284, 19)
        Me.lblHINMEI.TabIndex = 4362
        Me.lblHINMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblHINMEI.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblHAIKEI
        '
        Me.lblHAIKEI.BackColor = System.Drawing.Color.White
        Me.lblHAIKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHAIKEI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHAIKEI.ForeColor = System.Drawing.Color.Black
        Me.lblHAIKEI.Location = New System.Drawing.Point(107, 158)
        Me.lblHAIKEI.Name = "lblHAIKEI"
        Me.lblHAIKEI.Size = New System.Drawing.Size(75, 31)
        Me.lblHAIKEI.TabIndex = 4364
        Me.lblHAIKEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SeaGreen
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(4, 158)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 31)
        Me.Label10.TabIndex = 4363
        Me.Label10.Text = "背景色"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCOLOR_SETTEI1
        '
        Me.btnCOLOR_SETTEI1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnCOLOR_SETTEI1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCOLOR_SETTEI1.ForeColor = System.Drawing.Color.White
        Me.btnCOLOR_SETTEI1.Location = New System.Drawing.Point(198, 158)
        Me.btnCOLOR_SETTEI1.Name = "btnCOLOR_SETTEI1"
        Me.btnCOLOR_SETTEI1.Size = New System.Drawing.Size(135, 31)
        Me.btnCOLOR_SETTEI1.TabIndex = 4365
        Me.btnCOLOR_SETTEI1.Text = "背景色の設定"
        Me.btnCOLOR_SETTEI1.UseVisualStyleBackColor = False
        '
        'btnCOLOR_SETTEI2
        '
        Me.btnCOLOR_SETTEI2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnCOLOR_SETTEI2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCOLOR_SETTEI2.ForeColor = System.Drawing.Color.White
        Me.btnCOLOR_SETTEI2.Location = New System.Drawing.Point(198, 191)
        Me.btnCOLOR_SETTEI2.Name = "btnCOLOR_SETTEI2"
        Me.btnCOLOR_SETTEI2.Size = New System.Drawing.Size(135, 31)
        Me.btnCOLOR_SETTEI2.TabIndex = 4368
        Me.btnCOLOR_SETTEI2.Text = "文字色の設定"
        Me.btnCOLOR_SETTEI2.UseVisualStyleBackColor = False
        '
        'lblZENKEI
        '
        Me.lblZENKEI.BackColor = System.Drawing.Color.White
        Me.lblZENKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZENKEI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZENKEI.ForeColor = System.Drawing.Color.Black
        Me.lblZENKEI.Location = New System.Drawing.Point(107, 193)
        Me.lblZENKEI.Name = "lblZENKEI"
        Me.lblZENKEI.Size = New System.Drawing.Size(75, 31)
        Me.lblZENKEI.TabIndex = 4367
        Me.lblZENKEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SeaGreen
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(4, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 31)
        Me.Label12.TabIndex = 4366
        Me.Label12.Text = "文字色"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME
        '
        Me.lblNAME.BackColor = System.Drawing.Color.Transparent
        Me.lblNAME.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME.ForeColor = System.Drawing.Color.Black
        Me.lblNAME.Location = New System.Drawing.Point(163, 47)
        Me.lblNAME.Name = "lblNAME"
        Me.lblNAME.Size = New System.Drawing.Size(227, 31)
        Me.lblNAME.TabIndex = 4369
        Me.lblNAME.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblNAME.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SeaGreen
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(0, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 28)
        Me.Label9.TabIndex = 4370
        Me.Label9.Text = " 部門"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKEN_KANA
        '
        Me.txtKEN_KANA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKEN_KANA.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKEN_KANA.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtKEN_KANA.Location = New System.Drawing.Point(290, 3)
        Me.txtKEN_KANA.Name = "txtKEN_KANA"
        Me.txtKEN_KANA.Size = New System.Drawing.Size(48, 28)
        Me.txtKEN_KANA.TabIndex = 4373
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SeaGreen
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(231, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 28)
        Me.Label11.TabIndex = 4372
        Me.Label11.Text = "ｶﾅ検索"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(341, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 32)
        Me.Button1.TabIndex = 4374
        Me.Button1.Text = "絞込"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbBUMON)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.txtKEN_KANA)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(20, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 36)
        Me.Panel1.TabIndex = 4375
        '
        'cmbBUMON
        '
        Me.cmbBUMON.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUMON.FormattingEnabled = True
        Me.cmbBUMON.Location = New System.Drawing.Point(44, 3)
        Me.cmbBUMON.Name = "cmbBUMON"
        Me.cmbBUMON.Size = New System.Drawing.Size(181, 29)
        Me.cmbBUMON.TabIndex = 4375
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 4392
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
        'lblKUBUN
        '
        Me.lblKUBUN.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.Black
        Me.lblKUBUN.Location = New System.Drawing.Point(22, 83)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.Size = New System.Drawing.Size(227, 31)
        Me.lblKUBUN.TabIndex = 4393
        Me.lblKUBUN.Text = "漢漢漢漢漢漢漢漢漢漢"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTSUIKA.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTSUIKA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(290, 368)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 4395
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtCODE)
        Me.Panel3.Controls.Add(Me.lblNAME)
        Me.Panel3.Controls.Add(Me.btnCOLOR_SETTEI2)
        Me.Panel3.Controls.Add(Me.lblZENKEI)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.btnCOLOR_SETTEI1)
        Me.Panel3.Controls.Add(Me.lblHAIKEI)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.lblHINMEI)
        Me.Panel3.Controls.Add(Me.lblKEYTTL)
        Me.Panel3.Controls.Add(Me.btnCANCEL)
        Me.Panel3.Controls.Add(Me.btnHENKO)
        Me.Panel3.Controls.Add(Me.lblKEYNO)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblTABNO)
        Me.Panel3.Controls.Add(Me.lblTABNO_H)
        Me.Panel3.Controls.Add(Me.txtKEYTOP)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.btnTSUIKA)
        Me.Panel3.Controls.Add(Me.pnlHYOJI)
        Me.Panel3.Location = New System.Drawing.Point(376, 67)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(398, 471)
        Me.Panel3.TabIndex = 4396
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.lblHORYU)
        Me.Panel4.Controls.Add(Me.lblKIRIKAE2_1)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.lblKIRIKAE1_2)
        Me.Panel4.Location = New System.Drawing.Point(17, 238)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(366, 119)
        Me.Panel4.TabIndex = 4402
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(78, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(243, 20)
        Me.Label14.TabIndex = 4403
        Me.Label14.Text = "を設定すると売上を未収計上できます。"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblHORYU
        '
        Me.lblHORYU.BackColor = System.Drawing.Color.LightGray
        Me.lblHORYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHORYU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHORYU.ForeColor = System.Drawing.Color.Black
        Me.lblHORYU.Location = New System.Drawing.Point(15, 79)
        Me.lblHORYU.Name = "lblHORYU"
        Me.lblHORYU.Size = New System.Drawing.Size(60, 40)
        Me.lblHORYU.TabIndex = 4402
        Me.lblHORYU.Text = "【未収計上】"
        Me.lblHORYU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIRIKAE2_1
        '
        Me.lblKIRIKAE2_1.BackColor = System.Drawing.Color.LightGray
        Me.lblKIRIKAE2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIRIKAE2_1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIRIKAE2_1.ForeColor = System.Drawing.Color.Black
        Me.lblKIRIKAE2_1.Location = New System.Drawing.Point(15, 31)
        Me.lblKIRIKAE2_1.Name = "lblKIRIKAE2_1"
        Me.lblKIRIKAE2_1.Size = New System.Drawing.Size(60, 40)
        Me.lblKIRIKAE2_1.TabIndex = 4401
        Me.lblKIRIKAE2_1.Text = "支払切換" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "２→１"
        Me.lblKIRIKAE2_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(78, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(217, 20)
        Me.Label7.TabIndex = 4400
        Me.Label7.Text = "を設定すると元の画面に戻ります。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(162, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 20)
        Me.Label6.TabIndex = 4399
        Me.Label6.Text = "を設定すると次画面を表示し"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 4398
        Me.Label3.Text = "キートップに"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKIRIKAE1_2
        '
        Me.lblKIRIKAE1_2.BackColor = System.Drawing.Color.LightGray
        Me.lblKIRIKAE1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKIRIKAE1_2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIRIKAE1_2.ForeColor = System.Drawing.Color.Black
        Me.lblKIRIKAE1_2.Location = New System.Drawing.Point(100, 8)
        Me.lblKIRIKAE1_2.Name = "lblKIRIKAE1_2"
        Me.lblKIRIKAE1_2.Size = New System.Drawing.Size(60, 40)
        Me.lblKIRIKAE1_2.TabIndex = 4397
        Me.lblKIRIKAE1_2.Text = "支払切換" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１→２"
        Me.lblKIRIKAE1_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(256, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 44)
        Me.Label1.TabIndex = 4396
        Me.Label1.Text = "Enterで改行すると" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "２段表示できます"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pnlHYOJI
        '
        Me.pnlHYOJI.Controls.Add(Me.lblPRINT)
        Me.pnlHYOJI.Controls.Add(Me.picHYOJI_ON)
        Me.pnlHYOJI.Controls.Add(Me.picHYOJI_OFF)
        Me.pnlHYOJI.Controls.Add(Me.lblHYOJI)
        Me.pnlHYOJI.Location = New System.Drawing.Point(18, 363)
        Me.pnlHYOJI.Name = "pnlHYOJI"
        Me.pnlHYOJI.Size = New System.Drawing.Size(365, 37)
        Me.pnlHYOJI.TabIndex = 10238
        '
        'lblPRINT
        '
        Me.lblPRINT.AutoSize = True
        Me.lblPRINT.BackColor = System.Drawing.Color.Transparent
        Me.lblPRINT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRINT.ForeColor = System.Drawing.Color.Black
        Me.lblPRINT.Location = New System.Drawing.Point(12, 4)
        Me.lblPRINT.Name = "lblPRINT"
        Me.lblPRINT.Size = New System.Drawing.Size(235, 23)
        Me.lblPRINT.TabIndex = 10236
        Me.lblPRINT.Text = "空打ち時の現金確認ウィンド表示"
        '
        'picHYOJI_ON
        '
        Me.picHYOJI_ON.Image = CType(resources.GetObject("picHYOJI_ON.Image"), System.Drawing.Image)
        Me.picHYOJI_ON.Location = New System.Drawing.Point(249, 0)
        Me.picHYOJI_ON.Name = "picHYOJI_ON"
        Me.picHYOJI_ON.Size = New System.Drawing.Size(30, 30)
        Me.picHYOJI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHYOJI_ON.TabIndex = 10235
        Me.picHYOJI_ON.TabStop = False
        Me.picHYOJI_ON.Visible = False
        Me.picHYOJI_ON.WaitOnLoad = True
        '
        'picHYOJI_OFF
        '
        Me.picHYOJI_OFF.Image = CType(resources.GetObject("picHYOJI_OFF.Image"), System.Drawing.Image)
        Me.picHYOJI_OFF.Location = New System.Drawing.Point(249, 0)
        Me.picHYOJI_OFF.Name = "picHYOJI_OFF"
        Me.picHYOJI_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picHYOJI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHYOJI_OFF.TabIndex = 10234
        Me.picHYOJI_OFF.TabStop = False
        '
        'lblHYOJI
        '
        Me.lblHYOJI.AutoSize = True
        Me.lblHYOJI.BackColor = System.Drawing.Color.Transparent
        Me.lblHYOJI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHYOJI.ForeColor = System.Drawing.Color.Black
        Me.lblHYOJI.Location = New System.Drawing.Point(278, 4)
        Me.lblHYOJI.Name = "lblHYOJI"
        Me.lblHYOJI.Size = New System.Drawing.Size(40, 23)
        Me.lblHYOJI.TabIndex = 10237
        Me.lblHYOJI.Text = "する"
        '
        'frm81MNT_キー割付
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblRETSU1)
        Me.Controls.Add(Me.lblKEISEN1)
        Me.Controls.Add(Me.lblRETSU2)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblKUBUN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm81MNT_キー割付"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlHYOJI.ResumeLayout(False)
        Me.pnlHYOJI.PerformLayout()
        CType(Me.picHYOJI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHYOJI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblMENU_TITLE As Label
    Friend WithEvents lblTABNO_H As Label
    Friend WithEvents lblTABNO As Label
    Friend WithEvents lblKEYNO As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtKEYTOP As TextBox
    Friend WithEvents lblRETSU1 As Label
    Friend WithEvents lblKEISEN1 As Label
    Friend WithEvents lblRETSU2 As Label
    Friend WithEvents lvwICHIRAN As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Public WithEvents btnCANCEL As Button
    Public WithEvents btnHENKO As Button
    Friend WithEvents txtCODE As TextBox
    Friend WithEvents lblKEYTTL As Label
    Friend WithEvents lblHINMEI As Label
    Friend WithEvents lblHAIKEI As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents btnCOLOR_SETTEI1 As Button
    Friend WithEvents btnCOLOR_SETTEI2 As Button
    Friend WithEvents lblZENKEI As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblNAME As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtKEN_KANA As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents cmbBUMON As ComboBox
    Friend WithEvents lblKUBUN As Label
    Public WithEvents btnTSUIKA As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Label1 As Label
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblKIRIKAE1_2 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblKIRIKAE2_1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblPRINT As Label
    Friend WithEvents picHYOJI_ON As PictureBox
    Friend WithEvents picHYOJI_OFF As PictureBox
    Friend WithEvents lblHYOJI As Label
    Friend WithEvents pnlHYOJI As Panel
    Friend WithEvents lblHORYU As Label
    Friend WithEvents Label14 As Label
End Class
