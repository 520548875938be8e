<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm98SUBDSP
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
        Me.components = New System.ComponentModel.Container
        Me.pnlKINGAKU = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblOTSURI_LABEL = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblKOUNYU_LABEL = New System.Windows.Forms.Label
        Me.lblOTSURI = New System.Windows.Forms.Label
        Me.lblAZUKARI = New System.Windows.Forms.Label
        Me.lblKOUNYU = New System.Windows.Forms.Label
        Me.timFILEGET = New System.Windows.Forms.Timer(Me.components)
        Me.timBACKCHG = New System.Windows.Forms.Timer(Me.components)
        Me.timKANRYO = New System.Windows.Forms.Timer(Me.components)
        Me.timTSUUJYO = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.lblGAMENSET = New System.Windows.Forms.Label
        Me.lblKANRYO1 = New System.Windows.Forms.Label
        Me.timOTSURI = New System.Windows.Forms.Timer(Me.components)
        Me.pnlKANRYO = New System.Windows.Forms.Panel
        Me.lblKANRYO2 = New System.Windows.Forms.Label
        Me.timTOPMOST = New System.Windows.Forms.Timer(Me.components)
        Me.timAISATSU = New System.Windows.Forms.Timer(Me.components)
        Me.pnlKINGAKU.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKANRYO.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlKINGAKU
        '
        Me.pnlKINGAKU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlKINGAKU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINGAKU.Controls.Add(Me.Panel2)
        Me.pnlKINGAKU.Location = New System.Drawing.Point(70, 161)
        Me.pnlKINGAKU.Name = "pnlKINGAKU"
        Me.pnlKINGAKU.Size = New System.Drawing.Size(660, 280)
        Me.pnlKINGAKU.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblOTSURI_LABEL)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lblKOUNYU_LABEL)
        Me.Panel2.Controls.Add(Me.lblOTSURI)
        Me.Panel2.Controls.Add(Me.lblAZUKARI)
        Me.Panel2.Controls.Add(Me.lblKOUNYU)
        Me.Panel2.Location = New System.Drawing.Point(60, 21)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(536, 237)
        Me.Panel2.TabIndex = 12
        '
        'lblOTSURI_LABEL
        '
        Me.lblOTSURI_LABEL.BackColor = System.Drawing.Color.LightPink
        Me.lblOTSURI_LABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOTSURI_LABEL.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOTSURI_LABEL.ForeColor = System.Drawing.Color.Black
        Me.lblOTSURI_LABEL.Location = New System.Drawing.Point(5, 162)
        Me.lblOTSURI_LABEL.Name = "lblOTSURI_LABEL"
        Me.lblOTSURI_LABEL.Size = New System.Drawing.Size(202, 72)
        Me.lblOTSURI_LABEL.TabIndex = 11
        Me.lblOTSURI_LABEL.Text = "おつり"
        Me.lblOTSURI_LABEL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(5, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 72)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ご入金額"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKOUNYU_LABEL
        '
        Me.lblKOUNYU_LABEL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKOUNYU_LABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUNYU_LABEL.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOUNYU_LABEL.ForeColor = System.Drawing.Color.Black
        Me.lblKOUNYU_LABEL.Location = New System.Drawing.Point(5, 0)
        Me.lblKOUNYU_LABEL.Name = "lblKOUNYU_LABEL"
        Me.lblKOUNYU_LABEL.Size = New System.Drawing.Size(202, 72)
        Me.lblKOUNYU_LABEL.TabIndex = 9
        Me.lblKOUNYU_LABEL.Text = "ご請求額"
        Me.lblKOUNYU_LABEL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOTSURI
        '
        Me.lblOTSURI.BackColor = System.Drawing.Color.White
        Me.lblOTSURI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOTSURI.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOTSURI.ForeColor = System.Drawing.Color.Black
        Me.lblOTSURI.Location = New System.Drawing.Point(213, 162)
        Me.lblOTSURI.Name = "lblOTSURI"
        Me.lblOTSURI.Size = New System.Drawing.Size(321, 72)
        Me.lblOTSURI.TabIndex = 8
        Me.lblOTSURI.Text = "\9,999,999"
        Me.lblOTSURI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAZUKARI
        '
        Me.lblAZUKARI.BackColor = System.Drawing.Color.White
        Me.lblAZUKARI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAZUKARI.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAZUKARI.ForeColor = System.Drawing.Color.Black
        Me.lblAZUKARI.Location = New System.Drawing.Point(213, 81)
        Me.lblAZUKARI.Name = "lblAZUKARI"
        Me.lblAZUKARI.Size = New System.Drawing.Size(321, 72)
        Me.lblAZUKARI.TabIndex = 7
        Me.lblAZUKARI.Text = "\9,999,999"
        Me.lblAZUKARI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKOUNYU
        '
        Me.lblKOUNYU.BackColor = System.Drawing.Color.White
        Me.lblKOUNYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKOUNYU.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKOUNYU.ForeColor = System.Drawing.Color.Black
        Me.lblKOUNYU.Location = New System.Drawing.Point(213, 0)
        Me.lblKOUNYU.Name = "lblKOUNYU"
        Me.lblKOUNYU.Size = New System.Drawing.Size(321, 72)
        Me.lblKOUNYU.TabIndex = 6
        Me.lblKOUNYU.Text = "\9,999,999"
        Me.lblKOUNYU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'timFILEGET
        '
        Me.timFILEGET.Interval = 1000
        '
        'timBACKCHG
        '
        Me.timBACKCHG.Interval = 20000
        '
        'timKANRYO
        '
        Me.timKANRYO.Interval = 8000
        '
        'timTSUUJYO
        '
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightCyan
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(722, 522)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3864
        Me.PictureBox1.TabStop = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(144, 139)
        Me.WebBrowser1.TabIndex = 3865
        '
        'lblGAMENSET
        '
        Me.lblGAMENSET.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGAMENSET.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGAMENSET.Location = New System.Drawing.Point(0, 0)
        Me.lblGAMENSET.Name = "lblGAMENSET"
        Me.lblGAMENSET.Size = New System.Drawing.Size(132, 31)
        Me.lblGAMENSET.TabIndex = 3866
        Me.lblGAMENSET.Text = "規程位置にセット"
        Me.lblGAMENSET.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANRYO1
        '
        Me.lblKANRYO1.BackColor = System.Drawing.Color.Transparent
        Me.lblKANRYO1.Font = New System.Drawing.Font("メイリオ", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANRYO1.ForeColor = System.Drawing.Color.Black
        Me.lblKANRYO1.Location = New System.Drawing.Point(5, 25)
        Me.lblKANRYO1.Name = "lblKANRYO1"
        Me.lblKANRYO1.Size = New System.Drawing.Size(648, 45)
        Me.lblKANRYO1.TabIndex = 3868
        Me.lblKANRYO1.Text = "ご利用ありがとうございます。"
        Me.lblKANRYO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timOTSURI
        '
        Me.timOTSURI.Interval = 4000
        '
        'pnlKANRYO
        '
        Me.pnlKANRYO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlKANRYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKANRYO.Controls.Add(Me.lblKANRYO2)
        Me.pnlKANRYO.Controls.Add(Me.lblKANRYO1)
        Me.pnlKANRYO.Location = New System.Drawing.Point(70, 55)
        Me.pnlKANRYO.Name = "pnlKANRYO"
        Me.pnlKANRYO.Size = New System.Drawing.Size(660, 149)
        Me.pnlKANRYO.TabIndex = 3869
        '
        'lblKANRYO2
        '
        Me.lblKANRYO2.BackColor = System.Drawing.Color.Transparent
        Me.lblKANRYO2.Font = New System.Drawing.Font("メイリオ", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANRYO2.ForeColor = System.Drawing.Color.Black
        Me.lblKANRYO2.Location = New System.Drawing.Point(5, 77)
        Me.lblKANRYO2.Name = "lblKANRYO2"
        Me.lblKANRYO2.Size = New System.Drawing.Size(648, 45)
        Me.lblKANRYO2.TabIndex = 3869
        Me.lblKANRYO2.Text = "お体をおだいじになさいませ。"
        Me.lblKANRYO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timTOPMOST
        '
        Me.timTOPMOST.Interval = 1000
        '
        'timAISATSU
        '
        Me.timAISATSU.Interval = 8000
        '
        'frm98SUBDSP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 522)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlKANRYO)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.lblGAMENSET)
        Me.Controls.Add(Me.pnlKINGAKU)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm98SUBDSP"
        Me.ShowIcon = False
        Me.pnlKINGAKU.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlKANRYO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlKINGAKU As System.Windows.Forms.Panel
    Friend WithEvents timFILEGET As System.Windows.Forms.Timer
    Friend WithEvents timBACKCHG As System.Windows.Forms.Timer
    Friend WithEvents timKANRYO As System.Windows.Forms.Timer
    Friend WithEvents timTSUUJYO As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOTSURI_LABEL As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblKOUNYU_LABEL As System.Windows.Forms.Label
    Friend WithEvents lblOTSURI As System.Windows.Forms.Label
    Friend WithEvents lblAZUKARI As System.Windows.Forms.Label
    Friend WithEvents lblKOUNYU As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblGAMENSET As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblKANRYO1 As System.Windows.Forms.Label
    Friend WithEvents timOTSURI As System.Windows.Forms.Timer
    Friend WithEvents pnlKANRYO As System.Windows.Forms.Panel
    Friend WithEvents lblKANRYO2 As System.Windows.Forms.Label
    Friend WithEvents timTOPMOST As System.Windows.Forms.Timer
    Friend WithEvents timAISATSU As System.Windows.Forms.Timer
End Class
