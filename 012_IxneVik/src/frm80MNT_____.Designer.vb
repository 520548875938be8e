<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm80MNT_仕訳基本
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
        Me.txtSUB = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCODE = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBUMON = New System.Windows.Forms.TextBox()
        Me.btnHYOJI = New System.Windows.Forms.Button()
        Me.lvwICHIRAN = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUPDKBN = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNAME = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBGNAME = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKARI = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtKARIHO = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKASHI = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKASHIHO = New System.Windows.Forms.TextBox()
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
        Me.txtSUB.Name = "txtSUB"
        Me.Label3.Name = "Label3"
        Me.txtCODE.Name = "txtCODE"
        Me.Label4.Name = "Label4"
        Me.txtBUMON.Name = "txtBUMON"
        Me.btnHYOJI.Name = "btnHYOJI"
        Me.lvwICHIRAN.Name = "lvwICHIRAN"
        Me.Panel1.Name = "Panel1"
        Me.lblUPDKBN.Name = "lblUPDKBN"
        Me.Label2.Name = "Label2"
        Me.txtNAME.Name = "txtNAME"
        Me.Label5.Name = "Label5"
        Me.txtBGNAME.Name = "txtBGNAME"
        Me.Label6.Name = "Label6"
        Me.txtKARI.Name = "txtKARI"
        Me.Label7.Name = "Label7"
        Me.txtKARIHO.Name = "txtKARIHO"
        Me.Label8.Name = "Label8"
        Me.txtKASHI.Name = "txtKASHI"
        Me.Label9.Name = "Label9"
        Me.txtKASHIHO.Name = "txtKASHIHO"
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblTITLE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(12, 9)
        Me.lblTITLE.Size = New System.Drawing.Size(600, 36)
        Me.lblTITLE.Text = "仕訳基本設定"
        Me.Label1.Location = New System.Drawing.Point(12, 60)
        Me.Label1.Size = New System.Drawing.Size(70, 24)
        Me.Label1.Text = "種類"
        Me.txtSUB.Location = New System.Drawing.Point(82, 57)
        Me.txtSUB.MaxLength = 6
        Me.txtSUB.Size = New System.Drawing.Size(60, 24)
        Me.Label3.Location = New System.Drawing.Point(157, 60)
        Me.Label3.Size = New System.Drawing.Size(70, 24)
        Me.Label3.Text = "コード"
        Me.txtCODE.Location = New System.Drawing.Point(227, 57)
        Me.txtCODE.MaxLength = 6
        Me.txtCODE.Size = New System.Drawing.Size(80, 24)
        Me.Label4.Location = New System.Drawing.Point(322, 60)
        Me.Label4.Size = New System.Drawing.Size(70, 24)
        Me.Label4.Text = "部門"
        Me.txtBUMON.Location = New System.Drawing.Point(392, 57)
        Me.txtBUMON.MaxLength = 6
        Me.txtBUMON.Size = New System.Drawing.Size(80, 24)
        Me.btnHYOJI.Location = New System.Drawing.Point(487, 54)
        Me.btnHYOJI.Size = New System.Drawing.Size(90, 30)
        Me.btnHYOJI.Text = "表示"
        Me.lvwICHIRAN.Columns.Add("", 0)
        Me.lvwICHIRAN.Columns.Add("種類", 50)
        Me.lvwICHIRAN.Columns.Add("コード", 60)
        Me.lvwICHIRAN.Columns.Add("部門", 60)
        Me.lvwICHIRAN.Columns.Add("摘要", 150)
        Me.lvwICHIRAN.Columns.Add("科目グループ", 150)
        Me.lvwICHIRAN.Columns.Add("借方科目", 100)
        Me.lvwICHIRAN.Columns.Add("貸方科目", 100)
        Me.lvwICHIRAN.FullRowSelect = True
        Me.lvwICHIRAN.HideSelection = False
        Me.lvwICHIRAN.Location = New System.Drawing.Point(12, 95)
        Me.lvwICHIRAN.MultiSelect = False
        Me.lvwICHIRAN.Size = New System.Drawing.Size(700, 440)
        Me.lvwICHIRAN.View = System.Windows.Forms.View.Details
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUPDKBN, Me.Label2, Me.txtNAME, Me.Label5, Me.txtBGNAME, Me.Label6, Me.txtKARI, Me.Label7, Me.txtKARIHO, Me.Label8, Me.txtKASHI, Me.Label9, Me.txtKASHIHO, Me.btnUPDATE, Me.btnDELETE, Me.btnCANCEL})
        Me.Panel1.Location = New System.Drawing.Point(725, 95)
        Me.Panel1.Size = New System.Drawing.Size(400, 360)
        Me.lblUPDKBN.ForeColor = System.Drawing.Color.Red
        Me.lblUPDKBN.Location = New System.Drawing.Point(10, 10)
        Me.lblUPDKBN.Size = New System.Drawing.Size(120, 24)
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.Text = "摘要"
        Me.txtNAME.Location = New System.Drawing.Point(130, 47)
        Me.txtNAME.MaxLength = 40
        Me.txtNAME.Size = New System.Drawing.Size(260, 24)
        Me.Label5.Location = New System.Drawing.Point(10, 90)
        Me.Label5.Size = New System.Drawing.Size(120, 24)
        Me.Label5.Text = "科目グループ"
        Me.txtBGNAME.Location = New System.Drawing.Point(130, 87)
        Me.txtBGNAME.MaxLength = 40
        Me.txtBGNAME.Size = New System.Drawing.Size(260, 24)
        Me.Label6.Location = New System.Drawing.Point(10, 130)
        Me.Label6.Size = New System.Drawing.Size(120, 24)
        Me.Label6.Text = "借方科目"
        Me.txtKARI.Location = New System.Drawing.Point(130, 127)
        Me.txtKARI.MaxLength = 40
        Me.txtKARI.Size = New System.Drawing.Size(260, 24)
        Me.Label7.Location = New System.Drawing.Point(10, 170)
        Me.Label7.Size = New System.Drawing.Size(120, 24)
        Me.Label7.Text = "借方補助"
        Me.txtKARIHO.Location = New System.Drawing.Point(130, 167)
        Me.txtKARIHO.MaxLength = 40
        Me.txtKARIHO.Size = New System.Drawing.Size(260, 24)
        Me.Label8.Location = New System.Drawing.Point(10, 210)
        Me.Label8.Size = New System.Drawing.Size(120, 24)
        Me.Label8.Text = "貸方科目"
        Me.txtKASHI.Location = New System.Drawing.Point(130, 207)
        Me.txtKASHI.MaxLength = 40
        Me.txtKASHI.Size = New System.Drawing.Size(260, 24)
        Me.Label9.Location = New System.Drawing.Point(10, 250)
        Me.Label9.Size = New System.Drawing.Size(120, 24)
        Me.Label9.Text = "貸方補助"
        Me.txtKASHIHO.Location = New System.Drawing.Point(130, 247)
        Me.txtKASHIHO.MaxLength = 40
        Me.txtKASHIHO.Size = New System.Drawing.Size(260, 24)
        Me.btnUPDATE.Location = New System.Drawing.Point(10, 300)
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 44)
        Me.btnUPDATE.Text = "登録(F12)"
        Me.btnDELETE.Location = New System.Drawing.Point(140, 300)
        Me.btnDELETE.Size = New System.Drawing.Size(120, 44)
        Me.btnDELETE.Text = "削除(F9)"
        Me.btnCANCEL.Location = New System.Drawing.Point(270, 300)
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 44)
        Me.btnCANCEL.Text = "取消"
        Me.btnCLOSE.Location = New System.Drawing.Point(1005, 9)
        Me.btnCLOSE.Size = New System.Drawing.Size(120, 44)
        Me.btnCLOSE.Text = "終了(Esc)"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1140, 580)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTITLE, Me.Label1, Me.txtSUB, Me.Label3, Me.txtCODE, Me.Label4, Me.txtBUMON, Me.btnHYOJI, Me.lvwICHIRAN, Me.Panel1, Me.btnCLOSE, Me.StatusStrip1})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm80MNT_仕訳基本"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "仕訳基本設定"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSUB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCODE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBUMON As System.Windows.Forms.TextBox
    Friend WithEvents btnHYOJI As System.Windows.Forms.Button
    Friend WithEvents lvwICHIRAN As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblUPDKBN As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBGNAME As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKARI As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKARIHO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKASHI As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtKASHIHO As System.Windows.Forms.TextBox
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
