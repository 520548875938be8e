<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm63売掛_前月選択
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm63売掛_前月選択))
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblTITLE = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCHOZAI = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblSHIME2 = New System.Windows.Forms.Label
        Me.picSHIME2_ON = New System.Windows.Forms.PictureBox
        Me.picSHIME2_OFF = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSHIME1 = New System.Windows.Forms.Label
        Me.picSHIME1_ON = New System.Windows.Forms.PictureBox
        Me.picSHIME1_OFF = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnZENKURI = New System.Windows.Forms.Button
        Me.btnCANCEL = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        CType(Me.picSHIME2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSHIME2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSHIME1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSHIME1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(630, 50)
        Me.Panel3.TabIndex = 10145
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(302, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "売掛明細の移動"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(33, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 10147
        Me.Label4.Text = "調剤日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCHOZAI
        '
        Me.lblCHOZAI.BackColor = System.Drawing.Color.White
        Me.lblCHOZAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHOZAI.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHOZAI.ForeColor = System.Drawing.Color.Black
        Me.lblCHOZAI.Location = New System.Drawing.Point(147, 82)
        Me.lblCHOZAI.Name = "lblCHOZAI"
        Me.lblCHOZAI.Size = New System.Drawing.Size(219, 30)
        Me.lblCHOZAI.TabIndex = 10148
        Me.lblCHOZAI.Text = "2018年07月13日"
        Me.lblCHOZAI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(31, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(297, 28)
        Me.Label2.TabIndex = 10149
        Me.Label2.Text = "移動先の締日を選んでください。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(115, 267)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(474, 24)
        Me.Label3.TabIndex = 3776
        Me.Label3.Text = "前月に移動します。　前月の請求書にそれ以前の変更額を含めて"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSHIME2
        '
        Me.lblSHIME2.AutoSize = True
        Me.lblSHIME2.BackColor = System.Drawing.Color.Transparent
        Me.lblSHIME2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSHIME2.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHIME2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSHIME2.Location = New System.Drawing.Point(113, 237)
        Me.lblSHIME2.Name = "lblSHIME2"
        Me.lblSHIME2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSHIME2.Size = New System.Drawing.Size(181, 31)
        Me.lblSHIME2.TabIndex = 3772
        Me.lblSHIME2.Text = "2015年01月01日"
        Me.lblSHIME2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picSHIME2_ON
        '
        Me.picSHIME2_ON.Image = CType(resources.GetObject("picSHIME2_ON.Image"), System.Drawing.Image)
        Me.picSHIME2_ON.Location = New System.Drawing.Point(42, 242)
        Me.picSHIME2_ON.Name = "picSHIME2_ON"
        Me.picSHIME2_ON.Size = New System.Drawing.Size(62, 62)
        Me.picSHIME2_ON.TabIndex = 3769
        Me.picSHIME2_ON.TabStop = False
        Me.picSHIME2_ON.WaitOnLoad = True
        '
        'picSHIME2_OFF
        '
        Me.picSHIME2_OFF.Image = CType(resources.GetObject("picSHIME2_OFF.Image"), System.Drawing.Image)
        Me.picSHIME2_OFF.Location = New System.Drawing.Point(42, 242)
        Me.picSHIME2_OFF.Name = "picSHIME2_OFF"
        Me.picSHIME2_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picSHIME2_OFF.TabIndex = 3768
        Me.picSHIME2_OFF.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(116, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(442, 24)
        Me.Label5.TabIndex = 10153
        Me.Label5.Text = "調剤日の締日に移動します。　請求金額が変更になります。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSHIME1
        '
        Me.lblSHIME1.AutoSize = True
        Me.lblSHIME1.BackColor = System.Drawing.Color.Transparent
        Me.lblSHIME1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSHIME1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHIME1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSHIME1.Location = New System.Drawing.Point(113, 163)
        Me.lblSHIME1.Name = "lblSHIME1"
        Me.lblSHIME1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSHIME1.Size = New System.Drawing.Size(181, 31)
        Me.lblSHIME1.TabIndex = 10152
        Me.lblSHIME1.Text = "2015年01月01日"
        Me.lblSHIME1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picSHIME1_ON
        '
        Me.picSHIME1_ON.Image = CType(resources.GetObject("picSHIME1_ON.Image"), System.Drawing.Image)
        Me.picSHIME1_ON.Location = New System.Drawing.Point(42, 165)
        Me.picSHIME1_ON.Name = "picSHIME1_ON"
        Me.picSHIME1_ON.Size = New System.Drawing.Size(62, 62)
        Me.picSHIME1_ON.TabIndex = 10151
        Me.picSHIME1_ON.TabStop = False
        Me.picSHIME1_ON.Visible = False
        Me.picSHIME1_ON.WaitOnLoad = True
        '
        'picSHIME1_OFF
        '
        Me.picSHIME1_OFF.Image = CType(resources.GetObject("picSHIME1_OFF.Image"), System.Drawing.Image)
        Me.picSHIME1_OFF.Location = New System.Drawing.Point(42, 165)
        Me.picSHIME1_OFF.Name = "picSHIME1_OFF"
        Me.picSHIME1_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picSHIME1_OFF.TabIndex = 10150
        Me.picSHIME1_OFF.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(116, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(298, 24)
        Me.Label7.TabIndex = 10154
        Me.Label7.Text = "変更分だけの請求書は印刷できません。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(115, 289)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(202, 24)
        Me.Label8.TabIndex = 10155
        Me.Label8.Text = "請求する時に使用します。"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 426)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(628, 30)
        Me.StatusStrip1.TabIndex = 10181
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
        'btnZENKURI
        '
        Me.btnZENKURI.BackColor = System.Drawing.Color.SteelBlue
        Me.btnZENKURI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnZENKURI.ForeColor = System.Drawing.Color.White
        Me.btnZENKURI.Image = CType(resources.GetObject("btnZENKURI.Image"), System.Drawing.Image)
        Me.btnZENKURI.Location = New System.Drawing.Point(454, 333)
        Me.btnZENKURI.Name = "btnZENKURI"
        Me.btnZENKURI.Size = New System.Drawing.Size(120, 70)
        Me.btnZENKURI.TabIndex = 10212
        Me.btnZENKURI.Text = vbCrLf & "　"
        Me.btnZENKURI.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.LightBlue
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(294, 332)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10211
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'frm63売掛_前月選択
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(628, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnZENKURI)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSHIME2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picSHIME2_ON)
        Me.Controls.Add(Me.picSHIME2_OFF)
        Me.Controls.Add(Me.lblSHIME1)
        Me.Controls.Add(Me.picSHIME1_ON)
        Me.Controls.Add(Me.picSHIME1_OFF)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCHOZAI)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm63売掛_前月選択"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        CType(Me.picSHIME2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSHIME2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSHIME1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSHIME1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCHOZAI As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblSHIME2 As System.Windows.Forms.Label
    Friend WithEvents picSHIME2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picSHIME2_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblSHIME1 As System.Windows.Forms.Label
    Friend WithEvents picSHIME1_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picSHIME1_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnZENKURI As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
End Class
