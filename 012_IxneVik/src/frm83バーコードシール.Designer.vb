<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm83バーコードシール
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm83バーコードシール))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTOP = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLEFT = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtYOKO = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtYOKOSU = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTATESU = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTATE = New System.Windows.Forms.TextBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnPREVIEW = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCOUNT = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlCOUNTER = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.picSALE_ON = New System.Windows.Forms.PictureBox()
        Me.picSALE_OFF = New System.Windows.Forms.PictureBox()
        Me.pnlPCARD = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlCOUNTER.SuspendLayout()
        CType(Me.picSALE_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSALE_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPCARD.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(157, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 30)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "上余白"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTOP
        '
        Me.txtTOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTOP.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTOP.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTOP.Location = New System.Drawing.Point(224, 109)
        Me.txtTOP.MaxLength = 4
        Me.txtTOP.Multiline = True
        Me.txtTOP.Name = "txtTOP"
        Me.txtTOP.Size = New System.Drawing.Size(66, 30)
        Me.txtTOP.TabIndex = 84
        Me.txtTOP.Text = "1"
        Me.txtTOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(47, 186)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 30)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "左余白"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLEFT
        '
        Me.txtLEFT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLEFT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLEFT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLEFT.Location = New System.Drawing.Point(47, 215)
        Me.txtLEFT.MaxLength = 4
        Me.txtLEFT.Multiline = True
        Me.txtLEFT.Name = "txtLEFT"
        Me.txtLEFT.Size = New System.Drawing.Size(66, 30)
        Me.txtLEFT.TabIndex = 86
        Me.txtLEFT.Text = "1"
        Me.txtLEFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(119, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 113)
        Me.Label3.TabIndex = 88
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(157, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 113)
        Me.Label4.TabIndex = 89
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(157, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 41)
        Me.Label5.TabIndex = 91
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(119, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 41)
        Me.Label6.TabIndex = 90
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(338, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 30)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "横幅"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYOKO
        '
        Me.txtYOKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYOKO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYOKO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtYOKO.Location = New System.Drawing.Point(414, 186)
        Me.txtYOKO.MaxLength = 4
        Me.txtYOKO.Multiline = True
        Me.txtYOKO.Name = "txtYOKO"
        Me.txtYOKO.Size = New System.Drawing.Size(66, 30)
        Me.txtYOKO.TabIndex = 92
        Me.txtYOKO.Text = "1"
        Me.txtYOKO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(338, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 30)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "横繰返し"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYOKOSU
        '
        Me.txtYOKOSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYOKOSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYOKOSU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtYOKOSU.Location = New System.Drawing.Point(414, 227)
        Me.txtYOKOSU.MaxLength = 4
        Me.txtYOKOSU.Multiline = True
        Me.txtYOKOSU.Name = "txtYOKOSU"
        Me.txtYOKOSU.Size = New System.Drawing.Size(66, 30)
        Me.txtYOKOSU.TabIndex = 94
        Me.txtYOKOSU.Text = "1"
        Me.txtYOKOSU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(157, 349)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 30)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "縦繰返し"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTATESU
        '
        Me.txtTATESU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTATESU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTATESU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTATESU.Location = New System.Drawing.Point(233, 349)
        Me.txtTATESU.MaxLength = 4
        Me.txtTATESU.Multiline = True
        Me.txtTATESU.Name = "txtTATESU"
        Me.txtTATESU.Size = New System.Drawing.Size(66, 30)
        Me.txtTATESU.TabIndex = 98
        Me.txtTATESU.Text = "1"
        Me.txtTATESU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(157, 308)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 30)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "縦幅"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTATE
        '
        Me.txtTATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTATE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTATE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTATE.Location = New System.Drawing.Point(233, 308)
        Me.txtTATE.MaxLength = 4
        Me.txtTATE.Multiline = True
        Me.txtTATE.Name = "txtTATE"
        Me.txtTATE.Size = New System.Drawing.Size(66, 30)
        Me.txtTATE.TabIndex = 96
        Me.txtTATE.Text = "1"
        Me.txtTATE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(600, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "バーコードシール印刷"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 45)
        Me.Panel3.TabIndex = 4344
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'btnPRINT
        '
        Me.btnPRINT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(496, 461)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 4347
        Me.btnPRINT.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 4346
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(356, 461)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4345
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnPREVIEW
        '
        Me.btnPREVIEW.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPREVIEW.Image = CType(resources.GetObject("btnPREVIEW.Image"), System.Drawing.Image)
        Me.btnPREVIEW.Location = New System.Drawing.Point(636, 461)
        Me.btnPREVIEW.Name = "btnPREVIEW"
        Me.btnPREVIEW.Size = New System.Drawing.Size(120, 70)
        Me.btnPREVIEW.TabIndex = 4348
        Me.btnPREVIEW.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 30)
        Me.Label11.TabIndex = 4350
        Me.Label11.Text = "印刷済カウンタ"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(338, 308)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(189, 30)
        Me.Label12.TabIndex = 4352
        Me.Label12.Text = "単位： 1/100インチ"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCOUNT
        '
        Me.txtCOUNT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOUNT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCOUNT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCOUNT.Location = New System.Drawing.Point(158, 11)
        Me.txtCOUNT.MaxLength = 4
        Me.txtCOUNT.Multiline = True
        Me.txtCOUNT.Name = "txtCOUNT"
        Me.txtCOUNT.Size = New System.Drawing.Size(75, 30)
        Me.txtCOUNT.TabIndex = 4353
        Me.txtCOUNT.Text = "1"
        Me.txtCOUNT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(264, 24)
        Me.Label13.TabIndex = 4354
        Me.Label13.Text = "印刷済カウンタの次から印刷します"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCOUNTER
        '
        Me.pnlCOUNTER.Controls.Add(Me.Label13)
        Me.pnlCOUNTER.Controls.Add(Me.txtCOUNT)
        Me.pnlCOUNTER.Controls.Add(Me.Label11)
        Me.pnlCOUNTER.Location = New System.Drawing.Point(493, 98)
        Me.pnlCOUNTER.Name = "pnlCOUNTER"
        Me.pnlCOUNTER.Size = New System.Drawing.Size(293, 79)
        Me.pnlCOUNTER.TabIndex = 4355
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(16, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 30)
        Me.Label19.TabIndex = 10261
        Me.Label19.Text = "セール用"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picSALE_ON
        '
        Me.picSALE_ON.Image = CType(resources.GetObject("picSALE_ON.Image"), System.Drawing.Image)
        Me.picSALE_ON.Location = New System.Drawing.Point(143, 16)
        Me.picSALE_ON.Name = "picSALE_ON"
        Me.picSALE_ON.Size = New System.Drawing.Size(30, 30)
        Me.picSALE_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSALE_ON.TabIndex = 10259
        Me.picSALE_ON.TabStop = False
        Me.picSALE_ON.Visible = False
        Me.picSALE_ON.WaitOnLoad = True
        '
        'picSALE_OFF
        '
        Me.picSALE_OFF.Image = CType(resources.GetObject("picSALE_OFF.Image"), System.Drawing.Image)
        Me.picSALE_OFF.Location = New System.Drawing.Point(143, 16)
        Me.picSALE_OFF.Name = "picSALE_OFF"
        Me.picSALE_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picSALE_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSALE_OFF.TabIndex = 10258
        Me.picSALE_OFF.TabStop = False
        '
        'pnlPCARD
        '
        Me.pnlPCARD.Controls.Add(Me.Label19)
        Me.pnlPCARD.Controls.Add(Me.picSALE_ON)
        Me.pnlPCARD.Controls.Add(Me.picSALE_OFF)
        Me.pnlPCARD.Location = New System.Drawing.Point(503, 334)
        Me.pnlPCARD.Name = "pnlPCARD"
        Me.pnlPCARD.Size = New System.Drawing.Size(246, 59)
        Me.pnlPCARD.TabIndex = 10262
        '
        'frm83バーコードシール
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlPCARD)
        Me.Controls.Add(Me.pnlCOUNTER)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnPREVIEW)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTATESU)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTATE)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtYOKOSU)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtYOKO)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLEFT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTOP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm83バーコードシール"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlCOUNTER.ResumeLayout(False)
        Me.pnlCOUNTER.PerformLayout()
        CType(Me.picSALE_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSALE_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPCARD.ResumeLayout(False)
        Me.pnlPCARD.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTOP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLEFT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtYOKO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtYOKOSU As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTATESU As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTATE As System.Windows.Forms.TextBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnPRINT As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnPREVIEW As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCOUNT As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlCOUNTER As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents picSALE_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picSALE_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPCARD As System.Windows.Forms.Panel
End Class
