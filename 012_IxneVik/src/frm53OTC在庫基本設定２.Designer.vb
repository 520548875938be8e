<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm53OTC在庫基本設定２
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm53OTC在庫基本設定２))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnKOSIN = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.picFUKUSU_ON = New System.Windows.Forms.PictureBox()
        Me.picFUKUSU_OFF = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.picKUBUN2_ON = New System.Windows.Forms.PictureBox()
        Me.picKUBUN2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picKUBUN3_ON = New System.Windows.Forms.PictureBox()
        Me.picKUBUN3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picKUBUN4_ON = New System.Windows.Forms.PictureBox()
        Me.picKUBUN4_OFF = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picFUKUSU_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFUKUSU_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN4_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN4_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 54)
        Me.Panel1.TabIndex = 4015
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(714, 7)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(423, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "OTC在庫基本設定（オプション設定）"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(763, 30)
        Me.StatusStrip1.TabIndex = 4018
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(650, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(472, 340)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4023
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnKOSIN
        '
        Me.btnKOSIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKOSIN.Image = CType(resources.GetObject("btnKOSIN.Image"), System.Drawing.Image)
        Me.btnKOSIN.Location = New System.Drawing.Point(612, 340)
        Me.btnKOSIN.Name = "btnKOSIN"
        Me.btnKOSIN.Size = New System.Drawing.Size(120, 70)
        Me.btnKOSIN.TabIndex = 4024
        Me.btnKOSIN.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(24, 84)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 18)
        Me.Label34.TabIndex = 10291
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(46, 80)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 28)
        Me.Label35.TabIndex = 10290
        Me.Label35.Text = "棚番登録"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picFUKUSU_ON
        '
        Me.picFUKUSU_ON.Image = CType(resources.GetObject("picFUKUSU_ON.Image"), System.Drawing.Image)
        Me.picFUKUSU_ON.Location = New System.Drawing.Point(42, 118)
        Me.picFUKUSU_ON.Name = "picFUKUSU_ON"
        Me.picFUKUSU_ON.Size = New System.Drawing.Size(30, 30)
        Me.picFUKUSU_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFUKUSU_ON.TabIndex = 10235
        Me.picFUKUSU_ON.TabStop = False
        Me.picFUKUSU_ON.Visible = False
        Me.picFUKUSU_ON.WaitOnLoad = True
        '
        'picFUKUSU_OFF
        '
        Me.picFUKUSU_OFF.Image = CType(resources.GetObject("picFUKUSU_OFF.Image"), System.Drawing.Image)
        Me.picFUKUSU_OFF.Location = New System.Drawing.Point(42, 118)
        Me.picFUKUSU_OFF.Name = "picFUKUSU_OFF"
        Me.picFUKUSU_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picFUKUSU_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFUKUSU_OFF.TabIndex = 10234
        Me.picFUKUSU_OFF.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(71, 122)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(220, 23)
        Me.Label26.TabIndex = 10236
        Me.Label26.Text = "同じ商品を複数場所に置かない"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFOCUS
        '
        Me.btnFOCUS.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFOCUS.Location = New System.Drawing.Point(672, 436)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(69, 22)
        Me.btnFOCUS.TabIndex = 0
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = True
        '
        'picKUBUN2_ON
        '
        Me.picKUBUN2_ON.Image = CType(resources.GetObject("picKUBUN2_ON.Image"), System.Drawing.Image)
        Me.picKUBUN2_ON.Location = New System.Drawing.Point(155, 218)
        Me.picKUBUN2_ON.Name = "picKUBUN2_ON"
        Me.picKUBUN2_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN2_ON.TabIndex = 10293
        Me.picKUBUN2_ON.TabStop = False
        Me.picKUBUN2_ON.Visible = False
        Me.picKUBUN2_ON.WaitOnLoad = True
        '
        'picKUBUN2_OFF
        '
        Me.picKUBUN2_OFF.Image = CType(resources.GetObject("picKUBUN2_OFF.Image"), System.Drawing.Image)
        Me.picKUBUN2_OFF.Location = New System.Drawing.Point(155, 218)
        Me.picKUBUN2_OFF.Name = "picKUBUN2_OFF"
        Me.picKUBUN2_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN2_OFF.TabIndex = 10292
        Me.picKUBUN2_OFF.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(184, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 10294
        Me.Label1.Text = "消費税の印刷"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(24, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 18)
        Me.Label2.TabIndex = 10296
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(46, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 28)
        Me.Label3.TabIndex = 10295
        Me.Label3.Text = "帳票印刷"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(46, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 24)
        Me.Label4.TabIndex = 10297
        Me.Label4.Text = "入出庫一覧"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(46, 262)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 24)
        Me.Label5.TabIndex = 10301
        Me.Label5.Text = "在庫一覧表"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picKUBUN3_ON
        '
        Me.picKUBUN3_ON.Image = CType(resources.GetObject("picKUBUN3_ON.Image"), System.Drawing.Image)
        Me.picKUBUN3_ON.Location = New System.Drawing.Point(155, 259)
        Me.picKUBUN3_ON.Name = "picKUBUN3_ON"
        Me.picKUBUN3_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN3_ON.TabIndex = 10299
        Me.picKUBUN3_ON.TabStop = False
        Me.picKUBUN3_ON.Visible = False
        Me.picKUBUN3_ON.WaitOnLoad = True
        '
        'picKUBUN3_OFF
        '
        Me.picKUBUN3_OFF.Image = CType(resources.GetObject("picKUBUN3_OFF.Image"), System.Drawing.Image)
        Me.picKUBUN3_OFF.Location = New System.Drawing.Point(155, 259)
        Me.picKUBUN3_OFF.Name = "picKUBUN3_OFF"
        Me.picKUBUN3_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN3_OFF.TabIndex = 10298
        Me.picKUBUN3_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(184, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 10300
        Me.Label6.Text = "消費税の印刷"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picKUBUN4_ON
        '
        Me.picKUBUN4_ON.Image = CType(resources.GetObject("picKUBUN4_ON.Image"), System.Drawing.Image)
        Me.picKUBUN4_ON.Location = New System.Drawing.Point(155, 292)
        Me.picKUBUN4_ON.Name = "picKUBUN4_ON"
        Me.picKUBUN4_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN4_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN4_ON.TabIndex = 10303
        Me.picKUBUN4_ON.TabStop = False
        Me.picKUBUN4_ON.Visible = False
        Me.picKUBUN4_ON.WaitOnLoad = True
        '
        'picKUBUN4_OFF
        '
        Me.picKUBUN4_OFF.Image = CType(resources.GetObject("picKUBUN4_OFF.Image"), System.Drawing.Image)
        Me.picKUBUN4_OFF.Location = New System.Drawing.Point(155, 292)
        Me.picKUBUN4_OFF.Name = "picKUBUN4_OFF"
        Me.picKUBUN4_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN4_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN4_OFF.TabIndex = 10302
        Me.picKUBUN4_OFF.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(184, 296)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(130, 23)
        Me.Label7.TabIndex = 10304
        Me.Label7.Text = "売価・定価の印刷"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm53OTC在庫基本設定２
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(763, 458)
        Me.ControlBox = False
        Me.Controls.Add(Me.picKUBUN4_ON)
        Me.Controls.Add(Me.picKUBUN4_OFF)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picKUBUN3_ON)
        Me.Controls.Add(Me.picKUBUN3_OFF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.picKUBUN2_ON)
        Me.Controls.Add(Me.picKUBUN2_OFF)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.picFUKUSU_ON)
        Me.Controls.Add(Me.picFUKUSU_OFF)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKOSIN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm53OTC在庫基本設定２"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picFUKUSU_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFUKUSU_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN4_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN4_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnKOSIN As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents picFUKUSU_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picFUKUSU_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Friend WithEvents picKUBUN2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKUBUN2_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picKUBUN3_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKUBUN3_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picKUBUN4_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKUBUN4_OFF As System.Windows.Forms.PictureBox
    Public WithEvents Label7 As System.Windows.Forms.Label
End Class
