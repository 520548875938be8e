<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm54OTC店間移動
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm54OTC店間移動))
        Me.btnTOUROKU = New System.Windows.Forms.Button()
        Me.lblMSG1 = New System.Windows.Forms.Label()
        Me.pnlNAIYOU = New System.Windows.Forms.Panel()
        Me.pnlJAN = New System.Windows.Forms.Panel()
        Me.btnKENSAKU = New System.Windows.Forms.Button()
        Me.pnlSYOHIN = New System.Windows.Forms.Panel()
        Me.lblBAIKA = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblZEIRIT = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGENKA = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblHINMEI = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtSURYO = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtJANCD = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lvwInputDataList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.cmbTENPO = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.timSTART = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSYOKEI = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lvwRIREKI = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnREPRINT = New System.Windows.Forms.Button()
        Me.txtBIKOU = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblGOUKEI = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblZEIRT2 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblZEIRT1 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnTORIKESHI = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlDENHEAD = New System.Windows.Forms.Panel()
        Me.lblUPDDATE = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblDENDATE = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblSAKITEN = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblMOTOTEN = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.pnlNAIYOU.SuspendLayout()
        Me.pnlJAN.SuspendLayout()
        Me.pnlSYOHIN.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlDENHEAD.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTOUROKU
        '
        Me.btnTOUROKU.BackColor = System.Drawing.SystemColors.Control
        Me.btnTOUROKU.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTOUROKU.Image = CType(resources.GetObject("btnTOUROKU.Image"), System.Drawing.Image)
        Me.btnTOUROKU.Location = New System.Drawing.Point(524, 378)
        Me.btnTOUROKU.Name = "btnTOUROKU"
        Me.btnTOUROKU.Size = New System.Drawing.Size(120, 70)
        Me.btnTOUROKU.TabIndex = 10193
        Me.btnTOUROKU.UseVisualStyleBackColor = False
        '
        'lblMSG1
        '
        Me.lblMSG1.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMSG1.Location = New System.Drawing.Point(19, 123)
        Me.lblMSG1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMSG1.Name = "lblMSG1"
        Me.lblMSG1.Size = New System.Drawing.Size(655, 24)
        Me.lblMSG1.TabIndex = 10194
        Me.lblMSG1.Text = "移動する商品を登録してください。"
        Me.lblMSG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlNAIYOU
        '
        Me.pnlNAIYOU.BackColor = System.Drawing.Color.Lavender
        Me.pnlNAIYOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNAIYOU.Controls.Add(Me.pnlJAN)
        Me.pnlNAIYOU.Location = New System.Drawing.Point(11, 150)
        Me.pnlNAIYOU.Name = "pnlNAIYOU"
        Me.pnlNAIYOU.Size = New System.Drawing.Size(689, 84)
        Me.pnlNAIYOU.TabIndex = 10174
        '
        'pnlJAN
        '
        Me.pnlJAN.Controls.Add(Me.btnKENSAKU)
        Me.pnlJAN.Controls.Add(Me.pnlSYOHIN)
        Me.pnlJAN.Controls.Add(Me.txtSURYO)
        Me.pnlJAN.Controls.Add(Me.Label2)
        Me.pnlJAN.Controls.Add(Me.txtJANCD)
        Me.pnlJAN.Controls.Add(Me.Label4)
        Me.pnlJAN.Location = New System.Drawing.Point(7, 4)
        Me.pnlJAN.Name = "pnlJAN"
        Me.pnlJAN.Size = New System.Drawing.Size(674, 73)
        Me.pnlJAN.TabIndex = 10195
        Me.pnlJAN.Visible = False
        '
        'btnKENSAKU
        '
        Me.btnKENSAKU.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKENSAKU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKENSAKU.ForeColor = System.Drawing.Color.White
        Me.btnKENSAKU.Location = New System.Drawing.Point(304, 2)
        Me.btnKENSAKU.Name = "btnKENSAKU"
        Me.btnKENSAKU.Size = New System.Drawing.Size(75, 35)
        Me.btnKENSAKU.TabIndex = 10181
        Me.btnKENSAKU.Text = "商品検索"
        Me.btnKENSAKU.UseVisualStyleBackColor = False
        '
        'pnlSYOHIN
        '
        Me.pnlSYOHIN.Controls.Add(Me.lblBAIKA)
        Me.pnlSYOHIN.Controls.Add(Me.Label46)
        Me.pnlSYOHIN.Controls.Add(Me.Label16)
        Me.pnlSYOHIN.Controls.Add(Me.lblZEIRIT)
        Me.pnlSYOHIN.Controls.Add(Me.Label1)
        Me.pnlSYOHIN.Controls.Add(Me.lblGENKA)
        Me.pnlSYOHIN.Controls.Add(Me.Label24)
        Me.pnlSYOHIN.Controls.Add(Me.lblHINMEI)
        Me.pnlSYOHIN.Controls.Add(Me.Label23)
        Me.pnlSYOHIN.Location = New System.Drawing.Point(0, 42)
        Me.pnlSYOHIN.Name = "pnlSYOHIN"
        Me.pnlSYOHIN.Size = New System.Drawing.Size(671, 28)
        Me.pnlSYOHIN.TabIndex = 10180
        Me.pnlSYOHIN.Visible = False
        '
        'lblBAIKA
        '
        Me.lblBAIKA.BackColor = System.Drawing.Color.Transparent
        Me.lblBAIKA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBAIKA.Location = New System.Drawing.Point(509, 3)
        Me.lblBAIKA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBAIKA.Name = "lblBAIKA"
        Me.lblBAIKA.Size = New System.Drawing.Size(70, 18)
        Me.lblBAIKA.TabIndex = 10183
        Me.lblBAIKA.Text = "999,999"
        Me.lblBAIKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(469, 5)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(46, 18)
        Me.Label46.TabIndex = 10182
        Me.Label46.Text = "売価："
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(646, 5)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 20)
        Me.Label16.TabIndex = 10181
        Me.Label16.Text = "%"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZEIRIT
        '
        Me.lblZEIRIT.BackColor = System.Drawing.Color.Transparent
        Me.lblZEIRIT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIRIT.Location = New System.Drawing.Point(619, 3)
        Me.lblZEIRIT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZEIRIT.Name = "lblZEIRIT"
        Me.lblZEIRIT.Size = New System.Drawing.Size(34, 18)
        Me.lblZEIRIT.TabIndex = 10180
        Me.lblZEIRIT.Text = "10"
        Me.lblZEIRIT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(583, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 18)
        Me.Label1.TabIndex = 10179
        Me.Label1.Text = "税率："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGENKA
        '
        Me.lblGENKA.BackColor = System.Drawing.Color.Transparent
        Me.lblGENKA.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGENKA.Location = New System.Drawing.Point(395, 3)
        Me.lblGENKA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGENKA.Name = "lblGENKA"
        Me.lblGENKA.Size = New System.Drawing.Size(70, 18)
        Me.lblGENKA.TabIndex = 10178
        Me.lblGENKA.Text = "999,999"
        Me.lblGENKA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(355, 5)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 18)
        Me.Label24.TabIndex = 10176
        Me.Label24.Text = "原価："
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHINMEI
        '
        Me.lblHINMEI.BackColor = System.Drawing.Color.Transparent
        Me.lblHINMEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI.Location = New System.Drawing.Point(42, 3)
        Me.lblHINMEI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHINMEI.Name = "lblHINMEI"
        Me.lblHINMEI.Size = New System.Drawing.Size(313, 18)
        Me.lblHINMEI.TabIndex = 10174
        Me.lblHINMEI.Text = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        Me.lblHINMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(4, 3)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 23)
        Me.Label23.TabIndex = 10175
        Me.Label23.Text = "品名："
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSURYO
        '
        Me.txtSURYO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSURYO.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSURYO.Location = New System.Drawing.Point(500, 4)
        Me.txtSURYO.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSURYO.MaxLength = 16
        Me.txtSURYO.Name = "txtSURYO"
        Me.txtSURYO.Size = New System.Drawing.Size(87, 31)
        Me.txtSURYO.TabIndex = 2
        Me.txtSURYO.Text = "12345"
        Me.txtSURYO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(406, 4)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 31)
        Me.Label2.TabIndex = 10166
        Me.Label2.Text = "数量"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtJANCD
        '
        Me.txtJANCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJANCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJANCD.Location = New System.Drawing.Point(100, 4)
        Me.txtJANCD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJANCD.MaxLength = 16
        Me.txtJANCD.Name = "txtJANCD"
        Me.txtJANCD.Size = New System.Drawing.Size(192, 31)
        Me.txtJANCD.TabIndex = 1
        Me.txtJANCD.Text = "12345678901234"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 4)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 31)
        Me.Label4.TabIndex = 10164
        Me.Label4.Text = "ＪＡＮコード"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(374, 378)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10171
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(393, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 21)
        Me.Label3.TabIndex = 10259
        Me.Label3.Text = "原価単価"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(42, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(352, 21)
        Me.Label15.TabIndex = 10257
        Me.Label15.Text = "商　品　名"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(482, 0)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 21)
        Me.Label14.TabIndex = 10256
        Me.Label14.Text = "数量"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 21)
        Me.Label6.TabIndex = 10255
        Me.Label6.Text = "行番"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.DarkGray
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(541, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 213)
        Me.Label10.TabIndex = 10253
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(482, 21)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 213)
        Me.Label9.TabIndex = 10252
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkGray
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(393, 21)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 213)
        Me.Label8.TabIndex = 10251
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(42, 21)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 213)
        Me.Label28.TabIndex = 10249
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwInputDataList
        '
        Me.lvwInputDataList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader5, Me.ColumnHeader14})
        Me.lvwInputDataList.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwInputDataList.FullRowSelect = True
        Me.lvwInputDataList.GridLines = True
        Me.lvwInputDataList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwInputDataList.Location = New System.Drawing.Point(0, 20)
        Me.lvwInputDataList.Margin = New System.Windows.Forms.Padding(4)
        Me.lvwInputDataList.Name = "lvwInputDataList"
        Me.lvwInputDataList.Size = New System.Drawing.Size(689, 214)
        Me.lvwInputDataList.SmallImageList = Me.ImageList1
        Me.lvwInputDataList.TabIndex = 10248
        Me.lvwInputDataList.UseCompatibleStateImageBehavior = False
        Me.lvwInputDataList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "99999"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "1234567890123"
        Me.ColumnHeader3.Width = 350
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "99999"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 90
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 34
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 34)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnCLOSE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.White
        Me.btnCLOSE.Location = New System.Drawing.Point(1204, 85)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(137, 39)
        Me.btnCLOSE.TabIndex = 10246
        Me.btnCLOSE.Text = "閉じる（ESC）"
        Me.btnCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(11, 78)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(104, 36)
        Me.Label70.TabIndex = 10243
        Me.Label70.Text = "移動先店舗"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1366, 50)
        Me.Panel3.TabIndex = 10242
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(1316, 5)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4014
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(67, 5)
        Me.lblTITLE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(554, 45)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "OTC・一般品在庫管理　店間移動登録"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTENPO
        '
        Me.cmbTENPO.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTENPO.FormattingEnabled = True
        Me.cmbTENPO.Location = New System.Drawing.Point(116, 78)
        Me.cmbTENPO.Name = "cmbTENPO"
        Me.cmbTENPO.Size = New System.Drawing.Size(363, 36)
        Me.cmbTENPO.TabIndex = 10277
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 728)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 38)
        Me.StatusStrip1.TabIndex = 10278
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 33)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(541, 0)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 21)
        Me.Label5.TabIndex = 10280
        Me.Label5.Text = "金　額"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSYOKEI
        '
        Me.lblSYOKEI.BackColor = System.Drawing.Color.White
        Me.lblSYOKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYOKEI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYOKEI.ForeColor = System.Drawing.Color.Black
        Me.lblSYOKEI.Location = New System.Drawing.Point(541, 233)
        Me.lblSYOKEI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSYOKEI.Name = "lblSYOKEI"
        Me.lblSYOKEI.Size = New System.Drawing.Size(93, 28)
        Me.lblSYOKEI.TabIndex = 10281
        Me.lblSYOKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(393, 233)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 28)
        Me.Label11.TabIndex = 10282
        Me.Label11.Text = "小　　計"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 2)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 24)
        Me.Label12.TabIndex = 10283
        Me.Label12.Text = "移動履歴"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(165, 26)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(182, 21)
        Me.Label17.TabIndex = 10287
        Me.Label17.Text = "店　舗　名"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(4, 26)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 21)
        Me.Label18.TabIndex = 10286
        Me.Label18.Text = "伝票発行日"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkGray
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(115, 46)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1, 530)
        Me.Label19.TabIndex = 10285
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwRIREKI
        '
        Me.lvwRIREKI.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader13, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader12})
        Me.lvwRIREKI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwRIREKI.FullRowSelect = True
        Me.lvwRIREKI.GridLines = True
        Me.lvwRIREKI.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwRIREKI.Location = New System.Drawing.Point(4, 46)
        Me.lvwRIREKI.Margin = New System.Windows.Forms.Padding(4)
        Me.lvwRIREKI.Name = "lvwRIREKI"
        Me.lvwRIREKI.Size = New System.Drawing.Size(626, 530)
        Me.lvwRIREKI.SmallImageList = Me.ImageList1
        Me.lvwRIREKI.TabIndex = 10284
        Me.lvwRIREKI.UseCompatibleStateImageBehavior = False
        Me.lvwRIREKI.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "移動日"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Width = 110
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "店舗名"
        Me.ColumnHeader8.Width = 180
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "伝No"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "金額"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 90
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader12.Width = 110
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.DarkGray
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(346, 46)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1, 530)
        Me.Label20.TabIndex = 10288
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DarkGray
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(407, 46)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1, 530)
        Me.Label21.TabIndex = 10289
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.DarkGray
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(497, 46)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 530)
        Me.Label22.TabIndex = 10290
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(346, 26)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 21)
        Me.Label26.TabIndex = 10291
        Me.Label26.Text = "伝票No"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(407, 26)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 21)
        Me.Label29.TabIndex = 10292
        Me.Label29.Text = "金額"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(608, 26)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 21)
        Me.Label30.TabIndex = 10293
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DimGray
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(708, 72)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1, 640)
        Me.Label13.TabIndex = 10294
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnREPRINT)
        Me.Panel1.Controls.Add(Me.txtBIKOU)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.lblGOUKEI)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.lblZEIRT2)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.lblZEIRT1)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblSYOKEI)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.btnCANCEL)
        Me.Panel1.Controls.Add(Me.btnTOUROKU)
        Me.Panel1.Controls.Add(Me.lvwInputDataList)
        Me.Panel1.Controls.Add(Me.btnTORIKESHI)
        Me.Panel1.Location = New System.Drawing.Point(11, 242)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(690, 470)
        Me.Panel1.TabIndex = 10295
        '
        'btnREPRINT
        '
        Me.btnREPRINT.BackColor = System.Drawing.SystemColors.Control
        Me.btnREPRINT.Image = CType(resources.GetObject("btnREPRINT.Image"), System.Drawing.Image)
        Me.btnREPRINT.Location = New System.Drawing.Point(80, 378)
        Me.btnREPRINT.Name = "btnREPRINT"
        Me.btnREPRINT.Size = New System.Drawing.Size(120, 70)
        Me.btnREPRINT.TabIndex = 10309
        Me.btnREPRINT.UseVisualStyleBackColor = False
        '
        'txtBIKOU
        '
        Me.txtBIKOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBIKOU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBIKOU.Location = New System.Drawing.Point(0, 254)
        Me.txtBIKOU.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBIKOU.MaxLength = 255
        Me.txtBIKOU.Multiline = True
        Me.txtBIKOU.Name = "txtBIKOU"
        Me.txtBIKOU.Size = New System.Drawing.Size(385, 88)
        Me.txtBIKOU.TabIndex = 10308
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(4, 237)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 20)
        Me.Label42.TabIndex = 10307
        Me.Label42.Text = "備　考"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(633, 233)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(57, 109)
        Me.Label40.TabIndex = 10306
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(393, 314)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(149, 28)
        Me.Label44.TabIndex = 10305
        Me.Label44.Text = "合　　計"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGOUKEI
        '
        Me.lblGOUKEI.BackColor = System.Drawing.Color.White
        Me.lblGOUKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGOUKEI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGOUKEI.ForeColor = System.Drawing.Color.Black
        Me.lblGOUKEI.Location = New System.Drawing.Point(541, 314)
        Me.lblGOUKEI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGOUKEI.Name = "lblGOUKEI"
        Me.lblGOUKEI.Size = New System.Drawing.Size(93, 28)
        Me.lblGOUKEI.TabIndex = 10304
        Me.lblGOUKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(393, 260)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 55)
        Me.Label43.TabIndex = 10303
        Me.Label43.Text = "消費税"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(482, 287)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(60, 28)
        Me.Label41.TabIndex = 10302
        Me.Label41.Text = "８%"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZEIRT2
        '
        Me.lblZEIRT2.BackColor = System.Drawing.Color.White
        Me.lblZEIRT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIRT2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIRT2.ForeColor = System.Drawing.Color.Black
        Me.lblZEIRT2.Location = New System.Drawing.Point(541, 287)
        Me.lblZEIRT2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZEIRT2.Name = "lblZEIRT2"
        Me.lblZEIRT2.Size = New System.Drawing.Size(93, 28)
        Me.lblZEIRT2.TabIndex = 10301
        Me.lblZEIRT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(482, 260)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 28)
        Me.Label38.TabIndex = 10300
        Me.Label38.Text = "10%"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZEIRT1
        '
        Me.lblZEIRT1.BackColor = System.Drawing.Color.White
        Me.lblZEIRT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZEIRT1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZEIRT1.ForeColor = System.Drawing.Color.Black
        Me.lblZEIRT1.Location = New System.Drawing.Point(541, 260)
        Me.lblZEIRT1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblZEIRT1.Name = "lblZEIRT1"
        Me.lblZEIRT1.Size = New System.Drawing.Size(93, 28)
        Me.lblZEIRT1.TabIndex = 10299
        Me.lblZEIRT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(633, 0)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 21)
        Me.Label35.TabIndex = 10298
        Me.Label35.Text = "税率"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.DarkGray
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(633, 21)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(1, 213)
        Me.Label33.TabIndex = 10284
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTORIKESHI
        '
        Me.btnTORIKESHI.BackColor = System.Drawing.SystemColors.Control
        Me.btnTORIKESHI.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTORIKESHI.Image = CType(resources.GetObject("btnTORIKESHI.Image"), System.Drawing.Image)
        Me.btnTORIKESHI.Location = New System.Drawing.Point(524, 444)
        Me.btnTORIKESHI.Name = "btnTORIKESHI"
        Me.btnTORIKESHI.Size = New System.Drawing.Size(120, 70)
        Me.btnTORIKESHI.TabIndex = 10283
        Me.btnTORIKESHI.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.lvwRIREKI)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Location = New System.Drawing.Point(718, 124)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(634, 588)
        Me.Panel4.TabIndex = 10296
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(228, 6)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(372, 18)
        Me.Label32.TabIndex = 10298
        Me.Label32.Text = "※ 移動先の入庫日は移動元出庫日（伝票日付）と同じになります。"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.DarkGray
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(165, 46)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(1, 530)
        Me.Label31.TabIndex = 10297
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(115, 26)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 21)
        Me.Label27.TabIndex = 10296
        Me.Label27.Text = "区分"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.DarkGray
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(608, 47)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(1, 530)
        Me.Label25.TabIndex = 10295
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(497, 26)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 21)
        Me.Label7.TabIndex = 10294
        Me.Label7.Text = "移動先処理日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDENHEAD
        '
        Me.pnlDENHEAD.BackColor = System.Drawing.Color.Lavender
        Me.pnlDENHEAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDENHEAD.Controls.Add(Me.lblUPDDATE)
        Me.pnlDENHEAD.Controls.Add(Me.Label39)
        Me.pnlDENHEAD.Controls.Add(Me.lblDENDATE)
        Me.pnlDENHEAD.Controls.Add(Me.Label36)
        Me.pnlDENHEAD.Controls.Add(Me.lblSAKITEN)
        Me.pnlDENHEAD.Controls.Add(Me.Label34)
        Me.pnlDENHEAD.Controls.Add(Me.lblMOTOTEN)
        Me.pnlDENHEAD.Controls.Add(Me.Label37)
        Me.pnlDENHEAD.Location = New System.Drawing.Point(485, 63)
        Me.pnlDENHEAD.Name = "pnlDENHEAD"
        Me.pnlDENHEAD.Size = New System.Drawing.Size(208, 84)
        Me.pnlDENHEAD.TabIndex = 10297
        '
        'lblUPDDATE
        '
        Me.lblUPDDATE.BackColor = System.Drawing.Color.LightGray
        Me.lblUPDDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUPDDATE.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDDATE.Location = New System.Drawing.Point(506, 44)
        Me.lblUPDDATE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUPDDATE.Name = "lblUPDDATE"
        Me.lblUPDDATE.Size = New System.Drawing.Size(120, 31)
        Me.lblUPDDATE.TabIndex = 10171
        Me.lblUPDDATE.Text = "2019/08/02"
        Me.lblUPDDATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(397, 44)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(107, 31)
        Me.Label39.TabIndex = 10170
        Me.Label39.Text = "移動先処理日"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDENDATE
        '
        Me.lblDENDATE.BackColor = System.Drawing.Color.LightGray
        Me.lblDENDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDENDATE.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDENDATE.Location = New System.Drawing.Point(506, 7)
        Me.lblDENDATE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDENDATE.Name = "lblDENDATE"
        Me.lblDENDATE.Size = New System.Drawing.Size(120, 31)
        Me.lblDENDATE.TabIndex = 10169
        Me.lblDENDATE.Text = "2019/08/02"
        Me.lblDENDATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(397, 7)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(107, 31)
        Me.Label36.TabIndex = 10168
        Me.Label36.Text = "伝票日付"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSAKITEN
        '
        Me.lblSAKITEN.BackColor = System.Drawing.Color.LightGray
        Me.lblSAKITEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSAKITEN.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSAKITEN.Location = New System.Drawing.Point(107, 44)
        Me.lblSAKITEN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSAKITEN.Name = "lblSAKITEN"
        Me.lblSAKITEN.Size = New System.Drawing.Size(282, 31)
        Me.lblSAKITEN.TabIndex = 10167
        Me.lblSAKITEN.Text = "移動元店舗"
        Me.lblSAKITEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(13, 44)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(92, 31)
        Me.Label34.TabIndex = 10166
        Me.Label34.Text = "移動先店舗"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMOTOTEN
        '
        Me.lblMOTOTEN.BackColor = System.Drawing.Color.LightGray
        Me.lblMOTOTEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMOTOTEN.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMOTOTEN.Location = New System.Drawing.Point(107, 7)
        Me.lblMOTOTEN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMOTOTEN.Name = "lblMOTOTEN"
        Me.lblMOTOTEN.Size = New System.Drawing.Size(282, 31)
        Me.lblMOTOTEN.TabIndex = 10165
        Me.lblMOTOTEN.Text = "移動元店舗"
        Me.lblMOTOTEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(13, 7)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(92, 31)
        Me.Label37.TabIndex = 10164
        Me.Label37.Text = "移動元店舗"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm54OTC店間移動
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlDENHEAD)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.pnlNAIYOU)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblMSG1)
        Me.Controls.Add(Me.cmbTENPO)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm54OTC店間移動"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pnlNAIYOU.ResumeLayout(False)
        Me.pnlJAN.ResumeLayout(False)
        Me.pnlJAN.PerformLayout()
        Me.pnlSYOHIN.ResumeLayout(False)
        Me.pnlSYOHIN.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlDENHEAD.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTOUROKU As System.Windows.Forms.Button
    Friend WithEvents pnlNAIYOU As System.Windows.Forms.Panel
    Friend WithEvents pnlSYOHIN As System.Windows.Forms.Panel
    Friend WithEvents lblHINMEI As System.Windows.Forms.Label
    Friend WithEvents lblGENKA As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents txtSURYO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJANCD As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lvwInputDataList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents cmbTENPO As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents timSTART As Timer
    Friend WithEvents lblMSG1 As Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSYOKEI As System.Windows.Forms.Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lvwRIREKI As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlJAN As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents Label31 As Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents pnlDENHEAD As System.Windows.Forms.Panel
    Friend WithEvents lblMOTOTEN As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblSAKITEN As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblUPDDATE As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblDENDATE As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents btnTORIKESHI As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnKENSAKU As System.Windows.Forms.Button
    Friend WithEvents lblZEIRIT As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblGOUKEI As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblZEIRT2 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblZEIRT1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtBIKOU As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblBAIKA As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnREPRINT As System.Windows.Forms.Button
End Class
