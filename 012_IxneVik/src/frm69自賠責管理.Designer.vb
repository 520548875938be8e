<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm69自賠責管理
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSIMEBI = New System.Windows.Forms.ComboBox()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.btnSETTEI = New System.Windows.Forms.Button()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(12, 9)
        Me.lblTITLE.Size = New System.Drawing.Size(500, 36)
        Me.lblTITLE.Text = "自賠責管理"
        Me.Label1.Location = New System.Drawing.Point(12, 60)
        Me.Label1.Size = New System.Drawing.Size(90, 24)
        Me.Label1.Text = "請求月"
        Me.cmbSIMEBI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSIMEBI.Location = New System.Drawing.Point(105, 57)
        Me.cmbSIMEBI.Size = New System.Drawing.Size(140, 24)
        Me.lvwICHIRAN.CheckBoxes = True
        Me.lvwICHIRAN.Columns.Add("印刷", 50)
        Me.lvwICHIRAN.Columns.Add("患者コード", 100)
        Me.lvwICHIRAN.Columns.Add("患者名", 180)
        Me.lvwICHIRAN.Columns.Add("グループ", 70, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("件数", 60, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("調剤報酬", 100, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("文書代", 90, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwICHIRAN.Columns.Add("請求先", 180)
        Me.lvwICHIRAN.Columns.Add("担当者", 120)
        Me.lvwICHIRAN.Columns.Add("発行日", 110)
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.HideSelection = False
        Me.lvwICHIRAN.Location = New System.Drawing.Point(12, 95)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Size = New System.Drawing.Size(1076, 420)
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        Me.btnSETTEI.Location = New System.Drawing.Point(708, 9)
        Me.btnSETTEI.Size = New System.Drawing.Size(120, 44)
        Me.btnSETTEI.Text = "請求先設定"
        Me.btnPRINT.Location = New System.Drawing.Point(838, 9)
        Me.btnPRINT.Size = New System.Drawing.Size(120, 44)
        Me.btnPRINT.Text = "請求書印刷"
        Me.btnCLOSE.Location = New System.Drawing.Point(968, 9)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "閉じる(Esc)"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1100, 550)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTITLE, Me.Label1, Me.cmbSIMEBI, Me.lvwICHIRAN, Me.btnSETTEI, Me.btnPRINT, Me.btnCLOSE, Me.StatusStrip1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm69自賠責管理"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自賠責管理"
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSIMEBI As System.Windows.Forms.ComboBox
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents btnSETTEI As System.Windows.Forms.Button
    Friend WithEvents btnPRINT As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
