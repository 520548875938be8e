<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(), Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class frm13商品検索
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm13商品検索))
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lvwMasterList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbBUMN2 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtKAKANAME = New System.Windows.Forms.TextBox()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHINMEI_TTL = New System.Windows.Forms.Label()
        Me.btnSENTAKU = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.picKEYBORD = New System.Windows.Forms.PictureBox()
        Me.lblTANKA_TTL = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKEYBORD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(195, 187)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 339)
        Me.Label28.TabIndex = 3580
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwMasterList
        '
        Me.lvwMasterList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwMasterList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwMasterList.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwMasterList.FullRowSelect = True
        Me.lvwMasterList.GridLines = True
        Me.lvwMasterList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwMasterList.Location = New System.Drawing.Point(15, 186)
        Me.lvwMasterList.Name = "lvwMasterList"
        Me.lvwMasterList.Size = New System.Drawing.Size(646, 340)
        Me.lvwMasterList.SmallImageList = Me.ImageList1
        Me.lvwMasterList.TabIndex = 3575
        Me.lvwMasterList.UseCompatibleStateImageBehavior = False
        Me.lvwMasterList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "商品コード"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 178
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "商品名称"
        Me.ColumnHeader3.Width = 366
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 80
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 30)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(676, 30)
        Me.StatusStrip1.TabIndex = 3574
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(400, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(30, 73)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(81, 32)
        Me.Label32.TabIndex = 3585
        Me.Label32.Text = "部　門"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBUMN2
        '
        Me.cmbBUMN2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBUMN2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbBUMN2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBUMN2.FormattingEnabled = True
        Me.cmbBUMN2.Location = New System.Drawing.Point(114, 73)
        Me.cmbBUMN2.Name = "cmbBUMN2"
        Me.cmbBUMN2.Size = New System.Drawing.Size(258, 32)
        Me.cmbBUMN2.TabIndex = 41
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(29, 112)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 31)
        Me.Label33.TabIndex = 3586
        Me.Label33.Text = "カナ名"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKAKANAME
        '
        Me.txtKAKANAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKAKANAME.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKAKANAME.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKAKANAME.Location = New System.Drawing.Point(114, 112)
        Me.txtKAKANAME.MaxLength = 10
        Me.txtKAKANAME.Name = "txtKAKANAME"
        Me.txtKAKANAME.Size = New System.Drawing.Size(88, 31)
        Me.txtKAKANAME.TabIndex = 39
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKENSAKU.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.Location = New System.Drawing.Point(284, 111)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(88, 40)
        Me.btnKENSAKU.TabIndex = 40
        Me.btnKENSAKU.Text = "検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkGray
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(640, 188)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1, 339)
        Me.Label30.TabIndex = 3582
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(395, 73)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 9999
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 25)
        Me.Label1.TabIndex = 10000
        Me.Label1.Text = "商品コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHINMEI_TTL
        '
        Me.lblHINMEI_TTL.BackColor = System.Drawing.SystemColors.Control
        Me.lblHINMEI_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHINMEI_TTL.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI_TTL.ForeColor = System.Drawing.Color.Black
        Me.lblHINMEI_TTL.Location = New System.Drawing.Point(195, 162)
        Me.lblHINMEI_TTL.Name = "lblHINMEI_TTL"
        Me.lblHINMEI_TTL.Size = New System.Drawing.Size(366, 25)
        Me.lblHINMEI_TTL.TabIndex = 10001
        Me.lblHINMEI_TTL.Text = "商　品　名"
        Me.lblHINMEI_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSENTAKU
        '
        Me.btnSENTAKU.BackColor = System.Drawing.SystemColors.Control
        Me.btnSENTAKU.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSENTAKU.Image = CType(resources.GetObject("btnSENTAKU.Image"), System.Drawing.Image)
        Me.btnSENTAKU.Location = New System.Drawing.Point(526, 73)
        Me.btnSENTAKU.Name = "btnSENTAKU"
        Me.btnSENTAKU.Size = New System.Drawing.Size(120, 70)
        Me.btnSENTAKU.TabIndex = 10003
        Me.btnSENTAKU.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(676, 50)
        Me.Panel3.TabIndex = 10004
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(626, 5)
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
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "商品検索"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picKEYBORD
        '
        Me.picKEYBORD.Image = CType(resources.GetObject("picKEYBORD.Image"), System.Drawing.Image)
        Me.picKEYBORD.Location = New System.Drawing.Point(221, 111)
        Me.picKEYBORD.Name = "picKEYBORD"
        Me.picKEYBORD.Size = New System.Drawing.Size(50, 32)
        Me.picKEYBORD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKEYBORD.TabIndex = 10005
        Me.picKEYBORD.TabStop = False
        '
        'lblTANKA_TTL
        '
        Me.lblTANKA_TTL.BackColor = System.Drawing.SystemColors.Control
        Me.lblTANKA_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA_TTL.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA_TTL.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA_TTL.Location = New System.Drawing.Point(560, 162)
        Me.lblTANKA_TTL.Name = "lblTANKA_TTL"
        Me.lblTANKA_TTL.Size = New System.Drawing.Size(81, 25)
        Me.lblTANKA_TTL.TabIndex = 10006
        Me.lblTANKA_TTL.Text = "売価単価"
        Me.lblTANKA_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(560, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 339)
        Me.Label3.TabIndex = 10007
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(640, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 25)
        Me.Label2.TabIndex = 10008
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm13商品検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(676, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTANKA_TTL)
        Me.Controls.Add(Me.picKEYBORD)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblHINMEI_TTL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnKENSAKU)
        Me.Controls.Add(Me.txtKAKANAME)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.cmbBUMN2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lvwMasterList)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnSENTAKU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm13商品検索"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKEYBORD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lvwMasterList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbBUMN2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtKAKANAME As System.Windows.Forms.TextBox
    Friend WithEvents btnKENSAKU As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHINMEI_TTL As System.Windows.Forms.Label
    Friend WithEvents btnSENTAKU As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents picKEYBORD As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTANKA_TTL As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
