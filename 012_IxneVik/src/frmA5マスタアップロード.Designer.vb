<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmA5マスタアップロード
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmA5マスタアップロード))
        Me.lblNAME0 = New System.Windows.Forms.Label()
        Me.lblNAME1 = New System.Windows.Forms.Label()
        Me.lblNAME3 = New System.Windows.Forms.Label()
        Me.lblNAME2 = New System.Windows.Forms.Label()
        Me.lblNAME6 = New System.Windows.Forms.Label()
        Me.lblNAME8 = New System.Windows.Forms.Label()
        Me.lblNAME5 = New System.Windows.Forms.Label()
        Me.lblNAME4 = New System.Windows.Forms.Label()
        Me.lblNAME11 = New System.Windows.Forms.Label()
        Me.lblNAME9 = New System.Windows.Forms.Label()
        Me.lblNAME10 = New System.Windows.Forms.Label()
        Me.lblPCDT11 = New System.Windows.Forms.Label()
        Me.lblPCDT9 = New System.Windows.Forms.Label()
        Me.lblPCDT10 = New System.Windows.Forms.Label()
        Me.lblPCDT6 = New System.Windows.Forms.Label()
        Me.lblPCDT8 = New System.Windows.Forms.Label()
        Me.lblPCDT5 = New System.Windows.Forms.Label()
        Me.lblPCDT4 = New System.Windows.Forms.Label()
        Me.lblPCDT3 = New System.Windows.Forms.Label()
        Me.lblPCDT2 = New System.Windows.Forms.Label()
        Me.lblPCDT1 = New System.Windows.Forms.Label()
        Me.lblPCDT0 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblPCDT7 = New System.Windows.Forms.Label()
        Me.lblNAME7 = New System.Windows.Forms.Label()
        Me.lblSVDT7 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblSVDT11 = New System.Windows.Forms.Label()
        Me.lblSVDT9 = New System.Windows.Forms.Label()
        Me.lblSVDT10 = New System.Windows.Forms.Label()
        Me.lblSVDT6 = New System.Windows.Forms.Label()
        Me.lblSVDT8 = New System.Windows.Forms.Label()
        Me.lblSVDT5 = New System.Windows.Forms.Label()
        Me.lblSVDT4 = New System.Windows.Forms.Label()
        Me.lblSVDT3 = New System.Windows.Forms.Label()
        Me.lblSVDT2 = New System.Windows.Forms.Label()
        Me.lblSVDT1 = New System.Windows.Forms.Label()
        Me.lblSVDT0 = New System.Windows.Forms.Label()
        Me.lblCBOX7 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblCBOX11 = New System.Windows.Forms.Label()
        Me.lblCBOX9 = New System.Windows.Forms.Label()
        Me.lblCBOX10 = New System.Windows.Forms.Label()
        Me.lblCBOX6 = New System.Windows.Forms.Label()
        Me.lblCBOX8 = New System.Windows.Forms.Label()
        Me.lblCBOX5 = New System.Windows.Forms.Label()
        Me.lblCBOX4 = New System.Windows.Forms.Label()
        Me.lblCBOX3 = New System.Windows.Forms.Label()
        Me.lblCBOX2 = New System.Windows.Forms.Label()
        Me.lblCBOX1 = New System.Windows.Forms.Label()
        Me.lblCBOX0 = New System.Windows.Forms.Label()
        Me.chkUPLD0 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD1 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD2 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD3 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD4 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD5 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD6 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD7 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD8 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD9 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD10 = New System.Windows.Forms.CheckBox()
        Me.chkUPLD11 = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPLORD = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlUPLOAD = New System.Windows.Forms.Panel()
        Me.picUPDKBN2_ON = New System.Windows.Forms.PictureBox()
        Me.picUPDKBN2_OFF = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picUPDKBN1_ON = New System.Windows.Forms.PictureBox()
        Me.picUPDKBN1_OFF = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMODE = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtCHAIN = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlUPLOAD.SuspendLayout()
        CType(Me.picUPDKBN2_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUPDKBN2_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUPDKBN1_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUPDKBN1_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNAME0
        '
        Me.lblNAME0.BackColor = System.Drawing.Color.White
        Me.lblNAME0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME0.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME0.Location = New System.Drawing.Point(14, 111)
        Me.lblNAME0.Name = "lblNAME0"
        Me.lblNAME0.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME0.TabIndex = 1
        Me.lblNAME0.Text = "基本設定"
        Me.lblNAME0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME1
        '
        Me.lblNAME1.BackColor = System.Drawing.Color.White
        Me.lblNAME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME1.Location = New System.Drawing.Point(14, 138)
        Me.lblNAME1.Name = "lblNAME1"
        Me.lblNAME1.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME1.TabIndex = 2
        Me.lblNAME1.Text = "担当者マスタ"
        Me.lblNAME1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME3
        '
        Me.lblNAME3.BackColor = System.Drawing.Color.White
        Me.lblNAME3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME3.Location = New System.Drawing.Point(14, 192)
        Me.lblNAME3.Name = "lblNAME3"
        Me.lblNAME3.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME3.TabIndex = 4
        Me.lblNAME3.Text = "商品分類マスタ"
        Me.lblNAME3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME2
        '
        Me.lblNAME2.BackColor = System.Drawing.Color.White
        Me.lblNAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME2.Location = New System.Drawing.Point(14, 165)
        Me.lblNAME2.Name = "lblNAME2"
        Me.lblNAME2.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME2.TabIndex = 3
        Me.lblNAME2.Text = "部門マスタ"
        Me.lblNAME2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME6
        '
        Me.lblNAME6.BackColor = System.Drawing.Color.White
        Me.lblNAME6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME6.Location = New System.Drawing.Point(14, 273)
        Me.lblNAME6.Name = "lblNAME6"
        Me.lblNAME6.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME6.TabIndex = 8
        Me.lblNAME6.Text = "支払方法マスタ"
        Me.lblNAME6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME8
        '
        Me.lblNAME8.BackColor = System.Drawing.Color.White
        Me.lblNAME8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME8.Location = New System.Drawing.Point(14, 327)
        Me.lblNAME8.Name = "lblNAME8"
        Me.lblNAME8.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME8.TabIndex = 7
        Me.lblNAME8.Text = "理由マスタ"
        Me.lblNAME8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME5
        '
        Me.lblNAME5.BackColor = System.Drawing.Color.White
        Me.lblNAME5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME5.Location = New System.Drawing.Point(14, 246)
        Me.lblNAME5.Name = "lblNAME5"
        Me.lblNAME5.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME5.TabIndex = 6
        Me.lblNAME5.Text = "値引割引マスタ"
        Me.lblNAME5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME4
        '
        Me.lblNAME4.BackColor = System.Drawing.Color.White
        Me.lblNAME4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME4.Location = New System.Drawing.Point(14, 219)
        Me.lblNAME4.Name = "lblNAME4"
        Me.lblNAME4.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME4.TabIndex = 5
        Me.lblNAME4.Text = "商品マスタ"
        Me.lblNAME4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME11
        '
        Me.lblNAME11.BackColor = System.Drawing.Color.White
        Me.lblNAME11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME11.Location = New System.Drawing.Point(14, 408)
        Me.lblNAME11.Name = "lblNAME11"
        Me.lblNAME11.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME11.TabIndex = 11
        Me.lblNAME11.Text = "仕訳マスタ"
        Me.lblNAME11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME9
        '
        Me.lblNAME9.BackColor = System.Drawing.Color.White
        Me.lblNAME9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME9.Location = New System.Drawing.Point(14, 354)
        Me.lblNAME9.Name = "lblNAME9"
        Me.lblNAME9.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME9.TabIndex = 10
        Me.lblNAME9.Text = "店舗マスタ"
        Me.lblNAME9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNAME10
        '
        Me.lblNAME10.BackColor = System.Drawing.Color.White
        Me.lblNAME10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME10.Location = New System.Drawing.Point(14, 381)
        Me.lblNAME10.Name = "lblNAME10"
        Me.lblNAME10.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME10.TabIndex = 9
        Me.lblNAME10.Text = "仕入先マスタ"
        Me.lblNAME10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPCDT11
        '
        Me.lblPCDT11.BackColor = System.Drawing.Color.White
        Me.lblPCDT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT11.Location = New System.Drawing.Point(349, 408)
        Me.lblPCDT11.Name = "lblPCDT11"
        Me.lblPCDT11.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT11.TabIndex = 22
        Me.lblPCDT11.Text = "9999/99/99"
        Me.lblPCDT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT9
        '
        Me.lblPCDT9.BackColor = System.Drawing.Color.White
        Me.lblPCDT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT9.Location = New System.Drawing.Point(349, 354)
        Me.lblPCDT9.Name = "lblPCDT9"
        Me.lblPCDT9.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT9.TabIndex = 21
        Me.lblPCDT9.Text = "9999/99/99"
        Me.lblPCDT9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT10
        '
        Me.lblPCDT10.BackColor = System.Drawing.Color.White
        Me.lblPCDT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT10.Location = New System.Drawing.Point(349, 381)
        Me.lblPCDT10.Name = "lblPCDT10"
        Me.lblPCDT10.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT10.TabIndex = 20
        Me.lblPCDT10.Text = "9999/99/99"
        Me.lblPCDT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT6
        '
        Me.lblPCDT6.BackColor = System.Drawing.Color.White
        Me.lblPCDT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT6.Location = New System.Drawing.Point(349, 273)
        Me.lblPCDT6.Name = "lblPCDT6"
        Me.lblPCDT6.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT6.TabIndex = 19
        Me.lblPCDT6.Text = "9999/99/99"
        Me.lblPCDT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT8
        '
        Me.lblPCDT8.BackColor = System.Drawing.Color.White
        Me.lblPCDT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT8.Location = New System.Drawing.Point(349, 327)
        Me.lblPCDT8.Name = "lblPCDT8"
        Me.lblPCDT8.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT8.TabIndex = 18
        Me.lblPCDT8.Text = "9999/99/99"
        Me.lblPCDT8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT5
        '
        Me.lblPCDT5.BackColor = System.Drawing.Color.White
        Me.lblPCDT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT5.Location = New System.Drawing.Point(349, 246)
        Me.lblPCDT5.Name = "lblPCDT5"
        Me.lblPCDT5.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT5.TabIndex = 17
        Me.lblPCDT5.Text = "9999/99/99"
        Me.lblPCDT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT4
        '
        Me.lblPCDT4.BackColor = System.Drawing.Color.White
        Me.lblPCDT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT4.Location = New System.Drawing.Point(349, 219)
        Me.lblPCDT4.Name = "lblPCDT4"
        Me.lblPCDT4.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT4.TabIndex = 16
        Me.lblPCDT4.Text = "9999/99/99"
        Me.lblPCDT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT3
        '
        Me.lblPCDT3.BackColor = System.Drawing.Color.White
        Me.lblPCDT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT3.Location = New System.Drawing.Point(349, 192)
        Me.lblPCDT3.Name = "lblPCDT3"
        Me.lblPCDT3.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT3.TabIndex = 15
        Me.lblPCDT3.Text = "9999/99/99"
        Me.lblPCDT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT2
        '
        Me.lblPCDT2.BackColor = System.Drawing.Color.White
        Me.lblPCDT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT2.Location = New System.Drawing.Point(349, 165)
        Me.lblPCDT2.Name = "lblPCDT2"
        Me.lblPCDT2.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT2.TabIndex = 14
        Me.lblPCDT2.Text = "9999/99/99"
        Me.lblPCDT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT1
        '
        Me.lblPCDT1.BackColor = System.Drawing.Color.White
        Me.lblPCDT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT1.Location = New System.Drawing.Point(349, 138)
        Me.lblPCDT1.Name = "lblPCDT1"
        Me.lblPCDT1.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT1.TabIndex = 13
        Me.lblPCDT1.Text = "9999/99/99"
        Me.lblPCDT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT0
        '
        Me.lblPCDT0.BackColor = System.Drawing.Color.White
        Me.lblPCDT0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT0.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT0.Location = New System.Drawing.Point(349, 111)
        Me.lblPCDT0.Name = "lblPCDT0"
        Me.lblPCDT0.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT0.TabIndex = 12
        Me.lblPCDT0.Text = "9999/99/99"
        Me.lblPCDT0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(349, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 28)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "ローカル更新日"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(14, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(126, 28)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "マスタ名"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPCDT7
        '
        Me.lblPCDT7.BackColor = System.Drawing.Color.White
        Me.lblPCDT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPCDT7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPCDT7.Location = New System.Drawing.Point(349, 300)
        Me.lblPCDT7.Name = "lblPCDT7"
        Me.lblPCDT7.Size = New System.Drawing.Size(160, 28)
        Me.lblPCDT7.TabIndex = 26
        Me.lblPCDT7.Text = "9999/99/99"
        Me.lblPCDT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME7
        '
        Me.lblNAME7.BackColor = System.Drawing.Color.White
        Me.lblNAME7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNAME7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME7.Location = New System.Drawing.Point(14, 300)
        Me.lblNAME7.Name = "lblNAME7"
        Me.lblNAME7.Size = New System.Drawing.Size(126, 28)
        Me.lblNAME7.TabIndex = 25
        Me.lblNAME7.Text = "キー割付マスタ"
        Me.lblNAME7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSVDT7
        '
        Me.lblSVDT7.BackColor = System.Drawing.Color.White
        Me.lblSVDT7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT7.Location = New System.Drawing.Point(508, 300)
        Me.lblSVDT7.Name = "lblSVDT7"
        Me.lblSVDT7.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT7.TabIndex = 39
        Me.lblSVDT7.Text = "9999/99/99"
        Me.lblSVDT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(508, 84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 28)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "サーバ更新日"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT11
        '
        Me.lblSVDT11.BackColor = System.Drawing.Color.White
        Me.lblSVDT11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT11.Location = New System.Drawing.Point(508, 408)
        Me.lblSVDT11.Name = "lblSVDT11"
        Me.lblSVDT11.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT11.TabIndex = 37
        Me.lblSVDT11.Text = "9999/99/99"
        Me.lblSVDT11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT9
        '
        Me.lblSVDT9.BackColor = System.Drawing.Color.White
        Me.lblSVDT9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT9.Location = New System.Drawing.Point(508, 354)
        Me.lblSVDT9.Name = "lblSVDT9"
        Me.lblSVDT9.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT9.TabIndex = 36
        Me.lblSVDT9.Text = "9999/99/99"
        Me.lblSVDT9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT10
        '
        Me.lblSVDT10.BackColor = System.Drawing.Color.White
        Me.lblSVDT10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT10.Location = New System.Drawing.Point(508, 381)
        Me.lblSVDT10.Name = "lblSVDT10"
        Me.lblSVDT10.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT10.TabIndex = 35
        Me.lblSVDT10.Text = "9999/99/99"
        Me.lblSVDT10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT6
        '
        Me.lblSVDT6.BackColor = System.Drawing.Color.White
        Me.lblSVDT6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT6.Location = New System.Drawing.Point(508, 273)
        Me.lblSVDT6.Name = "lblSVDT6"
        Me.lblSVDT6.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT6.TabIndex = 34
        Me.lblSVDT6.Text = "9999/99/99"
        Me.lblSVDT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT8
        '
        Me.lblSVDT8.BackColor = System.Drawing.Color.White
        Me.lblSVDT8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT8.Location = New System.Drawing.Point(508, 327)
        Me.lblSVDT8.Name = "lblSVDT8"
        Me.lblSVDT8.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT8.TabIndex = 33
        Me.lblSVDT8.Text = "9999/99/99"
        Me.lblSVDT8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT5
        '
        Me.lblSVDT5.BackColor = System.Drawing.Color.White
        Me.lblSVDT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT5.Location = New System.Drawing.Point(508, 246)
        Me.lblSVDT5.Name = "lblSVDT5"
        Me.lblSVDT5.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT5.TabIndex = 32
        Me.lblSVDT5.Text = "9999/99/99"
        Me.lblSVDT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT4
        '
        Me.lblSVDT4.BackColor = System.Drawing.Color.White
        Me.lblSVDT4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT4.Location = New System.Drawing.Point(508, 219)
        Me.lblSVDT4.Name = "lblSVDT4"
        Me.lblSVDT4.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT4.TabIndex = 31
        Me.lblSVDT4.Text = "9999/99/99"
        Me.lblSVDT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT3
        '
        Me.lblSVDT3.BackColor = System.Drawing.Color.White
        Me.lblSVDT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT3.Location = New System.Drawing.Point(508, 192)
        Me.lblSVDT3.Name = "lblSVDT3"
        Me.lblSVDT3.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT3.TabIndex = 30
        Me.lblSVDT3.Text = "9999/99/99"
        Me.lblSVDT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT2
        '
        Me.lblSVDT2.BackColor = System.Drawing.Color.White
        Me.lblSVDT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT2.Location = New System.Drawing.Point(508, 165)
        Me.lblSVDT2.Name = "lblSVDT2"
        Me.lblSVDT2.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT2.TabIndex = 29
        Me.lblSVDT2.Text = "9999/99/99"
        Me.lblSVDT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT1
        '
        Me.lblSVDT1.BackColor = System.Drawing.Color.White
        Me.lblSVDT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT1.Location = New System.Drawing.Point(508, 138)
        Me.lblSVDT1.Name = "lblSVDT1"
        Me.lblSVDT1.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT1.TabIndex = 28
        Me.lblSVDT1.Text = "9999/99/99"
        Me.lblSVDT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSVDT0
        '
        Me.lblSVDT0.BackColor = System.Drawing.Color.White
        Me.lblSVDT0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSVDT0.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSVDT0.Location = New System.Drawing.Point(508, 111)
        Me.lblSVDT0.Name = "lblSVDT0"
        Me.lblSVDT0.Size = New System.Drawing.Size(160, 28)
        Me.lblSVDT0.TabIndex = 27
        Me.lblSVDT0.Text = "9999/99/99"
        Me.lblSVDT0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX7
        '
        Me.lblCBOX7.BackColor = System.Drawing.Color.White
        Me.lblCBOX7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX7.Location = New System.Drawing.Point(139, 300)
        Me.lblCBOX7.Name = "lblCBOX7"
        Me.lblCBOX7.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX7.TabIndex = 52
        Me.lblCBOX7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(139, 84)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(211, 28)
        Me.Label41.TabIndex = 51
        Me.Label41.Text = "アップロードするマスタを選択"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX11
        '
        Me.lblCBOX11.BackColor = System.Drawing.Color.White
        Me.lblCBOX11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX11.Location = New System.Drawing.Point(139, 408)
        Me.lblCBOX11.Name = "lblCBOX11"
        Me.lblCBOX11.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX11.TabIndex = 50
        Me.lblCBOX11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX9
        '
        Me.lblCBOX9.BackColor = System.Drawing.Color.White
        Me.lblCBOX9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX9.Location = New System.Drawing.Point(139, 354)
        Me.lblCBOX9.Name = "lblCBOX9"
        Me.lblCBOX9.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX9.TabIndex = 49
        Me.lblCBOX9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX10
        '
        Me.lblCBOX10.BackColor = System.Drawing.Color.White
        Me.lblCBOX10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX10.Location = New System.Drawing.Point(139, 381)
        Me.lblCBOX10.Name = "lblCBOX10"
        Me.lblCBOX10.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX10.TabIndex = 48
        Me.lblCBOX10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX6
        '
        Me.lblCBOX6.BackColor = System.Drawing.Color.White
        Me.lblCBOX6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX6.Location = New System.Drawing.Point(139, 273)
        Me.lblCBOX6.Name = "lblCBOX6"
        Me.lblCBOX6.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX6.TabIndex = 47
        Me.lblCBOX6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX8
        '
        Me.lblCBOX8.BackColor = System.Drawing.Color.White
        Me.lblCBOX8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX8.Location = New System.Drawing.Point(139, 327)
        Me.lblCBOX8.Name = "lblCBOX8"
        Me.lblCBOX8.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX8.TabIndex = 46
        Me.lblCBOX8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX5
        '
        Me.lblCBOX5.BackColor = System.Drawing.Color.White
        Me.lblCBOX5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX5.Location = New System.Drawing.Point(139, 246)
        Me.lblCBOX5.Name = "lblCBOX5"
        Me.lblCBOX5.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX5.TabIndex = 45
        Me.lblCBOX5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX4
        '
        Me.lblCBOX4.BackColor = System.Drawing.Color.White
        Me.lblCBOX4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX4.Location = New System.Drawing.Point(139, 219)
        Me.lblCBOX4.Name = "lblCBOX4"
        Me.lblCBOX4.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX4.TabIndex = 44
        Me.lblCBOX4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX3
        '
        Me.lblCBOX3.BackColor = System.Drawing.Color.White
        Me.lblCBOX3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX3.Location = New System.Drawing.Point(139, 192)
        Me.lblCBOX3.Name = "lblCBOX3"
        Me.lblCBOX3.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX3.TabIndex = 43
        Me.lblCBOX3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX2
        '
        Me.lblCBOX2.BackColor = System.Drawing.Color.White
        Me.lblCBOX2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX2.Location = New System.Drawing.Point(139, 165)
        Me.lblCBOX2.Name = "lblCBOX2"
        Me.lblCBOX2.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX2.TabIndex = 42
        Me.lblCBOX2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX1
        '
        Me.lblCBOX1.BackColor = System.Drawing.Color.White
        Me.lblCBOX1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX1.Location = New System.Drawing.Point(139, 138)
        Me.lblCBOX1.Name = "lblCBOX1"
        Me.lblCBOX1.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX1.TabIndex = 41
        Me.lblCBOX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCBOX0
        '
        Me.lblCBOX0.BackColor = System.Drawing.Color.White
        Me.lblCBOX0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCBOX0.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCBOX0.Location = New System.Drawing.Point(139, 111)
        Me.lblCBOX0.Name = "lblCBOX0"
        Me.lblCBOX0.Size = New System.Drawing.Size(211, 28)
        Me.lblCBOX0.TabIndex = 40
        Me.lblCBOX0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkUPLD0
        '
        Me.chkUPLD0.AutoSize = True
        Me.chkUPLD0.BackColor = System.Drawing.Color.White
        Me.chkUPLD0.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD0.Location = New System.Drawing.Point(144, 116)
        Me.chkUPLD0.Name = "chkUPLD0"
        Me.chkUPLD0.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD0.TabIndex = 53
        Me.chkUPLD0.Text = "アップロード"
        Me.chkUPLD0.UseVisualStyleBackColor = False
        '
        'chkUPLD1
        '
        Me.chkUPLD1.AutoSize = True
        Me.chkUPLD1.BackColor = System.Drawing.Color.White
        Me.chkUPLD1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD1.Location = New System.Drawing.Point(144, 143)
        Me.chkUPLD1.Name = "chkUPLD1"
        Me.chkUPLD1.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD1.TabIndex = 54
        Me.chkUPLD1.Text = "アップロード"
        Me.chkUPLD1.UseVisualStyleBackColor = False
        '
        'chkUPLD2
        '
        Me.chkUPLD2.AutoSize = True
        Me.chkUPLD2.BackColor = System.Drawing.Color.White
        Me.chkUPLD2.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD2.Location = New System.Drawing.Point(144, 170)
        Me.chkUPLD2.Name = "chkUPLD2"
        Me.chkUPLD2.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD2.TabIndex = 55
        Me.chkUPLD2.Text = "アップロード"
        Me.chkUPLD2.UseVisualStyleBackColor = False
        '
        'chkUPLD3
        '
        Me.chkUPLD3.AutoSize = True
        Me.chkUPLD3.BackColor = System.Drawing.Color.White
        Me.chkUPLD3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD3.Location = New System.Drawing.Point(144, 197)
        Me.chkUPLD3.Name = "chkUPLD3"
        Me.chkUPLD3.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD3.TabIndex = 56
        Me.chkUPLD3.Text = "アップロード"
        Me.chkUPLD3.UseVisualStyleBackColor = False
        '
        'chkUPLD4
        '
        Me.chkUPLD4.AutoSize = True
        Me.chkUPLD4.BackColor = System.Drawing.Color.White
        Me.chkUPLD4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD4.Location = New System.Drawing.Point(144, 224)
        Me.chkUPLD4.Name = "chkUPLD4"
        Me.chkUPLD4.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD4.TabIndex = 57
        Me.chkUPLD4.Text = "アップロード"
        Me.chkUPLD4.UseVisualStyleBackColor = False
        '
        'chkUPLD5
        '
        Me.chkUPLD5.AutoSize = True
        Me.chkUPLD5.BackColor = System.Drawing.Color.White
        Me.chkUPLD5.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD5.Location = New System.Drawing.Point(144, 251)
        Me.chkUPLD5.Name = "chkUPLD5"
        Me.chkUPLD5.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD5.TabIndex = 58
        Me.chkUPLD5.Text = "アップロード"
        Me.chkUPLD5.UseVisualStyleBackColor = False
        '
        'chkUPLD6
        '
        Me.chkUPLD6.AutoSize = True
        Me.chkUPLD6.BackColor = System.Drawing.Color.White
        Me.chkUPLD6.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD6.Location = New System.Drawing.Point(144, 278)
        Me.chkUPLD6.Name = "chkUPLD6"
        Me.chkUPLD6.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD6.TabIndex = 59
        Me.chkUPLD6.Text = "アップロード"
        Me.chkUPLD6.UseVisualStyleBackColor = False
        '
        'chkUPLD7
        '
        Me.chkUPLD7.AutoSize = True
        Me.chkUPLD7.BackColor = System.Drawing.Color.White
        Me.chkUPLD7.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD7.Location = New System.Drawing.Point(144, 305)
        Me.chkUPLD7.Name = "chkUPLD7"
        Me.chkUPLD7.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD7.TabIndex = 60
        Me.chkUPLD7.Text = "アップロード"
        Me.chkUPLD7.UseVisualStyleBackColor = False
        '
        'chkUPLD8
        '
        Me.chkUPLD8.AutoSize = True
        Me.chkUPLD8.BackColor = System.Drawing.Color.White
        Me.chkUPLD8.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD8.Location = New System.Drawing.Point(144, 332)
        Me.chkUPLD8.Name = "chkUPLD8"
        Me.chkUPLD8.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD8.TabIndex = 61
        Me.chkUPLD8.Text = "アップロード"
        Me.chkUPLD8.UseVisualStyleBackColor = False
        '
        'chkUPLD9
        '
        Me.chkUPLD9.AutoSize = True
        Me.chkUPLD9.BackColor = System.Drawing.Color.White
        Me.chkUPLD9.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD9.Location = New System.Drawing.Point(144, 359)
        Me.chkUPLD9.Name = "chkUPLD9"
        Me.chkUPLD9.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD9.TabIndex = 62
        Me.chkUPLD9.Text = "アップロード"
        Me.chkUPLD9.UseVisualStyleBackColor = False
        '
        'chkUPLD10
        '
        Me.chkUPLD10.AutoSize = True
        Me.chkUPLD10.BackColor = System.Drawing.Color.White
        Me.chkUPLD10.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD10.Location = New System.Drawing.Point(144, 386)
        Me.chkUPLD10.Name = "chkUPLD10"
        Me.chkUPLD10.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD10.TabIndex = 63
        Me.chkUPLD10.Text = "アップロード"
        Me.chkUPLD10.UseVisualStyleBackColor = False
        '
        'chkUPLD11
        '
        Me.chkUPLD11.AutoSize = True
        Me.chkUPLD11.BackColor = System.Drawing.Color.White
        Me.chkUPLD11.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUPLD11.Location = New System.Drawing.Point(144, 413)
        Me.chkUPLD11.Name = "chkUPLD11"
        Me.chkUPLD11.Size = New System.Drawing.Size(93, 21)
        Me.chkUPLD11.TabIndex = 64
        Me.chkUPLD11.Text = "アップロード"
        Me.chkUPLD11.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(824, 50)
        Me.Panel3.TabIndex = 4368
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(774, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4011
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(27, 10)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(448, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "配信サーバへのマスタアップロード"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 518)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(823, 30)
        Me.StatusStrip1.TabIndex = 4369
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(686, 366)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 4371
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPLORD
        '
        Me.btnUPLORD.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPLORD.Image = CType(resources.GetObject("btnUPLORD.Image"), System.Drawing.Image)
        Me.btnUPLORD.Location = New System.Drawing.Point(686, 271)
        Me.btnUPLORD.Name = "btnUPLORD"
        Me.btnUPLORD.Size = New System.Drawing.Size(120, 70)
        Me.btnUPLORD.TabIndex = 4370
        Me.btnUPLORD.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'pnlUPLOAD
        '
        Me.pnlUPLOAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUPLOAD.Controls.Add(Me.picUPDKBN2_ON)
        Me.pnlUPLOAD.Controls.Add(Me.picUPDKBN2_OFF)
        Me.pnlUPLOAD.Controls.Add(Me.Label2)
        Me.pnlUPLOAD.Controls.Add(Me.picUPDKBN1_ON)
        Me.pnlUPLOAD.Controls.Add(Me.picUPDKBN1_OFF)
        Me.pnlUPLOAD.Controls.Add(Me.Label1)
        Me.pnlUPLOAD.Controls.Add(Me.lblMODE)
        Me.pnlUPLOAD.Location = New System.Drawing.Point(30, 447)
        Me.pnlUPLOAD.Name = "pnlUPLOAD"
        Me.pnlUPLOAD.Size = New System.Drawing.Size(468, 42)
        Me.pnlUPLOAD.TabIndex = 10198
        '
        'picUPDKBN2_ON
        '
        Me.picUPDKBN2_ON.Image = CType(resources.GetObject("picUPDKBN2_ON.Image"), System.Drawing.Image)
        Me.picUPDKBN2_ON.Location = New System.Drawing.Point(357, 5)
        Me.picUPDKBN2_ON.Name = "picUPDKBN2_ON"
        Me.picUPDKBN2_ON.Size = New System.Drawing.Size(30, 30)
        Me.picUPDKBN2_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUPDKBN2_ON.TabIndex = 10196
        Me.picUPDKBN2_ON.TabStop = False
        Me.picUPDKBN2_ON.Visible = False
        Me.picUPDKBN2_ON.WaitOnLoad = True
        '
        'picUPDKBN2_OFF
        '
        Me.picUPDKBN2_OFF.Image = CType(resources.GetObject("picUPDKBN2_OFF.Image"), System.Drawing.Image)
        Me.picUPDKBN2_OFF.Location = New System.Drawing.Point(357, 5)
        Me.picUPDKBN2_OFF.Name = "picUPDKBN2_OFF"
        Me.picUPDKBN2_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picUPDKBN2_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUPDKBN2_OFF.TabIndex = 10195
        Me.picUPDKBN2_OFF.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(18, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(235, 23)
        Me.Label2.TabIndex = 10194
        Me.Label2.Text = "マスタ変更時点でのアップロード"
        '
        'picUPDKBN1_ON
        '
        Me.picUPDKBN1_ON.Image = CType(resources.GetObject("picUPDKBN1_ON.Image"), System.Drawing.Image)
        Me.picUPDKBN1_ON.Location = New System.Drawing.Point(281, 5)
        Me.picUPDKBN1_ON.Name = "picUPDKBN1_ON"
        Me.picUPDKBN1_ON.Size = New System.Drawing.Size(30, 30)
        Me.picUPDKBN1_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUPDKBN1_ON.TabIndex = 10192
        Me.picUPDKBN1_ON.TabStop = False
        Me.picUPDKBN1_ON.Visible = False
        Me.picUPDKBN1_ON.WaitOnLoad = True
        '
        'picUPDKBN1_OFF
        '
        Me.picUPDKBN1_OFF.Image = CType(resources.GetObject("picUPDKBN1_OFF.Image"), System.Drawing.Image)
        Me.picUPDKBN1_OFF.Location = New System.Drawing.Point(281, 5)
        Me.picUPDKBN1_OFF.Name = "picUPDKBN1_OFF"
        Me.picUPDKBN1_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picUPDKBN1_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUPDKBN1_OFF.TabIndex = 10191
        Me.picUPDKBN1_OFF.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(387, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 23)
        Me.Label1.TabIndex = 10197
        Me.Label1.Text = "しない"
        '
        'lblMODE
        '
        Me.lblMODE.AutoSize = True
        Me.lblMODE.BackColor = System.Drawing.Color.Transparent
        Me.lblMODE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMODE.ForeColor = System.Drawing.Color.Black
        Me.lblMODE.Location = New System.Drawing.Point(311, 10)
        Me.lblMODE.Name = "lblMODE"
        Me.lblMODE.Size = New System.Drawing.Size(40, 23)
        Me.lblMODE.TabIndex = 10193
        Me.lblMODE.Text = "する"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(11, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 30)
        Me.Button1.TabIndex = 10199
        Me.Button1.Text = "UPLOAD"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtCHAIN
        '
        Me.txtCHAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCHAIN.Location = New System.Drawing.Point(17, 9)
        Me.txtCHAIN.Name = "txtCHAIN"
        Me.txtCHAIN.Size = New System.Drawing.Size(71, 19)
        Me.txtCHAIN.TabIndex = 10200
        Me.txtCHAIN.Text = "112"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtCHAIN)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(697, 111)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(107, 79)
        Me.Panel1.TabIndex = 10201
        Me.Panel1.Visible = False
        '
        'frmA5マスタアップロード
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(823, 548)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlUPLOAD)
        Me.Controls.Add(Me.btnUPLORD)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.chkUPLD11)
        Me.Controls.Add(Me.chkUPLD10)
        Me.Controls.Add(Me.chkUPLD9)
        Me.Controls.Add(Me.chkUPLD8)
        Me.Controls.Add(Me.chkUPLD7)
        Me.Controls.Add(Me.chkUPLD6)
        Me.Controls.Add(Me.chkUPLD5)
        Me.Controls.Add(Me.chkUPLD4)
        Me.Controls.Add(Me.chkUPLD3)
        Me.Controls.Add(Me.chkUPLD2)
        Me.Controls.Add(Me.chkUPLD1)
        Me.Controls.Add(Me.chkUPLD0)
        Me.Controls.Add(Me.lblCBOX7)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblCBOX11)
        Me.Controls.Add(Me.lblCBOX9)
        Me.Controls.Add(Me.lblCBOX10)
        Me.Controls.Add(Me.lblCBOX6)
        Me.Controls.Add(Me.lblCBOX8)
        Me.Controls.Add(Me.lblCBOX5)
        Me.Controls.Add(Me.lblCBOX4)
        Me.Controls.Add(Me.lblCBOX3)
        Me.Controls.Add(Me.lblCBOX2)
        Me.Controls.Add(Me.lblCBOX1)
        Me.Controls.Add(Me.lblCBOX0)
        Me.Controls.Add(Me.lblSVDT7)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblSVDT11)
        Me.Controls.Add(Me.lblSVDT9)
        Me.Controls.Add(Me.lblSVDT10)
        Me.Controls.Add(Me.lblSVDT6)
        Me.Controls.Add(Me.lblSVDT8)
        Me.Controls.Add(Me.lblSVDT5)
        Me.Controls.Add(Me.lblSVDT4)
        Me.Controls.Add(Me.lblSVDT3)
        Me.Controls.Add(Me.lblSVDT2)
        Me.Controls.Add(Me.lblSVDT1)
        Me.Controls.Add(Me.lblSVDT0)
        Me.Controls.Add(Me.lblPCDT7)
        Me.Controls.Add(Me.lblNAME7)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblPCDT11)
        Me.Controls.Add(Me.lblPCDT9)
        Me.Controls.Add(Me.lblPCDT10)
        Me.Controls.Add(Me.lblPCDT6)
        Me.Controls.Add(Me.lblPCDT8)
        Me.Controls.Add(Me.lblPCDT5)
        Me.Controls.Add(Me.lblPCDT4)
        Me.Controls.Add(Me.lblPCDT3)
        Me.Controls.Add(Me.lblPCDT2)
        Me.Controls.Add(Me.lblPCDT1)
        Me.Controls.Add(Me.lblPCDT0)
        Me.Controls.Add(Me.lblNAME11)
        Me.Controls.Add(Me.lblNAME9)
        Me.Controls.Add(Me.lblNAME10)
        Me.Controls.Add(Me.lblNAME6)
        Me.Controls.Add(Me.lblNAME8)
        Me.Controls.Add(Me.lblNAME5)
        Me.Controls.Add(Me.lblNAME4)
        Me.Controls.Add(Me.lblNAME3)
        Me.Controls.Add(Me.lblNAME2)
        Me.Controls.Add(Me.lblNAME1)
        Me.Controls.Add(Me.lblNAME0)
        Me.Controls.Add(Me.btnCANCEL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmA5マスタアップロード"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlUPLOAD.ResumeLayout(False)
        Me.pnlUPLOAD.PerformLayout()
        CType(Me.picUPDKBN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUPDKBN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUPDKBN1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUPDKBN1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNAME0 As System.Windows.Forms.Label
    Friend WithEvents lblNAME1 As System.Windows.Forms.Label
    Friend WithEvents lblNAME3 As System.Windows.Forms.Label
    Friend WithEvents lblNAME2 As System.Windows.Forms.Label
    Friend WithEvents lblNAME6 As System.Windows.Forms.Label
    Friend WithEvents lblNAME8 As System.Windows.Forms.Label
    Friend WithEvents lblNAME5 As System.Windows.Forms.Label
    Friend WithEvents lblNAME4 As System.Windows.Forms.Label
    Friend WithEvents lblNAME11 As System.Windows.Forms.Label
    Friend WithEvents lblNAME9 As System.Windows.Forms.Label
    Friend WithEvents lblNAME10 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT11 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT9 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT10 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT6 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT8 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT5 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT4 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT3 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT2 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT1 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT0 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblPCDT7 As System.Windows.Forms.Label
    Friend WithEvents lblNAME7 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT7 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT11 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT9 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT10 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT6 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT8 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT5 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT4 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT3 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT2 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT1 As System.Windows.Forms.Label
    Friend WithEvents lblSVDT0 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX7 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX11 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX9 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX10 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX6 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX8 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX5 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX4 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX3 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX2 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX1 As System.Windows.Forms.Label
    Friend WithEvents lblCBOX0 As System.Windows.Forms.Label
    Friend WithEvents chkUPLD0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPLD11 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnUPLORD As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlUPLOAD As System.Windows.Forms.Panel
    Friend WithEvents picUPDKBN2_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picUPDKBN2_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picUPDKBN1_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picUPDKBN1_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMODE As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtCHAIN As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
