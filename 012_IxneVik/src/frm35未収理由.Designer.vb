<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm35未収理由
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
        Me.lblKANJYA = New System.Windows.Forms.Label()
        Me.lblSYOHOU = New System.Windows.Forms.Label()
        Me.lblRIYU = New System.Windows.Forms.Label()
        Me.cmbRIYU = New System.Windows.Forms.ComboBox()
        Me.lblYOTEI = New System.Windows.Forms.Label()
        Me.txtYOTEI = New System.Windows.Forms.TextBox()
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
        Me.lblTITLE.Size = New System.Drawing.Size(700, 48)
        Me.lblTITLE.Text = "未収理由"
        '
        'lblKANJYA
        '
        Me.lblKANJYA.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblKANJYA.Location = New System.Drawing.Point(20, 64)
        Me.lblKANJYA.Name = "lblKANJYA"
        Me.lblKANJYA.Size = New System.Drawing.Size(660, 30)
        Me.lblKANJYA.Text = ""
        '
        'lblSYOHOU
        '
        Me.lblSYOHOU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblSYOHOU.Location = New System.Drawing.Point(20, 98)
        Me.lblSYOHOU.Name = "lblSYOHOU"
        Me.lblSYOHOU.Size = New System.Drawing.Size(660, 30)
        Me.lblSYOHOU.Text = ""
        '
        'lblRIYU
        '
        Me.lblRIYU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblRIYU.Location = New System.Drawing.Point(20, 142)
        Me.lblRIYU.Name = "lblRIYU"
        Me.lblRIYU.Size = New System.Drawing.Size(120, 30)
        Me.lblRIYU.Text = "未収理由"
        '
        'cmbRIYU
        '
        Me.cmbRIYU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.cmbRIYU.Location = New System.Drawing.Point(150, 138)
        Me.cmbRIYU.Name = "cmbRIYU"
        Me.cmbRIYU.Size = New System.Drawing.Size(530, 32)
        Me.cmbRIYU.TabIndex = 0
        '
        'lblYOTEI
        '
        Me.lblYOTEI.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblYOTEI.Location = New System.Drawing.Point(20, 186)
        Me.lblYOTEI.Name = "lblYOTEI"
        Me.lblYOTEI.Size = New System.Drawing.Size(120, 30)
        Me.lblYOTEI.Text = "入金予定日"
        '
        'txtYOTEI
        '
        Me.txtYOTEI.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtYOTEI.Location = New System.Drawing.Point(150, 182)
        Me.txtYOTEI.Name = "txtYOTEI"
        Me.txtYOTEI.Size = New System.Drawing.Size(160, 32)
        Me.txtYOTEI.TabIndex = 1
        Me.txtYOTEI.MaxLength = 10
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnOK.Location = New System.Drawing.Point(440, 280)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 44)
        Me.btnOK.Text = "決　定"
        Me.btnOK.TabIndex = 2
        Me.btnOK.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnCANCEL.Location = New System.Drawing.Point(564, 280)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(116, 44)
        Me.btnCANCEL.Text = "戻　る"
        Me.btnCANCEL.TabIndex = 3
        Me.btnCANCEL.BackColor = System.Drawing.Color.Pink
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 338)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(700, 22)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.Name = "lblERRMSG"
        '
        'frm35未収理由
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 360)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.lblKANJYA)
        Me.Controls.Add(Me.lblSYOHOU)
        Me.Controls.Add(Me.lblRIYU)
        Me.Controls.Add(Me.cmbRIYU)
        Me.Controls.Add(Me.lblYOTEI)
        Me.Controls.Add(Me.txtYOTEI)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm35未収理由"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblKANJYA As System.Windows.Forms.Label
    Friend WithEvents lblSYOHOU As System.Windows.Forms.Label
    Friend WithEvents lblRIYU As System.Windows.Forms.Label
    Friend WithEvents cmbRIYU As System.Windows.Forms.ComboBox
    Friend WithEvents lblYOTEI As System.Windows.Forms.Label
    Friend WithEvents txtYOTEI As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
