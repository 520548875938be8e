<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm22保険種別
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm22保険種別))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picHOKEN1_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKEN1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picHOKEN2_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKEN2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picHOKENA_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKENA_OFF = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picHOKEN5_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKEN5_OFF = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picHOKEN4_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKEN4_OFF = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picHOKEN3_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKEN3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picHOKEN0_ON = New System.Windows.Forms.PictureBox()
        Me.picHOKEN0_OFF = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKENA_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKENA_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN5_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN5_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN4_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN4_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN0_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHOKEN0_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 50)
        Me.Panel3.TabIndex = 4127
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(750, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(330, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "調剤負担金／保険種別の選択"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(124, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 36)
        Me.Label5.TabIndex = 10232
        Me.Label5.Text = "医保 or 公費"
        '
        'picHOKEN1_ON
        '
        Me.picHOKEN1_ON.Image = CType(resources.GetObject("picHOKEN1_ON.Image"), System.Drawing.Image)
        Me.picHOKEN1_ON.Location = New System.Drawing.Point(70, 110)
        Me.picHOKEN1_ON.Name = "picHOKEN1_ON"
        Me.picHOKEN1_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN1_ON.TabIndex = 10231
        Me.picHOKEN1_ON.TabStop = False
        Me.picHOKEN1_ON.Visible = False
        Me.picHOKEN1_ON.WaitOnLoad = True
        '
        'picHOKEN1_OFF
        '
        Me.picHOKEN1_OFF.Image = CType(resources.GetObject("picHOKEN1_OFF.Image"), System.Drawing.Image)
        Me.picHOKEN1_OFF.Location = New System.Drawing.Point(70, 110)
        Me.picHOKEN1_OFF.Name = "picHOKEN1_OFF"
        Me.picHOKEN1_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN1_OFF.TabIndex = 10230
        Me.picHOKEN1_OFF.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(124, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 36)
        Me.Label1.TabIndex = 10235
        Me.Label1.Text = "国保"
        '
        'picHOKEN2_ON
        '
        Me.picHOKEN2_ON.Image = CType(resources.GetObject("picHOKEN2_ON.Image"), System.Drawing.Image)
        Me.picHOKEN2_ON.Location = New System.Drawing.Point(70, 180)
        Me.picHOKEN2_ON.Name = "picHOKEN2_ON"
        Me.picHOKEN2_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN2_ON.TabIndex = 10234
        Me.picHOKEN2_ON.TabStop = False
        Me.picHOKEN2_ON.Visible = False
        Me.picHOKEN2_ON.WaitOnLoad = True
        '
        'picHOKEN2_OFF
        '
        Me.picHOKEN2_OFF.Image = CType(resources.GetObject("picHOKEN2_OFF.Image"), System.Drawing.Image)
        Me.picHOKEN2_OFF.Location = New System.Drawing.Point(70, 180)
        Me.picHOKEN2_OFF.Name = "picHOKEN2_OFF"
        Me.picHOKEN2_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN2_OFF.TabIndex = 10233
        Me.picHOKEN2_OFF.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(124, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 36)
        Me.Label2.TabIndex = 10238
        Me.Label2.Text = "後期高齢者"
        '
        'picHOKENA_ON
        '
        Me.picHOKENA_ON.Image = CType(resources.GetObject("picHOKENA_ON.Image"), System.Drawing.Image)
        Me.picHOKENA_ON.Location = New System.Drawing.Point(70, 250)
        Me.picHOKENA_ON.Name = "picHOKENA_ON"
        Me.picHOKENA_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKENA_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKENA_ON.TabIndex = 10237
        Me.picHOKENA_ON.TabStop = False
        Me.picHOKENA_ON.Visible = False
        Me.picHOKENA_ON.WaitOnLoad = True
        '
        'picHOKENA_OFF
        '
        Me.picHOKENA_OFF.Image = CType(resources.GetObject("picHOKENA_OFF.Image"), System.Drawing.Image)
        Me.picHOKENA_OFF.Location = New System.Drawing.Point(70, 250)
        Me.picHOKENA_OFF.Name = "picHOKENA_OFF"
        Me.picHOKENA_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKENA_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKENA_OFF.TabIndex = 10236
        Me.picHOKENA_OFF.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(374, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 36)
        Me.Label3.TabIndex = 10247
        Me.Label3.Text = "公害"
        '
        'picHOKEN5_ON
        '
        Me.picHOKEN5_ON.Image = CType(resources.GetObject("picHOKEN5_ON.Image"), System.Drawing.Image)
        Me.picHOKEN5_ON.Location = New System.Drawing.Point(320, 250)
        Me.picHOKEN5_ON.Name = "picHOKEN5_ON"
        Me.picHOKEN5_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN5_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN5_ON.TabIndex = 10246
        Me.picHOKEN5_ON.TabStop = False
        Me.picHOKEN5_ON.Visible = False
        Me.picHOKEN5_ON.WaitOnLoad = True
        '
        'picHOKEN5_OFF
        '
        Me.picHOKEN5_OFF.Image = CType(resources.GetObject("picHOKEN5_OFF.Image"), System.Drawing.Image)
        Me.picHOKEN5_OFF.Location = New System.Drawing.Point(320, 250)
        Me.picHOKEN5_OFF.Name = "picHOKEN5_OFF"
        Me.picHOKEN5_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN5_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN5_OFF.TabIndex = 10245
        Me.picHOKEN5_OFF.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(374, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 36)
        Me.Label4.TabIndex = 10244
        Me.Label4.Text = "自賠"
        '
        'picHOKEN4_ON
        '
        Me.picHOKEN4_ON.Image = CType(resources.GetObject("picHOKEN4_ON.Image"), System.Drawing.Image)
        Me.picHOKEN4_ON.Location = New System.Drawing.Point(320, 180)
        Me.picHOKEN4_ON.Name = "picHOKEN4_ON"
        Me.picHOKEN4_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN4_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN4_ON.TabIndex = 10243
        Me.picHOKEN4_ON.TabStop = False
        Me.picHOKEN4_ON.Visible = False
        Me.picHOKEN4_ON.WaitOnLoad = True
        '
        'picHOKEN4_OFF
        '
        Me.picHOKEN4_OFF.Image = CType(resources.GetObject("picHOKEN4_OFF.Image"), System.Drawing.Image)
        Me.picHOKEN4_OFF.Location = New System.Drawing.Point(320, 180)
        Me.picHOKEN4_OFF.Name = "picHOKEN4_OFF"
        Me.picHOKEN4_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN4_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN4_OFF.TabIndex = 10242
        Me.picHOKEN4_OFF.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(374, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 36)
        Me.Label6.TabIndex = 10241
        Me.Label6.Text = "労災"
        '
        'picHOKEN3_ON
        '
        Me.picHOKEN3_ON.Image = CType(resources.GetObject("picHOKEN3_ON.Image"), System.Drawing.Image)
        Me.picHOKEN3_ON.Location = New System.Drawing.Point(320, 110)
        Me.picHOKEN3_ON.Name = "picHOKEN3_ON"
        Me.picHOKEN3_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN3_ON.TabIndex = 10240
        Me.picHOKEN3_ON.TabStop = False
        Me.picHOKEN3_ON.Visible = False
        Me.picHOKEN3_ON.WaitOnLoad = True
        '
        'picHOKEN3_OFF
        '
        Me.picHOKEN3_OFF.Image = CType(resources.GetObject("picHOKEN3_OFF.Image"), System.Drawing.Image)
        Me.picHOKEN3_OFF.Location = New System.Drawing.Point(320, 110)
        Me.picHOKEN3_OFF.Name = "picHOKEN3_OFF"
        Me.picHOKEN3_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN3_OFF.TabIndex = 10239
        Me.picHOKEN3_OFF.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(624, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 36)
        Me.Label7.TabIndex = 10250
        Me.Label7.Text = "不明"
        '
        'picHOKEN0_ON
        '
        Me.picHOKEN0_ON.Image = CType(resources.GetObject("picHOKEN0_ON.Image"), System.Drawing.Image)
        Me.picHOKEN0_ON.Location = New System.Drawing.Point(570, 110)
        Me.picHOKEN0_ON.Name = "picHOKEN0_ON"
        Me.picHOKEN0_ON.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN0_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN0_ON.TabIndex = 10249
        Me.picHOKEN0_ON.TabStop = False
        Me.picHOKEN0_ON.Visible = False
        Me.picHOKEN0_ON.WaitOnLoad = True
        '
        'picHOKEN0_OFF
        '
        Me.picHOKEN0_OFF.Image = CType(resources.GetObject("picHOKEN0_OFF.Image"), System.Drawing.Image)
        Me.picHOKEN0_OFF.Location = New System.Drawing.Point(570, 110)
        Me.picHOKEN0_OFF.Name = "picHOKEN0_OFF"
        Me.picHOKEN0_OFF.Size = New System.Drawing.Size(48, 48)
        Me.picHOKEN0_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHOKEN0_OFF.TabIndex = 10248
        Me.picHOKEN0_OFF.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(621, 316)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 10251
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(481, 316)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10252
        Me.btnCANCEL.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 418)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(798, 30)
        Me.StatusStrip1.TabIndex = 10253
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(600, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm22保険種別
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(798, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.picHOKEN0_ON)
        Me.Controls.Add(Me.picHOKEN0_OFF)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.picHOKEN5_ON)
        Me.Controls.Add(Me.picHOKEN5_OFF)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.picHOKEN4_ON)
        Me.Controls.Add(Me.picHOKEN4_OFF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picHOKEN3_ON)
        Me.Controls.Add(Me.picHOKEN3_OFF)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picHOKENA_ON)
        Me.Controls.Add(Me.picHOKENA_OFF)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picHOKEN2_ON)
        Me.Controls.Add(Me.picHOKEN2_OFF)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picHOKEN1_ON)
        Me.Controls.Add(Me.picHOKEN1_OFF)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm22保険種別"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKENA_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKENA_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN5_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN5_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN4_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN4_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN0_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHOKEN0_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picHELP As PictureBox
    Friend WithEvents lblTITLE As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents picHOKEN1_ON As PictureBox
    Friend WithEvents picHOKEN1_OFF As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents picHOKEN2_ON As PictureBox
    Friend WithEvents picHOKEN2_OFF As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents picHOKENA_ON As PictureBox
    Friend WithEvents picHOKENA_OFF As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents picHOKEN5_ON As PictureBox
    Friend WithEvents picHOKEN5_OFF As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents picHOKEN4_ON As PictureBox
    Friend WithEvents picHOKEN4_OFF As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents picHOKEN3_ON As PictureBox
    Friend WithEvents picHOKEN3_OFF As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents picHOKEN0_ON As PictureBox
    Friend WithEvents picHOKEN0_OFF As PictureBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
End Class
