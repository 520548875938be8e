' Builds an accounting report for the period TENKEN_KIKAN_FROM to TENKEN_KIKAN_TO. It queries the
' sales tables through MSTDB and combines those sums with totals already held in PRTTermData,
' PRTBukeData and PRTHokeData. Most lines go out three ways: REPORT_WRT_CHG writes the text line,
' SET_KAIKEI_KOMOKU records the item under a numeric code, and A4PRINT_KOMOKU adds it to the A4
' layout. TENKEN_REPORT_KAIKEI calls SET_KAIKEI_START and REPORT_CLEAR first. Its sales section
' rebuilds PRTTermData.Torihiki and ToriCount, which KAIKEI_CHOSEI_PRINT later scans when the
' transaction-by-department section prints its subtotals, so that order must be kept.
Partial Module mod32点検精算_レポート印刷

    '========================================================================================
    '　機能：会計レポート作成
    '========================================================================================
    Public Sub TENKEN_REPORT_KAIKEI()

        Dim i As Short
        ' Kami holds the transaction code of the group that is currently open in the two
        ' control-break sections near the end, and it is the code handed to KAIKEI_CHOSEI_PRINT
        ' when that group closes.
        Dim Kami As Integer
        Dim SInji As String
        Dim S2 As String
        ' ToriSyoukei sums the open group, and S1 sums the subtotals of all closed groups to give
        ' the grand total of a control-break section.
        Dim ToriSyoukei As Integer
        Dim S1 As Integer
        Dim Query As String
        Dim SubQuery As String
        Dim QueryBase As String
        Dim QueryBmn As String
        Dim rs As ADODB.Recordset
        Dim rsBmn As ADODB.Recordset
        Dim rsUrif As ADODB.Recordset
        Dim rsNyukin As ADODB.Recordset
        Dim lngZeinuki As Integer
        Dim lngZei As Integer
        Dim lngZeiKbn As Integer
        Dim lngZeiRitsu As Integer
        Dim lngKako As Integer
        Dim lngKakoTori As Integer
        Dim lngHenkin As Integer
        Dim sKaisu As String
        Dim lngKin As Integer
        Dim KamokuCnt As Integer
        Dim lngTori As Integer
        Dim lngSuitou As Integer
        Dim lngNebiki As Integer
        Dim lngBmn As Integer
        Dim lngKensu As Integer
        Dim lngHenpin As Integer
        Dim lngCol As Integer
        Dim lngNyukin As Integer

        Dim lngRDNC As Integer

        lngRDNC = 0
        ' lngRDNC becomes 1 only when M_SYSF_TB(139).PARA1 is exactly "1". Later blocks test it
        ' with Or, so the past-collection, past-receivable, surplus, payment, withdrawal and
        ' registered-cash lines then print even when their amounts are zero.
        If M_SYSF_TB(139).PARA1 = "1" Then lngRDNC = 1

        ' Everything runs inside one Try, so an exception from any query or print call stops the
        ' report at that point and is handed to ERROR_MESSAGE in the Catch.
        Try

            ' The upload timestamp is set once at the start of the run, as a 14-digit
            ' yyyyMMddHHmmss string.
            SYS_UPLOAD_TIM = Now.ToString("yyyyMMddHHmmss")

            ' SET_KAIKEI_START runs before any SET_KAIKEI_KOMOKU call. All later item calls pass
            ' the same TENKEN_KIKAN_FROM as their first argument, even when the period spans
            ' several days.
            Call SET_KAIKEI_START(TENKEN_KIKAN_FROM)

            ' The line counter and report buffer are reset before REPORT_TITLE, so the title is
            ' the first thing written in this run.
            SYS_PRINT_GYOSU = 0
            Call REPORT_CLEAR()
            Call REPORT_TITLE(SYS_TENKEN_REPORT_NAME)
            Call REPORT_WRITE("", 0, "", 0)
            ' When SYS_TENKEN_PRINT is 0, the store header and a KAISETSU_TITLE block follow the
            ' title. Any other value goes straight to the sales section.
            If SYS_TENKEN_PRINT = 0 Then
                Call REPORT_TENMEI()
                Call KAISETSU_TITLE(SYS_TENKEN_REPORT_NAME)
                Call REPORT_WRITE("", 0, "", 0)
            End If

            'レシート上売上明細'

            'レジ登録　：未収入金計上ではないもの'
            SYS_TENKEN_KOMOKU = "■レジ登録■"
            ' In a section header the same label goes to the text report, to SET_KAIKEI_KOMOKU
            ' with amount 0, and to the A4 layout with an empty first argument. The detail lines
            ' below pass "L" instead.
            Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1000, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("", SYS_TENKEN_KOMOKU, "", "", "", "")
            '''売上
            SYS_TENKEN_KOMOKU = "売上"
            Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1010, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
            ' This date filter is used by most sales queries. When FROM equals TO the date column
            ' is matched exactly; otherwise an inclusive FROM..TO range is used. Replace doubles
            ' any single quote so the value stays inside the SQL string literal.
            Query = ""
            Query = Query & "SELECT SUM(D0100) AS T0100, SUM(D0120) AS T0120"
            Query = Query & "  FROM D_UMX2"
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                Query = Query & " WHERE D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
            Else
                Query = Query & " WHERE D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Query = Query & "   AND D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
            End If
            ' This keeps rows whose D0030 is below 10000 with D0090 = '0', plus every row with
            ' D0030 above 10000. A D0030 of exactly 10000 matches neither branch and is left out.
            Query = Query & "   AND (( D0030 < 10000 AND D0090 = '0' ) OR D0030 > 10000)"
            rs = MSTDB.Execute(Query)
            ' SUM without GROUP BY returns one row even for an empty period, with NULL sums. The
            ' IsDBNull checks turn those NULLs into 0, so an empty day prints zero sales.
            If rs.EOF <> True Then
                '税抜き売上
                If IsDBNull(rs.Fields("T0100").Value) = True Then
                    PRTTermData.Souuri = 0
                Else
                    PRTTermData.Souuri = rs.Fields("T0100").Value
                End If
                '消費税計
                If IsDBNull(rs.Fields("T0120").Value) = True Then
                    PRTTermData.Zeikei = 0
                Else
                    PRTTermData.Zeikei = rs.Fields("T0120").Value
                End If
            End If
            ' Net sales are derived, not queried, because T0100 already includes tax. For example,
            ' Souuri 11000 and Zeikei 1000 give Junuri 10000.
            PRTTermData.Junuri = PRTTermData.Souuri - PRTTermData.Zeikei
            ' The eight tax buckets are zeroed before the grouped query because the loop below
            ' only assigns buckets whose class and rate appear in the data. Any bucket left at 0
            ' is skipped when printing.
            PRTTermData.SzeiTai08 = 0 : PRTTermData.Szei08 = 0
            PRTTermData.SzeiTai10 = 0 : PRTTermData.Szei10 = 0
            PRTTermData.UzeiTai08 = 0 : PRTTermData.Uzei08 = 0
            PRTTermData.UzeiTai10 = 0 : PRTTermData.Uzei10 = 0
            Query = ""
            Query = Query & "SELECT SUM(D_UMX2.D0100) AS T0100, SUM(D_UMX2.D0120) AS T0120, D_UMEI.D0110 AS M0110, D_UMEI.D0115 AS M0115"
            Query = Query & "  From D_UMX2 INNER Join D_UMEI On (D_UMX2.D0040 = D_UMEI.D0040) And (D_UMX2.D0030 = D_UMEI.D0030) And (D_UMX2.D0020 = D_UMEI.D0020) And (D_UMX2.D0010 = D_UMEI.D0010)"
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                Query = Query & " WHERE D_UMX2.D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
            Else
                Query = Query & " WHERE D_UMX2.D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Query = Query & "   AND D_UMX2.D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
            End If
            ' Only rows with nonzero tax are grouped, and the grouping is by the D_UMEI tax class
            ' and rate, so each class/rate pair arrives as its own row.
            Query = Query & "   AND D_UMX2.D0120 <> 0"
            Query = Query & " GROUP BY D_UMEI.D0110, D_UMEI.D0115"
            rs = MSTDB.Execute(Query)
            With rs
                Do Until .EOF
                    If IsDBNull(.Fields("T0100").Value) = True Then
                        lngZeinuki = 0
                    Else
                        lngZeinuki = .Fields("T0100").Value
                    End If
                    If IsDBNull(.Fields("T0120").Value) = True Then
                        lngZei = 0
                    Else
                        lngZei = .Fields("T0120").Value
                    End If
                    If IsDBNull(.Fields("M0110").Value) = True Then
                        lngZeiKbn = 0
                    Else
                        lngZeiKbn = .Fields("M0110").Value
                    End If
                    If IsDBNull(.Fields("M0115").Value) = True Then
                        lngZeiRitsu = 0
                    Else
                        lngZeiRitsu = .Fields("M0115").Value
                    End If
                    ' Each group's sum includes tax, so the tax is subtracted to get the taxable
                    ' base. A group of 5400 with tax 400 gives 5000.
                    lngZeinuki = lngZeinuki - lngZei
                    ' Class 0 fills the Szei buckets, printed as the 外税 lines, and class 1 fills
                    ' the Uzei buckets, printed as the 内税 lines. A NULL class becomes 0 and is
                    ' handled as class 0. Any other class, or any rate other than 8 or 10, is not
                    ' stored anywhere.
                    Select Case lngZeiKbn
                        Case 0
                            Select Case lngZeiRitsu
                                Case 8
                                    PRTTermData.SzeiTai08 = lngZeinuki
                                    PRTTermData.Szei08 = lngZei

                                Case 10
                                    PRTTermData.SzeiTai10 = lngZeinuki
                                    PRTTermData.Szei10 = lngZei
                            End Select
                        Case 1
                            Select Case lngZeiRitsu
                                Case 8
                                    PRTTermData.UzeiTai08 = lngZeinuki
                                    PRTTermData.Uzei08 = lngZei

                                Case 10
                                    PRTTermData.UzeiTai10 = lngZeinuki
                                    PRTTermData.Uzei10 = lngZei
                            End Select
                    End Select
                    .MoveNext()
                Loop
                .Close()
                '
                W_IOSU_CNT = 0
            End With

            '税抜き売上
            SInji = Space(2) & "税抜き売上" & Space(4) & SP00
            ' SYS_TENKEN_KOMOKU keeps only the label, while SInji gets the formatted amount
            ' appended. The text report receives the whole line; SET_KAIKEI_KOMOKU and
            ' A4PRINT_KOMOKU receive the label and the amount separately.
            SYS_TENKEN_KOMOKU = SInji
            SInji = SInji & SUJI_HENSYU(PRTTermData.Junuri, 16)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1100, 0, 0, PRTTermData.Junuri, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Junuri, "")
            '
            If PRTTermData.SzeiTai08 <> 0 Then
                ' Each tax line from here on prints only when its amount is nonzero, so a period
                ' with only 10% items shows no 8% lines. The 対象額 lines pass ")" as the last A4
                ' argument to close the bracket opened in their label.
                SInji = Space(4) & "(外税  8%　対象額" & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.SzeiTai08, 11) & ")"
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1210, 0, 0, PRTTermData.SzeiTai08, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.SzeiTai08, ")")
            End If
            '
            If PRTTermData.Szei08 <> 0 Then
                SInji = Space(4) & " 外税  8%" & Space(9) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.Szei08, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1211, 0, 0, PRTTermData.Szei08, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Szei08, "")
            End If
            '
            If PRTTermData.SzeiTai10 <> 0 Then
                SInji = Space(4) & "(外税 10%　対象額" & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.SzeiTai10, 11) & ")"
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1220, 0, 0, PRTTermData.SzeiTai10, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.SzeiTai10, ")")
            End If
            '
            If PRTTermData.Szei10 <> 0 Then
                SInji = Space(4) & " 外税 10%" & Space(9) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.Szei10, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1221, 0, 0, PRTTermData.Szei10, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Szei10, "")
            End If
            '
            If PRTTermData.UzeiTai08 <> 0 Then
                SInji = Space(4) & "(内税  8%　対象額" & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.UzeiTai08, 11) & ")"
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1230, 0, 0, PRTTermData.UzeiTai08, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.UzeiTai08, ")")
            End If
            '
            If PRTTermData.Uzei08 <> 0 Then
                SInji = Space(4) & " 内税  8%" & Space(9) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.Uzei08, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1231, 0, 0, PRTTermData.Uzei08, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Uzei08, "")
            End If
            '
            If PRTTermData.UzeiTai10 <> 0 Then
                SInji = Space(4) & "(内税 10%　対象額" & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.UzeiTai10, 11) & ")"
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1240, 0, 0, PRTTermData.UzeiTai10, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.UzeiTai10, ")")
            End If
            '
            If PRTTermData.Uzei10 <> 0 Then
                SInji = Space(4) & " 内税 10%" & Space(9) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.Uzei10, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1241, 0, 0, PRTTermData.Uzei10, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Uzei10, "")
            End If
            '
            If PRTTermData.Zeikei <> 0 Then
                ' The tax total prints only when Zeikei is nonzero, whereas the tax-included total
                ' below always prints.
                SInji = Space(4) & " 消費税計" & Space(9) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.Zeikei, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1290, 0, 0, PRTTermData.Zeikei, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Zeikei, "")
            End If
            ' Souuri is the tax-included sum taken straight from the first query. It is printed
            ' after the breakdown, followed by a blank line, under code 1300.
            SInji = Space(2) & "税込み売上" & Space(4) & SP00
            SYS_TENKEN_KOMOKU = SInji
            SInji = SInji & SUJI_HENSYU(PRTTermData.Souuri, 16)
            Call REPORT_WRT_CHG(SInji, "")
            Call REPORT_WRITE("", 0, "", 0)
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1300, 0, 0, PRTTermData.Souuri, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.Souuri, "")
            ''
            Query = ""
            ' This sums rows with D0030 = 88888, D0090 = '1' and D0150 = 0 for the period. The
            ' next query is the same except for D0150 <> 0, and both results are recorded under
            ' code 1310 with different labels.
            Query = Query & "SELECT SUM(D0100) AS T0100"
            Query = Query & "  FROM D_UMX2"
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                Query = Query & " WHERE D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
            Else
                Query = Query & " WHERE D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Query = Query & "   AND D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
            End If
            Query = Query & "   AND D0030 =  88888"
            Query = Query & "   AND D0090 = '1'"
            Query = Query & "   AND D0150 =  0"
            ' With GROUP BY, no match returns no row at all instead of a NULL row, so EOF
            ' skips the line. For a multi-day period every day's group is added up.
            Query = Query & " GROUP BY D0010"
            rs = MSTDB.Execute(Query)
            ' lngKako is set only when at least one day group exists. With no rows the whole block
            ' is skipped and nothing prints.
            If rs.EOF <> True Then
                lngKako = 0
                ' For a range, one row arrives per day and the rows are added together. Days of
                ' 300 and -100 give 200. The line prints only when the total is nonzero, so totals
                ' that cancel out print nothing.
                Do Until rs.EOF
                    If IsDBNull(rs.Fields("T0100").Value) <> True Then
                        lngKako = lngKako + rs.Fields("T0100").Value
                    End If
                    rs.MoveNext()
                Loop
                If lngKako <> 0 Then
                    SInji = " (過去未収変更  " & SP00
                    SYS_TENKEN_KOMOKU = SInji
                    SInji = SInji & SUJI_HENSYU(lngKako, 16) & ")"
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1310, 0, 0, lngKako, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngKako, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
            End If
            Query = ""
            Query = Query & "SELECT SUM(D0100) AS T0100"
            Query = Query & "  FROM D_UMX2"
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                Query = Query & " WHERE D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
            Else
                Query = Query & " WHERE D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Query = Query & "   AND D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
            End If
            Query = Query & "   AND D0030 =  88888"
            Query = Query & "   AND D0090 = '1'"
            Query = Query & "   AND D0150 <> 0"
            Query = Query & " GROUP BY D0010"
            rs = MSTDB.Execute(Query)
            If rs.EOF <> True Then
                lngKakoTori = 0
                Do Until rs.EOF
                    If IsDBNull(rs.Fields("T0100").Value) <> True Then
                        lngKakoTori = lngKakoTori + rs.Fields("T0100").Value
                    End If
                    rs.MoveNext()
                Loop
                ' This uses the same pattern as the D0150 = 0 query above. Because it also records
                ' under 1310, SET_KAIKEI_KOMOKU can receive two items with that code in one run.
                If lngKakoTori <> 0 Then
                    SInji = " (過去未収変更[売掛]" & SP00
                    SYS_TENKEN_KOMOKU = SInji
                    SInji = SInji & SUJI_HENSYU(lngKakoTori, 16) & ")"
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1310, 0, 0, lngKakoTori, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngKakoTori, "")
                    Call REPORT_WRITE("", 0, "", 0)
                End If
            End If
            ''
            If PRTTermData.MisyuNyukinKako <> 0 Or PRTTermData.MisyuKakeKako <> 0 Then
                ' The 未収金 heading prints only when either past figure is nonzero. The two lines
                ' under it can still print without the heading when lngRDNC is 1.
                SYS_TENKEN_KOMOKU = "未収金"
                Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1400, 0, 0, 0, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
            End If
            ' MisyuNyukinKako is printed exactly as held in PRTTermData; this routine does not
            ' compute it.
            If PRTTermData.MisyuNyukinKako <> 0 Or lngRDNC = 1 Then
                SInji = "　回収　　(過去)" & Space(2) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.MisyuNyukinKako, 14)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1410, 0, 0, PRTTermData.MisyuNyukinKako, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.MisyuNyukinKako, "")

                SubQuery = ""
                SubQuery = SubQuery & "SELECT SUM(D0100) AS T0100"
                SubQuery = SubQuery & "  FROM D_UMX2"
                ' Unlike the sales queries, this block tests whether TENKEN_KIKAN_TO is empty. An
                ' empty TO matches FROM only. A nonempty TO, even one equal to FROM, uses the
                ' inclusive range, which for equal dates selects the same single day.
                If TENKEN_KIKAN_TO.Length = 0 Then
                    SubQuery = SubQuery & " WHERE D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Else
                    SubQuery = SubQuery & " WHERE D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                    SubQuery = SubQuery & "   And D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
                End If
                SubQuery = SubQuery & "   AND D0030 <  10000"
                SubQuery = SubQuery & "   AND D0090 = '1'"
                ' The inner query sums D0090 = '1' rows with D0030 below 10000 per date, D0020 and
                ' D0030. The outer query keeps only groups with a negative sum, and only the first
                ' such group is read into lngHenkin.
                SubQuery = SubQuery & " Group By D0010, D0020, D0030"
                Query = ""
                Query = Query & "SELECT T0100 FROM (" & SubQuery & ")"
                Query = Query & " WHERE T0100 <  0"
                rs = MSTDB.Execute(Query)
                If rs.EOF <> True Then
                    If IsDBNull(rs.Fields("T0100").Value) = True Then
                        lngHenkin = 0
                    Else
                        lngHenkin = rs.Fields("T0100").Value
                    End If
                    ' A zero or NULL first sum prints nothing. A negative one, such as -800,
                    ' prints as a 内返金 line in angle brackets under code 1420, and "＞" goes to the
                    ' A4 layout as closing text.
                    If lngHenkin <> 0 Then
                        SYS_TENKEN_KOMOKU = "　　　　＜内返金　"
                        SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(lngHenkin, 14) & "＞"
                        Call REPORT_WRT_CHG(SInji, "")
                        Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1420, 0, 0, lngHenkin, SYS_TENKEN_KOMOKU)
                        Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngHenkin, "＞")
                    End If
                End If
            End If
            '
            If M_SYSF_TB(139).PARA2 = "1" Then
                ' When PARA2 is "1", a per-department breakdown follows. D0090 = '1' rows other
                ' than D0030 = 88888 are counted and summed per D0060, named from M_BUMN, and
                ' ordered by department code.
                Query = ""
                Query = Query & "SELECT"
                Query = Query & "  D_UMX2.D0060      AS S0060"
                Query = Query & ", M_BUMN.D0030      AS S0030"
                Query = Query & ", COUNT(*)          AS S0090"
                Query = Query & ", SUM(D_UMX2.D0100) AS S0100"
                ' The INNER JOIN drops D_UMX2 rows whose D0060 has no M_BUMN entry, so those
                ' amounts never appear in this breakdown.
                Query = Query & "  FROM D_UMX2 INNER Join M_BUMN On D_UMX2.D0060 = M_BUMN.D0010"
                If TENKEN_KIKAN_TO.Length = 0 Then
                    Query = Query & " WHERE D_UMX2.D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Else
                    Query = Query & " WHERE D_UMX2.D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                    Query = Query & "   And D_UMX2.D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
                End If
                Query = Query & "   AND D_UMX2.D0030 <> 88888"
                Query = Query & "   AND D_UMX2.D0090 = '1'"
                Query = Query & " GROUP BY D_UMX2.D0060, M_BUMN.D0030"
                Query = Query & " ORDER BY D_UMX2.D0060"
                rsBmn = MSTDB.Execute(Query)
                Do Until rsBmn.EOF
                    ' Departments whose sum is 0 are skipped. The code is zero-padded to three
                    ' digits (7 becomes "007"), and the name gets ten spaces appended before the
                    ' fixed-width cut, so short or empty names still fill the column.
                    If CInt(rsBmn.Fields("S0100").Value) <> 0 Then
                        SInji = "　｜" & CInt(rsBmn.Fields("S0060").Value).ToString("D3") & " " & MidB(CStr(rsBmn.Fields("S0030").Value) & Space(10), 1, 10) & Space(1)
                        SYS_TENKEN_KOMOKU = SInji
                        sKaisu = rsBmn.Fields("S0090").Value
                        SInji = SInji & SUJI_HENSYU(sKaisu, 4)
                        SInji = SInji & SP00
                        lngKin = rsBmn.Fields("S0100").Value
                        SInji = SInji & SUJI_HENSYU(lngKin, 9)
                        Call REPORT_WRT_CHG(SInji, "")
                        ' This is recorded under 1410 like the past-collection line, with the
                        ' department code and the row count as the extra arguments.
                        Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1410, rsBmn.Fields("S0060").Value, CInt(sKaisu), lngKin, SYS_TENKEN_KOMOKU)
                        Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, sKaisu, "", lngKin, "")
                    End If
                    rsBmn.MoveNext()
                Loop
                rsBmn.Close()
                rsBmn = Nothing
            End If
            ' This follows the same rule as the collection line: it prints when the value is
            ' nonzero or when lngRDNC is 1, and the amount is taken as already held in
            ' PRTTermData.
            If PRTTermData.MisyuKakeKako <> 0 Or lngRDNC = 1 Then
                SInji = "　売掛計上(過去)" & Space(2) & SP00
                SYS_TENKEN_KOMOKU = SInji
                SInji = SInji & SUJI_HENSYU(PRTTermData.MisyuKakeKako, 14)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 1420, 0, 0, PRTTermData.MisyuKakeKako, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.MisyuKakeKako, "")
            End If
            ' The blank separator prints only under the same condition as the 未収金 heading above.
            If PRTTermData.MisyuNyukinKako <> 0 Or PRTTermData.MisyuKakeKako <> 0 Then
                Call REPORT_WRITE("", 0, "", 0)
            End If
            '
            Query = ""
            ' This gives per-transaction totals for the period. D0050 is grouped with its M_TORI
            ' name, with D0100 summed as the amount and D0110 summed as the count, ordered by
            ' D0050.
            Query = Query & "SELECT"
            Query = Query & "  D_UMX2.D0050      AS S0050"
            Query = Query & ", M_TORI.D0020      AS S0020"
            Query = Query & ", SUM(D_UMX2.D0100) AS S0100"
            Query = Query & ", SUM(D_UMX2.D0110) AS S0110"
            ' The LEFT JOIN keeps transaction codes that have no M_TORI row. Their name arrives as
            ' NULL and is stored as an empty string below.
            Query = Query & "  FROM  D_UMX2 LEFT Join M_TORI On D_UMX2.D0050 = M_TORI.D0010"
            If TENKEN_KIKAN_TO.Length = 0 Then
                Query = Query & " WHERE D_UMX2.D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
            Else
                Query = Query & " WHERE D_UMX2.D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Query = Query & "   And D_UMX2.D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
            End If
            Query = Query & " GROUP BY D_UMX2.D0050, M_TORI.D0020"
            Query = Query & " ORDER BY D_UMX2.D0050"
            rs = MSTDB.Execute(Query)
            '
            i = 0
            ' The totals and the Torihiki array are rebuilt on every run. i counts the rows read
            ' and ends up as ToriCount.
            PRTTermData.TorihikiKei.Kaisuu = 0
            PRTTermData.TorihikiKei.KINGAKU = 0
            With rs
                Do Until .EOF
                    ' ReDim Preserve grows the array by one slot per row and keeps earlier
                    ' entries, so after n rows indices 0..n-1 are filled. With no rows the array
                    ' is left untouched and ToriCount becomes 0, the bound used by the print loop
                    ' and by KAIKEI_CHOSEI_PRINT.
                    ReDim Preserve PRTTermData.Torihiki(i)
                    If IsDBNull(.Fields("S0050").Value) = True Then
                        PRTTermData.Torihiki(i).Code = ""
                    Else
                        PRTTermData.Torihiki(i).Code = .Fields("S0050").Value
                    End If

                    If IsDBNull(.Fields("S0100").Value) = True Then
                        PRTTermData.Torihiki(i).KINGAKU = 0
                    Else
                        PRTTermData.Torihiki(i).KINGAKU = .Fields("S0100").Value
                    End If

                    If IsDBNull(.Fields("S0110").Value) = True Then
                        PRTTermData.Torihiki(i).Kaisuu = 0
                    Else
                        PRTTermData.Torihiki(i).Kaisuu = .Fields("S0110").Value
                    End If
                    If IsDBNull(.Fields("S0020").Value) = True Then
                        PRTTermData.Torihiki(i).Meisyou = ""
                    Else
                        PRTTermData.Torihiki(i).Meisyou = .Fields("S0020").Value
                    End If
                    ' The totals include every row, even zero-amount rows that are not printed
                    ' later. The code 9 entry is corrected inside the print loop.
                    PRTTermData.TorihikiKei.Kaisuu += PRTTermData.Torihiki(i).Kaisuu
                    PRTTermData.TorihikiKei.KINGAKU += PRTTermData.Torihiki(i).KINGAKU
                    i = i + 1
                    .MoveNext()
                Loop
                .Close()
                PRTTermData.ToriCount = i
            End With
            '
            SYS_TENKEN_KOMOKU = "売上・未収入金"
            SInji = SYS_TENKEN_KOMOKU & Space(5) & "回数" & Space(5) & SP00 & "金額"
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 2000, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
            ' The heading always prints. A transaction line prints when its amount is nonzero, and
            ' code 3 prints even at zero because its receivable breakdown follows it.
            If PRTTermData.ToriCount > 0 Then
                For i = 0 To PRTTermData.ToriCount - 1
                    If PRTTermData.Torihiki(i).Code = 3 Or PRTTermData.Torihiki(i).KINGAKU <> 0 Then
                        ' For code 9 the grouped amount is replaced. It is first taken out of the
                        ' total, then the sum from the first group of D0030 = 88888 rows is stored
                        ' and added back. A total of 50000 with code 9 at 3000 drops to 47000, and
                        ' a requeried 2500 makes it 49500.
                        If PRTTermData.Torihiki(i).Code = 9 Then
                            PRTTermData.TorihikiKei.KINGAKU = PRTTermData.TorihikiKei.KINGAKU - PRTTermData.Torihiki(i).KINGAKU
                            PRTTermData.Torihiki(i).KINGAKU = 0
                            ' The date filter is appended after HAVING D0030 = 88888 AND, so it
                            ' applies to the grouped D0010 column. For a range, each date forms
                            ' its own group.
                            Query = "SELECT SUM(D0100) As T0100 FROM D_UMX2 GROUP BY D0010, D0030 HAVING D0030 = 88888 AND"
                            If TENKEN_KIKAN_TO.Length = 0 Then
                                Query = Query & " D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                            Else
                                Query = Query & " D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                                Query = Query & " And D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
                            End If
                            RS_D_UMEX = MSTDB.Execute(Query)
                            With RS_D_UMEX
                                If .EOF <> True Then
                                    If IsDBNull(.Fields("T0100").Value) = True Then
                                        PRTTermData.Torihiki(i).KINGAKU = 0
                                    Else
                                        PRTTermData.Torihiki(i).KINGAKU = .Fields("T0100").Value
                                    End If
                                    PRTTermData.TorihikiKei.KINGAKU = PRTTermData.TorihikiKei.KINGAKU + PRTTermData.Torihiki(i).KINGAKU
                                End If
                                .Close()
                            End With
                        End If
                        S2 = SubStringB(PRTTermData.Torihiki(i).Meisyou, 16, 1)
                        SYS_TENKEN_KOMOKU = Space(2) & S2
                        SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.Torihiki(i).Kaisuu, 5)
                        SInji = SInji & SP00
                        SInji = SInji & SUJI_HENSYU(PRTTermData.Torihiki(i).KINGAKU, 9)
                        Call REPORT_WRT_CHG(SInji, "")
                        ' The line is recorded under 2010, with the transaction code as the detail
                        ' key plus its count and amount.
                        Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 2010, PRTTermData.Torihiki(i).Code, PRTTermData.Torihiki(i).Kaisuu, PRTTermData.Torihiki(i).KINGAKU, SYS_TENKEN_KOMOKU)
                        Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.Torihiki(i).Kaisuu, PRTTermData.Torihiki(i).KINGAKU, "")
                        '
                        If PRTTermData.Torihiki(i).Code = 3 Then     'かけ
                            '売掛計上データの読込（訂正考慮）
                            Query = URIKAKE_DATA_TEKISEIKA("1")
                            ' URIKAKE_DATA_TEKISEIKA("1") supplies the query text. Its rows must
                            ' carry S1010, S0080 and S0270, and also S1210 when PARA4 is "1".
                            rsUrif = MSTDB.Execute(Query)
                            ' The four arrays have indices 0..100, so they hold up to 101 rows
                            ' from the query. BMN_SN is filled only when M_SYSF_TB(139).PARA4 is
                            ' "1".
                            Dim Kamoku(100) As Integer      '科目ＩＤセー
                            Dim BMN_SN(100) As Integer      '科目枝番セー
                            Dim Kaisu(100) As Integer       '回数
                            Dim Kingk(100) As Integer       '金額
                            KamokuCnt = 0
                            Do Until rsUrif.EOF
                                Kamoku(KamokuCnt) = CInt(rsUrif.Fields("S1010").Value)
                                If M_SYSF_TB(139).PARA4 = "1" Then
                                    BMN_SN(KamokuCnt) = CInt(rsUrif.Fields("S1210").Value)
                                End If
                                Kaisu(KamokuCnt) = CInt(rsUrif.Fields("S0080").Value)
                                Kingk(KamokuCnt) = CInt(rsUrif.Fields("S0270").Value)
                                KamokuCnt = KamokuCnt + 1
                                rsUrif.MoveNext()
                            Loop
                            ' The bound KamokuCnt - 1 is evaluated once before the loop starts, so
                            ' reusing KamokuCnt as the counter walks exactly the rows read above.
                            ' Rows with zero count and zero amount are skipped.
                            For KamokuCnt = 0 To KamokuCnt - 1
                                If Kaisu(KamokuCnt) <> 0 Or Kingk(KamokuCnt) <> 0 Then
                                    ' When M_SSET_GET returns False, the shared M_SSET.D0020 is
                                    ' set to "????" so the line still prints. Otherwise the name
                                    ' already in M_SSET is used.
                                    If Not M_SSET_GET(Kamoku(KamokuCnt)) Then
                                        M_SSET.D0020 = "????"
                                    End If
                                    ' With PARA4 = "1" and a branch number of 1, the name is cut
                                    ' to 8 and "(過" is appended. Otherwise the name is cut to 10
                                    ' with one trailing space, which keeps the same column width.
                                    If M_SYSF_TB(139).PARA4 = "1" Then
                                        If BMN_SN(KamokuCnt) = "1" Then
                                            SYS_TENKEN_KOMOKU = "　｜" & Kamoku(KamokuCnt).ToString("D3") & " " & MidB(M_SSET.D0020 & Space(10), 1, 8) & "(過"
                                        Else
                                            SYS_TENKEN_KOMOKU = "　｜" & Kamoku(KamokuCnt).ToString("D3") & " " & MidB(M_SSET.D0020 & Space(10), 1, 10) & Space(1)
                                        End If
                                    Else
                                        SYS_TENKEN_KOMOKU = "　｜" & Kamoku(KamokuCnt).ToString("D3") & " " & MidB(M_SSET.D0020 & Space(10), 1, 10) & Space(1)
                                    End If
                                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Kaisu(KamokuCnt), 4)
                                    SInji = SInji & SP00
                                    SInji = SInji & SUJI_HENSYU(Kingk(KamokuCnt), 9)
                                    Call REPORT_WRT_CHG(SInji, "")
                                    ' The third argument here is the row index KamokuCnt, not the
                                    ' ID read from S1010.
                                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 2020, KamokuCnt, Kaisu(KamokuCnt), Kingk(KamokuCnt), SYS_TENKEN_KOMOKU)
                                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", Kaisu(KamokuCnt), Kingk(KamokuCnt), "")
                                End If
                            Next
                            rsUrif.Close()
                            rsUrif = Nothing
                        End If
                    End If
                Next
            End If
            ' The grand total uses TorihikiKei, which already includes the code 9 correction made
            ' in the loop.
            SInji = Space(2) & "合計" & Space(11)
            SYS_TENKEN_KOMOKU = SInji
            SInji = SInji & SUJI_HENSYU(PRTTermData.TorihikiKei.Kaisuu, 6)
            SInji = SInji & SP00
            SInji = SInji & SUJI_HENSYU(PRTTermData.TorihikiKei.KINGAKU, 9)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 2090, 0, PRTTermData.TorihikiKei.Kaisuu, PRTTermData.TorihikiKei.KINGAKU, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.TorihikiKei.Kaisuu, PRTTermData.TorihikiKei.KINGAKU, "")
            '
            Call REPORT_WRITE("", 0, "", 0)
            ' 入金の部
            SYS_TENKEN_KOMOKU = "入金"
            SInji = SYS_TENKEN_KOMOKU & Space(15) & "回数" & Space(5) & SP00 & "金額"
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 3000, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", 0, 0, "")

            ' Payment entries come from PRTTermData.NYUKIN as held. A heading prints for the first
            ' entry and whenever Torihiki differs from the previous entry, so entries sharing a
            ' code must be adjacent to get a single heading. Code 1 prints 現金, 4 prints 銀行振込, and
            ' other codes print every matching M_TORI_TB name, or no heading if none matches.
            If PRTTermData.NYUKINCount > 0 Then
                For i = 0 To PRTTermData.NYUKINCount - 1

                    If i = 0 Then
                        Select Case PRTTermData.NYUKIN(i).Torihiki
                            Case 1
                                Call REPORT_WRT_CHG("　現金", "")
                            Case 4
                                Call REPORT_WRT_CHG("　銀行振込", "")
                            Case Else
                                For lngTori = 0 To M_TORI_CNT - 1
                                    If M_TORI_TB(lngTori).D0010 = PRTTermData.NYUKIN(i).Torihiki Then
                                        Call REPORT_WRT_CHG("　" & M_TORI_TB(lngTori).D0020, "")
                                    End If
                                Next
                        End Select
                    Else
                        If PRTTermData.NYUKIN(i).Torihiki <> PRTTermData.NYUKIN(i - 1).Torihiki Then
                            Select Case PRTTermData.NYUKIN(i).Torihiki
                                Case 1
                                    Call REPORT_WRT_CHG("　現金", "")
                                Case 4
                                    Call REPORT_WRT_CHG("　銀行振込", "")
                                Case Else
                                    For lngTori = 0 To M_TORI_CNT - 1
                                        If M_TORI_TB(lngTori).D0010 = PRTTermData.NYUKIN(i).Torihiki Then
                                            Call REPORT_WRT_CHG("　" & M_TORI_TB(lngTori).D0020, "")
                                        End If
                                    Next
                            End Select
                        End If
                    End If
                    ' Each entry is indented under its heading with a vertical bar and recorded
                    ' under 3010 with the entry's Code.
                    S2 = SubStringB(PRTTermData.NYUKIN(i).Meisyou, 14, 1)
                    SYS_TENKEN_KOMOKU = Space(2) & "｜" & S2
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.NYUKIN(i).Kaisuu, 5)
                    SInji = SInji & SP00
                    SInji = SInji & SUJI_HENSYU(PRTTermData.NYUKIN(i).KINGAKU, 9)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 3010, PRTTermData.NYUKIN(i).Code, PRTTermData.NYUKIN(i).Kaisuu, PRTTermData.NYUKIN(i).KINGAKU, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.NYUKIN(i).Kaisuu, PRTTermData.NYUKIN(i).KINGAKU, "")

                Next
            End If
            ' The payment total comes from NYUKINKei as held, not from adding up the lines printed
            ' above.
            SInji = Space(2) & "合計" & Space(13)
            SYS_TENKEN_KOMOKU = SInji
            SInji = SInji & SUJI_HENSYU(PRTTermData.NYUKINKei.Kaisuu, 4)
            SInji = SInji & SP00
            SInji = SInji & SUJI_HENSYU(PRTTermData.NYUKINKei.KINGAKU, 9)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 3090, 0, PRTTermData.NYUKINKei.Kaisuu, PRTTermData.NYUKINKei.KINGAKU, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.NYUKINKei.Kaisuu, PRTTermData.NYUKINKei.KINGAKU, "")
            Call REPORT_WRITE("", 0, "", 0)
            '
            ' 出金の部
            SYS_TENKEN_KOMOKU = "出金"
            SInji = SYS_TENKEN_KOMOKU & Space(15) & "回数" & Space(5) & SP00 & "金額"
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 4000, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", 0, 0, "")

            ' Withdrawals get a heading only once, before the first entry, and only when that
            ' entry's Torihiki is 1. Entries with any other code print without a heading.
            If PRTTermData.SYUKINCount > 0 Then
                For i = 0 To PRTTermData.SYUKINCount - 1
                    If i = 0 Then
                        Select Case PRTTermData.SYUKIN(i).Torihiki
                            Case 1
                                Call REPORT_WRT_CHG("　現金", "")
                        End Select
                    End If
                    S2 = SubStringB(PRTTermData.SYUKIN(i).Meisyou, 14, 1)
                    SYS_TENKEN_KOMOKU = Space(2) & "｜" & S2
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.SYUKIN(i).Kaisuu, 5)
                    SInji = SInji & SP00
                    SInji = SInji & SUJI_HENSYU(PRTTermData.SYUKIN(i).KINGAKU, 9)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 4010, PRTTermData.SYUKIN(i).Code, PRTTermData.SYUKIN(i).Kaisuu, PRTTermData.SYUKIN(i).KINGAKU, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.SYUKIN(i).Kaisuu, PRTTermData.SYUKIN(i).KINGAKU, "")
                Next
            End If
            '
            SInji = Space(2) & "合計" & Space(13)
            ' The withdrawal total is taken from SYUKINKei as held.
            SYS_TENKEN_KOMOKU = SInji
            SInji = SInji & SUJI_HENSYU(PRTTermData.SYUKINKei.Kaisuu, 4)
            SInji = SInji & SP00
            SInji = SInji & SUJI_HENSYU(PRTTermData.SYUKINKei.KINGAKU, 9)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 4090, 0, PRTTermData.SYUKINKei.Kaisuu, PRTTermData.SYUKINKei.KINGAKU, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.SYUKINKei.Kaisuu, PRTTermData.SYUKINKei.KINGAKU, "")
            Call REPORT_WRITE("", 0, "", 0)
            '現金在高の部
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 4210, 0, 0, 0, "")
            ' Code 4210 with an empty label, plus an all-empty A4 call, act as separators before
            ' the cash section.
            Call A4PRINT_KOMOKU("", "", "", "", "", "")
            SYS_TENKEN_KOMOKU = "■現金在高" & Space(12) & SP00
            Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5000, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
            '釣銭準備金
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                SYS_TENKEN_KOMOKU = "釣銭準備金" & Space(12) & SP00
                ' The change fund line prints under 5010 even when it is zero.
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.RonriTurisen, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5010, 0, 0, PRTTermData.RonriTurisen, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.RonriTurisen, "")
                ' TENKEN_RCV_TSURI, and TENKEN_RCV_URI further down, keep the printed change fund
                ' and cash sales in shared variables.
                TENKEN_RCV_TSURI = PRTTermData.RonriTurisen
                SYS_TENKEN_KOMOKU = "当日現金出納額"
                Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
                ' 当日現金出納額 is a heading line recorded under 5015 with amount 0.
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5015, 0, 0, 0, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
                '
                SYS_TENKEN_KOMOKU = "＋現金売上" & Space(12) & SP00
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.RonriTorihiki, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5020, 0, 0, PRTTermData.RonriTorihiki, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.RonriTorihiki, "")
                TENKEN_RCV_URI = PRTTermData.RonriTorihiki
                '
                If PRTTermData.RonriKajyo <> 0 Or lngRDNC = 1 Then
                    ' An empty PARA2 in M_SYSF_TB(240) keeps the default 過剰入金 label. Any other
                    ' text is cut by SubStringB and used as the label instead.
                    If M_SYSF_TB(240).PARA2 = "" Then
                        SYS_TENKEN_KOMOKU = "＋過剰入金" & Space(12) & SP00
                    Else
                        SYS_TENKEN_KOMOKU = "＋" & SubStringB(M_SYSF_TB(240).PARA2, 16, 1) & Space(4) & SP00
                    End If
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.RonriKajyo, 10)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5021, 0, 0, PRTTermData.RonriKajyo, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.RonriKajyo, "")
                End If
                '
                If PRTTermData.RonriNyukin <> 0 Or lngRDNC = 1 Then
                    ' Payments are added and withdrawals subtracted in lngSuitou below. The signs
                    ' appear only in the labels, and the amounts print as held.
                    SYS_TENKEN_KOMOKU = "＋入金合計" & Space(12) & SP00
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.RonriNyukin, 10)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5022, 0, 0, PRTTermData.RonriNyukin, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.RonriNyukin, "")
                End If

                If PRTTermData.RonriSyukin <> 0 Or lngRDNC = 1 Then
                    SYS_TENKEN_KOMOKU = "－出金合計" & Space(12) & SP00
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.RonriSyukin, 10)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5023, 0, 0, PRTTermData.RonriSyukin, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.RonriSyukin, "")
                End If
                '
                lngSuitou = PRTTermData.RonriTorihiki + PRTTermData.RonriKajyo + PRTTermData.RonriNyukin - PRTTermData.RonriSyukin
                SYS_TENKEN_KOMOKU = "　出納額計" & Space(12) & SP00
                ' lngSuitou, computed just above, is cash sales plus surplus plus payments minus
                ' withdrawals. For 30000, 500, 2000 and 1000 it is 31500. It always prints inside
                ' this single-day block, even when zero.
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(lngSuitou, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5030, 0, 0, lngSuitou, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngSuitou, "")

                SYS_TENKEN_KOMOKU = "理論在高合計" & Space(10) & SP00
                ' The theoretical balance is printed as held in PRTTermData and is not recomputed
                ' from the lines above.
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.RonriAridaka, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5040, 0, 0, PRTTermData.RonriAridaka, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.RonriAridaka, "")

            End If
            '
            ' 現金あり高登録金額あり
            If PRTTermData.GenkinAridaka <> 0 Or lngRDNC = 1 Then
                ' The registered total prints only for a single-day period. The shortage and bank
                ' lines print for any period once this block is entered.
                If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                    SYS_TENKEN_KOMOKU = "在高登録合計" & Space(10) & SP00
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.GenkinAridaka, 10)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5050, 0, 0, PRTTermData.GenkinAridaka, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.GenkinAridaka, "")
                End If
                SYS_TENKEN_KOMOKU = "現金過不足　" & Space(10) & SP00
                ' GenkinKabusoku is printed as held; this routine does not compute the shortage.
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.GenkinKabusoku, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5060, 0, 0, PRTTermData.GenkinKabusoku, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.GenkinKabusoku, "")
                '
                If M_SYSF_TB(3).PARA2 = "1" And SYS_TENKEN_KUBUN = 1 And SYS_TENKEN_REPORT_NAME <> "店舗会計" Then
                    ' 中間回収額 needs M_SYSF_TB(3).PARA2 = "1", SYS_TENKEN_KUBUN = 1 and a report name
                    ' other than 店舗会計. Every other case prints 銀行入金額. The amount and code 5070 are
                    ' the same either way.
                    SYS_TENKEN_KOMOKU = "中間回収額　" & Space(10) & SP00
                Else
                    SYS_TENKEN_KOMOKU = "銀行入金額　" & Space(10) & SP00
                End If
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.GenkinGinkou, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5070, 0, 0, PRTTermData.GenkinGinkou, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.GenkinGinkou, "")

                If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                    ' Unlike the label above, this one ignores the report name. PARA2 = "1" with
                    ' SYS_TENKEN_KUBUN = 1 gives 次開設繰越額; anything else gives 翌日繰越額.
                    If M_SYSF_TB(3).PARA2 = "1" And SYS_TENKEN_KUBUN = 1 Then
                        SYS_TENKEN_KOMOKU = "次開設繰越額" & Space(10) & SP00
                    Else
                        SYS_TENKEN_KOMOKU = "翌日繰越額　" & Space(10) & SP00
                    End If
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.GenkinKurikoshi, 10)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5080, 0, 0, PRTTermData.GenkinKurikoshi, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.GenkinKurikoshi, "")
                End If
            End If
            Call REPORT_WRITE("", 0, "", 0)
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 5090, 0, 0, 0, "")
            Call A4PRINT_KOMOKU("", "", "", "", "", "")
            ' The discount total is item discounts plus MM discounts plus subtotal discounts,
            ' minus NebikiUtizei. For 1000, 200 and 500 with 50 it is 1650. A zero result hides
            ' the whole section, even if the parts are nonzero and cancel out.
            lngNebiki = PRTTermData.TanpinBiki + PRTTermData.MmtBiki + PRTTermData.SyoukeiBiki - PRTTermData.NebikiUtizei
            If lngNebiki <> 0 Then
                SYS_TENKEN_KOMOKU = "■値引・割引"
                Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 6000, 0, 0, 0, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
                SYS_TENKEN_KOMOKU = "単品値引" & Space(14) & SP00
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.TanpinBiki, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 6010, 0, 0, PRTTermData.TanpinBiki, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.TanpinBiki, "")
                ' Within the section the item and subtotal lines always print; only the MM line is
                ' skipped when it is zero.
                If PRTTermData.MmtBiki <> 0 Then
                    SYS_TENKEN_KOMOKU = "ＭＭ値引" & Space(14) & SP00
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.MmtBiki, 10)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 6020, 0, 0, PRTTermData.MmtBiki, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.MmtBiki, "")
                End If
                SYS_TENKEN_KOMOKU = "小計値引（内税込）" & Space(4) & SP00
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.SyoukeiBiki, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 6030, 0, 0, PRTTermData.SyoukeiBiki, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTTermData.SyoukeiBiki, "")
                '
                SYS_TENKEN_KOMOKU = "値引合計" & Space(14) & SP00
                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(lngNebiki, 10)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 6090, 0, 0, lngNebiki, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngNebiki, "")
                Call REPORT_WRITE("", 0, "", 0)
                Call A4PRINT_KOMOKU("", "", "", "", "", "")
            End If

            SYS_TENKEN_KOMOKU = "■操作取消・両替"
            ' This section always prints, with count and amount column headings. Its abort and
            ' exchange lines below carry counts only.
            SInji = SYS_TENKEN_KOMOKU & Space(3) & "回数" & Space(5) & SP00 & "金額"
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 8000, 0, 0, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
            SYS_TENKEN_KOMOKU = "返金・返品" & Space(6)
            ' The return/refund count and amount are taken from Henpin_Kai and Henpin_Kin as held.
            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.Henpin_Kai, 7)
            SInji = SInji & SP00
            SInji = SInji & SUJI_HENSYU(PRTTermData.Henpin_Kin, 9)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 8010, 0, PRTTermData.Henpin_Kai, PRTTermData.Henpin_Kin, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.Henpin_Kai, PRTTermData.Henpin_Kin, "")

            ' When PARA2 is "1", per-department refund lines follow. They cover D_UMEI rows with a
            ' negative D0270, other than D0030 = 88888, whose D_URIF row has D0080 = '0' and D0090
            ' = 0, counted and summed per D1220. These lines go to the text report and the A4
            ' layout only.
            If M_SYSF_TB(139).PARA2 = "1" Then
                Query = ""
                Query = Query & "SELECT"
                Query = Query & "  D_UMEI.D1220      AS T1220"
                Query = Query & ", Sum(D_UMEI.D0270) As T0270"
                Query = Query & ", COUNT(*)          As KENSU"
                Query = Query & ", M_BUMN.D0030      AS B0030"
                ' The LEFT JOIN to M_BUMN keeps departments without a master name, which then
                ' print blank. The INNER JOIN to D_URIF drops rows with no match on date, D0020
                ' and D0030.
                Query = Query & "  FROM (D_UMEI LEFT JOIN M_BUMN ON D_UMEI.D1220 = M_BUMN.D0010) INNER JOIN D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
                If TENKEN_KIKAN_TO.Length = 0 Then
                    ' Dates in this query are built by GetDat_MkSql instead of the manual quoting
                    ' used above.
                    Query = Query & " WHERE (D_UMEI.D0010 =  " & GetDat_MkSql(TENKEN_KIKAN_FROM, 1) & ")"
                Else
                    Query = Query & " WHERE (D_UMEI.D0010 >= " & GetDat_MkSql(TENKEN_KIKAN_FROM, 1)
                    Query = Query & "    And  D_UMEI.D0010 <= " & GetDat_MkSql(TENKEN_KIKAN_TO, 1) & ")"
                End If
                Query = Query & "   And D_UMEI.D0030 <> 88888"
                Query = Query & "   And D_UMEI.D0270 <  0"
                Query = Query & "   And D_URIF.D0080 = '0'"
                Query = Query & "   AND D_URIF.D0090 =  0"
                Query = Query & " GROUP BY D_UMEI.D1220, M_BUMN.D0030"
                RS_D_UMEI = MSTDB.Execute(Query)
                If RS_D_UMEI.EOF <> True Then
                    With RS_D_UMEI
                        Dim S3 As String
                        S3 = ""
                        lngBmn = 0
                        lngKensu = 0
                        lngHenpin = 0
                        Do Until .EOF
                            If IsDBNull(.Fields("T1220").Value) = True Then
                                lngBmn = 0
                            Else
                                lngBmn = .Fields("T1220").Value
                            End If
                            If IsDBNull(.Fields("T0270").Value) = True Then
                                lngHenpin = 0
                            Else
                                lngHenpin = .Fields("T0270").Value
                            End If
                            If IsDBNull(.Fields("B0030").Value) = True Then
                                S3 = ""
                            Else
                                S3 = .Fields("B0030").Value
                            End If
                            If IsDBNull(.Fields("KENSU").Value) = True Then
                                lngKensu = 0
                            Else
                                lngKensu = CInt(CStr(.Fields("KENSU").Value))
                            End If
                            SYS_TENKEN_KOMOKU = "　｜" & lngBmn.ToString("D3") & " " & MidB(S3 & Space(10), 1, 10) & Space(1)
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(CStr(lngKensu), 4)
                            SInji = SInji & SP00
                            ' The filter makes the sum negative, so it is negated for display:
                            ' -1500 prints as 1500.
                            SInji = SInji & SUJI_HENSYU(CStr(lngHenpin * -1), 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", lngKensu, lngHenpin * -1, "")
                            .MoveNext()
                        Loop
                    End With
                End If
            End If
            SYS_TENKEN_KOMOKU = "レシート取消" & Space(4)
            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.ResTei_Kai, 7)
            SInji = SInji & SP00
            SInji = SInji & SUJI_HENSYU(PRTTermData.ResTei_Kin, 9)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 8020, 0, PRTTermData.ResTei_Kai, PRTTermData.ResTei_Kin, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.ResTei_Kai, PRTTermData.ResTei_Kin, "")
            SYS_TENKEN_KOMOKU = "明細取消" & Space(8)
            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.Torikesi_Kai, 7)
            SInji = SInji & SP00
            SInji = SInji & SUJI_HENSYU(PRTTermData.Torikesi_Kin, 9)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 8030, 0, PRTTermData.Torikesi_Kai, PRTTermData.Torikesi_Kin, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.Torikesi_Kai, PRTTermData.Torikesi_Kin, "")
            ' The abort and exchange lines record amount 0 with SET_KAIKEI_KOMOKU and pass an
            ' empty amount to the A4 layout.
            SYS_TENKEN_KOMOKU = "中止回数" & Space(8)
            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.Chusi_Kai, 7)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 8040, 0, PRTTermData.Chusi_Kai, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.Chusi_Kai, "", "")

            SYS_TENKEN_KOMOKU = "両替回数" & Space(8)
            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTTermData.Ryogae_Kai, 7)
            Call REPORT_WRT_CHG(SInji, "")
            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 8050, 0, PRTTermData.Ryogae_Kai, 0, SYS_TENKEN_KOMOKU)
            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", PRTTermData.Ryogae_Kai, "", "")

            Call REPORT_WRITE("", 0, "", 0)
            Call A4PRINT_KOMOKU("", "", "", "", "", "")

            ' 取引別部門別金額
            If PRTBukeMeisaiCount <> 0 Then
                ' The transaction-by-department block reads PRTBukeData as held. A control break
                ' on Tori prints a heading at each new code and a subtotal for the previous one,
                ' so the data must be ordered by Tori for each code to form one group.
                SYS_TENKEN_KOMOKU = "■取引別部門別金額"
                Call REPORT_WRITE(SYS_TENKEN_KOMOKU, 0, "", 0)
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000, 0, 0, 0, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("", SYS_TENKEN_KOMOKU, "", "", "", "")
                S1 = 0
                ' Kami and ToriSyoukei start at -1 so that the first row opens a group without
                ' printing a subtotal.
                Kami = -1
                ToriSyoukei = -1
                ' Byoui rows 0..2 stand for departments 1..3, and columns 0..2 collect today's,
                ' past and refund amounts. The nested loops zero those nine cells before use.
                Dim Byoui(3, 3) As Integer
                i = 0
                Do
                    lngCol = 0
                    Do
                        Byoui(i, lngCol) = 0
                        lngCol = lngCol + 1
                    Loop Until lngCol > 2
                    i = i + 1
                Loop Until i > 2
                For i = 0 To PRTBukeMeisaiCount - 1
                    If Kami <> PRTBukeData(i).Tori Then
                        If ToriSyoukei <> -1 Then
                            ' Before the subtotal, KAIKEI_CHOSEI_PRINT prints any adjustment for
                            ' the closing code and returns it to be added. Items of 1200 and 800
                            ' with an adjustment of -100 give 1900, which S1 then adds to the
                            ' grand total.
                            ToriSyoukei = ToriSyoukei + KAIKEI_CHOSEI_PRINT(Kami)
                            SYS_TENKEN_KOMOKU = " ** 小計"
                            SInji = SYS_TENKEN_KOMOKU & Space(17)
                            SInji = SInji & SUJI_HENSYU(ToriSyoukei, 7)
                            Call REPORT_WRT_CHG(SInji, "")
                            ' Subtotals are recorded under 9000 plus the transaction code, with 99
                            ' as the key in the slot where department lines pass their department
                            ' number.
                            Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000 + Kami, 99, 0, ToriSyoukei, SYS_TENKEN_KOMOKU)
                            Call A4PRINT_KOMOKU("", SYS_TENKEN_KOMOKU, "", "", ToriSyoukei, "")
                            S1 = S1 + ToriSyoukei
                        End If
                        Kami = PRTBukeData(i).Tori
                        ToriSyoukei = 0
                        Call REPORT_WRT_CHG(" " & PRTBukeData(i).ToriNm, "")
                        Call A4PRINT_KOMOKU("L", " " & PRTBukeData(i).ToriNm, "", "", "", "")
                    End If
                    ' Department codes below 100 are zero-padded to two digits with a trailing
                    ' space (5 becomes " 05 "). Codes of 100 or more print as they are, with no
                    ' trailing space.
                    If PRTBukeData(i).Bmn < 100 Then
                        SYS_TENKEN_KOMOKU = Space(1) & PRTBukeData(i).Bmn.ToString("D2") & " "
                    Else
                        SYS_TENKEN_KOMOKU = Space(1) & PRTBukeData(i).Bmn
                    End If
                    ' Kako = "1" appends (過去) to the name. Either way the name is padded and cut
                    ' to 21 by LeftB, so the amount column stays aligned.
                    If PRTBukeData(i).Kako = "1" Then
                        SYS_TENKEN_KOMOKU = SYS_TENKEN_KOMOKU & LeftB(PRTBukeData(i).BmnNm & "(過去)" & Space(20), 21)
                    Else
                        SYS_TENKEN_KOMOKU = SYS_TENKEN_KOMOKU & LeftB(PRTBukeData(i).BmnNm & Space(20), 21)
                    End If
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTBukeData(i).Kin, 7)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000 + Kami, PRTBukeData(i).Bmn, 0, PRTBukeData(i).Kin, SYS_TENKEN_KOMOKU)
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTBukeData(i).Kin, "")
                    ToriSyoukei = ToriSyoukei + PRTBukeData(i).Kin
                    ' With PARA3 = "1", transactions 1, 2, 6 and 7 in departments 1 to 3 get three
                    ' extra D_UMX2 sums: today, past and refund. Each nonzero sum prints under the
                    ' department line and is added to Byoui. These sums are not added to
                    ' ToriSyoukei, so they do not change the subtotals.
                    If M_SYSF_TB(139).PARA3 = "1" Then
                        Select Case PRTBukeData(i).Tori
                            Case 1, 2, 6, 7
                                Select Case PRTBukeData(i).Bmn
                                    Case 1, 2, 3
                                        QueryBase = ""
                                        QueryBase = QueryBase & "SELECT SUM(D0100) AS T0100 FROM D_UMX2"
                                        If TENKEN_KIKAN_TO = TENKEN_KIKAN_FROM Then
                                            QueryBase = QueryBase & " WHERE D0010 =  " & GetDat_MkSql(TENKEN_KIKAN_FROM, 1)
                                        Else
                                            QueryBase = QueryBase & " WHERE D0010 >= " & GetDat_MkSql(TENKEN_KIKAN_FROM, 1)
                                            QueryBase = QueryBase & " AND   D0010 <= " & GetDat_MkSql(TENKEN_KIKAN_TO, 1)
                                        End If
                                        ' QueryBase holds only the period filter. Each of the
                                        ' three queries appends the Tori and department as
                                        ' unquoted numbers, plus its own D0090/D0130 condition.
                                        QueryBmn = QueryBase + "   And D0050 = " + CStr(PRTBukeData(i).Tori) + " And D0060 = " + CStr(PRTBukeData(i).Bmn) + " And D0090 = '0' And D0130 = '0'"
                                        rsNyukin = MSTDB.Execute(QueryBmn)
                                        If rsNyukin.EOF <> True Then
                                            If IsDBNull(rsNyukin.Fields("T0100").Value) = True Then
                                                lngNyukin = 0
                                            Else
                                                lngNyukin = rsNyukin.Fields("T0100").Value
                                            End If
                                            If lngNyukin <> 0 Then
                                                SYS_TENKEN_KOMOKU = "　　｜本日入金　　"
                                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(lngNyukin, 7)
                                                Call REPORT_WRT_CHG(SInji, "")
                                                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000 + PRTBukeData(i).Tori, PRTBukeData(i).Bmn, 0, lngNyukin, SYS_TENKEN_KOMOKU)
                                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngNyukin, "")
                                                ' Department 1..3 maps to row Bmn - 1, and column 0
                                                ' holds today's payments. Department 2 with 4000
                                                ' adds 4000 to Byoui(1, 0).
                                                Byoui(PRTBukeData(i).Bmn - 1, 0) += lngNyukin
                                            End If
                                        End If
                                        rsNyukin.Close()
                                        rsNyukin = Nothing
                                        QueryBmn = QueryBase + "   And D0050 = " + CStr(PRTBukeData(i).Tori) + " And D0060 = " + CStr(PRTBukeData(i).Bmn) + " And D0090 = '1' And D0130 = '0'"
                                        rsNyukin = MSTDB.Execute(QueryBmn)
                                        '
                                        lngNyukin = 0
                                        With rsNyukin
                                            If .EOF <> True Then
                                                If IsDBNull(.Fields("T0100").Value) = True Then
                                                    lngNyukin = 0
                                                Else
                                                    lngNyukin = .Fields("T0100").Value
                                                End If
                                                If lngNyukin <> 0 Then
                                                    SYS_TENKEN_KOMOKU = "　　｜過去入金　　"
                                                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(lngNyukin, 7)
                                                    Call REPORT_WRT_CHG(SInji, "")
                                                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000 + PRTBukeData(i).Tori, PRTBukeData(i).Bmn, 0, lngNyukin, SYS_TENKEN_KOMOKU)
                                                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngNyukin, "")
                                                    Byoui(PRTBukeData(i).Bmn - 1, 1) += lngNyukin
                                                End If
                                            End If
                                            .Close()
                                        End With
                                        ' The refund query has no D0090 condition, so it covers
                                        ' both today's and past rows with D0130 = '1'.
                                        QueryBmn = QueryBase + "   And D0050 = " + CStr(PRTBukeData(i).Tori) + " And D0060 = " + CStr(PRTBukeData(i).Bmn) + " And D0130 = '1'"
                                        rsNyukin = MSTDB.Execute(QueryBmn)
                                        '
                                        lngNyukin = 0
                                        With rsNyukin
                                            If .EOF <> True Then
                                                If IsDBNull(.Fields("T0100").Value) = True Then
                                                    lngNyukin = 0
                                                Else
                                                    lngNyukin = .Fields("T0100").Value
                                                End If
                                                If lngNyukin <> 0 Then
                                                    SYS_TENKEN_KOMOKU = "　　｜返　　金　　"
                                                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(lngNyukin, 7)
                                                    Call REPORT_WRT_CHG(SInji, "")
                                                    Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000 + PRTBukeData(i).Tori, PRTBukeData(i).Bmn, 0, lngNyukin, SYS_TENKEN_KOMOKU)
                                                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", lngNyukin, "")
                                                    Byoui(PRTBukeData(i).Bmn - 1, 2) += lngNyukin
                                                End If
                                            End If
                                            .Close()
                                        End With
                                End Select
                        End Select
                    End If
                Next
                ' After the loop, the last open group still needs its adjustment and subtotal.
                ' Kami holds a real code here because PRTBukeMeisaiCount is nonzero, so at least
                ' one group was opened.
                ToriSyoukei = ToriSyoukei + KAIKEI_CHOSEI_PRINT(Kami)
                SYS_TENKEN_KOMOKU = " ** 小計"
                SInji = SYS_TENKEN_KOMOKU & Space(15)
                SInji = SInji & SUJI_HENSYU(ToriSyoukei, 9)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9000 + Kami, 99, 0, ToriSyoukei, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", ToriSyoukei, "")
                S1 = S1 + ToriSyoukei
                '
                SYS_TENKEN_KOMOKU = " ** 合計"
                SInji = SYS_TENKEN_KOMOKU & Space(15)
                SInji = SInji & SUJI_HENSYU(S1, 9)
                Call REPORT_WRT_CHG(SInji, "")
                Call SET_KAIKEI_KOMOKU(TENKEN_KIKAN_FROM, 9090, 0, 0, S1, SYS_TENKEN_KOMOKU)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", S1, "")
                '
                Call REPORT_WRT_CHG("", "")
                Call A4PRINT_KOMOKU("", "", "", "", "", "")
                ' The summary reads Byoui both ways. H1..H3 are per-department totals across
                ' today, past and refund. HonjitsuKei, KakoKei and HenkinKei are per-column
                ' totals, and HKei is the grand total.
                If M_SYSF_TB(139).PARA3 = "1" Then
                    Dim H1 As Integer
                    Dim H2 As Integer
                    Dim H3 As Integer
                    Dim HonjitsuKei As Integer
                    Dim KakoKei As Integer
                    Dim HenkinKei As Integer
                    Dim HKei As Integer
                    ' Byoui(0,0)=3000, Byoui(0,1)=1000 and Byoui(1,2)=-500 give H1 4000, H2 -500,
                    ' H3 0, HKei 3500 and HonjitsuKei 3000.
                    H1 = Byoui(0, 0) + Byoui(0, 1) + Byoui(0, 2)
                    H2 = Byoui(1, 0) + Byoui(1, 1) + Byoui(1, 2)
                    H3 = Byoui(2, 0) + Byoui(2, 1) + Byoui(2, 2)
                    HonjitsuKei = Byoui(0, 0) + Byoui(1, 0) + Byoui(2, 0)
                    KakoKei = Byoui(0, 1) + Byoui(1, 1) + Byoui(2, 1)
                    HenkinKei = Byoui(0, 2) + Byoui(1, 2) + Byoui(2, 2)
                    HKei = H1 + H2 + H3
                    ' The whole summary is skipped when HKei is 0. Inside it, each department and
                    ' each column line prints only when its value is nonzero.
                    If HKei <> 0 Then
                        SYS_TENKEN_KOMOKU = "※調剤負担金　本日・過去・返金計"
                        Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU, "")
                        Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", "", "")
                        '
                        If H1 <> 0 Then
                            SYS_TENKEN_KOMOKU = " 01 調剤負担金　　　　 "
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(H1, 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", H1, "")
                            '
                            If Byoui(0, 0) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜本日入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(0, 0), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(0, 0), "")
                            End If
                            If Byoui(0, 1) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜過去入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(0, 1), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(0, 1), "")
                            End If
                            If Byoui(0, 2) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜返金入金"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(0, 2), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(0, 2), "")
                            End If
                        End If
                        '
                        If H2 <> 0 Then
                            SYS_TENKEN_KOMOKU = " 02 調剤負担金（自費） "
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(H2, 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", H2, "")
                            '
                            If Byoui(1, 0) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜本日入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(1, 0), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(1, 0), "")
                            End If
                            If Byoui(1, 1) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜過去入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(1, 1), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(1, 1), "")
                            End If
                            If Byoui(1, 2) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜返金入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(1, 2), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(1, 2), "")
                            End If
                        End If
                        '
                        If H3 <> 0 Then
                            SYS_TENKEN_KOMOKU = " 03 介護　　　　　　　 "
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(H3, 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", H3, "")
                            '
                            If Byoui(2, 0) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜本日入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(2, 0), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(2, 0), "")
                            End If
                            If Byoui(2, 1) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜過去入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(2, 1), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(2, 1), "")
                            End If
                            If Byoui(2, 2) <> 0 Then
                                SYS_TENKEN_KOMOKU = "　　｜返金入金　"
                                SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(Byoui(2, 2), 9)
                                Call REPORT_WRT_CHG(SInji, "")
                                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", Byoui(2, 2), "")
                            End If
                        End If
                        '
                        SYS_TENKEN_KOMOKU = " ** 合計　　　　　　　 "
                        SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(HKei, 9)
                        Call REPORT_WRT_CHG(SInji, "")
                        Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", HKei, "")
                        If HonjitsuKei <> 0 Then
                            SYS_TENKEN_KOMOKU = "　　｜本日入金　"
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(HonjitsuKei, 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", HonjitsuKei, "")
                        End If
                        If KakoKei <> 0 Then
                            SYS_TENKEN_KOMOKU = "　　｜過去入金　"
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(KakoKei, 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", KakoKei, "")
                        End If
                        If HenkinKei <> 0 Then
                            SYS_TENKEN_KOMOKU = "　　｜返金入金　"
                            SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(HenkinKei, 9)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", HenkinKei, "")
                        End If
                    End If
                End If
            End If

            ' 取引別保険入金金額
            If PRTHokeMeisaiCount <> 0 Then
                ' The insurance-type block uses the same control break on Tori as above, but with
                ' no adjustment lines and no SET_KAIKEI_KOMOKU calls. Only the text report and the
                ' A4 layout receive these lines.
                Call REPORT_WRITE("■取引別保険種別別金額", 0, "", 0)
                Call A4PRINT_KOMOKU("", "■取引別保険種別別金額", "", "", "", "")
                S1 = 0
                Kami = -1
                ToriSyoukei = -1
                For i = 0 To PRTHokeMeisaiCount - 1
                    If Kami <> PRTHokeData(i).Tori Then
                        If ToriSyoukei <> -1 Then
                            SYS_TENKEN_KOMOKU = Space(1) & "** 小計"
                            SInji = SYS_TENKEN_KOMOKU & Space(17)
                            SInji = SInji & SUJI_HENSYU(ToriSyoukei, 7)
                            Call REPORT_WRT_CHG(SInji, "")
                            Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", ToriSyoukei, "")
                            S1 = S1 + ToriSyoukei
                        End If
                        Kami = PRTHokeData(i).Tori
                        ToriSyoukei = 0
                        Call REPORT_WRT_CHG(" " & PRTHokeData(i).ToriNm, "")
                        Call A4PRINT_KOMOKU("L", " " & PRTHokeData(i).ToriNm, "", "", "", "")
                    End If
                    ' A blank insurance name is replaced with 不明 in PRTHokeData itself, so the
                    ' change remains after this routine returns.
                    If Trim(PRTHokeData(i).HokeNm) = "" Then
                        PRTHokeData(i).HokeNm = "不明"
                    End If
                    SYS_TENKEN_KOMOKU = Space(4) & LeftB(PRTHokeData(i).HokeNm & Space(21), 21)
                    SInji = SYS_TENKEN_KOMOKU & SUJI_HENSYU(PRTHokeData(i).Kin, 7)
                    Call REPORT_WRT_CHG(SInji, "")
                    Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", PRTHokeData(i).Kin, "")
                    ToriSyoukei = ToriSyoukei + PRTHokeData(i).Kin
                Next
                SYS_TENKEN_KOMOKU = Space(1) & "** 小計"
                SInji = SYS_TENKEN_KOMOKU & Space(17)
                SInji = SInji & SUJI_HENSYU(ToriSyoukei, 7)
                Call REPORT_WRT_CHG(SInji, "")
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", ToriSyoukei, "")
                S1 = S1 + ToriSyoukei
                SYS_TENKEN_KOMOKU = Space(1) & "** 合計"
                SInji = SYS_TENKEN_KOMOKU & Space(17)
                SInji = SInji & SUJI_HENSYU(S1, 7)
                Call A4PRINT_KOMOKU("L", SYS_TENKEN_KOMOKU, "", "", S1, "")
                Call REPORT_WRT_CHG(SInji, "")
                Call REPORT_WRITE("", 0, "", 0)
                Call A4PRINT_KOMOKU("", "", "", "", "", "")
            End If
            '
            Call REPORT_RECEIPT(SYS_RESNO, 1)
            ' The receipt block and the footer are written last, after every section.
            Call REPORT_FOOTER(1)

            ' The upload happens only outside SYS_REGCHK_MODE and only for a single-day period. A
            ' failed SVR_KAIKEI_UPLOAD just writes a trace message, and D_DATUPD_INS runs in
            ' either case.
            If Not SYS_REGCHK_MODE Then
                If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                    If SVR_KAIKEI_UPLOAD(TENKEN_KIKAN_FROM) = False Then
                        Call TraceOut("会計データのアップロードに失敗しました。", 0)
                    End If
                    Call D_DATUPD_INS(TENKEN_KIKAN_FROM, "d_tenpo")
                End If
            End If

            '帳票ログ
            PRT_DENKBN = "8"


        Catch ex As Exception
            ' The error is reported under the name REPORT_KAIKEI and nothing is rethrown, so
            ' callers see the routine return normally.
            Call ERROR_MESSAGE("", "REPORT_KAIKEI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the ※調整 line of a transaction whose CHOSEI adjustment is nonzero and returns that
    ''' adjustment (0 when there is none), which goes into the transaction's subtotal.
    ''' </summary>
    Private Function KAIKEI_CHOSEI_PRINT(ByVal Kami As Integer) As Integer
        ' The result starts at 0, so a code with no matching entry, or with only zero adjustments,
        ' adds nothing to the subtotal.
        KAIKEI_CHOSEI_PRINT = 0
        ' This scans all ToriCount entries that TENKEN_REPORT_KAIKEI filled earlier, so it depends
        ' on that array being built before the department section. If several entries share the
        ' code, each nonzero CHOSEI prints its own line and they are summed.
        For lngTori As Integer = 0 To PRTTermData.ToriCount - 1
            If PRTTermData.Torihiki(lngTori).Code = Kami Then
                If PRTTermData.Torihiki(lngTori).CHOSEI <> 0 Then
                    ' The adjustment line goes only to the text report. The A4 layout and
                    ' SET_KAIKEI_KOMOKU see it only through the subtotal it feeds.
                    SYS_TENKEN_KOMOKU = "    ※調整"
                    Call REPORT_WRT_CHG(SYS_TENKEN_KOMOKU & Space(15) & SUJI_HENSYU(PRTTermData.Torihiki(lngTori).CHOSEI, 7), "")
                    KAIKEI_CHOSEI_PRINT += PRTTermData.Torihiki(lngTori).CHOSEI
                End If
            End If
        Next
    End Function
End Module
