<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm7xMNT_BASE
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
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.lblSUB = New System.Windows.Forms.Label()
        Me.txtSUB = New System.Windows.Forms.TextBox()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.lblSUB2 = New System.Windows.Forms.Label()
        Me.txtSUB2 = New System.Windows.Forms.TextBox()
        Me.lblSUB3 = New System.Windows.Forms.Label()
        Me.txtSUB3 = New System.Windows.Forms.TextBox()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTITLE.Name = "lblTITLE"
        Me.Label1.Name = "Label1"
        Me.txtCODE.Name = "txtCODE"
        Me.lblSUB.Name = "lblSUB"
        Me.txtSUB.Name = "txtSUB"
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.Panel1.Name = "Panel1"
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.Label2.Name = "Label2"
        Me.txtNAME.Name = "txtNAME"
        Me.lblSUB2.Name = "lblSUB2"
        Me.txtSUB2.Name = "txtSUB2"
        Me.lblSUB3.Name = "lblSUB3"
        Me.txtSUB3.Name = "txtSUB3"
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblTITLE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(12, 9)
        Me.lblTITLE.Size = New System.Drawing.Size(600, 36)
        Me.Label1.Location = New System.Drawing.Point(12, 60)
        Me.Label1.Size = New System.Drawing.Size(130, 24)
        Me.txtCODE.Location = New System.Drawing.Point(150, 57)
        Me.txtCODE.MaxLength = 4
        Me.txtCODE.Size = New System.Drawing.Size(100, 24)
        Me.lblSUB.Location = New System.Drawing.Point(270, 60)
        Me.lblSUB.Size = New System.Drawing.Size(80, 24)
        Me.lblSUB.Visible = False
        Me.txtSUB.Location = New System.Drawing.Point(350, 57)
        Me.txtSUB.Size = New System.Drawing.Size(60, 24)
        Me.txtSUB.Visible = False
        Me.btnHYOJI.Location = New System.Drawing.Point(430, 54)
        Me.btnHYOJI.Size = New System.Drawing.Size(90, 30)
        Me.btnHYOJI.Text = "表示"
        Me.lvwICHIRAN.Columns.Add("", 0)
        Me.lvwICHIRAN.Columns.Add("コード", 100)
        Me.lvwICHIRAN.Columns.Add("名称", 300)
        Me.lvwICHIRAN.Columns.Add("", 120)
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.HideSelection = False
        Me.lvwICHIRAN.Location = New System.Drawing.Point(12, 95)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Size = New System.Drawing.Size(560, 440)
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUPDKBN, Me.Label2, Me.txtNAME, Me.lblSUB2, Me.txtSUB2, Me.lblSUB3, Me.txtSUB3, Me.btnUPDATE, Me.btnDELETE, Me.btnCANCEL})
        Me.Panel1.Location = New System.Drawing.Point(585, 95)
        Me.Panel1.Size = New System.Drawing.Size(400, 300)
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Red
        Me.lblUPDKBN.Location = New System.Drawing.Point(10, 10)
        Me.lblUPDKBN.Size = New System.Drawing.Size(120, 24)
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.txtNAME.Location = New System.Drawing.Point(130, 47)
        Me.txtNAME.MaxLength = 20
        Me.txtNAME.Size = New System.Drawing.Size(260, 24)
        Me.lblSUB2.Location = New System.Drawing.Point(10, 90)
        Me.lblSUB2.Size = New System.Drawing.Size(120, 24)
        Me.lblSUB2.Visible = False
        Me.txtSUB2.Location = New System.Drawing.Point(130, 87)
        Me.txtSUB2.Size = New System.Drawing.Size(260, 24)
        Me.txtSUB2.Visible = False
        Me.lblSUB3.Location = New System.Drawing.Point(10, 130)
        Me.lblSUB3.Size = New System.Drawing.Size(120, 24)
        Me.lblSUB3.Visible = False
        Me.txtSUB3.Location = New System.Drawing.Point(130, 127)
        Me.txtSUB3.Size = New System.Drawing.Size(260, 24)
        Me.txtSUB3.Visible = False
        Me.btnUPDATE.Location = New System.Drawing.Point(10, 240)
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 44)
        Me.btnUPDATE.Text = "登録(F12)"
        Me.btnDELETE.Location = New System.Drawing.Point(140, 240)
        Me.btnDELETE.Size = New System.Drawing.Size(120, 44)
        Me.btnDELETE.Text = "削除(F9)"
        Me.btnCANCEL.Location = New System.Drawing.Point(270, 240)
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 44)
        Me.btnCANCEL.Text = "取消"
        Me.btnCLOSE.Location = New System.Drawing.Point(865, 9)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "終了(Esc)"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 580)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTITLE, Me.Label1, Me.txtCODE, Me.lblSUB, Me.txtSUB, Me.btnHYOJI, Me.lvwICHIRAN, Me.Panel1, Me.btnCLOSE, Me.StatusStrip1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm7xMNT_BASE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCODE As System.Windows.Forms.TextBox
    Friend WithEvents lblSUB As System.Windows.Forms.Label
    Friend WithEvents txtSUB As System.Windows.Forms.TextBox
    Friend WithEvents btnHYOJI As System.Windows.Forms.Button
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblUPDKBN As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents lblSUB2 As System.Windows.Forms.Label
    Friend WithEvents txtSUB2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSUB3 As System.Windows.Forms.Label
    Friend WithEvents txtSUB3 As System.Windows.Forms.TextBox
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
