' Computes the tax already included in each sales line's price for one tax rate, and handles
' several form events. NEBIKIGO_UCHIZEI_KEISAN works on amounts after discount and
' NEBIKIMAE_UCHIZEI_KEISAN on amounts before it. Both truncate each line's tax and compare the sum
' with a total from ZEI_KEISAN. They spread the difference one unit per line through the shared
' SORT_WORK buffer, ordered by fractional remainder, then write back to URIAGE_MEISAI. The
' handlers keep focus on txtINDATA, lock column widths, show dialogs by filling shared globals
' before opening frm01BACKFORM modally, and import chosen prescription entries into B_SYOHO_TB.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 内税商品の値引後内税計算
    ''' </summary>
    ''' <param name="intRATE"></param>
    ''' <remarks></remarks>
    Private Sub NEBIKIGO_UCHIZEI_KEISAN(ByVal intRATE As Integer)

        ' Selects rows that are not deleted (DELFG "0"), have D0110 "1" and have D0115 equal to
        ' intRATE; each gets a truncated tax share of its net amount KINGK − KINNB, and the
        ' shortfall against ZEI_KEISAN's total is spread so the rows' INTAX add up to that total.
        ' URIAGE_MEISAI is written only in the final loop, so an exception caught here leaves the
        ' rows unchanged.
        Try

            If ANBUN_LOG_DSP = True Then
                TraceOut("--------------- 内税商品の値引後内税計算 ----------------", 1)
            End If

            '/* 引後内税計算 */
            If URIAGE_MEISAI_CNT = 0 Then
                Exit Sub
            End If

            ' SORT_WORK is shared state; each row adds at most one entry, so one slot per row
            ' suffices, and every entry used below is rewritten.
            ReDim Preserve SORT_WORK(URIAGE_MEISAI_CNT - 1)
            SORT_WORK_CNT = 0

            Dim intKINZEI As Integer
            Dim intSAGA As Integer
            Dim intGOKEI As Integer
            Dim intKINGK As Integer
            Dim intZEIGD As Double
            Dim intZEI As Integer
            Dim intZEIGK As Integer
            Dim intTEIKE As Short
            Dim intIN As Short
            Dim intW As Short
            Dim SortArrays() As MySORT

            intKINZEI = 0
            intSAGA = 0
            Dim intCnt As Short
            For intCnt = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(intCnt)
                    If .DELFG = "0" Then
                        If .D0110 = "1" Then
                            If .D0115 = intRATE Then
                                SORT_WORK(SORT_WORK_CNT).GYONO = intCnt

                                ' Worked example at rate 10: KINGK 1000 with no discount gives
                                ' 1000×10/110 = 90.909…, so ZEIGK 90 and HASUU 0.90909; a second
                                ' row of 500 gives 45.4545…, ZEIGK 45, HASUU 0.45455.
                                intKINGK = .KINGK - .KINNB
                                intKINZEI = intKINZEI + intKINGK
                                intZEIGD = CDec(intKINGK * CShort(intRATE) / (100 + CShort(intRATE)))
                                ' Fix truncates toward zero, so a negative amount gives a negative
                                ' tax and a negative fraction instead of rounding down.
                                SORT_WORK(SORT_WORK_CNT).ZEIGK = CInt(Fix(intZEIGD))
                                intSAGA = intSAGA + SORT_WORK(SORT_WORK_CNT).ZEIGK

                                ' Five decimals are kept because the fraction is later scaled by
                                ' 100000 into an integer sort key.
                                SORT_WORK(SORT_WORK_CNT).HASUU = Format(intZEIGD - SORT_WORK(SORT_WORK_CNT).ZEIGK, "0.00000")
                                SORT_WORK(SORT_WORK_CNT).CHOSE = ""
                                SORT_WORK_CNT = SORT_WORK_CNT + 1

                            End If

                        End If

                    End If

                End With

            Next

            ' With no matching rows nothing is written and the rows keep their earlier INTAX.
            If SORT_WORK_CNT = 0 Then
                If ANBUN_LOG_DSP = True Then
                    TraceOut("按分対象商品無し", 1)
                End If

                Exit Sub
            End If

            ' Tax on the summed net amount; in the example the sum is 1500, and if ZEI_KEISAN
            ' returns 136 it exceeds the truncated sum 135 by one.
            intZEI = ZEI_KEISAN(1, intKINZEI, CShort(intRATE))

            ReDim SortArrays(SORT_WORK_CNT - 1)

            For intCnt = 0 To SORT_WORK_CNT - 1
                ' The key is the fraction in units of 0.00001 (0.90909 becomes 90909); the second
                ' argument indexes SORT_WORK, not URIAGE_MEISAI.
                SortArrays(intCnt) = New MySORT(CInt(SORT_WORK(intCnt).HASUU * 100000), intCnt)
            Next

            ' Array.Sort follows MySORT's own comparison; reversing puts the entries it ranks
            ' highest at the front, which the add loop uses first and the subtract loop uses last.
            System.Array.Sort(SortArrays)
            System.Array.Reverse(SortArrays)

            ' The add branch walks from the front and the subtract branch from the back, wrapping
            ' round when the difference exceeds the entry count, so one row can be changed more
            ' than once. In the example the single extra unit goes to the first sorted entry;
            ' CHOSE "*" marks every adjusted row.
            If intZEI > intSAGA Then
                intTEIKE = intZEI - intSAGA

                intIN = 0
                For intCnt = 0 To intTEIKE - 1
                    intW = SortArrays(intIN).Indx
                    intIN = intIN + 1
                    If intIN >= SortArrays.Length Then
                        intIN = 0
                    End If
                    SORT_WORK(intW).ZEIGK = SORT_WORK(intW).ZEIGK + 1
                    SORT_WORK(intW).CHOSE = "*"
                Next

            ElseIf intZEI < intSAGA Then

                ' Reached when ZEI_KEISAN's total is below the truncated sum, which can happen
                ' with negative amounts since Fix moves them toward zero.
                intTEIKE = intSAGA - intZEI

                intIN = SortArrays.Length - 1
                For intCnt = 0 To intTEIKE - 1
                    intW = SortArrays(intIN).Indx
                    intIN = intIN - 1
                    If intIN < 0 Then
                        intIN = SortArrays.Length - 1
                    End If
                    SORT_WORK(intW).ZEIGK = SORT_WORK(intW).ZEIGK - 1
                    SORT_WORK(intW).CHOSE = "*"
                Next

            End If

            ' GYONO maps each entry back to its row; rows that were not selected keep their INTAX,
            ' CHOSE and HASUU.
            For intCnt = 0 To SORT_WORK_CNT - 1
                intIN = SORT_WORK(intCnt).GYONO
                URIAGE_MEISAI(intIN).INTAX = SORT_WORK(intCnt).ZEIGK
                URIAGE_MEISAI(intIN).CHOSE = SORT_WORK(intCnt).CHOSE
                URIAGE_MEISAI(intIN).HASUU = SORT_WORK(intCnt).HASUU
            Next

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "NEBIKIGO_UCHIZEI_KEISAN", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' 内税商品の値引前内税計算
    ''' </summary>
    ''' <param name="intRATE"></param>
    ''' <remarks></remarks>
    Private Sub NEBIKIMAE_UCHIZEI_KEISAN(ByVal intRATE As Integer)
        Dim intZEI As Integer

        ' Rows without a discount (KINNB 0) keep their current INTAX; their sum is taken from the
        ' total tax on all rows' gross KINGK, and the rest is spread over discounted rows by the
        ' same truncate-and-adjust scheme. Each discounted row then gets its pre-discount tax in
        ' INTAX and the change from its former INTAX in INTNB.
        Try

            If ANBUN_LOG_DSP = True Then
                TraceOut("--------------- 内税商品の値引前内税計算 ----------------", 1)
            End If

            If URIAGE_MEISAI_CNT = 0 Then
                Exit Sub
            End If

            ReDim Preserve SORT_WORK(URIAGE_MEISAI_CNT - 1)

            HInTaxR = 0
            Dim intCnt As Short
            Dim intIn As Short
            Dim intW As Short
            Dim intSAGA As Integer
            Dim SortArrays() As MySORT

            intCnt = 0
            intIn = 0
            intW = 0
            intSAGA = 0
            ' First pass: tax already held by undiscounted rows, taken from INTAX as it stands
            ' rather than recomputed.
            For intCnt = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(intCnt)
                    If .DELFG = "0" Then
                        If .D0110 = "1" Then
                            If .KINNB = 0 AndAlso .D0115 = intRATE Then
                                intSAGA = intSAGA + .INTAX
                            End If
                        End If
                    End If
                End With
            Next


            Dim intGOKEI As Integer
            Dim intKINGK As Integer
            Dim intKINGD As Integer
            Dim intKINZEI As Integer
            Dim intZEI_GENGAK As Double

            intGOKEI = 0
            intKINGD = 0
            intKINZEI = 0
            SORT_WORK_CNT = 0
            ' Second pass: intGOKEI totals KINGK over every matching row, discounted or not, but
            ' only discounted rows become entries, and their tax uses gross KINGK, ignoring KINNB.
            For intCnt = 0 To URIAGE_MEISAI_CNT - 1
                With URIAGE_MEISAI(intCnt)
                    If .DELFG = "0" Then
                        If .D0110 = "1" Then
                            If .D0115 = intRATE Then
                                intGOKEI = intGOKEI + .KINGK
                                If .KINNB <> 0 Then
                                    intKINGK = .KINGK
                                    intKINGD = intKINGD + intKINGK
                                    SORT_WORK(SORT_WORK_CNT).GYONO = intCnt

                                    intZEI_GENGAK = intKINGK * CShort(intRATE) / (100 + CShort(intRATE))
                                    SORT_WORK(SORT_WORK_CNT).ZEIGK = CInt(Fix(intZEI_GENGAK))
                                    intKINZEI = intKINZEI + SORT_WORK(SORT_WORK_CNT).ZEIGK

                                    '//明細の端数をセット
                                    SORT_WORK(SORT_WORK_CNT).HASUU = Format(intZEI_GENGAK - SORT_WORK(SORT_WORK_CNT).ZEIGK, "0.00000")

                                    SORT_WORK(SORT_WORK_CNT).CHOSE = ""

                                    SORT_WORK_CNT = SORT_WORK_CNT + 1
                                End If
                            End If
                        End If
                    End If
                End With
            Next

            ' Reached when no matching row has a discount; no row is changed.
            If SORT_WORK_CNT = 0 Then
                If ANBUN_LOG_DSP = True Then
                    TraceOut("按分対象商品無し", 1)
                End If

                Exit Sub
            End If

            ' Example at rate 10: a 1000 row without discount holding INTAX 91 and a discounted
            ' 500 row; gross 1500; if ZEI_KEISAN returns 136, the discounted rows share 136 − 91 =
            ' 45, equal to the truncated 45 for 500, so no adjustment is made.
            intZEI = ZEI_KEISAN(1, intGOKEI, CShort(intRATE)) - intSAGA


            ReDim SortArrays(SORT_WORK_CNT - 1)

            For intCnt = 0 To SORT_WORK_CNT - 1
                SortArrays(intCnt) = New MySORT(CInt(SORT_WORK(intCnt).HASUU * 100000), intCnt)
            Next


            System.Array.Sort(SortArrays)
            System.Array.Reverse(SortArrays)

            Dim intTEIKE As Short

            ' Same front/back round-robin as the after-discount method, but compared with
            ' intKINZEI, the truncated sum of discounted rows only.
            If intZEI > intKINZEI Then
                intTEIKE = intZEI - intKINZEI
                intIn = 0
                For intCnt = 0 To intTEIKE - 1
                    intW = SortArrays(intIn).Indx
                    intIn = intIn + 1
                    If intIn >= SortArrays.Length Then
                        intIn = 0
                    End If
                    SORT_WORK(intW).ZEIGK = SORT_WORK(intW).ZEIGK + 1
                    SORT_WORK(intW).CHOSE = "*"
                Next

            ElseIf intZEI < intKINZEI Then

                intTEIKE = intKINZEI - intZEI

                intIn = SortArrays.Length - 1
                For intCnt = 0 To intTEIKE - 1
                    intW = SortArrays(intIn).Indx
                    intIn = intIn - 1
                    If intIn < 0 Then
                        intIn = SortArrays.Length - 1
                    End If
                    SORT_WORK(intW).ZEIGK = SORT_WORK(intW).ZEIGK - 1
                    SORT_WORK(intW).CHOSE = "*"
                Next

            End If

            For intCnt = 0 To SORT_WORK_CNT - 1
                intIn = SORT_WORK(intCnt).GYONO
                ' INTNB must be taken before INTAX is overwritten: it is the new pre-discount tax
                ' minus the INTAX the row held on entry, so the log's INTAX − INTNB gives back
                ' that entry value.
                URIAGE_MEISAI(intIn).INTNB = SORT_WORK(intCnt).ZEIGK - URIAGE_MEISAI(intIn).INTAX
                URIAGE_MEISAI(intIn).INTAX = SORT_WORK(intCnt).ZEIGK
                URIAGE_MEISAI(intIn).CHOSE = SORT_WORK(intCnt).CHOSE
                URIAGE_MEISAI(intIn).HASUU = SORT_WORK(intCnt).HASUU
            Next

            ' Logs the gross total with its full tax, the undiscounted part with intSAGA, the
            ' discounted part with its share, and the truncated sum with the remainder that was
            ' spread.
            If ANBUN_LOG_DSP = True Then
                TraceOut("値引前売上金額" & intGOKEI & vbTab & "内税：" & (intZEI + intSAGA), 1)
                TraceOut("　値引禁止売上" & (intGOKEI - intKINGD) & vbTab & "内税：" & intSAGA, 1)
                TraceOut("　値引可能売上" & intKINGD & vbTab & "内税：" & intZEI, 1)
                TraceOut("明細計算内税計" & intKINZEI & vbTab & "端数：" & (intZEI - intKINZEI), 1)

                Dim strTMP As String

                strTMP = ""
                strTMP = strTMP & "商品コード" & vbTab
                strTMP = strTMP & "引後額" & vbTab
                strTMP = strTMP & "引後税" & vbTab
                strTMP = strTMP & "引前額" & vbTab
                strTMP = strTMP & "引前税" & vbTab
                strTMP = strTMP & "端数" & vbTab
                strTMP = strTMP & "引内税" & vbTab
                strTMP = strTMP & "商品名" & vbTab

                TraceOut(strTMP, 1)

                ' The table lists every row, including deleted rows and rows of other rates.
                For intCnt = 0 To URIAGE_MEISAI_CNT - 1

                    strTMP = ""
                    If URIAGE_MEISAI(intCnt).D0060 = "" Then
                        ' Without D0060 the numeric D0050 is printed; either code is padded or cut
                        ' to 13 characters so the columns line up.
                        strTMP = strTMP & Microsoft.VisualBasic.Left(CStr(CInt(URIAGE_MEISAI(intCnt).D0050)) & Space(13), 13) & vbTab
                    Else
                        strTMP = strTMP & Microsoft.VisualBasic.Left(URIAGE_MEISAI(intCnt).D0060 & Space(13), 13) & vbTab
                    End If

                    strTMP = strTMP & CInt(URIAGE_MEISAI(intCnt).KINGK - URIAGE_MEISAI(intCnt).NEBKN) & vbTab
                    strTMP = strTMP & CInt(URIAGE_MEISAI(intCnt).INTAX - URIAGE_MEISAI(intCnt).INTNB) & vbTab

                    strTMP = strTMP & URIAGE_MEISAI(intCnt).KINGK & vbTab
                    strTMP = strTMP & URIAGE_MEISAI(intCnt).INTAX & URIAGE_MEISAI(intCnt).CHOSE & vbTab
                    strTMP = strTMP & URIAGE_MEISAI(intCnt).HASUU & vbTab
                    strTMP = strTMP & URIAGE_MEISAI(intCnt).INTNB & vbTab
                    strTMP = strTMP & URIAGE_MEISAI(intCnt).D0070 & vbTab

                    TraceOut(strTMP, 1)
                Next

            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "NEBIKI_UCHIZEI_KEISAN", ex.Message)
        End Try
    End Sub

    Private Sub lvwBUMON_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sends focus back to the main input box so keyboard entry continues after using the list.
        Me.txtINDATA.Focus()
    End Sub

    Private Sub lvwCommon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.txtINDATA.Focus()
    End Sub

    Private Sub lvwUriage_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs)
        ' Restoring the current width and cancelling stops the user from resizing lvwUriage's
        ' columns.
        e.NewWidth = lvwUriage.Columns(e.ColumnIndex).Width
        e.Cancel = True
    End Sub

    Private Sub MenuStrip1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only the Alt (Menu) key or F10 is accepted on the menu strip; any other key shows an
        ' error, while an accepted key clears the status message.
        If e.KeyCode <> System.Windows.Forms.Keys.Menu And e.KeyCode <> System.Windows.Forms.Keys.F10 Then
            Call DISP_ERRMSG("Altキーを押してください。", "Error")
            Exit Sub
        End If
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
    End Sub

    Private Sub lblINFOX_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' False means linked, so YES unlinks; in the other branch YES relinks. Any other
            ' answer leaves the flag as it was.
            If INFOX_ONETIME_OFF = False Then
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "INFOX端末は連動中です。"
                frm92KAKUNIN_MSG2 = "連動を解除しますか？"
                frm92KAKUNIN_MSG3 = ""

                ' frm01BACKFORM is opened modally with SYS_BLACKBACK_FORM naming the dialog; the
                ' answer comes back in the shared frm92KAKUNIN_STS, so the message globals must be
                ' set before this.
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frm98 As New frm01BACKFORM
                frm98.ShowDialog()
                frm98.Dispose()

                If frm92KAKUNIN_STS = "YES" Then
                    INFOX_ONETIME_OFF = True
                End If

            Else

                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "INFOX端末は非連動中です。"
                frm92KAKUNIN_MSG2 = "連動しますか？"
                frm92KAKUNIN_MSG3 = ""

                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frm98 As New frm01BACKFORM
                frm98.ShowDialog()
                frm98.Dispose()

                If frm92KAKUNIN_STS = "YES" Then
                    INFOX_ONETIME_OFF = False
                End If

            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblINFOX_Click", ex.Message)
        End Try
    End Sub

    Private Sub lblERRARM_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            frm91KAKUNIN_TITLE = "確認"
            frm91KAKUNIN_MSG1 = "マスタデータ更新エラー"
            frm91KAKUNIN_MSG2 = SYS_DBMGR_ERROR1
            frm91KAKUNIN_MSG3 = SYS_DBMGR_ERROR2 & " "

            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim frm98 As New frm01BACKFORM
            frm98.ShowDialog()

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblERRARM_Click", ex.Message)
        End Try
    End Sub

    Private Sub lblERRARM3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            frm91KAKUNIN_TITLE = "確認"
            frm91KAKUNIN_MSG1 = SYS_MSTDB_ERR_MSG1
            frm91KAKUNIN_MSG2 = SYS_MSTDB_ERR_MSG2
            frm91KAKUNIN_MSG3 = " "

            ' The dialog opens only when a message exists; an empty SYS_MSTDB_ERR_MSG1 makes the
            ' click show nothing.
            If frm91KAKUNIN_MSG1 <> "" Then
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim frm98 As New frm01BACKFORM
                frm98.ShowDialog()
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblERRARM3_Click", ex.Message)
        End Try
    End Sub

    Private Sub lblERRARM4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            frm91KAKUNIN_TITLE = "確認"
            frm91KAKUNIN_MSG1 = SYS_EJNL_ERRMSG1
            frm91KAKUNIN_MSG2 = SYS_EJNL_ERRMSG2
            frm91KAKUNIN_MSG3 = " "

            ' Same empty-message guard as lblERRARM3_Click, for the SYS_EJNL messages.
            If frm91KAKUNIN_MSG1 <> "" Then
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim frm98 As New frm01BACKFORM
                frm98.ShowDialog()
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lblERRARM4_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnICHIBU_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        ' fMouseOnBtn records that the pointer is over the button; the matching MouseLeave clears
        ' it and returns focus to txtINDATA.
        fMouseOnBtn = True
    End Sub

    Private Sub btnICHIBU_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        fMouseOnBtn = False
        Me.txtINDATA.Focus()

    End Sub

    Private Sub btnKAJYOU_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        fMouseOnBtn = True
    End Sub

    Private Sub btnKAJYOU_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        fMouseOnBtn = False
        Me.txtINDATA.Focus()

    End Sub

    Private Sub lvwTRICODE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.txtINDATA.Focus()
    End Sub

    Private Sub KINOU_BUTTON_SET(ByVal strKUBUN As String)

        ' Only the empty key is handled, clearing the five function-button captions; any other
        ' value leaves them unchanged.
        Select Case strKUBUN
            Case ""
                btnKINOU01.Text = ""
                btnKINOU02.Text = ""
                btnKINOU03.Text = ""
                btnKINOU04.Text = ""
                btnKINOU05.Text = ""
        End Select
    End Sub

    Private Sub KINOU_CHOZAI_FUTANKIN()

        ' SYS_RESCON_MODE is 1 while this runs and set back to 0 after the Try block; the two Exit
        ' Sub exits inside the Try return before that line.
        SYS_RESCON_MODE = 1
        SYS_DATA_KOUSINCHU = 0

        Try
            MISYU_MODE = ""
            URIKAKE_SET_CNT = 0
            KAKE_JOB_MODE = 0

            SYS_RESCON_MISYU_RET = 0
            Dim frmKK2 As New frm23処方せん照会
            frmKK2.ShowDialog()

            Me.pnlSIDE.Visible = False

            ' A non-empty SYS_NYUDEL_D0010 after the dialog starts timHENKIN and skips the
            ' selection handling.
            If SYS_NYUDEL_D0010 <> "" Then
                timHENKIN.Enabled = True
                Exit Sub
            End If

            SYS_RESCON_MISYU = 0
            TraceOut("調剤負担金照会 戻り値(" & SYS_RESCON_MISYU_RET & ")　1:選択 9:中止", 0)
            ' By the trace text, 1 means selected and 9 means cancelled; only a selection goes on.
            If SYS_RESCON_MISYU_RET = "1" Then
                ' With no operator shown, SOUSA_KENGEN_CHECK(1) must pass; the prior operator is
                ' saved in SYS_TANTOU_BACK before SYS_TANTOU_NEW takes over and is shown in
                ' lblHEAD4.
                If lblHEAD4.Text = "" Then
                    If SOUSA_KENGEN_CHECK(1) = False Then
                        Exit Sub
                    End If
                    SYS_TANTOU_BACK = SYS_TANTOU
                    SYS_TANTOU = SYS_TANTOU_NEW
                    SYS_TANTOU_INPUT = 1

                    lblHEAD4.Text = "操作担当：" & SYS_TANTOU.D0020
                End If
                TraceOut("調剤負担金選択数　" & D_SYOHO_CNT, 0)
                If D_SYOHO_CNT > 0 Then
                    Dim intCnt As Integer

                    ' With no sales rows yet, B_SYOHO_TB starts over; otherwise new selections are
                    ' appended after the existing entries.
                    If URIAGE_MEISAI_CNT = 0 Then
                        B_SYOHO_CNT = 0
                    End If

                    For intCnt = 0 To D_SYOHO_CNT - 1
                        If D_SYOHO_TB(intCnt).SELKB = "1" Then
                            ' B_SYOHO_TB grows by one slot for each entry whose SELKB is "1";
                            ' other entries are skipped.
                            ReDim Preserve B_SYOHO_TB(B_SYOHO_CNT)
                            B_SYOHO_TB(B_SYOHO_CNT) = D_SYOHO_TB(intCnt)
                            B_SYOHO_TB(B_SYOHO_CNT).SONOTA = D_SYOHO_TB(intCnt).SONOTA
                            B_SYOHO_CNT = B_SYOHO_CNT + 1
                        End If
                    Next
                    ' These calls run only after B_SYOHO_TB is filled, and intSEL_MEISAI is set to
                    ' the row count before GAMEN_HYOUJI(0) redraws.
                    Call FUTANKIN_URIKAKE_KEIJYO()
                    Call SIPSUP_WRIGHT()
                    intSEL_MEISAI = URIAGE_MEISAI_CNT
                    Call GAMEN_HYOUJI(0)
                    INPUT_MODE = 0
                End If
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "KINOU_CHOZAI_FUTANKIN", ex.Message)
        End Try

        SYS_RESCON_MODE = 0
    End Sub

End Class
