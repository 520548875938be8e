' Builds one sales receipt line by line through REPORT_WRITE and then prints it, opening the cash
' drawer on some paths and printing extra payment slips afterwards. It starts with header marks
' and a receipt number. It then sorts the detail lines into the shared flags FUTANKIN, FUTANSU,
' OTCSLFMD, OTCOTHER and NENKAN_RYOSYU, and uses them to pick intGAMEN (1 or 2). These decide
' which sections are written and with which second argument: store header, the
' URIAGE_RECEIPT_NYUKIN_PRINT section, OTC details, totals, payment rows, cash and change, points,
' QR lines and footer. REPORT_CLEAR must run before any write, and the flags must be reset before
' the detail loop, because every later branch reads them.
Partial Module mod30OTCレシート印刷
    ''' <summary>
    ''' 売上レシート印刷
    ''' </summary>
    Public Sub URIAGE_RECEIPT_PRINT(Optional ByVal strCHUSHI As String = "")
        ' Any exception not caught by an inner Try ends the method in the outer handler. A failure
        ' before PRINTER_PRINT therefore leaves the receipt unprinted. The inner Try blocks around
        ' loops swallow errors, so the flags keep whatever was set before the failing row.
        Try
            Call TraceOut("売上レシート印刷　開始", 1)

            ' The report is cleared before the first REPORT_WRITE; every section below only
            ' appends lines to it.
            Call REPORT_CLEAR()
            Dim strWORK As String
            Dim sngCNT As Int16
            ' Starts at 1 and is set to 0 by any header mark or by SSETU. The logo is printed only
            ' while it is still 1.
            Dim intKAKU As Integer = 1
            ' Set to 1 or 2 below and passed as the second REPORT_WRITE argument for most sections
            ' and to REPORT_RECEIPT and REPORT_FOOTER.
            Dim intGAMEN As Integer
            Dim intINJI As Integer
            ' Becomes 1 when any of the four message parameters is printed, so that a single blank
            ' line follows them.
            Dim intPAPER_CUT_FLG As Integer
            ' Reused twice: first it marks that the first payment row with its prefix has been
            ' written, later that a KAKE = 2 payment exists.
            Dim intTRT_CNT As Integer

            '----------------------------------------------------------------------------------------------
            '　ヘッダー部分（取消、返品、再印刷）印字
            '----------------------------------------------------------------------------------------------
            If URIAGE_MAIN.DELNO <> Nothing Then
                ' The branches are ElseIf, so at most one of the three marks is written, in the
                ' order DELNO, then HENNO, then FLAG2 = "1".
                intKAKU = 0
                Call REPORT_WRITE(DELETE_MOJI, 1, "W", 0)
                Call REPORT_WRITE("", 1, "", 0)
            ElseIf URIAGE_MAIN.HENNO <> "" Then
                intKAKU = 0
                Call REPORT_WRITE(IKKATU_MOJI, 1, "W", 0)
                Call REPORT_WRITE("", 1, "", 0)
            ElseIf URIAGE_MAIN.FLAG2 = "1" Then
                intKAKU = 0
                Call REPORT_WRITE(HENPIN_MOJI, 1, "W", 0)
                Call REPORT_WRITE("", 1, "", 0)
            End If
            If URIAGE_MAIN.SSETU <> Nothing Then
                ' A non-empty SSETU suppresses the logo even when SSKB1 is not "1"; the notice
                ' line itself needs SSKB1 = "1".
                intKAKU = 0
                If URIAGE_MAIN.SSKB1 = "1" Then
                    Call REPORT_WRITE("◆◆◆◆納品書形式で印刷◆◆◆◆", 1, "", 0)
                End If
            End If
            'レシート№採番
            If URIAGE_MAIN.RESNO = Nothing Then
                ' A number is drawn only when RESNO is empty, so a sale that already has one keeps
                ' it. The value is later copied to SYS_RESNO and passed to REPORT_RECEIPT.
                URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
            End If

            '取消表示
            If URIAGE_MAIN.DELNO <> Nothing Then
                ' Format pads DELNO to four digits, e.g. 12 prints as 0012.
                strWORK = "取消元ﾚｼｰﾄNo" & "  " & Format(URIAGE_MAIN.DELNO, "0000")    '2009/08/20追加
                Call REPORT_WRITE(strWORK, 1, "", 0)
                Call REPORT_WRITE("", 1, "", 0)
            End If

            '一括返品表示
            If URIAGE_MAIN.HENNO <> "" Then
                ' HENNO is split by position: characters 1–4, 5–6 and 7–8 are joined with slashes,
                ' then a space, character 9, a hyphen and the rest from character 10. For example,
                ' ABCDEFGHIJK prints as ABCD/EF/GH I-JK.
                strWORK = "返品元ﾚｼｰﾄNo " & Mid(URIAGE_MAIN.HENNO, 1, 4) & "/" & Mid(URIAGE_MAIN.HENNO, 5, 2) & "/" & Mid(URIAGE_MAIN.HENNO, 7, 2) & " " & Mid(URIAGE_MAIN.HENNO, 9, 1) & "-" & Mid(URIAGE_MAIN.HENNO, 10)
                Call REPORT_WRITE(strWORK, 1, "", 0)
                Call REPORT_WRITE("", 1, "", 0)
            End If

            '再印刷表示
            If strCHUSHI = "1" Then
                ' The same mark is written again just before the early exit further down.
                strWORK = CYUSHI_MOJI
                Call REPORT_WRITE(strWORK, 1, "", 0)
                Call REPORT_WRITE("", 1, "", 0)
            End If

            ' These are not declared in this method, so they keep values from the previous call
            ' unless reset here before the detail loop.
            FUTANKIN = 0
            FUTANSU = 0
            OTCSLFMD = 0
            OTCOTHER = 0
            NENKAN_RYOSYU = 0
            Try
                For sngCNT = 0 To URIAGE_MAIN_TRI_CNT - 1
                    ' Every payment row gets KIN2 reset to KING and FTAN cleared before any
                    ' section is written.
                    URIAGE_MAIN_TRI(sngCNT).KIN2 = URIAGE_MAIN_TRI(sngCNT).KING
                    URIAGE_MAIN_TRI(sngCNT).FTAN = Nothing
                Next
            Catch ex As Exception

            End Try

            Try
                ' Each detail line sets flags. D0050 of 1 or 999 sets FUTANKIN and counts the line
                ' in FUTANSU. Other lines set OTCSLFMD when the third character of D0120 is "1",
                ' otherwise OTCOTHER. For example, two lines with D0050 = 1 and D0050 = 5 / D0120
                ' "AB1" give FUTANKIN 1, FUTANSU 1, OTCSLFMD 1, OTCOTHER 0.
                For sngCNT = 0 To URIAGE_MEISAI_CNT - 1

                    If (URIAGE_MEISAI(sngCNT).D0050 = 1) Or (URIAGE_MEISAI(sngCNT).D0050 = 999) Then
                        FUTANKIN = 1
                        FUTANSU = FUTANSU + 1

                        ' NENKAN_RYOSYU is set only when the lookup of D1020 returns True and
                        ' DM_KNJA.D0220 is "1". It is never reset inside the loop, so one such
                        ' line is enough.
                        If (DM_KNJA_GET(URIAGE_MEISAI(sngCNT).D1020, "")) Then
                            If DM_KNJA.D0220 = "1" Then
                                NENKAN_RYOSYU = 1
                            End If
                        End If
                    ElseIf M_SYSF_TB(87).PARA1 = "1" Then
                        ' With parameter 87 enabled, a line whose D0050 equals PARA2 sets OTCOTHER
                        ' only when PARA3 is "1", and otherwise sets no flag at all.
                        If URIAGE_MEISAI(sngCNT).D0050 = M_SYSF_TB(87).PARA2 Then
                            If M_SYSF_TB(87).PARA3 = "1" Then
                                OTCOTHER = 1
                            End If
                        ElseIf Mid(URIAGE_MEISAI(sngCNT).D0120, 3, 1) = "1" Then
                            OTCSLFMD = 1
                        Else
                            OTCOTHER = 1
                        End If
                    Else
                        If Mid(URIAGE_MEISAI(sngCNT).D0120, 3, 1) = "1" Then
                            OTCSLFMD = 1
                        Else
                            OTCOTHER = 1
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try

            ' Stays 1 unless it is a normal sale (no DELNO, no HENNO), parameter 253 PARA1 is not
            ' "1", the first payment CODE is not 3 and NENKAN_RYOSYU is 0. Even then a second
            ' condition must hold, set by parameter 73 PARA1 at 120.
            intGAMEN = 1
            If URIAGE_MAIN.DELNO = Nothing And URIAGE_MAIN.HENNO = "" Then
                If M_SYSF_TB(253).PARA1 <> "1" Then
                    If URIAGE_MAIN_TRI(0).CODE <> 3 Then
                        If NENKAN_RYOSYU <> 1 Then
                            ' "1" keeps intGAMEN at 1 and "2" forces 2. Any other value gives 2
                            ' only for exactly one FUTANKIN line, no OTC line and a first payment
                            ' of CODE 1 with KING > 0. For example, one D0050 = 1 line paid 500 in
                            ' cash gives 2.
                            strWORK = M_SYSF_TB(73).PARA1
                            Select Case strWORK

                                Case "1"
                                Case "2"
                                    intGAMEN = 2
                                Case Else
                                    If URIAGE_MAIN_TRI(0).CODE = 1 Then
                                        If OTCSLFMD = 0 And OTCOTHER = 0 Then
                                            If FUTANKIN = 1 And FUTANSU = 1 Then
                                                If URIAGE_MAIN_TRI(0).KING > 0 Then
                                                    intGAMEN = 2
                                                End If
                                            End If
                                        End If
                                    End If
                            End Select
                        End If
                    End If
                End If
            End If
            '2019/01/31顧客自社分と現金以外の複数口座が発生した場合支払い金を２画面に分ける対応
            'OTC分の印字
            If (URIAGE_MAIN_TRI(0).CODE <> 3) And (intGAMEN = 1 Or OTCSLFMD = 1 Or OTCOTHER = 1) Then

                '----------------------------------------------------------------------------------------------
                '　ロゴ
                '----------------------------------------------------------------------------------------------
                'ロゴ印字
                If intKAKU = 1 Then
                    ' The logo and store block is written only when the first payment CODE is not
                    ' 3 and either intGAMEN is 1 or an OTC line exists. The logo additionally
                    ' needs intKAKU = 1 and parameter 72 PARA2 = "1".
                    If M_SYSF_TB(72).PARA2 = "1" Then
                        Call TraceOut("ロゴ印字", 1)
                        Call REPORT_WRITE("", 0, "L", 0)
                        If M_SYSF_TB(72).PARA4 = "1" Then
                            Call REPORT_WRITE(Space(7) & M_SYSF_TB(2).PARA1, 0, "LW", 0)
                        Else
                            ' When the PARA4 text line is not printed, a blank line is written in
                            ' its place after the logo.
                            Call REPORT_WRITE("", 0, "", 0)    '2013/02/20追加★
                        End If
                    End If
                End If

                '----------------------------------------------------------------------------------------------
                '　店名.住所
                '----------------------------------------------------------------------------------------------
                '店名.住所
                Call REPORT_TENMEI_AND_ADDR()

            End If
            '----------------------------------------------------------------------------------------------
            '　レシートの場合
            '----------------------------------------------------------------------------------------------
            If FUTANKIN = 1 Then
                ' The first branch writes nothing here. It needs all three: parameter 253 PARA1 =
                ' "1", 252 PARA4 equal to the literal tested, and no NENKAN_RYOSYU.
                If M_SYSF_TB(253).PARA1 = "1" And M_SYSF_TB(252).PARA4 = "ﾚｼｰﾄ" And NENKAN_RYOSYU = 0 Then   'ﾚｼｰﾄ印字
                    If M_SYSF_TB(254).PARA2 <> "1" Then
                        '内税⇒外税に変更
                    End If
                Else
                    ' Writes the FUTANKIN section with the chosen intGAMEN; it runs only when at
                    ' least one FUTANKIN line exists.
                    Call URIAGE_RECEIPT_NYUKIN_PRINT(intGAMEN)
                End If
            End If

            'ここからOTC小計
            '----------------------------------------------------------------------------------------------
            '　金額欄（売上、取消）
            '----------------------------------------------------------------------------------------------
            If OTCSLFMD = 1 Or OTCOTHER = 1 Then
                If FUTANKIN = 1 Then    '2020/02/19
                    ' The separator is written only when a FUTANKIN section was printed above, so
                    ' it divides the two parts.
                    Call REPORT_WRITE("", intGAMEN, "", 0)
                    Call REPORT_WRITE(KUGIRI_LINE, intGAMEN, "U", 0)
                End If
                ' Reset before URIAGE_RECEIPT_MEISAI1_PRINT runs.
                SEIKYU_TITLE = 0                    'CREDIT小計表示対応
                For intINJI = 0 To M_MIX1_CNT - 1
                    ' For each M_MIX1_TB entry with D0100 = 1 and an empty D0110, every detail
                    ' line whose MIXCD equals its D0010 has MIXKT cleared before the details are
                    ' printed.
                    If M_MIX1_TB(intINJI).D0100 = 1 And M_MIX1_TB(intINJI).D0110 = Nothing Then
                        For sngCNT = 0 To URIAGE_MEISAI_CNT - 1
                            If URIAGE_MEISAI(sngCNT).MIXCD = M_MIX1_TB(intINJI).D0010 Then    '2018/08/30
                                URIAGE_MEISAI(sngCNT).MIXKT = ""
                            End If
                        Next
                    End If
                Next

                ' Called with "1" and then "0". A half separator goes between the two calls only
                ' when both OTCSLFMD and OTCOTHER lines exist.
                Call URIAGE_RECEIPT_MEISAI1_PRINT("1") 'SINGLE書込み

                If OTCSLFMD = 1 And OTCOTHER = 1 Then
                    Call REPORT_WRITE("", 1, "", 0) 'SINGLE書込み
                    Call REPORT_WRITE(KUGIRI_HARF, 1, "U", 0)
                End If

                Call URIAGE_RECEIPT_MEISAI1_PRINT("0") '2018/08/30 OTCOTHER

            End If

            '----------------------------------------------------------------------------------------------
            ' EJ専用モード
            '----------------------------------------------------------------------------------------------

            If strCHUSHI = "1" Then
                ' Early exit path: the mark is written again and the report is sent with "2". It
                ' returns without totals, payments, points, QR, footer, cash drawer or the extra
                ' slips.
                strWORK = CYUSHI_MOJI
                Call REPORT_WRITE(strWORK, 1, "", 0)
                Call REPORT_WRITE("", 1, "", 0)
                Call TraceOut("EJNLのみ印字", 1)
                Call PRINTER_PRINT(PRT_DENKBN, "2", 0)
                Exit Sub
            End If

            '----------------------------------------------------------------------------------------------
            '　合計部分
            '----------------------------------------------------------------------------------------------
            If (FUTANKIN + OTCSLFMD + OTCOTHER > 1) Then
                ' Each flag is 0 or 1, so this block needs at least two kinds of lines; e.g.
                ' FUTANKIN 1 + OTCSLFMD 1 = 2 prints it, FUTANKIN alone does not.
                Call REPORT_WRITE("", intGAMEN, "", 0)
                Call REPORT_WRITE(KUGIRI_HARF, intGAMEN, "U", 0)  '2015/09/28①
                Call REPORT_WRITE("", intGAMEN, "", 0)             '2008/06/11
                strWORK = "【お支払計】上記金額の合計です。"                        '2008/04/22
                Call REPORT_WRITE(strWORK, intGAMEN, "", 0)
                '合計部分
                Call REPORT_WRITE("", intGAMEN, "", 0)                      '2008/06/11

                ' This pattern repeats below. When intGAMEN is not 2, the label is written with
                ' "H" and the amount with "RW", both with second argument 0. A single
                ' SP00-prefixed line with label and amount is always written with 2.
                If intGAMEN <> 2 Then '通常印字

                    strWORK = "合計金額"
                    Call REPORT_WRITE(strWORK, 0, "H", 0)
                    strWORK = NUM_FORMAT(URIAGE_MAIN.URIA3, "###,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 0, "RW", 0)
                End If

                'レシート（２画面処理わけ）
                strWORK = SP00 + "合計金額　　　" + Space(7) + NUM_FORMAT(URIAGE_MAIN.URIA3, "#,###,##0", "\")

                Call REPORT_WRITE(strWORK, 2, "", 0)           '2019/01/30

            End If

            ' Runs for two or more payment rows, or a single row whose CODE is not 1. Rows with
            ' KING of zero or less are skipped.
            If (URIAGE_MAIN_TRI_CNT > 1) Or (URIAGE_MAIN_TRI_CNT = 1 And URIAGE_MAIN_TRI(0).CODE <> 1) Then
                Call REPORT_WRITE(KUGIRI_HARF, intGAMEN, "U", 0)
                intTRT_CNT = 0
                Try

                    For sngCNT = 0 To URIAGE_MAIN_TRI_CNT - 1
                        If URIAGE_MAIN_TRI(sngCNT).KING > 0 Then
                            strWORK = ""
                            If intTRT_CNT = 0 Then
                                ' Only the first printed row gets a prefix: FLAG2 "0" and "1"
                                ' choose the two labels, any other value leaves it blank.
                                Select Case URIAGE_MAIN.FLAG2     '2010/10/13追加
                                    Case "0"
                                        strWORK = "<お支払> " + SP21
                                    Case "1"
                                        strWORK = "<ご返金> " + SP21
                                    Case Else
                                End Select
                                intTRT_CNT = 1
                            Else
                                ' The prefix labels are 9 bytes wide (3 one-byte symbols plus 3
                                ' two-byte characters), so 9 spaces align later rows under the
                                ' name column.
                                strWORK = SP21 & Space(9)
                            End If
                            'レシート（２画面処理わけ）
                            If LenB(URIAGE_MAIN_TRI(sngCNT).NAME) > 10 Then
                                strWORK = strWORK & URIAGE_MAIN_TRI(sngCNT).NAME
                                Call REPORT_WRITE(strWORK, intGAMEN, "", 0)
                                strWORK = SP21 & Space(19)
                            Else
                                strWORK = strWORK & LeftB(URIAGE_MAIN_TRI(sngCNT).NAME & Space(10), 10)
                            End If
                            strWORK = strWORK & Space(2) & SP21
                            ' The amount printed is KING + TURI, e.g. KING 1,000 with TURI 0
                            ' prints 1,000 with a trailing hyphen.
                            strWORK = strWORK & NUM_FORMAT(URIAGE_MAIN_TRI(sngCNT).KING + URIAGE_MAIN_TRI(sngCNT).TURI, "#,###,##0", "\") & "-"
                            Call REPORT_WRITE(strWORK, intGAMEN, "", 0)
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If

            ' Only the combination intGAMEN = 2 with FUTANKIN = 1 skips this separator.
            If intGAMEN <> 2 Or (intGAMEN = 2 And FUTANKIN = 0) Then Call REPORT_WRITE(KUGIRI_HARF, 1, "U", 0)

            '----------------------------------------------------------------------------------------------
            '　売上額、取消額、お預かり、つり
            '----------------------------------------------------------------------------------------------
            '※■判定はこの方法でできない。ＤＢのK_SEIKYUフィールドの項目を見て処理するしかない。
            If URIAGE_MAIN_TRI_CNT = 1 And URIAGE_MAIN_TRI(0).CODE = 1 Then    '2019/01/30レシート対応
                ' For a single cash payment, a normal sale prints AZUKN and TSURI, while a cancel,
                ' return or FLAG2 other than "0" prints AZUKN as a cash refund. Here the
                ' intGAMEN-1 pair is dropped only when intGAMEN = 2 and FUTANKIN = 1.
                If URIAGE_MAIN.DELNO = Nothing And URIAGE_MAIN.HENNO = "" And URIAGE_MAIN.FLAG2 = "0" Then
                    If intGAMEN <> 2 Or (intGAMEN = 2 And FUTANKIN = 0) Then
                        strWORK = "お預かり(現金)"
                        Call REPORT_WRITE(strWORK, 0, "H", 0)
                        strWORK = NUM_FORMAT(URIAGE_MAIN.AZUKN, "###,###,##0", "\") & "-"
                        Call REPORT_WRITE(strWORK, 0, "RW", 0)
                    End If
                    strWORK = SP00 + "お預かり(現金)" + Space(7) + NUM_FORMAT(URIAGE_MAIN.AZUKN, "#,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 2, "", 0)
                    If intGAMEN <> 2 Or (intGAMEN = 2 And FUTANKIN = 0) Then
                        strWORK = "お つ り"
                        Call REPORT_WRITE(strWORK, 0, "H", 0)
                        strWORK = NUM_FORMAT(URIAGE_MAIN.TSURI, "###,###,##0", "\") & "-"
                        Call REPORT_WRITE(strWORK, 0, "RW", 0)
                    End If
                    strWORK = SP00 + "お つ り　　　" + Space(7) + NUM_FORMAT(URIAGE_MAIN.TSURI, "#,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 2, "", 0)
                Else
                    If intGAMEN <> 2 Then
                        strWORK = "現金返金　　　"
                        Call REPORT_WRITE(strWORK, 0, "H", 0)
                        strWORK = NUM_FORMAT(URIAGE_MAIN.AZUKN, "###,###,##0", "\") & "-"
                        Call REPORT_WRITE(strWORK, 0, "RW", 0)
                    End If
                    strWORK = SP00 + "現金返金　　　" + Space(7) + NUM_FORMAT(URIAGE_MAIN.AZUKN, "#,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 2, "", 0)
                End If
            ElseIf URIAGE_MAIN.DELNO = Nothing And URIAGE_MAIN.HENNO = "" And URIAGE_MAIN.FLAG2 = "0" Then
                If intGAMEN <> 2 Then
                    strWORK = "お支払合計　　"
                    Call REPORT_WRITE(strWORK, 0, "H", 0)
                    strWORK = NUM_FORMAT(URIAGE_MAIN.AZUKN, "###,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 0, "RW", 0)
                End If
                strWORK = SP00 + "お支払合計　　" + Space(7) + NUM_FORMAT(URIAGE_MAIN.AZUKN, "#,###,##0", "\") & "-"
                Call REPORT_WRITE(strWORK, 2, "", 0)
                If intGAMEN <> 2 Then
                    strWORK = "お つ り"
                    Call REPORT_WRITE(strWORK, 0, "H", 0)
                    strWORK = NUM_FORMAT(URIAGE_MAIN.TSURI, "###,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 0, "RW", 0)
                End If
                strWORK = SP00 + "お つ り　　　" + Space(7) + NUM_FORMAT(URIAGE_MAIN.TSURI, "#,###,##0", "\") & "-"
                Call REPORT_WRITE(strWORK, 2, "", 0)
            Else
                '合計金額　　
                If intGAMEN <> 2 Then
                    strWORK = "返金合計　　　"
                    Call REPORT_WRITE(strWORK, 0, "H", 0)
                    strWORK = NUM_FORMAT(URIAGE_MAIN.URIA3, "###,###,##0", "\") & "-"
                    Call REPORT_WRITE(strWORK, 0, "RW", 0)
                End If
                '合計金額　　
                strWORK = SP00 + "返金合計　　　" + Space(7) + NUM_FORMAT(URIAGE_MAIN.URIA3, "#,###,##0", "\") & "-"
                Call REPORT_WRITE(strWORK, 2, "", 0)
            End If
            Call REPORT_WRITE("", 1, "", 0)

            '----------------------------------------------------------------------------------------------
            '　ポイント
            '----------------------------------------------------------------------------------------------
            If M_SYSF_TB(221).PARA1 = "1" Then
                ' The second-argument-0 line shows only the last four characters of KCODE after a
                ' masked prefix; the full KCODE is written only with argument 2.
                If URIAGE_MAIN.KCODE <> "" Then
                    ' 顧客コードがある場合
                    strWORK = "【Ｐ会員】**** **** **** " & Right(URIAGE_MAIN.KCODE, 4)
                    Call REPORT_WRITE(strWORK, 0, "", 0)
                    Call REPORT_WRITE("【Ｐ情報】" + URIAGE_MAIN.KCODE, 2, "", 0)

                    If M_SYSF_TB(225).PARA2 = "1" Then
                        Call TraceOut("ポイントの印字", 1)
                        Call REPORT_WRITE(KUGIRI_LINE, 0, "U", 0) 'ポイントの区切りライン

                        strWORK = "    現在    付与    使用    累計  "
                        Call REPORT_WRITE(strWORK, 1, "", 0)

                        ' The second column is CPNT2 + CRTEN, and the last is CPNT1 + CPNT2 +
                        ' CRTEN − CPNT3. For example, 100, 10, 0 and 30 give a second column of 10
                        ' and a last column of 80.
                        Dim CPNT2 As Integer = URIAGE_MAIN.CPNT2 + URIAGE_MAIN.CRTEN          '使用ポイント
                        Dim WCPNT As Integer = URIAGE_MAIN.CPNT1 + URIAGE_MAIN.CPNT2 + URIAGE_MAIN.CRTEN - URIAGE_MAIN.CPNT3
                        Dim strWORK2 As String

                        strWORK2 = Space(2)
                        ' Four numbers without a currency sign, each followed by two spaces except
                        ' the last, after a two-space indent.
                        strWORK2 = strWORK2 & NUM_FORMAT(URIAGE_MAIN.CPNT1, "##,##0", "") & Space(2) '現在のポイント
                        strWORK2 = strWORK2 & NUM_FORMAT(CPNT2, "##,##0", "") & Space(2)             '使用ポイント
                        strWORK2 = strWORK2 & NUM_FORMAT(URIAGE_MAIN.CPNT3, "##,##0", "") & Space(2) '獲得ポイント
                        strWORK2 = strWORK2 & NUM_FORMAT(WCPNT, "##,##0", "")                        '累計ポイント
                        Call REPORT_WRITE(strWORK2, 1, "", 0)
                        Call REPORT_WRITE(KUGIRI_LINE, 1, "U", 0) 'ポイントの区切りライン
                        Call REPORT_WRITE("", 1, "", 0)

                    End If
                End If
            End If

            '----------------------------------------------------------------------------------------------
            '　ＱＲコード（取引情報）
            '----------------------------------------------------------------------------------------------
            intPAPER_CUT_FLG = 0
            ' 取消，返品の時は付与，使用しない	
            If (URIAGE_MAIN.FLAG2 = "0") And (URIAGE_MAIN.DELNO = Nothing) And URIAGE_MAIN_TRI(0).CODE <> 3 Then
                ' Skipped when the receipt holds only FUTANKIN lines (FUTANSU > 0 and no OTC
                ' line). Non-empty PARA1–PARA4 of parameter 124 are written in order, then one
                ' blank line if any was printed, then the "Q" line.
                If Not (FUTANSU > 0 And OTCSLFMD = 0 And OTCOTHER = 0) Then '2019/12/06条件変更

                    intPAPER_CUT_FLG = 0

                    If M_SYSF_TB(124).PARA1 <> "" Then
                        Call REPORT_WRITE(M_SYSF_TB(124).PARA1, 0, "", 0)
                        intPAPER_CUT_FLG = 1
                    End If
                    If M_SYSF_TB(124).PARA2 <> "" Then
                        Call REPORT_WRITE(M_SYSF_TB(124).PARA2, 0, "", 0)
                        intPAPER_CUT_FLG = 1
                    End If
                    If M_SYSF_TB(124).PARA3 <> "" Then
                        Call REPORT_WRITE(M_SYSF_TB(124).PARA3, 0, "", 0)
                        intPAPER_CUT_FLG = 1
                    End If
                    If M_SYSF_TB(124).PARA4 <> "" Then
                        Call REPORT_WRITE(M_SYSF_TB(124).PARA4, 0, "", 0)
                        intPAPER_CUT_FLG = 1
                    End If

                    If intPAPER_CUT_FLG = 1 Then Call REPORT_WRITE("", 0, "", 0)

                    Call TraceOut("ＱＲコード印字", 1)
                    Call REPORT_WRITE("", 0, "Q", 0)
                End If
            End If

            ' ※印字位置を変更
            If URIAGE_MAIN.DELNO = Nothing And URIAGE_MAIN.HENNO = "" And URIAGE_MAIN.FLAG2 <> "1" Then
                ' The "M" line needs a normal sale, parameter 69 PARA1 = "1" and the fixed image
                ' file to exist; the check is repeated on every call.
                If M_SYSF_TB(69).PARA1 = "1" Then
                    ' 名税用ＱＲの設定がある
                    If System.IO.File.Exists("C:\IxneVik\FIL\MENZEI_QR.png") Then
                        ' 名税用ＱＲがある
                        Call TraceOut("名税用ＱＲコード印字", 1)
                        Call REPORT_WRITE("", 0, "M", 0)
                    End If
                End If
            End If

            'レシート№表示
            '----------------------------------------------------------------------------------------------
            '　フッダ
            '----------------------------------------------------------------------------------------------
            '２画面対応
            If OTCSLFMD = 1 Or OTCOTHER = 1 Then
                ' When OTC lines exist, the receipt number and footer are written with 1 whatever
                ' intGAMEN is; otherwise with intGAMEN.
                Call REPORT_RECEIPT(URIAGE_MAIN.RESNO, 1)
                REPORT_FOOTER(1)
            Else
                Call REPORT_RECEIPT(URIAGE_MAIN.RESNO, intGAMEN)
                REPORT_FOOTER(intGAMEN)
            End If

            '----------------------------------------------------------------------------------------------
            '　紙の印字
            '----------------------------------------------------------------------------------------------
            PRT_DENKBN = "2"        '電文区分
            ' SYS_RESNO is set before PRINTER_PRINT so the printed receipt number is available to
            ' it.
            SYS_RESNO = URIAGE_MAIN.RESNO
            Call TraceOut("レシート印字", 1)

            '掛の場合はキャッシュドロワーはオープンなし
            intTRT_CNT = 0
            ' When parameter 73 PARA3 is not "0", any payment row with KAKE = 2 sets the marker.
            ' The marker blocks the first print path below.
            If M_SYSF_TB(73).PARA3 <> "0" Then
                For sngCNT = 0 To URIAGE_MAIN_TRI_CNT - 1
                    If URIAGE_MAIN_TRI(sngCNT).KAKE = 2 Then
                        intTRT_CNT = 1
                        Exit For
                    End If
                Next
            End If
            '2020/06/12現金のみのレシート発行時に現金が変わってないのにドロアがオープンする不具合対応。
            If URIAGE_MAIN.DELNO = Nothing And URIAGE_MAIN.HENNO = "" And FUTANSU = 1 And OTCSLFMD = 0 And OTCOTHER = 0 And M_SYSF_TB(73).PARA1 = "0" And NENKAN_RYOSYU = 0 And intTRT_CNT = 0 And M_SYSF_TB(252).PARA4 <> "ﾚｼｰﾄ" And URIAGE_MAIN_TRI(0).KING > 0 Then
                ' First path: a normal sale with exactly one FUTANKIN line and no OTC line, under
                ' the listed parameter conditions and a positive first KING. The drawer opens only
                ' for CODE 1, before printing with "2".
                If URIAGE_MAIN_TRI(0).CODE = 1 Then
                    If URIAGE_MAIN_TRI(0).KING <> 0 Then
                        Call TraceOut("CASH DRAWER OPEN START", 1)
                        Call CASH_DRAWER_OPEN()
                        Call TraceOut("CASH DRAWER OPEN END", 1)
                    End If
                End If

                Call PRINTER_PRINT(PRT_DENKBN, "2", 0)
            Else
                ' When SYS_NOUHINSYO_PRINT is "1", printing uses "2" and the drawer stays closed.
                If SYS_NOUHINSYO_PRINT = "1" Then
                    Call PRINTER_PRINT(PRT_DENKBN, "2", 0)
                Else
                    If M_SYSF_TB(70).PARA2 <> "1" Then
                        ' Unless parameter 70 PARA2 is "1", a CODE 1 first payment with any
                        ' non-zero KING opens the drawer, including a negative one such as −500.
                        ' It opens before printing with "0".
                        If URIAGE_MAIN_TRI(0).CODE = 1 Then
                            If URIAGE_MAIN_TRI(0).KING <> 0 Then
                                Call TraceOut("CASH DRAWER OPEN START", 1)
                                Call CASH_DRAWER_OPEN()
                                Call TraceOut("CASH DRAWER OPEN END", 1)
                            End If
                        End If
                    End If
                    Call PRINTER_PRINT(PRT_DENKBN, "0", 0)
                End If
            End If

            Call TraceOut("売上レシート印刷　終了", 1)

            If M_SYSF_TB(75).PARA1 = "1" Then
                For sngCNT = 0 To URIAGE_MAIN_TRI_CNT - 1
                    ' Each CODE 2 row with KING > 0 prints three slips unless frm33pCAT_OFFLINE is
                    ' "1". The flag is cleared after the first such row, so a later CODE 2 row
                    ' prints its slips.
                    If URIAGE_MAIN_TRI(sngCNT).CODE = 2 AndAlso URIAGE_MAIN_TRI(sngCNT).KING > 0 Then
                        If frm33pCAT_OFFLINE <> "1" Then
                            Call CREDITCARD_URIAGE_REPORT_PRINT("1")
                            Call CREDITCARD_URIAGE_REPORT_PRINT("2")
                            Call CREDITCARD_URIAGE_REPORT_PRINT("3")
                        End If
                        frm33pCAT_OFFLINE = ""
                    End If
                Next
            End If
            If M_SYSF_TB(75).PARA1 = "1" Then
                For sngCNT = 0 To URIAGE_MAIN_TRI_CNT - 1
                    ' Each CODE 7 row with KING > 0 prints both slips, so two such rows print the
                    ' pair twice.
                    If URIAGE_MAIN_TRI(sngCNT).CODE = 7 AndAlso URIAGE_MAIN_TRI(sngCNT).KING > 0 Then
                        Call STARPAY_URIAGE_REPORT_PRINT("1")
                        Call STARPAY_URIAGE_REPORT_PRINT("2")
                    End If
                Next
            End If
        Catch ex As Exception
            ' The exception message is passed with the method name as the second argument.
            Call ERROR_MESSAGE("", "URIAGE_RECEIPT_PRINT", ex.Message)
        End Try

    End Sub

End Module
