<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm68売掛_入金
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm68売掛_入金))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.lblSIMEYM = New System.Windows.Forms.Label()
        Me.lblSEIKYU = New System.Windows.Forms.Label()
        Me.lblSISETSU = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbHOUHOU = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlNYUKIN = New System.Windows.Forms.Panel()
        Me.txtNYUKIN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlFURIKOMI = New System.Windows.Forms.Panel()
        Me.dtpFURIKOMI = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblKANJYA = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlKANJYA = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlNYUKIN.SuspendLayout()
        Me.pnlFURIKOMI.SuspendLayout()
        Me.pnlKANJYA.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(700, 50)
        Me.Panel3.TabIndex = 10129
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(650, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "売掛入金"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 518)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(698, 30)
        Me.StatusStrip1.TabIndex = 10130
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(370, 410)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10133
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnNYUKIN
        '
        Me.btnNYUKIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNYUKIN.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNYUKIN.Image = CType(resources.GetObject("btnNYUKIN.Image"), System.Drawing.Image)
        Me.btnNYUKIN.Location = New System.Drawing.Point(510, 410)
        Me.btnNYUKIN.Name = "btnNYUKIN"
        Me.btnNYUKIN.Size = New System.Drawing.Size(120, 70)
        Me.btnNYUKIN.TabIndex = 10132
        Me.btnNYUKIN.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(119, 41)
        Me.Label7.TabIndex = 10134
        Me.Label7.Text = "請求年月"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(0, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(119, 41)
        Me.Label2.TabIndex = 10136
        Me.Label2.Text = "請求金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(0, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(119, 41)
        Me.Label5.TabIndex = 10138
        Me.Label5.Text = "入金方法"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(50, 83)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(525, 28)
        Me.lblMSG.TabIndex = 10139
        Me.lblMSG.Text = "※入金金額が一致しないときは患者毎に入金してください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSIMEYM
        '
        Me.lblSIMEYM.BackColor = System.Drawing.Color.White
        Me.lblSIMEYM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSIMEYM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSIMEYM.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIMEYM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSIMEYM.Location = New System.Drawing.Point(124, 0)
        Me.lblSIMEYM.Name = "lblSIMEYM"
        Me.lblSIMEYM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSIMEYM.Size = New System.Drawing.Size(182, 41)
        Me.lblSIMEYM.TabIndex = 10140
        Me.lblSIMEYM.Text = "2016年10月"
        Me.lblSIMEYM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEIKYU
        '
        Me.lblSEIKYU.BackColor = System.Drawing.Color.White
        Me.lblSEIKYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSEIKYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSEIKYU.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEIKYU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSEIKYU.Location = New System.Drawing.Point(124, 55)
        Me.lblSEIKYU.Name = "lblSEIKYU"
        Me.lblSEIKYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSEIKYU.Size = New System.Drawing.Size(182, 41)
        Me.lblSEIKYU.TabIndex = 10141
        Me.lblSEIKYU.Text = "234,567円"
        Me.lblSEIKYU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSISETSU
        '
        Me.lblSISETSU.BackColor = System.Drawing.Color.White
        Me.lblSISETSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSISETSU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSISETSU.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSISETSU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSISETSU.Location = New System.Drawing.Point(167, 125)
        Me.lblSISETSU.Name = "lblSISETSU"
        Me.lblSISETSU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSISETSU.Size = New System.Drawing.Size(489, 41)
        Me.lblSISETSU.TabIndex = 10144
        Me.lblSISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(43, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(119, 41)
        Me.Label3.TabIndex = 10143
        Me.Label3.Text = "施設名称"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbHOUHOU
        '
        Me.cmbHOUHOU.BackColor = System.Drawing.Color.White
        Me.cmbHOUHOU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHOUHOU.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHOUHOU.FormattingEnabled = True
        Me.cmbHOUHOU.Location = New System.Drawing.Point(125, 111)
        Me.cmbHOUHOU.Name = "cmbHOUHOU"
        Me.cmbHOUHOU.Size = New System.Drawing.Size(179, 39)
        Me.cmbHOUHOU.TabIndex = 10145
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(124, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(181, 41)
        Me.Label1.TabIndex = 10146
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlNYUKIN)
        Me.Panel1.Controls.Add(Me.pnlFURIKOMI)
        Me.Panel1.Controls.Add(Me.cmbHOUHOU)
        Me.Panel1.Controls.Add(Me.lblSEIKYU)
        Me.Panel1.Controls.Add(Me.lblSIMEYM)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(43, 235)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(631, 158)
        Me.Panel1.TabIndex = 10149
        '
        'pnlNYUKIN
        '
        Me.pnlNYUKIN.Controls.Add(Me.txtNYUKIN)
        Me.pnlNYUKIN.Controls.Add(Me.Label9)
        Me.pnlNYUKIN.Controls.Add(Me.Label10)
        Me.pnlNYUKIN.Location = New System.Drawing.Point(314, 54)
        Me.pnlNYUKIN.Name = "pnlNYUKIN"
        Me.pnlNYUKIN.Size = New System.Drawing.Size(300, 45)
        Me.pnlNYUKIN.TabIndex = 10154
        '
        'txtNYUKIN
        '
        Me.txtNYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNYUKIN.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNYUKIN.Location = New System.Drawing.Point(120, 6)
        Me.txtNYUKIN.Name = "txtNYUKIN"
        Me.txtNYUKIN.Size = New System.Drawing.Size(146, 32)
        Me.txtNYUKIN.TabIndex = 10153
        Me.txtNYUKIN.Text = "234,567"
        Me.txtNYUKIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(115, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(182, 41)
        Me.Label9.TabIndex = 10152
        Me.Label9.Text = "234,567円"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(110, 41)
        Me.Label10.TabIndex = 10151
        Me.Label10.Text = "入金金額"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFURIKOMI
        '
        Me.pnlFURIKOMI.Controls.Add(Me.dtpFURIKOMI)
        Me.pnlFURIKOMI.Controls.Add(Me.Label4)
        Me.pnlFURIKOMI.Location = New System.Drawing.Point(314, 110)
        Me.pnlFURIKOMI.Name = "pnlFURIKOMI"
        Me.pnlFURIKOMI.Size = New System.Drawing.Size(300, 43)
        Me.pnlFURIKOMI.TabIndex = 10149
        '
        'dtpFURIKOMI
        '
        Me.dtpFURIKOMI.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpFURIKOMI.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpFURIKOMI.Location = New System.Drawing.Point(88, 0)
        Me.dtpFURIKOMI.Name = "dtpFURIKOMI"
        Me.dtpFURIKOMI.Size = New System.Drawing.Size(210, 39)
        Me.dtpFURIKOMI.TabIndex = 10148
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(83, 39)
        Me.Label4.TabIndex = 10147
        Me.Label4.Text = "振込日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANJYA
        '
        Me.lblKANJYA.BackColor = System.Drawing.Color.White
        Me.lblKANJYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKANJYA.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblKANJYA.Location = New System.Drawing.Point(124, 0)
        Me.lblKANJYA.Name = "lblKANJYA"
        Me.lblKANJYA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKANJYA.Size = New System.Drawing.Size(292, 41)
        Me.lblKANJYA.TabIndex = 10151
        Me.lblKANJYA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(119, 41)
        Me.Label8.TabIndex = 10150
        Me.Label8.Text = "患 者 名"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKANJYA
        '
        Me.pnlKANJYA.Controls.Add(Me.lblKANJYA)
        Me.pnlKANJYA.Controls.Add(Me.Label8)
        Me.pnlKANJYA.Location = New System.Drawing.Point(43, 180)
        Me.pnlKANJYA.Name = "pnlKANJYA"
        Me.pnlKANJYA.Size = New System.Drawing.Size(433, 48)
        Me.pnlKANJYA.TabIndex = 10152
        '
        'frm68売掛_入金
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(698, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlKANJYA)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblSISETSU)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnNYUKIN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm68売掛_入金"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlNYUKIN.ResumeLayout(False)
        Me.pnlNYUKIN.PerformLayout()
        Me.pnlFURIKOMI.ResumeLayout(False)
        Me.pnlKANJYA.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnNYUKIN As System.Windows.Forms.Button
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Public WithEvents lblSIMEYM As Label
    Public WithEvents lblSEIKYU As Label
    Public WithEvents lblSISETSU As Label
    Public WithEvents Label3 As Label
    Friend WithEvents cmbHOUHOU As ComboBox
    Public WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Public WithEvents lblKANJYA As Label
    Public WithEvents Label8 As Label
    Friend WithEvents pnlKANJYA As Panel
    Friend WithEvents picHELP As PictureBox
    Public WithEvents Label4 As Label
    Friend WithEvents pnlFURIKOMI As Panel
    Friend WithEvents dtpFURIKOMI As DateTimePicker
    Friend WithEvents pnlNYUKIN As Panel
    Friend WithEvents txtNYUKIN As TextBox
    Public WithEvents Label9 As Label
    Public WithEvents Label10 As Label
End Class
