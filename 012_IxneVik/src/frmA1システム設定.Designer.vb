<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmA1システム設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmA1システム設定))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblMeiryo6 = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblMeiryo8 = New System.Windows.Forms.Label()
        Me.lblMeiryo9 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblMeiryo6)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Controls.Add(Me.lblMeiryo8)
        Me.Panel3.Controls.Add(Me.lblMeiryo9)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1023, 55)
        Me.Panel3.TabIndex = 10155
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(973, 7)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10161
        Me.picHELP.TabStop = False
        '
        'lblMeiryo6
        '
        Me.lblMeiryo6.AutoSize = True
        Me.lblMeiryo6.BackColor = System.Drawing.Color.White
        Me.lblMeiryo6.Font = New System.Drawing.Font("メイリオ", 6.0!)
        Me.lblMeiryo6.Location = New System.Drawing.Point(530, 9)
        Me.lblMeiryo6.Name = "lblMeiryo6"
        Me.lblMeiryo6.Size = New System.Drawing.Size(56, 12)
        Me.lblMeiryo6.TabIndex = 10160
        Me.lblMeiryo6.Text = "メイリオ, 6pt"
        Me.lblMeiryo6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMeiryo6.Visible = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(67, 6)
        Me.lblTITLE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(391, 45)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "システム パラメータ設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMeiryo8
        '
        Me.lblMeiryo8.AutoSize = True
        Me.lblMeiryo8.BackColor = System.Drawing.Color.White
        Me.lblMeiryo8.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMeiryo8.Location = New System.Drawing.Point(530, 39)
        Me.lblMeiryo8.Name = "lblMeiryo8"
        Me.lblMeiryo8.Size = New System.Drawing.Size(78, 17)
        Me.lblMeiryo8.TabIndex = 10159
        Me.lblMeiryo8.Text = "メイリオ, 8pt"
        Me.lblMeiryo8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMeiryo8.Visible = False
        '
        'lblMeiryo9
        '
        Me.lblMeiryo9.AutoSize = True
        Me.lblMeiryo9.BackColor = System.Drawing.Color.White
        Me.lblMeiryo9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMeiryo9.Location = New System.Drawing.Point(614, 39)
        Me.lblMeiryo9.Name = "lblMeiryo9"
        Me.lblMeiryo9.Size = New System.Drawing.Size(83, 18)
        Me.lblMeiryo9.TabIndex = 10158
        Me.lblMeiryo9.Text = "メイリオ, 9pt"
        Me.lblMeiryo9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMeiryo9.Visible = False
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(892, 83)
        Me.btnCLOSE.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(119, 39)
        Me.btnCLOSE.TabIndex = 10156
        Me.btnCLOSE.Text = "戻る (ESC)"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 280)
        Me.Panel1.TabIndex = 10157
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.VScrollBar1)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(12, 132)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(998, 562)
        Me.Panel2.TabIndex = 10158
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 7
        Me.VScrollBar1.Location = New System.Drawing.Point(976, 1)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(20, 558)
        Me.VScrollBar1.TabIndex = 10159
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 718)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1022, 30)
        Me.StatusStrip1.TabIndex = 10160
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
        'frmA1システム設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1022, 748)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmA1システム設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMeiryo6 As System.Windows.Forms.Label
    Friend WithEvents lblMeiryo8 As System.Windows.Forms.Label
    Friend WithEvents lblMeiryo9 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
End Class
