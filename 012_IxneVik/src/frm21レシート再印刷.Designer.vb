<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm21レシート再印刷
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
        Me.lblRESNO = New System.Windows.Forms.Label()
        Me.txtRESNO = New System.Windows.Forms.TextBox()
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
        Me.lblTITLE.Size = New System.Drawing.Size(520, 48)
        Me.lblTITLE.Text = "レシート再印刷"
        '
        'lblRESNO
        '
        Me.lblRESNO.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblRESNO.Location = New System.Drawing.Point(20, 74)
        Me.lblRESNO.Name = "lblRESNO"
        Me.lblRESNO.Size = New System.Drawing.Size(160, 30)
        Me.lblRESNO.Text = "レシート番号"
        '
        'txtRESNO
        '
        Me.txtRESNO.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtRESNO.Location = New System.Drawing.Point(190, 70)
        Me.txtRESNO.Name = "txtRESNO"
        Me.txtRESNO.Size = New System.Drawing.Size(140, 32)
        Me.txtRESNO.TabIndex = 0
        Me.txtRESNO.MaxLength = 5
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnOK.Location = New System.Drawing.Point(260, 140)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 44)
        Me.btnOK.Text = "決　定"
        Me.btnOK.TabIndex = 1
        Me.btnOK.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnCANCEL.Location = New System.Drawing.Point(384, 140)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(116, 44)
        Me.btnCANCEL.Text = "戻　る"
        Me.btnCANCEL.TabIndex = 2
        Me.btnCANCEL.BackColor = System.Drawing.Color.Pink
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 198)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(520, 22)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.Name = "lblERRMSG"
        '
        'frm21レシート再印刷
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(520, 220)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.lblRESNO)
        Me.Controls.Add(Me.txtRESNO)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm21レシート再印刷"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblRESNO As System.Windows.Forms.Label
    Friend WithEvents txtRESNO As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
