' A selection form that lists rows of D_SYOHO_TB ten per page (intPAGE) and lets the user toggle
' rows by clicking any column label, then confirm them. Confirming writes a status and the POS
' number to DM_RZPT for every selected row, sets MISYU_MODE to "OK" and closes the form. Before
' that write, the partial-payment button sets ICHIBU_KBN and then reuses the same confirm handler.
' That path opens an amount dialog and spreads the entered amount over the selected rows. The
' form, the dialogs it opens and the table exchange data through shared globals such as D_SYOHO,
' D_SYOHO_CNT and the SYS_ variables.
Partial Public Class frm23処方せん選択
    Inherits System.Windows.Forms.Form

    Private Sub btnSENTAKU_Click(sender As Object, e As EventArgs) Handles btnSENTAKU.Click
        '選択データがあれば１枚ずつ金額指定
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Try
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            '一部入金処方せんは１枚だけとする
            Dim ICHIBU_KENSU As Integer = 0
            ' ICHIBU_KBN is consumed on entry, even if the handler then exits with no selection,
            ' so a later plain confirm skips the amount step.
            If ICHIBU_KBN = 1 Then
                ICHIBU_KENSU = 1
                ICHIBU_KBN = 0
            End If
            Dim SEL_KENSU As Integer = 0
            For w_CNT As Integer = 0 To D_SYOHO_CNT - 1
                If D_SYOHO_TB(w_CNT).SELKB = "1" Then
                    SEL_KENSU += 1
                End If
            Next
            ' With nothing selected, nothing is written and the form stays open.
            If SEL_KENSU = 0 Then
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "処方せんを選んでください。", True)
                Exit Sub
            End If
            If ICHIBU_KENSU = 1 Then
                ' D_SYOHO.FUTAN first holds the selected total; after the dialog it is read back
                ' as the entered amount.
                D_SYOHO.FUTAN = 0
                For w_CNT As Integer = 0 To D_SYOHO_CNT - 1
                    If D_SYOHO_TB(w_CNT).SELKB = "1" Then
                        D_SYOHO.FUTAN += D_SYOHO_TB(w_CNT).FUTAN
                    End If
                Next
                ' Keeps the original total, because D_SYOHO.FUTAN is read again after the dialog.
                Dim wSYOHO_GOUKEI As Integer
                wSYOHO_GOUKEI = D_SYOHO.FUTAN
                '金額を指定する画面を出す
                SYS_BLACKBACK_FORM = "frm34一部入金"
                Dim NEXT_FORM As New frm01BACKFORM
                NEXT_FORM.ShowDialog()
                ' On cancel the selections stay as they are, nothing is written and the form stays
                ' open.
                If frm34ICHIBU_RET = "CANCEL" Then Exit Sub
                '指定した金額より選択処方せん金額の方が大きい時はフォーカスがあたっている処方せんより決済する
                If wSYOHO_GOUKEI > D_SYOHO.FUTAN Then
                    ' Walks from last to first, using D_SYOHO.FUTAN as the amount left. Example
                    ' with A 3000, B 2000, C 1000 all selected and 2500 entered: C takes 1000,
                    ' leaving 1500. B is cut to 1500 with FUTA2 = 500, leaving 0. A is then
                    ' unselected.
                    For w_CNT As Integer = D_SYOHO_CNT - 1 To 0 Step -1
                        If D_SYOHO_TB(w_CNT).SELKB = "1" Then
                            If D_SYOHO.FUTAN = 0 Then
                                D_SYOHO_TB(w_CNT).SELKB = "0"
                            Else
                                ' The comparison is strict, so a row that exactly uses up the
                                ' amount keeps its full FUTAN and gets no FUTA2. Any row reached
                                ' after that is unselected.
                                If D_SYOHO_TB(w_CNT).FUTAN > D_SYOHO.FUTAN Then
                                    D_SYOHO_TB(w_CNT).FUTA2 = D_SYOHO_TB(w_CNT).FUTAN - D_SYOHO.FUTAN
                                    D_SYOHO_TB(w_CNT).FUTAN = D_SYOHO.FUTAN
                                    D_SYOHO.FUTAN = 0
                                Else
                                    D_SYOHO.FUTAN -= D_SYOHO_TB(w_CNT).FUTAN
                                End If
                            End If
                        End If
                    Next
                Else
                    ' When the entered amount is not below the selected total, the surplus goes
                    ' onto the first selected row of the list. Example: total 5000, entered 6000,
                    ' so the first selected row gains 1000.
                    For w_CNT As Integer = 0 To D_SYOHO_CNT - 1
                        If D_SYOHO_TB(w_CNT).SELKB = "1" Then
                            D_SYOHO_TB(w_CNT).FUTAN += D_SYOHO.FUTAN - wSYOHO_GOUKEI
                            Exit For
                        End If
                    Next
                End If
            End If
            ' Only rows still selected after the split are written, one statement each. If a
            ' statement fails, the handler catches it with the earlier rows already executed, and
            ' the form stays open.
            For w_CNT As Integer = 0 To D_SYOHO_CNT - 1
                If D_SYOHO_TB(w_CNT).SELKB = "1" Then
                    'マルポト情報にステータスを更新です
                    '変な方法ですが開始と取消しで使われるビットが違うのでしかたなし
                    Dim w_S As String = ""
                    w_S &= "UPDATE DM_RZPT"
                    w_S &= "   SET D0200 =  1"
                    w_S &= "     , D0205 =  " & SYS_POS_NO
                    ' Single quotes in SYNUM are doubled so the value stays inside the SQL string
                    ' literal.
                    w_S &= " WHERE D0020 = '" & Replace(D_SYOHO_TB(w_CNT).SYNUM, "'", "''") & "'"
                    MSTDB.Execute(w_S)
                End If
            Next
            ' The close button and the print button close without setting MISYU_MODE, so "OK"
            ' marks only this exit.
            MISYU_MODE = "OK"
            Close()
        Catch ex As Exception
            ERROR_MESSAGE("", System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the partial-payment flag so the shared confirm handler runs the amount dialog step.
    ''' </summary>
    Private Sub btnICHIBU_Click(sender As Object, e As EventArgs) Handles btnICHIBU.Click
        '最初に金額選択画面を出す
        ICHIBU_KBN = 1
        Call btnSENTAKU_Click(sender, e)
    End Sub

    ''' <summary>
    ''' For each row that is both selected and locked, unselects every selected row of the same
    ''' KANJA, including that row itself. Each of those rows is marked locked and its FUTAN is
    ''' subtracted from D_SYOHO_SELECT_KENSU. If anything changed, the page is redrawn and False is
    ''' returned; otherwise True.
    ''' </summary>
    Public Function MISYU_LOCK()
        '未収の会計中の対応
        '同一患者が複数ある場合は最新の未収のみが会計中で選択可のためあとのはＯＦＦ
        Dim i_CNT_HEIKOU As Integer
        Dim i_CNT_RIREKI As Integer
        Dim w_CHANGE As Integer = 0

        For i_CNT_HEIKOU = 0 To D_SYOHO_CNT - 1
            If D_SYOHO_TB(i_CNT_HEIKOU).SELKB = "1" And D_SYOHO_TB(i_CNT_HEIKOU).LOCK = "1" Then
                '他処理を選択したくても選択できません
                For i_CNT_RIREKI = 0 To D_SYOHO_CNT - 1
                    If D_SYOHO_TB(i_CNT_HEIKOU).KANJA = D_SYOHO_TB(i_CNT_RIREKI).KANJA And D_SYOHO_TB(i_CNT_RIREKI).SELKB = "1" Then
                        D_SYOHO_TB(i_CNT_RIREKI).SELKB = "0"
                        ' Setting LOCK here makes MISYU_SENTAKU refuse these rows afterwards.
                        D_SYOHO_TB(i_CNT_RIREKI).LOCK = "1"
                        D_SYOHO_SELECT_KENSU -= D_SYOHO_TB(i_CNT_RIREKI).FUTAN
                        TraceOut("未収問合せ　他レジと同一患者選択(" & D_SYOHO_TB(i_CNT_RIREKI).KANJA & ")", 0)
                        w_CHANGE = 1
                    End If
                Next
            End If
        Next
        '選択解除があった場合画面を書き直す
        If w_CHANGE = 1 Then
            Call SYOHO_GAMEN_EDIT()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each of the twelve label-array handlers finds which of the ten on-screen rows was clicked by
    ''' matching the control itself. It then toggles that row through MISYU_SENTAKU.
    ''' </summary>
    Private Sub lblCYODT_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblCYODT(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblUKENO_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblUKENO(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblKANID_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblKANID(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblNAMBK_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblNAMBK(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblNAMKA_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblNAMKA(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblKANNA_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblKANNA(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblHOKEN_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblHOKEN(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblSEXKB_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblSEXKB(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblBADAY_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblBADAY(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblMISYU_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblMISYU(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblKEIJO_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblKEIJO(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub lblBIKOU_Click(sender As Object, e As EventArgs)
        For i As Integer = 0 To 9
            If lblBIKOU(i).Equals(sender) = True Then
                Call MISYU_SENTAKU(i)
            End If
        Next
    End Sub

    Private Sub MISYU_SENTAKU(i As Integer)

        'ボタンON/OFF処理
        Dim intSENTAKU_POS As Integer
        ' Converts the screen row to a table index. For example, page 3, row 4 gives 2 * 10 + 4 =
        ' 24.
        intSENTAKU_POS = (intPAGE - 1) * 10 + i

        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        'ロック中（会計中）はクリックできず
        If D_SYOHO_TB(intSENTAKU_POS).LOCK > 0 Then
            D_SYOHO_TB(intSENTAKU_POS).SELKB = "0"
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "■ この処方せんは会計中のため選択できません。", True)
            Exit Sub
        End If

        If D_SYOHO_TB(intSENTAKU_POS).SELKB = "0" Then
            D_SYOHO_TB(intSENTAKU_POS).SELKB = "1"
            ' A selected row is painted Salmon. Unselecting lets GYO_COLOR restore the row's
            ' colour from its table entry.
            GYO_COLOR_SET(i, Color.Salmon)
        Else
            D_SYOHO_TB(intSENTAKU_POS).SELKB = "0"
            Call GYO_COLOR(i, intSENTAKU_POS)
        End If

    End Sub

    Private Sub btnCLOSE_Click(sender As Object, e As EventArgs) Handles btnCLOSE.Click
        Close()
    End Sub

    Private Sub btnDOWN_Click(sender As Object, e As EventArgs) Handles btnDOWN.Click
        ' Paging stays within 1 to intPAGE_MAX, and the page is redrawn only when it changes.
        If intPAGE < intPAGE_MAX Then
            intPAGE += 1
            Call SYOHO_GAMEN_EDIT()
        End If
    End Sub

    Private Sub btnUP_Click(sender As Object, e As EventArgs) Handles btnUP.Click

        If intPAGE > 1 Then
            intPAGE -= 1
            Call SYOHO_GAMEN_EDIT()
        End If
    End Sub

    ''' <summary>
    ''' These two pictures form a toggle. The visibility of picNYUKIN_ON is the only thing the two
    ''' clicks set differently before rebuilding the list.
    ''' </summary>
    Private Sub picNYUKIN_ON_Click(sender As Object, e As EventArgs) Handles picNYUKIN_ON.Click
        '未入金
        picNYUKIN_ON.Visible = False
        Call SYOHO_HYOUJI()
    End Sub

    ''' <summary>
    ''' D_SYOHO_CNT is cleared before SYOHO_GETALL is called for the KANJA of each selected
    ''' D_MISYU_TB row. The paging is then derived from the count that stands after the loop.
    ''' </summary>
    Private Sub SYOHO_HYOUJI()

        'MRKB1,2なら一覧を作成

        Dim INTCNT As Integer

        'SP_FLG=0の時はD_MISYU_CNT=0で
        D_SYOHO_CNT = 0
        For INTCNT = 0 To D_MISYU_CNT - 1
            If D_MISYU_TB(INTCNT).SELKB = "1" Then
                If SYOHO_GETALL(D_MISYU_TB(INTCNT).KANJA) = False Then
                    ' On a failed fetch the message is set directly, and intPAGE and the screen
                    ' are left unrefreshed.
                    lblERRMSG.Text = "未収情報の取得に失敗しました。"
                    Exit Sub
                End If
            End If
        Next

        intPAGE = 1
        ' Rounds up to whole pages: 23 rows give 3 pages. With 0 rows the maximum is 0, so the
        ' down button does nothing.
        intPAGE_MAX = Math.Ceiling(D_SYOHO_CNT / 10)

        Call SYOHO_GAMEN_EDIT()

    End Sub

    Private Sub picNYUKIN_OFF_Click(sender As Object, e As EventArgs) Handles picNYUKIN_OFF.Click
        '入金済
        picNYUKIN_ON.Visible = True
        Call SYOHO_HYOUJI()
    End Sub

    Private Sub picTECYO_Click(sender As Object, e As EventArgs)
        '検査手帳変更
        For i As Integer = 0 To 9
            ' The clicked row's keys are placed in the SYS_SANTEI_ globals, and SYS_BLACKBACK_FORM
            ' is set, before frm01BACKFORM is shown modally.
            If picSANT(i).Equals(sender) = True Then
                Dim intPOS As Integer
                intPOS = (intPAGE - 1) * 10 + i
                SYS_SANTEI_KANJA = D_SYOHO_TB(intPOS).KANJA
                SYS_SANTEI_CHDAT = D_SYOHO_TB(intPOS).CHDAT
                SYS_SANTEI_UKENO = D_SYOHO_TB(intPOS).UKENO
                SYS_SANTEI_SYNUM = D_SYOHO_TB(intPOS).SYNUM
                SYS_BLACKBACK_FORM = "frm24お薬手帳有無変更"
                Dim FORM_SAN As New frm01BACKFORM
                FORM_SAN.ShowDialog()
                Exit For
            End If
        Next
    End Sub

    Private Sub picMEMO_Click(sender As Object, e As EventArgs)
        '記事表示変更
        For i As Integer = 0 To 9
            ' Shows MRIYU, adding YOTEI in parentheses on a new line when it is not empty. The
            ' popup is placed 128 pixels below the row's panel and is hidden by the timer or by
            ' lblEND.
            If picMEMO(i).Equals(sender) = True Then
                Dim intPOS As Integer
                intPOS = (intPAGE - 1) * 10 + i
                lblMEMO.Text = D_SYOHO_TB(intPOS).MRIYU
                If D_SYOHO_TB(intPOS).YOTEI <> "" Then
                    lblMEMO.Text &= vbCrLf & "(" & D_SYOHO_TB(intPOS).YOTEI & ")"
                End If
                pnlMEMOMSG.Top = pnlMEMO(i).Top + 128
                pnlMEMOMSG.Visible = True
                timMEMO.Enabled = True
                Exit For
            End If
        Next
    End Sub

    Private Sub timMEMO_Tick(sender As Object, e As EventArgs) Handles timMEMO.Tick
        ' One-shot: the timer disables itself on its first tick.
        timMEMO.Enabled = False
        pnlMEMOMSG.Visible = False
    End Sub

    Private Sub lblEND_Click(sender As Object, e As EventArgs) Handles lblEND.Click
        pnlMEMOMSG.Visible = False
    End Sub

    Private Sub btnGOUKEI_Click(sender As Object, e As EventArgs) Handles btnGOUKEI.Click

        ' Prints, then closes without setting MISYU_MODE.
        Call SEIKYUSYO_REPORT_PRINT()
        Me.Close()
    End Sub

End Class
