Partial Class frm44点検精算_未収理由
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm44点検精算_未収理由))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblEIGYOU = New System.Windows.Forms.Label()
        Me.lblCHOZAI10 = New System.Windows.Forms.Label()
        Me.lblCHOZAI09 = New System.Windows.Forms.Label()
        Me.lblMAITTL1 = New System.Windows.Forms.Label()
        Me.lblCHOZAI08 = New System.Windows.Forms.Label()
        Me.lblCHOZAI01 = New System.Windows.Forms.Label()
        Me.lblCHOZAI07 = New System.Windows.Forms.Label()
        Me.lblCHOZAI06 = New System.Windows.Forms.Label()
        Me.lblCHOZAI02 = New System.Windows.Forms.Label()
        Me.lblCHOZAI05 = New System.Windows.Forms.Label()
        Me.lblCHOZAI03 = New System.Windows.Forms.Label()
        Me.lblCHOZAI04 = New System.Windows.Forms.Label()
        Me.lblMISKIN10 = New System.Windows.Forms.Label()
        Me.lblMISKIN09 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblMISKIN08 = New System.Windows.Forms.Label()
        Me.lblMISKIN01 = New System.Windows.Forms.Label()
        Me.lblMISKIN07 = New System.Windows.Forms.Label()
        Me.lblMISKIN06 = New System.Windows.Forms.Label()
        Me.lblMISKIN02 = New System.Windows.Forms.Label()
        Me.lblMISKIN05 = New System.Windows.Forms.Label()
        Me.lblMISKIN03 = New System.Windows.Forms.Label()
        Me.lblMISKIN04 = New System.Windows.Forms.Label()
        Me.lblMIRIYU10 = New System.Windows.Forms.Label()
        Me.lblMIRIYU09 = New System.Windows.Forms.Label()
        Me.lblMIRIYU08 = New System.Windows.Forms.Label()
        Me.lblMIRIYU07 = New System.Windows.Forms.Label()
        Me.lblMIRIYU06 = New System.Windows.Forms.Label()
        Me.lblMIRIYU05 = New System.Windows.Forms.Label()
        Me.lblMIRIYU04 = New System.Windows.Forms.Label()
        Me.lblMIRIYU03 = New System.Windows.Forms.Label()
        Me.lblMIRIYU02 = New System.Windows.Forms.Label()
        Me.lblMIRIYU01 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.lblMAITTL2 = New System.Windows.Forms.Label()
        Me.lblUKEBAN01 = New System.Windows.Forms.Label()
        Me.lblUKEBAN02 = New System.Windows.Forms.Label()
        Me.lblUKEBAN03 = New System.Windows.Forms.Label()
        Me.lblUKEBAN04 = New System.Windows.Forms.Label()
        Me.lblUKEBAN05 = New System.Windows.Forms.Label()
        Me.lblUKEBAN06 = New System.Windows.Forms.Label()
        Me.lblUKEBAN07 = New System.Windows.Forms.Label()
        Me.lblKANBAN10 = New System.Windows.Forms.Label()
        Me.lblUKEBAN08 = New System.Windows.Forms.Label()
        Me.lblKANBAN09 = New System.Windows.Forms.Label()
        Me.lblUKEBAN09 = New System.Windows.Forms.Label()
        Me.lblKANBAN08 = New System.Windows.Forms.Label()
        Me.lblUKEBAN10 = New System.Windows.Forms.Label()
        Me.lblKANBAN07 = New System.Windows.Forms.Label()
        Me.lblKANBAN06 = New System.Windows.Forms.Label()
        Me.lblKANBAN05 = New System.Windows.Forms.Label()
        Me.lblKANBAN04 = New System.Windows.Forms.Label()
        Me.lblKANBAN03 = New System.Windows.Forms.Label()
        Me.lblKANBAN02 = New System.Windows.Forms.Label()
        Me.lblKANBAN01 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblMAITTL3 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmbTODAY = New System.Windows.Forms.ComboBox()
        Me.cmbSETTEI = New System.Windows.Forms.ComboBox()
        Me.lblKANJYA01 = New System.Windows.Forms.Label()
        Me.lblKANJYA02 = New System.Windows.Forms.Label()
        Me.lblKANJYA03 = New System.Windows.Forms.Label()
        Me.lblKANJYA04 = New System.Windows.Forms.Label()
        Me.lblKANJYA05 = New System.Windows.Forms.Label()
        Me.lblKANJYA06 = New System.Windows.Forms.Label()
        Me.lblKANJYA07 = New System.Windows.Forms.Label()
        Me.lblKANJYA08 = New System.Windows.Forms.Label()
        Me.lblKANJYA09 = New System.Windows.Forms.Label()
        Me.lblKANJYA10 = New System.Windows.Forms.Label()
        Me.lblYOTEBI10 = New System.Windows.Forms.Label()
        Me.lblYOTEBI09 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblYOTEBI08 = New System.Windows.Forms.Label()
        Me.lblYOTEBI01 = New System.Windows.Forms.Label()
        Me.lblYOTEBI07 = New System.Windows.Forms.Label()
        Me.lblYOTEBI06 = New System.Windows.Forms.Label()
        Me.lblYOTEBI02 = New System.Windows.Forms.Label()
        Me.lblYOTEBI05 = New System.Windows.Forms.Label()
        Me.lblYOTEBI03 = New System.Windows.Forms.Label()
        Me.lblYOTEBI04 = New System.Windows.Forms.Label()
        Me.btnDOWN = New System.Windows.Forms.Button()
        Me.btnUP = New System.Windows.Forms.Button()
        Me.pnlUPDATE = New System.Windows.Forms.Panel()
        Me.txtUPD_YOTEBI = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbUPD_MIRIYU = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lblUPD_KANBAN = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblUPD_CHOZAI = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblUPD_MISKIN = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblUPD_UKEBAN = New System.Windows.Forms.Label()
        Me.lblUPD_KANJYA = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.lblPAGE = New System.Windows.Forms.Label()
        Me.btnEND = New System.Windows.Forms.Button()
        Me.btnCAN = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlUPDATE.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(607, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 28)
        Me.Label8.TabIndex = 4604
        Me.Label8.Text = "営業日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEIGYOU
        '
        Me.lblEIGYOU.BackColor = System.Drawing.Color.AliceBlue
        Me.lblEIGYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEIGYOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEIGYOU.Location = New System.Drawing.Point(670, 76)
        Me.lblEIGYOU.Name = "lblEIGYOU"
        Me.lblEIGYOU.Size = New System.Drawing.Size(147, 28)
        Me.lblEIGYOU.TabIndex = 4603
        Me.lblEIGYOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCHOZAI10
        '
        Me.lblCHOZAI10.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI10.Location = New System.Drawing.Point(0, 243)
        Me.lblCHOZAI10.Name = "lblCHOZAI10"
        Me.lblCHOZAI10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI10.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI10.TabIndex = 4516
        Me.lblCHOZAI10.Text = "1"
        Me.lblCHOZAI10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI09
        '
        Me.lblCHOZAI09.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI09.Location = New System.Drawing.Point(0, 216)
        Me.lblCHOZAI09.Name = "lblCHOZAI09"
        Me.lblCHOZAI09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI09.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI09.TabIndex = 4515
        Me.lblCHOZAI09.Text = "5"
        Me.lblCHOZAI09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAITTL1
        '
        Me.lblMAITTL1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL1.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL1.Location = New System.Drawing.Point(10, 119)
        Me.lblMAITTL1.Name = "lblMAITTL1"
        Me.lblMAITTL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL1.Size = New System.Drawing.Size(106, 20)
        Me.lblMAITTL1.TabIndex = 4507
        Me.lblMAITTL1.Text = "調剤日"
        Me.lblMAITTL1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCHOZAI08
        '
        Me.lblCHOZAI08.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI08.Location = New System.Drawing.Point(0, 189)
        Me.lblCHOZAI08.Name = "lblCHOZAI08"
        Me.lblCHOZAI08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI08.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI08.TabIndex = 4514
        Me.lblCHOZAI08.Text = "10"
        Me.lblCHOZAI08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI01
        '
        Me.lblCHOZAI01.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI01.Location = New System.Drawing.Point(0, 0)
        Me.lblCHOZAI01.Name = "lblCHOZAI01"
        Me.lblCHOZAI01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI01.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI01.TabIndex = 4506
        Me.lblCHOZAI01.Text = "9999/99/99"
        Me.lblCHOZAI01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI07
        '
        Me.lblCHOZAI07.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI07.Location = New System.Drawing.Point(0, 162)
        Me.lblCHOZAI07.Name = "lblCHOZAI07"
        Me.lblCHOZAI07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI07.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI07.TabIndex = 4513
        Me.lblCHOZAI07.Text = "50"
        Me.lblCHOZAI07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI06
        '
        Me.lblCHOZAI06.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI06.Location = New System.Drawing.Point(0, 135)
        Me.lblCHOZAI06.Name = "lblCHOZAI06"
        Me.lblCHOZAI06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI06.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI06.TabIndex = 4512
        Me.lblCHOZAI06.Text = "100"
        Me.lblCHOZAI06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI02
        '
        Me.lblCHOZAI02.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI02.Location = New System.Drawing.Point(0, 27)
        Me.lblCHOZAI02.Name = "lblCHOZAI02"
        Me.lblCHOZAI02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI02.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI02.TabIndex = 4508
        Me.lblCHOZAI02.Text = "5,000"
        Me.lblCHOZAI02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI05
        '
        Me.lblCHOZAI05.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI05.Location = New System.Drawing.Point(0, 108)
        Me.lblCHOZAI05.Name = "lblCHOZAI05"
        Me.lblCHOZAI05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI05.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI05.TabIndex = 4511
        Me.lblCHOZAI05.Text = "500"
        Me.lblCHOZAI05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI03
        '
        Me.lblCHOZAI03.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI03.Location = New System.Drawing.Point(0, 54)
        Me.lblCHOZAI03.Name = "lblCHOZAI03"
        Me.lblCHOZAI03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI03.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI03.TabIndex = 4509
        Me.lblCHOZAI03.Text = "2,000"
        Me.lblCHOZAI03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCHOZAI04
        '
        Me.lblCHOZAI04.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHOZAI04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCHOZAI04.Location = New System.Drawing.Point(0, 81)
        Me.lblCHOZAI04.Name = "lblCHOZAI04"
        Me.lblCHOZAI04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHOZAI04.Size = New System.Drawing.Size(106, 28)
        Me.lblCHOZAI04.TabIndex = 4510
        Me.lblCHOZAI04.Text = "1,000"
        Me.lblCHOZAI04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN10
        '
        Me.lblMISKIN10.BackColor = System.Drawing.Color.White
        Me.lblMISKIN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN10.Location = New System.Drawing.Point(410, 243)
        Me.lblMISKIN10.Name = "lblMISKIN10"
        Me.lblMISKIN10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN10.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN10.TabIndex = 4584
        Me.lblMISKIN10.Text = "1"
        Me.lblMISKIN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN09
        '
        Me.lblMISKIN09.BackColor = System.Drawing.Color.White
        Me.lblMISKIN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN09.Location = New System.Drawing.Point(410, 216)
        Me.lblMISKIN09.Name = "lblMISKIN09"
        Me.lblMISKIN09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN09.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN09.TabIndex = 4583
        Me.lblMISKIN09.Text = "5"
        Me.lblMISKIN09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(420, 119)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(85, 20)
        Me.Label23.TabIndex = 4575
        Me.Label23.Text = "未収金額"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMISKIN08
        '
        Me.lblMISKIN08.BackColor = System.Drawing.Color.White
        Me.lblMISKIN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN08.Location = New System.Drawing.Point(410, 189)
        Me.lblMISKIN08.Name = "lblMISKIN08"
        Me.lblMISKIN08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN08.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN08.TabIndex = 4582
        Me.lblMISKIN08.Text = "10"
        Me.lblMISKIN08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN01
        '
        Me.lblMISKIN01.BackColor = System.Drawing.Color.White
        Me.lblMISKIN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN01.Location = New System.Drawing.Point(410, 0)
        Me.lblMISKIN01.Name = "lblMISKIN01"
        Me.lblMISKIN01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN01.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN01.TabIndex = 4574
        Me.lblMISKIN01.Text = "10,000"
        Me.lblMISKIN01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN07
        '
        Me.lblMISKIN07.BackColor = System.Drawing.Color.White
        Me.lblMISKIN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN07.Location = New System.Drawing.Point(410, 162)
        Me.lblMISKIN07.Name = "lblMISKIN07"
        Me.lblMISKIN07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN07.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN07.TabIndex = 4581
        Me.lblMISKIN07.Text = "50"
        Me.lblMISKIN07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN06
        '
        Me.lblMISKIN06.BackColor = System.Drawing.Color.White
        Me.lblMISKIN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN06.Location = New System.Drawing.Point(410, 135)
        Me.lblMISKIN06.Name = "lblMISKIN06"
        Me.lblMISKIN06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN06.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN06.TabIndex = 4580
        Me.lblMISKIN06.Text = "100"
        Me.lblMISKIN06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN02
        '
        Me.lblMISKIN02.BackColor = System.Drawing.Color.White
        Me.lblMISKIN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN02.Location = New System.Drawing.Point(410, 27)
        Me.lblMISKIN02.Name = "lblMISKIN02"
        Me.lblMISKIN02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN02.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN02.TabIndex = 4576
        Me.lblMISKIN02.Text = "5,000"
        Me.lblMISKIN02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN05
        '
        Me.lblMISKIN05.BackColor = System.Drawing.Color.White
        Me.lblMISKIN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN05.Location = New System.Drawing.Point(410, 108)
        Me.lblMISKIN05.Name = "lblMISKIN05"
        Me.lblMISKIN05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN05.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN05.TabIndex = 4579
        Me.lblMISKIN05.Text = "500"
        Me.lblMISKIN05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN03
        '
        Me.lblMISKIN03.BackColor = System.Drawing.Color.White
        Me.lblMISKIN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN03.Location = New System.Drawing.Point(410, 54)
        Me.lblMISKIN03.Name = "lblMISKIN03"
        Me.lblMISKIN03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN03.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN03.TabIndex = 4577
        Me.lblMISKIN03.Text = "2,000"
        Me.lblMISKIN03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISKIN04
        '
        Me.lblMISKIN04.BackColor = System.Drawing.Color.White
        Me.lblMISKIN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISKIN04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMISKIN04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISKIN04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMISKIN04.Location = New System.Drawing.Point(410, 81)
        Me.lblMISKIN04.Name = "lblMISKIN04"
        Me.lblMISKIN04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMISKIN04.Size = New System.Drawing.Size(85, 28)
        Me.lblMISKIN04.TabIndex = 4578
        Me.lblMISKIN04.Text = "1,000"
        Me.lblMISKIN04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMIRIYU10
        '
        Me.lblMIRIYU10.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU10.Location = New System.Drawing.Point(494, 243)
        Me.lblMIRIYU10.Name = "lblMIRIYU10"
        Me.lblMIRIYU10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU10.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU10.TabIndex = 4573
        Me.lblMIRIYU10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU09
        '
        Me.lblMIRIYU09.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU09.Location = New System.Drawing.Point(494, 216)
        Me.lblMIRIYU09.Name = "lblMIRIYU09"
        Me.lblMIRIYU09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU09.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU09.TabIndex = 4572
        Me.lblMIRIYU09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU08
        '
        Me.lblMIRIYU08.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU08.Location = New System.Drawing.Point(494, 189)
        Me.lblMIRIYU08.Name = "lblMIRIYU08"
        Me.lblMIRIYU08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU08.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU08.TabIndex = 4571
        Me.lblMIRIYU08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU07
        '
        Me.lblMIRIYU07.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU07.Location = New System.Drawing.Point(494, 162)
        Me.lblMIRIYU07.Name = "lblMIRIYU07"
        Me.lblMIRIYU07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU07.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU07.TabIndex = 4570
        Me.lblMIRIYU07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU06
        '
        Me.lblMIRIYU06.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU06.Location = New System.Drawing.Point(494, 135)
        Me.lblMIRIYU06.Name = "lblMIRIYU06"
        Me.lblMIRIYU06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU06.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU06.TabIndex = 4569
        Me.lblMIRIYU06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU05
        '
        Me.lblMIRIYU05.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU05.Location = New System.Drawing.Point(494, 108)
        Me.lblMIRIYU05.Name = "lblMIRIYU05"
        Me.lblMIRIYU05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU05.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU05.TabIndex = 4568
        Me.lblMIRIYU05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU04
        '
        Me.lblMIRIYU04.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU04.Location = New System.Drawing.Point(494, 81)
        Me.lblMIRIYU04.Name = "lblMIRIYU04"
        Me.lblMIRIYU04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU04.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU04.TabIndex = 4567
        Me.lblMIRIYU04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU03
        '
        Me.lblMIRIYU03.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU03.Location = New System.Drawing.Point(494, 54)
        Me.lblMIRIYU03.Name = "lblMIRIYU03"
        Me.lblMIRIYU03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU03.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU03.TabIndex = 4566
        Me.lblMIRIYU03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU02
        '
        Me.lblMIRIYU02.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU02.Location = New System.Drawing.Point(494, 27)
        Me.lblMIRIYU02.Name = "lblMIRIYU02"
        Me.lblMIRIYU02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU02.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU02.TabIndex = 4565
        Me.lblMIRIYU02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIRIYU01
        '
        Me.lblMIRIYU01.BackColor = System.Drawing.Color.White
        Me.lblMIRIYU01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIRIYU01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIRIYU01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIRIYU01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMIRIYU01.Location = New System.Drawing.Point(494, 0)
        Me.lblMIRIYU01.Name = "lblMIRIYU01"
        Me.lblMIRIYU01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIRIYU01.Size = New System.Drawing.Size(361, 28)
        Me.lblMIRIYU01.TabIndex = 4563
        Me.lblMIRIYU01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(504, 119)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(361, 20)
        Me.Label19.TabIndex = 4564
        Me.Label19.Text = "未収理由"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(985, 50)
        Me.Panel3.TabIndex = 4546
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(935, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10222
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(207, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "レジ未収理由設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(29, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(354, 28)
        Me.Label5.TabIndex = 4545
        Me.Label5.Text = "未収金の未収理由を設定してください。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.BackgroundImage = CType(resources.GetObject("btnKAKUTEI.BackgroundImage"), System.Drawing.Image)
        Me.btnKAKUTEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKAKUTEI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(704, 480)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 4544
        Me.btnKAKUTEI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(835, 478)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4503
        Me.btnCANCEL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'lblMAITTL2
        '
        Me.lblMAITTL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL2.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL2.Location = New System.Drawing.Point(115, 119)
        Me.lblMAITTL2.Name = "lblMAITTL2"
        Me.lblMAITTL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL2.Size = New System.Drawing.Size(66, 20)
        Me.lblMAITTL2.TabIndex = 4534
        Me.lblMAITTL2.Text = "受付番号"
        Me.lblMAITTL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUKEBAN01
        '
        Me.lblUKEBAN01.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN01.Location = New System.Drawing.Point(105, 0)
        Me.lblUKEBAN01.Name = "lblUKEBAN01"
        Me.lblUKEBAN01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN01.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN01.TabIndex = 4533
        Me.lblUKEBAN01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN02
        '
        Me.lblUKEBAN02.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN02.Location = New System.Drawing.Point(105, 27)
        Me.lblUKEBAN02.Name = "lblUKEBAN02"
        Me.lblUKEBAN02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN02.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN02.TabIndex = 4535
        Me.lblUKEBAN02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN03
        '
        Me.lblUKEBAN03.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN03.Location = New System.Drawing.Point(105, 54)
        Me.lblUKEBAN03.Name = "lblUKEBAN03"
        Me.lblUKEBAN03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN03.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN03.TabIndex = 4536
        Me.lblUKEBAN03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN04
        '
        Me.lblUKEBAN04.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN04.Location = New System.Drawing.Point(105, 81)
        Me.lblUKEBAN04.Name = "lblUKEBAN04"
        Me.lblUKEBAN04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN04.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN04.TabIndex = 4537
        Me.lblUKEBAN04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN05
        '
        Me.lblUKEBAN05.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN05.Location = New System.Drawing.Point(105, 108)
        Me.lblUKEBAN05.Name = "lblUKEBAN05"
        Me.lblUKEBAN05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN05.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN05.TabIndex = 4538
        Me.lblUKEBAN05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN06
        '
        Me.lblUKEBAN06.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN06.Location = New System.Drawing.Point(105, 135)
        Me.lblUKEBAN06.Name = "lblUKEBAN06"
        Me.lblUKEBAN06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN06.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN06.TabIndex = 4539
        Me.lblUKEBAN06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN07
        '
        Me.lblUKEBAN07.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN07.Location = New System.Drawing.Point(105, 162)
        Me.lblUKEBAN07.Name = "lblUKEBAN07"
        Me.lblUKEBAN07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN07.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN07.TabIndex = 4540
        Me.lblUKEBAN07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN10
        '
        Me.lblKANBAN10.BackColor = System.Drawing.Color.White
        Me.lblKANBAN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN10.Location = New System.Drawing.Point(170, 243)
        Me.lblKANBAN10.Name = "lblKANBAN10"
        Me.lblKANBAN10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN10.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN10.TabIndex = 4528
        Me.lblKANBAN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN08
        '
        Me.lblUKEBAN08.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN08.Location = New System.Drawing.Point(105, 189)
        Me.lblUKEBAN08.Name = "lblUKEBAN08"
        Me.lblUKEBAN08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN08.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN08.TabIndex = 4541
        Me.lblUKEBAN08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN09
        '
        Me.lblKANBAN09.BackColor = System.Drawing.Color.White
        Me.lblKANBAN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN09.Location = New System.Drawing.Point(170, 216)
        Me.lblKANBAN09.Name = "lblKANBAN09"
        Me.lblKANBAN09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN09.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN09.TabIndex = 4527
        Me.lblKANBAN09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN09
        '
        Me.lblUKEBAN09.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN09.Location = New System.Drawing.Point(105, 216)
        Me.lblUKEBAN09.Name = "lblUKEBAN09"
        Me.lblUKEBAN09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN09.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN09.TabIndex = 4542
        Me.lblUKEBAN09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN08
        '
        Me.lblKANBAN08.BackColor = System.Drawing.Color.White
        Me.lblKANBAN08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN08.Location = New System.Drawing.Point(170, 189)
        Me.lblKANBAN08.Name = "lblKANBAN08"
        Me.lblKANBAN08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN08.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN08.TabIndex = 4526
        Me.lblKANBAN08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEBAN10
        '
        Me.lblUKEBAN10.BackColor = System.Drawing.Color.White
        Me.lblUKEBAN10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEBAN10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUKEBAN10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEBAN10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUKEBAN10.Location = New System.Drawing.Point(105, 243)
        Me.lblUKEBAN10.Name = "lblUKEBAN10"
        Me.lblUKEBAN10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUKEBAN10.Size = New System.Drawing.Size(66, 28)
        Me.lblUKEBAN10.TabIndex = 4543
        Me.lblUKEBAN10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN07
        '
        Me.lblKANBAN07.BackColor = System.Drawing.Color.White
        Me.lblKANBAN07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN07.Location = New System.Drawing.Point(170, 162)
        Me.lblKANBAN07.Name = "lblKANBAN07"
        Me.lblKANBAN07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN07.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN07.TabIndex = 4525
        Me.lblKANBAN07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN06
        '
        Me.lblKANBAN06.BackColor = System.Drawing.Color.White
        Me.lblKANBAN06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN06.Location = New System.Drawing.Point(170, 135)
        Me.lblKANBAN06.Name = "lblKANBAN06"
        Me.lblKANBAN06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN06.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN06.TabIndex = 4524
        Me.lblKANBAN06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN05
        '
        Me.lblKANBAN05.BackColor = System.Drawing.Color.White
        Me.lblKANBAN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN05.Location = New System.Drawing.Point(170, 108)
        Me.lblKANBAN05.Name = "lblKANBAN05"
        Me.lblKANBAN05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN05.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN05.TabIndex = 4523
        Me.lblKANBAN05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN04
        '
        Me.lblKANBAN04.BackColor = System.Drawing.Color.White
        Me.lblKANBAN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN04.Location = New System.Drawing.Point(170, 81)
        Me.lblKANBAN04.Name = "lblKANBAN04"
        Me.lblKANBAN04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN04.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN04.TabIndex = 4522
        Me.lblKANBAN04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN03
        '
        Me.lblKANBAN03.BackColor = System.Drawing.Color.White
        Me.lblKANBAN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN03.Location = New System.Drawing.Point(170, 54)
        Me.lblKANBAN03.Name = "lblKANBAN03"
        Me.lblKANBAN03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN03.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN03.TabIndex = 4521
        Me.lblKANBAN03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN02
        '
        Me.lblKANBAN02.BackColor = System.Drawing.Color.White
        Me.lblKANBAN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN02.Location = New System.Drawing.Point(170, 27)
        Me.lblKANBAN02.Name = "lblKANBAN02"
        Me.lblKANBAN02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN02.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN02.TabIndex = 4520
        Me.lblKANBAN02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANBAN01
        '
        Me.lblKANBAN01.BackColor = System.Drawing.Color.White
        Me.lblKANBAN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANBAN01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANBAN01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBAN01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANBAN01.Location = New System.Drawing.Point(170, 0)
        Me.lblKANBAN01.Name = "lblKANBAN01"
        Me.lblKANBAN01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANBAN01.Size = New System.Drawing.Size(88, 28)
        Me.lblKANBAN01.TabIndex = 4518
        Me.lblKANBAN01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(267, 119)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(154, 20)
        Me.Label44.TabIndex = 4519
        Me.Label44.Text = "患者氏名"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMAITTL3
        '
        Me.lblMAITTL3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMAITTL3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMAITTL3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMAITTL3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMAITTL3.ForeColor = System.Drawing.Color.Black
        Me.lblMAITTL3.Location = New System.Drawing.Point(180, 119)
        Me.lblMAITTL3.Name = "lblMAITTL3"
        Me.lblMAITTL3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMAITTL3.Size = New System.Drawing.Size(88, 20)
        Me.lblMAITTL3.TabIndex = 4517
        Me.lblMAITTL3.Text = "患者番号"
        Me.lblMAITTL3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(983, 30)
        Me.StatusStrip1.TabIndex = 4617
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTODAY
        '
        Me.cmbTODAY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTODAY.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTODAY.FormattingEnabled = True
        Me.cmbTODAY.Location = New System.Drawing.Point(404, 76)
        Me.cmbTODAY.Name = "cmbTODAY"
        Me.cmbTODAY.Size = New System.Drawing.Size(80, 28)
        Me.cmbTODAY.TabIndex = 4618
        '
        'cmbSETTEI
        '
        Me.cmbSETTEI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSETTEI.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSETTEI.FormattingEnabled = True
        Me.cmbSETTEI.Location = New System.Drawing.Point(489, 76)
        Me.cmbSETTEI.Name = "cmbSETTEI"
        Me.cmbSETTEI.Size = New System.Drawing.Size(80, 28)
        Me.cmbSETTEI.TabIndex = 4619
        '
        'lblKANJYA01
        '
        Me.lblKANJYA01.BackColor = System.Drawing.Color.White
        Me.lblKANJYA01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA01.Location = New System.Drawing.Point(257, 0)
        Me.lblKANJYA01.Name = "lblKANJYA01"
        Me.lblKANJYA01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA01.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA01.TabIndex = 4620
        Me.lblKANJYA01.Text = "12345678"
        Me.lblKANJYA01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA02
        '
        Me.lblKANJYA02.BackColor = System.Drawing.Color.White
        Me.lblKANJYA02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA02.Location = New System.Drawing.Point(257, 27)
        Me.lblKANJYA02.Name = "lblKANJYA02"
        Me.lblKANJYA02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA02.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA02.TabIndex = 4621
        Me.lblKANJYA02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA03
        '
        Me.lblKANJYA03.BackColor = System.Drawing.Color.White
        Me.lblKANJYA03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA03.Location = New System.Drawing.Point(257, 54)
        Me.lblKANJYA03.Name = "lblKANJYA03"
        Me.lblKANJYA03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA03.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA03.TabIndex = 4622
        Me.lblKANJYA03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA04
        '
        Me.lblKANJYA04.BackColor = System.Drawing.Color.White
        Me.lblKANJYA04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA04.Location = New System.Drawing.Point(257, 81)
        Me.lblKANJYA04.Name = "lblKANJYA04"
        Me.lblKANJYA04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA04.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA04.TabIndex = 4623
        Me.lblKANJYA04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA05
        '
        Me.lblKANJYA05.BackColor = System.Drawing.Color.White
        Me.lblKANJYA05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA05.Location = New System.Drawing.Point(257, 108)
        Me.lblKANJYA05.Name = "lblKANJYA05"
        Me.lblKANJYA05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA05.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA05.TabIndex = 4624
        Me.lblKANJYA05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA06
        '
        Me.lblKANJYA06.BackColor = System.Drawing.Color.White
        Me.lblKANJYA06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA06.Location = New System.Drawing.Point(257, 135)
        Me.lblKANJYA06.Name = "lblKANJYA06"
        Me.lblKANJYA06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA06.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA06.TabIndex = 4625
        Me.lblKANJYA06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA07
        '
        Me.lblKANJYA07.BackColor = System.Drawing.Color.White
        Me.lblKANJYA07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA07.Location = New System.Drawing.Point(257, 162)
        Me.lblKANJYA07.Name = "lblKANJYA07"
        Me.lblKANJYA07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA07.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA07.TabIndex = 4626
        Me.lblKANJYA07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA08
        '
        Me.lblKANJYA08.BackColor = System.Drawing.Color.White
        Me.lblKANJYA08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA08.Location = New System.Drawing.Point(257, 189)
        Me.lblKANJYA08.Name = "lblKANJYA08"
        Me.lblKANJYA08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA08.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA08.TabIndex = 4627
        Me.lblKANJYA08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA09
        '
        Me.lblKANJYA09.BackColor = System.Drawing.Color.White
        Me.lblKANJYA09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA09.Location = New System.Drawing.Point(257, 216)
        Me.lblKANJYA09.Name = "lblKANJYA09"
        Me.lblKANJYA09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA09.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA09.TabIndex = 4628
        Me.lblKANJYA09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANJYA10
        '
        Me.lblKANJYA10.BackColor = System.Drawing.Color.White
        Me.lblKANJYA10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKANJYA10.Location = New System.Drawing.Point(257, 243)
        Me.lblKANJYA10.Name = "lblKANJYA10"
        Me.lblKANJYA10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA10.Size = New System.Drawing.Size(154, 28)
        Me.lblKANJYA10.TabIndex = 4629
        Me.lblKANJYA10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI10
        '
        Me.lblYOTEBI10.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI10.Location = New System.Drawing.Point(854, 243)
        Me.lblYOTEBI10.Name = "lblYOTEBI10"
        Me.lblYOTEBI10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI10.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI10.TabIndex = 4640
        Me.lblYOTEBI10.Text = "9999/99/99"
        Me.lblYOTEBI10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI09
        '
        Me.lblYOTEBI09.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI09.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI09.Location = New System.Drawing.Point(854, 216)
        Me.lblYOTEBI09.Name = "lblYOTEBI09"
        Me.lblYOTEBI09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI09.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI09.TabIndex = 4639
        Me.lblYOTEBI09.Text = "9999/99/99"
        Me.lblYOTEBI09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(864, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(106, 20)
        Me.Label16.TabIndex = 4631
        Me.Label16.Text = "入金予定日"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYOTEBI08
        '
        Me.lblYOTEBI08.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI08.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI08.Location = New System.Drawing.Point(854, 189)
        Me.lblYOTEBI08.Name = "lblYOTEBI08"
        Me.lblYOTEBI08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI08.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI08.TabIndex = 4638
        Me.lblYOTEBI08.Text = "9999/99/99"
        Me.lblYOTEBI08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI01
        '
        Me.lblYOTEBI01.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI01.Location = New System.Drawing.Point(854, 0)
        Me.lblYOTEBI01.Name = "lblYOTEBI01"
        Me.lblYOTEBI01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI01.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI01.TabIndex = 4630
        Me.lblYOTEBI01.Text = "9999/99/99"
        Me.lblYOTEBI01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI07
        '
        Me.lblYOTEBI07.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI07.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI07.Location = New System.Drawing.Point(854, 162)
        Me.lblYOTEBI07.Name = "lblYOTEBI07"
        Me.lblYOTEBI07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI07.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI07.TabIndex = 4637
        Me.lblYOTEBI07.Text = "9999/99/99"
        Me.lblYOTEBI07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI06
        '
        Me.lblYOTEBI06.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI06.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI06.Location = New System.Drawing.Point(854, 135)
        Me.lblYOTEBI06.Name = "lblYOTEBI06"
        Me.lblYOTEBI06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI06.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI06.TabIndex = 4636
        Me.lblYOTEBI06.Text = "9999/99/99"
        Me.lblYOTEBI06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI02
        '
        Me.lblYOTEBI02.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI02.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI02.Location = New System.Drawing.Point(854, 27)
        Me.lblYOTEBI02.Name = "lblYOTEBI02"
        Me.lblYOTEBI02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI02.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI02.TabIndex = 4632
        Me.lblYOTEBI02.Text = "9999/99/99"
        Me.lblYOTEBI02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI05
        '
        Me.lblYOTEBI05.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI05.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI05.Location = New System.Drawing.Point(854, 108)
        Me.lblYOTEBI05.Name = "lblYOTEBI05"
        Me.lblYOTEBI05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI05.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI05.TabIndex = 4635
        Me.lblYOTEBI05.Text = "9999/99/99"
        Me.lblYOTEBI05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI03
        '
        Me.lblYOTEBI03.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI03.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI03.Location = New System.Drawing.Point(854, 54)
        Me.lblYOTEBI03.Name = "lblYOTEBI03"
        Me.lblYOTEBI03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI03.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI03.TabIndex = 4633
        Me.lblYOTEBI03.Text = "9999/99/99"
        Me.lblYOTEBI03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOTEBI04
        '
        Me.lblYOTEBI04.BackColor = System.Drawing.Color.White
        Me.lblYOTEBI04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYOTEBI04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYOTEBI04.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOTEBI04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYOTEBI04.Location = New System.Drawing.Point(854, 81)
        Me.lblYOTEBI04.Name = "lblYOTEBI04"
        Me.lblYOTEBI04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYOTEBI04.Size = New System.Drawing.Size(106, 28)
        Me.lblYOTEBI04.TabIndex = 4634
        Me.lblYOTEBI04.Text = "9999/99/99"
        Me.lblYOTEBI04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDOWN
        '
        Me.btnDOWN.BackColor = System.Drawing.Color.YellowGreen
        Me.btnDOWN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN.Location = New System.Drawing.Point(887, 417)
        Me.btnDOWN.Name = "btnDOWN"
        Me.btnDOWN.Size = New System.Drawing.Size(68, 40)
        Me.btnDOWN.TabIndex = 10164
        Me.btnDOWN.Text = "次頁"
        Me.btnDOWN.UseVisualStyleBackColor = False
        '
        'btnUP
        '
        Me.btnUP.BackColor = System.Drawing.Color.YellowGreen
        Me.btnUP.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP.Location = New System.Drawing.Point(814, 417)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(68, 40)
        Me.btnUP.TabIndex = 10163
        Me.btnUP.Text = "前頁"
        Me.btnUP.UseVisualStyleBackColor = False
        '
        'pnlUPDATE
        '
        Me.pnlUPDATE.Controls.Add(Me.Label1)
        Me.pnlUPDATE.Controls.Add(Me.txtUPD_YOTEBI)
        Me.pnlUPDATE.Controls.Add(Me.Label32)
        Me.pnlUPDATE.Controls.Add(Me.cmbUPD_MIRIYU)
        Me.pnlUPDATE.Controls.Add(Me.Label63)
        Me.pnlUPDATE.Controls.Add(Me.lblUPD_KANBAN)
        Me.pnlUPDATE.Controls.Add(Me.Label53)
        Me.pnlUPDATE.Controls.Add(Me.lblUPD_CHOZAI)
        Me.pnlUPDATE.Controls.Add(Me.Label55)
        Me.pnlUPDATE.Controls.Add(Me.lblUPD_MISKIN)
        Me.pnlUPDATE.Controls.Add(Me.Label57)
        Me.pnlUPDATE.Controls.Add(Me.lblUPD_UKEBAN)
        Me.pnlUPDATE.Controls.Add(Me.lblUPD_KANJYA)
        Me.pnlUPDATE.Controls.Add(Me.Label60)
        Me.pnlUPDATE.Controls.Add(Me.Label61)
        Me.pnlUPDATE.Location = New System.Drawing.Point(10, 437)
        Me.pnlUPDATE.Name = "pnlUPDATE"
        Me.pnlUPDATE.Size = New System.Drawing.Size(677, 120)
        Me.pnlUPDATE.TabIndex = 10165
        '
        'txtUPD_YOTEBI
        '
        Me.txtUPD_YOTEBI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUPD_YOTEBI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUPD_YOTEBI.Location = New System.Drawing.Point(80, 86)
        Me.txtUPD_YOTEBI.Name = "txtUPD_YOTEBI"
        Me.txtUPD_YOTEBI.Size = New System.Drawing.Size(106, 25)
        Me.txtUPD_YOTEBI.TabIndex = 4636
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(0, 86)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(81, 25)
        Me.Label32.TabIndex = 4635
        Me.Label32.Text = "入金予定日"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbUPD_MIRIYU
        '
        Me.cmbUPD_MIRIYU.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbUPD_MIRIYU.FormattingEnabled = True
        Me.cmbUPD_MIRIYU.Location = New System.Drawing.Point(80, 54)
        Me.cmbUPD_MIRIYU.Name = "cmbUPD_MIRIYU"
        Me.cmbUPD_MIRIYU.Size = New System.Drawing.Size(589, 28)
        Me.cmbUPD_MIRIYU.TabIndex = 4634
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(0, 54)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(81, 28)
        Me.Label63.TabIndex = 4632
        Me.Label63.Text = "未収理由"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPD_KANBAN
        '
        Me.lblUPD_KANBAN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblUPD_KANBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPD_KANBAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPD_KANBAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPD_KANBAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPD_KANBAN.Location = New System.Drawing.Point(170, 21)
        Me.lblUPD_KANBAN.Name = "lblUPD_KANBAN"
        Me.lblUPD_KANBAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPD_KANBAN.Size = New System.Drawing.Size(88, 28)
        Me.lblUPD_KANBAN.TabIndex = 4630
        Me.lblUPD_KANBAN.Text = "12345678"
        Me.lblUPD_KANBAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(0, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(106, 20)
        Me.Label53.TabIndex = 4622
        Me.Label53.Text = "調剤日"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPD_CHOZAI
        '
        Me.lblUPD_CHOZAI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblUPD_CHOZAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPD_CHOZAI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPD_CHOZAI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPD_CHOZAI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPD_CHOZAI.Location = New System.Drawing.Point(0, 21)
        Me.lblUPD_CHOZAI.Name = "lblUPD_CHOZAI"
        Me.lblUPD_CHOZAI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPD_CHOZAI.Size = New System.Drawing.Size(106, 28)
        Me.lblUPD_CHOZAI.TabIndex = 4621
        Me.lblUPD_CHOZAI.Text = "9999/99/99"
        Me.lblUPD_CHOZAI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(410, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(85, 20)
        Me.Label55.TabIndex = 4629
        Me.Label55.Text = "未収金額"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPD_MISKIN
        '
        Me.lblUPD_MISKIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblUPD_MISKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPD_MISKIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPD_MISKIN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPD_MISKIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPD_MISKIN.Location = New System.Drawing.Point(410, 21)
        Me.lblUPD_MISKIN.Name = "lblUPD_MISKIN"
        Me.lblUPD_MISKIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPD_MISKIN.Size = New System.Drawing.Size(85, 28)
        Me.lblUPD_MISKIN.TabIndex = 4628
        Me.lblUPD_MISKIN.Text = "10,000"
        Me.lblUPD_MISKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(105, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(66, 20)
        Me.Label57.TabIndex = 4627
        Me.Label57.Text = "受付番号"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPD_UKEBAN
        '
        Me.lblUPD_UKEBAN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblUPD_UKEBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPD_UKEBAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPD_UKEBAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPD_UKEBAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPD_UKEBAN.Location = New System.Drawing.Point(105, 21)
        Me.lblUPD_UKEBAN.Name = "lblUPD_UKEBAN"
        Me.lblUPD_UKEBAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPD_UKEBAN.Size = New System.Drawing.Size(66, 28)
        Me.lblUPD_UKEBAN.TabIndex = 4626
        Me.lblUPD_UKEBAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUPD_KANJYA
        '
        Me.lblUPD_KANJYA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblUPD_KANJYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPD_KANJYA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPD_KANJYA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPD_KANJYA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPD_KANJYA.Location = New System.Drawing.Point(257, 21)
        Me.lblUPD_KANJYA.Name = "lblUPD_KANJYA"
        Me.lblUPD_KANJYA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPD_KANJYA.Size = New System.Drawing.Size(154, 28)
        Me.lblUPD_KANJYA.TabIndex = 4624
        Me.lblUPD_KANJYA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(257, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(154, 20)
        Me.Label60.TabIndex = 4625
        Me.Label60.Text = "患者氏名"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(170, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(88, 20)
        Me.Label61.TabIndex = 4623
        Me.Label61.Text = "患者番号"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.lblYOTEBI10)
        Me.Panel2.Controls.Add(Me.lblYOTEBI09)
        Me.Panel2.Controls.Add(Me.lblYOTEBI08)
        Me.Panel2.Controls.Add(Me.lblYOTEBI01)
        Me.Panel2.Controls.Add(Me.lblYOTEBI07)
        Me.Panel2.Controls.Add(Me.lblYOTEBI06)
        Me.Panel2.Controls.Add(Me.lblYOTEBI02)
        Me.Panel2.Controls.Add(Me.lblYOTEBI05)
        Me.Panel2.Controls.Add(Me.lblYOTEBI03)
        Me.Panel2.Controls.Add(Me.lblYOTEBI04)
        Me.Panel2.Controls.Add(Me.lblKANJYA01)
        Me.Panel2.Controls.Add(Me.lblKANJYA02)
        Me.Panel2.Controls.Add(Me.lblKANJYA03)
        Me.Panel2.Controls.Add(Me.lblKANJYA04)
        Me.Panel2.Controls.Add(Me.lblKANJYA05)
        Me.Panel2.Controls.Add(Me.lblKANJYA06)
        Me.Panel2.Controls.Add(Me.lblKANJYA07)
        Me.Panel2.Controls.Add(Me.lblKANJYA08)
        Me.Panel2.Controls.Add(Me.lblKANJYA09)
        Me.Panel2.Controls.Add(Me.lblKANJYA10)
        Me.Panel2.Controls.Add(Me.lblCHOZAI10)
        Me.Panel2.Controls.Add(Me.lblCHOZAI09)
        Me.Panel2.Controls.Add(Me.lblCHOZAI08)
        Me.Panel2.Controls.Add(Me.lblCHOZAI01)
        Me.Panel2.Controls.Add(Me.lblCHOZAI07)
        Me.Panel2.Controls.Add(Me.lblCHOZAI06)
        Me.Panel2.Controls.Add(Me.lblCHOZAI02)
        Me.Panel2.Controls.Add(Me.lblCHOZAI05)
        Me.Panel2.Controls.Add(Me.lblCHOZAI03)
        Me.Panel2.Controls.Add(Me.lblCHOZAI04)
        Me.Panel2.Controls.Add(Me.lblMISKIN10)
        Me.Panel2.Controls.Add(Me.lblMISKIN09)
        Me.Panel2.Controls.Add(Me.lblMISKIN08)
        Me.Panel2.Controls.Add(Me.lblMISKIN01)
        Me.Panel2.Controls.Add(Me.lblMISKIN07)
        Me.Panel2.Controls.Add(Me.lblMISKIN06)
        Me.Panel2.Controls.Add(Me.lblMISKIN02)
        Me.Panel2.Controls.Add(Me.lblMISKIN05)
        Me.Panel2.Controls.Add(Me.lblMISKIN03)
        Me.Panel2.Controls.Add(Me.lblMISKIN04)
        Me.Panel2.Controls.Add(Me.lblMIRIYU10)
        Me.Panel2.Controls.Add(Me.lblMIRIYU09)
        Me.Panel2.Controls.Add(Me.lblMIRIYU08)
        Me.Panel2.Controls.Add(Me.lblMIRIYU07)
        Me.Panel2.Controls.Add(Me.lblMIRIYU06)
        Me.Panel2.Controls.Add(Me.lblMIRIYU05)
        Me.Panel2.Controls.Add(Me.lblMIRIYU04)
        Me.Panel2.Controls.Add(Me.lblMIRIYU03)
        Me.Panel2.Controls.Add(Me.lblMIRIYU02)
        Me.Panel2.Controls.Add(Me.lblMIRIYU01)
        Me.Panel2.Controls.Add(Me.lblUKEBAN01)
        Me.Panel2.Controls.Add(Me.lblUKEBAN02)
        Me.Panel2.Controls.Add(Me.lblUKEBAN03)
        Me.Panel2.Controls.Add(Me.lblUKEBAN04)
        Me.Panel2.Controls.Add(Me.lblUKEBAN05)
        Me.Panel2.Controls.Add(Me.lblUKEBAN06)
        Me.Panel2.Controls.Add(Me.lblUKEBAN07)
        Me.Panel2.Controls.Add(Me.lblKANBAN10)
        Me.Panel2.Controls.Add(Me.lblUKEBAN08)
        Me.Panel2.Controls.Add(Me.lblKANBAN09)
        Me.Panel2.Controls.Add(Me.lblUKEBAN09)
        Me.Panel2.Controls.Add(Me.lblKANBAN08)
        Me.Panel2.Controls.Add(Me.lblUKEBAN10)
        Me.Panel2.Controls.Add(Me.lblKANBAN07)
        Me.Panel2.Controls.Add(Me.lblKANBAN06)
        Me.Panel2.Controls.Add(Me.lblKANBAN05)
        Me.Panel2.Controls.Add(Me.lblKANBAN04)
        Me.Panel2.Controls.Add(Me.lblKANBAN03)
        Me.Panel2.Controls.Add(Me.lblKANBAN02)
        Me.Panel2.Controls.Add(Me.lblKANBAN01)
        Me.Panel2.Location = New System.Drawing.Point(10, 140)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(960, 271)
        Me.Panel2.TabIndex = 10166
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(851, 563)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(89, 18)
        Me.btnFOCUS.TabIndex = 10167
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'lblPAGE
        '
        Me.lblPAGE.AutoSize = True
        Me.lblPAGE.BackColor = System.Drawing.Color.Transparent
        Me.lblPAGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPAGE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE.ForeColor = System.Drawing.Color.Black
        Me.lblPAGE.Location = New System.Drawing.Point(921, 100)
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPAGE.Size = New System.Drawing.Size(35, 23)
        Me.lblPAGE.TabIndex = 10168
        Me.lblPAGE.Text = "1/2"
        Me.lblPAGE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEND
        '
        Me.btnEND.BackColor = System.Drawing.Color.SteelBlue
        Me.btnEND.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEND.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEND.Image = CType(resources.GetObject("btnEND.Image"), System.Drawing.Image)
        Me.btnEND.Location = New System.Drawing.Point(850, 468)
        Me.btnEND.Name = "btnEND"
        Me.btnEND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEND.Size = New System.Drawing.Size(120, 70)
        Me.btnEND.TabIndex = 10169
        Me.btnEND.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEND.UseVisualStyleBackColor = False
        Me.btnEND.Visible = False
        '
        'btnCAN
        '
        Me.btnCAN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCAN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCAN.Image = CType(resources.GetObject("btnCAN.Image"), System.Drawing.Image)
        Me.btnCAN.Location = New System.Drawing.Point(864, 458)
        Me.btnCAN.Name = "btnCAN"
        Me.btnCAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCAN.Size = New System.Drawing.Size(120, 70)
        Me.btnCAN.TabIndex = 10170
        Me.btnCAN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCAN.UseVisualStyleBackColor = False
        Me.btnCAN.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(201, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(177, 20)
        Me.Label1.TabIndex = 4637
        Me.Label1.Text = "YYYY/MM/DD の形式で入力"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm44点検精算_未収理由
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(983, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlUPDATE)
        Me.Controls.Add(Me.btnDOWN)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.cmbSETTEI)
        Me.Controls.Add(Me.cmbTODAY)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblEIGYOU)
        Me.Controls.Add(Me.lblMAITTL1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.lblMAITTL2)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblMAITTL3)
        Me.Controls.Add(Me.lblPAGE)
        Me.Controls.Add(Me.btnEND)
        Me.Controls.Add(Me.btnCAN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm44点検精算_未収理由"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlUPDATE.ResumeLayout(False)
        Me.pnlUPDATE.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
