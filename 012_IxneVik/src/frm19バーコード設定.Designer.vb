<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm19バーコード設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm19バーコード設定))
        Me.lblKANID_HD = New System.Windows.Forms.Label()
        Me.lblKANNA_HD = New System.Windows.Forms.Label()
        Me.lblKANID = New System.Windows.Forms.Label()
        Me.lblKANNA = New System.Windows.Forms.Label()
        Me.lblKANSX = New System.Windows.Forms.Label()
        Me.lblKANBD = New System.Windows.Forms.Label()
        Me.lblKANSX_HD = New System.Windows.Forms.Label()
        Me.lblKANBD_HD = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBARCD = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picBARCD = New System.Windows.Forms.PictureBox()
        Me.lblBARCD = New System.Windows.Forms.Label()
        Me.lblCD = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picBARCD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblKANID_HD
        '
        Me.lblKANID_HD.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblKANID_HD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID_HD.ForeColor = System.Drawing.Color.White
        Me.lblKANID_HD.Location = New System.Drawing.Point(35, 80)
        Me.lblKANID_HD.Name = "lblKANID_HD"
        Me.lblKANID_HD.Size = New System.Drawing.Size(108, 30)
        Me.lblKANID_HD.TabIndex = 62
        Me.lblKANID_HD.Text = "患者ＩＤ"
        Me.lblKANID_HD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANNA_HD
        '
        Me.lblKANNA_HD.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblKANNA_HD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA_HD.ForeColor = System.Drawing.Color.White
        Me.lblKANNA_HD.Location = New System.Drawing.Point(35, 120)
        Me.lblKANNA_HD.Name = "lblKANNA_HD"
        Me.lblKANNA_HD.Size = New System.Drawing.Size(108, 30)
        Me.lblKANNA_HD.TabIndex = 60
        Me.lblKANNA_HD.Text = "患者氏名"
        Me.lblKANNA_HD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANID
        '
        Me.lblKANID.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANID.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANID.ForeColor = System.Drawing.Color.Black
        Me.lblKANID.Location = New System.Drawing.Point(146, 80)
        Me.lblKANID.Name = "lblKANID"
        Me.lblKANID.Size = New System.Drawing.Size(196, 30)
        Me.lblKANID.TabIndex = 65
        Me.lblKANID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANNA
        '
        Me.lblKANNA.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANNA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANNA.ForeColor = System.Drawing.Color.Black
        Me.lblKANNA.Location = New System.Drawing.Point(146, 120)
        Me.lblKANNA.Name = "lblKANNA"
        Me.lblKANNA.Size = New System.Drawing.Size(196, 30)
        Me.lblKANNA.TabIndex = 63
        Me.lblKANNA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANSX
        '
        Me.lblKANSX.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANSX.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANSX.ForeColor = System.Drawing.Color.Black
        Me.lblKANSX.Location = New System.Drawing.Point(490, 80)
        Me.lblKANSX.Name = "lblKANSX"
        Me.lblKANSX.Size = New System.Drawing.Size(152, 30)
        Me.lblKANSX.TabIndex = 71
        Me.lblKANSX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANBD
        '
        Me.lblKANBD.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANBD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBD.ForeColor = System.Drawing.Color.Black
        Me.lblKANBD.Location = New System.Drawing.Point(490, 120)
        Me.lblKANBD.Name = "lblKANBD"
        Me.lblKANBD.Size = New System.Drawing.Size(152, 30)
        Me.lblKANBD.TabIndex = 69
        Me.lblKANBD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKANSX_HD
        '
        Me.lblKANSX_HD.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblKANSX_HD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANSX_HD.ForeColor = System.Drawing.Color.White
        Me.lblKANSX_HD.Location = New System.Drawing.Point(379, 80)
        Me.lblKANSX_HD.Name = "lblKANSX_HD"
        Me.lblKANSX_HD.Size = New System.Drawing.Size(108, 30)
        Me.lblKANSX_HD.TabIndex = 68
        Me.lblKANSX_HD.Text = "性別"
        Me.lblKANSX_HD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANBD_HD
        '
        Me.lblKANBD_HD.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblKANBD_HD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANBD_HD.ForeColor = System.Drawing.Color.White
        Me.lblKANBD_HD.Location = New System.Drawing.Point(379, 120)
        Me.lblKANBD_HD.Name = "lblKANBD_HD"
        Me.lblKANBD_HD.Size = New System.Drawing.Size(108, 30)
        Me.lblKANBD_HD.TabIndex = 66
        Me.lblKANBD_HD.Text = "生年月日"
        Me.lblKANBD_HD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(35, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 31)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "バーコードの値"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBARCD
        '
        Me.txtBARCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBARCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBARCD.Location = New System.Drawing.Point(145, 160)
        Me.txtBARCD.Name = "txtBARCD"
        Me.txtBARCD.Size = New System.Drawing.Size(197, 31)
        Me.txtBARCD.TabIndex = 73
        Me.txtBARCD.Text = "1234567890123"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(680, 50)
        Me.Panel3.TabIndex = 10162
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(433, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "ポイントサービス用バーコード 設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(382, 217)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10165
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(522, 217)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10164
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 318)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(678, 30)
        Me.StatusStrip1.TabIndex = 10166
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
        'picBARCD
        '
        Me.picBARCD.Image = CType(resources.GetObject("picBARCD.Image"), System.Drawing.Image)
        Me.picBARCD.Location = New System.Drawing.Point(146, 201)
        Me.picBARCD.Name = "picBARCD"
        Me.picBARCD.Size = New System.Drawing.Size(77, 35)
        Me.picBARCD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBARCD.TabIndex = 10167
        Me.picBARCD.TabStop = False
        '
        'lblBARCD
        '
        Me.lblBARCD.BackColor = System.Drawing.Color.Transparent
        Me.lblBARCD.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBARCD.ForeColor = System.Drawing.Color.Black
        Me.lblBARCD.Location = New System.Drawing.Point(227, 204)
        Me.lblBARCD.Name = "lblBARCD"
        Me.lblBARCD.Size = New System.Drawing.Size(69, 31)
        Me.lblBARCD.TabIndex = 10168
        Me.lblBARCD.Text = "割付済"
        Me.lblBARCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCD
        '
        Me.lblCD.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCD.ForeColor = System.Drawing.Color.Black
        Me.lblCD.Location = New System.Drawing.Point(345, 161)
        Me.lblCD.Name = "lblCD"
        Me.lblCD.Size = New System.Drawing.Size(19, 30)
        Me.lblCD.TabIndex = 10169
        Me.lblCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm19バーコード設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(678, 348)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCD)
        Me.Controls.Add(Me.lblBARCD)
        Me.Controls.Add(Me.picBARCD)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblKANSX)
        Me.Controls.Add(Me.lblKANBD)
        Me.Controls.Add(Me.lblKANSX_HD)
        Me.Controls.Add(Me.lblKANBD_HD)
        Me.Controls.Add(Me.lblKANID)
        Me.Controls.Add(Me.lblKANNA)
        Me.Controls.Add(Me.lblKANID_HD)
        Me.Controls.Add(Me.lblKANNA_HD)
        Me.Controls.Add(Me.txtBARCD)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm19バーコード設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picBARCD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblKANID_HD As Label
    Friend WithEvents lblKANNA_HD As Label
    Friend WithEvents lblKANID As Label
    Friend WithEvents lblKANNA As Label
    Friend WithEvents lblKANSX As Label
    Friend WithEvents lblKANBD As Label
    Friend WithEvents lblKANSX_HD As Label
    Friend WithEvents lblKANBD_HD As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtBARCD As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnKAKUTEI As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents picBARCD As PictureBox
    Friend WithEvents lblBARCD As Label
    Friend WithEvents lblCD As Label
End Class
