<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm82MNT_色割付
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
        Me.lblSAMPLE = New System.Windows.Forms.Label()
        Me.pnlIRO = New System.Windows.Forms.FlowLayoutPanel()
        Me.radSHIRO = New System.Windows.Forms.RadioButton()
        Me.radKURO = New System.Windows.Forms.RadioButton()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblSAMPLE.Name = "lblSAMPLE"
        Me.lblSAMPLE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSAMPLE.Location = New System.Drawing.Point(12, 12)
        Me.lblSAMPLE.Size = New System.Drawing.Size(120, 40)
        Me.lblSAMPLE.Text = "現在の色"
        Me.pnlIRO.Name = "pnlIRO"
        Me.pnlIRO.Location = New System.Drawing.Point(12, 60)
        Me.pnlIRO.Size = New System.Drawing.Size(400, 270)
        Me.radSHIRO.Name = "radSHIRO"
        Me.radSHIRO.Location = New System.Drawing.Point(150, 20)
        Me.radSHIRO.Size = New System.Drawing.Size(100, 24)
        Me.radSHIRO.Text = "文字：白"
        Me.radKURO.Name = "radKURO"
        Me.radKURO.Location = New System.Drawing.Point(260, 20)
        Me.radKURO.Size = New System.Drawing.Size(100, 24)
        Me.radKURO.Text = "文字：黒"
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Location = New System.Drawing.Point(292, 340)
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 44)
        Me.btnCANCEL.Text = "取消"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(424, 396)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSAMPLE, Me.pnlIRO, Me.radSHIRO, Me.radKURO, Me.btnCANCEL})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm82MNT_色割付"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "色割付"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblSAMPLE As System.Windows.Forms.Label
    Friend WithEvents pnlIRO As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents radSHIRO As System.Windows.Forms.RadioButton
    Friend WithEvents radKURO As System.Windows.Forms.RadioButton
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
End Class
