<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm47日報_仕訳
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm47日報_仕訳))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnSAKUSEI = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnDLOG1 = New System.Windows.Forms.Button()
        Me.grpJYOKEN2 = New System.Windows.Forms.GroupBox()
        Me.txtDATE2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDATE1 = New System.Windows.Forms.DateTimePicker()
        Me.lblFORMAT = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSAVE_PATH = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.grpJYOKEN2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 45)
        Me.Panel3.TabIndex = 10078
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 2)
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
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "仕訳データ作成"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 388)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 10080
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
        'btnSAKUSEI
        '
        Me.btnSAKUSEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnSAKUSEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSAKUSEI.Image = CType(resources.GetObject("btnSAKUSEI.Image"), System.Drawing.Image)
        Me.btnSAKUSEI.Location = New System.Drawing.Point(637, 296)
        Me.btnSAKUSEI.Name = "btnSAKUSEI"
        Me.btnSAKUSEI.Size = New System.Drawing.Size(120, 69)
        Me.btnSAKUSEI.TabIndex = 10132
        Me.btnSAKUSEI.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(497, 295)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10133
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnDLOG1
        '
        Me.btnDLOG1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDLOG1.Location = New System.Drawing.Point(647, 134)
        Me.btnDLOG1.Name = "btnDLOG1"
        Me.btnDLOG1.Size = New System.Drawing.Size(79, 36)
        Me.btnDLOG1.TabIndex = 10136
        Me.btnDLOG1.Text = "検索"
        Me.btnDLOG1.UseVisualStyleBackColor = False
        '
        'grpJYOKEN2
        '
        Me.grpJYOKEN2.Controls.Add(Me.txtDATE2)
        Me.grpJYOKEN2.Controls.Add(Me.Label1)
        Me.grpJYOKEN2.Controls.Add(Me.txtDATE1)
        Me.grpJYOKEN2.Controls.Add(Me.lblFORMAT)
        Me.grpJYOKEN2.Controls.Add(Me.Label2)
        Me.grpJYOKEN2.Controls.Add(Me.txtSAVE_PATH)
        Me.grpJYOKEN2.Controls.Add(Me.btnDLOG1)
        Me.grpJYOKEN2.Controls.Add(Me.Label7)
        Me.grpJYOKEN2.Controls.Add(Me.Label5)
        Me.grpJYOKEN2.Controls.Add(Me.Label8)
        Me.grpJYOKEN2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpJYOKEN2.Location = New System.Drawing.Point(27, 70)
        Me.grpJYOKEN2.Name = "grpJYOKEN2"
        Me.grpJYOKEN2.Size = New System.Drawing.Size(746, 207)
        Me.grpJYOKEN2.TabIndex = 10137
        Me.grpJYOKEN2.TabStop = False
        Me.grpJYOKEN2.Text = "作成条件"
        '
        'txtDATE2
        '
        Me.txtDATE2.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE2.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.txtDATE2.Location = New System.Drawing.Point(343, 86)
        Me.txtDATE2.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtDATE2.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtDATE2.Name = "txtDATE2"
        Me.txtDATE2.Size = New System.Drawing.Size(184, 33)
        Me.txtDATE2.TabIndex = 10142
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(315, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 24)
        Me.Label1.TabIndex = 10141
        Me.Label1.Text = "～"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDATE1
        '
        Me.txtDATE1.CalendarFont = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATE1.Font = New System.Drawing.Font("メイリオ", 13.0!)
        Me.txtDATE1.Location = New System.Drawing.Point(129, 86)
        Me.txtDATE1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtDATE1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.txtDATE1.Name = "txtDATE1"
        Me.txtDATE1.Size = New System.Drawing.Size(184, 33)
        Me.txtDATE1.TabIndex = 10083
        '
        'lblFORMAT
        '
        Me.lblFORMAT.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFORMAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFORMAT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFORMAT.ForeColor = System.Drawing.Color.Black
        Me.lblFORMAT.Location = New System.Drawing.Point(129, 35)
        Me.lblFORMAT.Name = "lblFORMAT"
        Me.lblFORMAT.Size = New System.Drawing.Size(318, 35)
        Me.lblFORMAT.TabIndex = 10140
        Me.lblFORMAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(25, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 34)
        Me.Label2.TabIndex = 10139
        Me.Label2.Text = "作成形式"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSAVE_PATH
        '
        Me.txtSAVE_PATH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSAVE_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSAVE_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSAVE_PATH.Location = New System.Drawing.Point(138, 141)
        Me.txtSAVE_PATH.MaxLength = 100
        Me.txtSAVE_PATH.Name = "txtSAVE_PATH"
        Me.txtSAVE_PATH.Size = New System.Drawing.Size(499, 24)
        Me.txtSAVE_PATH.TabIndex = 3882
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(25, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 34)
        Me.Label7.TabIndex = 3881
        Me.Label7.Text = "作成場所"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(25, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 34)
        Me.Label5.TabIndex = 3853
        Me.Label5.Text = "作成期間"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(129, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(514, 34)
        Me.Label8.TabIndex = 10138
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(52, 298)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 67)
        Me.Panel1.TabIndex = 10138
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(308, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "すると１ヶ月間の仕訳データを一度に作成します。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(373, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "確定処理を行っていない日がある場合は、月計を表示して確定"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(269, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "仕訳データは日報の確定処理で作成します。"
        '
        'frm47日報_仕訳
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 418)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grpJYOKEN2)
        Me.Controls.Add(Me.btnSAKUSEI)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm47日報_仕訳"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpJYOKEN2.ResumeLayout(False)
        Me.grpJYOKEN2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents btnSAKUSEI As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnDLOG1 As Button
    Friend WithEvents grpJYOKEN2 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtDATE1 As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents txtSAVE_PATH As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lblFORMAT As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDATE2 As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
End Class
