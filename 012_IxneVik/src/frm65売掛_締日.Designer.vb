<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm65売掛_締日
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
        Me.lblSNAME = New System.Windows.Forms.Label()
        Me.lblZANDAKA = New System.Windows.Forms.Label()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(12, 9)
        Me.lblTITLE.Size = New System.Drawing.Size(600, 36)
        Me.lblTITLE.Text = "売掛締日一覧"
        Me.lblSNAME.Location = New System.Drawing.Point(12, 55)
        Me.lblSNAME.Size = New System.Drawing.Size(600, 24)
        Me.lblZANDAKA.Location = New System.Drawing.Point(620, 55)
        Me.lblZANDAKA.Size = New System.Drawing.Size(240, 24)
        Me.lblZANDAKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lvwICHIRAN.Columns.Add("締日", 130)
        Me.lvwICHIRAN.Columns.Add("売掛金額", 130, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("入金金額", 130, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("売掛残高", 130, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("入金日", 130)
        Me.lvwICHIRAN.Columns.Add("入金方法", 100)
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.HideSelection = False
        Me.lvwICHIRAN.Location = New System.Drawing.Point(12, 85)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Size = New System.Drawing.Size(848, 400)
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        Me.btnNYUKIN.Location = New System.Drawing.Point(610, 9)
        Me.btnNYUKIN.Size = New System.Drawing.Size(120, 44)
        Me.btnNYUKIN.Text = "売掛入金"
        Me.btnNYUKIN.Visible = False
        Me.btnCLOSE.Location = New System.Drawing.Point(740, 9)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "閉じる(Esc)"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(872, 520)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTITLE, Me.lblSNAME, Me.lblZANDAKA, Me.lvwICHIRAN, Me.btnNYUKIN, Me.btnCLOSE, Me.StatusStrip1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm65売掛_締日"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売掛締日一覧"
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblSNAME As System.Windows.Forms.Label
    Friend WithEvents lblZANDAKA As System.Windows.Forms.Label
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents btnNYUKIN As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
