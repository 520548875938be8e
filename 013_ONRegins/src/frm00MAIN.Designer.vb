<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm00MAIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm00MAIN))
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.timNSIPS = New System.Windows.Forms.Timer(Me.components)
        Me.timEND = New System.Windows.Forms.Timer(Me.components)
        Me.lblCHECK = New System.Windows.Forms.Label()
        Me.lblNSIPS_OFFLINE = New System.Windows.Forms.Label()
        Me.timSTERTEND = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.lblERRMSG = New System.Windows.Forms.Label()
        Me.lblJYOTAI1 = New System.Windows.Forms.Label()
        Me.lblJYOTAI2 = New System.Windows.Forms.Label()
        Me.lblJYOTAI3 = New System.Windows.Forms.Label()
        Me.lblJYOTAI4 = New System.Windows.Forms.Label()
        Me.picMIN = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.picMIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'timSTART
        '
        Me.timSTART.Interval = 1000
        '
        'timNSIPS
        '
        Me.timNSIPS.Interval = 1000
        '
        'timEND
        '
        '
        'lblCHECK
        '
        Me.lblCHECK.BackColor = System.Drawing.Color.Red
        Me.lblCHECK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCHECK.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK.Location = New System.Drawing.Point(247, 18)
        Me.lblCHECK.Name = "lblCHECK"
        Me.lblCHECK.Size = New System.Drawing.Size(15, 18)
        Me.lblCHECK.TabIndex = 4414
        Me.lblCHECK.Text = "●"
        Me.lblCHECK.Visible = False
        '
        'lblNSIPS_OFFLINE
        '
        Me.lblNSIPS_OFFLINE.BackColor = System.Drawing.Color.Red
        Me.lblNSIPS_OFFLINE.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNSIPS_OFFLINE.ForeColor = System.Drawing.Color.White
        Me.lblNSIPS_OFFLINE.Location = New System.Drawing.Point(153, 18)
        Me.lblNSIPS_OFFLINE.Name = "lblNSIPS_OFFLINE"
        Me.lblNSIPS_OFFLINE.Size = New System.Drawing.Size(92, 18)
        Me.lblNSIPS_OFFLINE.TabIndex = 4421
        Me.lblNSIPS_OFFLINE.Text = "NSIPS OFFLINE"
        Me.lblNSIPS_OFFLINE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNSIPS_OFFLINE.Visible = False
        '
        'timSTERTEND
        '
        Me.timSTERTEND.Interval = 5000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Black
        Me.lblERRMSG.Location = New System.Drawing.Point(0, 42)
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(297, 16)
        Me.lblERRMSG.TabIndex = 4422
        Me.lblERRMSG.Text = "NSIPS オフライン"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblERRMSG.Visible = False
        '
        'lblJYOTAI1
        '
        Me.lblJYOTAI1.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI1.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI1.Location = New System.Drawing.Point(6, 18)
        Me.lblJYOTAI1.Name = "lblJYOTAI1"
        Me.lblJYOTAI1.Size = New System.Drawing.Size(18, 18)
        Me.lblJYOTAI1.TabIndex = 4423
        Me.lblJYOTAI1.Text = "1"
        Me.lblJYOTAI1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJYOTAI2
        '
        Me.lblJYOTAI2.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI2.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI2.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI2.Location = New System.Drawing.Point(26, 18)
        Me.lblJYOTAI2.Name = "lblJYOTAI2"
        Me.lblJYOTAI2.Size = New System.Drawing.Size(79, 18)
        Me.lblJYOTAI2.TabIndex = 4424
        Me.lblJYOTAI2.Text = "2020/12/08"
        Me.lblJYOTAI2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJYOTAI3
        '
        Me.lblJYOTAI3.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI3.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI3.Location = New System.Drawing.Point(107, 18)
        Me.lblJYOTAI3.Name = "lblJYOTAI3"
        Me.lblJYOTAI3.Size = New System.Drawing.Size(18, 18)
        Me.lblJYOTAI3.TabIndex = 4425
        Me.lblJYOTAI3.Text = "1"
        Me.lblJYOTAI3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJYOTAI4
        '
        Me.lblJYOTAI4.BackColor = System.Drawing.Color.White
        Me.lblJYOTAI4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYOTAI4.ForeColor = System.Drawing.Color.Black
        Me.lblJYOTAI4.Location = New System.Drawing.Point(127, 18)
        Me.lblJYOTAI4.Name = "lblJYOTAI4"
        Me.lblJYOTAI4.Size = New System.Drawing.Size(23, 18)
        Me.lblJYOTAI4.TabIndex = 4426
        Me.lblJYOTAI4.Text = "1"
        Me.lblJYOTAI4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picMIN
        '
        Me.picMIN.Image = CType(resources.GetObject("picMIN.Image"), System.Drawing.Image)
        Me.picMIN.Location = New System.Drawing.Point(265, 18)
        Me.picMIN.Name = "picMIN"
        Me.picMIN.Size = New System.Drawing.Size(32, 18)
        Me.picMIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMIN.TabIndex = 4427
        Me.picMIN.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(297, 16)
        Me.Label1.TabIndex = 4428
        Me.Label1.Text = "計上　営業日　　開設No POS No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm00MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(299, 59)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picMIN)
        Me.Controls.Add(Me.lblJYOTAI4)
        Me.Controls.Add(Me.lblJYOTAI3)
        Me.Controls.Add(Me.lblJYOTAI2)
        Me.Controls.Add(Me.lblJYOTAI1)
        Me.Controls.Add(Me.lblERRMSG)
        Me.Controls.Add(Me.lblCHECK)
        Me.Controls.Add(Me.lblNSIPS_OFFLINE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm00MAIN"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IxneVik NSIPS LINK"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.picMIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents timSTART As System.Windows.Forms.Timer
    Friend WithEvents timNSIPS As System.Windows.Forms.Timer
    Friend WithEvents timEND As System.Windows.Forms.Timer
    Friend WithEvents lblCHECK As System.Windows.Forms.Label
    Friend WithEvents lblNSIPS_OFFLINE As System.Windows.Forms.Label
    Friend WithEvents timSTERTEND As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents lblERRMSG As System.Windows.Forms.Label
    Friend WithEvents lblJYOTAI1 As System.Windows.Forms.Label
    Friend WithEvents lblJYOTAI2 As System.Windows.Forms.Label
    Friend WithEvents lblJYOTAI3 As System.Windows.Forms.Label
    Friend WithEvents lblJYOTAI4 As System.Windows.Forms.Label
    Friend WithEvents picMIN As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As Label
End Class
