<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm94IMPORT_ERROR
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
        Me.lblKENSU = New System.Windows.Forms.Label()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblTITLE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(12, 9)
        Me.lblTITLE.Size = New System.Drawing.Size(700, 36)
        Me.lblTITLE.Text = "インポートエラー一覧"
        Me.lblKENSU.Location = New System.Drawing.Point(12, 55)
        Me.lblKENSU.Size = New System.Drawing.Size(700, 24)
        Me.lvwICHIRAN.Columns.Add("No.", 50)
        Me.lvwICHIRAN.Columns.Add("エラー内容", 220)
        Me.lvwICHIRAN.Columns.Add("読込データ", 700)
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.Location = New System.Drawing.Point(12, 85)
        Me.lvwICHIRAN.Size = New System.Drawing.Size(976, 440)
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        Me.btnCLOSE.Location = New System.Drawing.Point(868, 9)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "閉じる(Esc)"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 540)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTITLE, Me.lblKENSU, Me.lvwICHIRAN, Me.btnCLOSE})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm94IMPORT_ERROR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "インポートエラー一覧"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblKENSU As System.Windows.Forms.Label
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
End Class
