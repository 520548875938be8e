<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmA2システム設定変更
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
        Me.lblNO = New System.Windows.Forms.Label()
        Me.lblNAIYO = New System.Windows.Forms.Label()
        Me.lblKOMK1 = New System.Windows.Forms.Label()
        Me.txtPARA1 = New System.Windows.Forms.TextBox()
        Me.lblKOMK2 = New System.Windows.Forms.Label()
        Me.txtPARA2 = New System.Windows.Forms.TextBox()
        Me.lblKOMK3 = New System.Windows.Forms.Label()
        Me.txtPARA3 = New System.Windows.Forms.TextBox()
        Me.lblKOMK4 = New System.Windows.Forms.Label()
        Me.txtPARA4 = New System.Windows.Forms.TextBox()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblNO.Name = "lblNO"
        Me.lblNAIYO.Name = "lblNAIYO"
        Me.lblKOMK1.Name = "lblKOMK1"
        Me.txtPARA1.Name = "txtPARA1"
        Me.lblKOMK2.Name = "lblKOMK2"
        Me.txtPARA2.Name = "txtPARA2"
        Me.lblKOMK3.Name = "lblKOMK3"
        Me.txtPARA3.Name = "txtPARA3"
        Me.lblKOMK4.Name = "lblKOMK4"
        Me.txtPARA4.Name = "txtPARA4"
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.lblNO.Location = New System.Drawing.Point(10, 10)
        Me.lblNO.Size = New System.Drawing.Size(60, 28)
        Me.lblNAIYO.Location = New System.Drawing.Point(80, 10)
        Me.lblNAIYO.Size = New System.Drawing.Size(500, 28)
        Me.lblKOMK1.Location = New System.Drawing.Point(10, 50)
        Me.lblKOMK1.Size = New System.Drawing.Size(250, 28)
        Me.txtPARA1.Location = New System.Drawing.Point(270, 50)
        Me.txtPARA1.Size = New System.Drawing.Size(310, 28)
        Me.lblKOMK2.Location = New System.Drawing.Point(10, 90)
        Me.lblKOMK2.Size = New System.Drawing.Size(250, 28)
        Me.txtPARA2.Location = New System.Drawing.Point(270, 90)
        Me.txtPARA2.Size = New System.Drawing.Size(310, 28)
        Me.lblKOMK3.Location = New System.Drawing.Point(10, 130)
        Me.lblKOMK3.Size = New System.Drawing.Size(250, 28)
        Me.txtPARA3.Location = New System.Drawing.Point(270, 130)
        Me.txtPARA3.Size = New System.Drawing.Size(310, 28)
        Me.lblKOMK4.Location = New System.Drawing.Point(10, 170)
        Me.lblKOMK4.Size = New System.Drawing.Size(250, 28)
        Me.txtPARA4.Location = New System.Drawing.Point(270, 170)
        Me.txtPARA4.Size = New System.Drawing.Size(310, 28)
        Me.btnUPDATE.Location = New System.Drawing.Point(300, 220)
        Me.btnUPDATE.Size = New System.Drawing.Size(130, 44)
        Me.btnUPDATE.Text = "更新(F12)"
        Me.btnCANCEL.Location = New System.Drawing.Point(450, 220)
        Me.btnCANCEL.Size = New System.Drawing.Size(130, 44)
        Me.btnCANCEL.Text = "取消(Esc)"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(600, 280)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNO, Me.lblNAIYO, Me.lblKOMK1, Me.txtPARA1, Me.lblKOMK2, Me.txtPARA2, Me.lblKOMK3, Me.txtPARA3, Me.lblKOMK4, Me.txtPARA4, Me.btnUPDATE, Me.btnCANCEL})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.KeyPreview = True
        Me.Name = "frmA2システム設定変更"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "システム設定変更"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblNO As System.Windows.Forms.Label
    Friend WithEvents lblNAIYO As System.Windows.Forms.Label
    Friend WithEvents lblKOMK1 As System.Windows.Forms.Label
    Friend WithEvents txtPARA1 As System.Windows.Forms.TextBox
    Friend WithEvents lblKOMK2 As System.Windows.Forms.Label
    Friend WithEvents txtPARA2 As System.Windows.Forms.TextBox
    Friend WithEvents lblKOMK3 As System.Windows.Forms.Label
    Friend WithEvents txtPARA3 As System.Windows.Forms.TextBox
    Friend WithEvents lblKOMK4 As System.Windows.Forms.Label
    Friend WithEvents txtPARA4 As System.Windows.Forms.TextBox
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
End Class
