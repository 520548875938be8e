Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    '注意:  以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm10売上登録))
        Me.btnKINOU24.Name = "btnKINOU24"
        Me.btnKINOU24.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU24.TabIndex = 3862
        Me.btnKINOU24.Text = "機能ボタン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "切替１→２"
        Me.btnKINOU24.UseVisualStyleBackColor = False
        '
        'btnKINOU19
        '
        Me.btnKINOU19.BackColor = System.Drawing.Color.Tomato
        Me.btnKINOU19.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU19.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU19.Location = New System.Drawing.Point(6, 224)
        Me.btnKINOU19.Name = "btnKINOU19"
        Me.btnKINOU19.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU19.TabIndex = 3861
        Me.btnKINOU19.Text = " 売掛患者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "検索"
        Me.btnKINOU19.UseVisualStyleBackColor = False
        '
        'btnKINOU20
        '
        Me.btnKINOU20.BackColor = System.Drawing.Color.RosyBrown
        Me.btnKINOU20.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU20.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU20.Location = New System.Drawing.Point(125, 224)
        Me.btnKINOU20.Name = "btnKINOU20"
        Me.btnKINOU20.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU20.TabIndex = 3860
        Me.btnKINOU20.Text = "ポイント" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "会員検索"
        Me.btnKINOU20.UseVisualStyleBackColor = False
        '
        'btnKINOU21
        '
        Me.btnKINOU21.BackColor = System.Drawing.Color.DarkGray
        Me.btnKINOU21.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU21.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU21.Location = New System.Drawing.Point(244, 224)
        Me.btnKINOU21.Name = "btnKINOU21"
        Me.btnKINOU21.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU21.TabIndex = 3859
        Me.btnKINOU21.Text = "患者購買" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "履歴検索"
        Me.btnKINOU21.UseVisualStyleBackColor = False
        '
        'btnKINOU16
        '
        Me.btnKINOU16.BackColor = System.Drawing.Color.LightGreen
        Me.btnKINOU16.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU16.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU16.Location = New System.Drawing.Point(6, 151)
        Me.btnKINOU16.Name = "btnKINOU16"
        Me.btnKINOU16.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU16.TabIndex = 3858
        Me.btnKINOU16.Text = " レシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再印刷"
        Me.btnKINOU16.UseVisualStyleBackColor = False
        '
        'btnKINOU17
        '
        Me.btnKINOU17.BackColor = System.Drawing.Color.LightGreen
        Me.btnKINOU17.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU17.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU17.Location = New System.Drawing.Point(125, 151)
        Me.btnKINOU17.Name = "btnKINOU17"
        Me.btnKINOU17.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU17.TabIndex = 3857
        Me.btnKINOU17.Text = " 領収書印刷"
        Me.btnKINOU17.UseVisualStyleBackColor = False
        '
        'btnKINOU18
        '
        Me.btnKINOU18.BackColor = System.Drawing.Color.DarkCyan
        Me.btnKINOU18.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU18.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU18.Location = New System.Drawing.Point(244, 151)
        Me.btnKINOU18.Name = "btnKINOU18"
        Me.btnKINOU18.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU18.TabIndex = 3856
        Me.btnKINOU18.Text = " 仮払金精算"
        Me.btnKINOU18.UseVisualStyleBackColor = False
        '
        'btnKINOU13
        '
        Me.btnKINOU13.BackColor = System.Drawing.Color.Peru
        Me.btnKINOU13.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU13.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU13.Location = New System.Drawing.Point(6, 78)
        Me.btnKINOU13.Name = "btnKINOU13"
        Me.btnKINOU13.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU13.TabIndex = 3855
        Me.btnKINOU13.Text = " レシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "取消"
        Me.btnKINOU13.UseVisualStyleBackColor = False
        '
        'btnKINOU14
        '
        Me.btnKINOU14.BackColor = System.Drawing.Color.IndianRed
        Me.btnKINOU14.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU14.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU14.Location = New System.Drawing.Point(125, 78)
        Me.btnKINOU14.Name = "btnKINOU14"
        Me.btnKINOU14.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU14.TabIndex = 3854
        Me.btnKINOU14.Text = " 返品・返金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（明細入力）"
        Me.btnKINOU14.UseVisualStyleBackColor = False
        '
        'btnKINOU15
        '
        Me.btnKINOU15.BackColor = System.Drawing.Color.IndianRed
        Me.btnKINOU15.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU15.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU15.Location = New System.Drawing.Point(244, 78)
        Me.btnKINOU15.Name = "btnKINOU15"
        Me.btnKINOU15.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU15.TabIndex = 3853
        Me.btnKINOU15.Text = " 返品・返金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（レシート）"
        Me.btnKINOU15.UseVisualStyleBackColor = False
        '
        'btnKINOU10
        '
        Me.btnKINOU10.BackColor = System.Drawing.Color.Khaki
        Me.btnKINOU10.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU10.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU10.Location = New System.Drawing.Point(6, 5)
        Me.btnKINOU10.Name = "btnKINOU10"
        Me.btnKINOU10.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU10.TabIndex = 3852
        Me.btnKINOU10.Text = " 入金"
        Me.btnKINOU10.UseVisualStyleBackColor = False
        '
        'btnKINOU11
        '
        Me.btnKINOU11.BackColor = System.Drawing.Color.Khaki
        Me.btnKINOU11.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU11.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU11.Location = New System.Drawing.Point(125, 5)
        Me.btnKINOU11.Name = "btnKINOU11"
        Me.btnKINOU11.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU11.TabIndex = 3851
        Me.btnKINOU11.Text = " 出金"
        Me.btnKINOU11.UseVisualStyleBackColor = False
        '
        'btnKINOU12
        '
        Me.btnKINOU12.BackColor = System.Drawing.Color.White
        Me.btnKINOU12.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU12.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU12.Image = CType(resources.GetObject("btnKINOU12.Image"), System.Drawing.Image)
        Me.btnKINOU12.Location = New System.Drawing.Point(244, 5)
        Me.btnKINOU12.Name = "btnKINOU12"
        Me.btnKINOU12.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU12.TabIndex = 3850
        Me.btnKINOU12.Text = "　　　電卓"
        Me.btnKINOU12.UseVisualStyleBackColor = False
        '
        'lblGOUKEI_H
        '
        Me.lblGOUKEI_H.BackColor = System.Drawing.Color.Navy
        Me.lblGOUKEI_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGOUKEI_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGOUKEI_H.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGOUKEI_H.ForeColor = System.Drawing.Color.White
        Me.lblGOUKEI_H.Location = New System.Drawing.Point(-1, 201)
        Me.lblGOUKEI_H.Name = "lblGOUKEI_H"
        Me.lblGOUKEI_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGOUKEI_H.Size = New System.Drawing.Size(237, 20)
        Me.lblGOUKEI_H.TabIndex = 4187
        Me.lblGOUKEI_H.Text = "合　計　金　額"
        Me.lblGOUKEI_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSYONEB_H2
        '
        Me.lblSYONEB_H2.BackColor = System.Drawing.Color.White
        Me.lblSYONEB_H2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYONEB_H2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSYONEB_H2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYONEB_H2.ForeColor = System.Drawing.Color.Black
        Me.lblSYONEB_H2.Location = New System.Drawing.Point(-1, 115)
        Me.lblSYONEB_H2.Name = "lblSYONEB_H2"
        Me.lblSYONEB_H2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSYONEB_H2.Size = New System.Drawing.Size(109, 22)
        Me.lblSYONEB_H2.TabIndex = 4209
        Me.lblSYONEB_H2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSYONEB_H1
        '
        Me.lblSYONEB_H1.BackColor = System.Drawing.Color.White
        Me.lblSYONEB_H1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYONEB_H1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSYONEB_H1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYONEB_H1.ForeColor = System.Drawing.Color.Black
        Me.lblSYONEB_H1.Location = New System.Drawing.Point(-1, 94)
        Me.lblSYONEB_H1.Name = "lblSYONEB_H1"
        Me.lblSYONEB_H1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSYONEB_H1.Size = New System.Drawing.Size(109, 22)
        Me.lblSYONEB_H1.TabIndex = 4208
        Me.lblSYONEB_H1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSYONEB2
        '
        Me.lblSYONEB2.BackColor = System.Drawing.Color.White
        Me.lblSYONEB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYONEB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSYONEB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYONEB2.ForeColor = System.Drawing.Color.Black
        Me.lblSYONEB2.Location = New System.Drawing.Point(106, 115)
        Me.lblSYONEB2.Name = "lblSYONEB2"
        Me.lblSYONEB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSYONEB2.Size = New System.Drawing.Size(129, 22)
        Me.lblSYONEB2.TabIndex = 4207
        Me.lblSYONEB2.Text = "0"
        Me.lblSYONEB2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSYONEB1
        '
        Me.lblSYONEB1.BackColor = System.Drawing.Color.White
        Me.lblSYONEB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYONEB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSYONEB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYONEB1.ForeColor = System.Drawing.Color.Black
        Me.lblSYONEB1.Location = New System.Drawing.Point(106, 94)
        Me.lblSYONEB1.Name = "lblSYONEB1"
        Me.lblSYONEB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSYONEB1.Size = New System.Drawing.Size(129, 22)
        Me.lblSYONEB1.TabIndex = 4206
        Me.lblSYONEB1.Text = "0"
        Me.lblSYONEB1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMODE
        '
        Me.lblMODE.BackColor = System.Drawing.Color.Navy
        Me.lblMODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMODE.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMODE.ForeColor = System.Drawing.Color.White
        Me.lblMODE.Location = New System.Drawing.Point(0, 0)
        Me.lblMODE.Name = "lblMODE"
        Me.lblMODE.Size = New System.Drawing.Size(272, 45)
        Me.lblMODE.TabIndex = 4184
        Me.lblMODE.Text = "売　上"
        Me.lblMODE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEADER7
        '
        Me.lblHEADER7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER7.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER7.Location = New System.Drawing.Point(597, 44)
        Me.lblHEADER7.Name = "lblHEADER7"
        Me.lblHEADER7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER7.Size = New System.Drawing.Size(163, 19)
        Me.lblHEADER7.TabIndex = 4198
        Me.lblHEADER7.Text = "そ　の　他"
        Me.lblHEADER7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEADER6
        '
        Me.lblHEADER6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER6.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER6.Location = New System.Drawing.Point(569, 44)
        Me.lblHEADER6.Name = "lblHEADER6"
        Me.lblHEADER6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER6.Size = New System.Drawing.Size(29, 19)
        Me.lblHEADER6.TabIndex = 4197
        Me.lblHEADER6.Text = "税"
        Me.lblHEADER6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEADER5
        '
        Me.lblHEADER5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER5.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER5.Location = New System.Drawing.Point(456, 44)
        Me.lblHEADER5.Name = "lblHEADER5"
        Me.lblHEADER5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER5.Size = New System.Drawing.Size(114, 19)
        Me.lblHEADER5.TabIndex = 4196
        Me.lblHEADER5.Text = "金　　額"
        Me.lblHEADER5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEAD3
        '
        Me.lblHEAD3.BackColor = System.Drawing.Color.White
        Me.lblHEAD3.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEAD3.ForeColor = System.Drawing.Color.Black
        Me.lblHEAD3.Location = New System.Drawing.Point(518, 2)
        Me.lblHEAD3.Name = "lblHEAD3"
        Me.lblHEAD3.Size = New System.Drawing.Size(237, 19)
        Me.lblHEAD3.TabIndex = 4188
        Me.lblHEAD3.Text = "XXXXXXXXX"
        Me.lblHEAD3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHEADER3
        '
        Me.lblHEADER3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER3.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER3.Location = New System.Drawing.Point(291, 44)
        Me.lblHEADER3.Name = "lblHEADER3"
        Me.lblHEADER3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER3.Size = New System.Drawing.Size(104, 19)
        Me.lblHEADER3.TabIndex = 4195
        Me.lblHEADER3.Text = "単価／値引"
        Me.lblHEADER3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEADER4
        '
        Me.lblHEADER4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER4.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER4.Location = New System.Drawing.Point(394, 44)
        Me.lblHEADER4.Name = "lblHEADER4"
        Me.lblHEADER4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER4.Size = New System.Drawing.Size(63, 19)
        Me.lblHEADER4.TabIndex = 4194
        Me.lblHEADER4.Text = "数　量"
        Me.lblHEADER4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKINOU1
        '
        Me.pnlKINOU1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlKINOU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU07)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU08)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU06)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU04)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU03)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU05)
        Me.pnlKINOU1.Controls.Add(Me.txtINDATA)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU02)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU09)
        Me.pnlKINOU1.Controls.Add(Me.btnKINOU01)
        Me.pnlKINOU1.Controls.Add(Me.Label21)
        Me.pnlKINOU1.Location = New System.Drawing.Point(995, 44)
        Me.pnlKINOU1.Name = "pnlKINOU1"
        Me.pnlKINOU1.Size = New System.Drawing.Size(369, 302)
        Me.pnlKINOU1.TabIndex = 4202
        '
        'btnKINOU07
        '
        Me.btnKINOU07.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnKINOU07.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU07.ForeColor = System.Drawing.Color.White
        Me.btnKINOU07.Location = New System.Drawing.Point(6, 223)
        Me.btnKINOU07.Name = "btnKINOU07"
        Me.btnKINOU07.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU07.TabIndex = 3849
        Me.btnKINOU07.Text = "トップ画面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に戻る"
        Me.btnKINOU07.UseVisualStyleBackColor = False
        '
        'btnKINOU08
        '
        Me.btnKINOU08.BackColor = System.Drawing.Color.RosyBrown
        Me.btnKINOU08.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU08.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU08.Location = New System.Drawing.Point(125, 223)
        Me.btnKINOU08.Name = "btnKINOU08"
        Me.btnKINOU08.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU08.TabIndex = 3848
        Me.btnKINOU08.Text = "操作取消" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（／）"
        Me.btnKINOU08.UseVisualStyleBackColor = False
        '
        'btnKINOU06
        '
        Me.btnKINOU06.BackColor = System.Drawing.Color.CadetBlue
        Me.btnKINOU06.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU06.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU06.Location = New System.Drawing.Point(244, 150)
        Me.btnKINOU06.Name = "btnKINOU06"
        Me.btnKINOU06.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU06.TabIndex = 3847
        Me.btnKINOU06.Text = "【 数量 】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "×"
        Me.btnKINOU06.UseVisualStyleBackColor = False
        '
        'btnKINOU04
        '
        Me.btnKINOU04.BackColor = System.Drawing.Color.LightGreen
        Me.btnKINOU04.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU04.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU04.Location = New System.Drawing.Point(6, 150)
        Me.btnKINOU04.Name = "btnKINOU04"
        Me.btnKINOU04.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU04.TabIndex = 3846
        Me.btnKINOU04.Text = "商品検索"
        Me.btnKINOU04.UseVisualStyleBackColor = False
        '
        'btnKINOU03
        '
        Me.btnKINOU03.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnKINOU03.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU03.ForeColor = System.Drawing.Color.White
        Me.btnKINOU03.Location = New System.Drawing.Point(244, 78)
        Me.btnKINOU03.Name = "btnKINOU03"
        Me.btnKINOU03.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU03.TabIndex = 3845
        Me.btnKINOU03.Text = "数字キー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示"
        Me.btnKINOU03.UseVisualStyleBackColor = False
        '
        'btnKINOU05
        '
        Me.btnKINOU05.BackColor = System.Drawing.Color.DarkCyan
        Me.btnKINOU05.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU05.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU05.Location = New System.Drawing.Point(125, 150)
        Me.btnKINOU05.Name = "btnKINOU05"
        Me.btnKINOU05.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU05.TabIndex = 3844
        Me.btnKINOU05.Text = "税区分変更"
        Me.btnKINOU05.UseVisualStyleBackColor = False
        '
        'btnKINOU02
        '
        Me.btnKINOU02.BackColor = System.Drawing.Color.Tomato
        Me.btnKINOU02.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU02.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU02.Location = New System.Drawing.Point(125, 78)
        Me.btnKINOU02.Name = "btnKINOU02"
        Me.btnKINOU02.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU02.TabIndex = 36
        Me.btnKINOU02.Text = "明細取消"
        Me.btnKINOU02.UseVisualStyleBackColor = False
        '
        'btnKINOU09
        '
        Me.btnKINOU09.BackColor = System.Drawing.Color.Gold
        Me.btnKINOU09.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU09.ForeColor = System.Drawing.Color.Black
        Me.btnKINOU09.Location = New System.Drawing.Point(244, 223)
        Me.btnKINOU09.Name = "btnKINOU09"
        Me.btnKINOU09.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU09.TabIndex = 31
        Me.btnKINOU09.Text = "お支払へ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Enter)"
        Me.btnKINOU09.UseVisualStyleBackColor = False
        '
        'btnKINOU01
        '
        Me.btnKINOU01.BackColor = System.Drawing.Color.Blue
        Me.btnKINOU01.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKINOU01.ForeColor = System.Drawing.Color.White
        Me.btnKINOU01.Location = New System.Drawing.Point(6, 78)
        Me.btnKINOU01.Name = "btnKINOU01"
        Me.btnKINOU01.Size = New System.Drawing.Size(118, 72)
        Me.btnKINOU01.TabIndex = 28
        Me.btnKINOU01.Text = "調剤負担金" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "照会"
        Me.btnKINOU01.UseVisualStyleBackColor = False
        '
        'lblHEADER2
        '
        Me.lblHEADER2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER2.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER2.Location = New System.Drawing.Point(37, 44)
        Me.lblHEADER2.Name = "lblHEADER2"
        Me.lblHEADER2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER2.Size = New System.Drawing.Size(255, 19)
        Me.lblHEADER2.TabIndex = 4193
        Me.lblHEADER2.Text = "商　　　品　　　名"
        Me.lblHEADER2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEADER1
        '
        Me.lblHEADER1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER1.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER1.Location = New System.Drawing.Point(0, 44)
        Me.lblHEADER1.Name = "lblHEADER1"
        Me.lblHEADER1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER1.Size = New System.Drawing.Size(38, 19)
        Me.lblHEADER1.TabIndex = 4192
        Me.lblHEADER1.Text = "No"
        Me.lblHEADER1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLine6
        '
        Me.lblLine6.BackColor = System.Drawing.Color.Gray
        Me.lblLine6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine6.ForeColor = System.Drawing.Color.Black
        Me.lblLine6.Location = New System.Drawing.Point(597, 62)
        Me.lblLine6.Name = "lblLine6"
        Me.lblLine6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine6.Size = New System.Drawing.Size(1, 286)
        Me.lblLine6.TabIndex = 4178
        Me.lblLine6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine7
        '
        Me.lblLine7.BackColor = System.Drawing.Color.Gray
        Me.lblLine7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine7.ForeColor = System.Drawing.Color.Black
        Me.lblLine7.Location = New System.Drawing.Point(740, 62)
        Me.lblLine7.Name = "lblLine7"
        Me.lblLine7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine7.Size = New System.Drawing.Size(1, 286)
        Me.lblLine7.TabIndex = 4179
        Me.lblLine7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine5
        '
        Me.lblLine5.BackColor = System.Drawing.Color.Gray
        Me.lblLine5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine5.ForeColor = System.Drawing.Color.Black
        Me.lblLine5.Location = New System.Drawing.Point(569, 62)
        Me.lblLine5.Name = "lblLine5"
        Me.lblLine5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine5.Size = New System.Drawing.Size(1, 286)
        Me.lblLine5.TabIndex = 4183
        Me.lblLine5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine4
        '
        Me.lblLine4.BackColor = System.Drawing.Color.Gray
        Me.lblLine4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine4.ForeColor = System.Drawing.Color.Black
        Me.lblLine4.Location = New System.Drawing.Point(456, 62)
        Me.lblLine4.Name = "lblLine4"
        Me.lblLine4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine4.Size = New System.Drawing.Size(1, 286)
        Me.lblLine4.TabIndex = 4182
        Me.lblLine4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine3
        '
        Me.lblLine3.BackColor = System.Drawing.Color.Gray
        Me.lblLine3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine3.ForeColor = System.Drawing.Color.Black
        Me.lblLine3.Location = New System.Drawing.Point(291, 62)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine3.Size = New System.Drawing.Size(1, 286)
        Me.lblLine3.TabIndex = 4181
        Me.lblLine3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine2
        '
        Me.lblLine2.BackColor = System.Drawing.Color.Gray
        Me.lblLine2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine2.ForeColor = System.Drawing.Color.Black
        Me.lblLine2.Location = New System.Drawing.Point(394, 62)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine2.Size = New System.Drawing.Size(1, 286)
        Me.lblLine2.TabIndex = 4180
        Me.lblLine2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvwUriage
        '
        Me.lvwUriage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwUriage.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader7, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4})
        Me.lvwUriage.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwUriage.GridLines = True
        Me.lvwUriage.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwUriage.HideSelection = False
        Me.lvwUriage.Location = New System.Drawing.Point(0, 62)
        Me.lvwUriage.Name = "lvwUriage"
        Me.lvwUriage.Size = New System.Drawing.Size(760, 286)
        Me.lvwUriage.SmallImageList = Me.ImageList1
        Me.lvwUriage.TabIndex = 4176
        Me.lvwUriage.TabStop = False
        Me.lvwUriage.UseCompatibleStateImageBehavior = False
        Me.lvwUriage.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "No"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 35
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "商品名"
        Me.ColumnHeader8.Width = 253
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "単価"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 104
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "数量"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 61
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "金額"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 113
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "税"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 28
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "その他"
        Me.ColumnHeader4.Width = 144
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 55)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlSIHARAI
        '
        Me.pnlSIHARAI.Controls.Add(Me.Font18n)
        Me.pnlSIHARAI.Controls.Add(Me.Font18)
        Me.pnlSIHARAI.Controls.Add(Me.Font16)
        Me.pnlSIHARAI.Controls.Add(Me.Font14)
        Me.pnlSIHARAI.Controls.Add(Me.Font12)
        Me.pnlSIHARAI.Controls.Add(Me.Font11)
        Me.pnlSIHARAI.Controls.Add(Me.Font10)
        Me.pnlSIHARAI.Controls.Add(Me.Font09)
        Me.pnlSIHARAI.Controls.Add(Me.Font08)
        Me.pnlSIHARAI.Controls.Add(Me.lblTRINAM3)
        Me.pnlSIHARAI.Controls.Add(Me.Label22)
        Me.pnlSIHARAI.Controls.Add(Me.Panel6)
        Me.pnlSIHARAI.Controls.Add(Me.lblZNGAKU_H)
        Me.pnlSIHARAI.Controls.Add(Me.Panel1)
        Me.pnlSIHARAI.Controls.Add(Me.lblTRINAM2)
        Me.pnlSIHARAI.Controls.Add(Me.lblTRINAM1)
        Me.pnlSIHARAI.Controls.Add(Me.lblTRIKIN3)
        Me.pnlSIHARAI.Controls.Add(Me.lblTRIKIN2)
        Me.pnlSIHARAI.Controls.Add(Me.lblTRIKIN1)
        Me.pnlSIHARAI.Controls.Add(Me.Label12)
        Me.pnlSIHARAI.Controls.Add(Me.Label13)
        Me.pnlSIHARAI.Controls.Add(Me.Label1)
        Me.pnlSIHARAI.Location = New System.Drawing.Point(759, 348)
        Me.pnlSIHARAI.Name = "pnlSIHARAI"
        Me.pnlSIHARAI.Size = New System.Drawing.Size(236, 387)
        Me.pnlSIHARAI.TabIndex = 4212
        '
        'Font18n
        '
        Me.Font18n.AutoSize = True
        Me.Font18n.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font18n.Location = New System.Drawing.Point(77, 318)
        Me.Font18n.Name = "Font18n"
        Me.Font18n.Size = New System.Drawing.Size(79, 24)
        Me.Font18n.TabIndex = 4152
        Me.Font18n.Text = "Font18"
        Me.Font18n.Visible = False
        '
        'Font18
        '
        Me.Font18.AutoSize = True
        Me.Font18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font18.Location = New System.Drawing.Point(77, 292)
        Me.Font18.Name = "Font18"
        Me.Font18.Size = New System.Drawing.Size(85, 24)
        Me.Font18.TabIndex = 4151
        Me.Font18.Text = "Font18"
        Me.Font18.Visible = False
        '
        'Font16
        '
        Me.Font16.AutoSize = True
        Me.Font16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font16.Location = New System.Drawing.Point(77, 269)
        Me.Font16.Name = "Font16"
        Me.Font16.Size = New System.Drawing.Size(79, 21)
        Me.Font16.TabIndex = 4150
        Me.Font16.Text = "Font16"
        Me.Font16.Visible = False
        '
        'Font14
        '
        Me.Font14.AutoSize = True
        Me.Font14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font14.Location = New System.Drawing.Point(7, 346)
        Me.Font14.Name = "Font14"
        Me.Font14.Size = New System.Drawing.Size(72, 19)
        Me.Font14.TabIndex = 4149
        Me.Font14.Text = "Font14"
        Me.Font14.Visible = False
        '
        'Font12
        '
        Me.Font12.AutoSize = True
        Me.Font12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font12.Location = New System.Drawing.Point(8, 328)
        Me.Font12.Name = "Font12"
        Me.Font12.Size = New System.Drawing.Size(61, 16)
        Me.Font12.TabIndex = 4148
        Me.Font12.Text = "Font12"
        Me.Font12.Visible = False
        '
        'Font11
        '
        Me.Font11.AutoSize = True
        Me.Font11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font11.Location = New System.Drawing.Point(8, 311)
        Me.Font11.Name = "Font11"
        Me.Font11.Size = New System.Drawing.Size(58, 15)
        Me.Font11.TabIndex = 4147
        Me.Font11.Text = "Font11"
        Me.Font11.Visible = False
        '
        'Font10
        '
        Me.Font10.AutoSize = True
        Me.Font10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font10.Location = New System.Drawing.Point(8, 296)
        Me.Font10.Name = "Font10"
        Me.Font10.Size = New System.Drawing.Size(53, 13)
        Me.Font10.TabIndex = 4146
        Me.Font10.Text = "Font10"
        Me.Font10.Visible = False
        '
        'Font09
        '
        Me.Font09.AutoSize = True
        Me.Font09.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font09.Location = New System.Drawing.Point(8, 282)
        Me.Font09.Name = "Font09"
        Me.Font09.Size = New System.Drawing.Size(46, 12)
        Me.Font09.TabIndex = 4145
        Me.Font09.Text = "Font09"
        Me.Font09.Visible = False
        '
        'Font08
        '
        Me.Font08.AutoSize = True
        Me.Font08.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Font08.Location = New System.Drawing.Point(8, 269)
        Me.Font08.Name = "Font08"
        Me.Font08.Size = New System.Drawing.Size(45, 11)
        Me.Font08.TabIndex = 4144
        Me.Font08.Text = "Font08"
        Me.Font08.Visible = False
        '
        'lblTRINAM3
        '
        Me.lblTRINAM3.BackColor = System.Drawing.Color.White
        Me.lblTRINAM3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRINAM3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTRINAM3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRINAM3.ForeColor = System.Drawing.Color.Black
        Me.lblTRINAM3.Location = New System.Drawing.Point(0, 76)
        Me.lblTRINAM3.Name = "lblTRINAM3"
        Me.lblTRINAM3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTRINAM3.Size = New System.Drawing.Size(108, 28)
        Me.lblTRINAM3.TabIndex = 4143
        Me.lblTRINAM3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Navy
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(0, 265)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(236, 127)
        Me.Label22.TabIndex = 4142
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lblZNGAKU)
        Me.Panel6.Location = New System.Drawing.Point(0, 210)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(236, 56)
        Me.Panel6.TabIndex = 3882
        '
        'lblZNGAKU
        '
        Me.lblZNGAKU.BackColor = System.Drawing.Color.Transparent
        Me.lblZNGAKU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZNGAKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZNGAKU.ForeColor = System.Drawing.Color.Black
        Me.lblZNGAKU.Location = New System.Drawing.Point(2, 8)
        Me.lblZNGAKU.Name = "lblZNGAKU"
        Me.lblZNGAKU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZNGAKU.Size = New System.Drawing.Size(235, 37)
        Me.lblZNGAKU.TabIndex = 3842
        Me.lblZNGAKU.Text = "0"
        Me.lblZNGAKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZNGAKU_H
        '
        Me.lblZNGAKU_H.BackColor = System.Drawing.Color.Tomato
        Me.lblZNGAKU_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZNGAKU_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZNGAKU_H.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZNGAKU_H.ForeColor = System.Drawing.Color.White
        Me.lblZNGAKU_H.Location = New System.Drawing.Point(0, 184)
        Me.lblZNGAKU_H.Name = "lblZNGAKU_H"
        Me.lblZNGAKU_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZNGAKU_H.Size = New System.Drawing.Size(236, 27)
        Me.lblZNGAKU_H.TabIndex = 3843
        Me.lblZNGAKU_H.Text = "お　支　払　残　額"
        Me.lblZNGAKU_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblHAGAKU)
        Me.Panel1.Location = New System.Drawing.Point(0, 129)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(236, 56)
        Me.Panel1.TabIndex = 3883
        '
        'lblHAGAKU
        '
        Me.lblHAGAKU.BackColor = System.Drawing.Color.White
        Me.lblHAGAKU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHAGAKU.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHAGAKU.ForeColor = System.Drawing.Color.Black
        Me.lblHAGAKU.Location = New System.Drawing.Point(2, 8)
        Me.lblHAGAKU.Name = "lblHAGAKU"
        Me.lblHAGAKU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHAGAKU.Size = New System.Drawing.Size(235, 37)
        Me.lblHAGAKU.TabIndex = 3839
        Me.lblHAGAKU.Text = "0"
        Me.lblHAGAKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTRINAM2
        '
        Me.lblTRINAM2.BackColor = System.Drawing.Color.White
        Me.lblTRINAM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRINAM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTRINAM2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRINAM2.ForeColor = System.Drawing.Color.Black
        Me.lblTRINAM2.Location = New System.Drawing.Point(0, 49)
        Me.lblTRINAM2.Name = "lblTRINAM2"
        Me.lblTRINAM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTRINAM2.Size = New System.Drawing.Size(108, 28)
        Me.lblTRINAM2.TabIndex = 4140
        Me.lblTRINAM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTRINAM1
        '
        Me.lblTRINAM1.BackColor = System.Drawing.Color.White
        Me.lblTRINAM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRINAM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTRINAM1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRINAM1.ForeColor = System.Drawing.Color.Black
        Me.lblTRINAM1.Location = New System.Drawing.Point(0, 22)
        Me.lblTRINAM1.Name = "lblTRINAM1"
        Me.lblTRINAM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTRINAM1.Size = New System.Drawing.Size(108, 28)
        Me.lblTRINAM1.TabIndex = 4139
        Me.lblTRINAM1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTRIKIN3
        '
        Me.lblTRIKIN3.BackColor = System.Drawing.Color.White
        Me.lblTRIKIN3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRIKIN3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTRIKIN3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRIKIN3.ForeColor = System.Drawing.Color.Black
        Me.lblTRIKIN3.Location = New System.Drawing.Point(107, 76)
        Me.lblTRIKIN3.Name = "lblTRIKIN3"
        Me.lblTRIKIN3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTRIKIN3.Size = New System.Drawing.Size(129, 28)
        Me.lblTRIKIN3.TabIndex = 4136
        Me.lblTRIKIN3.Text = "0"
        Me.lblTRIKIN3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTRIKIN2
        '
        Me.lblTRIKIN2.BackColor = System.Drawing.Color.White
        Me.lblTRIKIN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRIKIN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTRIKIN2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRIKIN2.ForeColor = System.Drawing.Color.Black
        Me.lblTRIKIN2.Location = New System.Drawing.Point(107, 49)
        Me.lblTRIKIN2.Name = "lblTRIKIN2"
        Me.lblTRIKIN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTRIKIN2.Size = New System.Drawing.Size(129, 28)
        Me.lblTRIKIN2.TabIndex = 4135
        Me.lblTRIKIN2.Text = "0"
        Me.lblTRIKIN2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTRIKIN1
        '
        Me.lblTRIKIN1.BackColor = System.Drawing.Color.White
        Me.lblTRIKIN1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTRIKIN1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTRIKIN1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTRIKIN1.ForeColor = System.Drawing.Color.Black
        Me.lblTRIKIN1.Location = New System.Drawing.Point(107, 22)
        Me.lblTRIKIN1.Name = "lblTRIKIN1"
        Me.lblTRIKIN1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTRIKIN1.Size = New System.Drawing.Size(129, 28)
        Me.lblTRIKIN1.TabIndex = 4134
        Me.lblTRIKIN1.Text = "0"
        Me.lblTRIKIN1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(108, 23)
        Me.Label12.TabIndex = 3861
        Me.Label12.Text = "お支払方法"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(107, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(129, 23)
        Me.Label13.TabIndex = 3862
        Me.Label13.Text = "お支払金額"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(236, 27)
        Me.Label1.TabIndex = 4133
        Me.Label1.Text = "お　支　払　額　合　計"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picSYOHIN
        '
        Me.picSYOHIN.BackColor = System.Drawing.Color.SteelBlue
        Me.picSYOHIN.Image = CType(resources.GetObject("picSYOHIN.Image"), System.Drawing.Image)
        Me.picSYOHIN.Location = New System.Drawing.Point(0, 349)
        Me.picSYOHIN.Name = "picSYOHIN"
        Me.picSYOHIN.Size = New System.Drawing.Size(362, 371)
        Me.picSYOHIN.TabIndex = 4214
        Me.picSYOHIN.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 740)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1364, 26)
        Me.StatusStrip1.TabIndex = 4222
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(800, 21)
        Me.lblERRMSG.Text = "ToolStripStatusLabel1"
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuStrip1_1, Me.ContextMenuStrip1_2, Me.ContextMenuStrip1_3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(198, 88)
        '
        'ContextMenuStrip1_1
        '
        Me.ContextMenuStrip1_1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1_1.Name = "ContextMenuStrip1_1"
        Me.ContextMenuStrip1_1.Size = New System.Drawing.Size(197, 28)
        Me.ContextMenuStrip1_1.Text = "部門コードの割付"
        '
        'ContextMenuStrip1_2
        '
        Me.ContextMenuStrip1_2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1_2.Name = "ContextMenuStrip1_2"
        Me.ContextMenuStrip1_2.Size = New System.Drawing.Size(197, 28)
        Me.ContextMenuStrip1_2.Text = "商品コードの割付"
        '
        'ContextMenuStrip1_3
        '
        Me.ContextMenuStrip1_3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1_3.Name = "ContextMenuStrip1_3"
        Me.ContextMenuStrip1_3.Size = New System.Drawing.Size(197, 28)
        Me.ContextMenuStrip1_3.Text = "割付の削除"
        '
        'timPSET_MENU
        '
        Me.timPSET_MENU.Interval = 1000
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuStrip2_1, Me.ContextMenuStrip2_2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(183, 60)
        '
        'ContextMenuStrip2_1
        '
        Me.ContextMenuStrip2_1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip2_1.Name = "ContextMenuStrip2_1"
        Me.ContextMenuStrip2_1.Size = New System.Drawing.Size(182, 28)
        Me.ContextMenuStrip2_1.Text = "単品値引の割付"
        '
        'ContextMenuStrip2_2
        '
        Me.ContextMenuStrip2_2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip2_2.Name = "ContextMenuStrip2_2"
        Me.ContextMenuStrip2_2.Size = New System.Drawing.Size(182, 28)
        Me.ContextMenuStrip2_2.Text = "割付の削除"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuStrip3_1, Me.ContextMenuStrip3_2})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(183, 60)
        '
        'ContextMenuStrip3_1
        '
        Me.ContextMenuStrip3_1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip3_1.Name = "ContextMenuStrip3_1"
        Me.ContextMenuStrip3_1.Size = New System.Drawing.Size(182, 28)
        Me.ContextMenuStrip3_1.Text = "小計値引の割付"
        '
        'ContextMenuStrip3_2
        '
        Me.ContextMenuStrip3_2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip3_2.Name = "ContextMenuStrip3_2"
        Me.ContextMenuStrip3_2.Size = New System.Drawing.Size(182, 28)
        Me.ContextMenuStrip3_2.Text = "割付の削除"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuStrip4_1, Me.ContextMenuStrip4_2})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(183, 60)
        '
        'ContextMenuStrip4_1
        '
        Me.ContextMenuStrip4_1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip4_1.Name = "ContextMenuStrip4_1"
        Me.ContextMenuStrip4_1.Size = New System.Drawing.Size(182, 28)
        Me.ContextMenuStrip4_1.Text = "支払区分の割付"
        '
        'ContextMenuStrip4_2
        '
        Me.ContextMenuStrip4_2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip4_2.Name = "ContextMenuStrip4_2"
        Me.ContextMenuStrip4_2.Size = New System.Drawing.Size(182, 28)
        Me.ContextMenuStrip4_2.Text = "割付の削除"
        '
        'lblSYOKEI
        '
        Me.lblSYOKEI.BackColor = System.Drawing.Color.White
        Me.lblSYOKEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSYOKEI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSYOKEI.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYOKEI.ForeColor = System.Drawing.Color.Black
        Me.lblSYOKEI.Location = New System.Drawing.Point(72, 38)
        Me.lblSYOKEI.Name = "lblSYOKEI"
        Me.lblSYOKEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSYOKEI.Size = New System.Drawing.Size(163, 40)
        Me.lblSYOKEI.TabIndex = 4223
        Me.lblSYOKEI.Text = "9,999,999"
        Me.lblSYOKEI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNEB1_H
        '
        Me.lblNEB1_H.BackColor = System.Drawing.Color.SteelBlue
        Me.lblNEB1_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNEB1_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNEB1_H.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNEB1_H.ForeColor = System.Drawing.Color.Black
        Me.lblNEB1_H.Location = New System.Drawing.Point(-1, 77)
        Me.lblNEB1_H.Name = "lblNEB1_H"
        Me.lblNEB1_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNEB1_H.Size = New System.Drawing.Size(109, 18)
        Me.lblNEB1_H.TabIndex = 4225
        Me.lblNEB1_H.Text = "小計値引"
        Me.lblNEB1_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHEADER8
        '
        Me.lblHEADER8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblHEADER8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHEADER8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADER8.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHEADER8.ForeColor = System.Drawing.Color.Black
        Me.lblHEADER8.Location = New System.Drawing.Point(-1, 38)
        Me.lblHEADER8.Name = "lblHEADER8"
        Me.lblHEADER8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADER8.Size = New System.Drawing.Size(74, 40)
        Me.lblHEADER8.TabIndex = 4224
        Me.lblHEADER8.Text = " 商品売上"
        Me.lblHEADER8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNEB2_H
        '
        Me.lblNEB2_H.BackColor = System.Drawing.Color.SteelBlue
        Me.lblNEB2_H.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNEB2_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNEB2_H.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNEB2_H.ForeColor = System.Drawing.Color.Black
        Me.lblNEB2_H.Location = New System.Drawing.Point(106, 77)
        Me.lblNEB2_H.Name = "lblNEB2_H"
        Me.lblNEB2_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNEB2_H.Size = New System.Drawing.Size(129, 18)
        Me.lblNEB2_H.TabIndex = 4226
        Me.lblNEB2_H.Text = "値引・割引金額"
        Me.lblNEB2_H.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
    End Sub

End Class
