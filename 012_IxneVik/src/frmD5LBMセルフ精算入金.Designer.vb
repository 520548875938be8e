<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmD5LBMセルフ精算入金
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD5LBMセルフ精算入金))
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblZANKIN = New System.Windows.Forms.Label()
        Me.lblZANMEI = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblNYUMEI = New System.Windows.Forms.Label()
        Me.lblNYUKIN = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblURIMEI = New System.Windows.Forms.Label()
        Me.lblURIAGE = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlHeaderBar = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.picCANCEL = New System.Windows.Forms.PictureBox()
        Me.picKANRYO = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlHeaderBar.SuspendLayout()
        CType(Me.picCANCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKANRYO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(468, 519)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 79)
        Me.PictureBox5.TabIndex = 10439
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(432, 520)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 79)
        Me.PictureBox3.TabIndex = 10438
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.Location = New System.Drawing.Point(959, 55)
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(23, 18)
        Me.txtINDATA.TabIndex = 10437
        Me.txtINDATA.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox7)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.lblMSG)
        Me.Panel4.Location = New System.Drawing.Point(446, 88)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(520, 425)
        Me.Panel4.TabIndex = 10434
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblZANKIN)
        Me.Panel3.Controls.Add(Me.lblZANMEI)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Location = New System.Drawing.Point(1, 297)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(513, 83)
        Me.Panel3.TabIndex = 10292
        '
        'lblZANKIN
        '
        Me.lblZANKIN.BackColor = System.Drawing.Color.White
        Me.lblZANKIN.Font = New System.Drawing.Font("MS UI Gothic", 54.0!)
        Me.lblZANKIN.ForeColor = System.Drawing.Color.Black
        Me.lblZANKIN.Location = New System.Drawing.Point(151, 7)
        Me.lblZANKIN.Name = "lblZANKIN"
        Me.lblZANKIN.Size = New System.Drawing.Size(320, 68)
        Me.lblZANKIN.TabIndex = 11
        Me.lblZANKIN.Text = "9,999,999"
        Me.lblZANKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZANMEI
        '
        Me.lblZANMEI.BackColor = System.Drawing.Color.SteelBlue
        Me.lblZANMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZANMEI.ForeColor = System.Drawing.Color.White
        Me.lblZANMEI.Location = New System.Drawing.Point(16, 19)
        Me.lblZANMEI.Name = "lblZANMEI"
        Me.lblZANMEI.Size = New System.Drawing.Size(132, 45)
        Me.lblZANMEI.TabIndex = 14
        Me.lblZANMEI.Text = "残　　　額"
        Me.lblZANMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(500, 80)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 12
        Me.PictureBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblNYUMEI)
        Me.Panel1.Controls.Add(Me.lblNYUKIN)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Location = New System.Drawing.Point(1, 210)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 83)
        Me.Panel1.TabIndex = 10291
        '
        'lblNYUMEI
        '
        Me.lblNYUMEI.BackColor = System.Drawing.Color.LightBlue
        Me.lblNYUMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUMEI.ForeColor = System.Drawing.Color.Black
        Me.lblNYUMEI.Location = New System.Drawing.Point(16, 19)
        Me.lblNYUMEI.Name = "lblNYUMEI"
        Me.lblNYUMEI.Size = New System.Drawing.Size(132, 45)
        Me.lblNYUMEI.TabIndex = 10
        Me.lblNYUMEI.Text = "ご入金額"
        Me.lblNYUMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNYUKIN
        '
        Me.lblNYUKIN.BackColor = System.Drawing.Color.White
        Me.lblNYUKIN.Font = New System.Drawing.Font("MS UI Gothic", 54.0!)
        Me.lblNYUKIN.ForeColor = System.Drawing.Color.Black
        Me.lblNYUKIN.Location = New System.Drawing.Point(151, 7)
        Me.lblNYUKIN.Name = "lblNYUKIN"
        Me.lblNYUKIN.Size = New System.Drawing.Size(320, 68)
        Me.lblNYUKIN.TabIndex = 11
        Me.lblNYUKIN.Text = "9,999,999"
        Me.lblNYUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(500, 80)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblURIMEI)
        Me.Panel2.Controls.Add(Me.lblURIAGE)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Location = New System.Drawing.Point(1, 123)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(513, 83)
        Me.Panel2.TabIndex = 10288
        '
        'lblURIMEI
        '
        Me.lblURIMEI.BackColor = System.Drawing.Color.LightBlue
        Me.lblURIMEI.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblURIMEI.Location = New System.Drawing.Point(16, 19)
        Me.lblURIMEI.Name = "lblURIMEI"
        Me.lblURIMEI.Size = New System.Drawing.Size(132, 45)
        Me.lblURIMEI.TabIndex = 10
        Me.lblURIMEI.Text = "お会計額"
        Me.lblURIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblURIAGE
        '
        Me.lblURIAGE.BackColor = System.Drawing.Color.White
        Me.lblURIAGE.Font = New System.Drawing.Font("MS UI Gothic", 54.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURIAGE.ForeColor = System.Drawing.Color.Black
        Me.lblURIAGE.Location = New System.Drawing.Point(151, 6)
        Me.lblURIAGE.Name = "lblURIAGE"
        Me.lblURIAGE.Size = New System.Drawing.Size(320, 66)
        Me.lblURIAGE.TabIndex = 11
        Me.lblURIAGE.Text = "9,999,999"
        Me.lblURIAGE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(9, 7)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(487, 37)
        Me.lblMSG.TabIndex = 16
        Me.lblMSG.Text = "入金機に現金を入れてください。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 648)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(998, 30)
        Me.StatusStrip1.TabIndex = 10433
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
        'pnlHeaderBar
        '
        Me.pnlHeaderBar.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlHeaderBar.Controls.Add(Me.lblTITLE)
        Me.pnlHeaderBar.Location = New System.Drawing.Point(-1, 0)
        Me.pnlHeaderBar.Name = "pnlHeaderBar"
        Me.pnlHeaderBar.Size = New System.Drawing.Size(1000, 50)
        Me.pnlHeaderBar.TabIndex = 10432
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(28, 1)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(172, 55)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "現金決済"
        '
        'picCANCEL
        '
        Me.picCANCEL.Image = CType(resources.GetObject("picCANCEL.Image"), System.Drawing.Image)
        Me.picCANCEL.Location = New System.Drawing.Point(797, 519)
        Me.picCANCEL.Name = "picCANCEL"
        Me.picCANCEL.Size = New System.Drawing.Size(150, 80)
        Me.picCANCEL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCANCEL.TabIndex = 10440
        Me.picCANCEL.TabStop = False
        '
        'picKANRYO
        '
        Me.picKANRYO.Image = CType(resources.GetObject("picKANRYO.Image"), System.Drawing.Image)
        Me.picKANRYO.Location = New System.Drawing.Point(524, 519)
        Me.picKANRYO.Name = "picKANRYO"
        Me.picKANRYO.Size = New System.Drawing.Size(220, 80)
        Me.picKANRYO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKANRYO.TabIndex = 10441
        Me.picKANRYO.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(27, 91)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(370, 502)
        Me.PictureBox6.TabIndex = 10442
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(5, 61)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(505, 36)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 10293
        Me.PictureBox7.TabStop = False
        '
        'frmD5LBMセルフ精算入金
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 678)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.picKANRYO)
        Me.Controls.Add(Me.picCANCEL)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlHeaderBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmD5LBMセルフ精算入金"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlHeaderBar.ResumeLayout(False)
        Me.pnlHeaderBar.PerformLayout()
        CType(Me.picCANCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKANRYO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents txtINDATA As TextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblZANKIN As Label
    Friend WithEvents lblZANMEI As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblNYUMEI As Label
    Friend WithEvents lblNYUKIN As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblURIMEI As Label
    Friend WithEvents lblURIAGE As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblMSG As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents pnlHeaderBar As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents picCANCEL As PictureBox
    Friend WithEvents picKANRYO As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
End Class
