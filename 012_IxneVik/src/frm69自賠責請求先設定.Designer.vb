<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm69自賠責請求先設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm69自賠責請求先設定))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnTANTOU_MODE = New System.Windows.Forms.Button()
        Me.btnKAISYA_MODE = New System.Windows.Forms.Button()
        Me.txtBUNSYO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCHOZAI = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTANTOU = New System.Windows.Forms.TextBox()
        Me.txtKAISYA = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblKNAME = New System.Windows.Forms.Label()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnKOSIN = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSIMEBI = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbTANTOU = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtYUBIN = New System.Windows.Forms.TextBox()
        Me.cmbKAISYA = New System.Windows.Forms.ComboBox()
        Me.lblJYUSYO = New System.Windows.Forms.Label()
        Me.lblYUBIN = New System.Windows.Forms.Label()
        Me.pnlKAISYA_DATA = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTANKA = New System.Windows.Forms.Label()
        Me.lblMODE = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtJYUSYO = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnGR1 = New System.Windows.Forms.Button()
        Me.btnGR2 = New System.Windows.Forms.Button()
        Me.btnGR3 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblGROUP = New System.Windows.Forms.Label()
        Me.pnlTANTO_DATA = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.picPRINT_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT_OFF = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblKENSU = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKAISYA_DATA.SuspendLayout()
        Me.pnlTANTO_DATA.SuspendLayout()
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(55, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 31)
        Me.Label4.TabIndex = 10355
        Me.Label4.Text = "会社名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(561, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 21)
        Me.Label5.TabIndex = 10353
        Me.Label5.Text = "調剤日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwICHIRAN
        '
        Me.lvwICHIRAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwICHIRAN.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader11, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwICHIRAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.GridLines = True
        Me.lvwICHIRAN.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwICHIRAN.HideSelection = False
        Me.lvwICHIRAN.Location = New System.Drawing.Point(561, 111)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.lvwICHIRAN.Size = New System.Drawing.Size(310, 115)
        Me.lvwICHIRAN.TabIndex = 10354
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
        Me.ColumnHeader11.Width = 101
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 68
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 88
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 30
        '
        'btnTANTOU_MODE
        '
        Me.btnTANTOU_MODE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTANTOU_MODE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTANTOU_MODE.ForeColor = System.Drawing.Color.White
        Me.btnTANTOU_MODE.Location = New System.Drawing.Point(613, 346)
        Me.btnTANTOU_MODE.Name = "btnTANTOU_MODE"
        Me.btnTANTOU_MODE.Size = New System.Drawing.Size(50, 30)
        Me.btnTANTOU_MODE.TabIndex = 10352
        Me.btnTANTOU_MODE.Text = "追加"
        Me.btnTANTOU_MODE.UseVisualStyleBackColor = False
        '
        'btnKAISYA_MODE
        '
        Me.btnKAISYA_MODE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKAISYA_MODE.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAISYA_MODE.ForeColor = System.Drawing.Color.White
        Me.btnKAISYA_MODE.Location = New System.Drawing.Point(613, 245)
        Me.btnKAISYA_MODE.Name = "btnKAISYA_MODE"
        Me.btnKAISYA_MODE.Size = New System.Drawing.Size(50, 30)
        Me.btnKAISYA_MODE.TabIndex = 10351
        Me.btnKAISYA_MODE.Text = "追加"
        Me.btnKAISYA_MODE.UseVisualStyleBackColor = False
        '
        'txtBUNSYO
        '
        Me.txtBUNSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBUNSYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBUNSYO.Location = New System.Drawing.Point(428, 155)
        Me.txtBUNSYO.Name = "txtBUNSYO"
        Me.txtBUNSYO.Size = New System.Drawing.Size(100, 31)
        Me.txtBUNSYO.TabIndex = 10350
        Me.txtBUNSYO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(309, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 31)
        Me.Label3.TabIndex = 10349
        Me.Label3.Text = "文　書　代"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCHOZAI
        '
        Me.txtCHOZAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCHOZAI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCHOZAI.Location = New System.Drawing.Point(156, 155)
        Me.txtCHOZAI.Name = "txtCHOZAI"
        Me.txtCHOZAI.Size = New System.Drawing.Size(129, 31)
        Me.txtCHOZAI.TabIndex = 10348
        Me.txtCHOZAI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(37, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 31)
        Me.Label1.TabIndex = 10347
        Me.Label1.Text = "調剤報酬額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTANTOU
        '
        Me.txtTANTOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTANTOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTANTOU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTANTOU.Location = New System.Drawing.Point(156, 344)
        Me.txtTANTOU.Name = "txtTANTOU"
        Me.txtTANTOU.Size = New System.Drawing.Size(448, 31)
        Me.txtTANTOU.TabIndex = 10345
        '
        'txtKAISYA
        '
        Me.txtKAISYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAISYA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAISYA.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKAISYA.Location = New System.Drawing.Point(156, 244)
        Me.txtKAISYA.Name = "txtKAISYA"
        Me.txtKAISYA.Size = New System.Drawing.Size(448, 31)
        Me.txtKAISYA.TabIndex = 10344
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(55, 344)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 31)
        Me.Label2.TabIndex = 10343
        Me.Label2.Text = "所属 担当者"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(37, 218)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 10342
        Me.Label22.Text = "請求先"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKNAME
        '
        Me.lblKNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKNAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKNAME.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKNAME.ForeColor = System.Drawing.Color.Black
        Me.lblKNAME.Location = New System.Drawing.Point(156, 115)
        Me.lblKNAME.Name = "lblKNAME"
        Me.lblKNAME.Size = New System.Drawing.Size(273, 31)
        Me.lblKNAME.TabIndex = 10333
        Me.lblKNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(776, 469)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(87, 25)
        Me.btnFOCUS.TabIndex = 10334
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(37, 115)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 31)
        Me.Label18.TabIndex = 10331
        Me.Label18.Text = "患　者　名"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKOSIN
        '
        Me.btnKOSIN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKOSIN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKOSIN.ForeColor = System.Drawing.Color.White
        Me.btnKOSIN.Image = CType(resources.GetObject("btnKOSIN.Image"), System.Drawing.Image)
        Me.btnKOSIN.Location = New System.Drawing.Point(776, 383)
        Me.btnKOSIN.Name = "btnKOSIN"
        Me.btnKOSIN.Size = New System.Drawing.Size(120, 70)
        Me.btnKOSIN.TabIndex = 10341
        Me.btnKOSIN.Text = "　"
        Me.btnKOSIN.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(37, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 31)
        Me.Label12.TabIndex = 10338
        Me.Label12.Text = "請 求 締 日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSIMEBI
        '
        Me.lblSIMEBI.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSIMEBI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIMEBI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIMEBI.ForeColor = System.Drawing.Color.Black
        Me.lblSIMEBI.Location = New System.Drawing.Point(156, 75)
        Me.lblSIMEBI.Name = "lblSIMEBI"
        Me.lblSIMEBI.Size = New System.Drawing.Size(129, 31)
        Me.lblSIMEBI.TabIndex = 10337
        Me.lblSIMEBI.Text = "9999/99/99"
        Me.lblSIMEBI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(928, 30)
        Me.StatusStrip1.TabIndex = 10336
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 11)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(950, 50)
        Me.Panel3.TabIndex = 10335
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(880, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(408, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "自賠責管理／請求先設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(636, 384)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10339
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(662, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 21)
        Me.Label6.TabIndex = 10356
        Me.Label6.Text = "受付番号"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(731, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 21)
        Me.Label7.TabIndex = 10357
        Me.Label7.Text = "調剤報酬額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DimGray
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(662, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 115)
        Me.Label8.TabIndex = 10358
        Me.Label8.Text = "cvc"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DimGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(731, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 115)
        Me.Label9.TabIndex = 10359
        Me.Label9.Text = "cvc"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.DimGray
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(819, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1, 115)
        Me.Label11.TabIndex = 10360
        Me.Label11.Text = "cvc"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(848, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 21)
        Me.Label13.TabIndex = 10361
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(559, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 23)
        Me.Label14.TabIndex = 10362
        Me.Label14.Text = "レセコン登録情報"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTANTOU
        '
        Me.cmbTANTOU.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbTANTOU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTANTOU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTANTOU.FormattingEnabled = True
        Me.cmbTANTOU.Location = New System.Drawing.Point(102, 1)
        Me.cmbTANTOU.Name = "cmbTANTOU"
        Me.cmbTANTOU.Size = New System.Drawing.Size(446, 31)
        Me.cmbTANTOU.TabIndex = 10364
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(55, 274)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 31)
        Me.Label16.TabIndex = 10366
        Me.Label16.Text = "郵便番号"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYUBIN
        '
        Me.txtYUBIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYUBIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYUBIN.Location = New System.Drawing.Point(156, 274)
        Me.txtYUBIN.Name = "txtYUBIN"
        Me.txtYUBIN.Size = New System.Drawing.Size(92, 31)
        Me.txtYUBIN.TabIndex = 10370
        '
        'cmbKAISYA
        '
        Me.cmbKAISYA.BackColor = System.Drawing.Color.LightGray
        Me.cmbKAISYA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKAISYA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKAISYA.FormattingEnabled = True
        Me.cmbKAISYA.Location = New System.Drawing.Point(102, 1)
        Me.cmbKAISYA.Name = "cmbKAISYA"
        Me.cmbKAISYA.Size = New System.Drawing.Size(446, 32)
        Me.cmbKAISYA.TabIndex = 10371
        '
        'lblJYUSYO
        '
        Me.lblJYUSYO.BackColor = System.Drawing.Color.Gainsboro
        Me.lblJYUSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJYUSYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYUSYO.ForeColor = System.Drawing.Color.Black
        Me.lblJYUSYO.Location = New System.Drawing.Point(101, 63)
        Me.lblJYUSYO.Name = "lblJYUSYO"
        Me.lblJYUSYO.Size = New System.Drawing.Size(448, 31)
        Me.lblJYUSYO.TabIndex = 10373
        Me.lblJYUSYO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYUBIN
        '
        Me.lblYUBIN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblYUBIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYUBIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYUBIN.ForeColor = System.Drawing.Color.Black
        Me.lblYUBIN.Location = New System.Drawing.Point(101, 33)
        Me.lblYUBIN.Name = "lblYUBIN"
        Me.lblYUBIN.Size = New System.Drawing.Size(92, 31)
        Me.lblYUBIN.TabIndex = 10374
        Me.lblYUBIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKAISYA_DATA
        '
        Me.pnlKAISYA_DATA.Controls.Add(Me.Label21)
        Me.pnlKAISYA_DATA.Controls.Add(Me.Label23)
        Me.pnlKAISYA_DATA.Controls.Add(Me.Label24)
        Me.pnlKAISYA_DATA.Controls.Add(Me.lblYUBIN)
        Me.pnlKAISYA_DATA.Controls.Add(Me.lblJYUSYO)
        Me.pnlKAISYA_DATA.Controls.Add(Me.cmbKAISYA)
        Me.pnlKAISYA_DATA.Controls.Add(Me.Label10)
        Me.pnlKAISYA_DATA.Location = New System.Drawing.Point(55, 244)
        Me.pnlKAISYA_DATA.Name = "pnlKAISYA_DATA"
        Me.pnlKAISYA_DATA.Size = New System.Drawing.Size(552, 95)
        Me.pnlKAISYA_DATA.TabIndex = 10376
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(0, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 31)
        Me.Label21.TabIndex = 10389
        Me.Label21.Text = "住　所"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(0, 33)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 31)
        Me.Label23.TabIndex = 10388
        Me.Label23.Text = "郵便番号"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(0, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(102, 34)
        Me.Label24.TabIndex = 10387
        Me.Label24.Text = "会社名"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gainsboro
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(101, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(448, 34)
        Me.Label10.TabIndex = 10386
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTANKA
        '
        Me.lblTANKA.AutoSize = True
        Me.lblTANKA.BackColor = System.Drawing.Color.Transparent
        Me.lblTANKA.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA.Location = New System.Drawing.Point(795, 74)
        Me.lblTANKA.Name = "lblTANKA"
        Me.lblTANKA.Size = New System.Drawing.Size(82, 18)
        Me.lblTANKA.TabIndex = 10377
        Me.lblTANKA.Text = "（１点10円）"
        Me.lblTANKA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMODE
        '
        Me.lblMODE.BackColor = System.Drawing.Color.Red
        Me.lblMODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMODE.ForeColor = System.Drawing.Color.White
        Me.lblMODE.Location = New System.Drawing.Point(453, 75)
        Me.lblMODE.Name = "lblMODE"
        Me.lblMODE.Size = New System.Drawing.Size(76, 31)
        Me.lblMODE.TabIndex = 10378
        Me.lblMODE.Text = "新規登録"
        Me.lblMODE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(55, 304)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 31)
        Me.Label17.TabIndex = 10367
        Me.Label17.Text = "住　所"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtJYUSYO
        '
        Me.txtJYUSYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJYUSYO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJYUSYO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtJYUSYO.Location = New System.Drawing.Point(156, 304)
        Me.txtJYUSYO.Name = "txtJYUSYO"
        Me.txtJYUSYO.Size = New System.Drawing.Size(448, 31)
        Me.txtJYUSYO.TabIndex = 10369
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.DimGray
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(848, 111)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1, 115)
        Me.Label15.TabIndex = 10380
        Me.Label15.Text = "cvc"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(819, 91)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 21)
        Me.Label19.TabIndex = 10379
        Me.Label19.Text = "GR"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGR1
        '
        Me.btnGR1.BackColor = System.Drawing.Color.SteelBlue
        Me.btnGR1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGR1.ForeColor = System.Drawing.Color.White
        Me.btnGR1.Location = New System.Drawing.Point(876, 110)
        Me.btnGR1.Name = "btnGR1"
        Me.btnGR1.Size = New System.Drawing.Size(31, 30)
        Me.btnGR1.TabIndex = 10381
        Me.btnGR1.Text = "0"
        Me.btnGR1.UseVisualStyleBackColor = False
        '
        'btnGR2
        '
        Me.btnGR2.BackColor = System.Drawing.Color.SteelBlue
        Me.btnGR2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGR2.ForeColor = System.Drawing.Color.White
        Me.btnGR2.Location = New System.Drawing.Point(876, 145)
        Me.btnGR2.Name = "btnGR2"
        Me.btnGR2.Size = New System.Drawing.Size(31, 30)
        Me.btnGR2.TabIndex = 10382
        Me.btnGR2.Text = "1"
        Me.btnGR2.UseVisualStyleBackColor = False
        '
        'btnGR3
        '
        Me.btnGR3.BackColor = System.Drawing.Color.SteelBlue
        Me.btnGR3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGR3.ForeColor = System.Drawing.Color.White
        Me.btnGR3.Location = New System.Drawing.Point(876, 180)
        Me.btnGR3.Name = "btnGR3"
        Me.btnGR3.Size = New System.Drawing.Size(31, 30)
        Me.btnGR3.TabIndex = 10383
        Me.btnGR3.Text = "2"
        Me.btnGR3.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(300, 76)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 31)
        Me.Label20.TabIndex = 10384
        Me.Label20.Text = "グループ"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGROUP
        '
        Me.lblGROUP.BackColor = System.Drawing.Color.Gainsboro
        Me.lblGROUP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGROUP.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGROUP.ForeColor = System.Drawing.Color.Black
        Me.lblGROUP.Location = New System.Drawing.Point(377, 76)
        Me.lblGROUP.Name = "lblGROUP"
        Me.lblGROUP.Size = New System.Drawing.Size(52, 31)
        Me.lblGROUP.TabIndex = 10385
        Me.lblGROUP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTANTO_DATA
        '
        Me.pnlTANTO_DATA.Controls.Add(Me.cmbTANTOU)
        Me.pnlTANTO_DATA.Controls.Add(Me.Label27)
        Me.pnlTANTO_DATA.Controls.Add(Me.Label30)
        Me.pnlTANTO_DATA.Location = New System.Drawing.Point(55, 344)
        Me.pnlTANTO_DATA.Name = "pnlTANTO_DATA"
        Me.pnlTANTO_DATA.Size = New System.Drawing.Size(552, 33)
        Me.pnlTANTO_DATA.TabIndex = 10390
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(102, 33)
        Me.Label27.TabIndex = 10387
        Me.Label27.Text = "所属 担当者"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Gainsboro
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(101, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(448, 33)
        Me.Label30.TabIndex = 10386
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPRINT_ON
        '
        Me.picPRINT_ON.Image = CType(resources.GetObject("picPRINT_ON.Image"), System.Drawing.Image)
        Me.picPRINT_ON.Location = New System.Drawing.Point(147, 0)
        Me.picPRINT_ON.Name = "picPRINT_ON"
        Me.picPRINT_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_ON.TabIndex = 10392
        Me.picPRINT_ON.TabStop = False
        Me.picPRINT_ON.Visible = False
        Me.picPRINT_ON.WaitOnLoad = True
        '
        'picPRINT_OFF
        '
        Me.picPRINT_OFF.Image = CType(resources.GetObject("picPRINT_OFF.Image"), System.Drawing.Image)
        Me.picPRINT_OFF.Location = New System.Drawing.Point(147, 0)
        Me.picPRINT_OFF.Name = "picPRINT_OFF"
        Me.picPRINT_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_OFF.TabIndex = 10391
        Me.picPRINT_OFF.TabStop = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(12, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 31)
        Me.Label28.TabIndex = 10395
        Me.Label28.Text = "報酬明細印字"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(195, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(250, 23)
        Me.Label25.TabIndex = 10396
        Me.Label25.Text = "チェック：印字する（全患者共通）"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKENSU
        '
        Me.lblKENSU.BackColor = System.Drawing.Color.Transparent
        Me.lblKENSU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU.ForeColor = System.Drawing.Color.Black
        Me.lblKENSU.Location = New System.Drawing.Point(146, 187)
        Me.lblKENSU.Name = "lblKENSU"
        Me.lblKENSU.Size = New System.Drawing.Size(31, 23)
        Me.lblKENSU.TabIndex = 10397
        Me.lblKENSU.Text = "1"
        Me.lblKENSU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(172, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 23)
        Me.Label26.TabIndex = 10398
        Me.Label26.Text = "件"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.picPRINT_ON)
        Me.Panel1.Controls.Add(Me.picPRINT_OFF)
        Me.Panel1.Location = New System.Drawing.Point(25, 398)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(495, 35)
        Me.Panel1.TabIndex = 10399
        Me.Panel1.Visible = False
        '
        'frm69自賠責請求先設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(928, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblKENSU)
        Me.Controls.Add(Me.pnlTANTO_DATA)
        Me.Controls.Add(Me.lblGROUP)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btnGR3)
        Me.Controls.Add(Me.btnGR2)
        Me.Controls.Add(Me.btnGR1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblMODE)
        Me.Controls.Add(Me.pnlKAISYA_DATA)
        Me.Controls.Add(Me.txtYUBIN)
        Me.Controls.Add(Me.txtJYUSYO)
        Me.Controls.Add(Me.txtKAISYA)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lvwICHIRAN)
        Me.Controls.Add(Me.btnTANTOU_MODE)
        Me.Controls.Add(Me.btnKAISYA_MODE)
        Me.Controls.Add(Me.txtBUNSYO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCHOZAI)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTANTOU)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.btnKOSIN)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblSIMEBI)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblKNAME)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblTANKA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm69自賠責請求先設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKAISYA_DATA.ResumeLayout(False)
        Me.pnlTANTO_DATA.ResumeLayout(False)
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnTANTOU_MODE As System.Windows.Forms.Button
    Friend WithEvents btnKAISYA_MODE As System.Windows.Forms.Button
    Friend WithEvents txtBUNSYO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCHOZAI As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTANTOU As System.Windows.Forms.TextBox
    Friend WithEvents txtKAISYA As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblKNAME As System.Windows.Forms.Label
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnKOSIN As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSIMEBI As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbTANTOU As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtYUBIN As System.Windows.Forms.TextBox
    Friend WithEvents cmbKAISYA As System.Windows.Forms.ComboBox
    Friend WithEvents lblJYUSYO As System.Windows.Forms.Label
    Friend WithEvents lblYUBIN As System.Windows.Forms.Label
    Friend WithEvents pnlKAISYA_DATA As System.Windows.Forms.Panel
    Friend WithEvents lblTANKA As System.Windows.Forms.Label
    Friend WithEvents lblMODE As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtJYUSYO As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnGR1 As System.Windows.Forms.Button
    Friend WithEvents btnGR2 As System.Windows.Forms.Button
    Friend WithEvents btnGR3 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblGROUP As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pnlTANTO_DATA As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents picPRINT_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picPRINT_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblKENSU As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
