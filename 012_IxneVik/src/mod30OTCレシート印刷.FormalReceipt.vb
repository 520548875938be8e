' Computes a 13th check digit for a 12-digit code, and prints one dispensing invoice-and-receipt
' or refund block for each qualifying sales detail line. The print routine first totals the
' qualifying lines into the shared REPT_FUTAN. It then walks the same lines again, loading each
' line's prescription record into the shared DM_RZPT_PRT and looking up the patient and
' institution masters. Points, the amount owed and the payment position go out through
' REPORT_WRITE, and the shared total is printed once after the last block. URIAGE_MEISAI,
' URIAGE_MEISAI_CNT, URIAGE_MAIN and SYS_PRINT_WIDTH must be filled before the call.
Option Strict Off
Option Explicit On

Partial Module mod30OTCレシート印刷
	
	'-------------------------------------------------------------------------------
	'印刷処理
	'
	'
    '-------------------------------------------------------------------------------
    Public Function CD_Check(ByRef PLU_Code As String) As String
        ' Uses the EAN/JAN weighting: even positions 2, 4 … 12 count three times and odd positions
        ' once. Only the first 12 characters are read, and each must be a digit, or CShort throws;
        ' this includes input shorter than 12 characters, where Mid returns an empty string.
        Dim RET_CD As String
        Dim Work_CD As String
        Dim WC As Short
        Dim Sum_CD As Short
        Work_CD = PLU_Code
        Sum_CD = 0
        For WC = 1 To 12
            If WC Mod 2 = 0 Then '偶数
                Sum_CD = Sum_CD + CShort(Mid(Work_CD, WC, 1)) * 3
            Else '奇数
                Sum_CD = Sum_CD + CShort(Mid(Work_CD, WC, 1)) * 1
            End If
        Next
        ' The second Mod turns a remainder of 0 into check digit 0 instead of 10. Example:
        ' 000000000001 has a 1 at even position 12, so the sum is 3, 10 - 3 = 7, and the result is
        ' 0000000000017.
        Sum_CD = Sum_CD Mod 10
        Sum_CD = 10 - Sum_CD
        Sum_CD = Sum_CD Mod 10
        ' Any 13th or later character of the input is dropped and replaced by the computed digit;
        ' PLU_Code itself is not changed.
        RET_CD = Mid(Work_CD, 1, 12) & CStr(Sum_CD)
        Return RET_CD
    End Function

    ''' <summary>
    ''' 売上レシート入金済 印刷
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub URIAGE_RECEIPT_RYUSYU_PRINT()
        Try
            Dim DM_CNT As Short

            Dim RZPT_GOUKEI1, RZPT_GOUKEI2 As Integer
            Dim str As String

            ' REPT_FUTAN is shared state, so it is reset here; otherwise repeated calls would
            ' accumulate into the total printed at the end.
            REPT_FUTAN = 0

            For DM_CNT = 0 To URIAGE_MEISAI_CNT - 1
                ' Only lines whose D0050 is 1 or 999 count. The second loop uses the same test, so
                ' the grand total equals the sum of KINGK over the printed blocks.
                If URIAGE_MEISAI(DM_CNT).D0050 = 1 Or URIAGE_MEISAI(DM_CNT).D0050 = 999 Then
                    REPT_FUTAN = REPT_FUTAN + URIAGE_MEISAI(DM_CNT).KINGK
                End If
            Next

            ' ***** ２枚目以降 *****
            For DM_CNT = 0 To URIAGE_MEISAI_CNT - 1
                If URIAGE_MEISAI(DM_CNT).D0050 = 1 Or URIAGE_MEISAI(DM_CNT).D0050 = 999 Then
                    ' The store header is written before each qualifying block except the one at
                    ' index 0, and never when the first trade record's CODE is 3.
                    If DM_CNT > 0 Then
                        If URIAGE_MAIN_TRI(0).CODE <> 3 Then '医薬品以外
                            Call REPORT_TENMEI_AND_ADDR()
                        End If
                    End If
                    ' When FLAG2 is "1", every block gets the refund slip title. Otherwise a
                    ' negative KINGK gives the refund slip title, and zero or positive gives the
                    ' invoice-and-receipt title.
                    If URIAGE_MAIN.FLAG2 = "1" Then
                        Call REPORT_WRITE("調剤負担金返金伝票", 1, "WM", 0)
                    Else
                        '======================================
                        '請求書兼領収書/負担金返金伝票 振り分け
                        '======================================
                        If URIAGE_MEISAI(DM_CNT).KINGK < 0 Then
                            Call REPORT_WRITE("調剤負担金返金伝票", 1, "WM", 0)
                        Else
                            Call REPORT_WRITE("調剤請求書兼領収書", 1, "WM", 0)
                        End If
                    End If
                    Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)

                    str = URIAGE_MEISAI(DM_CNT).D1020 & " / " & URIAGE_MEISAI(DM_CNT).D1000
                    Call REPORT_WRITE(str, 2, "", 0)

                    ' Loads the prescription record for this line into the shared DM_RZPT_PRT,
                    ' which every figure printed below reads.
                    DM_RZPT_PRT = GET_SYOHOU_TABLE_VALID(CStr(URIAGE_MEISAI(DM_CNT).D1020), URIAGE_MEISAI(DM_CNT).D1000)
                    '---------------------------------------------------------------------------'
                    '初回以外は自己負担額の変更により、請求額を再計算
                    '---------------------------------------------------------------------------'
                    If DM_RZPT_PRT.D1220 <> 0 And DM_RZPT_PRT.D1210 <> DM_RZPT_PRT.D1220 Then
                        DM_RZPT_PRT.D0090 += (DM_RZPT_PRT.D1220 - DM_RZPT_PRT.D1210)
                        DM_RZPT_PRT.D0130 += DM_RZPT_PRT.D1230
                        DM_RZPT_PRT.D0140 += DM_RZPT_PRT.D1240
                        DM_RZPT_PRT.D0180 += DM_RZPT_PRT.D1240
                    End If
                    ' A failed patient lookup puts five full-width question marks in place of the
                    ' name, so the block still prints.
                    If DM_KNJA_GET(DM_RZPT_PRT.D0010, "") = False Then DM_KNJA.D0030 = StrDup(5, "？")

                    ' A failed institution lookup puts the same five-character placeholder in
                    ' place of the institution name.
                    If M_IKKN_GET(DM_RZPT_PRT.D1050) = False Then M_IKKN.D0020 = StrDup(5, "？")

                    ' The byte threshold for splitting the institution name follows the paper
                    ' width: 26 bytes at 58, 22 at 48 and 38 at 80. Any other width prints no
                    ' institution line.
                    Select Case SYS_PRINT_WIDTH
                        Case 58
                            If LenB(M_IKKN.D0020) > 26 Then
                                Call REPORT_WRITE("医療法人　" & MidB(M_IKKN.D0020, 1, 26), 1, "", 0)
                                Call REPORT_WRITE("　　　　　" & MidB(M_IKKN.D0020, 27, 0), 1, "", 0)
                            Else
                                Call REPORT_WRITE("医療法人　" & M_IKKN.D0020, 1, "", 0)
                            End If
                        Case 48
                            If LenB(M_IKKN.D0020) > 22 Then
                                Call REPORT_WRITE("医療法人　" & MidB(M_IKKN.D0020, 1, 22), 1, "", 0)
                                Call REPORT_WRITE("　　　　　" & MidB(M_IKKN.D0020, 23, 0), 1, "", 0)
                            Else
                                Call REPORT_WRITE("医療法人　" & M_IKKN.D0020, 1, "", 0)
                            End If
                        Case 80
                            If LenB(M_IKKN.D0020) > 38 Then
                                Call REPORT_WRITE("医療法人　" & MidB(M_IKKN.D0020, 1, 38), 1, "", 0)
                                Call REPORT_WRITE("　　　　　" & MidB(M_IKKN.D0020, 39, 0), 1, "", 0)
                            Else
                                Call REPORT_WRITE("医療法人　" & M_IKKN.D0020, 1, "", 0)
                            End If
                    End Select

                    ' Pads the name with 30 spaces and cuts it to 29 bytes. Short names then put
                    ' the honorific in the same column, and long names are truncated.
                    Call REPORT_WRITE(LeftB((DM_KNJA.D0030 & Space(30)), 29) & SP00 & "様", 1, "", 0)
                    Call REPORT_WRITE(KUGIRI_LINE, 1, "", 0)

                    '合計の作成
                    Call REPORT_WRITE("調剤日　　　　　　" & Space(3) & SP00 & Mid(DM_RZPT_PRT.D0060, 1, 4) & "/" & Mid(DM_RZPT_PRT.D0060, 5, 2) & "/" & Mid(DM_RZPT_PRT.D0060, 7, 2), 1, "", 0)
                    ' D0040 is divided by 10 for display; for example, 30 prints as 3 followed by
                    ' the 割 unit.
                    Call REPORT_WRITE("患者負担　　　　　" & Space(2) & SP00 & NUM_FORMAT(CDbl(DM_RZPT_PRT.D0040) / 10, "#,###,##0", "") & "割", 1, "", 0)
                    Call REPORT_WRITE("調剤技術料　　　　" & Space(2) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D0080, "#,###,##0", "") & "点", 1, "", 0)
                    Call REPORT_WRITE("薬学管理料　　　　" & Space(2) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D0090, "#,###,##0", "") & "点", 1, "", 0)
                    Call REPORT_WRITE("薬剤料　　　　　　" & Space(2) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D0100, "#,###,##0", "") & "点", 1, "", 0)
                    Call REPORT_WRITE("特定保険医療材料料" & Space(2) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D0110, "#,###,##0", "") & "点", 1, "", 0)
                    Call REPORT_WRITE(KUGIRI_LINE, 1, "", 0)
                    '請求額計
                    RZPT_GOUKEI1 = DM_RZPT_PRT.D0080 + DM_RZPT_PRT.D0090 + DM_RZPT_PRT.D0100 + DM_RZPT_PRT.D0110
                    ' Each total is written in two forms: as a label and value pair (modes H and
                    ' RW, count 0), then as a single padded line with count 2.
                    Call REPORT_WRITE("合計点数　", 0, "H", 0)
                    Call REPORT_WRITE(NUM_FORMAT(RZPT_GOUKEI1, "#,###,##0", "") & "点", 0, "RW", 0)
                    Call REPORT_WRITE("合計点数　　　　　" & Space(2) & SP00 & NUM_FORMAT(RZPT_GOUKEI1, "#,###,##0", "") & "点", 2, "", 0)
                    Call REPORT_WRITE("負担額　", 0, "H", 0)
                    Call REPORT_WRITE(NUM_FORMAT(DM_RZPT_PRT.D0140, "#,###,##0", "\") & "-", 0, "RW", 0)
                    Call REPORT_WRITE("負担額　　　　　　" & Space(4) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D0140, "#,###,##0", "\"), 2, "", 0)
                    Call REPORT_WRITE("容器代他　", 0, "H", 0)
                    Call REPORT_WRITE(NUM_FORMAT(DM_RZPT_PRT.D0120, "#,###,##0", "\") & "-", 0, "RW", 0)
                    Call REPORT_WRITE("容器代他　　　　　" & Space(4) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D0120, "#,###,##0", "\"), 2, "", 0)
                    Call REPORT_WRITE(KUGIRI_LINE, 1, "", 0)
                    '請求書合計
                    RZPT_GOUKEI2 = DM_RZPT_PRT.D0120 + DM_RZPT_PRT.D0140
                    ' The billed total is the patient burden D0140 plus container and other
                    ' charges D0120; for example, 1,200 + 50 = 1,250.
                    Call REPORT_WRITE("請求額合計", 0, "H", 0)
                    Call REPORT_WRITE(NUM_FORMAT(RZPT_GOUKEI2, "#,###,##0", "\") & "-", 0, "RW", 0)
                    Call REPORT_WRITE("請求額合計　　　　" & Space(4) & SP00 & NUM_FORMAT(RZPT_GOUKEI2, "#,###,##0", "\"), 2, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    ' DELNO zero selects the first payment layout. D1090 is the figure printed as
                    ' the already-paid amount there.
                    If URIAGE_MAIN.DELNO = 0 Then
                        If DM_RZPT_PRT.D1090 = 0 Then
                            ' With D1090 at zero, a shortfall line appears only when KINGK differs
                            ' from the billed total; KINGK 1,000 against 1,250 prints a shortfall
                            ' of 250.
                            If URIAGE_MEISAI(DM_CNT).KINGK = RZPT_GOUKEI2 Then
                                Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            Else
                                Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                                Call REPORT_WRITE("今回不足分　　　　" & Space(4) & SP00 & NUM_FORMAT(RZPT_GOUKEI2 - URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            End If
                        Else
                            ' With D1090 set and KINGK not equal to the total, the shortfall is
                            ' what remains after both amounts: total 1,250, D1090 500 and KINGK
                            ' 500 print 250. When KINGK exactly equals the total minus D1090, no
                            ' shortfall line is printed.
                            If URIAGE_MEISAI(DM_CNT).KINGK <> RZPT_GOUKEI2 Then
                                Call REPORT_WRITE("入金済金額　　　　" & Space(4) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D1090, "#,###,##0", "\"), 1, "", 0)
                                If URIAGE_MEISAI(DM_CNT).KINGK = RZPT_GOUKEI2 - DM_RZPT_PRT.D1090 Then
                                    Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                                Else
                                    Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                                    Call REPORT_WRITE("今回不足分　　　　" & Space(4) & SP00 & NUM_FORMAT(RZPT_GOUKEI2 - DM_RZPT_PRT.D1090 - URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                                End If
                            Else
                                Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            End If
                        End If
                    Else
                        ' For a nonzero DELNO, KINGK equal to D1090 prints only the current
                        ' amount, plus a shortfall of total minus KINGK when that is positive.
                        If URIAGE_MEISAI(DM_CNT).KINGK = DM_RZPT_PRT.D1090 Then
                            Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            If URIAGE_MEISAI(DM_CNT).KINGK < RZPT_GOUKEI2 Then
                                Call REPORT_WRITE("今回不足分　　　　" & Space(4) & SP00 & NUM_FORMAT(RZPT_GOUKEI2 - URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            End If
                        Else
                            ' Otherwise the already-paid figure is D1090 minus KINGK. The
                            ' shortfall is total minus D1090, printed only when the two differ.
                            Call REPORT_WRITE("入金済金額　　　　" & Space(4) & SP00 & NUM_FORMAT(DM_RZPT_PRT.D1090 - URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            Call REPORT_WRITE("今回入金額　　　　" & Space(4) & SP00 & NUM_FORMAT(URIAGE_MEISAI(DM_CNT).KINGK, "#,###,##0", "\"), 1, "", 0)
                            If RZPT_GOUKEI2 <> DM_RZPT_PRT.D1090 Then
                                Call REPORT_WRITE("今回不足分　　　　" & Space(4) & SP00 & NUM_FORMAT(RZPT_GOUKEI2 - DM_RZPT_PRT.D1090, "#,###,##0", "\"), 1, "", 0)
                            End If
                        End If
                    End If
                    Call REPORT_WRITE(KUGIRI_LINE, 1, "", 0)
                    Call REPORT_WRITE("", 1, "", 0)
                End If
            Next
            ' The grand total is written once, after all blocks, and prints zero when no line
            ' qualifies.
            Call REPORT_WRITE(SP00 & "合　　計" & Space(14) & NUM_FORMAT(REPT_FUTAN, "#,###,##0", "\"), 1, "", 0)
        Catch ex As Exception
            ' Any exception skips the remaining blocks and the grand total, and the message is
            ' passed to ERROR_MESSAGE under the label URIAGE_RECEIPT_NYUKIN_PRINT.
            Call ERROR_MESSAGE("", "URIAGE_RECEIPT_NYUKIN_PRINT", ex.Message)
        End Try
    End Sub

End Module
