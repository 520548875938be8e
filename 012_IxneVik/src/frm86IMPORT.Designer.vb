<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm86IMPORT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm86IMPORT))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnIMPPATH_PATH = New System.Windows.Forms.Button()
        Me.txtDBLOAD_PATH = New System.Windows.Forms.TextBox()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnTSUIKA = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblKBN1 = New System.Windows.Forms.Label()
        Me.picJOKEN1_ON = New System.Windows.Forms.PictureBox()
        Me.picJOKEN1_OFF = New System.Windows.Forms.PictureBox()
        Me.lblKBN2 = New System.Windows.Forms.Label()
        Me.picJOKEN2_ON = New System.Windows.Forms.PictureBox()
        Me.picJOKEN2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picJOKEN1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJOKEN1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJOKEN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJOKEN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(0, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(800, 45)
        Me.Panel3.TabIndex = 4358
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(414, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "商品マスタ CSVファイル インポート"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(34, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(430, 30)
        Me.Label4.TabIndex = 4359
        Me.Label4.Text = "インポートするファイルを指定してください。"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnIMPPATH_PATH
        '
        Me.btnIMPPATH_PATH.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnIMPPATH_PATH.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIMPPATH_PATH.ForeColor = System.Drawing.Color.White
        Me.btnIMPPATH_PATH.Location = New System.Drawing.Point(562, 207)
        Me.btnIMPPATH_PATH.Name = "btnIMPPATH_PATH"
        Me.btnIMPPATH_PATH.Size = New System.Drawing.Size(79, 30)
        Me.btnIMPPATH_PATH.TabIndex = 4361
        Me.btnIMPPATH_PATH.Text = "検索"
        Me.btnIMPPATH_PATH.UseVisualStyleBackColor = False
        '
        'txtDBLOAD_PATH
        '
        Me.txtDBLOAD_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDBLOAD_PATH.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDBLOAD_PATH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDBLOAD_PATH.Location = New System.Drawing.Point(35, 174)
        Me.txtDBLOAD_PATH.MaxLength = 100
        Me.txtDBLOAD_PATH.Name = "txtDBLOAD_PATH"
        Me.txtDBLOAD_PATH.Size = New System.Drawing.Size(606, 31)
        Me.txtDBLOAD_PATH.TabIndex = 4360
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(385, 261)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4362
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnTSUIKA
        '
        Me.btnTSUIKA.BackColor = System.Drawing.SystemColors.Control
        Me.btnTSUIKA.Image = CType(resources.GetObject("btnTSUIKA.Image"), System.Drawing.Image)
        Me.btnTSUIKA.Location = New System.Drawing.Point(521, 261)
        Me.btnTSUIKA.Name = "btnTSUIKA"
        Me.btnTSUIKA.Size = New System.Drawing.Size(120, 70)
        Me.btnTSUIKA.TabIndex = 4363
        Me.btnTSUIKA.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 348)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(678, 30)
        Me.StatusStrip1.TabIndex = 4411
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKBN1
        '
        Me.lblKBN1.AutoSize = True
        Me.lblKBN1.BackColor = System.Drawing.Color.Transparent
        Me.lblKBN1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKBN1.ForeColor = System.Drawing.Color.Black
        Me.lblKBN1.Location = New System.Drawing.Point(287, 226)
        Me.lblKBN1.Name = "lblKBN1"
        Me.lblKBN1.Size = New System.Drawing.Size(70, 23)
        Me.lblKBN1.TabIndex = 10245
        Me.lblKBN1.Text = "そのまま"
        '
        'picJOKEN1_ON
        '
        Me.picJOKEN1_ON.Image = CType(resources.GetObject("picJOKEN1_ON.Image"), System.Drawing.Image)
        Me.picJOKEN1_ON.Location = New System.Drawing.Point(250, 222)
        Me.picJOKEN1_ON.Name = "picJOKEN1_ON"
        Me.picJOKEN1_ON.Size = New System.Drawing.Size(30, 30)
        Me.picJOKEN1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJOKEN1_ON.TabIndex = 10244
        Me.picJOKEN1_ON.TabStop = False
        Me.picJOKEN1_ON.Visible = False
        Me.picJOKEN1_ON.WaitOnLoad = True
        '
        'picJOKEN1_OFF
        '
        Me.picJOKEN1_OFF.Image = CType(resources.GetObject("picJOKEN1_OFF.Image"), System.Drawing.Image)
        Me.picJOKEN1_OFF.Location = New System.Drawing.Point(250, 222)
        Me.picJOKEN1_OFF.Name = "picJOKEN1_OFF"
        Me.picJOKEN1_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picJOKEN1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJOKEN1_OFF.TabIndex = 10243
        Me.picJOKEN1_OFF.TabStop = False
        '
        'lblKBN2
        '
        Me.lblKBN2.AutoSize = True
        Me.lblKBN2.BackColor = System.Drawing.Color.Transparent
        Me.lblKBN2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKBN2.ForeColor = System.Drawing.Color.Black
        Me.lblKBN2.Location = New System.Drawing.Point(287, 262)
        Me.lblKBN2.Name = "lblKBN2"
        Me.lblKBN2.Size = New System.Drawing.Size(85, 23)
        Me.lblKBN2.TabIndex = 10248
        Me.lblKBN2.Text = "処理しない"
        '
        'picJOKEN2_ON
        '
        Me.picJOKEN2_ON.Image = CType(resources.GetObject("picJOKEN2_ON.Image"), System.Drawing.Image)
        Me.picJOKEN2_ON.Location = New System.Drawing.Point(250, 258)
        Me.picJOKEN2_ON.Name = "picJOKEN2_ON"
        Me.picJOKEN2_ON.Size = New System.Drawing.Size(30, 30)
        Me.picJOKEN2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJOKEN2_ON.TabIndex = 10247
        Me.picJOKEN2_ON.TabStop = False
        Me.picJOKEN2_ON.Visible = False
        Me.picJOKEN2_ON.WaitOnLoad = True
        '
        'picJOKEN2_OFF
        '
        Me.picJOKEN2_OFF.Image = CType(resources.GetObject("picJOKEN2_OFF.Image"), System.Drawing.Image)
        Me.picJOKEN2_OFF.Location = New System.Drawing.Point(250, 258)
        Me.picJOKEN2_OFF.Name = "picJOKEN2_OFF"
        Me.picJOKEN2_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picJOKEN2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJOKEN2_OFF.TabIndex = 10246
        Me.picJOKEN2_OFF.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(36, 226)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 24)
        Me.Label2.TabIndex = 10249
        Me.Label2.Text = "既存データの取り扱い"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(36, 262)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(202, 24)
        Me.Label3.TabIndex = 10250
        Me.Label3.Text = "登録済データのインポート"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(31, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(635, 30)
        Me.Label1.TabIndex = 10251
        Me.Label1.Text = "OTC商品設定でエクスポートしたCSVデータをインポートします。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(36, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(598, 20)
        Me.Label5.TabIndex = 10252
        Me.Label5.Text = "※ エクスポートしたファイルと異なるレイアウトの場合は基本設定のインポートで行ってください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm86IMPORT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(678, 378)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblKBN2)
        Me.Controls.Add(Me.picJOKEN2_ON)
        Me.Controls.Add(Me.picJOKEN2_OFF)
        Me.Controls.Add(Me.lblKBN1)
        Me.Controls.Add(Me.picJOKEN1_ON)
        Me.Controls.Add(Me.picJOKEN1_OFF)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnTSUIKA)
        Me.Controls.Add(Me.btnIMPPATH_PATH)
        Me.Controls.Add(Me.txtDBLOAD_PATH)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm86IMPORT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picJOKEN1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJOKEN1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJOKEN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJOKEN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTITLE As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnIMPPATH_PATH As Button
    Friend WithEvents txtDBLOAD_PATH As TextBox
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnTSUIKA As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents lblKBN1 As Label
    Friend WithEvents picJOKEN1_ON As PictureBox
    Friend WithEvents picJOKEN1_OFF As PictureBox
    Friend WithEvents lblKBN2 As Label
    Friend WithEvents picJOKEN2_ON As PictureBox
    Friend WithEvents picJOKEN2_OFF As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
End Class
