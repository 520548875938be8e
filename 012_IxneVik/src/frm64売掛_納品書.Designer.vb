<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm64売掛_納品書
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm64売掛_納品書))
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnPREVIEW = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBUSU = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlBUSU = New System.Windows.Forms.Panel()
        Me.picSYAIN = New System.Windows.Forms.PictureBox()
        Me.btnEND = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlBUSU.SuspendLayout()
        CType(Me.picSYAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'PrintDocument1
        '
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 236)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(578, 32)
        Me.StatusStrip1.TabIndex = 10136
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 27)
        Me.lblERRMSG.Text = "ErrorMessage"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(599, 50)
        Me.Panel3.TabIndex = 10137
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(500, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "帳票タイトル"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(475, 227)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(75, 23)
        Me.btnFOCUS.TabIndex = 10138
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(300, 148)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 69)
        Me.btnPRINT.TabIndex = 10140
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'btnPREVIEW
        '
        Me.btnPREVIEW.BackColor = System.Drawing.SystemColors.Control
        Me.btnPREVIEW.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPREVIEW.Image = CType(resources.GetObject("btnPREVIEW.Image"), System.Drawing.Image)
        Me.btnPREVIEW.Location = New System.Drawing.Point(440, 148)
        Me.btnPREVIEW.Name = "btnPREVIEW"
        Me.btnPREVIEW.Size = New System.Drawing.Size(120, 68)
        Me.btnPREVIEW.TabIndex = 10139
        Me.btnPREVIEW.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(20, 147)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10141
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 31)
        Me.Label1.TabIndex = 10142
        Me.Label1.Text = "印刷部数"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBUSU
        '
        Me.txtBUSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBUSU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBUSU.Location = New System.Drawing.Point(121, 1)
        Me.txtBUSU.MaxLength = 1
        Me.txtBUSU.Name = "txtBUSU"
        Me.txtBUSU.Size = New System.Drawing.Size(28, 31)
        Me.txtBUSU.TabIndex = 10143
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(153, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 24)
        Me.Label2.TabIndex = 10144
        Me.Label2.Text = "部"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBUSU
        '
        Me.pnlBUSU.Controls.Add(Me.Label2)
        Me.pnlBUSU.Controls.Add(Me.txtBUSU)
        Me.pnlBUSU.Controls.Add(Me.Label1)
        Me.pnlBUSU.Location = New System.Drawing.Point(20, 80)
        Me.pnlBUSU.Name = "pnlBUSU"
        Me.pnlBUSU.Size = New System.Drawing.Size(325, 35)
        Me.pnlBUSU.TabIndex = 10145
        '
        'picSYAIN
        '
        Me.picSYAIN.BackColor = System.Drawing.Color.Transparent
        Me.picSYAIN.Image = CType(resources.GetObject("picSYAIN.Image"), System.Drawing.Image)
        Me.picSYAIN.Location = New System.Drawing.Point(156, 3200)
        Me.picSYAIN.Name = "picSYAIN"
        Me.picSYAIN.Size = New System.Drawing.Size(166, 166)
        Me.picSYAIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSYAIN.TabIndex = 10146
        Me.picSYAIN.TabStop = False
        '
        'btnEND
        '
        Me.btnEND.BackColor = System.Drawing.SystemColors.Control
        Me.btnEND.Image = CType(resources.GetObject("btnEND.Image"), System.Drawing.Image)
        Me.btnEND.Location = New System.Drawing.Point(46, 112)
        Me.btnEND.Name = "btnEND"
        Me.btnEND.Size = New System.Drawing.Size(120, 70)
        Me.btnEND.TabIndex = 10147
        Me.btnEND.UseVisualStyleBackColor = False
        Me.btnEND.Visible = False
        '
        'frm64売掛_納品書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(578, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.picSYAIN)
        Me.Controls.Add(Me.pnlBUSU)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.btnPREVIEW)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnEND)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm64売掛_納品書"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.pnlBUSU.ResumeLayout(False)
        Me.pnlBUSU.PerformLayout()
        CType(Me.picSYAIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents btnPRINT As Button
    Friend WithEvents btnPREVIEW As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBUSU As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents pnlBUSU As Panel
    Friend WithEvents picSYAIN As PictureBox
    Friend WithEvents btnEND As Button
End Class
