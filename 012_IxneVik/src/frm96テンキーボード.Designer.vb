<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm96テンキーボード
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
        Me.btnTENKEY1 = New System.Windows.Forms.Button()
        Me.btnTENKEY2 = New System.Windows.Forms.Button()
        Me.btnTENKEY6 = New System.Windows.Forms.Button()
        Me.btnTENKEY4 = New System.Windows.Forms.Button()
        Me.btnTENKEY9 = New System.Windows.Forms.Button()
        Me.btnTENKEY5 = New System.Windows.Forms.Button()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.btnTENKEY8 = New System.Windows.Forms.Button()
        Me.btnTENKEY3 = New System.Windows.Forms.Button()
        Me.btnTENKEY7 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnTENKEY0 = New System.Windows.Forms.Button()
        Me.btnENTER = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnCLEAR = New System.Windows.Forms.Button()
        Me.btnFOCUS = New System.Windows.Forms.Button()
        Me.btnMANKEN = New System.Windows.Forms.Button()
        Me.lblINPUT_GUIDE = New System.Windows.Forms.Label()
        Me.lblCOMMNT = New System.Windows.Forms.Label()
        Me.lblERRMSG = New System.Windows.Forms.Label()
        Me.pnlDENTAKU = New System.Windows.Forms.Panel()
        Me.btnCAL2 = New System.Windows.Forms.Button()
        Me.btnPARSENT = New System.Windows.Forms.Button()
        Me.btnFUGOU = New System.Windows.Forms.Button()
        Me.btnCAL4 = New System.Windows.Forms.Button()
        Me.btnCAL1 = New System.Windows.Forms.Button()
        Me.btnCAL3 = New System.Windows.Forms.Button()
        Me.btnSENKEN = New System.Windows.Forms.Button()
        Me.pnlDENTAKU.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTENKEY1
        '
        Me.btnTENKEY1.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY1.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY1.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY1.Location = New System.Drawing.Point(7, 274)
        Me.btnTENKEY1.Name = "btnTENKEY1"
        Me.btnTENKEY1.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY1.TabIndex = 3849
        Me.btnTENKEY1.Text = "1"
        Me.btnTENKEY1.UseVisualStyleBackColor = False
        '
        'btnTENKEY2
        '
        Me.btnTENKEY2.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY2.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY2.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY2.Location = New System.Drawing.Point(126, 274)
        Me.btnTENKEY2.Name = "btnTENKEY2"
        Me.btnTENKEY2.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY2.TabIndex = 3848
        Me.btnTENKEY2.Text = "2"
        Me.btnTENKEY2.UseVisualStyleBackColor = False
        '
        'btnTENKEY6
        '
        Me.btnTENKEY6.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY6.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY6.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY6.Location = New System.Drawing.Point(245, 201)
        Me.btnTENKEY6.Name = "btnTENKEY6"
        Me.btnTENKEY6.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY6.TabIndex = 3847
        Me.btnTENKEY6.Text = "6"
        Me.btnTENKEY6.UseVisualStyleBackColor = False
        '
        'btnTENKEY4
        '
        Me.btnTENKEY4.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY4.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY4.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY4.Location = New System.Drawing.Point(7, 201)
        Me.btnTENKEY4.Name = "btnTENKEY4"
        Me.btnTENKEY4.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY4.TabIndex = 3846
        Me.btnTENKEY4.Text = "4"
        Me.btnTENKEY4.UseVisualStyleBackColor = False
        '
        'btnTENKEY9
        '
        Me.btnTENKEY9.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY9.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY9.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY9.Location = New System.Drawing.Point(245, 129)
        Me.btnTENKEY9.Name = "btnTENKEY9"
        Me.btnTENKEY9.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY9.TabIndex = 3845
        Me.btnTENKEY9.Text = "9"
        Me.btnTENKEY9.UseVisualStyleBackColor = False
        '
        'btnTENKEY5
        '
        Me.btnTENKEY5.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY5.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY5.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY5.Location = New System.Drawing.Point(126, 201)
        Me.btnTENKEY5.Name = "btnTENKEY5"
        Me.btnTENKEY5.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY5.TabIndex = 3844
        Me.btnTENKEY5.Text = "5"
        Me.btnTENKEY5.UseVisualStyleBackColor = False
        '
        'txtINDATA
        '
        Me.txtINDATA.BackColor = System.Drawing.Color.Black
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.ForeColor = System.Drawing.Color.LightGreen
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(8, 63)
        Me.txtINDATA.MaxLength = 15
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(348, 48)
        Me.txtINDATA.TabIndex = 1
        Me.txtINDATA.Text = "12345678901234"
        Me.txtINDATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnTENKEY8
        '
        Me.btnTENKEY8.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY8.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY8.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY8.Location = New System.Drawing.Point(126, 129)
        Me.btnTENKEY8.Name = "btnTENKEY8"
        Me.btnTENKEY8.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY8.TabIndex = 36
        Me.btnTENKEY8.Text = "8"
        Me.btnTENKEY8.UseVisualStyleBackColor = False
        '
        'btnTENKEY3
        '
        Me.btnTENKEY3.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY3.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY3.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY3.Location = New System.Drawing.Point(245, 274)
        Me.btnTENKEY3.Name = "btnTENKEY3"
        Me.btnTENKEY3.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY3.TabIndex = 31
        Me.btnTENKEY3.Text = "3"
        Me.btnTENKEY3.UseVisualStyleBackColor = False
        '
        'btnTENKEY7
        '
        Me.btnTENKEY7.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY7.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY7.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY7.Location = New System.Drawing.Point(7, 129)
        Me.btnTENKEY7.Name = "btnTENKEY7"
        Me.btnTENKEY7.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY7.TabIndex = 28
        Me.btnTENKEY7.Text = "7"
        Me.btnTENKEY7.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(8, 51)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(352, 70)
        Me.Label21.TabIndex = 3832
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTENKEY0
        '
        Me.btnTENKEY0.BackColor = System.Drawing.Color.SkyBlue
        Me.btnTENKEY0.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTENKEY0.ForeColor = System.Drawing.Color.Black
        Me.btnTENKEY0.Location = New System.Drawing.Point(7, 347)
        Me.btnTENKEY0.Name = "btnTENKEY0"
        Me.btnTENKEY0.Size = New System.Drawing.Size(118, 72)
        Me.btnTENKEY0.TabIndex = 3852
        Me.btnTENKEY0.Text = "0"
        Me.btnTENKEY0.UseVisualStyleBackColor = False
        '
        'btnENTER
        '
        Me.btnENTER.BackColor = System.Drawing.Color.Silver
        Me.btnENTER.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnENTER.ForeColor = System.Drawing.Color.Black
        Me.btnENTER.Location = New System.Drawing.Point(245, 347)
        Me.btnENTER.Name = "btnENTER"
        Me.btnENTER.Size = New System.Drawing.Size(118, 145)
        Me.btnENTER.TabIndex = 3850
        Me.btnENTER.Text = "Enter"
        Me.btnENTER.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Silver
        Me.btnCANCEL.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.Color.Black
        Me.btnCANCEL.Location = New System.Drawing.Point(7, 420)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(118, 72)
        Me.btnCANCEL.TabIndex = 3854
        Me.btnCANCEL.Text = "戻る"
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnCLEAR
        '
        Me.btnCLEAR.BackColor = System.Drawing.Color.Silver
        Me.btnCLEAR.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR.ForeColor = System.Drawing.Color.Black
        Me.btnCLEAR.Location = New System.Drawing.Point(126, 420)
        Me.btnCLEAR.Name = "btnCLEAR"
        Me.btnCLEAR.Size = New System.Drawing.Size(118, 72)
        Me.btnCLEAR.TabIndex = 3855
        Me.btnCLEAR.Text = "入力値" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全クリア"
        Me.btnCLEAR.UseVisualStyleBackColor = False
        '
        'btnFOCUS
        '
        Me.btnFOCUS.BackColor = System.Drawing.Color.DarkGray
        Me.btnFOCUS.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFOCUS.ForeColor = System.Drawing.Color.Black
        Me.btnFOCUS.Location = New System.Drawing.Point(274, 727)
        Me.btnFOCUS.Name = "btnFOCUS"
        Me.btnFOCUS.Size = New System.Drawing.Size(89, 33)
        Me.btnFOCUS.TabIndex = 3856
        Me.btnFOCUS.Text = "btnFOCUS"
        Me.btnFOCUS.UseVisualStyleBackColor = False
        '
        'btnMANKEN
        '
        Me.btnMANKEN.BackColor = System.Drawing.Color.SkyBlue
        Me.btnMANKEN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMANKEN.ForeColor = System.Drawing.Color.Black
        Me.btnMANKEN.Location = New System.Drawing.Point(126, 347)
        Me.btnMANKEN.Name = "btnMANKEN"
        Me.btnMANKEN.Size = New System.Drawing.Size(118, 72)
        Me.btnMANKEN.TabIndex = 3857
        Me.btnMANKEN.UseVisualStyleBackColor = False
        '
        'lblINPUT_GUIDE
        '
        Me.lblINPUT_GUIDE.BackColor = System.Drawing.Color.Blue
        Me.lblINPUT_GUIDE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblINPUT_GUIDE.ForeColor = System.Drawing.Color.White
        Me.lblINPUT_GUIDE.Location = New System.Drawing.Point(0, 0)
        Me.lblINPUT_GUIDE.Name = "lblINPUT_GUIDE"
        Me.lblINPUT_GUIDE.Size = New System.Drawing.Size(373, 45)
        Me.lblINPUT_GUIDE.TabIndex = 4178
        Me.lblINPUT_GUIDE.Text = "MSG"
        Me.lblINPUT_GUIDE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCOMMNT
        '
        Me.lblCOMMNT.BackColor = System.Drawing.Color.AliceBlue
        Me.lblCOMMNT.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOMMNT.ForeColor = System.Drawing.Color.Black
        Me.lblCOMMNT.Location = New System.Drawing.Point(8, 505)
        Me.lblCOMMNT.Name = "lblCOMMNT"
        Me.lblCOMMNT.Size = New System.Drawing.Size(355, 120)
        Me.lblCOMMNT.TabIndex = 4179
        Me.lblCOMMNT.Text = "月と日を連続した数字で入力してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "日は必ず２桁で入力してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【例】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　3月1日" & _
    " → 301　10月15日 → 1015　"
        Me.lblCOMMNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblERRMSG
        '
        Me.lblERRMSG.BackColor = System.Drawing.Color.Red
        Me.lblERRMSG.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.White
        Me.lblERRMSG.Location = New System.Drawing.Point(8, 637)
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(355, 29)
        Me.lblERRMSG.TabIndex = 4180
        Me.lblERRMSG.Text = "ERROR MESSAGE"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDENTAKU
        '
        Me.pnlDENTAKU.Controls.Add(Me.btnCAL2)
        Me.pnlDENTAKU.Controls.Add(Me.btnPARSENT)
        Me.pnlDENTAKU.Controls.Add(Me.btnFUGOU)
        Me.pnlDENTAKU.Controls.Add(Me.btnCAL4)
        Me.pnlDENTAKU.Controls.Add(Me.btnCAL1)
        Me.pnlDENTAKU.Controls.Add(Me.btnCAL3)
        Me.pnlDENTAKU.Location = New System.Drawing.Point(8, 674)
        Me.pnlDENTAKU.Name = "pnlDENTAKU"
        Me.pnlDENTAKU.Size = New System.Drawing.Size(355, 146)
        Me.pnlDENTAKU.TabIndex = 4181
        Me.pnlDENTAKU.Visible = False
        '
        'btnCAL2
        '
        Me.btnCAL2.BackColor = System.Drawing.Color.OrangeRed
        Me.btnCAL2.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCAL2.ForeColor = System.Drawing.Color.Black
        Me.btnCAL2.Location = New System.Drawing.Point(237, 72)
        Me.btnCAL2.Name = "btnCAL2"
        Me.btnCAL2.Size = New System.Drawing.Size(118, 72)
        Me.btnCAL2.TabIndex = 3861
        Me.btnCAL2.Text = "-"
        Me.btnCAL2.UseVisualStyleBackColor = False
        '
        'btnPARSENT
        '
        Me.btnPARSENT.BackColor = System.Drawing.Color.Silver
        Me.btnPARSENT.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPARSENT.ForeColor = System.Drawing.Color.Black
        Me.btnPARSENT.Location = New System.Drawing.Point(118, 72)
        Me.btnPARSENT.Name = "btnPARSENT"
        Me.btnPARSENT.Size = New System.Drawing.Size(118, 72)
        Me.btnPARSENT.TabIndex = 3860
        Me.btnPARSENT.Text = "%"
        Me.btnPARSENT.UseVisualStyleBackColor = False
        '
        'btnFUGOU
        '
        Me.btnFUGOU.BackColor = System.Drawing.Color.Silver
        Me.btnFUGOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFUGOU.ForeColor = System.Drawing.Color.Black
        Me.btnFUGOU.Location = New System.Drawing.Point(-1, 72)
        Me.btnFUGOU.Name = "btnFUGOU"
        Me.btnFUGOU.Size = New System.Drawing.Size(118, 72)
        Me.btnFUGOU.TabIndex = 3859
        Me.btnFUGOU.Text = "+/-"
        Me.btnFUGOU.UseVisualStyleBackColor = False
        '
        'btnCAL4
        '
        Me.btnCAL4.BackColor = System.Drawing.Color.OrangeRed
        Me.btnCAL4.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCAL4.ForeColor = System.Drawing.Color.Black
        Me.btnCAL4.Location = New System.Drawing.Point(-1, -1)
        Me.btnCAL4.Name = "btnCAL4"
        Me.btnCAL4.Size = New System.Drawing.Size(118, 72)
        Me.btnCAL4.TabIndex = 3858
        Me.btnCAL4.Text = "÷"
        Me.btnCAL4.UseVisualStyleBackColor = False
        '
        'btnCAL1
        '
        Me.btnCAL1.BackColor = System.Drawing.Color.OrangeRed
        Me.btnCAL1.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCAL1.ForeColor = System.Drawing.Color.Black
        Me.btnCAL1.Location = New System.Drawing.Point(237, -1)
        Me.btnCAL1.Name = "btnCAL1"
        Me.btnCAL1.Size = New System.Drawing.Size(118, 72)
        Me.btnCAL1.TabIndex = 3857
        Me.btnCAL1.Text = "+"
        Me.btnCAL1.UseVisualStyleBackColor = False
        '
        'btnCAL3
        '
        Me.btnCAL3.BackColor = System.Drawing.Color.OrangeRed
        Me.btnCAL3.Font = New System.Drawing.Font("メイリオ", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCAL3.ForeColor = System.Drawing.Color.Black
        Me.btnCAL3.Location = New System.Drawing.Point(118, -1)
        Me.btnCAL3.Name = "btnCAL3"
        Me.btnCAL3.Size = New System.Drawing.Size(118, 72)
        Me.btnCAL3.TabIndex = 3856
        Me.btnCAL3.Text = "×"
        Me.btnCAL3.UseVisualStyleBackColor = False
        '
        'btnSENKEN
        '
        Me.btnSENKEN.BackColor = System.Drawing.Color.SkyBlue
        Me.btnSENKEN.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSENKEN.ForeColor = System.Drawing.Color.Black
        Me.btnSENKEN.Location = New System.Drawing.Point(245, 347)
        Me.btnSENKEN.Name = "btnSENKEN"
        Me.btnSENKEN.Size = New System.Drawing.Size(118, 72)
        Me.btnSENKEN.TabIndex = 4182
        Me.btnSENKEN.UseVisualStyleBackColor = False
        Me.btnSENKEN.Visible = False
        '
        'frm96テンキーボード
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ClientSize = New System.Drawing.Size(371, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlDENTAKU)
        Me.Controls.Add(Me.lblERRMSG)
        Me.Controls.Add(Me.lblCOMMNT)
        Me.Controls.Add(Me.lblINPUT_GUIDE)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.btnCLEAR)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnTENKEY0)
        Me.Controls.Add(Me.btnENTER)
        Me.Controls.Add(Me.btnTENKEY1)
        Me.Controls.Add(Me.btnTENKEY2)
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.btnTENKEY6)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btnTENKEY4)
        Me.Controls.Add(Me.btnTENKEY7)
        Me.Controls.Add(Me.btnTENKEY9)
        Me.Controls.Add(Me.btnTENKEY3)
        Me.Controls.Add(Me.btnTENKEY5)
        Me.Controls.Add(Me.btnTENKEY8)
        Me.Controls.Add(Me.btnMANKEN)
        Me.Controls.Add(Me.btnSENKEN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm96テンキーボード"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlDENTAKU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTENKEY1 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY2 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY6 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY4 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY9 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY5 As System.Windows.Forms.Button
    Friend WithEvents txtINDATA As System.Windows.Forms.TextBox
    Friend WithEvents btnTENKEY8 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY3 As System.Windows.Forms.Button
    Friend WithEvents btnTENKEY7 As System.Windows.Forms.Button
    Public WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnTENKEY0 As System.Windows.Forms.Button
    Friend WithEvents btnENTER As System.Windows.Forms.Button
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnCLEAR As System.Windows.Forms.Button
    Friend WithEvents btnFOCUS As System.Windows.Forms.Button
    Friend WithEvents btnMANKEN As System.Windows.Forms.Button
    Friend WithEvents lblINPUT_GUIDE As System.Windows.Forms.Label
    Friend WithEvents lblCOMMNT As System.Windows.Forms.Label
    Friend WithEvents lblERRMSG As System.Windows.Forms.Label
    Friend WithEvents pnlDENTAKU As System.Windows.Forms.Panel
    Friend WithEvents btnCAL2 As System.Windows.Forms.Button
    Friend WithEvents btnPARSENT As System.Windows.Forms.Button
    Friend WithEvents btnFUGOU As System.Windows.Forms.Button
    Friend WithEvents btnCAL4 As System.Windows.Forms.Button
    Friend WithEvents btnCAL1 As System.Windows.Forms.Button
    Friend WithEvents btnCAL3 As System.Windows.Forms.Button
    Friend WithEvents btnSENKEN As Button
End Class
