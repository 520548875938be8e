<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm07Douga
    Inherits System.Windows.Forms.Form

    'Form が dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm07Douga))
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picEND = New System.Windows.Forms.PictureBox()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.lblURL = New System.Windows.Forms.Label()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picEND, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(7, 65)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(1100, 680)
        Me.AxWindowsMediaPlayer1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10227
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picEND)
        Me.Panel3.Controls.Add(Me.lblKUBUN)
        Me.Panel3.Location = New System.Drawing.Point(-1, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1366, 50)
        Me.Panel3.TabIndex = 10226
        '
        'picEND
        '
        Me.picEND.Image = CType(resources.GetObject("picEND.Image"), System.Drawing.Image)
        Me.picEND.Location = New System.Drawing.Point(1301, 4)
        Me.picEND.Name = "picEND"
        Me.picEND.Size = New System.Drawing.Size(40, 40)
        Me.picEND.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEND.TabIndex = 1
        Me.picEND.TabStop = False
        '
        'lblKUBUN
        '
        Me.lblKUBUN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKUBUN.ForeColor = System.Drawing.Color.White
        Me.lblKUBUN.Location = New System.Drawing.Point(70, 10)
        Me.lblKUBUN.Name = "lblKUBUN"
        Me.lblKUBUN.Size = New System.Drawing.Size(500, 30)
        Me.lblKUBUN.TabIndex = 0
        Me.lblKUBUN.Text = "HELP TITLE"
        Me.lblKUBUN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURL
        '
        Me.lblURL.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURL.Location = New System.Drawing.Point(25, 748)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(800, 15)
        Me.lblURL.TabIndex = 10228
        Me.lblURL.Text = "http://manual.example/help/"
        '
        'frm07Douga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm07Douga"
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picEND, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents picEND As PictureBox
    Friend WithEvents lblKUBUN As Label
    Friend WithEvents lblURL As Label
End Class
