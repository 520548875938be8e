<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm14レシート取消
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
        Me.lblICHIRAN = New System.Windows.Forms.Label()
        Me.lvwREST = New System.Windows.Forms.ListView()
        Me.lblRESNO = New System.Windows.Forms.Label()
        Me.txtRESNO = New System.Windows.Forms.TextBox()
        Me.lblKINGAKU = New System.Windows.Forms.Label()
        Me.txtKINGAKU = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(0, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(800, 48)
        Me.lblTITLE.Text = "レシート取消"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblICHIRAN
        '
        Me.lblICHIRAN.Font = New System.Drawing.Font("メイリオ", 11.25!)
        Me.lblICHIRAN.Location = New System.Drawing.Point(12, 56)
        Me.lblICHIRAN.Name = "lblICHIRAN"
        Me.lblICHIRAN.Size = New System.Drawing.Size(776, 28)
        Me.lblICHIRAN.Text = "本日のレシートから取消すレシートを選んでください。"
        '
        'lvwREST
        '
        Me.lvwREST.Columns.Add("", 0)
        Me.lvwREST.Columns.Add("レシート番号", 140)
        Me.lvwREST.Columns.Add("区分", 100)
        Me.lvwREST.Columns.Add("金額", 140, System.Windows.Forms.HorizontalAlignment.Right)
        Me.lvwREST.Columns.Add("患者", 260)
        Me.lvwREST.Columns.Add("備考", 110)
        Me.lvwREST.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lvwREST.FullRowSelect = True
        Me.lvwREST.HideSelection = False
        Me.lvwREST.Location = New System.Drawing.Point(12, 88)
        Me.lvwREST.MultiSelect = False
        Me.lvwREST.Name = "lvwREST"
        Me.lvwREST.Size = New System.Drawing.Size(776, 330)
        Me.lvwREST.View = System.Windows.Forms.View.Details
        '
        'lblRESNO
        '
        Me.lblRESNO.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblRESNO.Location = New System.Drawing.Point(12, 432)
        Me.lblRESNO.Name = "lblRESNO"
        Me.lblRESNO.Size = New System.Drawing.Size(140, 30)
        Me.lblRESNO.Text = "レシート番号"
        '
        'txtRESNO
        '
        Me.txtRESNO.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtRESNO.Location = New System.Drawing.Point(156, 428)
        Me.txtRESNO.MaxLength = 5
        Me.txtRESNO.Name = "txtRESNO"
        Me.txtRESNO.Size = New System.Drawing.Size(120, 32)
        Me.txtRESNO.TabIndex = 0
        '
        'lblKINGAKU
        '
        Me.lblKINGAKU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblKINGAKU.Location = New System.Drawing.Point(300, 432)
        Me.lblKINGAKU.Name = "lblKINGAKU"
        Me.lblKINGAKU.Size = New System.Drawing.Size(80, 30)
        Me.lblKINGAKU.Text = "金額"
        '
        'txtKINGAKU
        '
        Me.txtKINGAKU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.txtKINGAKU.Location = New System.Drawing.Point(384, 428)
        Me.txtKINGAKU.MaxLength = 8
        Me.txtKINGAKU.Name = "txtKINGAKU"
        Me.txtKINGAKU.Size = New System.Drawing.Size(140, 32)
        Me.txtKINGAKU.TabIndex = 1
        Me.txtKINGAKU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(548, 422)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 44)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "決　定"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Pink
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCANCEL.Location = New System.Drawing.Point(672, 422)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(116, 44)
        Me.btnCANCEL.TabIndex = 3
        Me.btnCANCEL.Text = "戻　る"
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 478)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 22)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(0, 17)
        '
        'frm14レシート取消
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.lblICHIRAN)
        Me.Controls.Add(Me.lvwREST)
        Me.Controls.Add(Me.lblRESNO)
        Me.Controls.Add(Me.txtRESNO)
        Me.Controls.Add(Me.lblKINGAKU)
        Me.Controls.Add(Me.txtKINGAKU)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm14レシート取消"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblICHIRAN As System.Windows.Forms.Label
    Friend WithEvents lvwREST As System.Windows.Forms.ListView
    Friend WithEvents lblRESNO As System.Windows.Forms.Label
    Friend WithEvents txtRESNO As System.Windows.Forms.TextBox
    Friend WithEvents lblKINGAKU As System.Windows.Forms.Label
    Friend WithEvents txtKINGAKU As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
