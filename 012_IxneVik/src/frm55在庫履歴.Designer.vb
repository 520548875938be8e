Partial Public Class frm55在庫履歴
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label51 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents pnlNYUSYUKKO As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents lblBIKO_TTL As Label
    Friend WithEvents lblBIKO As Label
    Friend WithEvents lblKENSU As Label
    Friend WithEvents pnlBIKO As Panel
    Friend WithEvents Label45 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents timSTART As Timer
    Friend WithEvents timZAIKO As Timer
    Friend WithEvents lblSYUKEI As Label
    Friend WithEvents radZENKI As RadioButton
    Friend WithEvents radKONKI As RadioButton
    Friend WithEvents btnHENKO_KISYU As Button
    Friend WithEvents txtDATA1 As TextBox
    Friend WithEvents btnHENKO_KISYU_ADD As Button
    Friend WithEvents btnHENKO_KISYU_CAN As Button
    Friend WithEvents pnlHENKO_KISYU As Panel
    Friend WithEvents lblHENKO_KISYU As Label
    Friend WithEvents pnlHEMKOU As Panel
    Friend WithEvents lblHENKO As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents pnlRIYU As Panel
    Friend WithEvents lblRIYU As Label
    Friend WithEvents lblRIYU_T As Label
    Friend WithEvents picHEMKOU_CLOSE As PictureBox
    Friend WithEvents btnPRINT As Button
    Friend WithEvents lvwZaikoList As ListView
    Friend WithEvents ColumnHeader27 As ColumnHeader
    Friend WithEvents ColumnHeader28 As ColumnHeader
    Friend WithEvents ColumnHeader29 As ColumnHeader
    Friend WithEvents ColumnHeader30 As ColumnHeader
    Friend WithEvents ColumnHeader32 As ColumnHeader
    Friend WithEvents ColumnHeader33 As ColumnHeader
    Friend WithEvents ColumnHeader34 As ColumnHeader
    Friend WithEvents ColumnHeader35 As ColumnHeader
    Friend WithEvents ColumnHeader36 As ColumnHeader
    Friend WithEvents ColumnHeader37 As ColumnHeader
    Friend WithEvents ColumnHeader38 As ColumnHeader
    Friend WithEvents ColumnHeader39 As ColumnHeader
    Friend WithEvents ColumnHeader40 As ColumnHeader
    Friend WithEvents ColumnHeader41 As ColumnHeader
    Friend WithEvents ColumnHeader42 As ColumnHeader
    Friend WithEvents lvwNYUSYUKKO As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader

    Public Sub New()
        InitializeComponent()
    End Sub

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlHEMKOU = New System.Windows.Forms.Panel()
        Me.lblHENKO = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.picHEMKOU_CLOSE = New System.Windows.Forms.PictureBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.radKONKI = New System.Windows.Forms.RadioButton()
        Me.radZENKI = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblSYUKEI = New System.Windows.Forms.Label()
        Me.btnHENKO_KISYU = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblKENSU = New System.Windows.Forms.Label()
        Me.btnPRINT = New System.Windows.Forms.Button()
        Me.pnlHENKO_KISYU = New System.Windows.Forms.Panel()
        Me.lblHENKO_KISYU = New System.Windows.Forms.Label()
        Me.txtDATA1 = New System.Windows.Forms.TextBox()
        Me.btnHENKO_KISYU_ADD = New System.Windows.Forms.Button()
        Me.btnHENKO_KISYU_CAN = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lvwZaikoList = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.pnlNYUSYUKKO = New System.Windows.Forms.Panel()
        Me.lvwNYUSYUKKO = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.pnlBIKO = New System.Windows.Forms.Panel()
        Me.lblBIKO_TTL = New System.Windows.Forms.Label()
        Me.lblBIKO = New System.Windows.Forms.Label()
        Me.pnlRIYU = New System.Windows.Forms.Panel()
        Me.lblRIYU_T = New System.Windows.Forms.Label()
        Me.lblRIYU = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.timZAIKO = New System.Windows.Forms.Timer(Me.components)
        Me.pnlHEMKOU.SuspendLayout()
        Me.pnlHENKO_KISYU.SuspendLayout()
        Me.pnlNYUSYUKKO.SuspendLayout()
        Me.pnlBIKO.SuspendLayout()
        Me.pnlRIYU.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picHEMKOU_CLOSE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHEMKOU
        '
        Me.pnlHEMKOU.Controls.Add(Me.picHEMKOU_CLOSE)
        Me.pnlHEMKOU.Controls.Add(Me.Label20)
        Me.pnlHEMKOU.Controls.Add(Me.lblHENKO)
        Me.pnlHEMKOU.Location = New System.Drawing.Point(0, 0)
        Me.pnlHEMKOU.Name = "pnlHEMKOU"
        Me.pnlHEMKOU.Size = New System.Drawing.Size(1000, 44)
        Me.pnlHEMKOU.BackColor = System.Drawing.Color.SteelBlue
        '
        'lblHENKO
        '
        Me.lblHENKO.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHENKO.ForeColor = System.Drawing.Color.White
        Me.lblHENKO.Location = New System.Drawing.Point(10, 6)
        Me.lblHENKO.Name = "lblHENKO"
        Me.lblHENKO.Size = New System.Drawing.Size(200, 32)
        Me.lblHENKO.Text = "在庫履歴"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(220, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(500, 24)
        Me.Label20.Text = "商品を選ぶと、その商品の入出庫の履歴を表示します。"
        '
        'picHEMKOU_CLOSE
        '
        Me.picHEMKOU_CLOSE.BackColor = System.Drawing.Color.IndianRed
        Me.picHEMKOU_CLOSE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHEMKOU_CLOSE.Location = New System.Drawing.Point(958, 6)
        Me.picHEMKOU_CLOSE.Name = "picHEMKOU_CLOSE"
        Me.picHEMKOU_CLOSE.Size = New System.Drawing.Size(32, 32)
        Me.picHEMKOU_CLOSE.TabStop = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.Location = New System.Drawing.Point(10, 54)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(70, 28)
        Me.Label51.Text = "期間"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radKONKI
        '
        Me.radKONKI.BackColor = System.Drawing.Color.White
        Me.radKONKI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radKONKI.Location = New System.Drawing.Point(80, 54)
        Me.radKONKI.Name = "radKONKI"
        Me.radKONKI.Size = New System.Drawing.Size(70, 28)
        Me.radKONKI.Text = "今期"
        Me.radKONKI.Checked = True
        Me.radKONKI.UseVisualStyleBackColor = False
        '
        'radZENKI
        '
        Me.radZENKI.BackColor = System.Drawing.Color.White
        Me.radZENKI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radZENKI.Location = New System.Drawing.Point(150, 54)
        Me.radZENKI.Name = "radZENKI"
        Me.radZENKI.Size = New System.Drawing.Size(70, 28)
        Me.radZENKI.Text = "前期"
        Me.radZENKI.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(230, 54)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(80, 28)
        Me.Label43.Text = "集計期間"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSYUKEI
        '
        Me.lblSYUKEI.BackColor = System.Drawing.Color.White
        Me.lblSYUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYUKEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYUKEI.Location = New System.Drawing.Point(310, 54)
        Me.lblSYUKEI.Name = "lblSYUKEI"
        Me.lblSYUKEI.Size = New System.Drawing.Size(230, 28)
        Me.lblSYUKEI.Text = ""
        Me.lblSYUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHENKO_KISYU
        '
        Me.btnHENKO_KISYU.BackColor = System.Drawing.Color.SteelBlue
        Me.btnHENKO_KISYU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHENKO_KISYU.ForeColor = System.Drawing.Color.White
        Me.btnHENKO_KISYU.Location = New System.Drawing.Point(550, 50)
        Me.btnHENKO_KISYU.Name = "btnHENKO_KISYU"
        Me.btnHENKO_KISYU.Size = New System.Drawing.Size(110, 36)
        Me.btnHENKO_KISYU.Text = "期首変更"
        Me.btnHENKO_KISYU.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(680, 54)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 28)
        Me.Label44.Text = "件数"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKENSU
        '
        Me.lblKENSU.BackColor = System.Drawing.Color.White
        Me.lblKENSU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKENSU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKENSU.Location = New System.Drawing.Point(740, 54)
        Me.lblKENSU.Name = "lblKENSU"
        Me.lblKENSU.Size = New System.Drawing.Size(80, 28)
        Me.lblKENSU.Text = ""
        Me.lblKENSU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPRINT
        '
        Me.btnPRINT.BackColor = System.Drawing.Color.SteelBlue
        Me.btnPRINT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPRINT.ForeColor = System.Drawing.Color.White
        Me.btnPRINT.Location = New System.Drawing.Point(880, 50)
        Me.btnPRINT.Name = "btnPRINT"
        Me.btnPRINT.Size = New System.Drawing.Size(110, 36)
        Me.btnPRINT.Text = "印刷"
        Me.btnPRINT.UseVisualStyleBackColor = False
        '
        'pnlHENKO_KISYU
        '
        Me.pnlHENKO_KISYU.Controls.Add(Me.btnHENKO_KISYU_CAN)
        Me.pnlHENKO_KISYU.Controls.Add(Me.btnHENKO_KISYU_ADD)
        Me.pnlHENKO_KISYU.Controls.Add(Me.txtDATA1)
        Me.pnlHENKO_KISYU.Controls.Add(Me.lblHENKO_KISYU)
        Me.pnlHENKO_KISYU.Location = New System.Drawing.Point(300, 90)
        Me.pnlHENKO_KISYU.Name = "pnlHENKO_KISYU"
        Me.pnlHENKO_KISYU.Size = New System.Drawing.Size(420, 90)
        Me.pnlHENKO_KISYU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlHENKO_KISYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHENKO_KISYU.Visible = False
        '
        'lblHENKO_KISYU
        '
        Me.lblHENKO_KISYU.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHENKO_KISYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHENKO_KISYU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHENKO_KISYU.Location = New System.Drawing.Point(10, 10)
        Me.lblHENKO_KISYU.Name = "lblHENKO_KISYU"
        Me.lblHENKO_KISYU.Size = New System.Drawing.Size(250, 28)
        Me.lblHENKO_KISYU.Text = "期首日付（YYYY/MM/DD）"
        Me.lblHENKO_KISYU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDATA1
        '
        Me.txtDATA1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDATA1.Location = New System.Drawing.Point(260, 10)
        Me.txtDATA1.MaxLength = 10
        Me.txtDATA1.Name = "txtDATA1"
        Me.txtDATA1.Size = New System.Drawing.Size(140, 30)
        '
        'btnHENKO_KISYU_ADD
        '
        Me.btnHENKO_KISYU_ADD.BackColor = System.Drawing.Color.SteelBlue
        Me.btnHENKO_KISYU_ADD.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHENKO_KISYU_ADD.ForeColor = System.Drawing.Color.White
        Me.btnHENKO_KISYU_ADD.Location = New System.Drawing.Point(180, 46)
        Me.btnHENKO_KISYU_ADD.Name = "btnHENKO_KISYU_ADD"
        Me.btnHENKO_KISYU_ADD.Size = New System.Drawing.Size(110, 34)
        Me.btnHENKO_KISYU_ADD.Text = "変更"
        Me.btnHENKO_KISYU_ADD.UseVisualStyleBackColor = False
        '
        'btnHENKO_KISYU_CAN
        '
        Me.btnHENKO_KISYU_CAN.BackColor = System.Drawing.Color.SteelBlue
        Me.btnHENKO_KISYU_CAN.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHENKO_KISYU_CAN.ForeColor = System.Drawing.Color.White
        Me.btnHENKO_KISYU_CAN.Location = New System.Drawing.Point(295, 46)
        Me.btnHENKO_KISYU_CAN.Name = "btnHENKO_KISYU_CAN"
        Me.btnHENKO_KISYU_CAN.Size = New System.Drawing.Size(110, 34)
        Me.btnHENKO_KISYU_CAN.Text = "取消"
        Me.btnHENKO_KISYU_CAN.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(10, 92)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(980, 24)
        Me.Label40.Text = "商品在庫"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvwZaikoList
        '
        Me.lvwZaikoList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42})
        Me.lvwZaikoList.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwZaikoList.FullRowSelect = True
        Me.lvwZaikoList.GridLines = True
        Me.lvwZaikoList.HideSelection = False
        Me.lvwZaikoList.Location = New System.Drawing.Point(10, 116)
        Me.lvwZaikoList.MultiSelect = False
        Me.lvwZaikoList.Name = "lvwZaikoList"
        Me.lvwZaikoList.Size = New System.Drawing.Size(980, 250)
        Me.lvwZaikoList.UseCompatibleStateImageBehavior = False
        Me.lvwZaikoList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "ＪＡＮコード"
        Me.ColumnHeader27.Width = 120
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "商品名"
        Me.ColumnHeader28.Width = 200
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "期首"
        Me.ColumnHeader29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader29.Width = 50
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "仕入"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 50
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "返品"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader32.Width = 50
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "廃棄"
        Me.ColumnHeader33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader33.Width = 50
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "移動入"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 50
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "移動出"
        Me.ColumnHeader35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader35.Width = 50
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "入庫"
        Me.ColumnHeader36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader36.Width = 50
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "出庫"
        Me.ColumnHeader37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader37.Width = 50
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "売上"
        Me.ColumnHeader38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader38.Width = 50
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "棚卸"
        Me.ColumnHeader39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader39.Width = 50
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "現在庫"
        Me.ColumnHeader40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader40.Width = 60
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "原価"
        Me.ColumnHeader41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader41.Width = 60
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "在庫金額"
        Me.ColumnHeader42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader42.Width = 80
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.Location = New System.Drawing.Point(10, 374)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(980, 24)
        Me.Label53.Text = "入出庫履歴"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlNYUSYUKKO
        '
        Me.pnlNYUSYUKKO.Controls.Add(Me.lvwNYUSYUKKO)
        Me.pnlNYUSYUKKO.Location = New System.Drawing.Point(10, 398)
        Me.pnlNYUSYUKKO.Name = "pnlNYUSYUKKO"
        Me.pnlNYUSYUKKO.Size = New System.Drawing.Size(980, 180)
        '
        'lvwNYUSYUKKO
        '
        Me.lvwNYUSYUKKO.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvwNYUSYUKKO.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwNYUSYUKKO.FullRowSelect = True
        Me.lvwNYUSYUKKO.GridLines = True
        Me.lvwNYUSYUKKO.HideSelection = False
        Me.lvwNYUSYUKKO.Location = New System.Drawing.Point(0, 0)
        Me.lvwNYUSYUKKO.MultiSelect = False
        Me.lvwNYUSYUKKO.Name = "lvwNYUSYUKKO"
        Me.lvwNYUSYUKKO.Size = New System.Drawing.Size(980, 180)
        Me.lvwNYUSYUKKO.UseCompatibleStateImageBehavior = False
        Me.lvwNYUSYUKKO.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日付"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "区分"
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "入庫"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 60
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "出庫"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 60
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "残数"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 60
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "単価"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "金額"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "伝票番号"
        Me.ColumnHeader8.Width = 110
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "移動先"
        Me.ColumnHeader9.Width = 70
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "発生日"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "作成日"
        Me.ColumnHeader11.Width = 100
        '
        'pnlBIKO
        '
        Me.pnlBIKO.Controls.Add(Me.lblBIKO)
        Me.pnlBIKO.Controls.Add(Me.lblBIKO_TTL)
        Me.pnlBIKO.Location = New System.Drawing.Point(10, 584)
        Me.pnlBIKO.Name = "pnlBIKO"
        Me.pnlBIKO.Size = New System.Drawing.Size(480, 30)
        '
        'lblBIKO_TTL
        '
        Me.lblBIKO_TTL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBIKO_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO_TTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO_TTL.Location = New System.Drawing.Point(0, 0)
        Me.lblBIKO_TTL.Name = "lblBIKO_TTL"
        Me.lblBIKO_TTL.Size = New System.Drawing.Size(100, 30)
        Me.lblBIKO_TTL.Text = "伝票番号"
        Me.lblBIKO_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBIKO
        '
        Me.lblBIKO.BackColor = System.Drawing.Color.White
        Me.lblBIKO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIKO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBIKO.Location = New System.Drawing.Point(100, 0)
        Me.lblBIKO.Name = "lblBIKO"
        Me.lblBIKO.Size = New System.Drawing.Size(380, 30)
        Me.lblBIKO.Text = ""
        Me.lblBIKO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRIYU
        '
        Me.pnlRIYU.Controls.Add(Me.lblRIYU)
        Me.pnlRIYU.Controls.Add(Me.lblRIYU_T)
        Me.pnlRIYU.Location = New System.Drawing.Point(510, 584)
        Me.pnlRIYU.Name = "pnlRIYU"
        Me.pnlRIYU.Size = New System.Drawing.Size(480, 30)
        '
        'lblRIYU_T
        '
        Me.lblRIYU_T.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblRIYU_T.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU_T.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU_T.Location = New System.Drawing.Point(0, 0)
        Me.lblRIYU_T.Name = "lblRIYU_T"
        Me.lblRIYU_T.Size = New System.Drawing.Size(100, 30)
        Me.lblRIYU_T.Text = "区分"
        Me.lblRIYU_T.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIYU
        '
        Me.lblRIYU.BackColor = System.Drawing.Color.White
        Me.lblRIYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRIYU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRIYU.Location = New System.Drawing.Point(100, 0)
        Me.lblRIYU.Name = "lblRIYU"
        Me.lblRIYU.Size = New System.Drawing.Size(380, 30)
        Me.lblRIYU.Text = ""
        Me.lblRIYU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(10, 618)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(480, 4)
        Me.Label45.Text = ""
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(510, 618)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(480, 4)
        Me.Label46.Text = ""
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 630)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 30)
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(900, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timSTART
        '
        Me.timSTART.Enabled = True
        '
        'timZAIKO
        '
        Me.timZAIKO.Interval = 10
        '
        'frm55在庫履歴
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlHENKO_KISYU)
        Me.Controls.Add(Me.pnlHEMKOU)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.radKONKI)
        Me.Controls.Add(Me.radZENKI)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.lblSYUKEI)
        Me.Controls.Add(Me.btnHENKO_KISYU)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblKENSU)
        Me.Controls.Add(Me.btnPRINT)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lvwZaikoList)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.pnlNYUSYUKKO)
        Me.Controls.Add(Me.pnlBIKO)
        Me.Controls.Add(Me.pnlRIYU)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm55在庫履歴"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "在庫履歴"
        Me.pnlHEMKOU.ResumeLayout(False)
        Me.pnlHENKO_KISYU.ResumeLayout(False)
        Me.pnlNYUSYUKKO.ResumeLayout(False)
        Me.pnlBIKO.ResumeLayout(False)
        Me.pnlRIYU.ResumeLayout(False)
        Me.pnlHENKO_KISYU.PerformLayout()
        CType(Me.picHEMKOU_CLOSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
