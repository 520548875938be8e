<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm20レジ袋確認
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20レジ袋確認))
        Me.btnFUKURO1 = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.btnFUKURO2 = New System.Windows.Forms.Button()
        Me.btnFUKURO3 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnFUKURO4 = New System.Windows.Forms.Button()
        Me.btnMAISU11 = New System.Windows.Forms.Button()
        Me.btnMAISU12 = New System.Windows.Forms.Button()
        Me.btnMAISU13 = New System.Windows.Forms.Button()
        Me.btnMAISU23 = New System.Windows.Forms.Button()
        Me.btnMAISU22 = New System.Windows.Forms.Button()
        Me.btnMAISU21 = New System.Windows.Forms.Button()
        Me.btnMAISU33 = New System.Windows.Forms.Button()
        Me.btnMAISU32 = New System.Windows.Forms.Button()
        Me.btnMAISU31 = New System.Windows.Forms.Button()
        Me.btnMAISU43 = New System.Windows.Forms.Button()
        Me.btnMAISU42 = New System.Windows.Forms.Button()
        Me.btnMAISU41 = New System.Windows.Forms.Button()
        Me.pnlFUKURO1 = New System.Windows.Forms.Panel()
        Me.pnlFUKURO2 = New System.Windows.Forms.Panel()
        Me.pnlFUKURO3 = New System.Windows.Forms.Panel()
        Me.pnlFUKURO4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRESET = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFUKURO1.SuspendLayout()
        Me.pnlFUKURO2.SuspendLayout()
        Me.pnlFUKURO3.SuspendLayout()
        Me.pnlFUKURO4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFUKURO1
        '
        Me.btnFUKURO1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnFUKURO1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFUKURO1.Location = New System.Drawing.Point(0, 0)
        Me.btnFUKURO1.Name = "btnFUKURO1"
        Me.btnFUKURO1.Size = New System.Drawing.Size(125, 70)
        Me.btnFUKURO1.TabIndex = 1
        Me.btnFUKURO1.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(450, 200)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 0
        Me.btnKAKUTEI.UseVisualStyleBackColor = True
        '
        'btnFUKURO2
        '
        Me.btnFUKURO2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnFUKURO2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFUKURO2.Location = New System.Drawing.Point(0, 0)
        Me.btnFUKURO2.Name = "btnFUKURO2"
        Me.btnFUKURO2.Size = New System.Drawing.Size(125, 70)
        Me.btnFUKURO2.TabIndex = 2
        Me.btnFUKURO2.UseVisualStyleBackColor = False
        '
        'btnFUKURO3
        '
        Me.btnFUKURO3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnFUKURO3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFUKURO3.Location = New System.Drawing.Point(0, 0)
        Me.btnFUKURO3.Name = "btnFUKURO3"
        Me.btnFUKURO3.Size = New System.Drawing.Size(125, 70)
        Me.btnFUKURO3.TabIndex = 3
        Me.btnFUKURO3.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(598, 30)
        Me.StatusStrip1.TabIndex = 10167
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
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(599, 50)
        Me.Panel3.TabIndex = 10168
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(528, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(433, 30)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "レジ袋は必要ですか？"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFUKURO4
        '
        Me.btnFUKURO4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnFUKURO4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFUKURO4.Location = New System.Drawing.Point(0, 0)
        Me.btnFUKURO4.Name = "btnFUKURO4"
        Me.btnFUKURO4.Size = New System.Drawing.Size(125, 70)
        Me.btnFUKURO4.TabIndex = 4
        Me.btnFUKURO4.UseVisualStyleBackColor = False
        '
        'btnMAISU11
        '
        Me.btnMAISU11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU11.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU11.Location = New System.Drawing.Point(140, 0)
        Me.btnMAISU11.Name = "btnMAISU11"
        Me.btnMAISU11.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU11.TabIndex = 10169
        Me.btnMAISU11.Text = "1枚"
        Me.btnMAISU11.UseVisualStyleBackColor = False
        '
        'btnMAISU12
        '
        Me.btnMAISU12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU12.Location = New System.Drawing.Point(220, 0)
        Me.btnMAISU12.Name = "btnMAISU12"
        Me.btnMAISU12.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU12.TabIndex = 10170
        Me.btnMAISU12.Text = "2枚"
        Me.btnMAISU12.UseVisualStyleBackColor = False
        '
        'btnMAISU13
        '
        Me.btnMAISU13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU13.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU13.Location = New System.Drawing.Point(300, 0)
        Me.btnMAISU13.Name = "btnMAISU13"
        Me.btnMAISU13.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU13.TabIndex = 10171
        Me.btnMAISU13.Text = "3枚"
        Me.btnMAISU13.UseVisualStyleBackColor = False
        '
        'btnMAISU23
        '
        Me.btnMAISU23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU23.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU23.Location = New System.Drawing.Point(300, 0)
        Me.btnMAISU23.Name = "btnMAISU23"
        Me.btnMAISU23.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU23.TabIndex = 10174
        Me.btnMAISU23.Text = "3枚"
        Me.btnMAISU23.UseVisualStyleBackColor = False
        '
        'btnMAISU22
        '
        Me.btnMAISU22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU22.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU22.Location = New System.Drawing.Point(220, 0)
        Me.btnMAISU22.Name = "btnMAISU22"
        Me.btnMAISU22.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU22.TabIndex = 10173
        Me.btnMAISU22.Text = "2枚"
        Me.btnMAISU22.UseVisualStyleBackColor = False
        '
        'btnMAISU21
        '
        Me.btnMAISU21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU21.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU21.Location = New System.Drawing.Point(140, 0)
        Me.btnMAISU21.Name = "btnMAISU21"
        Me.btnMAISU21.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU21.TabIndex = 10172
        Me.btnMAISU21.Text = "1枚"
        Me.btnMAISU21.UseVisualStyleBackColor = False
        '
        'btnMAISU33
        '
        Me.btnMAISU33.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU33.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU33.Location = New System.Drawing.Point(300, 0)
        Me.btnMAISU33.Name = "btnMAISU33"
        Me.btnMAISU33.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU33.TabIndex = 10177
        Me.btnMAISU33.Text = "3枚"
        Me.btnMAISU33.UseVisualStyleBackColor = False
        '
        'btnMAISU32
        '
        Me.btnMAISU32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU32.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU32.Location = New System.Drawing.Point(220, 0)
        Me.btnMAISU32.Name = "btnMAISU32"
        Me.btnMAISU32.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU32.TabIndex = 10176
        Me.btnMAISU32.Text = "2枚"
        Me.btnMAISU32.UseVisualStyleBackColor = False
        '
        'btnMAISU31
        '
        Me.btnMAISU31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU31.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU31.Location = New System.Drawing.Point(140, 0)
        Me.btnMAISU31.Name = "btnMAISU31"
        Me.btnMAISU31.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU31.TabIndex = 10175
        Me.btnMAISU31.Text = "1枚"
        Me.btnMAISU31.UseVisualStyleBackColor = False
        '
        'btnMAISU43
        '
        Me.btnMAISU43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU43.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU43.Location = New System.Drawing.Point(300, 0)
        Me.btnMAISU43.Name = "btnMAISU43"
        Me.btnMAISU43.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU43.TabIndex = 10180
        Me.btnMAISU43.Text = "3枚"
        Me.btnMAISU43.UseVisualStyleBackColor = False
        '
        'btnMAISU42
        '
        Me.btnMAISU42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU42.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU42.Location = New System.Drawing.Point(220, 0)
        Me.btnMAISU42.Name = "btnMAISU42"
        Me.btnMAISU42.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU42.TabIndex = 10179
        Me.btnMAISU42.Text = "2枚"
        Me.btnMAISU42.UseVisualStyleBackColor = False
        '
        'btnMAISU41
        '
        Me.btnMAISU41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMAISU41.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMAISU41.Location = New System.Drawing.Point(140, 0)
        Me.btnMAISU41.Name = "btnMAISU41"
        Me.btnMAISU41.Size = New System.Drawing.Size(70, 70)
        Me.btnMAISU41.TabIndex = 10178
        Me.btnMAISU41.Text = "1枚"
        Me.btnMAISU41.UseVisualStyleBackColor = False
        '
        'pnlFUKURO1
        '
        Me.pnlFUKURO1.Controls.Add(Me.btnMAISU13)
        Me.pnlFUKURO1.Controls.Add(Me.btnMAISU12)
        Me.pnlFUKURO1.Controls.Add(Me.btnMAISU11)
        Me.pnlFUKURO1.Controls.Add(Me.btnFUKURO1)
        Me.pnlFUKURO1.Location = New System.Drawing.Point(30, 115)
        Me.pnlFUKURO1.Name = "pnlFUKURO1"
        Me.pnlFUKURO1.Size = New System.Drawing.Size(376, 72)
        Me.pnlFUKURO1.TabIndex = 10181
        '
        'pnlFUKURO2
        '
        Me.pnlFUKURO2.Controls.Add(Me.btnMAISU23)
        Me.pnlFUKURO2.Controls.Add(Me.btnMAISU22)
        Me.pnlFUKURO2.Controls.Add(Me.btnMAISU21)
        Me.pnlFUKURO2.Controls.Add(Me.btnFUKURO2)
        Me.pnlFUKURO2.Location = New System.Drawing.Point(30, 200)
        Me.pnlFUKURO2.Name = "pnlFUKURO2"
        Me.pnlFUKURO2.Size = New System.Drawing.Size(376, 72)
        Me.pnlFUKURO2.TabIndex = 10182
        '
        'pnlFUKURO3
        '
        Me.pnlFUKURO3.Controls.Add(Me.btnMAISU33)
        Me.pnlFUKURO3.Controls.Add(Me.btnMAISU32)
        Me.pnlFUKURO3.Controls.Add(Me.btnMAISU31)
        Me.pnlFUKURO3.Controls.Add(Me.btnFUKURO3)
        Me.pnlFUKURO3.Location = New System.Drawing.Point(30, 285)
        Me.pnlFUKURO3.Name = "pnlFUKURO3"
        Me.pnlFUKURO3.Size = New System.Drawing.Size(376, 72)
        Me.pnlFUKURO3.TabIndex = 10183
        '
        'pnlFUKURO4
        '
        Me.pnlFUKURO4.Controls.Add(Me.btnMAISU43)
        Me.pnlFUKURO4.Controls.Add(Me.btnMAISU42)
        Me.pnlFUKURO4.Controls.Add(Me.btnMAISU41)
        Me.pnlFUKURO4.Controls.Add(Me.btnFUKURO4)
        Me.pnlFUKURO4.Location = New System.Drawing.Point(30, 370)
        Me.pnlFUKURO4.Name = "pnlFUKURO4"
        Me.pnlFUKURO4.Size = New System.Drawing.Size(376, 72)
        Me.pnlFUKURO4.TabIndex = 10184
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(30, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(405, 30)
        Me.Label1.TabIndex = 10185
        Me.Label1.Text = "必要な枚数を選んでください。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRESET
        '
        Me.btnRESET.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.btnRESET.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRESET.Location = New System.Drawing.Point(450, 150)
        Me.btnRESET.Name = "btnRESET"
        Me.btnRESET.Size = New System.Drawing.Size(120, 36)
        Me.btnRESET.TabIndex = 10186
        Me.btnRESET.Text = "選択リセット"
        Me.btnRESET.UseVisualStyleBackColor = False
        '
        'frm20レジ袋確認
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(598, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRESET)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlFUKURO4)
        Me.Controls.Add(Me.pnlFUKURO3)
        Me.Controls.Add(Me.pnlFUKURO2)
        Me.Controls.Add(Me.pnlFUKURO1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm20レジ袋確認"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFUKURO1.ResumeLayout(False)
        Me.pnlFUKURO2.ResumeLayout(False)
        Me.pnlFUKURO3.ResumeLayout(False)
        Me.pnlFUKURO4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFUKURO1 As System.Windows.Forms.Button
    Friend WithEvents btnKAKUTEI As System.Windows.Forms.Button
    Friend WithEvents btnFUKURO2 As System.Windows.Forms.Button
    Friend WithEvents btnFUKURO3 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnFUKURO4 As System.Windows.Forms.Button
    Friend WithEvents btnMAISU11 As Button
    Friend WithEvents btnMAISU12 As Button
    Friend WithEvents btnMAISU13 As Button
    Friend WithEvents btnMAISU23 As Button
    Friend WithEvents btnMAISU22 As Button
    Friend WithEvents btnMAISU21 As Button
    Friend WithEvents btnMAISU33 As Button
    Friend WithEvents btnMAISU32 As Button
    Friend WithEvents btnMAISU31 As Button
    Friend WithEvents btnMAISU43 As Button
    Friend WithEvents btnMAISU42 As Button
    Friend WithEvents btnMAISU41 As Button
    Friend WithEvents pnlFUKURO1 As Panel
    Friend WithEvents pnlFUKURO2 As Panel
    Friend WithEvents pnlFUKURO3 As Panel
    Friend WithEvents pnlFUKURO4 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents btnRESET As Button
End Class
