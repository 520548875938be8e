<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm46日報_摘要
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm46日報_摘要))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblKOMOKU = New System.Windows.Forms.Label()
        Me.lblKINGAKU = New System.Windows.Forms.Label()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTEKIYO = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnSAKUSEI = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(37, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(212, 16)
        Me.Label7.TabIndex = 10048
        Me.Label7.Text = "摘要を入力してください。"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKOMOKU
        '
        Me.lblKOMOKU.BackColor = System.Drawing.Color.Lavender
        Me.lblKOMOKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOMOKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOMOKU.ForeColor = System.Drawing.Color.Black
        Me.lblKOMOKU.Location = New System.Drawing.Point(131, 137)
        Me.lblKOMOKU.Name = "lblKOMOKU"
        Me.lblKOMOKU.Size = New System.Drawing.Size(203, 28)
        Me.lblKOMOKU.TabIndex = 10045
        Me.lblKOMOKU.Text = "通信費"
        Me.lblKOMOKU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKINGAKU
        '
        Me.lblKINGAKU.BackColor = System.Drawing.Color.Lavender
        Me.lblKINGAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU.ForeColor = System.Drawing.Color.Black
        Me.lblKINGAKU.Location = New System.Drawing.Point(131, 172)
        Me.lblKINGAKU.Name = "lblKINGAKU"
        Me.lblKINGAKU.Size = New System.Drawing.Size(107, 28)
        Me.lblKINGAKU.TabIndex = 10044
        Me.lblKINGAKU.Text = "630"
        Me.lblKINGAKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKUBUN
        '
        Me.lblKUBUN.BackColor = System.Drawing.Color.Lavender
        Me.lblKUBUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKUBUN.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.Black
        Me.lblKUBUN.Location = New System.Drawing.Point(131, 102)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.Size = New System.Drawing.Size(107, 28)
        Me.lblKUBUN.TabIndex = 10043
        Me.lblKUBUN.Text = "出金"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(36, 137)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 28)
        Me.Label10.TabIndex = 10042
        Me.Label10.Text = "詳　細"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(36, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 28)
        Me.Label5.TabIndex = 10041
        Me.Label5.Text = "摘　要"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTEKIYO
        '
        Me.txtTEKIYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTEKIYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTEKIYO.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTEKIYO.Location = New System.Drawing.Point(131, 207)
        Me.txtTEKIYO.MaxLength = 100
        Me.txtTEKIYO.Name = "txtTEKIYO"
        Me.txtTEKIYO.Size = New System.Drawing.Size(483, 28)
        Me.txtTEKIYO.TabIndex = 10040
        Me.txtTEKIYO.Text = "切手 80円1枚　50円11枚"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(36, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 28)
        Me.Label4.TabIndex = 10039
        Me.Label4.Text = "金　額"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(36, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 28)
        Me.Label1.TabIndex = 10038
        Me.Label1.Text = "区　分"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCLOSE.Image = CType(resources.GetObject("btnCLOSE.Image"), System.Drawing.Image)
        Me.btnCLOSE.Location = New System.Drawing.Point(323, 258)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 70)
        Me.btnCLOSE.TabIndex = 10074
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnSAKUSEI
        '
        Me.btnSAKUSEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnSAKUSEI.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSAKUSEI.Image = CType(resources.GetObject("btnSAKUSEI.Image"), System.Drawing.Image)
        Me.btnSAKUSEI.Location = New System.Drawing.Point(473, 258)
        Me.btnSAKUSEI.Name = "btnSAKUSEI"
        Me.btnSAKUSEI.Size = New System.Drawing.Size(120, 70)
        Me.btnSAKUSEI.TabIndex = 10076
        Me.btnSAKUSEI.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(651, 45)
        Me.Panel3.TabIndex = 10077
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "摘要設定"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 368)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(648, 30)
        Me.StatusStrip1.TabIndex = 10078
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.Text = "ERROR MESSAGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(601, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'frm46日報_摘要
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(648, 398)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnSAKUSEI)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblKOMOKU)
        Me.Controls.Add(Me.lblKINGAKU)
        Me.Controls.Add(Me.lblKUBUN)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTEKIYO)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm46日報_摘要"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As Label
    Friend WithEvents lblKOMOKU As Label
    Friend WithEvents lblKINGAKU As Label
    Friend WithEvents lblKUBUN As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTEKIYO As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Public WithEvents btnCLOSE As Button
    Friend WithEvents btnSAKUSEI As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents picHELP As PictureBox
End Class
