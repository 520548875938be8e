<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm68売掛_口座振替入金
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
        Me.lblSISETSU = New System.Windows.Forms.Label()
        Me.lblSIMEYM = New System.Windows.Forms.Label()
        Me.txtFILE = New System.Windows.Forms.TextBox()
        Me.btnSANSYO = New System.Windows.Forms.Button()
        Me.btnYOMIKOMI = New System.Windows.Forms.Button()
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
        Me.lblTITLE.Text = "売掛入金／口座振替結果"
        Me.lblSISETSU.Location = New System.Drawing.Point(12, 55)
        Me.lblSISETSU.Size = New System.Drawing.Size(500, 24)
        Me.lblSIMEYM.Location = New System.Drawing.Point(520, 55)
        Me.lblSIMEYM.Size = New System.Drawing.Size(200, 24)
        Me.txtFILE.Location = New System.Drawing.Point(12, 88)
        Me.txtFILE.Size = New System.Drawing.Size(660, 24)
        Me.btnSANSYO.Location = New System.Drawing.Point(680, 85)
        Me.btnSANSYO.Size = New System.Drawing.Size(90, 30)
        Me.btnSANSYO.Text = "参照"
        Me.btnYOMIKOMI.Location = New System.Drawing.Point(778, 85)
        Me.btnYOMIKOMI.Size = New System.Drawing.Size(110, 30)
        Me.btnYOMIKOMI.Text = "読込み"
        Me.lvwICHIRAN.Columns.Add("患者コード", 110)
        Me.lvwICHIRAN.Columns.Add("患者名", 220)
        Me.lvwICHIRAN.Columns.Add("売掛残高", 110, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("引落額", 110, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("振替結果", 150)
        Me.lvwICHIRAN.Columns.Add("入金", 70)
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.Location = New System.Drawing.Point(12, 125)
        Me.lvwICHIRAN.Size = New System.Drawing.Size(876, 380)
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        Me.btnNYUKIN.Location = New System.Drawing.Point(638, 9)
        Me.btnNYUKIN.Size = New System.Drawing.Size(120, 44)
        Me.btnNYUKIN.Text = "入金登録"
        Me.btnCLOSE.Location = New System.Drawing.Point(768, 9)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "閉じる(Esc)"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(900, 540)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTITLE, Me.lblSISETSU, Me.lblSIMEYM, Me.txtFILE, Me.btnSANSYO, Me.btnYOMIKOMI, Me.lvwICHIRAN, Me.btnNYUKIN, Me.btnCLOSE, Me.StatusStrip1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm68売掛_口座振替入金"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "口座振替入金"
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblSISETSU As System.Windows.Forms.Label
    Friend WithEvents lblSIMEYM As System.Windows.Forms.Label
    Friend WithEvents txtFILE As System.Windows.Forms.TextBox
    Friend WithEvents btnSANSYO As System.Windows.Forms.Button
    Friend WithEvents btnYOMIKOMI As System.Windows.Forms.Button
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents btnNYUKIN As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
