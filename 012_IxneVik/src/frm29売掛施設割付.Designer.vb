<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm29売掛施設割付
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
        Me.lvwSISETSU = New System.Windows.Forms.ListView()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTITLE.Location = New System.Drawing.Point(0, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(700, 48)
        Me.lblTITLE.Text = "売掛施設割付"
        '
        'lblICHIRAN
        '
        Me.lblICHIRAN.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lblICHIRAN.Location = New System.Drawing.Point(20, 56)
        Me.lblICHIRAN.Name = "lblICHIRAN"
        Me.lblICHIRAN.Size = New System.Drawing.Size(660, 28)
        Me.lblICHIRAN.Text = "売掛を付ける施設を選んでください。"
        '
        'lvwSISETSU
        '
        Me.lvwSISETSU.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.lvwSISETSU.Location = New System.Drawing.Point(20, 88)
        Me.lvwSISETSU.Name = "lvwSISETSU"
        Me.lvwSISETSU.Size = New System.Drawing.Size(660, 330)
        Me.lvwSISETSU.TabIndex = 0
        Me.lvwSISETSU.View = System.Windows.Forms.View.Details
        Me.lvwSISETSU.FullRowSelect = True
        Me.lvwSISETSU.MultiSelect = False
        Me.lvwSISETSU.HideSelection = False
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnOK.Location = New System.Drawing.Point(440, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 44)
        Me.btnOK.Text = "決　定"
        Me.btnOK.TabIndex = 1
        Me.btnOK.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.btnCANCEL.Location = New System.Drawing.Point(564, 440)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(116, 44)
        Me.btnCANCEL.Text = "戻　る"
        Me.btnCANCEL.TabIndex = 2
        Me.btnCANCEL.BackColor = System.Drawing.Color.Pink
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(700, 22)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.Name = "lblERRMSG"
        '
        'frm29売掛施設割付
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 520)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.lblICHIRAN)
        Me.Controls.Add(Me.lvwSISETSU)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm29売掛施設割付"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblICHIRAN As System.Windows.Forms.Label
    Friend WithEvents lvwSISETSU As System.Windows.Forms.ListView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
