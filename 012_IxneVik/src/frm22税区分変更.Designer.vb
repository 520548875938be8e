<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm22税区分変更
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm22税区分変更))
        Me.lblEDATE2 = New System.Windows.Forms.Label()
        Me.picZEIKBN2_ON = New System.Windows.Forms.PictureBox()
        Me.picZEIKBN2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picZEIKBN0_ON = New System.Windows.Forms.PictureBox()
        Me.picZEIKBN0_OFF = New System.Windows.Forms.PictureBox()
        Me.lblEDATE1 = New System.Windows.Forms.Label()
        Me.picZEIKBN1_ON = New System.Windows.Forms.PictureBox()
        Me.picZEIKBN1_OFF = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picZEIRITSU1_ON = New System.Windows.Forms.PictureBox()
        Me.picZEIRITSU1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picZEIRITSU2_ON = New System.Windows.Forms.PictureBox()
        Me.picZEIRITSU2_OFF = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblICHIRAN = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.picZEIKBN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIKBN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIKBN0_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIKBN0_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIKBN1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIKBN1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIRITSU1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIRITSU1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIRITSU2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZEIRITSU2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEDATE2
        '
        Me.lblEDATE2.AutoSize = True
        Me.lblEDATE2.BackColor = System.Drawing.Color.Transparent
        Me.lblEDATE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEDATE2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEDATE2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEDATE2.Location = New System.Drawing.Point(581, 141)
        Me.lblEDATE2.Name = "lblEDATE2"
        Me.lblEDATE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEDATE2.Size = New System.Drawing.Size(87, 36)
        Me.lblEDATE2.TabIndex = 3773
        Me.lblEDATE2.Text = "非課税"
        Me.lblEDATE2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picZEIKBN2_ON
        '
        Me.picZEIKBN2_ON.Image = CType(resources.GetObject("picZEIKBN2_ON.Image"), System.Drawing.Image)
        Me.picZEIKBN2_ON.Location = New System.Drawing.Point(506, 125)
        Me.picZEIKBN2_ON.Name = "picZEIKBN2_ON"
        Me.picZEIKBN2_ON.Size = New System.Drawing.Size(62, 62)
        Me.picZEIKBN2_ON.TabIndex = 3771
        Me.picZEIKBN2_ON.TabStop = False
        Me.picZEIKBN2_ON.Visible = False
        Me.picZEIKBN2_ON.WaitOnLoad = True
        '
        'picZEIKBN2_OFF
        '
        Me.picZEIKBN2_OFF.Image = CType(resources.GetObject("picZEIKBN2_OFF.Image"), System.Drawing.Image)
        Me.picZEIKBN2_OFF.Location = New System.Drawing.Point(506, 125)
        Me.picZEIKBN2_OFF.Name = "picZEIKBN2_OFF"
        Me.picZEIKBN2_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picZEIKBN2_OFF.TabIndex = 3770
        Me.picZEIKBN2_OFF.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(221, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(63, 36)
        Me.Label1.TabIndex = 3791
        Me.Label1.Text = "外税"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picZEIKBN0_ON
        '
        Me.picZEIKBN0_ON.Image = CType(resources.GetObject("picZEIKBN0_ON.Image"), System.Drawing.Image)
        Me.picZEIKBN0_ON.Location = New System.Drawing.Point(146, 125)
        Me.picZEIKBN0_ON.Name = "picZEIKBN0_ON"
        Me.picZEIKBN0_ON.Size = New System.Drawing.Size(62, 62)
        Me.picZEIKBN0_ON.TabIndex = 3790
        Me.picZEIKBN0_ON.TabStop = False
        Me.picZEIKBN0_ON.Visible = False
        Me.picZEIKBN0_ON.WaitOnLoad = True
        '
        'picZEIKBN0_OFF
        '
        Me.picZEIKBN0_OFF.Image = CType(resources.GetObject("picZEIKBN0_OFF.Image"), System.Drawing.Image)
        Me.picZEIKBN0_OFF.Location = New System.Drawing.Point(146, 125)
        Me.picZEIKBN0_OFF.Name = "picZEIKBN0_OFF"
        Me.picZEIKBN0_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picZEIKBN0_OFF.TabIndex = 3789
        Me.picZEIKBN0_OFF.TabStop = False
        '
        'lblEDATE1
        '
        Me.lblEDATE1.AutoSize = True
        Me.lblEDATE1.BackColor = System.Drawing.Color.Transparent
        Me.lblEDATE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEDATE1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEDATE1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEDATE1.Location = New System.Drawing.Point(401, 141)
        Me.lblEDATE1.Name = "lblEDATE1"
        Me.lblEDATE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEDATE1.Size = New System.Drawing.Size(63, 36)
        Me.lblEDATE1.TabIndex = 3788
        Me.lblEDATE1.Text = "内税"
        Me.lblEDATE1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picZEIKBN1_ON
        '
        Me.picZEIKBN1_ON.Image = CType(resources.GetObject("picZEIKBN1_ON.Image"), System.Drawing.Image)
        Me.picZEIKBN1_ON.Location = New System.Drawing.Point(326, 125)
        Me.picZEIKBN1_ON.Name = "picZEIKBN1_ON"
        Me.picZEIKBN1_ON.Size = New System.Drawing.Size(62, 62)
        Me.picZEIKBN1_ON.TabIndex = 3787
        Me.picZEIKBN1_ON.TabStop = False
        Me.picZEIKBN1_ON.Visible = False
        Me.picZEIKBN1_ON.WaitOnLoad = True
        '
        'picZEIKBN1_OFF
        '
        Me.picZEIKBN1_OFF.Image = CType(resources.GetObject("picZEIKBN1_OFF.Image"), System.Drawing.Image)
        Me.picZEIKBN1_OFF.Location = New System.Drawing.Point(326, 125)
        Me.picZEIKBN1_OFF.Name = "picZEIKBN1_OFF"
        Me.picZEIKBN1_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picZEIKBN1_OFF.TabIndex = 3786
        Me.picZEIKBN1_OFF.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(640, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 3784
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(500, 360)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 3785
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(88, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(55, 36)
        Me.Label3.TabIndex = 3800
        Me.Label3.Text = "8%"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picZEIRITSU1_ON
        '
        Me.picZEIRITSU1_ON.Image = CType(resources.GetObject("picZEIRITSU1_ON.Image"), System.Drawing.Image)
        Me.picZEIRITSU1_ON.Location = New System.Drawing.Point(13, 50)
        Me.picZEIRITSU1_ON.Name = "picZEIRITSU1_ON"
        Me.picZEIRITSU1_ON.Size = New System.Drawing.Size(62, 62)
        Me.picZEIRITSU1_ON.TabIndex = 3799
        Me.picZEIRITSU1_ON.TabStop = False
        Me.picZEIRITSU1_ON.Visible = False
        Me.picZEIRITSU1_ON.WaitOnLoad = True
        '
        'picZEIRITSU1_OFF
        '
        Me.picZEIRITSU1_OFF.Image = CType(resources.GetObject("picZEIRITSU1_OFF.Image"), System.Drawing.Image)
        Me.picZEIRITSU1_OFF.Location = New System.Drawing.Point(13, 50)
        Me.picZEIRITSU1_OFF.Name = "picZEIRITSU1_OFF"
        Me.picZEIRITSU1_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picZEIRITSU1_OFF.TabIndex = 3798
        Me.picZEIRITSU1_OFF.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(268, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(70, 36)
        Me.Label4.TabIndex = 3797
        Me.Label4.Text = "10%"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picZEIRITSU2_ON
        '
        Me.picZEIRITSU2_ON.Image = CType(resources.GetObject("picZEIRITSU2_ON.Image"), System.Drawing.Image)
        Me.picZEIRITSU2_ON.Location = New System.Drawing.Point(193, 50)
        Me.picZEIRITSU2_ON.Name = "picZEIRITSU2_ON"
        Me.picZEIRITSU2_ON.Size = New System.Drawing.Size(62, 62)
        Me.picZEIRITSU2_ON.TabIndex = 3796
        Me.picZEIRITSU2_ON.TabStop = False
        Me.picZEIRITSU2_ON.Visible = False
        Me.picZEIRITSU2_ON.WaitOnLoad = True
        '
        'picZEIRITSU2_OFF
        '
        Me.picZEIRITSU2_OFF.Image = CType(resources.GetObject("picZEIRITSU2_OFF.Image"), System.Drawing.Image)
        Me.picZEIRITSU2_OFF.Location = New System.Drawing.Point(193, 50)
        Me.picZEIRITSU2_OFF.Name = "picZEIRITSU2_OFF"
        Me.picZEIRITSU2_OFF.Size = New System.Drawing.Size(62, 62)
        Me.picZEIRITSU2_OFF.TabIndex = 3795
        Me.picZEIRITSU2_OFF.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblKUBUN)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 50)
        Me.Panel3.TabIndex = 4126
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblKUBUN
        '
        Me.lblKUBUN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.White
        Me.lblKUBUN.Location = New System.Drawing.Point(50, 10)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.Size = New System.Drawing.Size(273, 36)
        Me.lblKUBUN.TabIndex = 0
        Me.lblKUBUN.Text = "消費税区分の変更"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 4127
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblICHIRAN
        '
        Me.lblICHIRAN.AutoSize = True
        Me.lblICHIRAN.BackColor = System.Drawing.Color.Transparent
        Me.lblICHIRAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblICHIRAN.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblICHIRAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblICHIRAN.Location = New System.Drawing.Point(138, 85)
        Me.lblICHIRAN.Name = "lblICHIRAN"
        Me.lblICHIRAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblICHIRAN.Size = New System.Drawing.Size(222, 19)
        Me.lblICHIRAN.TabIndex = 4136
        Me.lblICHIRAN.Text = "税区分を選んでください。"
        Me.lblICHIRAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(202, 19)
        Me.Label2.TabIndex = 4137
        Me.Label2.Text = "税率を選んでください。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.picZEIRITSU1_ON)
        Me.Panel1.Controls.Add(Me.picZEIRITSU2_ON)
        Me.Panel1.Controls.Add(Me.picZEIRITSU1_OFF)
        Me.Panel1.Controls.Add(Me.picZEIRITSU2_OFF)
        Me.Panel1.Location = New System.Drawing.Point(133, 205)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(591, 122)
        Me.Panel1.TabIndex = 4138
        '
        'frm22税区分変更
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblICHIRAN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblEDATE2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEDATE1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.picZEIKBN2_ON)
        Me.Controls.Add(Me.picZEIKBN0_ON)
        Me.Controls.Add(Me.picZEIKBN1_ON)
        Me.Controls.Add(Me.picZEIKBN2_OFF)
        Me.Controls.Add(Me.picZEIKBN0_OFF)
        Me.Controls.Add(Me.picZEIKBN1_OFF)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm22税区分変更"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.picZEIKBN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIKBN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIKBN0_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIKBN0_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIKBN1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIKBN1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIRITSU1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIRITSU1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIRITSU2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZEIRITSU2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblEDATE2 As System.Windows.Forms.Label
    Friend WithEvents picZEIKBN2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picZEIKBN2_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picZEIKBN0_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picZEIKBN0_OFF As System.Windows.Forms.PictureBox
    Public WithEvents lblEDATE1 As System.Windows.Forms.Label
    Friend WithEvents picZEIKBN1_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picZEIKBN1_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picZEIRITSU1_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picZEIRITSU1_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picZEIRITSU2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picZEIRITSU2_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblKUBUN As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents lblICHIRAN As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
End Class
