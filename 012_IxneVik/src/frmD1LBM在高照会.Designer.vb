<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmD1LBM在高照会
    Inherits System.Windows.Forms.Form

    'Form 再定義は、
    'コンポーネント一覧の後ろにクリーンアップ コードを置かないでください。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD1LBM在高照会))
        Me.lblCHECK_9 = New System.Windows.Forms.Label()
        Me.lblCHECK_8 = New System.Windows.Forms.Label()
        Me.lblCHECK_7 = New System.Windows.Forms.Label()
        Me.lblCHECK_6 = New System.Windows.Forms.Label()
        Me.lblCHECK_5 = New System.Windows.Forms.Label()
        Me.lblCHECK_4 = New System.Windows.Forms.Label()
        Me.lblCHECK_3 = New System.Windows.Forms.Label()
        Me.lblCHECK_2 = New System.Windows.Forms.Label()
        Me.lblCHECK_1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblCHECK_0 = New System.Windows.Forms.Label()
        Me.btnZENKAISYU = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnHOJYU = New System.Windows.Forms.Button()
        Me.pnlRejectAlert = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.lblKINSYU_9 = New System.Windows.Forms.Label()
        Me.lblKINSYU_8 = New System.Windows.Forms.Label()
        Me.lblKINSYU_7 = New System.Windows.Forms.Label()
        Me.lblKINSYU_6 = New System.Windows.Forms.Label()
        Me.lblKINSYU_5 = New System.Windows.Forms.Label()
        Me.lblKINSYU_4 = New System.Windows.Forms.Label()
        Me.lblKINSYU_3 = New System.Windows.Forms.Label()
        Me.lblKINSYU_2 = New System.Windows.Forms.Label()
        Me.lblKINSYU_1 = New System.Windows.Forms.Label()
        Me.lblKINSYU_0 = New System.Windows.Forms.Label()
        Me.lblKINTTL = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblKINSYUKEI = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_9 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_8 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_7 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_6 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_5 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_4 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_3 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_2 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_1 = New System.Windows.Forms.Label()
        Me.lblKINGAKU2_0 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblTOTAL2 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCash0 = New System.Windows.Forms.Label()
        Me.lblCash1 = New System.Windows.Forms.Label()
        Me.lblCash2 = New System.Windows.Forms.Label()
        Me.lblCash3 = New System.Windows.Forms.Label()
        Me.lblCash4 = New System.Windows.Forms.Label()
        Me.lblCash5 = New System.Windows.Forms.Label()
        Me.lblCash6 = New System.Windows.Forms.Label()
        Me.lblCash7 = New System.Windows.Forms.Label()
        Me.lblCash8 = New System.Windows.Forms.Label()
        Me.lblCash9 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AxOPOSCashChanger1 = New AxOposCashChanger_CCO.AxOPOSCashChanger()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.pnlRejectAlert.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCHECK_9
        '
        Me.lblCHECK_9.AutoSize = True
        Me.lblCHECK_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_9.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_9.Location = New System.Drawing.Point(31, 439)
        Me.lblCHECK_9.Name = "lblCHECK_9"
        Me.lblCHECK_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_9.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_9.TabIndex = 10413
        Me.lblCHECK_9.Text = "▽"
        Me.lblCHECK_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_8
        '
        Me.lblCHECK_8.AutoSize = True
        Me.lblCHECK_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_8.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_8.Location = New System.Drawing.Point(31, 406)
        Me.lblCHECK_8.Name = "lblCHECK_8"
        Me.lblCHECK_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_8.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_8.TabIndex = 10412
        Me.lblCHECK_8.Text = "▽"
        Me.lblCHECK_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_7
        '
        Me.lblCHECK_7.AutoSize = True
        Me.lblCHECK_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_7.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_7.Location = New System.Drawing.Point(31, 373)
        Me.lblCHECK_7.Name = "lblCHECK_7"
        Me.lblCHECK_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_7.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_7.TabIndex = 10411
        Me.lblCHECK_7.Text = "▽"
        Me.lblCHECK_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_6
        '
        Me.lblCHECK_6.AutoSize = True
        Me.lblCHECK_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_6.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_6.Location = New System.Drawing.Point(31, 340)
        Me.lblCHECK_6.Name = "lblCHECK_6"
        Me.lblCHECK_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_6.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_6.TabIndex = 10410
        Me.lblCHECK_6.Text = "▽"
        Me.lblCHECK_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_5
        '
        Me.lblCHECK_5.AutoSize = True
        Me.lblCHECK_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_5.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_5.Location = New System.Drawing.Point(31, 307)
        Me.lblCHECK_5.Name = "lblCHECK_5"
        Me.lblCHECK_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_5.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_5.TabIndex = 10409
        Me.lblCHECK_5.Text = "▽"
        Me.lblCHECK_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_4
        '
        Me.lblCHECK_4.AutoSize = True
        Me.lblCHECK_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_4.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_4.Location = New System.Drawing.Point(31, 274)
        Me.lblCHECK_4.Name = "lblCHECK_4"
        Me.lblCHECK_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_4.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_4.TabIndex = 10408
        Me.lblCHECK_4.Text = "▽"
        Me.lblCHECK_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_3
        '
        Me.lblCHECK_3.AutoSize = True
        Me.lblCHECK_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_3.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_3.Location = New System.Drawing.Point(31, 241)
        Me.lblCHECK_3.Name = "lblCHECK_3"
        Me.lblCHECK_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_3.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_3.TabIndex = 10407
        Me.lblCHECK_3.Text = "▽"
        Me.lblCHECK_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_2
        '
        Me.lblCHECK_2.AutoSize = True
        Me.lblCHECK_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_2.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_2.Location = New System.Drawing.Point(31, 208)
        Me.lblCHECK_2.Name = "lblCHECK_2"
        Me.lblCHECK_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_2.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_2.TabIndex = 10406
        Me.lblCHECK_2.Text = "▽"
        Me.lblCHECK_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_1
        '
        Me.lblCHECK_1.AutoSize = True
        Me.lblCHECK_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_1.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_1.Location = New System.Drawing.Point(30, 175)
        Me.lblCHECK_1.Name = "lblCHECK_1"
        Me.lblCHECK_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_1.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_1.TabIndex = 10405
        Me.lblCHECK_1.Text = "▽"
        Me.lblCHECK_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(345, 109)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(269, 87)
        Me.Panel2.TabIndex = 10404
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(7, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(236, 36)
        Me.Label22.TabIndex = 10354
        Me.Label22.Text = "※入出金時にエンプティ又はフルの金種が" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　あるときは入出金できなくなります。"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(142, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 10352
        Me.Label9.Text = "△"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(165, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(52, 17)
        Me.Label10.TabIndex = 10353
        Me.Label10.Text = "ニアフル"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(142, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(25, 16)
        Me.Label11.TabIndex = 10350
        Me.Label11.Text = "▲"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(165, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(30, 17)
        Me.Label12.TabIndex = 10351
        Me.Label12.Text = "フル"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(24, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(25, 16)
        Me.Label7.TabIndex = 10348
        Me.Label7.Text = "▽"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(47, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(85, 17)
        Me.Label8.TabIndex = 10349
        Me.Label8.Text = "ニアエンプティ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(25, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 10346
        Me.Label5.Text = "▼"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(48, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(63, 17)
        Me.Label6.TabIndex = 10347
        Me.Label6.Text = "エンプティ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCHECK_0
        '
        Me.lblCHECK_0.AutoSize = True
        Me.lblCHECK_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCHECK_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCHECK_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCHECK_0.ForeColor = System.Drawing.Color.Red
        Me.lblCHECK_0.Location = New System.Drawing.Point(31, 142)
        Me.lblCHECK_0.Name = "lblCHECK_0"
        Me.lblCHECK_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCHECK_0.Size = New System.Drawing.Size(25, 16)
        Me.lblCHECK_0.TabIndex = 10403
        Me.lblCHECK_0.Text = "▽"
        Me.lblCHECK_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnZENKAISYU
        '
        Me.btnZENKAISYU.BackColor = System.Drawing.SystemColors.Control
        Me.btnZENKAISYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnZENKAISYU.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnZENKAISYU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZENKAISYU.Image = CType(resources.GetObject("btnZENKAISYU.Image"), System.Drawing.Image)
        Me.btnZENKAISYU.Location = New System.Drawing.Point(352, 315)
        Me.btnZENKAISYU.Name = "btnZENKAISYU"
        Me.btnZENKAISYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnZENKAISYU.Size = New System.Drawing.Size(120, 70)
        Me.btnZENKAISYU.TabIndex = 10401
        Me.btnZENKAISYU.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(352, 425)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10400
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnHOJYU
        '
        Me.btnHOJYU.BackColor = System.Drawing.SystemColors.Control
        Me.btnHOJYU.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHOJYU.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHOJYU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHOJYU.Image = CType(resources.GetObject("btnHOJYU.Image"), System.Drawing.Image)
        Me.btnHOJYU.Location = New System.Drawing.Point(480, 315)
        Me.btnHOJYU.Name = "btnHOJYU"
        Me.btnHOJYU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHOJYU.Size = New System.Drawing.Size(120, 70)
        Me.btnHOJYU.TabIndex = 10399
        Me.btnHOJYU.UseVisualStyleBackColor = False
        '
        'pnlRejectAlert
        '
        Me.pnlRejectAlert.BackColor = System.Drawing.Color.Red
        Me.pnlRejectAlert.Controls.Add(Me.Label2)
        Me.pnlRejectAlert.Controls.Add(Me.Label1)
        Me.pnlRejectAlert.Location = New System.Drawing.Point(345, 202)
        Me.pnlRejectAlert.Name = "pnlRejectAlert"
        Me.pnlRejectAlert.Size = New System.Drawing.Size(269, 98)
        Me.pnlRejectAlert.TabIndex = 10398
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(18, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 40)
        Me.Label2.TabIndex = 10301
        Me.Label2.Text = "※リジェクト庫の紙幣は釣銭機在高に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　含まれません。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 48)
        Me.Label1.TabIndex = 10300
        Me.Label1.Text = "リジェクトされた紙幣があります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リジェクト庫を確認してください。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'lblMSG
        '
        Me.lblMSG.AutoSize = True
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Black
        Me.lblMSG.Location = New System.Drawing.Point(28, 75)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMSG.Size = New System.Drawing.Size(392, 28)
        Me.lblMSG.TabIndex = 10397
        Me.lblMSG.Text = "自動つり銭機の中の現金在高を表示します。"
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKINSYU_9
        '
        Me.lblKINSYU_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_9.Location = New System.Drawing.Point(28, 429)
        Me.lblKINSYU_9.Name = "lblKINSYU_9"
        Me.lblKINSYU_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_9.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_9.TabIndex = 10384
        Me.lblKINSYU_9.Text = "1"
        Me.lblKINSYU_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_8
        '
        Me.lblKINSYU_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_8.Location = New System.Drawing.Point(28, 396)
        Me.lblKINSYU_8.Name = "lblKINSYU_8"
        Me.lblKINSYU_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_8.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_8.TabIndex = 10383
        Me.lblKINSYU_8.Text = "5"
        Me.lblKINSYU_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_7
        '
        Me.lblKINSYU_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_7.Location = New System.Drawing.Point(28, 363)
        Me.lblKINSYU_7.Name = "lblKINSYU_7"
        Me.lblKINSYU_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_7.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_7.TabIndex = 10382
        Me.lblKINSYU_7.Text = "10"
        Me.lblKINSYU_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_6
        '
        Me.lblKINSYU_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_6.Location = New System.Drawing.Point(28, 330)
        Me.lblKINSYU_6.Name = "lblKINSYU_6"
        Me.lblKINSYU_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_6.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_6.TabIndex = 10381
        Me.lblKINSYU_6.Text = "50"
        Me.lblKINSYU_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_5
        '
        Me.lblKINSYU_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_5.Location = New System.Drawing.Point(28, 297)
        Me.lblKINSYU_5.Name = "lblKINSYU_5"
        Me.lblKINSYU_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_5.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_5.TabIndex = 10380
        Me.lblKINSYU_5.Text = "100"
        Me.lblKINSYU_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_4
        '
        Me.lblKINSYU_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_4.Location = New System.Drawing.Point(28, 264)
        Me.lblKINSYU_4.Name = "lblKINSYU_4"
        Me.lblKINSYU_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_4.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_4.TabIndex = 10379
        Me.lblKINSYU_4.Text = "500"
        Me.lblKINSYU_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_3
        '
        Me.lblKINSYU_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_3.Location = New System.Drawing.Point(28, 231)
        Me.lblKINSYU_3.Name = "lblKINSYU_3"
        Me.lblKINSYU_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_3.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_3.TabIndex = 10378
        Me.lblKINSYU_3.Text = "1,000"
        Me.lblKINSYU_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_2
        '
        Me.lblKINSYU_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_2.Location = New System.Drawing.Point(28, 198)
        Me.lblKINSYU_2.Name = "lblKINSYU_2"
        Me.lblKINSYU_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_2.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_2.TabIndex = 10377
        Me.lblKINSYU_2.Text = "2,000"
        Me.lblKINSYU_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_1
        '
        Me.lblKINSYU_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_1.Location = New System.Drawing.Point(28, 165)
        Me.lblKINSYU_1.Name = "lblKINSYU_1"
        Me.lblKINSYU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_1.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_1.TabIndex = 10376
        Me.lblKINSYU_1.Text = "5,000"
        Me.lblKINSYU_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINSYU_0
        '
        Me.lblKINSYU_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYU_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYU_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYU_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYU_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYU_0.Location = New System.Drawing.Point(28, 132)
        Me.lblKINSYU_0.Name = "lblKINSYU_0"
        Me.lblKINSYU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYU_0.Size = New System.Drawing.Size(110, 34)
        Me.lblKINSYU_0.TabIndex = 10375
        Me.lblKINSYU_0.Text = "10,000"
        Me.lblKINSYU_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINTTL
        '
        Me.lblKINTTL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblKINTTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINTTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINTTL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINTTL.ForeColor = System.Drawing.Color.Black
        Me.lblKINTTL.Location = New System.Drawing.Point(28, 109)
        Me.lblKINTTL.Name = "lblKINTTL"
        Me.lblKINTTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINTTL.Size = New System.Drawing.Size(110, 22)
        Me.lblKINTTL.TabIndex = 10362
        Me.lblKINTTL.Text = "金種"
        Me.lblKINTTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.Controls.Add(Me.picHELP)
        Me.Panel1.Controls.Add(Me.lblTITLE)
        Me.Panel1.Location = New System.Drawing.Point(-1, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 50)
        Me.Panel1.TabIndex = 10385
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
        Me.lblTITLE.Size = New System.Drawing.Size(327, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "自動つり銭機　現金在高照会"
        '
        'lblKINSYUKEI
        '
        Me.lblKINSYUKEI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINSYUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINSYUKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINSYUKEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINSYUKEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINSYUKEI.Location = New System.Drawing.Point(200, 464)
        Me.lblKINSYUKEI.Name = "lblKINSYUKEI"
        Me.lblKINSYUKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINSYUKEI.Size = New System.Drawing.Size(125, 34)
        Me.lblKINSYUKEI.TabIndex = 10374
        Me.lblKINSYUKEI.Text = "1,000,000"
        Me.lblKINSYUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_9
        '
        Me.lblKINGAKU2_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_9.Location = New System.Drawing.Point(200, 429)
        Me.lblKINGAKU2_9.Name = "lblKINGAKU2_9"
        Me.lblKINGAKU2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_9.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_9.TabIndex = 10373
        Me.lblKINGAKU2_9.Text = "0"
        Me.lblKINGAKU2_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_8
        '
        Me.lblKINGAKU2_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_8.Location = New System.Drawing.Point(200, 396)
        Me.lblKINGAKU2_8.Name = "lblKINGAKU2_8"
        Me.lblKINGAKU2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_8.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_8.TabIndex = 10372
        Me.lblKINGAKU2_8.Text = "0"
        Me.lblKINGAKU2_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_7
        '
        Me.lblKINGAKU2_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_7.Location = New System.Drawing.Point(200, 363)
        Me.lblKINGAKU2_7.Name = "lblKINGAKU2_7"
        Me.lblKINGAKU2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_7.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_7.TabIndex = 10371
        Me.lblKINGAKU2_7.Text = "0"
        Me.lblKINGAKU2_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_6
        '
        Me.lblKINGAKU2_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_6.Location = New System.Drawing.Point(200, 330)
        Me.lblKINGAKU2_6.Name = "lblKINGAKU2_6"
        Me.lblKINGAKU2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_6.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_6.TabIndex = 10370
        Me.lblKINGAKU2_6.Text = "0"
        Me.lblKINGAKU2_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_5
        '
        Me.lblKINGAKU2_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_5.Location = New System.Drawing.Point(200, 297)
        Me.lblKINGAKU2_5.Name = "lblKINGAKU2_5"
        Me.lblKINGAKU2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_5.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_5.TabIndex = 10369
        Me.lblKINGAKU2_5.Text = "0"
        Me.lblKINGAKU2_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_4
        '
        Me.lblKINGAKU2_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_4.Location = New System.Drawing.Point(200, 264)
        Me.lblKINGAKU2_4.Name = "lblKINGAKU2_4"
        Me.lblKINGAKU2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_4.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_4.TabIndex = 10368
        Me.lblKINGAKU2_4.Text = "0"
        Me.lblKINGAKU2_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_3
        '
        Me.lblKINGAKU2_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_3.Location = New System.Drawing.Point(200, 231)
        Me.lblKINGAKU2_3.Name = "lblKINGAKU2_3"
        Me.lblKINGAKU2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_3.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_3.TabIndex = 10367
        Me.lblKINGAKU2_3.Text = "0"
        Me.lblKINGAKU2_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_2
        '
        Me.lblKINGAKU2_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_2.Location = New System.Drawing.Point(200, 198)
        Me.lblKINGAKU2_2.Name = "lblKINGAKU2_2"
        Me.lblKINGAKU2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_2.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_2.TabIndex = 10366
        Me.lblKINGAKU2_2.Text = "0"
        Me.lblKINGAKU2_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_1
        '
        Me.lblKINGAKU2_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_1.Location = New System.Drawing.Point(200, 165)
        Me.lblKINGAKU2_1.Name = "lblKINGAKU2_1"
        Me.lblKINGAKU2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_1.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_1.TabIndex = 10365
        Me.lblKINGAKU2_1.Text = "0"
        Me.lblKINGAKU2_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKINGAKU2_0
        '
        Me.lblKINGAKU2_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKINGAKU2_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKINGAKU2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKINGAKU2_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKINGAKU2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKINGAKU2_0.Location = New System.Drawing.Point(200, 132)
        Me.lblKINGAKU2_0.Name = "lblKINGAKU2_0"
        Me.lblKINGAKU2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKINGAKU2_0.Size = New System.Drawing.Size(125, 34)
        Me.lblKINGAKU2_0.TabIndex = 10363
        Me.lblKINGAKU2_0.Text = "0"
        Me.lblKINGAKU2_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(200, 109)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(125, 22)
        Me.Label46.TabIndex = 10364
        Me.Label46.Text = "金額"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTOTAL2
        '
        Me.lblTOTAL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTOTAL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTOTAL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTOTAL2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTOTAL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTOTAL2.Location = New System.Drawing.Point(28, 464)
        Me.lblTOTAL2.Name = "lblTOTAL2"
        Me.lblTOTAL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTOTAL2.Size = New System.Drawing.Size(173, 34)
        Me.lblTOTAL2.TabIndex = 10361
        Me.lblTOTAL2.Text = "合計"
        Me.lblTOTAL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(480, 425)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(120, 70)
        Me.btnOK.TabIndex = 10360
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(137, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(64, 22)
        Me.Label4.TabIndex = 10396
        Me.Label4.Text = "枚数"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCash0
        '
        Me.lblCash0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash0.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash0.Location = New System.Drawing.Point(137, 132)
        Me.lblCash0.Name = "lblCash0"
        Me.lblCash0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash0.Size = New System.Drawing.Size(64, 34)
        Me.lblCash0.TabIndex = 10386
        Me.lblCash0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash1
        '
        Me.lblCash1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash1.Location = New System.Drawing.Point(137, 165)
        Me.lblCash1.Name = "lblCash1"
        Me.lblCash1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash1.Size = New System.Drawing.Size(64, 34)
        Me.lblCash1.TabIndex = 10387
        Me.lblCash1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash2
        '
        Me.lblCash2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash2.Location = New System.Drawing.Point(137, 198)
        Me.lblCash2.Name = "lblCash2"
        Me.lblCash2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash2.Size = New System.Drawing.Size(64, 34)
        Me.lblCash2.TabIndex = 10388
        Me.lblCash2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash3
        '
        Me.lblCash3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash3.Location = New System.Drawing.Point(137, 231)
        Me.lblCash3.Name = "lblCash3"
        Me.lblCash3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash3.Size = New System.Drawing.Size(64, 34)
        Me.lblCash3.TabIndex = 10389
        Me.lblCash3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash4
        '
        Me.lblCash4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash4.Location = New System.Drawing.Point(137, 264)
        Me.lblCash4.Name = "lblCash4"
        Me.lblCash4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash4.Size = New System.Drawing.Size(64, 34)
        Me.lblCash4.TabIndex = 10390
        Me.lblCash4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash5
        '
        Me.lblCash5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash5.Location = New System.Drawing.Point(137, 297)
        Me.lblCash5.Name = "lblCash5"
        Me.lblCash5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash5.Size = New System.Drawing.Size(64, 34)
        Me.lblCash5.TabIndex = 10391
        Me.lblCash5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash6
        '
        Me.lblCash6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash6.Location = New System.Drawing.Point(137, 330)
        Me.lblCash6.Name = "lblCash6"
        Me.lblCash6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash6.Size = New System.Drawing.Size(64, 34)
        Me.lblCash6.TabIndex = 10392
        Me.lblCash6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash7
        '
        Me.lblCash7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash7.Location = New System.Drawing.Point(137, 363)
        Me.lblCash7.Name = "lblCash7"
        Me.lblCash7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash7.Size = New System.Drawing.Size(64, 34)
        Me.lblCash7.TabIndex = 10393
        Me.lblCash7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash8
        '
        Me.lblCash8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash8.Location = New System.Drawing.Point(137, 396)
        Me.lblCash8.Name = "lblCash8"
        Me.lblCash8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash8.Size = New System.Drawing.Size(64, 34)
        Me.lblCash8.TabIndex = 10394
        Me.lblCash8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCash9
        '
        Me.lblCash9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCash9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCash9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCash9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash9.Location = New System.Drawing.Point(137, 429)
        Me.lblCash9.Name = "lblCash9"
        Me.lblCash9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash9.Size = New System.Drawing.Size(64, 34)
        Me.lblCash9.TabIndex = 10395
        Me.lblCash9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 518)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(638, 30)
        Me.StatusStrip1.TabIndex = 10359
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(550, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnKAKUTEI.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKUTEI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(496, 396)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 10402
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        Me.btnKAKUTEI.Visible = False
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
        Me.Label3.Size = New System.Drawing.Size(57, 18)
        Me.Label3.TabIndex = 10415
        Me.Label3.Text = "LAUREL"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AxOPOSCashChanger1
        '
        Me.AxOPOSCashChanger1.Enabled = True
        Me.AxOPOSCashChanger1.Location = New System.Drawing.Point(334, 495)
        Me.AxOPOSCashChanger1.Name = "AxOPOSCashChanger1"
        Me.AxOPOSCashChanger1.OcxState = CType(resources.GetObject("AxOPOSCashChanger1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOPOSCashChanger1.Size = New System.Drawing.Size(192, 192)
        Me.AxOPOSCashChanger1.TabIndex = 10414
        '
        'txtINDATA
        '
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.Location = New System.Drawing.Point(603, 81)
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(23, 18)
        Me.txtINDATA.TabIndex = 10416
        Me.txtINDATA.Visible = False
        '
        'frmD1LBM在高照会
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(638, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.AxOPOSCashChanger1)
        Me.Controls.Add(Me.lblCHECK_9)
        Me.Controls.Add(Me.lblCHECK_8)
        Me.Controls.Add(Me.lblCHECK_7)
        Me.Controls.Add(Me.lblCHECK_6)
        Me.Controls.Add(Me.lblCHECK_5)
        Me.Controls.Add(Me.lblCHECK_4)
        Me.Controls.Add(Me.lblCHECK_3)
        Me.Controls.Add(Me.lblCHECK_2)
        Me.Controls.Add(Me.lblCHECK_1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblCHECK_0)
        Me.Controls.Add(Me.btnZENKAISYU)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnHOJYU)
        Me.Controls.Add(Me.pnlRejectAlert)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.lblKINSYU_9)
        Me.Controls.Add(Me.lblKINSYU_8)
        Me.Controls.Add(Me.lblKINSYU_7)
        Me.Controls.Add(Me.lblKINSYU_6)
        Me.Controls.Add(Me.lblKINSYU_5)
        Me.Controls.Add(Me.lblKINSYU_4)
        Me.Controls.Add(Me.lblKINSYU_3)
        Me.Controls.Add(Me.lblKINSYU_2)
        Me.Controls.Add(Me.lblKINSYU_1)
        Me.Controls.Add(Me.lblKINSYU_0)
        Me.Controls.Add(Me.lblKINTTL)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblKINSYUKEI)
        Me.Controls.Add(Me.lblKINGAKU2_9)
        Me.Controls.Add(Me.lblKINGAKU2_8)
        Me.Controls.Add(Me.lblKINGAKU2_7)
        Me.Controls.Add(Me.lblKINGAKU2_6)
        Me.Controls.Add(Me.lblKINGAKU2_5)
        Me.Controls.Add(Me.lblKINGAKU2_4)
        Me.Controls.Add(Me.lblKINGAKU2_3)
        Me.Controls.Add(Me.lblKINGAKU2_2)
        Me.Controls.Add(Me.lblKINGAKU2_1)
        Me.Controls.Add(Me.lblKINGAKU2_0)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.lblTOTAL2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblCash0)
        Me.Controls.Add(Me.lblCash1)
        Me.Controls.Add(Me.lblCash2)
        Me.Controls.Add(Me.lblCash3)
        Me.Controls.Add(Me.lblCash4)
        Me.Controls.Add(Me.lblCash5)
        Me.Controls.Add(Me.lblCash6)
        Me.Controls.Add(Me.lblCash7)
        Me.Controls.Add(Me.lblCash8)
        Me.Controls.Add(Me.lblCash9)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmD1LBM在高照会"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlRejectAlert.ResumeLayout(False)
        Me.pnlRejectAlert.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger
    Public WithEvents lblCHECK_9 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_8 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_7 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_6 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_5 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_4 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_3 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_2 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblCHECK_0 As System.Windows.Forms.Label
    Public WithEvents btnZENKAISYU As System.Windows.Forms.Button
    Public WithEvents btnCANCEL As System.Windows.Forms.Button
    Public WithEvents btnHOJYU As System.Windows.Forms.Button
    Friend WithEvents pnlRejectAlert As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblMSG As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_9 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_8 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_7 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_6 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_5 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_4 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_3 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_2 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_1 As System.Windows.Forms.Label
    Public WithEvents lblKINSYU_0 As System.Windows.Forms.Label
    Public WithEvents lblKINTTL As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Public WithEvents lblKINSYUKEI As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_9 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_8 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_7 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_6 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_5 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_4 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_3 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_2 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_1 As System.Windows.Forms.Label
    Public WithEvents lblKINGAKU2_0 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents lblTOTAL2 As System.Windows.Forms.Label
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblCash0 As System.Windows.Forms.Label
    Public WithEvents lblCash1 As System.Windows.Forms.Label
    Public WithEvents lblCash2 As System.Windows.Forms.Label
    Public WithEvents lblCash3 As System.Windows.Forms.Label
    Public WithEvents lblCash4 As System.Windows.Forms.Label
    Public WithEvents lblCash5 As System.Windows.Forms.Label
    Public WithEvents lblCash6 As System.Windows.Forms.Label
    Public WithEvents lblCash7 As System.Windows.Forms.Label
    Public WithEvents lblCash8 As System.Windows.Forms.Label
    Public WithEvents lblCash9 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents btnKAKUTEI As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtINDATA As System.Windows.Forms.TextBox
End Class
