' Builds an unpaid-balance listing as column definitions plus rows of preformatted text, leaving
' the results in the shared arrays PRT_RETSU, PRT_RETSU_CNT, PRT_PRTDATA and PRT_PRTDATA_CNT. The
' columns are defined first, because both the test path and the data path fill PRT_PRTDATA by
' column position. When chkTEST is checked, dummy rows are made from each column's sample text.
' Otherwise D_KAIM is queried with DM_RZPT and DM_KNJA joined on, and each record becomes thirteen
' formatted cells. iALL and iJITEN choose between a date range taken from SYS_PRINT_SDATE and
' SYS_PRINT_EDATE, everything still unpaid now, and everything unpaid as of the end of a given
' month.
Option Strict Off
Option Explicit On

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '集計
    Function 未収金一覧表_集計(ByRef iSDay As String, ByRef iEDay As String, Optional ByRef iALL As String = "", Optional ByRef iJITEN As String = "") As Integer

        ' Fills PRT_RETSU with the column layout and PRT_PRTDATA with one text row per record,
        ' then returns 0, or 1 when the query or a row fails.
        Dim SQL As String

        PRT_GYOU_FONT = F(8, "", "")

        Dim INDEX As Integer
        INDEX = 0

        'タイトル部
        Dim TNo As Integer = 0

        ' Each entry sets a header name, a width, an alignment ("L" or "R") and RTEST sample text,
        ' then advances TNo. The order here fixes column indices 0 to 12, and the data loop below
        ' writes to those same indices, so reordering columns means renumbering the loop.
        PRT_RETSU(TNo).RNAME = "営業日付" : PRT_RETSU(TNo).RHABA = 60 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "9999/99/99" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "患者番号" : PRT_RETSU(TNo).RHABA = 50 : PRT_RETSU(TNo).RALGN = "R" : PRT_RETSU(TNo).RTEST = "999999" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "患者氏名" : PRT_RETSU(TNo).RHABA = 150 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "漢漢漢漢漢漢漢漢漢漢" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "生年月日" : PRT_RETSU(TNo).RHABA = 60 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "H99/99/99" : TNo = TNo + 1
        ' Only "薬局" and "医事" assign a header here, and any other SYS_GYOTAI value leaves this
        ' column's RNAME unassigned by this code. The width, alignment and sample text that follow
        ' are set in every case.
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(TNo).RNAME = "調剤日"
            Case "医事"
                PRT_RETSU(TNo).RNAME = "発行日"
        End Select
        PRT_RETSU(TNo).RHABA = 70 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "9999年99月99日" : TNo = TNo + 1
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(TNo).RNAME = "受付番号"
            Case "医事"
                PRT_RETSU(TNo).RNAME = "伝票番号"
        End Select
        PRT_RETSU(TNo).RHABA = 30 : PRT_RETSU(TNo).RALGN = "R" : PRT_RETSU(TNo).RTEST = "9999" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "保険種別" : PRT_RETSU(TNo).RHABA = 70 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "後期高齢者" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "本人家族" : PRT_RETSU(TNo).RHABA = 50 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "本人" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "負担金額" : PRT_RETSU(TNo).RHABA = 60 : PRT_RETSU(TNo).RALGN = "R" : PRT_RETSU(TNo).RTEST = "9,999,999" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "未収金額" : PRT_RETSU(TNo).RHABA = 60 : PRT_RETSU(TNo).RALGN = "R" : PRT_RETSU(TNo).RTEST = "9,999,999" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "未収理由" : PRT_RETSU(TNo).RHABA = 230 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "入金予定日" : PRT_RETSU(TNo).RHABA = 70 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "9999/99/99" : TNo = TNo + 1
        PRT_RETSU(TNo).RNAME = "入金完了日" : PRT_RETSU(TNo).RHABA = 65 : PRT_RETSU(TNo).RALGN = "L" : PRT_RETSU(TNo).RTEST = "9999/99/99" : TNo = TNo + 1
        ' Thirteen columns are defined above, so PRT_RETSU_CNT becomes 13.
        PRT_RETSU_CNT = TNo

        ' Test mode writes 50 dummy rows (indices 0 to 49) plus a totals row at index 50, giving a
        ' count of 51.
        If chkTEST.Checked = True Then
            '**********************************
            'テスト帳票作成
            '**********************************
            PRT_PRTDATA_CNT = 50
            For INDEX = 0 To PRT_PRTDATA_CNT - 1

                For TNo = 0 To PRT_RETSU_CNT - 1
                    If TNo = 0 Then
                        ' Column 0 holds the row number 1 to 50 instead of sample text, so
                        ' individual rows can be told apart.
                        PRT_PRTDATA(INDEX, TNo) = CStr(INDEX + 1)
                    Else
                        PRT_PRTDATA(INDEX, TNo) = PRT_RETSU(TNo).RTEST
                    End If
                Next

            Next

            ' Only columns 7 and 9 of the totals row are written: the label goes under the
            ' insured/family column and a sample figure under the unpaid-amount column.
            For TNo = 0 To PRT_RETSU_CNT - 1
                If TNo = 7 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, TNo) = "未収金合計"
                ElseIf TNo = 9 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, TNo) = "9,999,999"
                End If
            Next

            'データセット数
            PRT_PRTDATA_CNT += 1
        Else
            Try

                'まず、送レセデータの抽出SQL
                SQL = ""
                SQL = SQL & "SELECT"
                SQL = SQL & "  D_KAIM.D0010 AS K0010"     '伝票日付
                SQL = SQL & ", D_KAIM.D0030 AS K0030"     '伝票コード
                SQL = SQL & ", D_KAIM.D0050 AS K0050"     '施設＋全患コード
                SQL = SQL & ", D_KAIM.D0070 AS K0070"     '全額負担額
                SQL = SQL & ", D_KAIM.D0100 AS K0100"     '入金完了日
                SQL = SQL & ", D_KAIM.D0110 AS K0110"     '未収金額
                SQL = SQL & ", DM_KNJA.D0030 AS S0030"    '氏名
                SQL = SQL & ", DM_KNJA.D0060 AS S0060"    '生年月日
                SQL = SQL & ", DM_KNJA.D0061 AS S0061"    '性別
                SQL = SQL & ", DM_KNJA.D0085 AS S0085"    'フリガナ
                SQL = SQL & ", DM_RZPT.D0030 AS R0030"    '保険種別2
                SQL = SQL & ", DM_RZPT.D0050 AS R0050"    '保険者コード
                SQL = SQL & ", DM_RZPT.D0060 AS R0060"    'レセ日付（調剤日）
                SQL = SQL & ", DM_RZPT.D0065 AS R0065"    '受付番号
                SQL = SQL & ", DM_RZPT.D0180 AS R0180"    '施設コード
                SQL = SQL & ", DM_RZPT.D1080 AS R1080"    '来院日
                SQL = SQL & ", DM_RZPT.D1120 AS R1120"    '未収理由
                SQL = SQL & ", DM_RZPT.D1130 AS R1130"    '入金予定日
                ' Both joins are LEFT joins, so a D_KAIM row with no matching DM_RZPT or DM_KNJA
                ' row still comes back, with those columns null. That is why every field read
                ' below checks IsDBNull first.
                SQL = SQL & "  FROM(D_KAIM LEFT JOIN DM_RZPT On (D_KAIM.D0050 = DM_RZPT.D0020) And (DM_RZPT.D0010 = D_KAIM.D0030)) LEFT JOIN DM_KNJA On D_KAIM.D0030 = DM_KNJA.D0010"
                ' Rows whose burden amount D0070 is zero are never listed, whatever the mode.
                SQL = SQL & " WHERE D_KAIM.D0070 <> 0"
                ' With iALL empty, the listing is limited to SYS_PRINT_SDATE through
                ' SYS_PRINT_EDATE. When the two are equal, a single equality test is used instead.
                If iALL = "" Then

                    If SYS_PRINT_SDATE = SYS_PRINT_EDATE Then
                        ' Single quotes are doubled so that the value stays inside the SQL string
                        ' literal.
                        SQL = SQL & "   AND D_KAIM.D0010 =  '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                    Else
                        SQL = SQL & "   AND D_KAIM.D0010 >= '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                        SQL = SQL & "   AND D_KAIM.D0010 <= '" & Replace(SYS_PRINT_EDATE, "'", "''") & "'"
                    End If

                    ' Range mode lists the oldest dates first. The all-records branch below sorts
                    ' the same date descending.
                    SQL = SQL & " ORDER BY D_KAIM.D0010, DM_RZPT.D0060 DESC, DM_RZPT.D0065"
                Else
                    If iJITEN = "現在" Then
                        ' "現在" keeps only rows with an unpaid amount D0110 that is not zero at
                        ' this moment.
                        SQL = SQL & "   AND D_KAIM.D0110 <> 0"
                    Else
                        Dim iJITEN2 As String
                        ' iJITEN is read as four characters, one separator, then two characters,
                        ' and the separator is dropped. For example, "YYYY/MM" becomes "YYYYMM".
                        iJITEN2 = Mid(iJITEN, 1, 4) & Mid(iJITEN, 6, 2)
                        ' In string comparison, appending "99" puts every day of month YYYYMM
                        ' below the bound, so dates up to and including that month qualify.
                        SQL = SQL & "   AND D_KAIM.D0010 < '" & Replace(iJITEN2, "'", "''") & "99'"
                        ' A row counts as unpaid at month end if it still has an unpaid amount, or
                        ' if its completion date sorts after "YYYYMM31", meaning it was paid only
                        ' after that month.
                        SQL = SQL & "   AND (D_KAIM.D0110 <> 0 OR D_KAIM.D0100 > '" & Replace(iJITEN2, "'", "''") & "31')"
                    End If
                    SQL = SQL & " ORDER BY D_KAIM.D0010 DESC, DM_RZPT.D0060 DESC, DM_RZPT.D0065"
                End If

                'SQLの実行 RS_DM_RZPT
                RS_DM_RZPT = MSTDB.Execute(SQL)

                ' ReDim without Preserve discards earlier contents and allows rows 0 to 2000 and
                ' columns 0 to 50.
                ReDim PRT_PRTDATA(2000, 50)
                ReDim PRT_PRTLINE(2000)

                Dim iGYO As Short = 0

                With RS_DM_RZPT
                    Do Until .EOF

                        PRT_PRTLINE(iGYO) = ""

                        '営業日付
                        Dim iNAME As String
                        If IsDBNull(.Fields("K0010").Value) = True Then
                            iNAME = ""
                        Else
                            iNAME = .Fields("K0010").Value
                        End If
                        ' Characters 3-4, 5-6 and 7-8 are joined with slashes, so an 8-character
                        ' "YYYYMMDD" prints as "YY/MM/DD". A null date prints as "//".
                        PRT_PRTDATA(iGYO, 0) = Mid(iNAME, 3, 2) & "/" & Mid(iNAME, 5, 2) & "/" & Mid(iNAME, 7, 2)

                        '患者番号
                        If IsDBNull(.Fields("K0030").Value) = True Then
                            PRT_PRTDATA(iGYO, 1) = CStr(0)
                        Else
                            ' CInt converts the code to a number, so leading zeros disappear
                            ' ("000123" prints as "123"). A null code prints as "0".
                            PRT_PRTDATA(iGYO, 1) = CStr(CInt(.Fields("K0030").Value))
                        End If

                        '患者氏名
                        If IsDBNull(.Fields("S0030").Value) = True Then
                            PRT_PRTDATA(iGYO, 2) = ""
                        Else
                            PRT_PRTDATA(iGYO, 2) = .Fields("S0030").Value
                        End If
                        ' The name is cut to 12 characters to fit the column.
                        PRT_PRTDATA(iGYO, 2) = Mid(PRT_PRTDATA(iGYO, 2), 1, 12)

                        '生年月日
                        PRT_PRTDATA(iGYO, 3) = CStr(BIRTHDAY(.Fields("S0060").Value, .Fields("S0061").Value, "/"))

                        '調剤日
                        If IsDBNull(.Fields("R0060").Value) = True Then
                            PRT_PRTDATA(iGYO, 4) = ""
                        Else
                            ' Unlike column 0, this date keeps the four-digit year: "YYYYMMDD"
                            ' becomes "YYYY/MM/DD".
                            PRT_PRTDATA(iGYO, 4) = Mid(.Fields("R0060").Value, 1, 4) & "/" & Mid(.Fields("R0060").Value, 5, 2) & "/" & Mid(.Fields("R0060").Value, 7, 2)
                        End If

                        '受付番号
                        If IsDBNull(.Fields("K0050").Value) = True Then
                            PRT_PRTDATA(iGYO, 5) = ""
                        Else
                            ' Characters 11 to 15 of K0050 are shown in the receipt/slip number
                            ' column.
                            PRT_PRTDATA(iGYO, 5) = Mid(.Fields("K0050").Value, 11, 5)
                        End If

                        '保険種別
                        If IsDBNull(.Fields("R0030").Value) = True Then
                            PRT_PRTDATA(iGYO, 6) = ""
                        Else
                            PRT_PRTDATA(iGYO, 6) = CStr(HOKEN_SYUBETSU(.Fields("R0030").Value))
                        End If

                        '本人家族
                        If IsDBNull(.Fields("R0050").Value) = True Then
                            PRT_PRTDATA(iGYO, 7) = ""
                        Else
                            ' "1" and "2" map to labels with a leading full-width space. Any other
                            ' code, like null, leaves the cell blank.
                            Select Case .Fields("R0050").Value
                                Case "1"
                                    PRT_PRTDATA(iGYO, 7) = "　本人"
                                Case "2"
                                    PRT_PRTDATA(iGYO, 7) = "　家族"
                                Case Else
                                    PRT_PRTDATA(iGYO, 7) = ""
                            End Select
                        End If

                        '負担金額
                        If IsDBNull(.Fields("K0070").Value) = True Then
                            PRT_PRTDATA(iGYO, 8) = "0"
                        Else
                            ' "#,0" adds thousands separators, so 1234567 prints as "1,234,567". A
                            ' null amount prints as "0".
                            PRT_PRTDATA(iGYO, 8) = CInt(.Fields("K0070").Value).ToString("#,0")
                        End If

                        '未収金額
                        If IsDBNull(.Fields("K0110").Value) = True Then
                            PRT_PRTDATA(iGYO, 9) = "0"
                        Else
                            PRT_PRTDATA(iGYO, 9) = CInt(.Fields("K0110").Value).ToString("#,0")
                        End If

                        ' The reason is cut to 25 characters when there is no scheduled payment
                        ' date, and to 19 characters when there is one.
                        If IsDBNull(.Fields("R1130").Value) OrElse CStr(.Fields("R1130").Value) = "" Then
                            '未収理由
                            If IsDBNull(.Fields("R1120").Value) = True Then
                                PRT_PRTDATA(iGYO, 10) = ""
                            Else
                                PRT_PRTDATA(iGYO, 10) = Strings.Left(.Fields("R1120").Value, 25)
                            End If
                        Else
                            '未収理由
                            If IsDBNull(.Fields("R1120").Value) = True Then
                                PRT_PRTDATA(iGYO, 10) = ""
                            Else
                                PRT_PRTDATA(iGYO, 10) = Strings.Left(.Fields("R1120").Value, 19)
                            End If
                        End If

                        '入金予定日
                        If IsDBNull(.Fields("R1130").Value) = True Then
                            PRT_PRTDATA(iGYO, 11) = ""
                        Else
                            ' The scheduled date is printed as stored, with no date formatting.
                            PRT_PRTDATA(iGYO, 11) = CStr(.Fields("R1130").Value)
                        End If

                        '入金完了日
                        Dim iNTEN As String
                        iNTEN = ""
                        If IsDBNull(.Fields("K0100").Value) = True Then
                            iNTEN = ""
                        Else
                            iNTEN = .Fields("K0100").Value
                        End If
                        ' HIDUKE_HENSYU is called only for a non-empty completion date. A null or
                        ' empty date leaves the cell blank.
                        If iNTEN <> "" Then
                            PRT_PRTDATA(iGYO, 12) = HIDUKE_HENSYU(iNTEN)
                        Else
                            PRT_PRTDATA(iGYO, 12) = ""
                        End If

                        ' The end-of-month mode recomputes the row as of that point in time. A
                        ' completion date after "YYYYMM31" means the balance was still fully open
                        ' then, so the completion date is cleared and the unpaid amount is set to
                        ' the burden amount. "31" is used for every month; because every real day
                        ' sorts at or below it, this works for shorter months too.
                        If iALL <> "" AndAlso iNTEN <> "" Then
                            If iJITEN <> "現在" Then
                                Dim iNTEN2 As String
                                '入金完了

                                iNTEN2 = Mid(iJITEN, 1, 4) & Mid(iJITEN, 6, 2) & "31"

                                If iNTEN > iNTEN2 Then
                                    '未収金額
                                    PRT_PRTDATA(iGYO, 12) = ""
                                    PRT_PRTDATA(iGYO, 9) = PRT_PRTDATA(iGYO, 8)
                                End If

                            End If
                        End If

                        ' The cursor must advance before the row index increases. Otherwise the
                        ' loop would never reach EOF.
                        .MoveNext()
                        iGYO = iGYO + 1
                    Loop

                    ' iGYO has counted one row per record read, so it becomes the row count. An
                    ' empty result gives 0.
                    PRT_PRTDATA_CNT = iGYO

                    ' The recordset is closed here after every row has been read. If an error
                    ' occurs earlier, the Catch below closes it instead.
                    .Close()
                End With


            Catch ex As Exception
                ' Errors are reported here, and the caller receives 1.
                Call ERROR_MESSAGE("", "D_UNEB_GET", ex.Message)
                ' The recordset is closed only if it exists and its State is not 0, which in ADO
                ' means closed. This avoids closing one that failed to open or was already closed.
                If Not RS_DM_RZPT Is Nothing AndAlso RS_DM_RZPT.State <> 0 Then
                    RS_DM_RZPT.Close()
                End If
                Return 1
            End Try

        End If

        INDEX = 0

        未収金一覧表_集計 = 0

    End Function

End Class
