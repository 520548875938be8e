<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm17領収書
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblATE = New System.Windows.Forms.Label()
        Me.txtATE = New System.Windows.Forms.TextBox()
        Me.lblKINGAKU = New System.Windows.Forms.Label()
        Me.txtKINGAKU = New System.Windows.Forms.TextBox()
        Me.lblTAX = New System.Windows.Forms.Label()
        Me.txtTAX = New System.Windows.Forms.TextBox()
        Me.lblTADASHI = New System.Windows.Forms.Label()
        Me.txtTADASHI = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(0, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(640, 48)
        Me.lblTITLE.Text = "領収書"
        '
        'lblATE
        '
        Me.lblATE.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblATE.Location = New System.Drawing.Point(20, 70)
        Me.lblATE.Name = "lblATE"
        Me.lblATE.Size = New System.Drawing.Size(120, 30)
        Me.lblATE.Text = "宛　名"
        '
        'txtATE
        '
        Me.txtATE.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtATE.Location = New System.Drawing.Point(150, 66)
        Me.txtATE.Name = "txtATE"
        Me.txtATE.Size = New System.Drawing.Size(460, 32)
        Me.txtATE.TabIndex = 0
        Me.txtATE.MaxLength = 40
        '
        'lblKINGAKU
        '
        Me.lblKINGAKU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblKINGAKU.Location = New System.Drawing.Point(20, 114)
        Me.lblKINGAKU.Name = "lblKINGAKU"
        Me.lblKINGAKU.Size = New System.Drawing.Size(120, 30)
        Me.lblKINGAKU.Text = "金　額"
        '
        'txtKINGAKU
        '
        Me.txtKINGAKU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtKINGAKU.Location = New System.Drawing.Point(150, 110)
        Me.txtKINGAKU.Name = "txtKINGAKU"
        Me.txtKINGAKU.Size = New System.Drawing.Size(180, 32)
        Me.txtKINGAKU.TabIndex = 1
        Me.txtKINGAKU.MaxLength = 8
        '
        'lblTAX
        '
        Me.lblTAX.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblTAX.Location = New System.Drawing.Point(20, 158)
        Me.lblTAX.Name = "lblTAX"
        Me.lblTAX.Size = New System.Drawing.Size(120, 30)
        Me.lblTAX.Text = "内消費税"
        '
        'txtTAX
        '
        Me.txtTAX.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtTAX.Location = New System.Drawing.Point(150, 154)
        Me.txtTAX.Name = "txtTAX"
        Me.txtTAX.Size = New System.Drawing.Size(180, 32)
        Me.txtTAX.TabIndex = 2
        Me.txtTAX.MaxLength = 8
        '
        'lblTADASHI
        '
        Me.lblTADASHI.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblTADASHI.Location = New System.Drawing.Point(20, 202)
        Me.lblTADASHI.Name = "lblTADASHI"
        Me.lblTADASHI.Size = New System.Drawing.Size(120, 30)
        Me.lblTADASHI.Text = "但　し"
        '
        'txtTADASHI
        '
        Me.txtTADASHI.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtTADASHI.Location = New System.Drawing.Point(150, 198)
        Me.txtTADASHI.Name = "txtTADASHI"
        Me.txtTADASHI.Size = New System.Drawing.Size(460, 32)
        Me.txtTADASHI.TabIndex = 3
        Me.txtTADASHI.MaxLength = 40
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnOK.Location = New System.Drawing.Point(380, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 44)
        Me.btnOK.Text = "決　定"
        Me.btnOK.TabIndex = 4
        Me.btnOK.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnCANCEL.Location = New System.Drawing.Point(504, 340)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(116, 44)
        Me.btnCANCEL.Text = "戻　る"
        Me.btnCANCEL.TabIndex = 5
        Me.btnCANCEL.BackColor = System.Drawing.Color.Pink
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 398)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(640, 22)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.Name = "lblERRMSG"
        '
        'frm17領収書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.lblATE)
        Me.Controls.Add(Me.txtATE)
        Me.Controls.Add(Me.lblKINGAKU)
        Me.Controls.Add(Me.txtKINGAKU)
        Me.Controls.Add(Me.lblTAX)
        Me.Controls.Add(Me.txtTAX)
        Me.Controls.Add(Me.lblTADASHI)
        Me.Controls.Add(Me.txtTADASHI)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm17領収書"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblATE As System.Windows.Forms.Label
    Friend WithEvents txtATE As System.Windows.Forms.TextBox
    Friend WithEvents lblKINGAKU As System.Windows.Forms.Label
    Friend WithEvents txtKINGAKU As System.Windows.Forms.TextBox
    Friend WithEvents lblTAX As System.Windows.Forms.Label
    Friend WithEvents txtTAX As System.Windows.Forms.TextBox
    Friend WithEvents lblTADASHI As System.Windows.Forms.Label
    Friend WithEvents txtTADASHI As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
