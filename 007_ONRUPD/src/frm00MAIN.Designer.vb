<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm00MAIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm00MAIN))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.lblSAIKIDOU = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(26, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(514, 25)
        Me.Label2.TabIndex = 1075
        Me.Label2.Text = "サーバのパス "" & SYS_SVR_PATH & "" が無効なため起動できません。"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 28)
        Me.Label1.TabIndex = 1074
        Me.Label1.Text = "IxneVik START"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timSTART
        '
        Me.timSTART.Interval = 1000
        '
        'lblSAIKIDOU
        '
        Me.lblSAIKIDOU.BackColor = System.Drawing.Color.Yellow
        Me.lblSAIKIDOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSAIKIDOU.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSAIKIDOU.ForeColor = System.Drawing.Color.Black
        Me.lblSAIKIDOU.Location = New System.Drawing.Point(270, 197)
        Me.lblSAIKIDOU.Name = "lblSAIKIDOU"
        Me.lblSAIKIDOU.Size = New System.Drawing.Size(290, 70)
        Me.lblSAIKIDOU.TabIndex = 1078
        Me.lblSAIKIDOU.Text = "再起動中"
        Me.lblSAIKIDOU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.Controls.Add(Me.picHELP)
        Me.Panel2.Controls.Add(Me.lblTITLE)
        Me.Panel2.Location = New System.Drawing.Point(-1, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 50)
        Me.Panel2.TabIndex = 3767
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(747, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10220
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(61, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(509, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "スタート"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnCANCEL)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(221, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(565, 356)
        Me.Panel1.TabIndex = 3768
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(420, 268)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4354
        Me.btnCANCEL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCANCEL.UseVisualStyleBackColor = False
        Me.btnCANCEL.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(65, 130)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(78, 66)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3769
        Me.PictureBox1.TabStop = False
        '
        'frm00MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblSAIKIDOU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm00MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents timSTART As System.Windows.Forms.Timer
    Friend WithEvents lblSAIKIDOU As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents btnCANCEL As Button
End Class
