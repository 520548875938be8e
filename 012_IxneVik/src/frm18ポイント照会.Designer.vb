<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm18ポイント照会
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm18ポイント照会))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTANKA_TTL = New System.Windows.Forms.Label()
        Me.lblHINMEI_TTL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lvwPointMeisaiList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblKAIIN = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblKANA = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNAME = New System.Windows.Forms.Label()
        Me.lblPOINT = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblUPDDAT = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picKUBUN3_ON = New System.Windows.Forms.PictureBox()
        Me.picKUBUN3_OFF = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.picKUBUN4_ON = New System.Windows.Forms.PictureBox()
        Me.picKUBUN4_OFF = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnUPDATE = New System.Windows.Forms.Button()
        Me.txtPOINT = New System.Windows.Forms.TextBox()
        Me.txtRIYU = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pnlPOINT = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picKUBUN3_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN3_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN4_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picKUBUN4_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPOINT.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(517, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 25)
        Me.Label2.TabIndex = 10016
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(295, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 561)
        Me.Label3.TabIndex = 10015
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTANKA_TTL
        '
        Me.lblTANKA_TTL.BackColor = System.Drawing.SystemColors.Control
        Me.lblTANKA_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA_TTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA_TTL.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA_TTL.Location = New System.Drawing.Point(295, 89)
        Me.lblTANKA_TTL.Name = "lblTANKA_TTL"
        Me.lblTANKA_TTL.Size = New System.Drawing.Size(103, 25)
        Me.lblTANKA_TTL.TabIndex = 10014
        Me.lblTANKA_TTL.Text = "ポイント"
        Me.lblTANKA_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHINMEI_TTL
        '
        Me.lblHINMEI_TTL.BackColor = System.Drawing.SystemColors.Control
        Me.lblHINMEI_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHINMEI_TTL.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI_TTL.ForeColor = System.Drawing.Color.Black
        Me.lblHINMEI_TTL.Location = New System.Drawing.Point(195, 89)
        Me.lblHINMEI_TTL.Name = "lblHINMEI_TTL"
        Me.lblHINMEI_TTL.Size = New System.Drawing.Size(101, 25)
        Me.lblHINMEI_TTL.TabIndex = 10013
        Me.lblHINMEI_TTL.Text = "区分"
        Me.lblHINMEI_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 25)
        Me.Label1.TabIndex = 10012
        Me.Label1.Text = "商品コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(126, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 561)
        Me.Label28.TabIndex = 10010
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkGray
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(397, 114)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1, 561)
        Me.Label30.TabIndex = 10011
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwPointMeisaiList
        '
        Me.lvwPointMeisaiList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwPointMeisaiList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvwPointMeisaiList.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwPointMeisaiList.FullRowSelect = True
        Me.lvwPointMeisaiList.GridLines = True
        Me.lvwPointMeisaiList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwPointMeisaiList.Location = New System.Drawing.Point(15, 113)
        Me.lvwPointMeisaiList.Name = "lvwPointMeisaiList"
        Me.lvwPointMeisaiList.Size = New System.Drawing.Size(523, 562)
        Me.lvwPointMeisaiList.TabIndex = 10009
        Me.lvwPointMeisaiList.UseCompatibleStateImageBehavior = False
        Me.lvwPointMeisaiList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 110
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "商品コード"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "商品名称"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 122
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(950, 45)
        Me.Panel3.TabIndex = 10017
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(900, 2)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4015
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "ポイント照会"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAIIN
        '
        Me.lblKAIIN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKAIIN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAIIN.ForeColor = System.Drawing.Color.Black
        Me.lblKAIIN.Location = New System.Drawing.Point(666, 89)
        Me.lblKAIIN.Name = "lblKAIIN"
        Me.lblKAIIN.Size = New System.Drawing.Size(261, 30)
        Me.lblKAIIN.TabIndex = 10019
        Me.lblKAIIN.Text = "1000120000000000"
        Me.lblKAIIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(552, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 30)
        Me.Label4.TabIndex = 10018
        Me.Label4.Text = "会員コード"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKANA
        '
        Me.lblKANA.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKANA.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA.ForeColor = System.Drawing.Color.Black
        Me.lblKANA.Location = New System.Drawing.Point(666, 124)
        Me.lblKANA.Name = "lblKANA"
        Me.lblKANA.Size = New System.Drawing.Size(261, 24)
        Me.lblKANA.TabIndex = 10021
        Me.lblKANA.Text = "1000120000000000"
        Me.lblKANA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(552, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 70)
        Me.Label6.TabIndex = 10020
        Me.Label6.Text = "会員氏名"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME
        '
        Me.lblNAME.BackColor = System.Drawing.Color.Gainsboro
        Me.lblNAME.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME.ForeColor = System.Drawing.Color.Black
        Me.lblNAME.Location = New System.Drawing.Point(666, 150)
        Me.lblNAME.Name = "lblNAME"
        Me.lblNAME.Size = New System.Drawing.Size(261, 44)
        Me.lblNAME.TabIndex = 10022
        Me.lblNAME.Text = "1000120000000000"
        Me.lblNAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPOINT
        '
        Me.lblPOINT.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPOINT.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPOINT.ForeColor = System.Drawing.Color.Black
        Me.lblPOINT.Location = New System.Drawing.Point(666, 234)
        Me.lblPOINT.Name = "lblPOINT"
        Me.lblPOINT.Size = New System.Drawing.Size(261, 60)
        Me.lblPOINT.TabIndex = 10027
        Me.lblPOINT.Text = "10,000"
        Me.lblPOINT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(552, 234)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 60)
        Me.Label10.TabIndex = 10025
        Me.Label10.Text = "現在ポイント"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUPDDAT
        '
        Me.lblUPDDAT.BackColor = System.Drawing.Color.Gainsboro
        Me.lblUPDDAT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUPDDAT.ForeColor = System.Drawing.Color.Black
        Me.lblUPDDAT.Location = New System.Drawing.Point(666, 199)
        Me.lblUPDDAT.Name = "lblUPDDAT"
        Me.lblUPDDAT.Size = New System.Drawing.Size(261, 30)
        Me.lblUPDDAT.TabIndex = 10024
        Me.lblUPDDAT.Text = "2021/08/21"
        Me.lblUPDDAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(552, 199)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 30)
        Me.Label12.TabIndex = 10023
        Me.Label12.Text = "直近更新日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 708)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(948, 30)
        Me.StatusStrip1.TabIndex = 10028
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.BackColor = System.Drawing.SystemColors.Control
        Me.lblERRMSG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.DarkGray
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(195, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 561)
        Me.Label9.TabIndex = 10029
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(126, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 25)
        Me.Label13.TabIndex = 10030
        Me.Label13.Text = "ﾚｼｰﾄNo"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(15, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(181, 25)
        Me.Label14.TabIndex = 10031
        Me.Label14.Text = "ポイント更新履歴"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(551, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(181, 25)
        Me.Label15.TabIndex = 10032
        Me.Label15.Text = "会員情報"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(88, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 28)
        Me.Label17.TabIndex = 10254
        Me.Label17.Text = "強制加算"
        '
        'picKUBUN3_ON
        '
        Me.picKUBUN3_ON.Image = CType(resources.GetObject("picKUBUN3_ON.Image"), System.Drawing.Image)
        Me.picKUBUN3_ON.Location = New System.Drawing.Point(63, 20)
        Me.picKUBUN3_ON.Name = "picKUBUN3_ON"
        Me.picKUBUN3_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN3_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN3_ON.TabIndex = 10253
        Me.picKUBUN3_ON.TabStop = False
        Me.picKUBUN3_ON.Visible = False
        Me.picKUBUN3_ON.WaitOnLoad = True
        '
        'picKUBUN3_OFF
        '
        Me.picKUBUN3_OFF.Image = CType(resources.GetObject("picKUBUN3_OFF.Image"), System.Drawing.Image)
        Me.picKUBUN3_OFF.Location = New System.Drawing.Point(53, 20)
        Me.picKUBUN3_OFF.Name = "picKUBUN3_OFF"
        Me.picKUBUN3_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN3_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN3_OFF.TabIndex = 10252
        Me.picKUBUN3_OFF.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(240, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 28)
        Me.Label18.TabIndex = 10260
        Me.Label18.Text = "強制減算"
        '
        'picKUBUN4_ON
        '
        Me.picKUBUN4_ON.Image = CType(resources.GetObject("picKUBUN4_ON.Image"), System.Drawing.Image)
        Me.picKUBUN4_ON.Location = New System.Drawing.Point(215, 20)
        Me.picKUBUN4_ON.Name = "picKUBUN4_ON"
        Me.picKUBUN4_ON.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN4_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN4_ON.TabIndex = 10259
        Me.picKUBUN4_ON.TabStop = False
        Me.picKUBUN4_ON.Visible = False
        Me.picKUBUN4_ON.WaitOnLoad = True
        '
        'picKUBUN4_OFF
        '
        Me.picKUBUN4_OFF.Image = CType(resources.GetObject("picKUBUN4_OFF.Image"), System.Drawing.Image)
        Me.picKUBUN4_OFF.Location = New System.Drawing.Point(205, 20)
        Me.picKUBUN4_OFF.Name = "picKUBUN4_OFF"
        Me.picKUBUN4_OFF.Size = New System.Drawing.Size(30, 30)
        Me.picKUBUN4_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKUBUN4_OFF.TabIndex = 10258
        Me.picKUBUN4_OFF.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(116, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(261, 60)
        Me.Label20.TabIndex = 10262
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(2, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 60)
        Me.Label21.TabIndex = 10261
        Me.Label21.Text = "加減ポイント"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(670, 620)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10264
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnUPDATE
        '
        Me.btnUPDATE.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDATE.Image = CType(resources.GetObject("btnUPDATE.Image"), System.Drawing.Image)
        Me.btnUPDATE.Location = New System.Drawing.Point(805, 620)
        Me.btnUPDATE.Name = "btnUPDATE"
        Me.btnUPDATE.Size = New System.Drawing.Size(120, 70)
        Me.btnUPDATE.TabIndex = 10263
        Me.btnUPDATE.UseVisualStyleBackColor = False
        '
        'txtPOINT
        '
        Me.txtPOINT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPOINT.Font = New System.Drawing.Font("メイリオ", 27.75!)
        Me.txtPOINT.Location = New System.Drawing.Point(124, 9)
        Me.txtPOINT.Name = "txtPOINT"
        Me.txtPOINT.Size = New System.Drawing.Size(242, 56)
        Me.txtPOINT.TabIndex = 10265
        Me.txtPOINT.Text = "10,000"
        Me.txtPOINT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRIYU
        '
        Me.txtRIYU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRIYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRIYU.Location = New System.Drawing.Point(116, 70)
        Me.txtRIYU.Name = "txtRIYU"
        Me.txtRIYU.Size = New System.Drawing.Size(261, 31)
        Me.txtRIYU.TabIndex = 10268
        Me.txtRIYU.Text = "10,000"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.Label23.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(2, 70)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(108, 25)
        Me.Label23.TabIndex = 10266
        Me.Label23.Text = "加減理由"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(397, 89)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 25)
        Me.Label22.TabIndex = 10269
        Me.Label22.Text = "加減理由"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkGray
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(518, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1, 561)
        Me.Label24.TabIndex = 10270
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPOINT
        '
        Me.pnlPOINT.Controls.Add(Me.txtRIYU)
        Me.pnlPOINT.Controls.Add(Me.Label23)
        Me.pnlPOINT.Controls.Add(Me.txtPOINT)
        Me.pnlPOINT.Controls.Add(Me.Label20)
        Me.pnlPOINT.Controls.Add(Me.Label21)
        Me.pnlPOINT.Location = New System.Drawing.Point(550, 391)
        Me.pnlPOINT.Name = "pnlPOINT"
        Me.pnlPOINT.Size = New System.Drawing.Size(380, 103)
        Me.pnlPOINT.TabIndex = 10271
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.picKUBUN4_ON)
        Me.Panel1.Controls.Add(Me.picKUBUN4_OFF)
        Me.Panel1.Controls.Add(Me.picKUBUN3_ON)
        Me.Panel1.Controls.Add(Me.picKUBUN3_OFF)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Location = New System.Drawing.Point(552, 309)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 73)
        Me.Panel1.TabIndex = 10272
        '
        'frm18ポイント照会
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(948, 738)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlPOINT)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnUPDATE)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblPOINT)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblUPDDAT)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblNAME)
        Me.Controls.Add(Me.lblKANA)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblKAIIN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTANKA_TTL)
        Me.Controls.Add(Me.lblHINMEI_TTL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lvwPointMeisaiList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm18ポイント照会"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picKUBUN3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN4_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKUBUN4_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPOINT.ResumeLayout(False)
        Me.pnlPOINT.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTANKA_TTL As System.Windows.Forms.Label
    Friend WithEvents lblHINMEI_TTL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lvwPointMeisaiList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblKAIIN As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblKANA As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNAME As System.Windows.Forms.Label
    Friend WithEvents lblPOINT As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblUPDDAT As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picKUBUN3_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKUBUN3_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents picKUBUN4_ON As System.Windows.Forms.PictureBox
    Friend WithEvents picKUBUN4_OFF As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnUPDATE As System.Windows.Forms.Button
    Friend WithEvents txtPOINT As System.Windows.Forms.TextBox
    Friend WithEvents txtRIYU As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlPOINT As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
