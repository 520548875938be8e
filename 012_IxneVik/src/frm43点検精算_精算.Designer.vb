<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm43点検精算_精算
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm43点検精算_精算))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnSEISAN = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblKANRYO1 = New System.Windows.Forms.Label()
        Me.lblKANRYO2 = New System.Windows.Forms.Label()
        Me.lblKANRYO3 = New System.Windows.Forms.Label()
        Me.lblKANRYO4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblEIGYOU = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSHIIRE_H = New System.Windows.Forms.Label()
        Me.lblARIDAKA = New System.Windows.Forms.Label()
        Me.lblSHIIRE = New System.Windows.Forms.Label()
        Me.pnlOYAKI = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlERR1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblREGNO = New System.Windows.Forms.Label()
        Me.lblOYAKO = New System.Windows.Forms.Label()
        Me.pnlOYAKO = New System.Windows.Forms.Panel()
        Me.btnTERM = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOYAKI.SuspendLayout()
        Me.pnlERR1.SuspendLayout()
        Me.pnlOYAKO.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 4111
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(500, 450)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4112
        Me.btnCANCEL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnSEISAN
        '
        Me.btnSEISAN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSEISAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSEISAN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSEISAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSEISAN.Image = CType(resources.GetObject("btnSEISAN.Image"), System.Drawing.Image)
        Me.btnSEISAN.Location = New System.Drawing.Point(640, 450)
        Me.btnSEISAN.Name = "btnSEISAN"
        Me.btnSEISAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSEISAN.Size = New System.Drawing.Size(120, 70)
        Me.btnSEISAN.TabIndex = 3873
        Me.btnSEISAN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSEISAN.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 50)
        Me.Panel3.TabIndex = 4339
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10223
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(241, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "レジ精算処理"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(70, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(402, 24)
        Me.Label5.TabIndex = 4341
        Me.Label5.Text = "　レジ精算処理"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(70, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(330, 38)
        Me.Label1.TabIndex = 4468
        Me.Label1.Text = "１．精算日付の更新"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(70, 275)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(330, 38)
        Me.Label2.TabIndex = 4469
        Me.Label2.Text = "２．精算レポートの印刷"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(330, 38)
        Me.Label3.TabIndex = 4470
        Me.Label3.Text = "３．データバックアップ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(330, 38)
        Me.Label4.TabIndex = 4471
        Me.Label4.Text = "４．データアップロード"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANRYO1
        '
        Me.lblKANRYO1.AutoSize = True
        Me.lblKANRYO1.BackColor = System.Drawing.Color.White
        Me.lblKANRYO1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANRYO1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANRYO1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANRYO1.ForeColor = System.Drawing.Color.Green
        Me.lblKANRYO1.Location = New System.Drawing.Point(407, 225)
        Me.lblKANRYO1.Name = "lblKANRYO1"
        Me.lblKANRYO1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANRYO1.Size = New System.Drawing.Size(65, 38)
        Me.lblKANRYO1.TabIndex = 4472
        Me.lblKANRYO1.Text = "完了"
        Me.lblKANRYO1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKANRYO1.Visible = False
        '
        'lblKANRYO2
        '
        Me.lblKANRYO2.AutoSize = True
        Me.lblKANRYO2.BackColor = System.Drawing.Color.White
        Me.lblKANRYO2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANRYO2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANRYO2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANRYO2.ForeColor = System.Drawing.Color.Green
        Me.lblKANRYO2.Location = New System.Drawing.Point(407, 275)
        Me.lblKANRYO2.Name = "lblKANRYO2"
        Me.lblKANRYO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANRYO2.Size = New System.Drawing.Size(65, 38)
        Me.lblKANRYO2.TabIndex = 4473
        Me.lblKANRYO2.Text = "完了"
        Me.lblKANRYO2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKANRYO2.Visible = False
        '
        'lblKANRYO3
        '
        Me.lblKANRYO3.AutoSize = True
        Me.lblKANRYO3.BackColor = System.Drawing.Color.White
        Me.lblKANRYO3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANRYO3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANRYO3.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANRYO3.ForeColor = System.Drawing.Color.Green
        Me.lblKANRYO3.Location = New System.Drawing.Point(346, 0)
        Me.lblKANRYO3.Name = "lblKANRYO3"
        Me.lblKANRYO3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANRYO3.Size = New System.Drawing.Size(65, 38)
        Me.lblKANRYO3.TabIndex = 4474
        Me.lblKANRYO3.Text = "完了"
        Me.lblKANRYO3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKANRYO3.Visible = False
        '
        'lblKANRYO4
        '
        Me.lblKANRYO4.AutoSize = True
        Me.lblKANRYO4.BackColor = System.Drawing.Color.White
        Me.lblKANRYO4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANRYO4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANRYO4.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANRYO4.ForeColor = System.Drawing.Color.Green
        Me.lblKANRYO4.Location = New System.Drawing.Point(346, 50)
        Me.lblKANRYO4.Name = "lblKANRYO4"
        Me.lblKANRYO4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANRYO4.Size = New System.Drawing.Size(65, 38)
        Me.lblKANRYO4.TabIndex = 4475
        Me.lblKANRYO4.Text = "完了"
        Me.lblKANRYO4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKANRYO4.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(70, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 28)
        Me.Label6.TabIndex = 4477
        Me.Label6.Text = "営業日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEIGYOU
        '
        Me.lblEIGYOU.BackColor = System.Drawing.Color.White
        Me.lblEIGYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEIGYOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEIGYOU.Location = New System.Drawing.Point(156, 86)
        Me.lblEIGYOU.Name = "lblEIGYOU"
        Me.lblEIGYOU.Size = New System.Drawing.Size(147, 28)
        Me.lblEIGYOU.TabIndex = 4476
        Me.lblEIGYOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(400, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 28)
        Me.Label8.TabIndex = 4478
        Me.Label8.Text = "現金在高登録"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSHIIRE_H
        '
        Me.lblSHIIRE_H.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSHIIRE_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSHIIRE_H.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHIIRE_H.Location = New System.Drawing.Point(400, 123)
        Me.lblSHIIRE_H.Name = "lblSHIIRE_H"
        Me.lblSHIIRE_H.Size = New System.Drawing.Size(118, 28)
        Me.lblSHIIRE_H.TabIndex = 4479
        Me.lblSHIIRE_H.Text = "仕入伝票確定"
        Me.lblSHIIRE_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblARIDAKA
        '
        Me.lblARIDAKA.BackColor = System.Drawing.Color.White
        Me.lblARIDAKA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblARIDAKA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblARIDAKA.Location = New System.Drawing.Point(521, 86)
        Me.lblARIDAKA.Name = "lblARIDAKA"
        Me.lblARIDAKA.Size = New System.Drawing.Size(127, 28)
        Me.lblARIDAKA.TabIndex = 4480
        Me.lblARIDAKA.Text = "レジ開設無し"
        Me.lblARIDAKA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSHIIRE
        '
        Me.lblSHIIRE.BackColor = System.Drawing.Color.White
        Me.lblSHIIRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSHIIRE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHIIRE.Location = New System.Drawing.Point(521, 123)
        Me.lblSHIIRE.Name = "lblSHIIRE"
        Me.lblSHIIRE.Size = New System.Drawing.Size(127, 28)
        Me.lblSHIIRE.TabIndex = 4481
        Me.lblSHIIRE.Text = "仕入入力無し"
        Me.lblSHIIRE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlOYAKI
        '
        Me.pnlOYAKI.Controls.Add(Me.lblKANRYO4)
        Me.pnlOYAKI.Controls.Add(Me.lblKANRYO3)
        Me.pnlOYAKI.Controls.Add(Me.Label4)
        Me.pnlOYAKI.Controls.Add(Me.Label3)
        Me.pnlOYAKI.Location = New System.Drawing.Point(61, 325)
        Me.pnlOYAKI.Name = "pnlOYAKI"
        Me.pnlOYAKI.Size = New System.Drawing.Size(421, 90)
        Me.pnlOYAKI.TabIndex = 4489
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Red
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(17, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(220, 23)
        Me.Label9.TabIndex = 4490
        Me.Label9.Text = "バックアップフォルダの設定が"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlERR1
        '
        Me.pnlERR1.BackColor = System.Drawing.Color.Red
        Me.pnlERR1.Controls.Add(Me.Label10)
        Me.pnlERR1.Controls.Add(Me.Label9)
        Me.pnlERR1.Location = New System.Drawing.Point(500, 318)
        Me.pnlERR1.Name = "pnlERR1"
        Me.pnlERR1.Size = New System.Drawing.Size(260, 51)
        Me.pnlERR1.TabIndex = 4491
        Me.pnlERR1.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Red
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(17, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(220, 23)
        Me.Label10.TabIndex = 4492
        Me.Label10.Text = "不正です。（基本設定を確認）"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 28)
        Me.Label7.TabIndex = 4493
        Me.Label7.Text = "レジNo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREGNO
        '
        Me.lblREGNO.BackColor = System.Drawing.Color.White
        Me.lblREGNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREGNO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREGNO.Location = New System.Drawing.Point(95, 0)
        Me.lblREGNO.Name = "lblREGNO"
        Me.lblREGNO.Size = New System.Drawing.Size(58, 28)
        Me.lblREGNO.TabIndex = 4492
        Me.lblREGNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOYAKO
        '
        Me.lblOYAKO.BackColor = System.Drawing.Color.Gainsboro
        Me.lblOYAKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOYAKO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOYAKO.Location = New System.Drawing.Point(159, 0)
        Me.lblOYAKO.Name = "lblOYAKO"
        Me.lblOYAKO.Size = New System.Drawing.Size(83, 28)
        Me.lblOYAKO.TabIndex = 4494
        Me.lblOYAKO.Text = "親機"
        Me.lblOYAKO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlOYAKO
        '
        Me.pnlOYAKO.Controls.Add(Me.lblOYAKO)
        Me.pnlOYAKO.Controls.Add(Me.Label7)
        Me.pnlOYAKO.Controls.Add(Me.lblREGNO)
        Me.pnlOYAKO.Location = New System.Drawing.Point(61, 123)
        Me.pnlOYAKO.Name = "pnlOYAKO"
        Me.pnlOYAKO.Size = New System.Drawing.Size(252, 34)
        Me.pnlOYAKO.TabIndex = 4495
        '
        'btnTERM
        '
        Me.btnTERM.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnTERM.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTERM.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTERM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTERM.Image = CType(resources.GetObject("btnTERM.Image"), System.Drawing.Image)
        Me.btnTERM.Location = New System.Drawing.Point(640, 225)
        Me.btnTERM.Name = "btnTERM"
        Me.btnTERM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTERM.Size = New System.Drawing.Size(120, 70)
        Me.btnTERM.TabIndex = 4496
        Me.btnTERM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTERM.UseVisualStyleBackColor = False
        '
        'frm43点検精算_精算
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTERM)
        Me.Controls.Add(Me.pnlOYAKO)
        Me.Controls.Add(Me.pnlERR1)
        Me.Controls.Add(Me.pnlOYAKI)
        Me.Controls.Add(Me.lblKANRYO2)
        Me.Controls.Add(Me.lblSHIIRE)
        Me.Controls.Add(Me.lblARIDAKA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSHIIRE_H)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblEIGYOU)
        Me.Controls.Add(Me.lblKANRYO1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnSEISAN)
        Me.Controls.Add(Me.btnCANCEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm43点検精算_精算"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOYAKI.ResumeLayout(False)
        Me.pnlOYAKI.PerformLayout()
        Me.pnlERR1.ResumeLayout(False)
        Me.pnlERR1.PerformLayout()
        Me.pnlOYAKO.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents btnCANCEL As System.Windows.Forms.Button
    Public WithEvents btnSEISAN As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblKANRYO1 As System.Windows.Forms.Label
    Public WithEvents lblKANRYO2 As System.Windows.Forms.Label
    Public WithEvents lblKANRYO3 As System.Windows.Forms.Label
    Public WithEvents lblKANRYO4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEIGYOU As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSHIIRE_H As System.Windows.Forms.Label
    Friend WithEvents lblARIDAKA As System.Windows.Forms.Label
    Friend WithEvents lblSHIIRE As System.Windows.Forms.Label
    Friend WithEvents pnlOYAKI As System.Windows.Forms.Panel
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlERR1 As System.Windows.Forms.Panel
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblREGNO As System.Windows.Forms.Label
    Friend WithEvents lblOYAKO As System.Windows.Forms.Label
    Friend WithEvents pnlOYAKO As System.Windows.Forms.Panel
    Public WithEvents btnTERM As System.Windows.Forms.Button
End Class
