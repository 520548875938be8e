<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm59帳票印刷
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm59帳票印刷))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnPREVIEW = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnCSVFILE = New System.Windows.Forms.Button()
        Me.btnCSVIMP = New System.Windows.Forms.Button()
        Me.btnKOUFURI = New System.Windows.Forms.Button()
        Me.pnlDATE = New System.Windows.Forms.Panel()
        Me.txtDATE = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlPRINT = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblPRINT = New System.Windows.Forms.Label()
        Me.picPRINT_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT_OFF = New System.Windows.Forms.PictureBox()
        Me.pnlSHISETSU = New System.Windows.Forms.Panel()
        Me.lblSHISETSU = New System.Windows.Forms.Label()
        Me.cmbSHISETSU = New System.Windows.Forms.ComboBox()
        Me.lblSHISETSU_B = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlDATE.SuspendLayout()
        Me.pnlPRINT.SuspendLayout()
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSHISETSU.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(580, 50)
        Me.Panel3.TabIndex = 10129
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(529, 5)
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
        Me.lblTITLE.Size = New System.Drawing.Size(428, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "帳票タイトル"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnPRINT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.Image = CType(resources.GetObject("btnPRINT.Image"), System.Drawing.Image)
        Me.btnPRINT.Location = New System.Drawing.Point(300, 148)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(120, 69)
        Me.btnPRINT.TabIndex = 10133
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
        Me.btnPREVIEW.TabIndex = 10132
        Me.btnPREVIEW.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(20, 147)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10134
        Me.btnCANCEL.UseVisualStyleBackColor = False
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
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 238)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(578, 30)
        Me.StatusStrip1.TabIndex = 10135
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
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(469, 232)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(75, 23)
        Me.btnFOCUS.TabIndex = 10136
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'btnCSVFILE
        '
        Me.btnCSVFILE.BackColor = System.Drawing.SystemColors.Control
        Me.btnCSVFILE.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCSVFILE.Image = CType(resources.GetObject("btnCSVFILE.Image"), System.Drawing.Image)
        Me.btnCSVFILE.Location = New System.Drawing.Point(160, 148)
        Me.btnCSVFILE.Name = "btnCSVFILE"
        Me.btnCSVFILE.Size = New System.Drawing.Size(120, 69)
        Me.btnCSVFILE.TabIndex = 10137
        Me.btnCSVFILE.UseVisualStyleBackColor = False
        '
        'btnCSVIMP
        '
        Me.btnCSVIMP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCSVIMP.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCSVIMP.ForeColor = System.Drawing.Color.Black
        Me.btnCSVIMP.Location = New System.Drawing.Point(160, 107)
        Me.btnCSVIMP.Name = "btnCSVIMP"
        Me.btnCSVIMP.Size = New System.Drawing.Size(120, 32)
        Me.btnCSVIMP.TabIndex = 10138
        Me.btnCSVIMP.Text = "CSV入力"
        Me.btnCSVIMP.UseVisualStyleBackColor = False
        '
        'btnKOUFURI
        '
        Me.btnKOUFURI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKOUFURI.Enabled = False
        Me.btnKOUFURI.Image = CType(resources.GetObject("btnKOUFURI.Image"), System.Drawing.Image)
        Me.btnKOUFURI.Location = New System.Drawing.Point(429, 107)
        Me.btnKOUFURI.Name = "btnKOUFURI"
        Me.btnKOUFURI.Size = New System.Drawing.Size(120, 70)
        Me.btnKOUFURI.TabIndex = 10247
        Me.btnKOUFURI.UseVisualStyleBackColor = False
        Me.btnKOUFURI.Visible = False
        '
        'pnlDATE
        '
        Me.pnlDATE.Controls.Add(Me.txtDATE)
        Me.pnlDATE.Controls.Add(Me.Label4)
        Me.pnlDATE.Location = New System.Drawing.Point(20, 80)
        Me.pnlDATE.Name = "pnlDATE"
        Me.pnlDATE.Size = New System.Drawing.Size(325, 35)
        Me.pnlDATE.TabIndex = 10248
        '
        'txtDATE
        '
        Me.txtDATE.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.txtDATE.Location = New System.Drawing.Point(121, 1)
        Me.txtDATE.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtDATE.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtDATE.Name = "txtDATE"
        Me.txtDATE.Size = New System.Drawing.Size(184, 33)
        Me.txtDATE.TabIndex = 10083
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 31)
        Me.Label4.TabIndex = 3853
        Me.Label4.Text = "引落日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPRINT
        '
        Me.pnlPRINT.Controls.Add(Me.Label28)
        Me.pnlPRINT.Controls.Add(Me.lblPRINT)
        Me.pnlPRINT.Controls.Add(Me.picPRINT_ON)
        Me.pnlPRINT.Controls.Add(Me.picPRINT_OFF)
        Me.pnlPRINT.Location = New System.Drawing.Point(303, 25)
        Me.pnlPRINT.Name = "pnlPRINT"
        Me.pnlPRINT.Size = New System.Drawing.Size(192, 42)
        Me.pnlPRINT.TabIndex = 10249
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(2, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(68, 36)
        Me.Label28.TabIndex = 10237
        Me.Label28.Text = "バーコード" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "印刷"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPRINT
        '
        Me.lblPRINT.AutoSize = True
        Me.lblPRINT.BackColor = System.Drawing.Color.Transparent
        Me.lblPRINT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPRINT.ForeColor = System.Drawing.Color.Black
        Me.lblPRINT.Location = New System.Drawing.Point(105, 11)
        Me.lblPRINT.Name = "lblPRINT"
        Me.lblPRINT.Size = New System.Drawing.Size(85, 23)
        Me.lblPRINT.TabIndex = 10236
        Me.lblPRINT.Text = "表示しない"
        '
        'picPRINT_ON
        '
        Me.picPRINT_ON.Image = CType(resources.GetObject("picPRINT_ON.Image"), System.Drawing.Image)
        Me.picPRINT_ON.Location = New System.Drawing.Point(73, 7)
        Me.picPRINT_ON.Name = "picPRINT_ON"
        Me.picPRINT_ON.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_ON.TabIndex = 10235
        Me.picPRINT_ON.TabStop = False
        Me.picPRINT_ON.Visible = False
        Me.picPRINT_ON.WaitOnLoad = True
        '
        'picPRINT_OFF
        '
        Me.picPRINT_OFF.Image = CType(resources.GetObject("picPRINT_OFF.Image"), System.Drawing.Image)
        Me.picPRINT_OFF.Location = New System.Drawing.Point(73, 7)
        Me.picPRINT_OFF.Name = "picPRINT_OFF"
        Me.picPRINT_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picPRINT_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_OFF.TabIndex = 10234
        Me.picPRINT_OFF.TabStop = False
        '
        'pnlSHISETSU
        '
        Me.pnlSHISETSU.Controls.Add(Me.lblSHISETSU)
        Me.pnlSHISETSU.Controls.Add(Me.cmbSHISETSU)
        Me.pnlSHISETSU.Controls.Add(Me.lblSHISETSU_B)
        Me.pnlSHISETSU.Location = New System.Drawing.Point(20, 216)
        Me.pnlSHISETSU.Name = "pnlSHISETSU"
        Me.pnlSHISETSU.Size = New System.Drawing.Size(348, 35)
        Me.pnlSHISETSU.TabIndex = 10250
        Me.pnlSHISETSU.Visible = False
        '
        'lblSHISETSU
        '
        Me.lblSHISETSU.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSHISETSU.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHISETSU.ForeColor = System.Drawing.Color.White
        Me.lblSHISETSU.Location = New System.Drawing.Point(2, 2)
        Me.lblSHISETSU.Name = "lblSHISETSU"
        Me.lblSHISETSU.Size = New System.Drawing.Size(116, 31)
        Me.lblSHISETSU.TabIndex = 3853
        Me.lblSHISETSU.Text = "集計区分"
        Me.lblSHISETSU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSHISETSU
        '
        Me.cmbSHISETSU.BackColor = System.Drawing.Color.White
        Me.cmbSHISETSU.DropDownHeight = 260
        Me.cmbSHISETSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSHISETSU.DropDownWidth = 135
        Me.cmbSHISETSU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbSHISETSU.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSHISETSU.FormattingEnabled = True
        Me.cmbSHISETSU.IntegralHeight = False
        Me.cmbSHISETSU.ItemHeight = 20
        Me.cmbSHISETSU.Location = New System.Drawing.Point(122, 3)
        Me.cmbSHISETSU.Name = "cmbSHISETSU"
        Me.cmbSHISETSU.Size = New System.Drawing.Size(216, 28)
        Me.cmbSHISETSU.TabIndex = 3868
        '
        'lblSHISETSU_B
        '
        Me.lblSHISETSU_B.BackColor = System.Drawing.Color.White
        Me.lblSHISETSU_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSHISETSU_B.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHISETSU_B.ForeColor = System.Drawing.Color.White
        Me.lblSHISETSU_B.Location = New System.Drawing.Point(121, 1)
        Me.lblSHISETSU_B.Name = "lblSHISETSU_B"
        Me.lblSHISETSU_B.Size = New System.Drawing.Size(221, 33)
        Me.lblSHISETSU_B.TabIndex = 3869
        Me.lblSHISETSU_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm59帳票印刷
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(578, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSHISETSU)
        Me.Controls.Add(Me.pnlPRINT)
        Me.Controls.Add(Me.btnCSVIMP)
        Me.Controls.Add(Me.btnCSVFILE)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.btnPREVIEW)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnKOUFURI)
        Me.Controls.Add(Me.pnlDATE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm59帳票印刷"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlDATE.ResumeLayout(False)
        Me.pnlPRINT.ResumeLayout(False)
        Me.pnlPRINT.PerformLayout()
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSHISETSU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnPRINT As System.Windows.Forms.Button
    Friend WithEvents btnPREVIEW As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnFOCUS As Button
    Friend WithEvents btnCSVFILE As Button
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents btnCSVIMP As Button
    Friend WithEvents btnKOUFURI As Button
    Friend WithEvents pnlDATE As Panel
    Friend WithEvents txtDATE As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents pnlPRINT As Panel
    Public WithEvents Label28 As Label
    Friend WithEvents lblPRINT As Label
    Friend WithEvents picPRINT_ON As PictureBox
    Friend WithEvents picPRINT_OFF As PictureBox
    Friend WithEvents pnlSHISETSU As Panel
    Friend WithEvents lblSHISETSU As Label
    Friend WithEvents cmbSHISETSU As ComboBox
    Friend WithEvents lblSHISETSU_B As Label
End Class
