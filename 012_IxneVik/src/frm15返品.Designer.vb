<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm15返品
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm15返品))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.txtEDATEY = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEDATEM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEDATED = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblLINE4 = New System.Windows.Forms.Label()
        Me.lblLINE3 = New System.Windows.Forms.Label()
        Me.lblLINE2 = New System.Windows.Forms.Label()
        Me.lblLINE1 = New System.Windows.Forms.Label()
        Me.lblICHIRAN = New System.Windows.Forms.Label()
        Me.lvwREST = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblKOUHD1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblKOUHD2 = New System.Windows.Forms.Label()
        Me.txtPOSNO = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtKINGAKU = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblKOUHD4 = New System.Windows.Forms.Label()
        Me.txtRESNO = New System.Windows.Forms.TextBox()
        Me.lblKOUHD3 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblHD4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblHD3 = New System.Windows.Forms.Label()
        Me.lblHD2 = New System.Windows.Forms.Label()
        Me.lblHD1 = New System.Windows.Forms.Label()
        Me.lblLINE5 = New System.Windows.Forms.Label()
        Me.lblLINE6 = New System.Windows.Forms.Label()
        Me.timAUTODEL = New System.Windows.Forms.Timer(Me.components)
        Me.btnFENRADOR_PRT = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout
        Me.Panel1.SuspendLayout
        CType(Me.picHELP,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel2.SuspendLayout
        Me.SuspendLayout
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1083, 30)
        Me.StatusStrip1.TabIndex = 3769
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = false
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"),System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(908, 475)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 7
        Me.btnOK.UseVisualStyleBackColor = true
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"),System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(768, 475)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 8
        Me.btnCANCEL.UseVisualStyleBackColor = true
        '
        'txtEDATEY
        '
        Me.txtEDATEY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEDATEY.Font = New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtEDATEY.Location = New System.Drawing.Point(119, 10)
        Me.txtEDATEY.MaxLength = 4
        Me.txtEDATEY.Name = "txtEDATEY"
        Me.txtEDATEY.Size = New System.Drawing.Size(64, 29)
        Me.txtEDATEY.TabIndex = 0
        Me.txtEDATEY.Text = "1234"
        Me.txtEDATEY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(188, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 3772
        Me.Label2.Text = "年"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEDATEM
        '
        Me.txtEDATEM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEDATEM.Font = New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtEDATEM.Location = New System.Drawing.Point(212, 10)
        Me.txtEDATEM.MaxLength = 2
        Me.txtEDATEM.Name = "txtEDATEM"
        Me.txtEDATEM.Size = New System.Drawing.Size(35, 29)
        Me.txtEDATEM.TabIndex = 1
        Me.txtEDATEM.Text = "99"
        Me.txtEDATEM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(249, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(23, 15)
        Me.Label3.TabIndex = 3774
        Me.Label3.Text = "月"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEDATED
        '
        Me.txtEDATED.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEDATED.Font = New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtEDATED.Location = New System.Drawing.Point(273, 10)
        Me.txtEDATED.MaxLength = 2
        Me.txtEDATED.Name = "txtEDATED"
        Me.txtEDATED.Size = New System.Drawing.Size(31, 29)
        Me.txtEDATED.TabIndex = 2
        Me.txtEDATED.Text = "99"
        Me.txtEDATED.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(310, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(23, 15)
        Me.Label4.TabIndex = 3776
        Me.Label4.Text = "日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLINE4
        '
        Me.lblLINE4.BackColor = System.Drawing.Color.DimGray
        Me.lblLINE4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE4.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblLINE4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLINE4.Location = New System.Drawing.Point(452, 125)
        Me.lblLINE4.Name = "lblLINE4"
        Me.lblLINE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE4.Size = New System.Drawing.Size(1, 426)
        Me.lblLINE4.TabIndex = 4153
        Me.lblLINE4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLINE3
        '
        Me.lblLINE3.BackColor = System.Drawing.Color.DimGray
        Me.lblLINE3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE3.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblLINE3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLINE3.Location = New System.Drawing.Point(273, 124)
        Me.lblLINE3.Name = "lblLINE3"
        Me.lblLINE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE3.Size = New System.Drawing.Size(1, 426)
        Me.lblLINE3.TabIndex = 4152
        Me.lblLINE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLINE2
        '
        Me.lblLINE2.BackColor = System.Drawing.Color.DimGray
        Me.lblLINE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE2.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblLINE2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLINE2.Location = New System.Drawing.Point(149, 125)
        Me.lblLINE2.Name = "lblLINE2"
        Me.lblLINE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE2.Size = New System.Drawing.Size(1, 426)
        Me.lblLINE2.TabIndex = 4151
        Me.lblLINE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLINE1
        '
        Me.lblLINE1.BackColor = System.Drawing.Color.DimGray
        Me.lblLINE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE1.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblLINE1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLINE1.Location = New System.Drawing.Point(83, 125)
        Me.lblLINE1.Name = "lblLINE1"
        Me.lblLINE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE1.Size = New System.Drawing.Size(1, 426)
        Me.lblLINE1.TabIndex = 4150
        Me.lblLINE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblICHIRAN
        '
        Me.lblICHIRAN.AutoSize = true
        Me.lblICHIRAN.BackColor = System.Drawing.Color.Transparent
        Me.lblICHIRAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblICHIRAN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblICHIRAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblICHIRAN.Location = New System.Drawing.Point(17, 69)
        Me.lblICHIRAN.Name = "lblICHIRAN"
        Me.lblICHIRAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblICHIRAN.Size = New System.Drawing.Size(396, 19)
        Me.lblICHIRAN.TabIndex = 4149
        Me.lblICHIRAN.Text = "一括返品・返金するレシートを選んでください。"
        Me.lblICHIRAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwREST
        '
        Me.lvwREST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwREST.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader1, Me.ColumnHeader8, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader2})
        Me.lvwREST.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lvwREST.FullRowSelect = true
        Me.lvwREST.GridLines = true
        Me.lvwREST.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwREST.Location = New System.Drawing.Point(17, 125)
        Me.lvwREST.MultiSelect = false
        Me.lvwREST.Name = "lvwREST"
        Me.lvwREST.Size = New System.Drawing.Size(696, 426)
        Me.lvwREST.SmallImageList = Me.ImageList1
        Me.lvwREST.TabIndex = 4144
        Me.lvwREST.UseCompatibleStateImageBehavior = false
        Me.lvwREST.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "レシート番号"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 65
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "レシート区分"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader1.Width = 65
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "金額"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 125
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 180
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 125
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "備考"
        Me.ColumnHeader2.Width = 115
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 46)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblKOUHD1
        '
        Me.lblKOUHD1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOUHD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUHD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKOUHD1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblKOUHD1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKOUHD1.Location = New System.Drawing.Point(1, 0)
        Me.lblKOUHD1.Name = "lblKOUHD1"
        Me.lblKOUHD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKOUHD1.Size = New System.Drawing.Size(110, 48)
        Me.lblKOUHD1.TabIndex = 4155
        Me.lblKOUHD1.Text = "営業日"
        Me.lblKOUHD1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(115, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(75, 48)
        Me.Label16.TabIndex = 4156
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(209, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(42, 48)
        Me.Label17.TabIndex = 4157
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(270, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(42, 48)
        Me.Label1.TabIndex = 4158
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKOUHD2
        '
        Me.lblKOUHD2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOUHD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUHD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKOUHD2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblKOUHD2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKOUHD2.Location = New System.Drawing.Point(738, 113)
        Me.lblKOUHD2.Name = "lblKOUHD2"
        Me.lblKOUHD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKOUHD2.Size = New System.Drawing.Size(110, 48)
        Me.lblKOUHD2.TabIndex = 4160
        Me.lblKOUHD2.Text = "レジ番号"
        Me.lblKOUHD2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPOSNO
        '
        Me.txtPOSNO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPOSNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtPOSNO.Location = New System.Drawing.Point(856, 123)
        Me.txtPOSNO.MaxLength = 4
        Me.txtPOSNO.Name = "txtPOSNO"
        Me.txtPOSNO.Size = New System.Drawing.Size(19, 29)
        Me.txtPOSNO.TabIndex = 3
        Me.txtPOSNO.Text = "1"
        Me.txtPOSNO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(852, 113)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(28, 48)
        Me.Label19.TabIndex = 4161
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKINGAKU
        '
        Me.txtKINGAKU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtKINGAKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtKINGAKU.Location = New System.Drawing.Point(119, 127)
        Me.txtKINGAKU.MaxLength = 8
        Me.txtKINGAKU.Name = "txtKINGAKU"
        Me.txtKINGAKU.Size = New System.Drawing.Size(140, 35)
        Me.txtKINGAKU.TabIndex = 6
        Me.txtKINGAKU.Text = "9999"
        Me.txtKINGAKU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(115, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(149, 48)
        Me.Label20.TabIndex = 4171
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKOUHD4
        '
        Me.lblKOUHD4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOUHD4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUHD4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKOUHD4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblKOUHD4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKOUHD4.Location = New System.Drawing.Point(1, 120)
        Me.lblKOUHD4.Name = "lblKOUHD4"
        Me.lblKOUHD4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKOUHD4.Size = New System.Drawing.Size(110, 48)
        Me.lblKOUHD4.TabIndex = 4166
        Me.lblKOUHD4.Text = "金　　額"
        Me.lblKOUHD4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRESNO
        '
        Me.txtRESNO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRESNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtRESNO.Location = New System.Drawing.Point(119, 67)
        Me.txtRESNO.MaxLength = 4
        Me.txtRESNO.Name = "txtRESNO"
        Me.txtRESNO.Size = New System.Drawing.Size(76, 35)
        Me.txtRESNO.TabIndex = 4
        Me.txtRESNO.Text = "9999"
        '
        'lblKOUHD3
        '
        Me.lblKOUHD3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOUHD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUHD3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKOUHD3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblKOUHD3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKOUHD3.Location = New System.Drawing.Point(1, 60)
        Me.lblKOUHD3.Name = "lblKOUHD3"
        Me.lblKOUHD3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKOUHD3.Size = New System.Drawing.Size(110, 48)
        Me.lblKOUHD3.TabIndex = 4163
        Me.lblKOUHD3.Text = "レシート番号"
        Me.lblKOUHD3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(115, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(82, 48)
        Me.Label23.TabIndex = 4169
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1085, 50)
        Me.Panel1.TabIndex = 4340
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"),System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1035, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = false
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(420, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "返品・返金（レシート）"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtKINGAKU)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.lblKOUHD4)
        Me.Panel2.Controls.Add(Me.txtRESNO)
        Me.Panel2.Controls.Add(Me.lblKOUHD3)
        Me.Panel2.Controls.Add(Me.txtEDATED)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lblKOUHD1)
        Me.Panel2.Controls.Add(Me.txtEDATEY)
        Me.Panel2.Controls.Add(Me.txtEDATEM)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(737, 173)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(336, 182)
        Me.Panel2.TabIndex = 4341
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(273, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(180, 30)
        Me.Label5.TabIndex = 4348
        Me.Label5.Text = "患者氏名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(452, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(127, 30)
        Me.Label6.TabIndex = 4347
        Me.Label6.Text = "支払方法"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHD4
        '
        Me.lblHD4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHD4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHD4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHD4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblHD4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHD4.Location = New System.Drawing.Point(578, 96)
        Me.lblHD4.Name = "lblHD4"
        Me.lblHD4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHD4.Size = New System.Drawing.Size(116, 30)
        Me.lblHD4.TabIndex = 4346
        Me.lblHD4.Text = "備　　考"
        Me.lblHD4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(693, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(20, 30)
        Me.Label9.TabIndex = 4345
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHD3
        '
        Me.lblHD3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHD3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHD3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHD3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblHD3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHD3.Location = New System.Drawing.Point(149, 96)
        Me.lblHD3.Name = "lblHD3"
        Me.lblHD3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHD3.Size = New System.Drawing.Size(125, 30)
        Me.lblHD3.TabIndex = 4344
        Me.lblHD3.Text = "金　　額"
        Me.lblHD3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHD2
        '
        Me.lblHD2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHD2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblHD2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHD2.Location = New System.Drawing.Point(83, 96)
        Me.lblHD2.Name = "lblHD2"
        Me.lblHD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHD2.Size = New System.Drawing.Size(67, 30)
        Me.lblHD2.TabIndex = 4343
        Me.lblHD2.Text = "レシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "区分"
        Me.lblHD2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHD1
        '
        Me.lblHD1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHD1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblHD1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHD1.Location = New System.Drawing.Point(17, 96)
        Me.lblHD1.Name = "lblHD1"
        Me.lblHD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHD1.Size = New System.Drawing.Size(67, 30)
        Me.lblHD1.TabIndex = 4342
        Me.lblHD1.Text = "レシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "番号"
        Me.lblHD1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLINE5
        '
        Me.lblLINE5.BackColor = System.Drawing.Color.DimGray
        Me.lblLINE5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE5.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblLINE5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLINE5.Location = New System.Drawing.Point(578, 124)
        Me.lblLINE5.Name = "lblLINE5"
        Me.lblLINE5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE5.Size = New System.Drawing.Size(1, 426)
        Me.lblLINE5.TabIndex = 4349
        Me.lblLINE5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLINE6
        '
        Me.lblLINE6.BackColor = System.Drawing.Color.DimGray
        Me.lblLINE6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLINE6.Font = New System.Drawing.Font("メイリオ", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lblLINE6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLINE6.Location = New System.Drawing.Point(693, 125)
        Me.lblLINE6.Name = "lblLINE6"
        Me.lblLINE6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLINE6.Size = New System.Drawing.Size(1, 426)
        Me.lblLINE6.TabIndex = 4350
        Me.lblLINE6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timAUTODEL
        '
        '
        'btnFENRADOR_PRT
        '
        Me.btnFENRADOR_PRT.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnFENRADOR_PRT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnFENRADOR_PRT.Location = New System.Drawing.Point(768, 381)
        Me.btnFENRADOR_PRT.Name = "btnFENRADOR_PRT"
        Me.btnFENRADOR_PRT.Size = New System.Drawing.Size(120, 70)
        Me.btnFENRADOR_PRT.TabIndex = 4351
        Me.btnFENRADOR_PRT.Text = "FENRADOR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"伝票印刷"
        Me.btnFENRADOR_PRT.UseVisualStyleBackColor = false
        '
        'frm15返品
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1083, 598)
        Me.ControlBox = false
        Me.Controls.Add(Me.btnFENRADOR_PRT)
        Me.Controls.Add(Me.lblLINE6)
        Me.Controls.Add(Me.lblLINE5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblHD4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblHD3)
        Me.Controls.Add(Me.lblHD2)
        Me.Controls.Add(Me.lblHD1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblKOUHD2)
        Me.Controls.Add(Me.txtPOSNO)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblLINE4)
        Me.Controls.Add(Me.lblLINE3)
        Me.Controls.Add(Me.lblLINE2)
        Me.Controls.Add(Me.lblLINE1)
        Me.Controls.Add(Me.lblICHIRAN)
        Me.Controls.Add(Me.lvwREST)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frm15返品"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        CType(Me.picHELP,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents txtEDATEY As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEDATEM As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEDATED As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblLINE4 As System.Windows.Forms.Label
    Public WithEvents lblLINE3 As System.Windows.Forms.Label
    Public WithEvents lblLINE2 As System.Windows.Forms.Label
    Public WithEvents lblLINE1 As System.Windows.Forms.Label
    Public WithEvents lblICHIRAN As System.Windows.Forms.Label
    Friend WithEvents lvwREST As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents lblKOUHD1 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblKOUHD2 As System.Windows.Forms.Label
    Friend WithEvents txtPOSNO As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtKINGAKU As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents lblKOUHD4 As System.Windows.Forms.Label
    Friend WithEvents txtRESNO As System.Windows.Forms.TextBox
    Public WithEvents lblKOUHD3 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblHD4 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents lblHD3 As System.Windows.Forms.Label
    Public WithEvents lblHD2 As System.Windows.Forms.Label
    Public WithEvents lblHD1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Public WithEvents lblLINE5 As System.Windows.Forms.Label
    Public WithEvents lblLINE6 As System.Windows.Forms.Label
    Friend WithEvents timAUTODEL As System.Windows.Forms.Timer
    Friend WithEvents btnFENRADOR_PRT As System.Windows.Forms.Button
End Class
