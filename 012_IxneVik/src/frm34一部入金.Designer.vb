<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm34一部入金
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm34一部入金))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMISYU = New System.Windows.Forms.Label()
        Me.picTENKEY = New System.Windows.Forms.PictureBox()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTENKEY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 416)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(648, 32)
        Me.StatusStrip1.TabIndex = 3781
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(400, 27)
        Me.lblERRMSG.Text = "ERROR MESSEGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Salmon
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(194, 309)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 3779
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(0, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 50)
        Me.Panel1.TabIndex = 3778
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(600, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(183, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "未収金一部入金"
        '
        'btnNYUKIN
        '
        Me.btnNYUKIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNYUKIN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNYUKIN.Image = CType(resources.GetObject("btnNYUKIN.Image"), System.Drawing.Image)
        Me.btnNYUKIN.Location = New System.Drawing.Point(356, 309)
        Me.btnNYUKIN.Name = "btnNYUKIN"
        Me.btnNYUKIN.Size = New System.Drawing.Size(120, 70)
        Me.btnNYUKIN.TabIndex = 3775
        Me.btnNYUKIN.UseVisualStyleBackColor = False
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(233, 234)
        Me.txtINDATA.MaxLength = 10
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(214, 48)
        Me.txtINDATA.TabIndex = 0
        Me.txtINDATA.Text = "100,000"
        Me.txtINDATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(227, 233)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 51)
        Me.Label1.TabIndex = 4468
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(113, 233)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 51)
        Me.Label4.TabIndex = 4470
        Me.Label4.Text = "入金額"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(113, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 51)
        Me.Label2.TabIndex = 4472
        Me.Label2.Text = "未収金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMISYU
        '
        Me.lblMISYU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMISYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU.Location = New System.Drawing.Point(225, 82)
        Me.lblMISYU.Name = "lblMISYU"
        Me.lblMISYU.Size = New System.Drawing.Size(233, 51)
        Me.lblMISYU.TabIndex = 4471
        Me.lblMISYU.Text = "100,000"
        Me.lblMISYU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTENKEY
        '
        Me.picTENKEY.Image = CType(resources.GetObject("picTENKEY.Image"), System.Drawing.Image)
        Me.picTENKEY.Location = New System.Drawing.Point(491, 230)
        Me.picTENKEY.Name = "picTENKEY"
        Me.picTENKEY.Size = New System.Drawing.Size(44, 56)
        Me.picTENKEY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTENKEY.TabIndex = 10218
        Me.picTENKEY.TabStop = False
        '
        'timSTART
        '
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightGreen
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(113, 196)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(387, 24)
        Me.Label13.TabIndex = 10219
        Me.Label13.Text = "※未収金額を超えた入金（過剰入金）も可能です"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(115, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(399, 36)
        Me.Label3.TabIndex = 10220
        Me.Label3.Text = "入金する金額を入力してください。"
        '
        'frm34一部入金
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(648, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.picTENKEY)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblMISYU)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNYUKIN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm34一部入金"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTENKEY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents btnNYUKIN As System.Windows.Forms.Button
    Friend WithEvents txtINDATA As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMISYU As System.Windows.Forms.Label
    Friend WithEvents picTENKEY As System.Windows.Forms.PictureBox
    Friend WithEvents timSTART As System.Windows.Forms.Timer
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
