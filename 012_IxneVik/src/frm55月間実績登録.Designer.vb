<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm55月間実績登録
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm55月間実績登録))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label571 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblRENSYU = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblARARI2 = New System.Windows.Forms.Label()
        Me.lblARARI_Y2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblARARI1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblARARI_Y1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSIIRE2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSIIRE1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblSIIRE_Y2 = New System.Windows.Forms.Label()
        Me.lblSIIRE_Y1 = New System.Windows.Forms.Label()
        Me.lblURIAGE2 = New System.Windows.Forms.Label()
        Me.lblURIAGE_Y2 = New System.Windows.Forms.Label()
        Me.lblURIAGE1 = New System.Windows.Forms.Label()
        Me.lblURIAGE_Y1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSEIKYU = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSEIKYU = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblZAIKO_Y2 = New System.Windows.Forms.Label()
        Me.lblZAIKO_Y1 = New System.Windows.Forms.Label()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnHENKO = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtZAIKO2 = New System.Windows.Forms.TextBox()
        Me.txtZAIKO1 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbNEN = New System.Windows.Forms.ComboBox()
        Me.lblNEN = New System.Windows.Forms.Label()
        Me.cmbGETSU = New System.Windows.Forms.ComboBox()
        Me.lblGETSU = New System.Windows.Forms.Label()
        Me.btnHYOUJI = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 4426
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
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(635, 63)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 36)
        Me.btnCLOSE.TabIndex = 4424
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DimGray
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(5, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(790, 2)
        Me.Label19.TabIndex = 4425
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label571
        '
        Me.Label571.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label571.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label571.ForeColor = System.Drawing.Color.White
        Me.Label571.Location = New System.Drawing.Point(25, 67)
        Me.Label571.Name = "Label571"
        Me.Label571.Size = New System.Drawing.Size(94, 28)
        Me.Label571.TabIndex = 4423
        Me.Label571.Text = "管理年度"
        Me.Label571.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.Controls.Add(Me.picHELP)
        Me.Panel2.Controls.Add(Me.lblRENSYU)
        Me.Panel2.Controls.Add(Me.lblTITLE)
        Me.Panel2.Location = New System.Drawing.Point(0, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 45)
        Me.Panel2.TabIndex = 4420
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
        'lblRENSYU
        '
        Me.lblRENSYU.BackColor = System.Drawing.Color.Red
        Me.lblRENSYU.Font = New System.Drawing.Font("メイリオ", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRENSYU.ForeColor = System.Drawing.Color.Transparent
        Me.lblRENSYU.Location = New System.Drawing.Point(1174, 7)
        Me.lblRENSYU.Name = "lblRENSYU"
        Me.lblRENSYU.Size = New System.Drawing.Size(158, 37)
        Me.lblRENSYU.TabIndex = 4010
        Me.lblRENSYU.Text = "練習中"
        Me.lblRENSYU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 6)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(159, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "月間実績登録"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lblARARI2)
        Me.Panel1.Controls.Add(Me.lblARARI_Y2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblARARI1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.lblARARI_Y1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtSIIRE2)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtSIIRE1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.lblSIIRE_Y2)
        Me.Panel1.Controls.Add(Me.lblSIIRE_Y1)
        Me.Panel1.Controls.Add(Me.lblURIAGE2)
        Me.Panel1.Controls.Add(Me.lblURIAGE_Y2)
        Me.Panel1.Controls.Add(Me.lblURIAGE1)
        Me.Panel1.Controls.Add(Me.lblURIAGE_Y1)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblSEIKYU)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtSEIKYU)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblZAIKO_Y2)
        Me.Panel1.Controls.Add(Me.lblZAIKO_Y1)
        Me.Panel1.Controls.Add(Me.btnUPDATE)
        Me.Panel1.Controls.Add(Me.btnTSUIKA)
        Me.Panel1.Controls.Add(Me.btnHENKO)
        Me.Panel1.Controls.Add(Me.btnCANCEL)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtZAIKO2)
        Me.Panel1.Controls.Add(Me.txtZAIKO1)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Location = New System.Drawing.Point(13, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 453)
        Me.Panel1.TabIndex = 4419
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Gainsboro
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(102, 167)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(241, 30)
        Me.Label28.TabIndex = 4485
        Me.Label28.Text = "　ＯＴＣ"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Gainsboro
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 138)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(94, 59)
        Me.Label31.TabIndex = 4484
        Me.Label31.Text = "仕　入"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Gainsboro
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(102, 138)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(241, 30)
        Me.Label32.TabIndex = 4483
        Me.Label32.Text = "　調剤"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(102, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(241, 30)
        Me.Label5.TabIndex = 4482
        Me.Label5.Text = "　ＯＴＣ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 222)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 59)
        Me.Label8.TabIndex = 4481
        Me.Label8.Text = "月末在庫"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Gainsboro
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(102, 222)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(241, 30)
        Me.Label17.TabIndex = 4480
        Me.Label17.Text = "　調剤"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblARARI2
        '
        Me.lblARARI2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblARARI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblARARI2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblARARI2.Location = New System.Drawing.Point(446, 336)
        Me.lblARARI2.Name = "lblARARI2"
        Me.lblARARI2.Size = New System.Drawing.Size(105, 30)
        Me.lblARARI2.TabIndex = 4479
        Me.lblARARI2.Text = "99,999,999"
        Me.lblARARI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblARARI_Y2
        '
        Me.lblARARI_Y2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblARARI_Y2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblARARI_Y2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblARARI_Y2.Location = New System.Drawing.Point(342, 336)
        Me.lblARARI_Y2.Name = "lblARARI_Y2"
        Me.lblARARI_Y2.Size = New System.Drawing.Size(105, 30)
        Me.lblARARI_Y2.TabIndex = 4478
        Me.lblARARI_Y2.Text = "99,999,999"
        Me.lblARARI_Y2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(102, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(241, 30)
        Me.Label4.TabIndex = 4477
        Me.Label4.Text = "　ＯＴＣ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 307)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 59)
        Me.Label1.TabIndex = 4476
        Me.Label1.Text = "粗利益"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblARARI1
        '
        Me.lblARARI1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblARARI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblARARI1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblARARI1.Location = New System.Drawing.Point(446, 307)
        Me.lblARARI1.Name = "lblARARI1"
        Me.lblARARI1.Size = New System.Drawing.Size(105, 30)
        Me.lblARARI1.TabIndex = 4475
        Me.lblARARI1.Text = "99,999,999"
        Me.lblARARI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(342, 285)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 22)
        Me.Label16.TabIndex = 4474
        Me.Label16.Text = "粗利予算"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblARARI_Y1
        '
        Me.lblARARI_Y1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblARARI_Y1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblARARI_Y1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblARARI_Y1.Location = New System.Drawing.Point(342, 307)
        Me.lblARARI_Y1.Name = "lblARARI_Y1"
        Me.lblARARI_Y1.Size = New System.Drawing.Size(105, 30)
        Me.lblARARI_Y1.TabIndex = 4473
        Me.lblARARI_Y1.Text = "99,999,999"
        Me.lblARARI_Y1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gainsboro
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(102, 307)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(241, 30)
        Me.Label18.TabIndex = 4472
        Me.Label18.Text = "　調剤"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(446, 285)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(105, 22)
        Me.Label21.TabIndex = 4471
        Me.Label21.Text = "粗利実績"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSIIRE2
        '
        Me.txtSIIRE2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSIIRE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSIIRE2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSIIRE2.Location = New System.Drawing.Point(451, 173)
        Me.txtSIIRE2.MaxLength = 9
        Me.txtSIIRE2.Name = "txtSIIRE2"
        Me.txtSIIRE2.Size = New System.Drawing.Size(95, 16)
        Me.txtSIIRE2.TabIndex = 4468
        Me.txtSIIRE2.Text = "99,999,999"
        Me.txtSIIRE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(446, 167)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 30)
        Me.Label14.TabIndex = 4469
        Me.Label14.Text = "　"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSIIRE1
        '
        Me.txtSIIRE1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSIIRE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSIIRE1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSIIRE1.Location = New System.Drawing.Point(451, 145)
        Me.txtSIIRE1.MaxLength = 9
        Me.txtSIIRE1.Name = "txtSIIRE1"
        Me.txtSIIRE1.Size = New System.Drawing.Size(95, 16)
        Me.txtSIIRE1.TabIndex = 4466
        Me.txtSIIRE1.Text = "99,999,999"
        Me.txtSIIRE1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(446, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 30)
        Me.Label12.TabIndex = 4467
        Me.Label12.Text = "　"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(342, 117)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(105, 22)
        Me.Label37.TabIndex = 4459
        Me.Label37.Text = "予算金額"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(446, 117)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(105, 22)
        Me.Label38.TabIndex = 4458
        Me.Label38.Text = "実績金額"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSIIRE_Y2
        '
        Me.lblSIIRE_Y2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSIIRE_Y2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIIRE_Y2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIIRE_Y2.Location = New System.Drawing.Point(342, 167)
        Me.lblSIIRE_Y2.Name = "lblSIIRE_Y2"
        Me.lblSIIRE_Y2.Size = New System.Drawing.Size(105, 30)
        Me.lblSIIRE_Y2.TabIndex = 4456
        Me.lblSIIRE_Y2.Text = "99,999,999"
        Me.lblSIIRE_Y2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSIIRE_Y1
        '
        Me.lblSIIRE_Y1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSIIRE_Y1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIIRE_Y1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIIRE_Y1.Location = New System.Drawing.Point(342, 138)
        Me.lblSIIRE_Y1.Name = "lblSIIRE_Y1"
        Me.lblSIIRE_Y1.Size = New System.Drawing.Size(105, 30)
        Me.lblSIIRE_Y1.TabIndex = 4453
        Me.lblSIIRE_Y1.Text = "99,999,999"
        Me.lblSIIRE_Y1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIAGE2
        '
        Me.lblURIAGE2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblURIAGE2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE2.Location = New System.Drawing.Point(446, 84)
        Me.lblURIAGE2.Name = "lblURIAGE2"
        Me.lblURIAGE2.Size = New System.Drawing.Size(105, 30)
        Me.lblURIAGE2.TabIndex = 4451
        Me.lblURIAGE2.Text = "99,999,999"
        Me.lblURIAGE2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIAGE_Y2
        '
        Me.lblURIAGE_Y2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblURIAGE_Y2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE_Y2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE_Y2.Location = New System.Drawing.Point(342, 84)
        Me.lblURIAGE_Y2.Name = "lblURIAGE_Y2"
        Me.lblURIAGE_Y2.Size = New System.Drawing.Size(105, 30)
        Me.lblURIAGE_Y2.TabIndex = 4450
        Me.lblURIAGE_Y2.Text = "99,999,999"
        Me.lblURIAGE_Y2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIAGE1
        '
        Me.lblURIAGE1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblURIAGE1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE1.Location = New System.Drawing.Point(446, 55)
        Me.lblURIAGE1.Name = "lblURIAGE1"
        Me.lblURIAGE1.Size = New System.Drawing.Size(105, 30)
        Me.lblURIAGE1.TabIndex = 4447
        Me.lblURIAGE1.Text = "99,999,999"
        Me.lblURIAGE1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIAGE_Y1
        '
        Me.lblURIAGE_Y1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblURIAGE_Y1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE_Y1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE_Y1.Location = New System.Drawing.Point(342, 55)
        Me.lblURIAGE_Y1.Name = "lblURIAGE_Y1"
        Me.lblURIAGE_Y1.Size = New System.Drawing.Size(105, 30)
        Me.lblURIAGE_Y1.TabIndex = 4446
        Me.lblURIAGE_Y1.Text = "99,999,999"
        Me.lblURIAGE_Y1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(102, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(241, 30)
        Me.Label15.TabIndex = 4444
        Me.Label15.Text = "　ＯＴＣ"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(102, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(241, 30)
        Me.Label7.TabIndex = 4442
        Me.Label7.Text = "　調剤　負担金"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 88)
        Me.Label6.TabIndex = 4441
        Me.Label6.Text = "売　上"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEIKYU
        '
        Me.lblSEIKYU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSEIKYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEIKYU.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEIKYU.Location = New System.Drawing.Point(342, 26)
        Me.lblSEIKYU.Name = "lblSEIKYU"
        Me.lblSEIKYU.Size = New System.Drawing.Size(105, 30)
        Me.lblSEIKYU.TabIndex = 4434
        Me.lblSEIKYU.Text = "99,999,999"
        Me.lblSEIKYU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gainsboro
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(102, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(241, 30)
        Me.Label10.TabIndex = 4431
        Me.Label10.Text = "　調剤　保険機関請求額"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSEIKYU
        '
        Me.txtSEIKYU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSEIKYU.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSEIKYU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSEIKYU.Location = New System.Drawing.Point(451, 33)
        Me.txtSEIKYU.MaxLength = 9
        Me.txtSEIKYU.Name = "txtSEIKYU"
        Me.txtSEIKYU.Size = New System.Drawing.Size(95, 16)
        Me.txtSEIKYU.TabIndex = 4425
        Me.txtSEIKYU.Text = "99,999,999"
        Me.txtSEIKYU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(446, 26)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 30)
        Me.Label20.TabIndex = 4437
        Me.Label20.Text = "　"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(342, 4)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 22)
        Me.Label23.TabIndex = 1121
        Me.Label23.Text = "予算金額"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(342, 200)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 22)
        Me.Label11.TabIndex = 1121
        Me.Label11.Text = "予算金額"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZAIKO_Y2
        '
        Me.lblZAIKO_Y2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblZAIKO_Y2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZAIKO_Y2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZAIKO_Y2.Location = New System.Drawing.Point(342, 251)
        Me.lblZAIKO_Y2.Name = "lblZAIKO_Y2"
        Me.lblZAIKO_Y2.Size = New System.Drawing.Size(105, 30)
        Me.lblZAIKO_Y2.TabIndex = 1112
        Me.lblZAIKO_Y2.Text = "2"
        Me.lblZAIKO_Y2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZAIKO_Y1
        '
        Me.lblZAIKO_Y1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblZAIKO_Y1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZAIKO_Y1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZAIKO_Y1.Location = New System.Drawing.Point(342, 222)
        Me.lblZAIKO_Y1.Name = "lblZAIKO_Y1"
        Me.lblZAIKO_Y1.Size = New System.Drawing.Size(105, 30)
        Me.lblZAIKO_Y1.TabIndex = 1111
        Me.lblZAIKO_Y1.Text = "99,999,999"
        Me.lblZAIKO_Y1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(621, 371)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 1093
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(635, 351)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 1095
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        Me.btnTSUIKA.Visible = False
        '
        'btnHENKO
        '
        Me.btnHENKO.BackColor = System.Drawing.SystemColors.Control
        Me.btnHENKO.Image = CType(resources.GetObject("btnHENKO.Image"), System.Drawing.Image)
        Me.btnHENKO.Location = New System.Drawing.Point(650, 332)
        Me.btnHENKO.Name = "btnHENKO"
        Me.btnHENKO.Size = New System.Drawing.Size(120, 70)
        Me.btnHENKO.TabIndex = 1096
        Me.btnHENKO.UseVisualStyleBackColor = False
        Me.btnHENKO.Visible = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(491, 371)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 1094
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(446, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 22)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "実績金額"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(446, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 22)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "在庫金額"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtZAIKO2
        '
        Me.txtZAIKO2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtZAIKO2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZAIKO2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZAIKO2.Location = New System.Drawing.Point(450, 258)
        Me.txtZAIKO2.MaxLength = 9
        Me.txtZAIKO2.Name = "txtZAIKO2"
        Me.txtZAIKO2.Size = New System.Drawing.Size(95, 16)
        Me.txtZAIKO2.TabIndex = 1
        Me.txtZAIKO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZAIKO1
        '
        Me.txtZAIKO1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtZAIKO1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZAIKO1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZAIKO1.Location = New System.Drawing.Point(450, 229)
        Me.txtZAIKO1.MaxLength = 9
        Me.txtZAIKO1.Name = "txtZAIKO1"
        Me.txtZAIKO1.Size = New System.Drawing.Size(95, 16)
        Me.txtZAIKO1.TabIndex = 0
        Me.txtZAIKO1.Text = "99,999,999"
        Me.txtZAIKO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.White
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(446, 251)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(105, 30)
        Me.Label40.TabIndex = 1123
        Me.Label40.Text = "　"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(446, 222)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(105, 30)
        Me.Label41.TabIndex = 1122
        Me.Label41.Text = "　"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbNEN
        '
        Me.cmbNEN.BackColor = System.Drawing.Color.White
        Me.cmbNEN.DropDownHeight = 260
        Me.cmbNEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNEN.DropDownWidth = 80
        Me.cmbNEN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbNEN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbNEN.FormattingEnabled = True
        Me.cmbNEN.IntegralHeight = False
        Me.cmbNEN.ItemHeight = 18
        Me.cmbNEN.Location = New System.Drawing.Point(122, 68)
        Me.cmbNEN.Name = "cmbNEN"
        Me.cmbNEN.Size = New System.Drawing.Size(80, 26)
        Me.cmbNEN.TabIndex = 4421
        '
        'lblNEN
        '
        Me.lblNEN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblNEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNEN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNEN.ForeColor = System.Drawing.Color.Black
        Me.lblNEN.Location = New System.Drawing.Point(121, 66)
        Me.lblNEN.Name = "lblNEN"
        Me.lblNEN.Size = New System.Drawing.Size(82, 29)
        Me.lblNEN.TabIndex = 4422
        Me.lblNEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGETSU
        '
        Me.cmbGETSU.BackColor = System.Drawing.Color.White
        Me.cmbGETSU.DropDownHeight = 260
        Me.cmbGETSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGETSU.DropDownWidth = 60
        Me.cmbGETSU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbGETSU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGETSU.FormattingEnabled = True
        Me.cmbGETSU.IntegralHeight = False
        Me.cmbGETSU.ItemHeight = 18
        Me.cmbGETSU.Location = New System.Drawing.Point(304, 68)
        Me.cmbGETSU.Name = "cmbGETSU"
        Me.cmbGETSU.Size = New System.Drawing.Size(93, 26)
        Me.cmbGETSU.TabIndex = 4429
        '
        'lblGETSU
        '
        Me.lblGETSU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblGETSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGETSU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGETSU.ForeColor = System.Drawing.Color.Black
        Me.lblGETSU.Location = New System.Drawing.Point(303, 66)
        Me.lblGETSU.Name = "lblGETSU"
        Me.lblGETSU.Size = New System.Drawing.Size(95, 29)
        Me.lblGETSU.TabIndex = 4430
        Me.lblGETSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHYOUJI
        '
        Me.btnHYOUJI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnHYOUJI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHYOUJI.ForeColor = System.Drawing.Color.White
        Me.btnHYOUJI.Location = New System.Drawing.Point(414, 63)
        Me.btnHYOUJI.Name = "btnHYOUJI"
        Me.btnHYOUJI.Size = New System.Drawing.Size(57, 36)
        Me.btnHYOUJI.TabIndex = 4431
        Me.btnHYOUJI.Text = "表示"
        Me.btnHYOUJI.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(207, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 28)
        Me.Label2.TabIndex = 4432
        Me.Label2.Text = "実績年月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm55月間実績登録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnHYOUJI)
        Me.Controls.Add(Me.cmbGETSU)
        Me.Controls.Add(Me.lblGETSU)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label571)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmbNEN)
        Me.Controls.Add(Me.lblNEN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm55月間実績登録"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents btnCLOSE As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents Label571 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblRENSYU As Label
    Friend WithEvents lblTITLE As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnUPDATE As Button
    Friend WithEvents btnTSUIKA As Button
    Friend WithEvents btnHENKO As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents txtZAIKO2 As TextBox
    Friend WithEvents txtZAIKO1 As TextBox
    Friend WithEvents cmbNEN As ComboBox
    Friend WithEvents lblNEN As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblZAIKO_Y2 As Label
    Friend WithEvents lblZAIKO_Y1 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents cmbGETSU As ComboBox
    Friend WithEvents lblGETSU As Label
    Friend WithEvents btnHYOUJI As Button
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblSEIKYU As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtSEIKYU As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents lblSIIRE_Y2 As Label
    Friend WithEvents lblSIIRE_Y1 As Label
    Friend WithEvents lblURIAGE2 As Label
    Friend WithEvents lblURIAGE_Y2 As Label
    Friend WithEvents lblURIAGE1 As Label
    Friend WithEvents lblURIAGE_Y1 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtSIIRE2 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtSIIRE1 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lblARARI1 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lblARARI_Y1 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblARARI2 As Label
    Friend WithEvents lblARARI_Y2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
