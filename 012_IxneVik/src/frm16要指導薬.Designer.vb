<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm16要指導薬
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm16要指導薬))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.lblHENMEI = New System.Windows.Forms.Label()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.lblDESU = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.picPRINT_ON = New System.Windows.Forms.PictureBox()
        Me.picPRINT_OFF = New System.Windows.Forms.PictureBox()
        Me.lblWA = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(609, 166)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 9
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(469, 166)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'lblHENMEI
        '
        Me.lblHENMEI.AutoSize = True
        Me.lblHENMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblHENMEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHENMEI.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHENMEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHENMEI.Location = New System.Drawing.Point(43, 60)
        Me.lblHENMEI.Name = "lblHENMEI"
        Me.lblHENMEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHENMEI.Size = New System.Drawing.Size(175, 36)
        Me.lblHENMEI.TabIndex = 4150
        Me.lblHENMEI.Text = "XXXXXXXXXX"
        Me.lblHENMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKUBUN
        '
        Me.lblKUBUN.AutoSize = True
        Me.lblKUBUN.BackColor = System.Drawing.Color.Transparent
        Me.lblKUBUN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKUBUN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.Red
        Me.lblKUBUN.Location = New System.Drawing.Point(252, 60)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKUBUN.Size = New System.Drawing.Size(159, 36)
        Me.lblKUBUN.TabIndex = 4151
        Me.lblKUBUN.Text = "第１類医薬品"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDESU
        '
        Me.lblDESU.AutoSize = True
        Me.lblDESU.BackColor = System.Drawing.Color.Transparent
        Me.lblDESU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDESU.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDESU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDESU.Location = New System.Drawing.Point(417, 60)
        Me.lblDESU.Name = "lblDESU"
        Me.lblDESU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDESU.Size = New System.Drawing.Size(87, 36)
        Me.lblDESU.TabIndex = 4152
        Me.lblDESU.Text = "です。"
        Me.lblDESU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(43, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(543, 36)
        Me.Label3.TabIndex = 4153
        Me.Label3.Text = "販売時に薬剤師からお薬の情報提供が必要です。"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(-3, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(796, 36)
        Me.Label4.TabIndex = 4154
        Me.Label4.Text = "　　警　　告　！"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(11, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 28)
        Me.Label16.TabIndex = 10168
        Me.Label16.Text = "説明文書の表示・印刷"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picPRINT_ON
        '
        Me.picPRINT_ON.Image = CType(resources.GetObject("picPRINT_ON.Image"), System.Drawing.Image)
        Me.picPRINT_ON.Location = New System.Drawing.Point(243, 14)
        Me.picPRINT_ON.Name = "picPRINT_ON"
        Me.picPRINT_ON.Size = New System.Drawing.Size(64, 64)
        Me.picPRINT_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_ON.TabIndex = 10167
        Me.picPRINT_ON.TabStop = False
        Me.picPRINT_ON.Visible = False
        Me.picPRINT_ON.WaitOnLoad = True
        '
        'picPRINT_OFF
        '
        Me.picPRINT_OFF.Image = CType(resources.GetObject("picPRINT_OFF.Image"), System.Drawing.Image)
        Me.picPRINT_OFF.Location = New System.Drawing.Point(243, 14)
        Me.picPRINT_OFF.Name = "picPRINT_OFF"
        Me.picPRINT_OFF.Size = New System.Drawing.Size(64, 64)
        Me.picPRINT_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPRINT_OFF.TabIndex = 10166
        Me.picPRINT_OFF.TabStop = False
        '
        'lblWA
        '
        Me.lblWA.AutoSize = True
        Me.lblWA.BackColor = System.Drawing.Color.Transparent
        Me.lblWA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWA.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWA.Location = New System.Drawing.Point(211, 60)
        Me.lblWA.Name = "lblWA"
        Me.lblWA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWA.Size = New System.Drawing.Size(39, 36)
        Me.lblWA.TabIndex = 10170
        Me.lblWA.Text = "は"
        Me.lblWA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.picPRINT_ON)
        Me.Panel1.Controls.Add(Me.picPRINT_OFF)
        Me.Panel1.Location = New System.Drawing.Point(52, 157)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(330, 87)
        Me.Panel1.TabIndex = 10171
        '
        'frm16要指導薬
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(770, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblWA)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDESU)
        Me.Controls.Add(Me.lblKUBUN)
        Me.Controls.Add(Me.lblHENMEI)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm16要指導薬"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.picPRINT_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPRINT_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Public WithEvents lblHENMEI As System.Windows.Forms.Label
    Public WithEvents lblKUBUN As System.Windows.Forms.Label
    Public WithEvents lblDESU As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents picPRINT_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picPRINT_OFF As System.Windows.Forms.PictureBox
    Public WithEvents lblWA As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
