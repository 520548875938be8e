<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm06VERSIONUP
    Inherits System.Windows.Forms.Form

    'Form ，オーバーライドしてコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm06VERSIONUP))
        Me.lblMSG2 = New System.Windows.Forms.Label()
        Me.lblProdact = New System.Windows.Forms.Label()
        Me.btnBACK = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnNEXT = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblProgressMSG = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.btnEND = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMSG2
        '
        Me.lblMSG2.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG2.ForeColor = System.Drawing.Color.Black
        Me.lblMSG2.Location = New System.Drawing.Point(26, 64)
        Me.lblMSG2.Name = "lblMSG2"
        Me.lblMSG2.Size = New System.Drawing.Size(514, 60)
        Me.lblMSG2.TabIndex = 1069
        Me.lblMSG2.Text = "バージョンアップしますか？"
        '
        'lblProdact
        '
        Me.lblProdact.BackColor = System.Drawing.Color.Transparent
        Me.lblProdact.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblProdact.ForeColor = System.Drawing.Color.White
        Me.lblProdact.Location = New System.Drawing.Point(12, 79)
        Me.lblProdact.Name = "lblProdact"
        Me.lblProdact.Size = New System.Drawing.Size(192, 28)
        Me.lblProdact.TabIndex = 1065
        Me.lblProdact.Text = "IxneVik Update"
        Me.lblProdact.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBACK
        '
        Me.btnBACK.Image = CType(resources.GetObject("btnBACK.Image"), System.Drawing.Image)
        Me.btnBACK.Location = New System.Drawing.Point(269, 260)
        Me.btnBACK.Name = "btnBACK"
        Me.btnBACK.Size = New System.Drawing.Size(120, 70)
        Me.btnBACK.TabIndex = 1064
        Me.btnBACK.UseVisualStyleBackColor = True
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(0, 313)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(86, 22)
        Me.btnFOCUS.TabIndex = 1063
        Me.btnFOCUS.Text = "Focus"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'btnNEXT
        '
        Me.btnNEXT.Image = CType(resources.GetObject("btnNEXT.Image"), System.Drawing.Image)
        Me.btnNEXT.Location = New System.Drawing.Point(410, 260)
        Me.btnNEXT.Name = "btnNEXT"
        Me.btnNEXT.Size = New System.Drawing.Size(120, 70)
        Me.btnNEXT.TabIndex = 1062
        Me.btnNEXT.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 33)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(462, 27)
        Me.ProgressBar1.TabIndex = 1071
        '
        'lblProgressMSG
        '
        Me.lblProgressMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblProgressMSG.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblProgressMSG.ForeColor = System.Drawing.Color.Black
        Me.lblProgressMSG.Location = New System.Drawing.Point(13, 2)
        Me.lblProgressMSG.Name = "lblProgressMSG"
        Me.lblProgressMSG.Size = New System.Drawing.Size(478, 28)
        Me.lblProgressMSG.TabIndex = 1070
        Me.lblProgressMSG.Text = "AAAAAAAAAA"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.lblProgressMSG)
        Me.Panel1.Location = New System.Drawing.Point(20, 135)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(530, 88)
        Me.Panel1.TabIndex = 1072
        '
        'Timer1
        '
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(65, 130)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(78, 66)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1074
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.Controls.Add(Me.picHELP)
        Me.Panel2.Controls.Add(Me.lblTITLE)
        Me.Panel2.Location = New System.Drawing.Point(-1, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 50)
        Me.Panel2.TabIndex = 3766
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
        Me.lblTITLE.Text = "アップデート"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.lblMSG1)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.lblMSG2)
        Me.Panel3.Controls.Add(Me.btnBACK)
        Me.Panel3.Controls.Add(Me.btnFOCUS)
        Me.Panel3.Controls.Add(Me.btnNEXT)
        Me.Panel3.Controls.Add(Me.btnEND)
        Me.Panel3.Location = New System.Drawing.Point(221, 72)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(565, 356)
        Me.Panel3.TabIndex = 3767
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.ForeColor = System.Drawing.Color.Black
        Me.lblMSG1.Location = New System.Drawing.Point(26, 27)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(514, 25)
        Me.lblMSG1.TabIndex = 1073
        Me.lblMSG1.Text = "の新しいプログラムが存在します。"
        '
        'btnEND
        '
        Me.btnEND.Image = CType(resources.GetObject("btnEND.Image"), System.Drawing.Image)
        Me.btnEND.Location = New System.Drawing.Point(430, 241)
        Me.btnEND.Name = "btnEND"
        Me.btnEND.Size = New System.Drawing.Size(120, 70)
        Me.btnEND.TabIndex = 1074
        Me.btnEND.UseVisualStyleBackColor = True
        Me.btnEND.Visible = False
        '
        'frm06VERSIONUP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblProdact)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm06VERSIONUP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMSG2 As System.Windows.Forms.Label
    Friend WithEvents lblProdact As System.Windows.Forms.Label
    Friend WithEvents btnBACK As System.Windows.Forms.Button
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Friend WithEvents btnNEXT As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgressMSG As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblMSG1 As System.Windows.Forms.Label
    Friend WithEvents btnEND As System.Windows.Forms.Button
End Class
