' Builds a cash-on-hand slip and, on the full run, prints it. It writes one line for each of ten
' denominations with counts and an amount, then the totals. When there was a bank deposit, a
' second table with the same layout follows. The full run then adds the carry-forward, receipt
' number and footer, and sends the slip to the printer. Counts and totals are read from the shared
' PRT_GENKINZAI array and PRT_* totals, which must be filled before the call. An empty KUBUN gives
' the full slip; any other value clears the report first, uses a plain title and skips the theory
' and over/short lines, carry-forward and printing.
Partial Module mod30OTCレシート印刷
    ''' <summary>
    ''' Set to "1" just before PRINTER_PRINT on the full slip and passed as its first argument.
    ''' </summary>
    Public PRT_DENKBN As String
    ''' <summary>
    ''' Spacer between each total label and its padded amount; read here but never assigned in this
    ''' routine.
    ''' </summary>
    Public SP00 As String
    ''' <summary>
    ''' SP21 separates the denomination label from the count columns and SP22 the counts from the
    ''' amount; both are read but not assigned here.
    ''' </summary>
    Public SP21 As String
    Public SP22 As String


    Public Sub GENKIN_ARIDAKA_REPORT_PRINT(Optional ByVal KUBUN As String = "")
        Try
            Dim WK_TEXT As String
            Dim I As Short
            ' An empty KUBUN prints the full slip with the "W" title option, store name and
            ' heading; any other value calls REPORT_CLEAR first and writes the title without "W".
            If KUBUN = "" Then
                WK_TEXT = "現金在高伝票"
                REPORT_WRITE(WK_TEXT, 1, "W", 0)
                REPORT_WRITE("", 0, "", 0)
                REPORT_TENMEI()
                KAISETSU_TITLE(SYS_TENKEN_REPORT_NAME) '// 回収時伝票部見出し
            Else
                REPORT_CLEAR()
                WK_TEXT = "現金在高伝票"
                REPORT_WRITE(WK_TEXT, 1, "", 0)
            End If
            '//================================================================================
            If (M_SYSF_TB(68).PARA1 = "1") And SYS_TSURISENKI_OFFLINE = "" Then '//****** add 2015/01/09
                WK_TEXT = Space(13) & SP21 & "釣銭"
            Else '//****** add 2015/01/09
                WK_TEXT = ""
            End If '//****** add 2015/01/09
            REPORT_WRITE(WK_TEXT, 0, "", 0)
            '//================================================================================
            '// 現金在高（千円, 五千円, 壱万円）
            If (M_SYSF_TB(68).PARA1 = "1") And SYS_TSURISENKI_OFFLINE = "" Then '//****** add 2015/01/09
                WK_TEXT = Space(6) & "金　種" & Space(2) & SP21 & " 機" & Space(1) & "ﾄﾞﾛﾜ" & Space(4) & SP22 & "金　額" '//****** add 2015/01/09
            Else '//****** add 2015/01/09
                WK_TEXT = Space(6) & "金　種" & Space(3) & SP21 & "枚 数" & Space(6) & SP22 & "金　額" '//****** add 2015/01/09
            End If '//****** add 2015/01/09
            REPORT_WRITE(WK_TEXT, 1, "", 0)
            REPORT_WRITE(KUGIRI_LINE, 1, "U", 0)
            ' Indexes 0 to 3 are labelled as notes (円札) and 4 to 9 as coins (円玉), each showing its
            ' face value from KIN.
            For I = 0 To 9
                WK_TEXT = ""
                '//****** mod start 2015/01/20
                If (I < 4) Then '//****** add 2015/01/22
                    WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).KIN, "###,##0", "") & " 円札" '//****** add 2015/01/22
                Else '//****** add 2015/01/22
                    WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).KIN, "###,##0", "") & " 円玉" '//****** add 2015/01/22
                End If '//****** add 2015/01/22
                '//****** mod end   2015/01/20
                WK_TEXT = WK_TEXT & SP21 & Space(1) '//****** mod 2015/01/09
                ' Two columns are printed only when option 68 is on and the change machine is not
                ' offline, as the header above. Otherwise this falls back to one count column with a
                ' unit.
                If (M_SYSF_TB(68).PARA1 = "1") And SYS_TSURISENKI_OFFLINE = "" Then '//****** add 2018/02/26
                    '// 現金在高（千円, 五千円, 壱万円）
                    '//****** mod start 2015/01/20
                    If (PRT_GENKINZAI(I).SLF <> 0) Then '//****** add 2015/01/22
                        ' SLF fills the machine (機) column; both branches format it the same way,
                        ' and a zero count prints a dash instead of 0.
                        If (I < 4) Then '//****** add 2015/01/22
                            WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).SLF, "###0", "") '//****** add 2015/01/22
                        Else '//****** add 2015/01/22
                            WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).SLF, "###0", "") '//****** add 2015/01/22
                        End If '//****** add 2015/01/22
                    Else '//****** add 2015/01/22
                        WK_TEXT = WK_TEXT & "   -" '//****** add 2015/01/22
                    End If '//****** add 2015/01/22
                    WK_TEXT = WK_TEXT & Space(1) '//****** mod 2015/01/09
                    Dim WK_ZAN As Integer '//****** add 2015/01/27
                    ' The drawer (ﾄﾞﾛﾜ) column is the total count less the machine count, e.g. ARI
                    ' 5 and SLF 3 print 2; a zero difference prints a dash.
                    WK_ZAN = PRT_GENKINZAI(I).ARI - PRT_GENKINZAI(I).SLF '//****** add 2015/01/27
                    If (WK_ZAN <> 0) Then '//****** add 2015/01/22
                        If (I < 4) Then '//****** add 2015/01/22
                            WK_TEXT = WK_TEXT & NUM_FORMAT(WK_ZAN, "###0", "") '//****** mod 2015/01/27
                        Else '//****** add 2015/01/22
                            WK_TEXT = WK_TEXT & NUM_FORMAT(WK_ZAN, "###0", "") '//****** mod 2015/01/27
                        End If '//****** add 2015/01/22
                    Else '//****** add 2015/01/22
                        WK_TEXT = WK_TEXT & "   -" '//****** add 2015/01/22
                    End If '//****** add 2015/01/22
                    '//****** mod end   2015/01/20
                Else '//****** add 2014/10/10
                    ' Single-column mode prints the total count ARI followed by 枚 for notes or 個
                    ' for coins; zero prints a full-width dash instead.
                    If (PRT_GENKINZAI(I).ARI <> 0) Then '//****** mod 2015/01/20
                        If (I < 4) Then '//****** add 2015/01/23
                            WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).ARI, "###0", "") & " 枚" '//****** add 2015/01/23
                        Else '//****** add 2015/01/23
                            WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).ARI, "###0", "") & " 個" '//****** add 2015/01/23
                        End If '//****** add 2015/01/23
                    Else
                        WK_TEXT = WK_TEXT & Space(4) & " －"
                    End If
                    WK_TEXT = WK_TEXT & Space(2) '//****** mod 2015/01/20
                End If '//****** add 2014/10/10
                Dim WK_KIN As Integer '//****** add 2015/01/27
                ' Amount is face value times ARI, e.g. KIN 1000, SLF 3, ARI 5
                ' gives 5,000. Integer overflow raises an exception, which the Catch reports, and
                ' the slip is then not printed.
                WK_KIN = PRT_GENKINZAI(I).KIN * PRT_GENKINZAI(I).ARI
                WK_TEXT = WK_TEXT & SP22 & NUM_FORMAT(WK_KIN, "##,###,##0", "\")
                REPORT_WRITE(WK_TEXT, 1, "", 0)
            Next I
            WK_TEXT = KUGIRI_LINE
            REPORT_WRITE(WK_TEXT, 1, "U", 0)
            ' Padding is 14 minus the length of the formatted total, so amounts right-align: a
            ' 9-character formatted value gets 5 spaces. A value longer than 14 characters makes
            ' Space throw, which ends in the Catch.
            WK_TEXT = Space(6) & "現金在高合計" & SP00 & Space(14 - Len(NUM_FORMAT(PRT_GENKINZAI_KEI, "####,###,##0", "\")))
            WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI_KEI, "####,###,##0", "\")
            REPORT_WRITE(WK_TEXT, 1, "", 0)

            ' The theoretical register balance and over/short lines appear only on the full slip;
            ' both are read from prepared totals, not computed here.
            If KUBUN = "" Then
                WK_TEXT = Space(6) & "レジ理論在高" & SP00 & Space(14 - Len(NUM_FORMAT(PRT_GRIRONZAI_KEI, "####,###,##0", "\")))
                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GRIRONZAI_KEI, "####,###,##0", "\")
                REPORT_WRITE(WK_TEXT, 1, "", 0)
                WK_TEXT = Space(6) & "　　　過不足" & SP00 & Space(14 - Len(NUM_FORMAT(PRT_GKABUSOKU_KEI, "####,###,##0", "\")))
                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GKABUSOKU_KEI, "####,###,##0", "\")
                REPORT_WRITE(WK_TEXT, 1, "", 0)

            End If

            '// 銀行入金
            If PRT_GINKO_NYUKIN > 0 Then
                ' The deposit table appears only when PRT_GINKO_NYUKIN is positive. On the full
                ' slip it gets its own wide title and store name; otherwise it gets two blank
                ' lines and a plain title.
                If KUBUN = "" Then

                    REPORT_WRITE("", 0, "", 0)
                    REPORT_WRITE("銀行入金伝票", 1, "W", 0)
                    REPORT_WRITE("", 0, "", 0)
                    REPORT_TENMEI()
                Else
                    REPORT_WRITE("", 0, "", 0)
                    REPORT_WRITE("", 0, "", 0)
                    REPORT_WRITE("銀行入金伝票", 1, "", 0)
                End If

                '//================================================================================
                If (M_SYSF_TB(68).PARA1 = "1") Then '//****** add 2015/01/09
                    WK_TEXT = Space(13) & SP21 & "釣銭" '//****** add 2015/01/09
                Else '//****** add 2015/01/09
                    WK_TEXT = "" '//****** add 2015/01/09
                End If '//****** add 2015/01/09
                REPORT_WRITE(WK_TEXT, 0, "", 0)
                '//================================================================================
                '// 現金在高（千円, 五千円, 壱万円）
                If (M_SYSF_TB(68).PARA1 = "1") Then '//****** add 2015/01/09
                    WK_TEXT = Space(6) & "金　種" & Space(2) & SP21 & " 機" & Space(1) & "ﾄﾞﾛﾜ" & Space(4) & SP22 & "金　額" '//****** add 2015/01/09
                Else '//****** add 2015/01/09
                    WK_TEXT = Space(6) & "金　種" & Space(3) & SP21 & "枚 数" & Space(6) & SP22 & "金　額" '//****** add 2015/01/09
                End If '//****** add 2015/01/09
                REPORT_WRITE(WK_TEXT, 1, "", 0)
                WK_TEXT = KUGIRI_LINE
                REPORT_WRITE(WK_TEXT, 1, "U", 0)

                For I = 0 To 9
                    WK_TEXT = ""
                    '//****** mod start 2015/01/20
                    If (I < 4) Then '//****** add 2015/01/22
                        WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).KIN, "###,##0", "") & " 円札" '//****** add 2015/01/22
                    Else '//****** add 2015/01/22
                        WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).KIN, "###,##0", "") & " 円玉" '//****** add 2015/01/22
                    End If '//****** add 2015/01/22
                    '//****** mod end   2015/01/20
                    WK_TEXT = WK_TEXT & SP21 & Space(1) '//****** mod 2015/01/09
                    If (M_SYSF_TB(68).PARA1 = "1") Then '//****** add 2015/01/09
                        '// 現金在高（千円, 五千円, 壱万円）
                        '//****** mod start 2015/01/20
                        If (PRT_GENKINZAI(I).GI2 <> 0) Then
                            If (I < 4) Then '//****** add 2015/01/22
                                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).GI2, "###0", "") '//****** add 2015/01/22
                            Else '//****** add 2015/01/22
                                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).GI2, "###0", "") '//****** add 2015/01/22
                            End If '//****** add 2015/01/22
                        Else
                            WK_TEXT = WK_TEXT & "   -"
                        End If
                        WK_TEXT = WK_TEXT & Space(1)
                        If (PRT_GENKINZAI(I).GIN <> 0) Then
                            If (I < 4) Then '//****** add 2015/01/22
                                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).GIN, "###0", "") '//****** add 2015/01/22
                            Else '//****** add 2015/01/22
                                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).GIN, "###0", "") '//****** add 2015/01/22
                            End If '//****** add 2015/01/22
                        Else
                            WK_TEXT = WK_TEXT & "   -"
                        End If
                        '//****** mod end   2015/01/20
                    Else '//****** add 2015/01/09
                        ' With option 68 off, only GIN is shown, followed by 枚 or 個.
                        If (PRT_GENKINZAI(I).GIN <> 0) Then '//****** mod 2015/01/20
                            If (I < 4) Then '//****** add 2015/01/22
                                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).GIN, "###0", "") & " 枚" '//****** add 2015/01/22
                            Else '//****** add 2015/01/22
                                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GENKINZAI(I).GIN, "###0", "") & " 個" '//****** add 2015/01/22
                            End If '//****** add 2015/01/22
                        Else
                            WK_TEXT = WK_TEXT & Space(4) & " －"
                        End If
                        WK_TEXT = WK_TEXT & Space(2) '//****** mod 2015/01/20
                    End If '//****** add 2015/01/09
                    Dim WK_KIN As Integer '//****** add 2015/01/27
                    ' The deposit amount adds both counts even when only GIN is printed: KIN 100,
                    ' GIN 2 and GI2 3 give 500.
                    WK_KIN = PRT_GENKINZAI(I).KIN * (PRT_GENKINZAI(I).GIN + PRT_GENKINZAI(I).GI2) '//****** add 2015/01/27
                    WK_TEXT = WK_TEXT & SP22 & NUM_FORMAT(WK_KIN, "##,###,##0", "\") '//****** mod 2015/01/27
                    REPORT_WRITE(WK_TEXT, 1, "", 0)
                Next I
                WK_TEXT = KUGIRI_LINE
                REPORT_WRITE(WK_TEXT, 1, "U", 0)
                ' Uses the same 14-character right-alignment as the cash total.
                WK_TEXT = Space(6) & "銀行入金合計" & SP00 & Space(14 - Len(NUM_FORMAT(PRT_GINKO_NYUKIN, "####,###,##0", "\")))
                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_GINKO_NYUKIN, "####,###,##0", "\")
                REPORT_WRITE(WK_TEXT, 1, "", 0)
                REPORT_WRITE("", 0, "", 0)
            End If
            '// 翌日繰越金額
            If KUBUN = "" Then
                ' The carry-forward line and everything after it run only on the full slip.
                WK_TEXT = Space(6) & "翌日繰越金額" & SP00 & Space(14 - Len(NUM_FORMAT(PRT_YOKUJITSU_KEI, "####,###,##0", "\")))
                WK_TEXT = WK_TEXT & NUM_FORMAT(PRT_YOKUJITSU_KEI, "####,###,##0", "\")
                REPORT_WRITE(WK_TEXT, 1, "", 0)
                REPORT_WRITE("", 0, "", 0)

                ' The receipt number is stored in the shared SYS_RESNO and passed to
                ' REPORT_RECEIPT before the footer and print call.
                SYS_RESNO = GET_RECEIPT_NO(1, False)
                REPORT_RECEIPT(SYS_RESNO, 1)
                REPORT_FOOTER(1)
                PRT_DENKBN = "1"
                PRINTER_PRINT(PRT_DENKBN, "0", 0)
            End If

        Catch ex As Exception
            ' Any exception, including an Integer overflow or a negative Space argument, is
            ' reported under this routine's name and not rethrown. The caller is not told of the
            ' failure, and on the full slip PRINTER_PRINT may not have run.
            ERROR_MESSAGE("", "GENKIN_ARIDAKA_REPORT_PRINT", ex.Message)
        End Try
    End Sub
End Module
