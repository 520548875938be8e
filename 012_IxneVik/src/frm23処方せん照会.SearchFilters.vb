' Handles row selection in a paged list of ten rows and the controls that filter and reload that
' list. Clicking any label in a row passes the row number 0–9 to MISYU_SENTAKU. It maps that row
' to an entry of D_MISYU_TB, applies the facility and lock checks, and toggles the entry's SELKB
' flag. The four filter images, the today/past pair and the MISYU/NYUKIN/URIKAKE toggles keep
' their state only in whether their "_ON" picture is visible. btnKENSAKU, HYOUJI_MODE_SET1 and
' MISYU_HYOUJI read those visibilities to build the MISYU_KANJYA_GETALL call, and MISYU_GAMEN_EDIT
' then redraws the list.
Option Strict Off
Option Explicit On

Partial Public Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler and the five after it find which of the ten row labels raised the click by
    ''' comparing references, then pass that row number on. A sender that is not in the array does
    ''' nothing.
    ''' </summary>
    Private Sub lblSEXKB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 9
            If lblSEXKB(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub

    Private Sub lblBADAY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 9
            If lblBADAY(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub

    Private Sub lblMISYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 9
            If lblMISYU(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub

    Private Sub lblKENSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 9
            If lblKENSU(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    Private Sub lblKEIJO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 9
            If lblKEIJO(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    Private Sub lblBIKOU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i = 0 To 9
            If lblBIKOU(i).Equals(sender) Then
                MISYU_SENTAKU(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' i is the on-screen row 0–9, not a table index. The table index is found from the row's date,
    ''' number and ID labels, so those labels must still show the row's entry when this runs.
    ''' </summary>
    Private Sub MISYU_SENTAKU(ByVal i As Integer)
        Try

            txtFOCUS.Focus()
            ' Sets timJIDOU to 40000 ms, which is 40 seconds, on every row click.
            timJIDOU.Interval = 40000

            REFRESH_KUBUN_HYOUJI("自動表示停止")    '20120315
            lblERRMSG.Text = ""

            Dim strCHDT As String = ""
            Dim Index As Integer
            Dim strUKENO As String
            Dim strKANID As String
            ' If the fifth character is 年, the text already carries a year. The first five
            ' characters and the last six are joined and parsed, and anything between them is
            ' ignored.
            If Mid$(lblCYODT(i).Text, 5, 1) = "年" Then

                Dim dtTmp As Date = CDate(Mid$(lblCYODT(i).Text, 1, 5) & Microsoft.VisualBasic.Right(lblCYODT(i).Text, 6))
                strCHDT = dtTmp.ToString("yyyyMMdd")
            Else
                ' A date shown without a year gets the current year, so a row from the previous
                ' year is matched as if it were this year's.
                Dim YY As Integer = Year(Now)
                Dim dtTmp As Date = CDate(YY.ToString & "年" & lblCYODT(i).Text)

                strCHDT = dtTmp.ToString("yyyyMMdd")
            End If
            strUKENO = lblUKENO(i).Text
            strKANID = lblKANID(i).Text

            Call TraceOut("【画面クリック】" & strCHDT & "-" & strUKENO & "," & strKANID, 0)

            ' Page arithmetic gives a fallback index. For example, page 3, row 4 gives (3-1)*10+4
            ' = 24.
            Index = (intSYOKAI_PAGE - 1) * 10 + i

            ' The first entry whose date, number and patient ID all match replaces the fallback
            ' index, so the correct entry is found even if the table order differs from the
            ' display.
            For n = 0 To D_MISYU_CNT - 1
                If D_MISYU_TB(n).CHDAT = strCHDT And D_MISYU_TB(n).UKENO = strUKENO And D_MISYU_TB(n).KANJA = strKANID Then
                    Call TraceOut("INDEX " & Index & "→" & n, 0)
                    Index = n
                    Exit For
                End If
            Next
            ' If nothing matched and the fallback index is at or beyond D_MISYU_CNT, the click is
            ' ignored silently. Filters are closed only when an entry is found.
            If Index < D_MISYU_CNT Then
                picJYOEN0_ON.Visible = False
                picJYOEN1_ON.Visible = False
                picJYOEN2_ON.Visible = False
                picJYOEN3_ON.Visible = False
                pnlJYOKEN.Visible = False
                Me.KeyPreview = True

                '自施設登録判定 04.01 →
                If URIAGE_MAIN.SSETU <> 0 Then
                    ' This check runs only when the own facility code is nonzero. A patient whose
                    ' D0120 is zero, or whose lookup fails, can still be selected. Only a
                    ' different nonzero facility blocks the selection.
                    If DM_KNJA_GET(D_MISYU_TB(Index).KANJA, "") = True Then
                        If DM_KNJA.D0120 <> 0 And DM_KNJA.D0120 <> URIAGE_MAIN.SSETU Then
                            lblERRMSG.Text = "■ この患者は別の施設に登録されているため選択できません。"

                            Exit Sub
                        End If
                    End If
                End If
                '自施設登録判定 04.01 ←

                If D_MISYU_TB(Index).LOCK > 0 And D_MISYU_TB(Index).LOCK = D_MISYU_TB(Index).MCNT1 Then
                    If URIAGE_MEISAI_CNT = 0 Then
                        ' The frm91KAKUNIN_* text and SYS_BLACKBACK_FORM are global values, and
                        ' they are all set before frm01BACKFORM is shown modally.
                        frm91KAKUNIN_TITLE = "警告"
                        frm91KAKUNIN_MSG1 = "この処方せんはロックされています。操作を行うには"
                        frm91KAKUNIN_MSG2 = "【中止】で前に戻り右下の【機能ボタン切替１→２】を"
                        frm91KAKUNIN_MSG3 = "押し【調剤負担金ロック解除】を行ってください。"
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmTmp As New frm01BACKFORM
                        frmTmp.ShowDialog()
                        frmTmp.Dispose()
                    Else
                        lblERRMSG.Text = "■ この処方せんは会計中のため選択できません。"
                    End If

                    Exit Sub
                End If
                ' SELKB switches between "0" and "1". Selected rows are painted salmon.
                ' Deselecting repaints the row through GYO_COLOR, which is given both the screen
                ' row and the table index.
                If D_MISYU_TB(Index).SELKB = "0" Then
                    D_MISYU_TB(Index).SELKB = "1"
                    Call GYO_COLOR_SET(i, Color.Salmon)
                    Call TraceOut("【D_MISYU_TB　】" & D_MISYU_TB(Index).CHDAT & "-" & D_MISYU_TB(Index).UKENO & "," & D_MISYU_TB(Index).KANJA, 0)
                Else
                    D_MISYU_TB(Index).SELKB = "0"
                    Call GYO_COLOR(i, Index)
                End If


                ' The count runs over the whole table, not just the current page, so selections
                ' made on other pages still count. btnMEMO appears only when exactly one entry is
                ' selected.
                Dim iCNT As Integer = 0
                For i = 0 To D_MISYU_CNT - 1
                    If D_MISYU_TB(i).SELKB = "1" Then iCNT += 1
                Next
                If iCNT = 0 Then
                    lblSELKENSU.Visible = False
                Else
                    lblSELKENSU.Text = iCNT
                    lblSELKENSU.Visible = True
                End If
                If iCNT = 1 Then
                    btnMEMO.Visible = True
                Else
                    btnMEMO.Visible = False
                End If
            End If
        Catch ex As Exception
            ' An exception is reported with the form and method name. Any visibility or flag
            ' changes made before the failure stay in place.
            ERROR_MESSAGE(Me.Name, "MISYU_SENTAKU", ex.Message)
        End Try
    End Sub
    '閉じるボタン 
    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click
        txtFOCUS.Focus()
        ' Both globals are set before the form closes, so code that reads them afterwards sees 9
        ' and zero.
        SYS_RESCON_MISYU_RET = 9
        D_SYOHO_CNT = 0
        Call Me.Close()
    End Sub


    '絞込条件ボタン
    Private Sub picJYOKEN0_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOKEN0_OFF.Click
        txtFOCUS.Focus()

        Call REFRESH_KUBUN_HYOUJI("自動表示停止")   '20120315

        ' Showing only picJYOEN0_ON selects the patient-number filter. btnKENSAKU tests these four
        ' images in order, so exactly one of them should be visible.
        picJYOEN0_ON.Visible = True
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        picJYOEN3_ON.Visible = False
        pnlJYOKEN.Visible = True

        '20120417
        Me.btnKENSAKU_KAIJO.Visible = True

        lblMSG1.Text = "患者番号で絞込"

        Me.pnlYYMM.Visible = False

        txtINDATA.Text = ""
        ' The IME is turned off because this filter takes numbers only; txtINDATA_KeyPress also
        ' drops non-digits while the kana filter is off.
        txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Off
        txtINDATA.Focus()
        ' With KeyPreview off, the form no longer sees keys before the input box does. Clearing
        ' the filter or selecting a row turns it back on.
        Me.KeyPreview = False

        '20120517 →
        If KEYBORD_HYOUJI(0) = True Then
            Call btnKENSAKU_Click(sender, e)
        End If
        '20120517 ←
    End Sub
    ''' <summary>
    ''' Clicking a filter that is already active only moves focus. The same holds for the other
    ''' three "_ON" handlers.
    ''' </summary>
    Private Sub picJYOEN0_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN0_ON.Click
        txtFOCUS.Focus()
    End Sub

    Private Sub picJYOEN1_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN1_OFF.Click
        txtFOCUS.Focus()

        Call REFRESH_KUBUN_HYOUJI("自動表示停止")   '20120315

        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = True
        picJYOEN2_ON.Visible = False
        picJYOEN3_ON.Visible = False
        pnlJYOKEN.Visible = True

        '20120417
        Me.btnKENSAKU_KAIJO.Visible = True

        lblMSG1.Text = "カナ名で絞込"

        Me.pnlYYMM.Visible = False

        txtINDATA.Text = ""
        ' The Hiragana IME is used here because this filter takes kana names.
        txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        txtINDATA.Focus()
        Me.KeyPreview = False

        '20120517 →
        '2015524 Call 呼び出し元にkeypressイベントがある場合に入るので
        If KANAKEY_SKIP = 0 Then
            If KEYBORD_HYOUJI(1) = True Then
                Call btnKENSAKU_Click(sender, e)
            End If
        End If
        '20120517 ←
    End Sub
    Private Sub picJYOEN1_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN1_ON.Click
        txtFOCUS.Focus()
    End Sub

    Private Sub picJYOEN2_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN2_OFF.Click
        txtFOCUS.Focus()

        Call REFRESH_KUBUN_HYOUJI("自動表示停止")   '20120315

        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = True
        picJYOEN3_ON.Visible = False
        pnlJYOKEN.Visible = True

        '20120417
        Me.btnKENSAKU_KAIJO.Visible = True

        lblMSG1.Text = "誕生日（月日）で絞込"

        ' The birthday filter uses the month and day boxes instead of txtINDATA, and focus starts
        ' in the month box.
        Me.pnlYYMM.Visible = True

        txtINMM.Text = ""
        txtINDD.Text = ""
        Me.txtINMM.Focus()
        Me.KeyPreview = False

        '20120517 →
        If KEYBORD_HYOUJI(2) = True Then
            Call btnKENSAKU_Click(sender, e)
        End If
        '20120517 ←
    End Sub
    Private Sub picJYOEN2_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN2_ON.Click
        txtFOCUS.Focus()
    End Sub


    Private Sub picJYOEN3_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN3_OFF.Click
        txtFOCUS.Focus()

        Call REFRESH_KUBUN_HYOUJI("自動表示停止")   '20120315

        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        picJYOEN3_ON.Visible = True
        pnlJYOKEN.Visible = True

        '20120417
        Me.btnKENSAKU_KAIJO.Visible = True

        lblMSG1.Text = "当日のみ受付番号で絞込"

        Me.pnlYYMM.Visible = False

        txtINDATA.Text = ""
        txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Off
        txtINDATA.Focus()
        Me.KeyPreview = False

        '20120517 →
        If KEYBORD_HYOUJI(3) = True Then
            Call btnKENSAKU_Click(sender, e)
        End If
        '20120517 ←
    End Sub
    Private Sub picJYOEN3_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picJYOEN3_ON.Click
        txtFOCUS.Focus()
    End Sub


    '文字入力ボタン部分
    Private Sub btnKENSAKU_KAIJO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKENSAKU_KAIJO.Click
        ' Clears every filter image and the input panel, then reloads with all four filter
        ' arguments empty. The MISYU/NYUKIN/URIKAKE toggles still apply.
        txtFOCUS.Focus()
        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        picJYOEN3_ON.Visible = False
        pnlJYOKEN.Visible = False

        '20120417
        Me.btnKENSAKU_KAIJO.Visible = False

        Me.KeyPreview = True

        Call TraceOut("btnKENSAKU_KAIJO_Click", 0)


        Call MISYU_KANJYA_GETALL(Me.picMISYU_ON.Visible, Me.picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", "")

        Call MISYU_GAMEN_EDIT()
        txtFOCUS.Focus()

    End Sub
    Private Sub btnKENSAKU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKENSAKU.Click
        txtFOCUS.Focus()
        Call TraceOut("btnKENSAKU_Click", 0)

        '2016.12.14 Add KPFP Start 
        '未収一覧
        If txtINDATA.Text.Length = 13 Then
            Dim strTmp As String = txtINDATA.Text
            btnKENSAKU_KAIJO_Click(sender, e)

            txtFOCUS.Text = strTmp & vbCrLf

        End If
        '2016.12.14 Add KPFP end


        lblHYOUI.Text = "調剤表示"

        ' The visible filter image decides which of the four filter arguments carries the input:
        ' patient number, kana name, month-day, or reception number. The other arguments are
        ' passed empty.
        If picJYOEN0_ON.Visible = True Then
            Call MISYU_KANJYA_GETALL(Me.picMISYU_ON.Visible, Me.picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, txtINDATA.Text, "", "", "")

        ElseIf picJYOEN1_ON.Visible = True Then
            Call MISYU_KANJYA_GETALL(Me.picMISYU_ON.Visible, Me.picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", txtINDATA.Text, "", "")

        ElseIf picJYOEN2_ON.Visible = True Then
            Dim strTmp As String
            ' Month and day are each padded to two digits. "3" and "7" give "0307", and two empty
            ' boxes give "00". Longer entries keep only their last two characters.
            strTmp = Microsoft.VisualBasic.Right("0" & txtINMM.Text, 2) & Microsoft.VisualBasic.Right("0" & txtINDD.Text, 2)
            Call MISYU_KANJYA_GETALL(Me.picMISYU_ON.Visible, Me.picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", strTmp, "")

        ElseIf picJYOEN3_ON.Visible = True Then
            ' The reception number is left-padded with zeros to five characters, so "42" becomes
            ' "00042", and only the last five characters are kept. After the reload,
            ' MISYU_SENTAKU(0) toggles the selection of row 0 straight away.
            Call MISYU_KANJYA_GETALL(Me.picMISYU_ON.Visible, Me.picNYUKIN_ON.Visible, Me.picURIKAKE_ON.Visible, "", "", "", Microsoft.VisualBasic.Right("00000" & txtINDATA.Text, 5))
            Call MISYU_SENTAKU(0)

        End If
        Call MISYU_GAMEN_EDIT()
    End Sub
    ''' <summary>
    ''' Fifty kana buttons share this handler. A button with an empty caption is ignored, and the
    ''' loop keeps scanning after a match.
    ''' </summary>
    Private Sub btnKANA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        txtFOCUS.Focus()

        For i = 0 To 49
            If btnKANA(i).Equals(sender) Then

                If btnKANA(i).Text = "" Then

                Else
                    Call REFRESH_KUBUN_HYOUJI("自動表示停止")   '20120315

                    ' Button 48 appends its caption only when the current text falls within one of
                    ' the listed half-width kana ranges by string comparison. Otherwise nothing
                    ' happens, and no search runs.
                    If i = 48 Then

                        Dim strTXT As String = txtINDATA.Text
                        Select Case strTXT
                            Case "ｶ" To "ｺ", "ｻ" To "ｿ", "ﾀ" To "ﾄ", "ﾊ" To "ﾎ"
                                txtINDATA.Text &= btnKANA(i).Text
                                txtINDATA.SelectionStart = txtINDATA.Text.Length
                                txtINDATA.SelectionLength = 0
                                Call btnKENSAKU_Click(sender, e)
                        End Select


                    ElseIf i = 49 Then
                        ' Button 49 requires exactly one character, and that character must be in
                        ' the ﾊ–ﾎ range, before it appends its caption and searches.
                        If txtINDATA.Text.Length = 1 Then
                            Dim strTXT As String = txtINDATA.Text
                            Select Case strTXT
                                Case "ﾊ" To "ﾎ"
                                    txtINDATA.Text &= btnKANA(i).Text
                                    txtINDATA.SelectionStart = txtINDATA.Text.Length
                                    txtINDATA.SelectionLength = 0
                                    Call btnKENSAKU_Click(sender, e)
                            End Select
                        End If
                    Else

                        '2015524 もし元の入力が"。」" ”） *=＊”などの記号なら，一度、あかさたなモードに戻す
                        KANAKEY_SKIP = 1
                        ' The kana filter is switched on first because that call clears txtINDATA.
                        ' The caption can only be written into the box afterwards. The flag is
                        ' reset right after the call so later clicks on the filter behave
                        ' normally.
                        Call picJYOEN1_OFF_Click(sender, e)
                        KANAKEY_SKIP = 0

                        txtINDATA.Text = btnKANA(i).Text
                        txtINDATA.SelectionStart = txtINDATA.Text.Length
                        txtINDATA.SelectionLength = 0

                        ' Any other button replaces the text with its caption, not appends it,
                        ' before searching.
                        Call btnKENSAKU_Click(sender, e)
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub picTODAY_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTODAY_OFF.Click
        picTODAY_ON.Visible = True
        txtFOCUS.Focus()
        ' Each today/past handler flips its image first, then HYOUJI_MODE_SET1 reads both images.
        ' If the function refuses the new state, the handler flips the image back.
        If HYOUJI_MODE_SET1() = False Then
            picTODAY_ON.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Both images on gives "全て", today only gives "当日" with pnlUKETSUKE shown, and past only gives
    ''' "過去". Both off returns False without reloading, so at least one of the two always stays on.
    ''' </summary>
    Private Function HYOUJI_MODE_SET1() As Boolean
        REFRESH_KUBUN_HYOUJI("自動表示停止")   '20120315
        HYOUJI_MODE_SET1 = False

        If picTODAY_ON.Visible = True Then
            If picKAKO_ON.Visible = True Then
                strSYOKAI_MODE = "全て"
                pnlUKETSUKE.Visible = False
            Else
                strSYOKAI_MODE = "当日"
                pnlUKETSUKE.Visible = True
            End If
        Else
            If picKAKO_ON.Visible = False Then
                Exit Function
            Else
                strSYOKAI_MODE = "過去"
                pnlUKETSUKE.Visible = False
            End If
        End If

        HYOUJI_MODE_SET1 = True

        Call MISYU_HYOUJI()

    End Function

    Private Sub picTODAY_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTODAY_ON.Click
        picTODAY_ON.Visible = False
        txtFOCUS.Focus()
        If HYOUJI_MODE_SET1() = False Then
            picTODAY_ON.Visible = True

        End If
    End Sub
    Private Sub picKAKO_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKAKO_OFF.Click
        picKAKO_ON.Visible = True
        txtFOCUS.Focus()
        If HYOUJI_MODE_SET1() = False Then
            picKAKO_ON.Visible = False
        End If
    End Sub
    Private Sub picKAKO_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picKAKO_ON.Click
        picKAKO_ON.Visible = False
        txtFOCUS.Focus()
        If HYOUJI_MODE_SET1() = False Then
            picKAKO_ON.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This handler only turns picMISYU_ON on. picMISYU_ON_Click is empty, so nothing here turns it
    ''' off.
    ''' </summary>
    Private Sub picMISYU_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMISYU_OFF.Click
        picMISYU_ON.Visible = True
        txtFOCUS.Focus()

        Call MISYU_HYOUJI()

    End Sub
    Private Sub picMISYU_ON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMISYU_ON.Click
    End Sub

    Private Sub picNYUKIN_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNYUKIN_OFF.Click
        picNYUKIN_ON.Visible = True
        txtFOCUS.Focus()

        Call MISYU_HYOUJI()

    End Sub

    ''' <summary>
    ''' Every toggle change goes through this method. It clears all filter state, the selected count
    ''' and btnMEMO. It then reloads without filter arguments, redraws, and re-enables
    ''' timKOUSIN_CHECK.
    ''' </summary>
    Private Sub MISYU_HYOUJI()
        picJYOEN0_ON.Visible = False
        picJYOEN1_ON.Visible = False
        picJYOEN2_ON.Visible = False
        picJYOEN3_ON.Visible = False
        pnlJYOKEN.Visible = False

        '20120417
        Me.btnKENSAKU_KAIJO.Visible = False

        Me.lblSELKENSU.Visible = False
        Me.btnMEMO.Visible = False

        Call TraceOut("MISYU_HYOUJI", 0)

        ' HAIRETSU_CLEAR runs before the header text is set and before the reload.
        Call HAIRETSU_CLEAR()

        ' The filter images were hidden just above, so this test in effect depends only on whether
        ' NYUKIN or URIKAKE is on.
        If (picNYUKIN_ON.Visible = True Or picURIKAKE_ON.Visible = True) And _
            picJYOEN0_ON.Visible = False And picJYOEN1_ON.Visible = False _
            And picJYOEN2_ON.Visible = False And picJYOEN3_ON.Visible = False Then  'v15.02
            ' The month count comes from M_SYSF_TB(23).PARA1 and is shown in full-width
            ' characters. When PARA1 is empty, the label shows three months.
            If M_SYSF_TB(23).PARA1 = "" Then
                lblHYOUI.Text = "調剤表示（検索条件の指定が無い時は過去３ヶ月まで表示）"
            Else
                lblHYOUI.Text = "調剤表示（検索条件の指定が無い時は過去" & StrConv(M_SYSF_TB(23).PARA1, vbWide) & "ヶ月まで表示）"
            End If
        Else
            lblHYOUI.Text = "調剤表示"
        End If

        Call MISYU_KANJYA_GETALL(Me.picMISYU_ON.Visible, Me.picNYUKIN_ON.Visible, picURIKAKE_ON.Visible, "", "", "", "")

        Call MISYU_GAMEN_EDIT()

        timKOUSIN_CHECK.Enabled = True
    End Sub
    Private Sub picNYUKIN_ON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picNYUKIN_ON.Click
        picNYUKIN_ON.Visible = False

        MISYU_HYOUJI()

    End Sub

    Private Sub picURIKAKE_OFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picURIKAKE_OFF.Click
        picURIKAKE_ON.Visible = True

        MISYU_HYOUJI()

    End Sub
    Private Sub picURIKAKE_ON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picURIKAKE_ON.Click
        picURIKAKE_ON.Visible = False

        MISYU_HYOUJI()

    End Sub

    Private Sub txtINDATA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINDATA.KeyPress
        Try
            ' DSP_ERROR_MSG is called with an empty message on every keystroke, before the key is
            ' examined.
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            'e.Handled = True だと、値が返らない
            Select Case e.KeyChar
                Case ChrW(Keys.Back)
                ' Enter is consumed and starts the search. Backspace and digits fall through with
                ' Handled left False, so they reach the box.
                Case ChrW(Keys.Enter)
                    e.Handled = True
                    Call btnKENSAKU_Click(sender, e)
                Case "0"c To "9"c
                Case Else
                    ' Outside the kana filter, every key but digits, Backspace and Enter is
                    ' discarded.
                    If picJYOEN1_ON.Visible = False Then
                        '数字モード
                        e.Handled = True
                    End If
            End Select
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "txtINDATA_KeyPress", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The month box accepts only digits and Backspace. Enter moves focus to the day box without
    ''' searching.
    ''' </summary>
    Private Sub txtINMM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINMM.KeyPress
        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            'e.Handled = True だと、値が返らない
            Select Case e.KeyChar
                Case "0"c To "9"c
                Case ChrW(Keys.Back)
                Case ChrW(Keys.Enter)
                    e.Handled = True
                    txtINDD.Focus()

                Case Else
                    '数字モード'
                    e.Handled = True
            End Select
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "txtINMM_KeyPress", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enter in the day box only moves focus to btnKENSAKU, so the birthday search still needs the
    ''' button to be pressed.
    ''' </summary>
    Private Sub txtINDD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINDD.KeyPress
        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            'e.Handled = True だと、値が返らない
            Select Case e.KeyChar
                Case "0"c To "9"c
                Case ChrW(Keys.Back)
                Case ChrW(Keys.Enter)
                    e.Handled = True
                    btnKENSAKU.Focus()

                Case Else
                    '数字モード'
                    e.Handled = True
            End Select
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "txtINDD_KeyPress", ex.Message)
        End Try
    End Sub

End Class
