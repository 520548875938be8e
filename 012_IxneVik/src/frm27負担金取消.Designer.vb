<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm27負担金取消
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
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm27負担金取消))
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picTORIKESHI_ON = New System.Windows.Forms.PictureBox()
        Me.picTORIKESHI_OFF = New System.Windows.Forms.PictureBox()
        Me.picKEIHI_ON = New System.Windows.Forms.PictureBox()
        Me.picKEIHI_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTORIKESHI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTORIKESHI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKEIHI_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKEIHI_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Location = New System.Drawing.Point(469, 378)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(75, 23)
        Me.btnFOCUS.TabIndex = 10143
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 374)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(648, 30)
        Me.StatusStrip1.TabIndex = 10142
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(488, 284)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 69)
        Me.btnKAKUTEI.TabIndex = 10140
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(342, 283)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10141
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(648, 50)
        Me.Panel3.TabIndex = 10138
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(594, 5)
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
        Me.lblTITLE.Text = "負担金未収取消"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(120, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 31)
        Me.Label1.TabIndex = 10145
        Me.Label1.Text = "未収取消"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(120, 226)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 31)
        Me.Label2.TabIndex = 10146
        Me.Label2.Text = "経費計上"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(235, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(355, 23)
        Me.Label3.TabIndex = 10147
        Me.Label3.Text = "システムの誤操作で発生した負担金を取消します。"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(235, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 23)
        Me.Label4.TabIndex = 10148
        Me.Label4.Text = "します。"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(25, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(476, 36)
        Me.Label5.TabIndex = 10149
        Me.Label5.Text = "負担金の未収金額を削除します。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picTORIKESHI_ON
        '
        Me.picTORIKESHI_ON.Image = CType(resources.GetObject("picTORIKESHI_ON.Image"), System.Drawing.Image)
        Me.picTORIKESHI_ON.Location = New System.Drawing.Point(64, 150)
        Me.picTORIKESHI_ON.Name = "picTORIKESHI_ON"
        Me.picTORIKESHI_ON.Size = New System.Drawing.Size(48, 48)
        Me.picTORIKESHI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTORIKESHI_ON.TabIndex = 10230
        Me.picTORIKESHI_ON.TabStop = False
        Me.picTORIKESHI_ON.Visible = False
        Me.picTORIKESHI_ON.WaitOnLoad = True
        '
        'picTORIKESHI_OFF
        '
        Me.picTORIKESHI_OFF.Image = CType(resources.GetObject("picTORIKESHI_OFF.Image"), System.Drawing.Image)
        Me.picTORIKESHI_OFF.Location = New System.Drawing.Point(64, 150)
        Me.picTORIKESHI_OFF.Name = "picTORIKESHI_OFF"
        Me.picTORIKESHI_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picTORIKESHI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTORIKESHI_OFF.TabIndex = 10229
        Me.picTORIKESHI_OFF.TabStop = False
        '
        'picKEIHI_ON
        '
        Me.picKEIHI_ON.Image = CType(resources.GetObject("picKEIHI_ON.Image"), System.Drawing.Image)
        Me.picKEIHI_ON.Location = New System.Drawing.Point(64, 216)
        Me.picKEIHI_ON.Name = "picKEIHI_ON"
        Me.picKEIHI_ON.Size = New System.Drawing.Size(48, 48)
        Me.picKEIHI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKEIHI_ON.TabIndex = 10232
        Me.picKEIHI_ON.TabStop = False
        Me.picKEIHI_ON.Visible = False
        Me.picKEIHI_ON.WaitOnLoad = True
        '
        'picKEIHI_OFF
        '
        Me.picKEIHI_OFF.Image = CType(resources.GetObject("picKEIHI_OFF.Image"), System.Drawing.Image)
        Me.picKEIHI_OFF.Location = New System.Drawing.Point(64, 216)
        Me.picKEIHI_OFF.Name = "picKEIHI_OFF"
        Me.picKEIHI_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picKEIHI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKEIHI_OFF.TabIndex = 10231
        Me.picKEIHI_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(236, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(355, 23)
        Me.Label6.TabIndex = 10233
        Me.Label6.Text = "実際に発生した負担金で回収が難し時、経費に計上"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(55, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 23)
        Me.Label7.TabIndex = 10234
        Me.Label7.Text = "削除方法"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm27負担金取消
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(648, 404)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picKEIHI_ON)
        Me.Controls.Add(Me.picKEIHI_OFF)
        Me.Controls.Add(Me.picTORIKESHI_ON)
        Me.Controls.Add(Me.picTORIKESHI_OFF)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm27負担金取消"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTORIKESHI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTORIKESHI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKEIHI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKEIHI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnKAKUTEI As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picTORIKESHI_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picTORIKESHI_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents picKEIHI_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKEIHI_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
