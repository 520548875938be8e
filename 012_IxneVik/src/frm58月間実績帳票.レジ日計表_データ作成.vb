' Builds the register daily-total report for the day in SYS_PRINT_SDATE and writes it, line by
' line, to the StreamWriter it is given. The first sections are produced by shared routines that
' fill the global PRT_DATA buffer, with PRT_DATA_COUNT lines. After each of those routines this
' method copies the buffer to the file. These sections are store accounting, cash on hand,
' departments and, optionally, PLU. The later sections are cashless payments, receivables,
' past-receivable collection, payouts, deposits, refunds and past-receivable changes. They come
' from ADODB queries on MSTDB, go through REPORT_WRITE and REPORT_WRT_CHG after REPORT_CLEAR, and
' are copied out in one pass at the end. The order of calls matters because every section reuses
' PRT_DATA, SYS_POS_NO and W_UMEI_TB, and each one overwrites what the previous section left.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class frm58月間実績帳票
    Inherits Form

#Region "レジ日計表 データ作成"
    ''' <summary>
    ''' FILE_WRITER must already be open. The method writes to it but does not flush or close it, so
    ''' the caller owns its lifetime.
    ''' </summary>
    Public Sub レジ日計表_データ作成(ByVal FILE_WRITER As System.IO.StreamWriter)

        ' Any exception from the section routines ends the method here and is reported under the
        ' "レジ日計表_印刷" label. Lines already written stay in the file, so a failure can leave a
        ' report that stops partway through.
        Try
            Dim FORMAT_RIGHT As New System.Drawing.StringFormat
            'フォーマット設定
            FORMAT_RIGHT.Alignment = System.Drawing.StringAlignment.Far

            ' This empty value is passed unchanged to each TENKEN_REPORT_SYUKEI_* call below.
            Dim TENKEN_SYSTEM As String = ""

            '点検精算_レポート集計処理(集計区分=20)
            '   処理部は点検精算_レポート印刷-->TENKEN_REPORT_KAIKEI()
            SYS_TENKEN_REPORT_NO = 20
            SYS_TENKEN_REPORT_NAME = "店舗会計"
            ' Aggregates over the range SYS_PRINT_SDATE to SYS_PRINT_EDATE, using the report
            ' number and name set just above. TENKEN_REPORT_KAIKEI then renders the result into
            ' PRT_DATA, which the next loop copies out.
            Call TENKEN_REPORT_SYUKEI_KAIKEI(TENKEN_SYSTEM, SYS_PRINT_SDATE, SYS_PRINT_EDATE, "", "")
            '点検精算_レポート印刷
            Call TENKEN_REPORT_KAIKEI()

            For iCNT = 0 To PRT_DATA_COUNT - 1
                FILE_WRITER.WriteLine(PRT_DATA(iCNT).PRTTXT)
            Next

            Dim K_CNT As Integer = 0
            Dim LIMIT_Y As Integer = 110
            Dim STR_WORK As String = ""
            ' Holds the global register number on entry, because the For loop below drives
            ' SYS_POS_NO itself. The saved value is put back before the cash report is rendered.
            Dim SYS_POS_NO_B As Integer = 0

            '売上データ取得
            '現金在高　釣り設定データ取得
            Call D_TURI_GET()

            ' D_TURI_GET has just loaded D_TURI_TB. Each of the ten cash rows takes its KIN from
            ' the matching D_TURI_TB entry and has all four counters set to zero, so the register
            ' sums below start clean.
            For K_CNT = 0 To 9
                PRT_GENKINZAI(K_CNT).KIN = D_TURI_TB(K_CNT).D0010
                PRT_GENKINZAI(K_CNT).ARI = 0
                PRT_GENKINZAI(K_CNT).SLF = 0
                PRT_GENKINZAI(K_CNT).GI2 = 0
                PRT_GENKINZAI(K_CNT).GIN = 0
            Next

            ' The three totals are reset so that they hold only the sum over registers 1 to 5 for
            ' this run.
            PRT_GENKINZAI_KEI = 0
            PRT_GINKO_NYUKIN = 0
            PRT_YOKUJITSU_KEI = 0

            SYS_POS_NO_B = SYS_POS_NO
            SYS_POS_NO = 1
            ' Visits registers 1 through 5 for SYS_PRINT_SDATE. When D_UREG_GET returns False for
            ' a register, that register adds nothing. When the loop finishes, SYS_POS_NO holds 6,
            ' which is why it is restored afterwards.
            For SYS_POS_NO = 1 To 5
                If D_UREG_GET(SYS_PRINT_SDATE, SYS_POS_NO, "") = True Then
                    ' D0105 is a comma-separated list. Its first ten items are parsed with CInt
                    ' and added to the ARI counter of the row with the same index. For example,
                    ' "3,0,2,…" adds 3 to row 0 and 2 to row 2. A list with fewer than ten items
                    ' makes STR_SPLIT(K_CNT) throw, and the outer Catch then ends the method.
                    If D_UREG.D0105 <> "" Then
                        Dim STR_SPLIT() As String
                        STR_SPLIT = Split(D_UREG.D0105, ",")
                        For K_CNT = 0 To 9
                            PRT_GENKINZAI(K_CNT).ARI += CInt(STR_SPLIT(K_CNT))
                        Next
                    End If

                    ' Same parsing as above: D0115 is accumulated into GIN.
                    If D_UREG.D0115 <> "" Then
                        Dim STR_SPLIT() As String
                        STR_SPLIT = Split(D_UREG.D0115, ",")
                        For K_CNT = 0 To 9
                            PRT_GENKINZAI(K_CNT).GIN += CInt(STR_SPLIT(K_CNT))
                        Next
                    End If

                    ' Same parsing: D0185 is accumulated into SLF.
                    If D_UREG.D0185 <> "" Then
                        Dim STR_SPLIT() As String
                        STR_SPLIT = Split(D_UREG.D0185, ",")
                        For K_CNT = 0 To 9
                            PRT_GENKINZAI(K_CNT).SLF += CInt(STR_SPLIT(K_CNT))
                        Next
                    End If

                    ' Same parsing: D0195 is accumulated into GI2.
                    If D_UREG.D0195 <> "" Then
                        Dim STR_SPLIT() As String
                        STR_SPLIT = Split(D_UREG.D0195, ",")
                        For K_CNT = 0 To 9
                            PRT_GENKINZAI(K_CNT).GI2 += CInt(STR_SPLIT(K_CNT))
                        Next
                    End If

                    ' The per-register amounts D0100, D0110 and D0120 are added to the three
                    ' totals. These totals and the ten rows are what the cash report reads next.
                    PRT_GENKINZAI_KEI += D_UREG.D0100
                    PRT_GINKO_NYUKIN += D_UREG.D0110
                    PRT_YOKUJITSU_KEI += D_UREG.D0120
                End If
            Next

            ' K_CNT becomes 110, plus 14 for each buffered line beyond 80. For example, 90 lines
            ' give 110 + 10 × 14 = 250.
            K_CNT = 0
            LIMIT_Y = 110
            K_CNT = LIMIT_Y

            If PRT_DATA_COUNT > 80 Then
                K_CNT += (PRT_DATA_COUNT - 80) * 14
            End If
            ' Puts back the register number saved on entry, so that code running after the loop
            ' sees the caller's value instead of 6.
            SYS_POS_NO = SYS_POS_NO_B

            ' Renders the cash-on-hand section into PRT_DATA from the totals gathered above. This
            ' replaces the accounting lines, which were already written out.
            Call GENKIN_ARIDAKA_REPORT_PRINT("1") '■現金在高
            For i = 0 To PRT_DATA_COUNT - 1
                FILE_WRITER.WriteLine(PRT_DATA(i).PRTTXT)
            Next
            ' Adds 12 per rendered line plus 12 more. For example, 20 lines add 252.
            K_CNT += PRT_DATA_COUNT * 12 + 12

            '■部門別金額
            '* 点検精算_レポート集計処理
            Call TENKEN_REPORT_SYUKEI_BUMON(TENKEN_SYSTEM, SYS_PRINT_SDATE, SYS_PRINT_EDATE, "含む")
            '* 点検精算_レポート印刷
            Call TENKEN_REPORT_BUMON()
            For iCNT = 0 To PRT_DATA_COUNT - 1
                FILE_WRITER.WriteLine(PRT_DATA(iCNT).PRTTXT)
            Next

            K_CNT += PRT_DATA_COUNT * 12 + 12

            ' The PLU section is produced only when system setting 148 has PARA2 = "1". Otherwise
            ' the file goes straight from departments to the hand-built sections.
            If M_SYSF_TB(148).PARA2 = "1" Then
                '並び順(0:点数)(上限20件)　**0:点数を指定すると内部で件数を自動設定する**
                '* 点検精算_レポート集計処理
                Call TENKEN_REPORT_SYUKEI_PLU(TENKEN_SYSTEM, SYS_PRINT_SDATE, SYS_PRINT_EDATE, "含む", 0, 0)
                ' Renders the PLU aggregation into PRT_DATA with the "0" ordering option. The loop
                ' that follows copies these lines out.
                Call TENKEN_REPORT_PLU("0", 0)
                For iCNT = 0 To PRT_DATA_COUNT - 1
                    FILE_WRITER.WriteLine(PRT_DATA(iCNT).PRTTXT)
                Next
            End If

            ' The print width is taken from system setting 70 (PARA3) and applied before any
            ' REPORT_WRITE call, so every hand-built section below uses that width.
            SYS_PRINT_WIDTH = M_SYSF_TB(70).PARA3
            Call SET_RECEIPT_SIZE(SYS_PRINT_WIDTH)

            '■本日のキャッシュレス決済
            Try
                ' Starts the buffer that the REPORT_WRITE and REPORT_WRT_CHG calls fill through
                ' the rest of this Try. Nothing from here on reaches the file until the loop after
                ' the inner Catch.
                Call REPORT_CLEAR()
                Dim SQLSTR As String = ""
                ' The same rule line is written above the detail rows and above the total of every
                ' list below.
                Dim PRINT_LINE As String = "──────────────────────────"

                Call REPORT_WRITE("本日のキャッシュレス決済", 0, "", 0)
                Call REPORT_WRITE("", 0, "", 0)

                SQLSTR = ""
                ' Selects the print date's transactions whose M_TORI flag is '2', with the D_UMEI,
                ' D_URIF and M_TORI filter values shown. The LEFT JOIN to DM_KNJA keeps rows that
                ' have no DM_KNJA match. Those rows arrive with a null S0010 and take the unnamed
                ' branch below.
                SQLSTR = SQLSTR & "SELECT"
                SQLSTR = SQLSTR & "  DM_KNJA.D0030 AS S0010"
                SQLSTR = SQLSTR & ", D_UMEI.D0050  AS S0015"
                SQLSTR = SQLSTR & ", D_UMEI.D1150  AS S0020"
                SQLSTR = SQLSTR & ", D_UTRI.D0060  AS S0030"
                SQLSTR = SQLSTR & ", M_TORI.D0020  AS S0040"
                SQLSTR = SQLSTR & "  FROM(((D_UTRI LEFT  JOIN M_TORI  ON  D_UTRI.D0040 = M_TORI.D0010)"
                SQLSTR = SQLSTR & "                INNER JOIN D_UMEI  ON (D_UTRI.D0030 = D_UMEI.D0030) And (D_UTRI.D0020 = D_UMEI.D0020) And (D_UTRI.D0010 = D_UMEI.D0010))"
                SQLSTR = SQLSTR & "                INNER JOIN D_URIF  ON (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010))"
                SQLSTR = SQLSTR & "                LEFT  JOIN DM_KNJA ON  D_UMEI.D1020 = DM_KNJA.D0010"
                ' Doubling single quotes keeps the date value inside its SQL string literal. The
                ' same Replace is used in every query in this method.
                SQLSTR = SQLSTR & " WHERE D_UTRI.D0010 = '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                SQLSTR = SQLSTR & "   And M_TORI.D0080 = '2'"
                SQLSTR = SQLSTR & "   And D_UMEI.D0040 =  1"
                SQLSTR = SQLSTR & "   And D_URIF.D0080 = '0'"
                SQLSTR = SQLSTR & "   And D_URIF.D0090 =  0"
                ' Ordering by D_UTRI.D0040 groups the rows by the M_TORI key, and DM_KNJA.D0020
                ' orders the rows within each group.
                SQLSTR = SQLSTR & " ORDER BY D_UTRI.D0040, DM_KNJA.D0020"

                RS_D_UTRI = MSTDB.Execute(SQLSTR)
                ' With no rows, the recordset is closed here, and the section shows only the
                ' "該当なし" line and two blank lines, with no header or total.
                If RS_D_UTRI.EOF = True Then
                    RS_D_UTRI.Close()
                    '　※該当なし
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    STR_WORK = ""
                    ' Column header for the name, insurance-type and amount columns. The same
                    ' header is reused by the receivable sections below.
                    STR_WORK = "患者名　　　　 保険種別 　　金額"
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '明細行の処理
                    Dim K_SEIKYU As Integer = 0
                    Dim NAME_WK As String
                    Dim NYUKIN As Integer
                    Dim TORI As String
                    Dim KNAME As String
                    Dim HHKBN As Integer

                    ' Each field is read null-safe: a DBNull becomes "" for text and 0 for
                    ' numbers. This is why an unmatched DM_KNJA row produces an empty name.
                    With RS_D_UTRI
                        While .EOF = False

                            '出力
                            '#### 出力 ####
                            If IsDBNull(.Fields("S0010").Value) = True Then
                                NAME_WK = ""
                            Else
                                NAME_WK = .Fields("S0010").Value
                            End If
                            If IsDBNull(.Fields("S0015").Value) = True Then
                                HHKBN = 0
                            Else
                                HHKBN = .Fields("S0015").Value
                            End If
                            If IsDBNull(.Fields("S0020").Value) = True Then
                                KNAME = ""
                            Else
                                KNAME = .Fields("S0020").Value
                            End If
                            If IsDBNull(.Fields("S0030").Value) = True Then
                                NYUKIN = 0
                            Else
                                NYUKIN = .Fields("S0030").Value
                            End If
                            If IsDBNull(.Fields("S0040").Value) = True Then
                                TORI = ""
                            Else
                                TORI = .Fields("S0040").Value
                            End If

                            STR_WORK = ""
                            ' A row with no name is labelled from M_BUMN_GET(HHKBN), using
                            ' W_BUMN.D0030 cut to 25 bytes. If that lookup fails, the fixed "ＯＴＣ"
                            ' label padded with spaces is used instead.
                            If NAME_WK = "" Then
                                If M_BUMN_GET(HHKBN) = True Then
                                    STR_WORK = STR_WORK & MidB(W_BUMN.D0030 & Space(30), 1, 25)
                                Else
                                    STR_WORK = STR_WORK & "ＯＴＣ" & "　　　　　　" & Space(7)
                                End If
                            Else
                                ' The name is padded and cut to 18 bytes as LeftB measures them. A
                                ' space and the insurance-type text from 保険種別 follow.
                                STR_WORK = STR_WORK & LeftB(NAME_WK & Space(20), 18) & Space(1)
                                STR_WORK = STR_WORK & 保険種別(KNAME)
                            End If

                            ' The amount is right-aligned in 7 characters. For example, 12345
                            ' formats as "12,345" and becomes " 12,345". Text longer than 7
                            ' characters, such as "1,234,567", keeps only its rightmost 7
                            ' characters.
                            STR_WORK = STR_WORK & Strings.Right(Space(8) & NYUKIN.ToString("#,0"), 7)
                            STR_WORK = STR_WORK & " " & TORI

                            Call REPORT_WRT_CHG(STR_WORK, "")

                            ' Every row counts toward the total, including rows labelled through
                            ' the department lookup or the fixed label.
                            K_SEIKYU = K_SEIKYU + NYUKIN
                            .MoveNext()
                        End While
                        .Close()
                    End With

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '合計
                    '#### 出力 ####
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    ' The total line is "合計" followed by 20 spaces, with the sum right-aligned in
                    ' 8 characters, one wider than the detail amounts.
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_SEIKYU.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
                ' This section reads D_KAIM_TB and D_KAIM_CNT as they already stand. They are not
                ' loaded by this method.
                Call REPORT_WRITE("本日の未収金", 0, "", 0)
                Call REPORT_WRITE("", 0, "", 0)

                '本日の未収金
                If D_KAIM_CNT = 0 Then
                    '　※該当なし
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    STR_WORK = ""
                    STR_WORK = "患者名　　　　 保険種別 　　金額"
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '明細行の処理
                    Dim K_SEIKYU As Integer = 0
                    ' K_CNT is reused here as the loop index over the receivable table.
                    For K_CNT = 0 To (D_KAIM_CNT - 1)

                        '出力
                        '#### 出力 ####
                        STR_WORK = ""
                        ' Same name, insurance-type and 7-character amount layout as the cashless
                        ' rows, but without the M_TORI text.
                        STR_WORK = STR_WORK & LeftB(D_KAIM_TB(K_CNT).D0040 & Space(20), 18) & Space(1)
                        STR_WORK = STR_WORK & 保険種別(D_KAIM_TB(K_CNT).D0060)
                        STR_WORK = STR_WORK & Strings.Right(Space(8) & D_KAIM_TB(K_CNT).D0070.ToString("#,0"), 7)
                        Call REPORT_WRT_CHG(STR_WORK, "")

                        K_SEIKYU = K_SEIKYU + D_KAIM_TB(K_CNT).D0070

                        ' A blank D0080 adds nothing. Text longer than 52 bytes is printed as its
                        ' first 52 bytes, followed by a second call that starts at byte 53.
                        ' Shorter text is printed on one line.
                        If Trim(D_KAIM_TB(K_CNT).D0080) <> "" Then

                            If LenB(D_KAIM_TB(K_CNT).D0080) > 52 Then
                                Call REPORT_WRT_CHG(MidB(D_KAIM_TB(K_CNT).D0080, 1, 52), "")
                                Call REPORT_WRT_CHG(MidB(D_KAIM_TB(K_CNT).D0080, 53, 0), "")
                            Else
                                Call REPORT_WRT_CHG(D_KAIM_TB(K_CNT).D0080, "")
                            End If
                        End If
                    Next

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '合計
                    '#### 出力 ####
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_SEIKYU.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
                ' Past-receivable collection: D_UMEI rows for the print date, with D0030 below
                ' 88888, the D1090 and D1210 values shown, a positive D0270, and D_URIF rows that
                ' pass the same flag filter as the other queries. The rows are ordered by D1010
                ' and then D1020.
                Call REPORT_WRITE("過去の未収金回収", 0, "", 0)
                Call REPORT_WRITE("", 0, "", 0)

                SQLSTR = ""

                SQLSTR = SQLSTR & "Select"
                SQLSTR = SQLSTR & "  DM_KNJA.D0030 As KNAME"
                SQLSTR = SQLSTR & ", D_UMEI.D0270  As S0270"
                SQLSTR = SQLSTR & ", D_UMEI.D1110  As S1110"
                SQLSTR = SQLSTR & ", D_UMEI.D1000  As S1000"
                SQLSTR = SQLSTR & ", D_UMEI.D1010  As S1010"
                SQLSTR = SQLSTR & ", D_UMEI.D1020  As S1020"
                SQLSTR = SQLSTR & ", D_UMEI.D1150  As S1150"
                SQLSTR = SQLSTR & "  FROM(D_UMEI INNER JOIN D_URIF On (D_URIF.D0030 = D_UMEI.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)) LEFT JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"
                SQLSTR = SQLSTR & " WHERE D_UMEI.D0010 = '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                SQLSTR = SQLSTR & "   AND D_UMEI.D0030 <  88888"
                SQLSTR = SQLSTR & "   AND D_UMEI.D1090 = '0'"
                SQLSTR = SQLSTR & "   AND D_UMEI.D1210 = '1'"
                SQLSTR = SQLSTR & "   AND D_UMEI.D0270 >  0"
                SQLSTR = SQLSTR & "   AND D_URIF.D0080 = '0'"
                SQLSTR = SQLSTR & "   AND D_URIF.D0090 =  0"
                SQLSTR = SQLSTR & " ORDER BY D_UMEI.D1010, D_UMEI.D1020"

                RS_D_UMEI = MSTDB.Execute(SQLSTR)

                With RS_D_UMEI
                    Dim W_UMEI_CNT As Short = 0

                    While .EOF = False
                        ' W_UMEI_TB grows to index W_UMEI_CNT before the slot is filled. When a
                        ' row is rejected, the counter does not advance, so the next record
                        ' overwrites the same slot. Only the first W_UMEI_CNT entries are valid.
                        ReDim Preserve W_UMEI_TB(0 To W_UMEI_CNT)
                        If IsDBNull(.Fields("KNAME").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).KNAME = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).KNAME = .Fields("KNAME").Value
                        End If

                        If IsDBNull(.Fields("S0270").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D0270 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D0270 = .Fields("S0270").Value
                        End If

                        If IsDBNull(.Fields("S1110").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1110 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1110 = .Fields("S1110").Value
                        End If
                        ' A positive D1110 is subtracted from the amount. For example, 5,000 minus
                        ' 2,000 leaves 3,000. A row that nets to 0 stays in the table but is
                        ' skipped when printing.
                        If W_UMEI_TB(W_UMEI_CNT).D1110 > 0 Then
                            W_UMEI_TB(W_UMEI_CNT).D0270 = W_UMEI_TB(W_UMEI_CNT).D0270 - W_UMEI_TB(W_UMEI_CNT).D1110
                        End If

                        If IsDBNull(.Fields("S1000").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1000 = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1000 = .Fields("S1000").Value
                        End If

                        If IsDBNull(.Fields("S1010").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1010 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1020 = .Fields("S1010").Value
                        End If

                        If IsDBNull(.Fields("S1020").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1020 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1020 = .Fields("S1020").Value
                        End If


                        If IsDBNull(.Fields("S1150").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1150 = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1150 = .Fields("S1150").Value
                        End If

                        'ゼロ判定
                        If D_UMEI_ZERO_CHECK(SYS_PRINT_SDATE, W_UMEI_TB(W_UMEI_CNT).D1000, W_UMEI_TB(W_UMEI_CNT).D1020) = False Then
                            W_UMEI_CNT = W_UMEI_CNT + 1
                        End If

                        .MoveNext()
                    End While
                    .Close()
                    ' W_UMEI_COUNT is the shared count that the print loop uses. It excludes the
                    ' rejected slots.
                    W_UMEI_COUNT = W_UMEI_CNT

                End With
                If W_UMEI_COUNT = 0 Then
                    '　※該当なし
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    STR_WORK = ""
                    STR_WORK = "患者名　　　　 保険種別 　　金額"
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '明細行の処理
                    Dim K_SEIKYU As Integer = 0
                    Dim W_CNT As Short
                    For W_CNT = 0 To (W_UMEI_COUNT - 1)

                        ' Rows whose net amount is 0 print nothing and add nothing to the total.
                        If W_UMEI_TB(W_CNT).D0270 <> 0 Then
                            '出力
                            '#### 出力 ####
                            K_SEIKYU = K_SEIKYU + W_UMEI_TB(W_CNT).D0270
                            Dim TORI As String = ""

                            SQLSTR = ""
                            SQLSTR = SQLSTR & "SELECT D1120 FROM DM_RZPT"
                            ' Looks up DM_RZPT.D1120 for this row's D1020 and D1000. D1020 is
                            ' placed in the SQL as an unquoted number and D1000 as a quoted
                            ' string. A missing row or a null value leaves TORI empty.
                            SQLSTR = SQLSTR & " WHERE D0010 =  " & W_UMEI_TB(W_CNT).D1020
                            SQLSTR = SQLSTR & "   AND D0020 = '" & Replace(W_UMEI_TB(W_CNT).D1000, "'", "''") & "'"
                            Dim RS_RZPT1 As Recordset = MSTDB.Execute(SQLSTR)

                            If RS_RZPT1.EOF = False Then

                                If IsDBNull(RS_RZPT1.Fields("D1120").Value) = False Then
                                    TORI = RS_RZPT1.Fields("D1120").Value
                                End If

                            End If
                            RS_RZPT1.Close()
                            RS_RZPT1 = Nothing

                            STR_WORK = ""
                            STR_WORK = STR_WORK & LeftB(W_UMEI_TB(W_CNT).KNAME & Space(20), 18) & Space(1)
                            STR_WORK = STR_WORK & 保険種別(W_UMEI_TB(W_CNT).D1150)
                            STR_WORK = STR_WORK & Strings.Right(Space(8) & W_UMEI_TB(W_CNT).D0270.ToString("#,0"), 7)

                            ' Text longer than 20 bytes goes on its own line under the amount
                            ' line. Shorter text is appended to the same line after a space.
                            If LenB(TORI) > 20 Then
                                Call REPORT_WRT_CHG(STR_WORK, "")
                                Call REPORT_WRT_CHG(TORI, "")
                            Else
                                STR_WORK = STR_WORK & " " & TORI
                                Call REPORT_WRT_CHG(STR_WORK, "")
                            End If
                        End If
                    Next

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '合計
                    '#### 出力 ####
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_SEIKYU.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
                ' The payout section joins D_URIF to D_TEKI on the date and two key pairs, and
                ' keeps the print date's rows with D0060 = '4'.
                Call REPORT_WRITE("本日の出金", 0, "", 0)
                Call REPORT_WRITE("", 0, "", 0)
                '本日の出金
                SQLSTR = ""
                SQLSTR = SQLSTR & "SELECT"
                SQLSTR = SQLSTR & "  D_URIF.D0440"
                SQLSTR = SQLSTR & ", D_TEKI.D0030"
                SQLSTR = SQLSTR & ", D_TEKI.D0070"
                SQLSTR = SQLSTR & "  FROM D_URIF INNER JOIN D_TEKI ON"
                SQLSTR = SQLSTR & "      (D_URIF.D0010 = D_TEKI.D0010)"
                SQLSTR = SQLSTR & "  AND (D_URIF.D0030 = D_TEKI.D0060)"
                SQLSTR = SQLSTR & "  AND (D_URIF.D0020 = D_TEKI.D0050)"
                SQLSTR = SQLSTR & " WHERE (((D_URIF.D0080)='0') AND ((D_URIF.D0090)=0) AND ((D_URIF.D0010)='" & Replace(SYS_PRINT_SDATE, "'", "''") & "') AND ((D_URIF.D0060)='4'))"
                RS_D_UMEI = MSTDB.Execute(SQLSTR)

                ' These counters are reused for the deposit section, which resets them first.
                Dim K_CNT_出金 As Integer = 0
                Dim K_SHUKIN As Integer = 0

                With RS_D_UMEI
                    Dim HRIYU_DATA As Integer = 0
                    Dim KINGAKU As Integer = 0
                    Dim TEKIYO As String = ""
                    While .EOF = False
                        ' The header and rule are written only when the first row arrives. An
                        ' empty result therefore prints only the "該当なし" block.
                        If K_CNT_出金 = 0 Then
                            STR_WORK = "出金理由／摘要　　　　　　　金額"
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)
                        End If
                        If IsDBNull(.Fields("D0030").Value) = True Then
                            HRIYU_DATA = 0
                        Else
                            HRIYU_DATA = .Fields("D0030").Value
                        End If
                        If IsDBNull(.Fields("D0440").Value) = True Then
                            KINGAKU = 0
                        Else
                            KINGAKU = .Fields("D0440").Value
                        End If
                        If IsDBNull(.Fields("D0070").Value) = True Then
                            TEKIYO = ""
                        Else
                            TEKIYO = .Fields("D0070").Value
                        End If
                        STR_WORK = ""
                        ' The reason name comes from M_RIYU_GET with group "4", padded and cut to
                        ' 22 bytes. If the lookup fails, the column becomes 22 spaces so the
                        ' amount stays aligned.
                        If M_RIYU_GET("4", HRIYU_DATA) = True Then
                            STR_WORK = STR_WORK & LeftB(M_RIYU.D0030 & Space(22), 22)
                        Else
                            STR_WORK = STR_WORK & Space(22)
                        End If
                        ' The amount is right-aligned in 10 bytes as RightB measures them.
                        STR_WORK = STR_WORK & RightB(Space(10) & KINGAKU.ToString("#,0"), 10)
                        ' Text under 11 bytes follows the amount after two spaces. Text of 11 to
                        ' 50 bytes goes on a line of its own. Longer text is split into its first
                        ' 50 bytes and a second call starting at byte 51. For example, 30-byte
                        ' text prints on one separate line.
                        If LenB(TEKIYO) < 11 Then
                            STR_WORK = STR_WORK & Space(2) & TEKIYO
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        Else
                            If LenB(TEKIYO) < 51 Then
                                Call REPORT_WRT_CHG(STR_WORK, "")
                                STR_WORK = TEKIYO
                                Call REPORT_WRT_CHG(STR_WORK, "")
                            Else
                                Call REPORT_WRT_CHG(STR_WORK, "")
                                STR_WORK = MidB(TEKIYO, 1, 50)
                                Call REPORT_WRT_CHG(STR_WORK, "")
                                STR_WORK = MidB(TEKIYO, 51, 0)
                                Call REPORT_WRT_CHG(STR_WORK, "")
                            End If
                        End If
                        ' Every payout row adds to the total, even when its reason lookup failed.
                        K_SHUKIN += KINGAKU
                        K_CNT_出金 += 1
                        .MoveNext()
                    End While
                    .Close()
                End With
                If K_CNT_出金 = 0 Then
                    '　※該当なし
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '合計
                    '#### 出力 ####
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_SHUKIN.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
                ' Deposits use the same query with D0060 = '3'. The reason lookup uses group "3".
                Call REPORT_WRITE("本日の入金", 0, "", 0)
                Call REPORT_WRITE("", 0, "", 0)
                '本日の入金
                SQLSTR = ""
                SQLSTR = SQLSTR & "SELECT"
                SQLSTR = SQLSTR & "  D_URIF.D0440"
                SQLSTR = SQLSTR & ", D_TEKI.D0030"
                SQLSTR = SQLSTR & ", D_TEKI.D0070"
                SQLSTR = SQLSTR & "  FROM D_URIF INNER JOIN D_TEKI ON"
                SQLSTR = SQLSTR & "      (D_URIF.D0010 = D_TEKI.D0010)"
                SQLSTR = SQLSTR & "  AND (D_URIF.D0030 = D_TEKI.D0060)"
                SQLSTR = SQLSTR & "  AND (D_URIF.D0020 = D_TEKI.D0050)"
                SQLSTR = SQLSTR & " WHERE (((D_URIF.D0080)='0') AND ((D_URIF.D0090)=0) AND ((D_URIF.D0010)='" & Replace(SYS_PRINT_SDATE, "'", "''") & "') AND ((D_URIF.D0060)='3'))"
                RS_D_UMEI = MSTDB.Execute(SQLSTR)

                K_CNT_出金 = 0
                K_SHUKIN = 0
                With RS_D_UMEI
                    Dim HRIYU_DATA As Integer = 0
                    Dim KINGAKU As Integer = 0
                    Dim TEKIYO As String = ""
                    While .EOF = False
                        If K_CNT_出金 = 0 Then
                            STR_WORK = "入金理由／摘要　　　　　　　金額"
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)
                        End If
                        If IsDBNull(.Fields("D0030").Value) = True Then
                            HRIYU_DATA = 0
                        Else
                            HRIYU_DATA = .Fields("D0030").Value
                        End If
                        If IsDBNull(.Fields("D0440").Value) = True Then
                            KINGAKU = 0
                        Else
                            KINGAKU = .Fields("D0440").Value
                        End If
                        If IsDBNull(.Fields("D0070").Value) = True Then
                            TEKIYO = ""
                        Else
                            TEKIYO = .Fields("D0070").Value
                        End If
                        STR_WORK = ""
                        If M_RIYU_GET("3", HRIYU_DATA) = True Then
                            STR_WORK = STR_WORK & LeftB(M_RIYU.D0030 & Space(22), 22)
                        Else
                            STR_WORK = STR_WORK & Space(22)
                        End If
                        STR_WORK = STR_WORK & RightB(Space(10) & KINGAKU.ToString("#,0"), 10)
                        ' Unlike payouts, text of 11 bytes or more always goes on one following
                        ' line, with no 50-byte split.
                        If LenB(TEKIYO) < 11 Then
                            STR_WORK = STR_WORK & Space(2) & TEKIYO
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        Else
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            STR_WORK = TEKIYO
                            Call REPORT_WRT_CHG(STR_WORK, "")
                        End If
                        K_SHUKIN += KINGAKU
                        K_CNT_出金 += 1
                        .MoveNext()
                    End While
                    .Close()
                End With
                If K_CNT_出金 = 0 Then
                    '　※該当なし
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '合計
                    '#### 出力 ####
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_SHUKIN.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
                '本日の返金
                Call REPORT_WRITE("本日の返金", 0, "", 0)
                Call REPORT_WRITE("", 0, "", 0)

                '再度負担金請求データにより返金の有無を検索
                SQLSTR = ""
                SQLSTR = SQLSTR & "SELECT"
                SQLSTR = SQLSTR & "  D_UMEI.D0020  AS T0020"
                SQLSTR = SQLSTR & ", D_UMEI.D0030  AS T0030"
                SQLSTR = SQLSTR & ", D_UMEI.D0050  AS T0050"
                SQLSTR = SQLSTR & ", D_UMEI.D0270  AS T0270"
                SQLSTR = SQLSTR & ", D_UMEI.D1000  AS T1000"
                SQLSTR = SQLSTR & ", D_UMEI.D1020  AS T1020"
                SQLSTR = SQLSTR & ", D_UMEI.D1110  AS T1110"
                SQLSTR = SQLSTR & ", D_UMEI.D1150  AS T1150"
                SQLSTR = SQLSTR & ", D_UMEI.D1200  AS T1200"
                SQLSTR = SQLSTR & ", DM_KNJA.D0030 AS K0030"
                SQLSTR = SQLSTR & "  FROM(D_UMEI INNER JOIN D_URIF On (D_URIF.D0030 = D_UMEI.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)) LEFT JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"
                SQLSTR = SQLSTR & " WHERE D_UMEI.D0010 = '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                SQLSTR = SQLSTR & "   AND D_UMEI.D0030 <  10000"
                SQLSTR = SQLSTR & "   AND D_UMEI.D0270 <  0"
                SQLSTR = SQLSTR & "   AND D_URIF.D0080 = '0'"
                SQLSTR = SQLSTR & "   AND D_URIF.D0090 =  0"

                RS_D_UMEI = MSTDB.Execute(SQLSTR)

                With RS_D_UMEI
                    Dim W_UMEI_CNT As Short = 0

                    While .EOF = False
                        ' Same slot reuse as the earlier loop: a rejected row leaves its slot to
                        ' be overwritten by the next record.
                        ReDim Preserve W_UMEI_TB(0 To W_UMEI_CNT)
                        If IsDBNull(.Fields("T0020").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D0020 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D0020 = .Fields("T0020").Value
                        End If

                        If IsDBNull(.Fields("T0030").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D0030 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D0030 = .Fields("T0030").Value
                        End If
                        If IsDBNull(.Fields("T0050").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D0050 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D0050 = .Fields("T0050").Value
                        End If

                        If IsDBNull(.Fields("T0270").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D0270 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D0270 = .Fields("T0270").Value
                        End If

                        If IsDBNull(.Fields("T1000").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1000 = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1000 = .Fields("T1000").Value
                        End If

                        If IsDBNull(.Fields("T1020").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1020 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1020 = .Fields("T1020").Value
                        End If

                        If IsDBNull(.Fields("T1110").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1110 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1110 = .Fields("T1110").Value
                        End If

                        If IsDBNull(.Fields("T1150").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1150 = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1150 = .Fields("T1150").Value
                        End If

                        If IsDBNull(.Fields("T1200").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1200 = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1200 = .Fields("T1200").Value
                        End If

                        If IsDBNull(.Fields("K0030").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).KNAME = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).KNAME = .Fields("K0030").Value
                        End If

                        '同一請求の売上合計金額を算出
                        If W_UMEI_TB(W_UMEI_CNT).D1000 = "" Then
                            W_UMEI_CNT = W_UMEI_CNT + 1
                        Else
                            Dim SQLSTR_WK = ""
                            SQLSTR_WK = ""
                            SQLSTR_WK = SQLSTR_WK & "SELECT SUM(D0270) As T0270 FROM D_UMEI"
                            SQLSTR_WK = SQLSTR_WK & " WHERE D1000 = '" & Replace(W_UMEI_TB(W_UMEI_CNT).D1000, "'", "''") & "'"
                            SQLSTR_WK = SQLSTR_WK & "   AND D1020 =  " & W_UMEI_TB(W_UMEI_CNT).D1020
                            SQLSTR_WK = SQLSTR_WK & "   AND D0010 = '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                            SQLSTR_WK = SQLSTR_WK & "   AND D0020 =  " & W_UMEI_TB(W_UMEI_CNT).D0020
                            SQLSTR_WK = SQLSTR_WK & "   AND D0030 =  " & W_UMEI_TB(W_UMEI_CNT).D0030

                            Dim RS_UMEI2 As Recordset = MSTDB.Execute(SQLSTR_WK)
                            If RS_UMEI2.EOF = False Then

                                If IsDBNull(RS_UMEI2.Fields("T0270").Value) = True Then
                                    W_UMEI_TB(W_UMEI_CNT).D0270 = 0
                                Else
                                    W_UMEI_TB(W_UMEI_CNT).D0270 = RS_UMEI2.Fields("T0270").Value
                                End If

                            End If
                            RS_UMEI2.Close()
                            ' The row is kept when D1200 differs from SYS_EDATE or when the summed
                            ' amount differs from D1110, and then only if the zero check also
                            ' passes. For example, with D1200 = SYS_EDATE and both amounts at
                            ' -3,000, the row is dropped.
                            If W_UMEI_TB(W_UMEI_CNT).D1200 <> SYS_EDATE Or W_UMEI_TB(W_UMEI_CNT).D0270 <> W_UMEI_TB(W_UMEI_CNT).D1110 Then
                                'ゼロ判定
                                If D_UMEI_ZERO_CHECK(SYS_PRINT_SDATE, W_UMEI_TB(W_UMEI_CNT).D1000, W_UMEI_TB(W_UMEI_CNT).D1020) = False Then
                                    W_UMEI_CNT = W_UMEI_CNT + 1
                                End If
                            End If

                        End If

                        .MoveNext()
                    End While
                    .Close()
                    W_UMEI_COUNT = W_UMEI_CNT

                End With
                If W_UMEI_COUNT = 0 Then
                    '　※該当なし
                    Call REPORT_WRITE("　　※該当なし", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                    Call REPORT_WRITE("", 0, "", 0)
                Else
                    STR_WORK = "返金理由／摘要　　　　　　　金額"
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '明細行の処理
                    Dim K_HENKIN As Integer = 0
                    Dim W_CNT As Short
                    For W_CNT = 0 To (W_UMEI_COUNT - 1)
                        ' D0050 = 999 marks per-patient lines. The stored amount is negative, so
                        ' it is negated for display and for the total. For example, -1,500 prints
                        ' as 1,500.
                        If W_UMEI_TB(W_CNT).D0050 = 999 Then

                            '返金は担当医単位（金額は負で格納されているので＊－１する）
                            STR_WORK = ""
                            STR_WORK = STR_WORK & LeftB(W_UMEI_TB(W_CNT).KNAME & Space(20), 18) & Space(1)
                            STR_WORK = STR_WORK & 保険種別(W_UMEI_TB(W_CNT).D1150)
                            Dim HEN_KIN = W_UMEI_TB(W_CNT).D0270 * -1
                            STR_WORK = STR_WORK & Strings.Right(Space(8) & HEN_KIN.ToString("#,0"), 7)
                            Call REPORT_WRT_CHG(STR_WORK, "")
                            K_HENKIN = K_HENKIN + HEN_KIN

                            Dim SQLSTR_WK As String
                            SQLSTR_WK = ""
                            SQLSTR_WK = "Select D1120 FROM DM_RZPT WHERE D0010 = " & W_UMEI_TB(W_CNT).D1020 &
                                " AND D0020 = '" & Replace(W_UMEI_TB(W_CNT).D1000, "'", "''") & "'"
                            ' The DM_RZPT text is printed below the refund line. Text under 50
                            ' bytes prints whole, and longer text is split at 50 bytes. Blank or
                            ' null text prints nothing.
                            Dim RS_TEKIYO As Recordset = MSTDB.Execute(SQLSTR_WK)
                            If RS_TEKIYO.EOF = False Then
                                If IsDBNull(RS_TEKIYO.Fields("D1120").Value) = False Then
                                    Dim TEKIYOU As String = RS_TEKIYO.Fields("D1120").Value

                                    If Trim(TEKIYOU) <> "" Then

                                        If LenB(TEKIYOU) < 50 Then
                                            Call REPORT_WRT_CHG(TEKIYOU, "")
                                        Else
                                            Call REPORT_WRT_CHG(MidB(TEKIYOU, 1, 50), "")
                                            Call REPORT_WRT_CHG(MidB(TEKIYOU, 51, 0), "")
                                        End If

                                    End If
                                End If
                            End If
                            RS_TEKIYO.Close()
                            RS_TEKIYO = Nothing

                        Else
                            STR_WORK = ""
                            ' Other D0050 values are labelled from M_BUMN_GET. If that lookup
                            ' fails, the row is neither printed nor added to the total.
                            If M_BUMN_GET(W_UMEI_TB(W_CNT).D0050) = True Then
                                STR_WORK = STR_WORK & LeftB(M_BUMN.D0030 & Space(20), 18) & Space(7)
                                Dim HEN_KIN = W_UMEI_TB(W_CNT).D0270 * -1
                                STR_WORK = STR_WORK & Strings.Right(Space(8) & HEN_KIN.ToString("#,0"), 7)
                                Call REPORT_WRT_CHG(STR_WORK, "")
                                K_HENKIN = K_HENKIN + HEN_KIN
                            End If
                        End If
                    Next
                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '合計
                    '#### 出力 ####
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_HENKIN.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE("", 0, "", 0)
                End If

                ' Past-receivable changes: D_UMEI rows with D0030 = 88888, a non-empty D1000 and a
                ' D1200 earlier than the print date. Amounts are summed and D1150 is taken as MAX,
                ' per DM_KNJA name and D1010. D1200 is compared as a string, so dates must be
                ' stored in a form that sorts correctly as text.
                SQLSTR = ""
                SQLSTR = SQLSTR & "SELECT"
                SQLSTR = SQLSTR & "  SUM(D_UMEI.D0270) As T0270"
                SQLSTR = SQLSTR & ", MAX(D_UMEI.D1150) As T1150"
                SQLSTR = SQLSTR & ",     DM_KNJA.D0030 As T0030"
                SQLSTR = SQLSTR & ",     D_UMEI.D1010  As T1010"
                SQLSTR = SQLSTR & " FROM(D_UMEI LEFT JOIN D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)) LEFT JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"
                SQLSTR = SQLSTR & " WHERE D_UMEI.D0010 = '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                SQLSTR = SQLSTR & "   AND D_UMEI.D0030 =  88888"
                SQLSTR = SQLSTR & "   AND D_UMEI.D1000 <> ''"
                SQLSTR = SQLSTR & "   AND D_UMEI.D1200 < '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                SQLSTR = SQLSTR & "   AND D_URIF.D0080 = '0'"
                SQLSTR = SQLSTR & "   AND D_URIF.D0090 =  0"
                SQLSTR = SQLSTR & " GROUP BY DM_KNJA.D0030, D_UMEI.D1010"

                RS_D_UMEI = MSTDB.Execute(SQLSTR)

                With RS_D_UMEI
                    Dim W_UMEI_CNT As Short = 0

                    While .EOF = False
                        ' The array is grown the same way as before, but every row is kept, so the
                        ' count equals the number of groups.
                        ReDim Preserve W_UMEI_TB(0 To W_UMEI_CNT)
                        If IsDBNull(.Fields("T0270").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D0270 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D0270 = .Fields("T0270").Value
                        End If
                        If IsDBNull(.Fields("T1150").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1150 = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1150 = .Fields("T1150").Value
                        End If
                        If IsDBNull(.Fields("T0030").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).KNAME = ""
                        Else
                            W_UMEI_TB(W_UMEI_CNT).KNAME = .Fields("T0030").Value
                        End If

                        If IsDBNull(.Fields("T1010").Value) = True Then
                            W_UMEI_TB(W_UMEI_CNT).D1010 = 0
                        Else
                            W_UMEI_TB(W_UMEI_CNT).D1010 = CStr(.Fields("T1010").Value)
                        End If
                        W_UMEI_CNT = W_UMEI_CNT + 1
                        .MoveNext()
                    End While
                    .Close()
                    W_UMEI_COUNT = W_UMEI_CNT
                End With
                ' This whole section, including its heading, appears only when at least one group
                ' exists. It never prints a "該当なし" line.
                If W_UMEI_COUNT > 0 Then
                    Call REPORT_WRITE("過去未収変更の内訳", 0, "", 0)
                    Call REPORT_WRITE("※過去の負担金を本日変更（本日の売上に計上）", 0, "S", 0)

                    STR_WORK = "患者名　　　　 保険種別 　　金額"
                    Call REPORT_WRT_CHG(STR_WORK, "")

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)

                    '明細行の処理
                    Dim K_KAIKAKE As Integer = 0
                    Dim W_CNT As Short
                    For W_CNT = 0 To (W_UMEI_COUNT - 1)
                        STR_WORK = ""
                        STR_WORK = STR_WORK & LeftB(W_UMEI_TB(W_CNT).KNAME & Space(20), 18) & Space(1)
                        STR_WORK = STR_WORK & 保険種別(W_UMEI_TB(W_CNT).D1150)
                        ' The group sum is printed as stored, without negation, in the same
                        ' 7-character column.
                        Dim KINGAKU = W_UMEI_TB(W_CNT).D0270
                        STR_WORK = STR_WORK & Strings.Right(Space(8) & KINGAKU.ToString("#,0"), 7)
                        ' A non-zero D1010 adds " 売掛" to the end of the line.
                        If W_UMEI_TB(W_CNT).D1010 <> 0 Then
                            STR_WORK = STR_WORK & " 売掛"
                        End If
                        Call REPORT_WRT_CHG(STR_WORK, "")
                        Call SET_KAIKEI_KOMOKU_TEXT("", "", "", "", "", 0, 0, 0)
                        K_KAIKAKE += KINGAKU

                    Next

                    Call REPORT_WRITE(PRINT_LINE, 1, "U", 0)
                    STR_WORK = ""
                    STR_WORK = STR_WORK & "合計" & Space(20)
                    STR_WORK = STR_WORK & Strings.Right(Space(8) & K_KAIKAKE.ToString("#,0"), 8)
                    Call REPORT_WRT_CHG(STR_WORK, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
            Catch ex As Exception
                ' Errors in the hand-built sections are reported here without rethrowing, so the
                ' flush below still writes whatever lines were buffered before the failure.
                Call ERROR_MESSAGE("", "PrintDocument1_PrintPage レジ日計表（A4版）", ex.Message)
            End Try
            ' Writes every buffered line from REPORT_CLEAR onward in one pass. This loop also runs
            ' after a caught error in those sections.
            For iCNT = 0 To PRT_DATA_COUNT - 1
                FILE_WRITER.WriteLine(PRT_DATA(iCNT).PRTTXT)
            Next

        Catch ex As Exception
            ' Reports failures from anywhere outside the inner Try. Nothing after the failing step
            ' is written.
            Call ERROR_MESSAGE("", "レジ日計表_印刷", ex.Message)
        End Try
    End Sub
#End Region

End Class
