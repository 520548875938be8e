<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm87MNT_サブモニター画像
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
        Me.lstGAZOU = New System.Windows.Forms.ListBox()
        Me.picGAZOU = New System.Windows.Forms.PictureBox()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SuspendLayout()
        Me.lstGAZOU.Name = "lstGAZOU"
        Me.lstGAZOU.Location = New System.Drawing.Point(12, 12)
        Me.lstGAZOU.Size = New System.Drawing.Size(300, 400)
        Me.picGAZOU.Name = "picGAZOU"
        Me.picGAZOU.Location = New System.Drawing.Point(330, 12)
        Me.picGAZOU.Size = New System.Drawing.Size(480, 360)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Location = New System.Drawing.Point(330, 380)
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 44)
        Me.btnTSUIKA.Text = "追加"
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Location = New System.Drawing.Point(460, 380)
        Me.btnDELETE.Size = New System.Drawing.Size(120, 44)
        Me.btnDELETE.Text = "削除"
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Location = New System.Drawing.Point(690, 380)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "終了"
        Me.picGAZOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(824, 460)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstGAZOU, Me.picGAZOU, Me.btnTSUIKA, Me.btnDELETE, Me.btnCLOSE, Me.StatusStrip1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm87MNT_サブモニター画像"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "サブモニター画像"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lstGAZOU As System.Windows.Forms.ListBox
    Friend WithEvents picGAZOU As System.Windows.Forms.PictureBox
    Friend WithEvents btnTSUIKA As System.Windows.Forms.Button
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
