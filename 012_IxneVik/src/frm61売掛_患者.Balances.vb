' Handles the receivables actions for the selected patient row: carrying the balance to the next
' month, zeroing it by adjustment, undoing either, and rebuilding the facility's carry-forward
' rows. Carry and adjust handlers set the confirmation globals, show frm01BACKFORM modally and act
' only when frm92KAKUNIN_STS is "YES". They then insert or delete D_KAIG rows keyed by D0010 to
' D0040, with D0040 at 1000, 2000 or 3000. Afterwards they shift KAKE_SSET.S1020 and S1030,
' refresh lblKIN3 and lblKIN4, and update row KNJAIDX of lvwICHIRAN and KAKE_KNJA. Recalculation
' deletes the facility's D_KAKE kind "2" rows before rebuilding them per period.
Partial Public Class frm61売掛_患者
    Inherits System.Windows.Forms.Form

    '/*****************************************************************************
    '/// <summary>
    '/// クリック
    '/// </summary>
    Private Sub btnKURIKOSHI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKURIKOSHI.Click
        Try
            ' KURIKOSHI equal to zero selects the carry path; any other value takes the undo path.
            If KURIKOSHI = 0 Then
                ' The dialog texts and SYS_BLACKBACK_FORM must be set before ShowDialog; the
                ' answer is read from frm92KAKUNIN_STS only after the modal form closes.
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "売掛残高を翌月に繰越しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                If frm92KAKUNIN_STS = "YES" Then
                    ' The first row, with D0040 at 1000, sits on the closing date and puts the
                    ' balance in D0090 with D0080 at zero.
                    D_KAIG.D0010 = SYS_KAKE_SIMEBI
                    D_KAIG.D0020 = KAKE_SSET.D0010
                    D_KAIG.D0030 = KAKE_KNJA.D0010
                    D_KAIG.D0040 = 1000
                    D_KAIG.D0050 = SYS_KAKE_SIMEBI
                    D_KAIG.D0060 = "2"                              '// 2:繰越
                    D_KAIG.D0070 = "残高翌月繰越"
                    D_KAIG.D0080 = 0
                    D_KAIG.D0090 = KAKE_KNJA.売掛残高
                    D_KAIG_INS()

                    ' Rebuilds the yyyyMMdd closing date as a Date, adds one day and formats it
                    ' back. A month-end closing date thus becomes the first of the next month,
                    ' crossing into the next year where needed. A string CDate cannot parse throws
                    ' and lands in the Catch.
                    Dim YM As String = DateAdd(DateInterval.Day, 1, CDate(Mid(SYS_KAKE_SIMEBI, 1, 4) & "/" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "/" & Mid(SYS_KAKE_SIMEBI, 7, 2))).ToString("yyyyMMdd")
                    ' The row's D0010 comes from SHIMEBI_SANTEI, given the next day and
                    ' KAKE_SSET.D0090, while D0050 keeps the next-day string itself.
                    D_KAIG.D0010 = SHIMEBI_SANTEI(YM, KAKE_SSET.D0090)
                    D_KAIG.D0020 = KAKE_SSET.D0010
                    D_KAIG.D0030 = KAKE_KNJA.D0010
                    ' The second row, with D0040 at 2000, mirrors the first by putting the balance
                    ' in D0080 and zero in D0090.
                    D_KAIG.D0040 = 2000
                    D_KAIG.D0050 = YM
                    D_KAIG.D0060 = "2"                              '// 2:繰越
                    D_KAIG.D0070 = "前月残高繰越"
                    D_KAIG.D0080 = KAKE_KNJA.売掛残高
                    D_KAIG.D0090 = 0
                    D_KAIG_INS()

                    ' Both totals move by the same amount, so their sum is kept; a balance of
                    ' 5,000 raises S1020 by 5,000 and lowers S1030 by 5,000.
                    KAKE_SSET.S1020 += KAKE_KNJA.売掛残高
                    KAKE_SSET.S1030 += -KAKE_KNJA.売掛残高

                    ' With the "#,#" format a zero total shows as an empty label.
                    lblKIN3.Text = Format(KAKE_SSET.S1020, "#,#")
                    lblKIN4.Text = Format(KAKE_SSET.S1030, "#,#")

                    ' Moves the billed amount into paid and zeroes it: billed 5,000 and paid 2,000
                    ' become paid 7,000 and billed 0. KAKE_KNJA then copies both values, so its
                    ' balance becomes 0.
                    D2_KNJA_TB(KNJAIDX).入金金額 += D2_KNJA_TB(KNJAIDX).売掛金額
                    D2_KNJA_TB(KNJAIDX).売掛金額 = 0
                    KAKE_KNJA.入金金額 = D2_KNJA_TB(KNJAIDX).入金金額
                    KAKE_KNJA.売掛残高 = D2_KNJA_TB(KNJAIDX).売掛金額

                    ' Column 6 shows the paid amount and column 7, the balance, is blanked.
                    lvwICHIRAN.Items(KNJAIDX).SubItems(6).Text = Format(KAKE_KNJA.入金金額, "#,#")
                    lvwICHIRAN.Items(KNJAIDX).SubItems(7).Text = ""


                End If
            Else               '//  繰越を取消
                ' The undo confirmation follows the same global-then-ShowDialog order as the carry
                ' path.
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "翌月に繰越した売掛残高を取消しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                If frm92KAKUNIN_STS = "YES" Then
                    ' The delete uses the same four keys as the insert, so only the row with D0040
                    ' at 1000 for this period, facility and patient is targeted.
                    D_KAIG.D0010 = SYS_KAKE_SIMEBI
                    D_KAIG.D0010 = SYS_KAKE_SIMEBI
                    D_KAIG.D0020 = KAKE_SSET.D0010
                    D_KAIG.D0030 = KAKE_KNJA.D0010
                    D_KAIG.D0040 = 1000
                    D_KAIG_DEL()


                    ' The next-period key is derived exactly as on insert, so it reaches the row
                    ' with D0040 at 2000.
                    Dim YM As String = DateAdd(DateInterval.Day, 1, CDate(Mid(SYS_KAKE_SIMEBI, 1, 4) & "/" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "/" & Mid(SYS_KAKE_SIMEBI, 7, 2))).ToString("yyyyMMdd")
                    D_KAIG.D0010 = SHIMEBI_SANTEI(YM, KAKE_SSET.D0090)
                    D_KAIG.D0020 = KAKE_SSET.D0010
                    D_KAIG.D0030 = KAKE_KNJA.D0010
                    D_KAIG.D0040 = 2000
                    D_KAIG_DEL()

                    ' The reversal uses KURIKOSHI_GAKU rather than the current balance, which the
                    ' carry path left at 0.
                    KAKE_SSET.S1020 -= KURIKOSHI_GAKU
                    KAKE_SSET.S1030 += KURIKOSHI_GAKU

                    lblKIN3.Text = Format(KAKE_SSET.S1020, "#,#")
                    lblKIN4.Text = Format(KAKE_SSET.S1030, "#,#")

                    lvwICHIRAN.Items(KNJAIDX).SubItems(6).Text = ""
                    lvwICHIRAN.Items(KNJAIDX).SubItems(7).Text = Format(KURIKOSHI_GAKU, "#,#")
                    ' The paid amount drops by KURIKOSHI_GAKU and the balance is set back to it.
                    KAKE_KNJA.入金金額 -= KURIKOSHI_GAKU
                    KAKE_KNJA.売掛残高 = KURIKOSHI_GAKU


                End If
            End If


        Catch ex As Exception
            ' Errors are reported under the handler name. Rows already inserted or deleted before
            ' the failure stay as they are.
            Call ERROR_MESSAGE("", "btnKURIKOSHI_Click", ex.Message)
        End Try
    End Sub

    '/*****************************************************************************
    '/// <summary>
    '/// ヘルプ
    '/// </summary>
    Private Sub picHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHELP.Click
        ' Opens help for this screen's title with the key "H05_02".
        HELP_GAMEN(lblTITLE.Text, "H05_02")
    End Sub

    '/*****************************************************************************
    '/// <summary>
    '/// クリック
    '/// </summary>
    Private Sub btnCHOSEI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHOSEI.Click
        Try
            ' CHOSEI equal to zero selects the adjustment; any other value undoes it.
            If CHOSEI = 0 Then
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "売掛残高を調整してゼロにしますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                If frm92KAKUNIN_STS = "YES" Then
                    ' Adjustment writes a single row, with D0040 at 3000 and kind "3", on the
                    ' closing date with the balance in D0090.
                    D_KAIG.D0010 = SYS_KAKE_SIMEBI
                    D_KAIG.D0020 = KAKE_SSET.D0010
                    D_KAIG.D0030 = KAKE_KNJA.D0010
                    D_KAIG.D0040 = 3000
                    D_KAIG.D0050 = SYS_KAKE_SIMEBI
                    D_KAIG.D0060 = "3"                              '// 3:調整
                    D_KAIG.D0070 = "売掛残高調整"
                    D_KAIG.D0080 = 0
                    D_KAIG.D0090 = KAKE_KNJA.売掛残高
                    D_KAIG_INS()

                    ' The totals shift exactly as in the carry path.
                    KAKE_SSET.S1020 += KAKE_KNJA.売掛残高
                    KAKE_SSET.S1030 += -KAKE_KNJA.売掛残高

                    lblKIN3.Text = Format(KAKE_SSET.S1020, "#,#")
                    lblKIN4.Text = Format(KAKE_SSET.S1030, "#,#")

                    ' Column 6 takes the adjusted balance. Column 7 gets the literal "0" rather
                    ' than a formatted value, so it shows 0 instead of blank.
                    lvwICHIRAN.Items(KNJAIDX).SubItems(6).Text = Format(KAKE_KNJA.売掛残高, "#,#")
                    lvwICHIRAN.Items(KNJAIDX).SubItems(7).Text = "0"
                    ' The balance is added to paid before it is zeroed; swapping these two lines
                    ' would add nothing.
                    KAKE_KNJA.入金金額 += KAKE_KNJA.売掛残高
                    KAKE_KNJA.売掛残高 = 0


                End If
            Else               '//  調整を取消
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "調整した売掛残高を取消しますか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                If frm92KAKUNIN_STS = "YES" Then
                    ' Deletes only the adjustment row keyed with D0040 at 3000.
                    D_KAIG.D0010 = SYS_KAKE_SIMEBI
                    D_KAIG.D0020 = KAKE_SSET.D0010
                    D_KAIG.D0030 = KAKE_KNJA.D0010
                    D_KAIG.D0040 = 3000
                    D_KAIG_DEL()

                    ' The totals are reversed by CHOSEI_GAKU, and then the row and KAKE_KNJA are
                    ' restored from the same amount.
                    KAKE_SSET.S1020 -= CHOSEI_GAKU
                    KAKE_SSET.S1030 += CHOSEI_GAKU

                    lblKIN3.Text = Format(KAKE_SSET.S1020, "#,#")
                    lblKIN4.Text = Format(KAKE_SSET.S1030, "#,#")

                    lvwICHIRAN.Items(KNJAIDX).SubItems(6).Text = "0"
                    lvwICHIRAN.Items(KNJAIDX).SubItems(7).Text = Format(CHOSEI_GAKU, "#,#")
                    KAKE_KNJA.入金金額 -= CHOSEI_GAKU
                    KAKE_KNJA.売掛残高 = CHOSEI_GAKU

                End If
            End If


        Catch ex As Exception
            Call ERROR_MESSAGE("", "btnCHOSEI_Click", ex.Message)
        End Try
    End Sub

    '/*****************************************************************************
    '/// <summary>
    '/// クリック
    '/// </summary>
    Private Sub btnSAIKEISAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAIKEISAN.Click
        Try
            Dim SQL As String = ""

            SQL = ""
            ' Removes every kind "2" row for the facility, across all periods, so each rerun
            ' rebuilds them without duplicates.
            SQL = SQL & "DELETE FROM D_KAKE"
            SQL = SQL & " WHERE D0020 = '2'"
            SQL = SQL & "   AND D0030 =  " & KAKE_SSET.D0010
            MSTDB.Execute(SQL)

            SQL = ""
            ' Each distinct period with kind "1" rows for the facility is listed in ascending
            ' order.
            SQL = SQL & "SELECT DISTINCT D0010"
            SQL = SQL & "  FROM D_KAKE"
            SQL = SQL & " WHERE D0020 = '1'"
            SQL = SQL & "   AND D0030 =  " & KAKE_SSET.D0010
            SQL = SQL & " ORDER BY D0010"
            RS_D_KAKE = MSTDB.Execute(SQL)

            With RS_D_KAKE
                Do Until .EOF
                    Dim KNJA_D0010 As String
                    ' A null period is passed on as an empty string.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        KNJA_D0010 = ""
                    Else
                        KNJA_D0010 = .Fields("D0010").Value
                    End If
                    Call KANJYA_ZANDAKA_SAIKEISAN(KNJA_D0010, KAKE_SSET.D0010)

                    .MoveNext()
                Loop

                ' The recordset is closed and released only after every period has been processed.
                .Close()
            End With
            RS_D_KAKE = Nothing

            ' The completion message appears only when no step threw.
            MsgBox("更新完了")

        Catch ex As Exception
            Call ERROR_MESSAGE("", "btnSAIKEISAN_Click", ex.Message)
        End Try
    End Sub

    '/*****************************************************************************
    '// 処理：患者別 売掛残高を再計算する
    '/*****************************************************************************
    Private Sub KANJYA_ZANDAKA_SAIKEISAN(ByVal strSIME As String,
                                         ByVal intSISETSU As Integer)

        '// 患者一覧取得 （売掛金額を取得）
        If DM_KNJA_GETALL_URIKAKE(strSIME, intSISETSU, False, "", "") = True Then
            ' Rows come from the table that DM_KNJA_GETALL_URIKAKE fills; when it returns False,
            ' nothing is written.
            For DM_KNJA_IDX As Integer = 0 To DM_KNJA_CNT - 1
                Dim DM_ZAN As Integer
                ' Residual is billed minus paid: 8,000 billed and 3,000 paid give 5,000. A
                ' negative residual is written too, and only zero is skipped.
                DM_ZAN = DM_KNJA_TB(DM_KNJA_IDX).売掛金額 - DM_KNJA_TB(DM_KNJA_IDX).入金金額
                If DM_ZAN <> 0 Then
                    ' Each residual becomes a kind "2" D_KAKE row for this period, facility and
                    ' patient, with the residual in D0050.
                    D_KAKE.D0010 = strSIME                              '// Ｄ０１０  .....  処理年月(YYYYMM)
                    D_KAKE.D0020 = "2"                                  '// Ｄ０２０  .....  処理区分 (1:処理月計上 2:繰越 3:調整)
                    D_KAKE.D0030 = intSISETSU                           '// Ｄ０３０  .....  施設ID
                    D_KAKE.D0040 = DM_KNJA_TB(DM_KNJA_IDX).D0010        '// Ｄ０４０  .....  患者ID
                    D_KAKE.D0050 = DM_ZAN                               '// Ｄ０５０  .....  売掛金額
                    D_KAKE.D0060 = ""                                   '// Ｄ０６０  .....  備考
                    D_KAKE_INS()
                End If

            Next
        End If

    End Sub

    '/*****************************************************************************
    '// リスト選択変更
    '/*****************************************************************************
    Private Sub lvwICHIRAN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwICHIRAN.SelectedIndexChanged
    End Sub

End Class
