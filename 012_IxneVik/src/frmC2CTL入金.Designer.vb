<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmC2CTL入金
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmC2CTL入金))
        Me.btnKANRYO = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.lblZANKIN = New System.Windows.Forms.Label()
        Me.lblZANMEI = New System.Windows.Forms.Label()
        Me.lblNYUKIN = New System.Windows.Forms.Label()
        Me.lblNYUMEI = New System.Windows.Forms.Label()
        Me.lblURIAGE = New System.Windows.Forms.Label()
        Me.lblURIMEI = New System.Windows.Forms.Label()
        Me.pnlHeaderBar = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnRYOGAE = New System.Windows.Forms.Button()
        Me.AxOPOSCashChanger1 = New AxOposCashChanger_CCO.AxOPOSCashChanger()
        Me.timCashChanger = New System.Windows.Forms.Timer(Me.components)
        Me.pnlNYUKIN = New System.Windows.Forms.Panel()
        Me.picERROR_ON = New System.Windows.Forms.PictureBox()
        Me.picERROR_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnNYUKIN = New System.Windows.Forms.Button()
        Me.txtNYUKIN = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlHeaderBar.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNYUKIN.SuspendLayout()
        CType(Me.picERROR_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picERROR_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnKANRYO
        '
        Me.btnKANRYO.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANRYO.Image = CType(resources.GetObject("btnKANRYO.Image"), System.Drawing.Image)
        Me.btnKANRYO.Location = New System.Drawing.Point(460, 425)
        Me.btnKANRYO.Name = "btnKANRYO"
        Me.btnKANRYO.Size = New System.Drawing.Size(120, 70)
        Me.btnKANRYO.TabIndex = 19
        Me.btnKANRYO.UseVisualStyleBackColor = True
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(310, 425)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 18
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(14, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(540, 2)
        Me.Label8.TabIndex = 17
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(43, 21)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(406, 29)
        Me.lblMSG.TabIndex = 16
        Me.lblMSG.Text = "入金機に現金を投入してください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZANKIN
        '
        Me.lblZANKIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblZANKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZANKIN.Font = New System.Drawing.Font("MS UI Gothic", 39.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANKIN.ForeColor = System.Drawing.Color.Black
        Me.lblZANKIN.Location = New System.Drawing.Point(272, 16)
        Me.lblZANKIN.Name = "lblZANKIN"
        Me.lblZANKIN.Size = New System.Drawing.Size(270, 60)
        Me.lblZANKIN.TabIndex = 15
        Me.lblZANKIN.Text = "0"
        Me.lblZANKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZANMEI
        '
        Me.lblZANMEI.BackColor = System.Drawing.Color.LightPink
        Me.lblZANMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANMEI.ForeColor = System.Drawing.Color.Black
        Me.lblZANMEI.Location = New System.Drawing.Point(19, 16)
        Me.lblZANMEI.Name = "lblZANMEI"
        Me.lblZANMEI.Size = New System.Drawing.Size(246, 60)
        Me.lblZANMEI.TabIndex = 14
        Me.lblZANMEI.Text = "残　　　額"
        Me.lblZANMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNYUKIN
        '
        Me.lblNYUKIN.BackColor = System.Drawing.Color.White
        Me.lblNYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKIN.Font = New System.Drawing.Font("MS UI Gothic", 39.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKIN.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKIN.Location = New System.Drawing.Point(298, 150)
        Me.lblNYUKIN.Name = "lblNYUKIN"
        Me.lblNYUKIN.Size = New System.Drawing.Size(270, 60)
        Me.lblNYUKIN.TabIndex = 13
        Me.lblNYUKIN.Text = "0"
        Me.lblNYUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUMEI
        '
        Me.lblNYUMEI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblNYUMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUMEI.ForeColor = System.Drawing.Color.Black
        Me.lblNYUMEI.Location = New System.Drawing.Point(45, 150)
        Me.lblNYUMEI.Name = "lblNYUMEI"
        Me.lblNYUMEI.Size = New System.Drawing.Size(246, 60)
        Me.lblNYUMEI.TabIndex = 12
        Me.lblNYUMEI.Text = "ご入金額"
        Me.lblNYUMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblURIAGE
        '
        Me.lblURIAGE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblURIAGE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblURIAGE.Font = New System.Drawing.Font("MS UI Gothic", 39.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE.ForeColor = System.Drawing.Color.Black
        Me.lblURIAGE.Location = New System.Drawing.Point(272, 9)
        Me.lblURIAGE.Name = "lblURIAGE"
        Me.lblURIAGE.Size = New System.Drawing.Size(270, 60)
        Me.lblURIAGE.TabIndex = 11
        Me.lblURIAGE.Text = "9,999,999"
        Me.lblURIAGE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblURIMEI
        '
        Me.lblURIMEI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblURIMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblURIMEI.Location = New System.Drawing.Point(19, 9)
        Me.lblURIMEI.Name = "lblURIMEI"
        Me.lblURIMEI.Size = New System.Drawing.Size(246, 60)
        Me.lblURIMEI.TabIndex = 10
        Me.lblURIMEI.Text = "ご請求額"
        Me.lblURIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlHeaderBar
        '
        Me.pnlHeaderBar.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlHeaderBar.Controls.Add(Me.picHELP)
        Me.pnlHeaderBar.Controls.Add(Me.lblTITLE)
        Me.pnlHeaderBar.Location = New System.Drawing.Point(0, 10)
        Me.pnlHeaderBar.Name = "pnlHeaderBar"
        Me.pnlHeaderBar.Size = New System.Drawing.Size(641, 50)
        Me.pnlHeaderBar.TabIndex = 10286
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(590, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 10219
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(40, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(279, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "セルフ入金機　入金処理"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 520)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(640, 30)
        Me.StatusStrip1.TabIndex = 10287
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(550, 25)
        Me.lblERRMSG.Text = "ERRER MESSAGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblURIMEI)
        Me.Panel2.Controls.Add(Me.lblURIAGE)
        Me.Panel2.Location = New System.Drawing.Point(26, 71)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(566, 74)
        Me.Panel2.TabIndex = 10288
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.lblZANKIN)
        Me.Panel3.Controls.Add(Me.lblZANMEI)
        Me.Panel3.Location = New System.Drawing.Point(26, 214)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(566, 84)
        Me.Panel3.TabIndex = 10289
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.lblMSG)
        Me.Panel4.Controls.Add(Me.lblNYUKIN)
        Me.Panel4.Controls.Add(Me.lblNYUMEI)
        Me.Panel4.Location = New System.Drawing.Point(10, 96)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(621, 310)
        Me.Panel4.TabIndex = 10290
        '
        'btnRYOGAE
        '
        Me.btnRYOGAE.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRYOGAE.Image = CType(resources.GetObject("btnRYOGAE.Image"), System.Drawing.Image)
        Me.btnRYOGAE.Location = New System.Drawing.Point(510, 412)
        Me.btnRYOGAE.Name = "btnRYOGAE"
        Me.btnRYOGAE.Size = New System.Drawing.Size(120, 70)
        Me.btnRYOGAE.TabIndex = 10291
        Me.btnRYOGAE.UseVisualStyleBackColor = True
        Me.btnRYOGAE.Visible = False
        '
        'AxOPOSCashChanger1
        '
        Me.AxOPOSCashChanger1.Enabled = True
        Me.AxOPOSCashChanger1.Location = New System.Drawing.Point(388, 501)
        Me.AxOPOSCashChanger1.Name = "AxOPOSCashChanger1"
        Me.AxOPOSCashChanger1.OcxState = CType(resources.GetObject("AxOPOSCashChanger1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOPOSCashChanger1.Size = New System.Drawing.Size(192, 192)
        Me.AxOPOSCashChanger1.TabIndex = 10359
        '
        'timCashChanger
        '
        Me.timCashChanger.Interval = 50
        '
        'pnlNYUKIN
        '
        Me.pnlNYUKIN.Controls.Add(Me.picERROR_ON)
        Me.pnlNYUKIN.Controls.Add(Me.picERROR_OFF)
        Me.pnlNYUKIN.Controls.Add(Me.Label6)
        Me.pnlNYUKIN.Controls.Add(Me.btnNYUKIN)
        Me.pnlNYUKIN.Controls.Add(Me.txtNYUKIN)
        Me.pnlNYUKIN.Location = New System.Drawing.Point(10, 426)
        Me.pnlNYUKIN.Name = "pnlNYUKIN"
        Me.pnlNYUKIN.Size = New System.Drawing.Size(229, 82)
        Me.pnlNYUKIN.TabIndex = 10360
        Me.pnlNYUKIN.Visible = False
        '
        'picERROR_ON
        '
        Me.picERROR_ON.Image = CType(resources.GetObject("picERROR_ON.Image"), System.Drawing.Image)
        Me.picERROR_ON.Location = New System.Drawing.Point(91, 44)
        Me.picERROR_ON.Name = "picERROR_ON"
        Me.picERROR_ON.Size = New System.Drawing.Size(30, 30)
        Me.picERROR_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picERROR_ON.TabIndex = 10299
        Me.picERROR_ON.TabStop = False
        Me.picERROR_ON.Visible = False
        Me.picERROR_ON.WaitOnLoad = True
        '
        'picERROR_OFF
        '
        Me.picERROR_OFF.Image = CType(resources.GetObject("picERROR_OFF.Image"), System.Drawing.Image)
        Me.picERROR_OFF.Location = New System.Drawing.Point(91, 44)
        Me.picERROR_OFF.Name = "picERROR_OFF"
        Me.picERROR_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picERROR_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picERROR_OFF.TabIndex = 10298
        Me.picERROR_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(21, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(69, 28)
        Me.Label6.TabIndex = 10300
        Me.Label6.Text = "エラー"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnNYUKIN
        '
        Me.btnNYUKIN.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnNYUKIN.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNYUKIN.Location = New System.Drawing.Point(139, 10)
        Me.btnNYUKIN.Name = "btnNYUKIN"
        Me.btnNYUKIN.Size = New System.Drawing.Size(61, 29)
        Me.btnNYUKIN.TabIndex = 1
        Me.btnNYUKIN.Text = "入金"
        Me.btnNYUKIN.UseVisualStyleBackColor = False
        '
        'txtNYUKIN
        '
        Me.txtNYUKIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNYUKIN.Location = New System.Drawing.Point(13, 9)
        Me.txtNYUKIN.Name = "txtNYUKIN"
        Me.txtNYUKIN.Size = New System.Drawing.Size(120, 31)
        Me.txtNYUKIN.TabIndex = 0
        Me.txtNYUKIN.Text = "1000"
        Me.txtNYUKIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(575, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(51, 18)
        Me.Label3.TabIndex = 10417
        Me.Label3.Text = "GLORY"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmC2CTL入金
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(640, 550)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlNYUKIN)
        Me.Controls.Add(Me.AxOPOSCashChanger1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnKANRYO)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.pnlHeaderBar)
        Me.Controls.Add(Me.btnRYOGAE)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(760, 0)
        Me.Name = "frmC2CTL入金"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pnlHeaderBar.ResumeLayout(False)
        Me.pnlHeaderBar.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNYUKIN.ResumeLayout(False)
        Me.pnlNYUKIN.PerformLayout()
        CType(Me.picERROR_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picERROR_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnKANRYO As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents lblMSG As Label
    Friend WithEvents lblZANKIN As Label
    Friend WithEvents lblZANMEI As Label
    Friend WithEvents lblNYUKIN As Label
    Friend WithEvents lblNYUMEI As Label
    Friend WithEvents lblURIAGE As Label
    Friend WithEvents lblURIMEI As Label
    Friend WithEvents pnlHeaderBar As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnRYOGAE As Button
    Friend WithEvents AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger
    Friend WithEvents timCashChanger As Timer
    Friend WithEvents pnlNYUKIN As Panel
    Friend WithEvents btnNYUKIN As Button
    Friend WithEvents txtNYUKIN As TextBox
    Friend WithEvents picERROR_ON As PictureBox
    Friend WithEvents picERROR_OFF As PictureBox
    Public WithEvents Label6 As Label
    Public WithEvents Label3 As Label
End Class
