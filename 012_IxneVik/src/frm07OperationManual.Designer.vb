<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm07OperationManual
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm07OperationManual))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picREFRESH = New System.Windows.Forms.PictureBox()
        Me.picTOIAWASE = New System.Windows.Forms.PictureBox()
        Me.picBACK = New System.Windows.Forms.PictureBox()
        Me.picEND = New System.Windows.Forms.PictureBox()
        Me.lblKUBUN = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlKOSIN = New System.Windows.Forms.Panel()
        Me.chkDAIGAE = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblSEIKYU3 = New System.Windows.Forms.Label()
        Me.lblSEIKYU2 = New System.Windows.Forms.Label()
        Me.lblSEIKYU1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.pnlNYUKIN = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblKIGEN = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblRYOSYU = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblSUPORT = New System.Windows.Forms.Label()
        Me.lblTELNO = New System.Windows.Forms.Label()
        Me.lblNAME2 = New System.Windows.Forms.Label()
        Me.lblNAME1 = New System.Windows.Forms.Label()
        Me.lblNAME3 = New System.Windows.Forms.Label()
        Me.lblNAME4 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.picREFRESH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTOIAWASE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBACK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEND, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlKOSIN.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNYUKIN.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 24)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picREFRESH)
        Me.Panel3.Controls.Add(Me.picTOIAWASE)
        Me.Panel3.Controls.Add(Me.picBACK)
        Me.Panel3.Controls.Add(Me.picEND)
        Me.Panel3.Controls.Add(Me.lblKUBUN)
        Me.Panel3.Location = New System.Drawing.Point(-1, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1366, 50)
        Me.Panel3.TabIndex = 10217
        '
        'picREFRESH
        '
        Me.picREFRESH.Image = CType(resources.GetObject("picREFRESH.Image"), System.Drawing.Image)
        Me.picREFRESH.Location = New System.Drawing.Point(1224, 4)
        Me.picREFRESH.Name = "picREFRESH"
        Me.picREFRESH.Size = New System.Drawing.Size(57, 40)
        Me.picREFRESH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picREFRESH.TabIndex = 4
        Me.picREFRESH.TabStop = False
        '
        'picTOIAWASE
        '
        Me.picTOIAWASE.Image = CType(resources.GetObject("picTOIAWASE.Image"), System.Drawing.Image)
        Me.picTOIAWASE.Location = New System.Drawing.Point(1038, 5)
        Me.picTOIAWASE.Name = "picTOIAWASE"
        Me.picTOIAWASE.Size = New System.Drawing.Size(57, 40)
        Me.picTOIAWASE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTOIAWASE.TabIndex = 3
        Me.picTOIAWASE.TabStop = False
        '
        'picBACK
        '
        Me.picBACK.Image = CType(resources.GetObject("picBACK.Image"), System.Drawing.Image)
        Me.picBACK.Location = New System.Drawing.Point(1161, 4)
        Me.picBACK.Name = "picBACK"
        Me.picBACK.Size = New System.Drawing.Size(57, 40)
        Me.picBACK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBACK.TabIndex = 2
        Me.picBACK.TabStop = False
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
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10217
        Me.PictureBox1.TabStop = False
        '
        'lblURL
        '
        Me.lblURL.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURL.Location = New System.Drawing.Point(25, 748)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(800, 15)
        Me.lblURL.TabIndex = 10222
        Me.lblURL.Text = "http://manual-host.example/help/"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlKOSIN)
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Controls.Add(Me.pnlNYUKIN)
        Me.Panel1.Location = New System.Drawing.Point(7, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1100, 682)
        Me.Panel1.TabIndex = 10223
        '
        'pnlKOSIN
        '
        Me.pnlKOSIN.BackColor = System.Drawing.Color.White
        Me.pnlKOSIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKOSIN.Controls.Add(Me.chkDAIGAE)
        Me.pnlKOSIN.Controls.Add(Me.Label21)
        Me.pnlKOSIN.Controls.Add(Me.Label20)
        Me.pnlKOSIN.Controls.Add(Me.Label13)
        Me.pnlKOSIN.Controls.Add(Me.Label18)
        Me.pnlKOSIN.Controls.Add(Me.Label17)
        Me.pnlKOSIN.Controls.Add(Me.Label16)
        Me.pnlKOSIN.Controls.Add(Me.Label15)
        Me.pnlKOSIN.Controls.Add(Me.Label14)
        Me.pnlKOSIN.Controls.Add(Me.lblSEIKYU3)
        Me.pnlKOSIN.Controls.Add(Me.lblSEIKYU2)
        Me.pnlKOSIN.Controls.Add(Me.lblSEIKYU1)
        Me.pnlKOSIN.Controls.Add(Me.Label10)
        Me.pnlKOSIN.Controls.Add(Me.Label9)
        Me.pnlKOSIN.Controls.Add(Me.Label8)
        Me.pnlKOSIN.Controls.Add(Me.Label7)
        Me.pnlKOSIN.Controls.Add(Me.Label6)
        Me.pnlKOSIN.Controls.Add(Me.PictureBox2)
        Me.pnlKOSIN.Controls.Add(Me.Label5)
        Me.pnlKOSIN.Controls.Add(Me.Label4)
        Me.pnlKOSIN.Controls.Add(Me.Label3)
        Me.pnlKOSIN.Controls.Add(Me.Label2)
        Me.pnlKOSIN.Controls.Add(Me.Label1)
        Me.pnlKOSIN.Location = New System.Drawing.Point(-1, -1)
        Me.pnlKOSIN.Name = "pnlKOSIN"
        Me.pnlKOSIN.Size = New System.Drawing.Size(858, 680)
        Me.pnlKOSIN.TabIndex = 10216
        Me.pnlKOSIN.Visible = False
        '
        'chkDAIGAE
        '
        Me.chkDAIGAE.AutoSize = True
        Me.chkDAIGAE.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkDAIGAE.Location = New System.Drawing.Point(729, 423)
        Me.chkDAIGAE.Name = "chkDAIGAE"
        Me.chkDAIGAE.Size = New System.Drawing.Size(77, 28)
        Me.chkDAIGAE.TabIndex = 25
        Me.chkDAIGAE.Text = "付ける"
        Me.chkDAIGAE.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(692, 401)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(154, 24)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "代替機貸出サービス"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(97, 486)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(663, 20)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "※ 機器が故障したとき、修理中に代替機の貸出しが必要な場合は代替機貸出サービスにチェックし" & _
    "てください。"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(97, 463)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(482, 20)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "※ １店舗で複数台使用の場合も上記金額になります。（×台数 にはなりません）"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(311, 578)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(312, 60)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "⑷ 電話及びリモート操作よる運用サポート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑸ データベース／電子ジャーナルのバックアップ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑹ ＯＮレジアップデート（機能追加、不具合対応）"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(78, 578)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(182, 60)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "⑴ レセコン NSIPS 連携機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑵ 会計システム連携機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑶ チェーン店マスタ共有機能"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(49, 646)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(570, 24)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "なお、その他の機能は、サポート契約が終了しても引き続きご利用頂けます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(49, 551)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(602, 24)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "サポート契約を行わない時は、以下のサポート及び機能が使用できなくなります。"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(48, 515)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(346, 30)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "サポート契約は必要なの？"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSEIKYU3
        '
        Me.lblSEIKYU3.AutoSize = True
        Me.lblSEIKYU3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEIKYU3.ForeColor = System.Drawing.Color.Blue
        Me.lblSEIKYU3.Location = New System.Drawing.Point(508, 435)
        Me.lblSEIKYU3.Name = "lblSEIKYU3"
        Me.lblSEIKYU3.Size = New System.Drawing.Size(170, 24)
        Me.lblSEIKYU3.TabIndex = 16
        Me.lblSEIKYU3.Text = "契約期間３年の請求書"
        '
        'lblSEIKYU2
        '
        Me.lblSEIKYU2.AutoSize = True
        Me.lblSEIKYU2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEIKYU2.ForeColor = System.Drawing.Color.Blue
        Me.lblSEIKYU2.Location = New System.Drawing.Point(508, 411)
        Me.lblSEIKYU2.Name = "lblSEIKYU2"
        Me.lblSEIKYU2.Size = New System.Drawing.Size(170, 24)
        Me.lblSEIKYU2.TabIndex = 15
        Me.lblSEIKYU2.Text = "契約期間２年の請求書"
        '
        'lblSEIKYU1
        '
        Me.lblSEIKYU1.AutoSize = True
        Me.lblSEIKYU1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSEIKYU1.ForeColor = System.Drawing.Color.Blue
        Me.lblSEIKYU1.Location = New System.Drawing.Point(508, 387)
        Me.lblSEIKYU1.Name = "lblSEIKYU1"
        Me.lblSEIKYU1.Size = New System.Drawing.Size(170, 24)
        Me.lblSEIKYU1.TabIndex = 14
        Me.lblSEIKYU1.Text = "契約期間１年の請求書"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(49, 364)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(730, 96)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "サポート料金は以下になります。　請求書を印刷して頂き、指定の銀行口座に振り込んでください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　契約期間１年　　月額1,000円×12ヶ月＝1" & _
    "2,000円" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　契約期間２年　　月額1,000円×24ヶ月＝2" & _
    "4,000円" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　契約期間３年　　月額1,000円×36ヶ月＝3" & _
    "6,000円"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(48, 329)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(346, 30)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "サポート料金とお支払方法"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(48, 238)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(346, 30)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "サポート契約の契約期間"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(48, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(734, 48)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "サポート契約期間は1年単位で、その後も1年毎に更新されます。　また、一旦お申し込みいただいた" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "サポート契約のご注文は取消し不能で" & _
    "あるため、途中解約やそれに伴う返金はお受けできません。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(121, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 40)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "サポート契約の終了日はお知らせ掲示板の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "件名に記載しています。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(406, 157)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(400, 73)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(666, 24)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "サポート契約を更新して頂き、引き続きＯＮレジをご利用くださるようお願いいたします。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(346, 24)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "まもなくＯＮレジサポート契約の終了日です。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(655, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "いつもＯＮレジをご利用頂きありがとうございます。 合同会社ミナトシステムです。"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(24, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(812, 48)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ＯＮレジサポート契約更新のご案内"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(22, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(816, 52)
        Me.Label1.TabIndex = 3
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(1350, 680)
        Me.WebBrowser1.TabIndex = 10215
        '
        'pnlNYUKIN
        '
        Me.pnlNYUKIN.BackColor = System.Drawing.Color.White
        Me.pnlNYUKIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNYUKIN.Controls.Add(Me.Label19)
        Me.pnlNYUKIN.Controls.Add(Me.lblKIGEN)
        Me.pnlNYUKIN.Controls.Add(Me.Label12)
        Me.pnlNYUKIN.Controls.Add(Me.Label11)
        Me.pnlNYUKIN.Controls.Add(Me.lblRYOSYU)
        Me.pnlNYUKIN.Controls.Add(Me.Label24)
        Me.pnlNYUKIN.Controls.Add(Me.Label25)
        Me.pnlNYUKIN.Controls.Add(Me.Label26)
        Me.pnlNYUKIN.Controls.Add(Me.Label27)
        Me.pnlNYUKIN.Controls.Add(Me.Label30)
        Me.pnlNYUKIN.Controls.Add(Me.Label31)
        Me.pnlNYUKIN.Controls.Add(Me.Label32)
        Me.pnlNYUKIN.Controls.Add(Me.Label33)
        Me.pnlNYUKIN.Location = New System.Drawing.Point(-1, 180)
        Me.pnlNYUKIN.Name = "pnlNYUKIN"
        Me.pnlNYUKIN.Size = New System.Drawing.Size(705, 491)
        Me.pnlNYUKIN.TabIndex = 10217
        Me.pnlNYUKIN.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(347, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 24)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "まで有効です。"
        '
        'lblKIGEN
        '
        Me.lblKIGEN.AutoSize = True
        Me.lblKIGEN.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIGEN.Location = New System.Drawing.Point(233, 207)
        Me.lblKIGEN.Name = "lblKIGEN"
        Me.lblKIGEN.Size = New System.Drawing.Size(104, 24)
        Me.lblKIGEN.TabIndex = 17
        Me.lblKIGEN.Text = "9999/99/99"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(48, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(170, 24)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "現在のサポート契約は"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(48, 278)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(778, 24)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "次回も更新時期になりましたら、サポート契約終了日の３０日前からお知らせ掲示板にてお知らせし" & _
    "ます。"
        '
        'lblRYOSYU
        '
        Me.lblRYOSYU.AutoSize = True
        Me.lblRYOSYU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRYOSYU.ForeColor = System.Drawing.Color.Blue
        Me.lblRYOSYU.Location = New System.Drawing.Point(94, 451)
        Me.lblRYOSYU.Name = "lblRYOSYU"
        Me.lblRYOSYU.Size = New System.Drawing.Size(106, 24)
        Me.lblRYOSYU.TabIndex = 14
        Me.lblRYOSYU.Text = "領収書の発行"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(49, 389)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(474, 48)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "領収書の発行は下の「領収書の発行」をクリックしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "領収書は１度だけ印刷できます。"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(48, 349)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(346, 30)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "領収書の発行"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(48, 166)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(346, 30)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "ＯＮレジサポート契約の有効期限"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(48, 253)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(590, 24)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "サポート契約期間は1年単位で、その後も1年毎に更新して頂く必要があります。"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(48, 124)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(346, 24)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "ＯＮレジサポート契約の入金を確認しました。"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(48, 92)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(655, 24)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "いつもＯＮレジをご利用頂きありがとうございます。 合同会社ミナトシステムです。"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.Label32.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(24, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(812, 48)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "ＯＮレジサポート契約を更新しました"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(22, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(816, 52)
        Me.Label33.TabIndex = 3
        '
        'lblSUPORT
        '
        Me.lblSUPORT.BackColor = System.Drawing.Color.White
        Me.lblSUPORT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSUPORT.ForeColor = System.Drawing.Color.Black
        Me.lblSUPORT.Location = New System.Drawing.Point(1122, 66)
        Me.lblSUPORT.Name = "lblSUPORT"
        Me.lblSUPORT.Size = New System.Drawing.Size(218, 24)
        Me.lblSUPORT.TabIndex = 10224
        Me.lblSUPORT.Text = "KPOSのお問合せ窓口"
        Me.lblSUPORT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTELNO
        '
        Me.lblTELNO.AutoSize = True
        Me.lblTELNO.BackColor = System.Drawing.Color.Transparent
        Me.lblTELNO.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTELNO.ForeColor = System.Drawing.Color.Black
        Me.lblTELNO.Location = New System.Drawing.Point(1133, 172)
        Me.lblTELNO.Name = "lblTELNO"
        Me.lblTELNO.Size = New System.Drawing.Size(188, 31)
        Me.lblTELNO.TabIndex = 10225
        Me.lblTELNO.Text = "070-0000-1234"
        Me.lblTELNO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME2
        '
        Me.lblNAME2.AutoSize = True
        Me.lblNAME2.BackColor = System.Drawing.Color.Transparent
        Me.lblNAME2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME2.ForeColor = System.Drawing.Color.Black
        Me.lblNAME2.Location = New System.Drawing.Point(1126, 121)
        Me.lblNAME2.Name = "lblNAME2"
        Me.lblNAME2.Size = New System.Drawing.Size(145, 23)
        Me.lblNAME2.TabIndex = 10226
        Me.lblNAME2.Text = "ＣＲＮサポート窓口"
        Me.lblNAME2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME1
        '
        Me.lblNAME1.AutoSize = True
        Me.lblNAME1.BackColor = System.Drawing.Color.Transparent
        Me.lblNAME1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME1.ForeColor = System.Drawing.Color.Black
        Me.lblNAME1.Location = New System.Drawing.Point(1126, 100)
        Me.lblNAME1.Name = "lblNAME1"
        Me.lblNAME1.Size = New System.Drawing.Size(165, 23)
        Me.lblNAME1.TabIndex = 10227
        Me.lblNAME1.Text = "株式会社 ヒカリメディカル"
        Me.lblNAME1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME3
        '
        Me.lblNAME3.AutoSize = True
        Me.lblNAME3.BackColor = System.Drawing.Color.Transparent
        Me.lblNAME3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME3.ForeColor = System.Drawing.Color.Black
        Me.lblNAME3.Location = New System.Drawing.Point(1126, 146)
        Me.lblNAME3.Name = "lblNAME3"
        Me.lblNAME3.Size = New System.Drawing.Size(212, 20)
        Me.lblNAME3.TabIndex = 10228
        Me.lblNAME3.Text = "サポート時間　平日9:00～18:00"
        Me.lblNAME3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNAME4
        '
        Me.lblNAME4.BackColor = System.Drawing.Color.Transparent
        Me.lblNAME4.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNAME4.ForeColor = System.Drawing.Color.Black
        Me.lblNAME4.Location = New System.Drawing.Point(1126, 209)
        Me.lblNAME4.Name = "lblNAME4"
        Me.lblNAME4.Size = New System.Drawing.Size(226, 91)
        Me.lblNAME4.TabIndex = 10229
        Me.lblNAME4.Text = "音声案内に従い「２」を選択してください"
        '
        'frm07OperationManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNAME4)
        Me.Controls.Add(Me.lblNAME3)
        Me.Controls.Add(Me.lblNAME1)
        Me.Controls.Add(Me.lblNAME2)
        Me.Controls.Add(Me.lblTELNO)
        Me.Controls.Add(Me.lblSUPORT)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm07OperationManual"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picREFRESH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTOIAWASE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBACK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEND, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlKOSIN.ResumeLayout(False)
        Me.pnlKOSIN.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNYUKIN.ResumeLayout(False)
        Me.pnlNYUKIN.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblKUBUN As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents picEND As PictureBox
    Friend WithEvents picBACK As PictureBox
    Friend WithEvents picTOIAWASE As PictureBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents pnlKOSIN As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblSEIKYU1 As Label
    Friend WithEvents lblSEIKYU3 As Label
    Friend WithEvents lblSEIKYU2 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents pnlNYUKIN As Panel
    Friend WithEvents lblRYOSYU As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents lblKIGEN As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents picREFRESH As PictureBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents chkDAIGAE As CheckBox
    Friend WithEvents lblSUPORT As Label
    Friend WithEvents lblTELNO As Label
    Friend WithEvents lblNAME2 As Label
    Friend WithEvents lblNAME1 As Label
    Friend WithEvents lblNAME3 As Label
    Friend WithEvents lblNAME4 As Label
End Class
