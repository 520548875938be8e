<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm12購買履歴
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm12購買履歴))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblMIDASHI8 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblMIDASHI7 = New System.Windows.Forms.Label()
        Me.lblMIDASHI6 = New System.Windows.Forms.Label()
        Me.lblMIDASHI3 = New System.Windows.Forms.Label()
        Me.lblMIDASHI5 = New System.Windows.Forms.Label()
        Me.lblMIDASHI2 = New System.Windows.Forms.Label()
        Me.lblMIDASHI1 = New System.Windows.Forms.Label()
        Me.lblLine6 = New System.Windows.Forms.Label()
        Me.lblLine7 = New System.Windows.Forms.Label()
        Me.lblLine5 = New System.Windows.Forms.Label()
        Me.lblLine4 = New System.Windows.Forms.Label()
        Me.lblLine3 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.lvwUriage = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblKANJYA = New System.Windows.Forms.Label()
        Me.lblKANA = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSENTAKU = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMIDASHI4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpKIKAN1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpKIKAN2 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnSIBORI = New System.Windows.Forms.Button()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnSUBETE = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1000, 50)
        Me.Panel3.TabIndex = 10162
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(945, 5)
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
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(350, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "患者購買履歴"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(555, 644)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10164
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 728)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(998, 30)
        Me.StatusStrip1.TabIndex = 10165
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMIDASHI8
        '
        Me.lblMIDASHI8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI8.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI8.Location = New System.Drawing.Point(852, 161)
        Me.lblMIDASHI8.Name = "lblMIDASHI8"
        Me.lblMIDASHI8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI8.Size = New System.Drawing.Size(102, 19)
        Me.lblMIDASHI8.TabIndex = 10180
        Me.lblMIDASHI8.Text = "備考"
        Me.lblMIDASHI8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(123, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(1, 450)
        Me.Label8.TabIndex = 10179
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMIDASHI7
        '
        Me.lblMIDASHI7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI7.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI7.Location = New System.Drawing.Point(813, 161)
        Me.lblMIDASHI7.Name = "lblMIDASHI7"
        Me.lblMIDASHI7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI7.Size = New System.Drawing.Size(41, 19)
        Me.lblMIDASHI7.TabIndex = 10178
        Me.lblMIDASHI7.Text = "税"
        Me.lblMIDASHI7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMIDASHI6
        '
        Me.lblMIDASHI6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI6.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI6.Location = New System.Drawing.Point(700, 161)
        Me.lblMIDASHI6.Name = "lblMIDASHI6"
        Me.lblMIDASHI6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI6.Size = New System.Drawing.Size(114, 19)
        Me.lblMIDASHI6.TabIndex = 10177
        Me.lblMIDASHI6.Text = "金額"
        Me.lblMIDASHI6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMIDASHI3
        '
        Me.lblMIDASHI3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI3.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI3.Location = New System.Drawing.Point(474, 161)
        Me.lblMIDASHI3.Name = "lblMIDASHI3"
        Me.lblMIDASHI3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI3.Size = New System.Drawing.Size(83, 19)
        Me.lblMIDASHI3.TabIndex = 10176
        Me.lblMIDASHI3.Text = "売価"
        Me.lblMIDASHI3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMIDASHI5
        '
        Me.lblMIDASHI5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI5.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI5.Location = New System.Drawing.Point(638, 161)
        Me.lblMIDASHI5.Name = "lblMIDASHI5"
        Me.lblMIDASHI5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI5.Size = New System.Drawing.Size(63, 19)
        Me.lblMIDASHI5.TabIndex = 10175
        Me.lblMIDASHI5.Text = "数量"
        Me.lblMIDASHI5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMIDASHI2
        '
        Me.lblMIDASHI2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI2.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI2.Location = New System.Drawing.Point(123, 161)
        Me.lblMIDASHI2.Name = "lblMIDASHI2"
        Me.lblMIDASHI2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI2.Size = New System.Drawing.Size(352, 19)
        Me.lblMIDASHI2.TabIndex = 10174
        Me.lblMIDASHI2.Text = "商　　　品　　　名"
        Me.lblMIDASHI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMIDASHI1
        '
        Me.lblMIDASHI1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI1.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI1.Location = New System.Drawing.Point(13, 161)
        Me.lblMIDASHI1.Name = "lblMIDASHI1"
        Me.lblMIDASHI1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI1.Size = New System.Drawing.Size(111, 19)
        Me.lblMIDASHI1.TabIndex = 10173
        Me.lblMIDASHI1.Text = "購買日付"
        Me.lblMIDASHI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLine6
        '
        Me.lblLine6.BackColor = System.Drawing.Color.Gray
        Me.lblLine6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine6.ForeColor = System.Drawing.Color.Black
        Me.lblLine6.Location = New System.Drawing.Point(853, 181)
        Me.lblLine6.Name = "lblLine6"
        Me.lblLine6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine6.Size = New System.Drawing.Size(1, 450)
        Me.lblLine6.TabIndex = 10167
        Me.lblLine6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine7
        '
        Me.lblLine7.BackColor = System.Drawing.Color.Gray
        Me.lblLine7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine7.ForeColor = System.Drawing.Color.Black
        Me.lblLine7.Location = New System.Drawing.Point(953, 181)
        Me.lblLine7.Name = "lblLine7"
        Me.lblLine7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine7.Size = New System.Drawing.Size(1, 450)
        Me.lblLine7.TabIndex = 10168
        Me.lblLine7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine5
        '
        Me.lblLine5.BackColor = System.Drawing.Color.Gray
        Me.lblLine5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine5.ForeColor = System.Drawing.Color.Black
        Me.lblLine5.Location = New System.Drawing.Point(813, 181)
        Me.lblLine5.Name = "lblLine5"
        Me.lblLine5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine5.Size = New System.Drawing.Size(1, 450)
        Me.lblLine5.TabIndex = 10172
        Me.lblLine5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine4
        '
        Me.lblLine4.BackColor = System.Drawing.Color.Gray
        Me.lblLine4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine4.ForeColor = System.Drawing.Color.Black
        Me.lblLine4.Location = New System.Drawing.Point(700, 181)
        Me.lblLine4.Name = "lblLine4"
        Me.lblLine4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine4.Size = New System.Drawing.Size(1, 450)
        Me.lblLine4.TabIndex = 10171
        Me.lblLine4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine3
        '
        Me.lblLine3.BackColor = System.Drawing.Color.Gray
        Me.lblLine3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine3.ForeColor = System.Drawing.Color.Black
        Me.lblLine3.Location = New System.Drawing.Point(474, 181)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine3.Size = New System.Drawing.Size(1, 450)
        Me.lblLine3.TabIndex = 10170
        Me.lblLine3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine2
        '
        Me.lblLine2.BackColor = System.Drawing.Color.Gray
        Me.lblLine2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine2.ForeColor = System.Drawing.Color.Black
        Me.lblLine2.Location = New System.Drawing.Point(556, 181)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine2.Size = New System.Drawing.Size(1, 450)
        Me.lblLine2.TabIndex = 10169
        Me.lblLine2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvwUriage
        '
        Me.lvwUriage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwUriage.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4})
        Me.lvwUriage.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwUriage.FullRowSelect = True
        Me.lvwUriage.GridLines = True
        Me.lvwUriage.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwUriage.Location = New System.Drawing.Point(13, 181)
        Me.lvwUriage.Name = "lvwUriage"
        Me.lvwUriage.Size = New System.Drawing.Size(963, 451)
        Me.lvwUriage.TabIndex = 10166
        Me.lvwUriage.TabStop = False
        Me.lvwUriage.UseCompatibleStateImageBehavior = False
        Me.lvwUriage.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "No"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 110
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "商品名"
        Me.ColumnHeader8.Width = 350
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "単価"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 83
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "値引"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "数量"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 62
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "金額"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 113
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "税"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "その他"
        Me.ColumnHeader4.Width = 100
        '
        'lblKANJYA
        '
        Me.lblKANJYA.BackColor = System.Drawing.Color.White
        Me.lblKANJYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKANJYA.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANJYA.ForeColor = System.Drawing.Color.Black
        Me.lblKANJYA.Location = New System.Drawing.Point(123, 70)
        Me.lblKANJYA.Name = "lblKANJYA"
        Me.lblKANJYA.Size = New System.Drawing.Size(419, 53)
        Me.lblKANJYA.TabIndex = 10181
        Me.lblKANJYA.Text = "患者選択"
        Me.lblKANJYA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblKANA
        '
        Me.lblKANA.BackColor = System.Drawing.Color.White
        Me.lblKANA.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA.ForeColor = System.Drawing.Color.Black
        Me.lblKANA.Location = New System.Drawing.Point(128, 73)
        Me.lblKANA.Name = "lblKANA"
        Me.lblKANA.Size = New System.Drawing.Size(407, 20)
        Me.lblKANA.TabIndex = 10182
        Me.lblKANA.Text = "ｱｲｳｴｵ"
        Me.lblKANA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(548, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(374, 26)
        Me.Label1.TabIndex = 10183
        Me.Label1.Text = "※ 購買履歴を選択すると売上明細に追加できます。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnSENTAKU
        '
        Me.btnSENTAKU.BackColor = System.Drawing.SystemColors.Control
        Me.btnSENTAKU.Image = CType(resources.GetObject("btnSENTAKU.Image"), System.Drawing.Image)
        Me.btnSENTAKU.Location = New System.Drawing.Point(845, 644)
        Me.btnSENTAKU.Name = "btnSENTAKU"
        Me.btnSENTAKU.Size = New System.Drawing.Size(120, 70)
        Me.btnSENTAKU.TabIndex = 10184
        Me.btnSENTAKU.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(638, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(1, 450)
        Me.Label4.TabIndex = 10185
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMIDASHI4
        '
        Me.lblMIDASHI4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMIDASHI4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMIDASHI4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMIDASHI4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMIDASHI4.ForeColor = System.Drawing.Color.Black
        Me.lblMIDASHI4.Location = New System.Drawing.Point(556, 161)
        Me.lblMIDASHI4.Name = "lblMIDASHI4"
        Me.lblMIDASHI4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMIDASHI4.Size = New System.Drawing.Size(83, 19)
        Me.lblMIDASHI4.TabIndex = 10186
        Me.lblMIDASHI4.Text = "値引"
        Me.lblMIDASHI4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(566, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(432, 26)
        Me.Label6.TabIndex = 10187
        Me.Label6.Text = "売価は現在のマスタ値を呼び出します。　値引額は呼び出しません。"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(13, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(111, 53)
        Me.Label12.TabIndex = 10188
        Me.Label12.Text = "患者名"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpKIKAN1
        '
        Me.dtpKIKAN1.CalendarFont = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpKIKAN1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpKIKAN1.Location = New System.Drawing.Point(123, 127)
        Me.dtpKIKAN1.Name = "dtpKIKAN1"
        Me.dtpKIKAN1.Size = New System.Drawing.Size(156, 30)
        Me.dtpKIKAN1.TabIndex = 10189
        '
        'dtpKIKAN2
        '
        Me.dtpKIKAN2.CalendarFont = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpKIKAN2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpKIKAN2.Location = New System.Drawing.Point(301, 127)
        Me.dtpKIKAN2.Name = "dtpKIKAN2"
        Me.dtpKIKAN2.Size = New System.Drawing.Size(156, 30)
        Me.dtpKIKAN2.TabIndex = 10190
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(13, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(111, 30)
        Me.Label13.TabIndex = 10191
        Me.Label13.Text = "購買期間"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(278, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 24)
        Me.Label14.TabIndex = 10192
        Me.Label14.Text = "～"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnSIBORI
        '
        Me.btnSIBORI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSIBORI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSIBORI.ForeColor = System.Drawing.Color.White
        Me.btnSIBORI.Location = New System.Drawing.Point(472, 128)
        Me.btnSIBORI.Name = "btnSIBORI"
        Me.btnSIBORI.Size = New System.Drawing.Size(69, 28)
        Me.btnSIBORI.TabIndex = 10193
        Me.btnSIBORI.Text = "絞込み"
        Me.btnSIBORI.UseVisualStyleBackColor = False
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(700, 644)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnPRINT.TabIndex = 10246
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'btnSUBETE
        '
        Me.btnSUBETE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSUBETE.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSUBETE.ForeColor = System.Drawing.Color.White
        Me.btnSUBETE.Location = New System.Drawing.Point(551, 128)
        Me.btnSUBETE.Name = "btnSUBETE"
        Me.btnSUBETE.Size = New System.Drawing.Size(69, 28)
        Me.btnSUBETE.TabIndex = 10247
        Me.btnSUBETE.Text = "全て表示"
        Me.btnSUBETE.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(953, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(23, 19)
        Me.Label2.TabIndex = 10248
        Me.Label2.Text = "　"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm12購買履歴
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(998, 758)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSUBETE)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.btnSIBORI)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dtpKIKAN2)
        Me.Controls.Add(Me.dtpKIKAN1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblMIDASHI4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnSENTAKU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMIDASHI7)
        Me.Controls.Add(Me.lblKANA)
        Me.Controls.Add(Me.lblKANJYA)
        Me.Controls.Add(Me.lblMIDASHI8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblMIDASHI6)
        Me.Controls.Add(Me.lblMIDASHI3)
        Me.Controls.Add(Me.lblMIDASHI5)
        Me.Controls.Add(Me.lblMIDASHI2)
        Me.Controls.Add(Me.lblMIDASHI1)
        Me.Controls.Add(Me.lblLine6)
        Me.Controls.Add(Me.lblLine7)
        Me.Controls.Add(Me.lblLine5)
        Me.Controls.Add(Me.lblLine4)
        Me.Controls.Add(Me.lblLine3)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.lvwUriage)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm12購買履歴"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents lblMIDASHI8 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI7 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI6 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI3 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI5 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI2 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI1 As System.Windows.Forms.Label
    Public WithEvents lblLine6 As System.Windows.Forms.Label
    Public WithEvents lblLine7 As System.Windows.Forms.Label
    Public WithEvents lblLine5 As System.Windows.Forms.Label
    Public WithEvents lblLine4 As System.Windows.Forms.Label
    Public WithEvents lblLine3 As System.Windows.Forms.Label
    Public WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lvwUriage As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblKANJYA As System.Windows.Forms.Label
    Friend WithEvents lblKANA As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSENTAKU As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblMIDASHI4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpKIKAN1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpKIKAN2 As System.Windows.Forms.DateTimePicker
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnSIBORI As System.Windows.Forms.Button
    Friend WithEvents btnPRINT As System.Windows.Forms.Button
    Friend WithEvents btnSUBETE As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
End Class
