<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm03EIGYOBI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm03EIGYOBI))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me._lblTitle_0 = New System.Windows.Forms.Label()
        Me.picEDATE2_ON = New System.Windows.Forms.PictureBox()
        Me.picEDATE2_OFF = New System.Windows.Forms.PictureBox()
        Me.lblEDATE2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picKAIJYO_ON = New System.Windows.Forms.PictureBox()
        Me.picKAIJYO_OFF = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlDATE2 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.btnCALENDER = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picEDATE2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEDATE2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKAIJYO_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKAIJYO_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDATE2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 392)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(818, 30)
        Me.StatusStrip1.TabIndex = 3763
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(640, 300)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 2
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(488, 300)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 3
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        '_lblTitle_0
        '
        Me._lblTitle_0.AutoSize = True
        Me._lblTitle_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_0.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblTitle_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblTitle_0.Location = New System.Drawing.Point(33, 17)
        Me._lblTitle_0.Name = "_lblTitle_0"
        Me._lblTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_0.Size = New System.Drawing.Size(350, 31)
        Me._lblTitle_0.TabIndex = 3766
        Me._lblTitle_0.Text = "開始する営業日を選んでください。"
        Me._lblTitle_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picEDATE2_ON
        '
        Me.picEDATE2_ON.Image = CType(resources.GetObject("picEDATE2_ON.Image"), System.Drawing.Image)
        Me.picEDATE2_ON.Location = New System.Drawing.Point(22, 0)
        Me.picEDATE2_ON.Name = "picEDATE2_ON"
        Me.picEDATE2_ON.Size = New System.Drawing.Size(62, 62)
        Me.picEDATE2_ON.TabIndex = 3771
        Me.picEDATE2_ON.TabStop = False
        Me.picEDATE2_ON.Visible = False
        Me.picEDATE2_ON.WaitOnLoad = True
        '
        'picEDATE2_OFF
        '
        Me.picEDATE2_OFF.Image = CType(resources.GetObject("picEDATE2_OFF.Image"), System.Drawing.Image)
        Me.picEDATE2_OFF.Location = New System.Drawing.Point(22, 0)
        Me.picEDATE2_OFF.Name = "picEDATE2_OFF"
        Me.picEDATE2_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picEDATE2_OFF.TabIndex = 3770
        Me.picEDATE2_OFF.TabStop = False
        '
        'lblEDATE2
        '
        Me.lblEDATE2.BackColor = System.Drawing.Color.Transparent
        Me.lblEDATE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEDATE2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEDATE2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEDATE2.Location = New System.Drawing.Point(97, 10)
        Me.lblEDATE2.Name = "lblEDATE2"
        Me.lblEDATE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEDATE2.Size = New System.Drawing.Size(226, 41)
        Me.lblEDATE2.TabIndex = 3773
        Me.lblEDATE2.Text = "2015年01月02日"
        Me.lblEDATE2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(137, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(176, 41)
        Me.Label1.TabIndex = 3775
        Me.Label1.Text = "精算済の解除"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picKAIJYO_ON
        '
        Me.picKAIJYO_ON.Image = CType(resources.GetObject("picKAIJYO_ON.Image"), System.Drawing.Image)
        Me.picKAIJYO_ON.Location = New System.Drawing.Point(62, 77)
        Me.picKAIJYO_ON.Name = "picKAIJYO_ON"
        Me.picKAIJYO_ON.Size = New System.Drawing.Size(62, 62)
        Me.picKAIJYO_ON.TabIndex = 3774
        Me.picKAIJYO_ON.TabStop = False
        Me.picKAIJYO_ON.Visible = False
        Me.picKAIJYO_ON.WaitOnLoad = True
        '
        'picKAIJYO_OFF
        '
        Me.picKAIJYO_OFF.Image = CType(resources.GetObject("picKAIJYO_OFF.Image"), System.Drawing.Image)
        Me.picKAIJYO_OFF.Location = New System.Drawing.Point(62, 77)
        Me.picKAIJYO_OFF.Name = "picKAIJYO_OFF"
        Me.picKAIJYO_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picKAIJYO_OFF.TabIndex = 3773
        Me.picKAIJYO_OFF.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(404, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(298, 24)
        Me.Label3.TabIndex = 3777
        Me.Label3.Text = "前回の精算を解除します（過不足継続）"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(364, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(344, 24)
        Me.Label4.TabIndex = 3778
        Me.Label4.Text = "翌営業日で開始します　[本日には戻れません]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(404, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(266, 24)
        Me.Label5.TabIndex = 3779
        Me.Label5.Text = "※本日精算済のため確認しています"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDATE2
        '
        Me.pnlDATE2.Controls.Add(Me.Label4)
        Me.pnlDATE2.Controls.Add(Me.lblEDATE2)
        Me.pnlDATE2.Controls.Add(Me.picEDATE2_ON)
        Me.pnlDATE2.Controls.Add(Me.picEDATE2_OFF)
        Me.pnlDATE2.Location = New System.Drawing.Point(40, 152)
        Me.pnlDATE2.Name = "pnlDATE2"
        Me.pnlDATE2.Size = New System.Drawing.Size(720, 65)
        Me.pnlDATE2.TabIndex = 3780
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel2.Controls.Add(Me.picHELP)
        Me.Panel2.Controls.Add(Me.lblTITLE)
        Me.Panel2.Location = New System.Drawing.Point(0, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(818, 50)
        Me.Panel2.TabIndex = 3781
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(27, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(303, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "レジ再開始　営業日の選択"
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(768, 6)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10220
        Me.picHELP.TabStop = False
        '
        'btnCALENDER
        '
        Me.btnCALENDER.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCALENDER.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCALENDER.ForeColor = System.Drawing.Color.Black
        Me.btnCALENDER.Location = New System.Drawing.Point(62, 300)
        Me.btnCALENDER.Name = "btnCALENDER"
        Me.btnCALENDER.Size = New System.Drawing.Size(120, 70)
        Me.btnCALENDER.TabIndex = 3782
        Me.btnCALENDER.Text = "カレンダー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定"
        Me.btnCALENDER.UseVisualStyleBackColor = False
        '
        'frm03EIGYOBI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(818, 422)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCALENDER)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlDATE2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picKAIJYO_ON)
        Me.Controls.Add(Me.picKAIJYO_OFF)
        Me.Controls.Add(Me._lblTitle_0)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm03EIGYOBI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picEDATE2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEDATE2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKAIJYO_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKAIJYO_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDATE2.ResumeLayout(False)
        Me.pnlDATE2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Public WithEvents _lblTitle_0 As System.Windows.Forms.Label
    Friend WithEvents picEDATE2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picEDATE2_OFF As System.Windows.Forms.PictureBox
    Public WithEvents lblEDATE2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picKAIJYO_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKAIJYO_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlDATE2 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents btnCALENDER As System.Windows.Forms.Button
End Class
