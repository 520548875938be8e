' Form that shows the receivable detail for one customer for the selected closing month. On load
' it scales the button images, fills the header labels from KAKE_SSET and KAKE_KNJA, loads the
' saved comment and the detail rows, and totals last month's payments. It then puts the buttons
' into mode 0 through KOUSIN_BUTTON_HYOUJI. KOUSIN_BUTTON_HYOUJI switches the buttons and column
' headings among three modes. KeyDown fires a shortcut only for a button that is currently
' visible, so each mode also decides which keys work.
Partial Public Class frm62売掛_明細
    Inherits System.Windows.Forms.Form

    '売掛入金　共通
    '---------------------------------------------------------------------------------------
    '   Form Load
    '---------------------------------------------------------------------------------------
    Private Sub frm64KAK_MEISAI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any exception is passed to ERROR_MESSAGE with the form name and message. The remaining
        ' steps, including the button setup, are then skipped.
        Try

            'Windows Resize 
            If SYS_BAI_RITSU <> 1 And SYS_BAI_RITSU <> 0.95 Then
                'ボタン
                Me.btnCLOSE.Image = Magnify(btnCLOSE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                ' Scaling runs only when SYS_BAI_RITSU is neither 1 nor 0.95. The hidden source
                ' buttons (CANCEL, MODORU, YOKKR2, KAIJYO) are scaled as well, so the image swaps
                ' in KOUSIN_BUTTON_HYOUJI copy images that are already the right size.
                Me.btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnMODORU.Image = Magnify(btnMODORU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnDELETE.Image = Magnify(btnDELETE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnZENKURI.Image = Magnify(btnZENKURI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnYOKKURI.Image = Magnify(btnYOKKURI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnYOKKR2.Image = Magnify(btnYOKKR2.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKAIJYO.Image = Magnify(btnKAIJYO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKURICAN.Image = Magnify(btnKURICAN.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKAJYO.Image = Magnify(btnKAJYO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKOSIN.Image = Magnify(btnKOSIN.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                'リサイズ
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            'システム設定項目【売上金額表示設定】
            If M_SYSF_TB(15).PARA1 = "1" Then
                ' The form stays on top only when M_SYSF_TB(15).PARA1 is exactly "1".
                Me.TopMost = True
            End If

            'メッセージ
            DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

            ' The header comes from the shared KAKE_SSET record and the chosen closing month. Both
            ' must be set before this form opens.
            lblSCODE.Text = KAKE_SSET.D0010
            lblSNAME.Text = KAKE_SSET.D0020
            lblSIMEYM.Text = SYS_KAKE_SIME_SELECT


            '　コメント　セット
            txtCOMMENT.Text = ""

            '-------------------------------------------------------------------------------
            '　病院区分＝１　・・・【個別】 項目表示
            '-------------------------------------------------------------------------------
            If KAKE_SSET.D0120 = "1" Then

                ' When D0120 is "1", Panel4 is hidden and Panel2 moves to x = 40. The three
                ' amounts then come from the KAKE_SSET totals instead of KAKE_KNJA.
                lblSNAME.Text += "　【個別】"

                Panel4.Visible = False
                Panel2.Left = 40

                lblKIN1.Text = KAKE_SSET.S1010.ToString("#,0")          '繰越
                lblKIN2.Text = KAKE_SSET.S1020.ToString("#,0")          '当月売上
                lblKIN4.Text = KAKE_SSET.S1030.ToString("#,0")          '売掛残

                ' Setting D0010 to 0 makes the comment lookup below read the summary record. The
                ' value stays in KAKE_KNJA for any code that reads it later.
                KAKE_KNJA.D0010 = 0000   '総括レコード用

                'コメント
                If D_KAKE_GET(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, KAKE_KNJA.D0010) = True Then
                    ' The comment box stays blank when D_KAKE_GET returns False.
                    txtCOMMENT.Text = D_KAKE.D0060
                End If

                '売掛マスタ・売上マスタ
                If D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, 0, SYS_KAKE_SIMEBI, "", "", "") = True Then
                    ' The list is drawn only when D_UMEI_KAKE_MEISAI succeeds. This branch passes
                    ' 0 and "" as the second and fifth arguments, where the other branch passes
                    ' the code and "1".
                    Call ICHIRAN_HYOUJI()
                End If

                '個別以外
            Else

                ' Codes from 999000 to 999999 are masked. For example, 999005 shows "********",
                ' while 998999 shows as itself.
                If KAKE_KNJA.D0010 >= 999000 And KAKE_KNJA.D0010 <= 999999 Then
                    lblKCODE.Text = "********"
                Else
                    lblKCODE.Text = KAKE_KNJA.D0010
                End If
                lblKNAME.Text = KAKE_KNJA.D0030
                ' In this branch the same three labels hold the receivable amount, the payment and
                ' the balance.
                lblKIN1.Text = KAKE_KNJA.売掛金額.ToString("#,0")
                lblKIN2.Text = KAKE_KNJA.入金金額.ToString("#,0")
                lblKIN4.Text = KAKE_KNJA.売掛残高.ToString("#,0")


                'コメント
                If D_KAKE_GET(SYS_KAKE_SIMEBI, KAKE_SSET.D0010, KAKE_KNJA.D0010) = True Then
                    txtCOMMENT.Text = D_KAKE.D0060
                End If

                '売掛マスタ・売上マスタ
                If D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, KAKE_KNJA.D0010, SYS_KAKE_SIMEBI, "", "1", "") = True Then
                    ' The list is drawn only when the lookup for this code succeeds.
                    Call ICHIRAN_HYOUJI()
                End If

            End If

            '売上データから前月入金額取得
            KAKE_KNJA.前月入金 = 0
            ' The total is reset to 0 just before this loop, so loading again does not add on top
            ' of an old total. Only rows whose 変更区分２ starts with "←" and whose payment is positive
            ' are counted. For example, rows (←, 500), (←, -200) and (blank, 300) give 500.
            For i As Integer = 0 To D_KMEI_CNT - 1

                If Mid(D_KMEI_TB(i).変更区分２, 1, 1) = "←" Then
                    If D_KMEI_TB(i).入金金額 > 0 Then
                        KAKE_KNJA.前月入金 += D_KMEI_TB(i).入金金額
                    End If
                End If
            Next

            '変更ボタン表示
            Call KOUSIN_BUTTON_HYOUJI(0)

            'フォーカス　非表示　位置
            btnFOCUS.Top = 1000

            'システム設定項目【調剤日表示設定】
            lblDISP.Text = SYS_KAKE_DISP
            ' Any value other than "調剤日", blank included, shows "計上日".
            If SYS_KAKE_DISP = "調剤日" Then
                lblHD_DATE.Text = "調剤日"
            Else

                lblHD_DATE.Text = "計上日"
            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm60URIKAKE_Load", ex.Message)
        End Try

    End Sub
    '---------------------------------------------------------------------------------------
    '   KEY PRESS
    '---------------------------------------------------------------------------------------
    Private Sub frm62売掛_明細_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' e.KeyData includes the modifier keys, so Shift+F4 matches no case. Escape closes the
        ' form in every mode. The other keys act only while their button is visible.
        Select Case e.KeyData
            Case Keys.Escape
                btnCLOSE_Click(sender, e)
            Case Keys.F4
                If btnPRINT.Visible = True Then
                    btnPRINT_Click(sender, e)
                End If
            Case Keys.F8
                If btnDELETE.Visible = True Then
                    btnDELETE_Click(sender, e)
                End If
            Case Keys.F9
                If btnZENKURI.Visible = True Then
                    btnZENKURI_Click(sender, e)
                End If
            Case Keys.F10
                If btnYOKKURI.Visible = True Then
                    btnYOKKURI_Click(sender, e)
                End If
            ' Both the keypad plus key and F12 run the update.
            Case Keys.Add, Keys.F12
                If btnKOSIN.Visible = True Then
                    btnKOSIN_Click(sender, e)
                End If
            Case Else
                Exit Select
        End Select

    End Sub
    '---------------------------------------------------------------------------------------
    '   変更ボタン表示
    '---------------------------------------------------------------------------------------
    Private Sub KOUSIN_BUTTON_HYOUJI(ByVal KUBUN As Integer)

        ' A KUBUN other than 0, 1 or 2 leaves every control as it was.
        Select Case KUBUN
            Case 0

                ' Mode 0 (view): Print is the only action button shown. This case does not reset
                ' the column headings or the image on btnYOKKURI.
                pnlHENKOU.Visible = False           '変更中　非表示
                Me.btnCLOSE.Image = btnMODORU.Image '戻る　→　戻る

                Me.btnPRINT.Visible = True      '領収書　表示
                Me.btnDELETE.Visible = False    '削除　非表示
                Me.btnZENKURI.Visible = False   '全額削除　非表示
                Me.btnYOKKURI.Visible = False   '翌月へ繰越　非表示
                Me.btnKAJYO.Visible = False     '過剰　非表示
                Me.btnKOSIN.Visible = False     '更新　非表示

            Case 1
                ' Mode 1 (edit) does not change pnlHENKOU, which only mode 0 hides.
                Me.btnCLOSE.Image = btnCANCEL.Image '戻る　→　キャンセル

                Me.btnPRINT.Visible = False         '領収書　非表示
                Me.btnDELETE.Visible = True         '削除　表示
                Me.btnZENKURI.Visible = True        '全額削除　表示

                Me.btnYOKKURI.Image = btnYOKKR2.Image   '繰越解除
                Me.btnYOKKURI.Visible = True            '翌月へ繰越　表示

                '部門売掛＆売掛残マイナス＆区分２ブランクの時

                If D_KMEI.明細部門 = 999 And KAKE_KNJA.売掛残高 < 0 And D_KMEI.変更区分２ = "" Then
                    ' The overpayment layout is used only when all three conditions hold: 明細部門 is
                    ' 999, the balance is below 0 and 変更区分２ is blank. For example, with a balance
                    ' of -1200, the excess button appears if NYUKIN_KURIKOSHI is 1200 and stays
                    ' hidden if it is 0.
                    lblHEAD1.Text = ""
                    lblHEAD2.Text = "入金金額"
                    lblHEAD3.Text = "売掛金額"
                    lblHEAD4.Text = "過剰金額"

                    If NYUKIN_KURIKOSHI > 0 Then
                        Me.btnKAJYO.Visible = True
                    Else
                        Me.btnKAJYO.Visible = False
                    End If
                Else
                    ' In every other case the normal column headings are restored and the excess
                    ' button is hidden.
                    lblHEAD1.Text = "処方箋番号／JANｺｰﾄﾞ"
                    lblHEAD2.Text = "売掛金額"
                    lblHEAD3.Text = "（ 介護保険 ）"
                    lblHEAD4.Text = "入金金額"

                    Me.btnKAJYO.Visible = False
                End If

                Me.btnKOSIN.Visible = True          '更新　表示

            Case 2
                ' Mode 2 restores the normal headings and hides every action button except
                ' btnYOKKURI, which now shows the KAIJYO image.
                lblHEAD1.Text = "処方箋番号／JANｺｰﾄﾞ"
                lblHEAD2.Text = "売掛金額"
                lblHEAD3.Text = "（ 介護保険 ）"
                lblHEAD4.Text = "入金金額"

                Me.btnCLOSE.Image = btnCANCEL.Image '戻る　→　キャンセル

                Me.btnPRINT.Visible = False         '領収書　非表示
                Me.btnDELETE.Visible = False        '削除　非表示
                Me.btnZENKURI.Visible = False       '全額削除　非表示

                Me.btnYOKKURI.Image = btnKAIJYO.Image   '解除
                Me.btnYOKKURI.Visible = True            '翌月へ繰越　表示
                Me.btnKAJYO.Visible = False             '過剰　非表示
                Me.btnKOSIN.Visible = False             '更新　非表示

        End Select

    End Sub
End Class
