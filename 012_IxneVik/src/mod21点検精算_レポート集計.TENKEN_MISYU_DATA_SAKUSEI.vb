' For one day (iSDay), this rebuilds the D_KAIM outstanding-amount rows from D_UMEI lines under
' office code 88888, along with the D_UMX2 child rows for that office. It then applies the day's
' amounts from lower-numbered offices against open D_KAIM balances. The steps run in a fixed
' order. First, the day's D_KAIM rows are deleted. A first pass keeps individual lines whose
' DM_RZPT date equals the day and writes kind "1" rows. A second pass groups lines whose D1200 is
' before the day and writes kind "2" rows. Both passes fill the module-level W_UMEI_TB and
' W_UMEI_COUNT, and D_UMEX_YOUKIDAI_SAKUSEI is called only after both are final. The D_UMX2 rows
' are then rewritten from W_UME2_TB, and the matching walks open D_KAIM rows newest first.
' Module-level records D_KAIM, D_UMEX and D_UMEI are reused as scratch buffers, and every query
' goes through MSTDB.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod21点検精算_レポート集計
    ''' <summary>
    ''' No value is ever assigned to the function name, so it returns the Integer default 0 whether
    ''' it succeeds or not. The outer Catch drops any failure and the inner Catch blocks drop failed
    ''' INSERTs, so the result does not tell a caller anything. iSDay is compared as text in SQL and
    ''' in VB, so it must use the same text format as D_UMEI.D0010, D1200 and DM_RZPT.D0220 for
    ''' less-than and equality to order correctly.
    ''' </summary>
    Function TENKEN_MISYU_DATA_SAKUSEI(ByRef iSDay As String) As Integer

        Dim SQL As String
        Dim SQL2 As String
        Dim SQLTENKEN As String
        ' Despite its name, W_ERR is not an error flag. During the two read passes it is the next
        ' free index in W_UMEI_TB, it then becomes W_UMEI_COUNT, and later it is reused as the
        ' loop counter over W_UME2_TB.
        Dim W_ERR As Integer
        Dim RS As ADODB.Recordset
        Dim RS2 As ADODB.Recordset
        Dim i As Integer
        Dim WW_D0020 As String
        Dim WW_J0030 As Integer
        Dim WW_DATE As String
        Dim WW_KOHYOU_Index As Integer

        SQLTENKEN = ""
        SQL2 = ""

        Try

            '仮想会員 判定（未収再計算）

            SQL = ""
            ' Only D_KAIM rows dated iSDay are removed before being rebuilt. Rows of other dates
            ' stay in place and still take part in the balance matching at the end of this
            ' function.
            SQL = SQL + "DELETE FROM D_KAIM"
            SQL = SQL + " WHERE D0010 = '" & iSDay & "'"
            MSTDB.Execute(SQL)

            SQL = ""
            ' First pass: individual D_UMEI lines of the day. The alias prefixes show each
            ' column's source: T for D_UMEI, K for DM_KNJA and R for DM_RZPT.
            SQL = SQL & "SELECT D_UMEI.D0040      AS T0040"
            SQL = SQL & "     , D_UMEI.D0050      AS T0050"
            SQL = SQL & "     , D_UMEI.D0080      AS T0080"
            SQL = SQL & "     , D_UMEI.D0250      AS T0250"
            SQL = SQL & "     , D_UMEI.D0260      AS T0260"
            SQL = SQL & "     , D_UMEI.D0270      AS T0270"
            SQL = SQL & "     , D_UMEI.D1000      AS T1000"
            SQL = SQL & "     , D_UMEI.D1020      AS T1020"
            SQL = SQL & "     , D_UMEI.D1150      AS T1150"
            SQL = SQL & "     , D_UMEI.D1160      AS T1160"
            SQL = SQL & "     , D_UMEI.D1170      AS T1170"
            SQL = SQL & "     , D_UMEI.D1180      AS T1180"
            SQL = SQL & "     , D_UMEI.D1190      AS T1190"
            SQL = SQL & "     , D_UMEI.D1200      AS T1200"
            SQL = SQL & "     , D_UMEI.D1210      AS T1210"
            SQL = SQL & "     , D_UMEI.D1220      AS T1220"
            SQL = SQL & "     , DM_KNJA.D0030     AS K0030"
            SQL = SQL & "     , DM_RZPT.D0220     AS R0220"
            SQL = SQL & "     , DM_RZPT.D1120     AS R1120"
            SQL = SQL & "     , DM_RZPT.D1130     AS R1130"
            ' DM_KNJA is matched by office code alone (D1020), while DM_RZPT is matched by both
            ' route code D1000 and office code D1020. The second pass uses the same joins.
            SQL = SQL & "  FROM(D_UMEI LEFT JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010) LEFT JOIN DM_RZPT On (D_UMEI.D1000 = DM_RZPT.D0020) And (D_UMEI.D1020 = DM_RZPT.D0010)"
            SQL = SQL & " WHERE D_UMEI.D0010 = '" & iSDay & "'"
            ' Office code 88888 is fixed here, in the D_UMX2 delete, and in D_UMEX.D0030. The
            ' matching stage at the end takes the opposite side, D0030 below 88888.
            SQL = SQL & "   AND D_UMEI.D0030 =  88888"
            SQL = SQL & "   AND D_UMEI.D1090 = '0'"
            SQL = SQL & "   AND D_UMEI.D1160 <> '1'"
            ' DM_KNJA is left-joined, but a line with no DM_KNJA match has a NULL D0120, which
            ' fails both tests, so such lines drop out. A line whose D0120 is positive is kept
            ' only when DM_KNJA.D0270 is not '2999/12/31'.
            SQL = SQL & "   AND (DM_KNJA.D0120 = 0 OR (DM_KNJA.D0120 > 0 AND DM_KNJA.D0270 <> '2999/12/31'))"
            RS = MSTDB.Execute(SQL)
            W_ERR = 0
            Do While Not RS.EOF
                ' ReDim Preserve grows the array to W_ERR+1 elements and keeps the earlier ones.
                ' W_ERR only advances for kept lines, so every line that is not kept overwrites
                ' the same spare slot. That leftover slot either lies beyond W_UMEI_COUNT or is
                ' overwritten by the second pass.
                ReDim Preserve W_UMEI_TB(W_ERR)
                ' Each NULL column becomes 0 for numbers or "" for text, so W_UMEI_TB never holds
                ' DBNull. The same pattern repeats for every field below.
                If IsDBNull(RS.Fields("T0040").Value) = True Then
                    W_UMEI_TB(W_ERR).D0040 = 0
                Else
                    W_UMEI_TB(W_ERR).D0040 = RS.Fields("T0040").Value
                End If
                If IsDBNull(RS.Fields("T0050").Value) = True Then
                    W_UMEI_TB(W_ERR).D0050 = 0
                Else
                    W_UMEI_TB(W_ERR).D0050 = RS.Fields("T0050").Value
                End If
                If IsDBNull(RS.Fields("T0080").Value) = True Then
                    W_UMEI_TB(W_ERR).D0080 = 0
                Else
                    W_UMEI_TB(W_ERR).D0080 = RS.Fields("T0080").Value
                End If
                If IsDBNull(RS.Fields("T1000").Value) = True Then
                    W_UMEI_TB(W_ERR).D1000 = ""
                Else
                    W_UMEI_TB(W_ERR).D1000 = RS.Fields("T1000").Value
                End If
                If IsDBNull(RS.Fields("T1020").Value) = True Then
                    W_UMEI_TB(W_ERR).D1020 = 0
                Else
                    W_UMEI_TB(W_ERR).D1020 = RS.Fields("T1020").Value
                End If
                If IsDBNull(RS.Fields("T1150").Value) = True Then
                    W_UMEI_TB(W_ERR).D1150 = ""
                Else
                    W_UMEI_TB(W_ERR).D1150 = RS.Fields("T1150").Value
                End If
                If IsDBNull(RS.Fields("T1200").Value) = True Then
                    W_UMEI_TB(W_ERR).D1200 = ""
                Else
                    W_UMEI_TB(W_ERR).D1200 = RS.Fields("T1200").Value
                End If
                If IsDBNull(RS.Fields("T1210").Value) = True Then
                    W_UMEI_TB(W_ERR).D1210 = ""
                Else
                    W_UMEI_TB(W_ERR).D1210 = RS.Fields("T1210").Value
                End If
                If IsDBNull(RS.Fields("T1220").Value) = True Then
                    W_UMEI_TB(W_ERR).D1220 = 0
                Else
                    W_UMEI_TB(W_ERR).D1220 = RS.Fields("T1220").Value
                End If
                If IsDBNull(RS.Fields("T0250").Value) = True Then
                    W_UMEI_TB(W_ERR).D0250 = 0
                Else
                    W_UMEI_TB(W_ERR).D0250 = RS.Fields("T0250").Value
                End If
                If IsDBNull(RS.Fields("T0260").Value) = True Then
                    W_UMEI_TB(W_ERR).D0260 = 0
                Else
                    W_UMEI_TB(W_ERR).D0260 = RS.Fields("T0260").Value
                End If
                If IsDBNull(RS.Fields("T0270").Value) = True Then
                    W_UMEI_TB(W_ERR).D0270 = 0
                Else
                    W_UMEI_TB(W_ERR).D0270 = RS.Fields("T0270").Value
                End If
                If IsDBNull(RS.Fields("T1170").Value) = True Then
                    W_UMEI_TB(W_ERR).D1170 = 0
                Else
                    W_UMEI_TB(W_ERR).D1170 = RS.Fields("T1170").Value
                End If
                If IsDBNull(RS.Fields("T1180").Value) = True Then
                    W_UMEI_TB(W_ERR).D1180 = 0
                Else
                    W_UMEI_TB(W_ERR).D1180 = RS.Fields("T1180").Value
                End If
                If IsDBNull(RS.Fields("T1190").Value) = True Then
                    W_UMEI_TB(W_ERR).D1190 = 0
                Else
                    W_UMEI_TB(W_ERR).D1190 = RS.Fields("T1190").Value
                End If
                ' When the line has no DM_RZPT match, R0220 is NULL and WW_DATE stays "".
                If IsDBNull(RS.Fields("R0220").Value) = True Then
                    WW_DATE = ""
                Else
                    WW_DATE = RS.Fields("R0220").Value
                End If
                ' This is a text comparison, so any non-empty iSDay sorts above "". A line without
                ' a DM_RZPT date therefore gets D1210 "1", as does a line whose date is earlier
                ' than the day.
                If iSDay > WW_DATE Then
                    W_UMEI_TB(W_ERR).D1210 = "1"
                Else
                    W_UMEI_TB(W_ERR).D1210 = "0"
                End If

                ' Only lines whose DM_RZPT.D0220 equals the day are kept in W_UMEI_TB and can
                ' produce a kind "1" D_KAIM row. Kept lines always carry D1210 "0", because
                ' equality rules out the greater-than test above.
                If iSDay = WW_DATE Then
                    W_ERR = W_ERR + 1
                    D_KAIM.D0010 = iSDay                                                    '日付(日付)
                    D_KAIM.D0020 = "1"                                                      '区分(文字)
                    If IsDBNull(RS.Fields("T1020").Value) = True Then
                        D_KAIM.D0030 = "" 'IntegerにConversionできないので""として扱う
                    Else
                        D_KAIM.D0030 = CStr(RS.Fields("T1020").Value)                       '事業所コード(整数)
                    End If
                    If IsDBNull(RS.Fields("K0030").Value) = True Then
                        D_KAIM.D0040 = ""
                    Else
                        D_KAIM.D0040 = RS.Fields("K0030").Value                             '事業所名(文字)
                    End If
                    If IsDBNull(RS.Fields("T1000").Value) = True Then
                        D_KAIM.D0050 = ""
                    Else
                        D_KAIM.D0050 = RS.Fields("T1000").Value                             '方面コード(文字)
                    End If
                    If IsDBNull(RS.Fields("T1150").Value) = True Then
                        D_KAIM.D0060 = ""
                    Else
                        D_KAIM.D0060 = RS.Fields("T1150").Value                             '会員氏名(文字)
                    End If
                    If IsDBNull(RS.Fields("T0270").Value) = True Then
                        D_KAIM.D0070 = 0                                                    '未収額
                    Else
                        D_KAIM.D0070 = CStr(RS.Fields("T0270").Value)                       '未収額(整数)
                    End If
                    ' A zero outstanding amount produces no D_KAIM row at all.
                    If D_KAIM.D0070 <> 0 Then
                        If IsDBNull(RS.Fields("T1170").Value) = True Then
                            WW_J0030 = 0
                        Else
                            WW_J0030 = RS.Fields("T1170").Value                             '適用額(整数)
                        End If
                        ' When the applied amount equals the outstanding amount, nothing is
                        ' inserted; otherwise the difference is stored. For example, T0270 5000
                        ' and T1170 2000 give D0070 3000 and D0110 3000, while 5000 and 5000 give
                        ' no row.
                        If D_KAIM.D0070 <> WW_J0030 Then
                            D_KAIM.D0070 = D_KAIM.D0070 - WW_J0030
                            If IsDBNull(RS.Fields("R1120").Value) = True Then
                                D_KAIM.D0080 = "" '電話番号１
                            Else
                                D_KAIM.D0080 = RS.Fields("R1120").Value                         '電話番号１(文字)
                            End If
                            If IsDBNull(RS.Fields("R1130").Value) = True Then
                                D_KAIM.D0090 = "" '電話番号２
                            Else
                                D_KAIM.D0090 = RS.Fields("R1130").Value                         '電話番号２(文字)
                            End If
                            ' A new row starts open: D0100 is "" and D0110 holds the full amount.
                            ' The matching stage treats an empty D0100 as open.
                            D_KAIM.D0100 = ""
                            D_KAIM.D0110 = D_KAIM.D0070
                            ' A failed INSERT is dropped, and the loop continues with the next
                            ' line.
                            Try
                                SQL = ""
                                SQL = SQL & "INSERT INTO D_KAIM"
                                SQL = SQL & "(D0010"
                                SQL = SQL & ",D0020"
                                SQL = SQL & ",D0030"
                                SQL = SQL & ",D0040"
                                SQL = SQL & ",D0050"
                                SQL = SQL & ",D0060"
                                SQL = SQL & ",D0070"
                                SQL = SQL & ",D0080"
                                SQL = SQL & ",D0090"
                                SQL = SQL & ",D0100"
                                SQL = SQL & ",D0110"
                                SQL = SQL & ")"
                                SQL = SQL & " VALUES "
                                SQL = SQL & "('" & D_KAIM.D0010 & "'"           'D0010
                                SQL = SQL & ",'" & D_KAIM.D0020 & "'"           'D0020
                                ' D0030, D0070 and D0110 are written without quotes as numbers.
                                ' The text columns taken from data have their single quotes
                                ' doubled.
                                SQL = SQL & ", " & D_KAIM.D0030 & ""           'D0030
                                SQL = SQL & ",'" & Replace(D_KAIM.D0040, "'", "''") & "'"           'D0040
                                SQL = SQL & ",'" & Replace(D_KAIM.D0050, "'", "''") & "'"           'D0050
                                SQL = SQL & ",'" & Replace(D_KAIM.D0060, "'", "''") & "'"           'D0060
                                SQL = SQL & ", " & D_KAIM.D0070 & ""           'D0070
                                SQL = SQL & ",'" & Replace(D_KAIM.D0080, "'", "''") & "'"           'D0080
                                SQL = SQL & ",'" & Replace(D_KAIM.D0090, "'", "''") & "'"           'D0090
                                SQL = SQL & ",'" & D_KAIM.D0100 & "'"           'D0100
                                SQL = SQL & ", " & D_KAIM.D0110 & ""           'D0110
                                SQL = SQL & ")"
                                MSTDB.Execute(SQL)
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                End If

                RS.MoveNext()
            Loop
            RS.Close()

            RS = Nothing

            SQL = ""
            ' Second pass: grouped totals. D0010 and D0030 are among the GROUP BY keys, which lets
            ' the HAVING clause filter on them. Lines that differ in any grouping key, such as
            ' route, office, member name, D1200, D1210, D1220, D0050 or the phone numbers, stay as
            ' separate rows. D0040 takes the largest value in each group, and the amount columns
            ' are summed.
            SQL = SQL & "SELECT MAX(D_UMEI.D0040) AS T0040"
            SQL = SQL & "     , D_UMEI.D0050      AS T0050"
            SQL = SQL & "     , SUM(D_UMEI.D0080) AS T0080"
            SQL = SQL & "     , SUM(D_UMEI.D0250) AS T0250"
            SQL = SQL & "     , SUM(D_UMEI.D0260) AS T0260"
            SQL = SQL & "     , SUM(D_UMEI.D0270) AS T0270"
            SQL = SQL & "     , D_UMEI.D1000      AS T1000"
            SQL = SQL & "     , D_UMEI.D1020      AS T1020"
            SQL = SQL & "     , D_UMEI.D1150      AS T1150"
            SQL = SQL & "     , SUM(D_UMEI.D1170) AS T1170"
            SQL = SQL & "     , SUM(D_UMEI.D1180) AS T1180"
            SQL = SQL & "     , SUM(D_UMEI.D1190) AS T1190"
            SQL = SQL & "     , D_UMEI.D1200      AS T1200"
            SQL = SQL & "     , D_UMEI.D1210      AS T1210"
            SQL = SQL & "     , D_UMEI.D1220      AS T1220"
            SQL = SQL & "     , DM_KNJA.D0030     AS K0030"
            SQL = SQL & "     , DM_RZPT.D1120     AS R1120"
            SQL = SQL & "     , DM_RZPT.D1130     AS R1130"
            SQL = SQL & "  FROM(D_UMEI LEFT JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010) LEFT JOIN DM_RZPT On (D_UMEI.D1000 = DM_RZPT.D0020) And (D_UMEI.D1020 = DM_RZPT.D0010)"
            SQL = SQL & " WHERE D_UMEI.D0030 =  88888"
            SQL = SQL & " GROUP BY D_UMEI.D1000, D_UMEI.D1020, D_UMEI.D1150, D_UMEI.D1200, DM_KNJA.D0030, DM_RZPT.D1120, DM_RZPT.D1130, DM_KNJA.D0120, D_UMEI.D0010, D_UMEI.D0030, DM_KNJA.D0270"
            SQL = SQL & "        , D_UMEI.D0050, D_UMEI.D1210, D_UMEI.D1220"
            ' These HAVING tests act like a WHERE clause because every column tested is grouped.
            ' Unlike the first pass, there is no D1090 or D1160 filter, and D1200 must be earlier
            ' than the day as text.
            SQL = SQL & " HAVING D_UMEI.D0010 = '" & iSDay & "'"
            SQL = SQL & "    AND D_UMEI.D1200 < '" & iSDay & "'"
            SQL = SQL & "    AND (DM_KNJA.D0120 = 0 OR (DM_KNJA.D0120 > 0 AND DM_KNJA.D0270 <> '2999/12/31'))"

            RS = MSTDB.Execute(SQL)
            Do While Not RS.EOF
                ' Every row of this pass is kept: W_ERR advances unconditionally, so these rows
                ' append after the lines kept by the first pass.
                ReDim Preserve W_UMEI_TB(W_ERR)
                If IsDBNull(RS.Fields("T0040").Value) = True Then
                    W_UMEI_TB(W_ERR).D0040 = 0
                Else
                    W_UMEI_TB(W_ERR).D0040 = RS.Fields("T0040").Value
                End If
                If IsDBNull(RS.Fields("T0050").Value) = True Then
                    W_UMEI_TB(W_ERR).D0050 = 0
                Else
                    W_UMEI_TB(W_ERR).D0050 = RS.Fields("T0050").Value
                End If
                If IsDBNull(RS.Fields("T0080").Value) = True Then
                    W_UMEI_TB(W_ERR).D0080 = 0
                Else
                    W_UMEI_TB(W_ERR).D0080 = RS.Fields("T0080").Value
                End If
                If IsDBNull(RS.Fields("T1000").Value) = True Then
                    W_UMEI_TB(W_ERR).D1000 = ""
                Else
                    W_UMEI_TB(W_ERR).D1000 = RS.Fields("T1000").Value
                End If
                If IsDBNull(RS.Fields("T1020").Value) = True Then
                    W_UMEI_TB(W_ERR).D1020 = 0
                Else
                    W_UMEI_TB(W_ERR).D1020 = RS.Fields("T1020").Value
                End If
                If IsDBNull(RS.Fields("T1150").Value) = True Then
                    W_UMEI_TB(W_ERR).D1150 = ""
                Else
                    W_UMEI_TB(W_ERR).D1150 = RS.Fields("T1150").Value
                End If
                If IsDBNull(RS.Fields("T1200").Value) = True Then
                    W_UMEI_TB(W_ERR).D1200 = ""
                Else
                    W_UMEI_TB(W_ERR).D1200 = RS.Fields("T1200").Value
                End If
                If IsDBNull(RS.Fields("T1210").Value) = True Then
                    W_UMEI_TB(W_ERR).D1210 = ""
                Else
                    W_UMEI_TB(W_ERR).D1210 = RS.Fields("T1210").Value
                End If
                If IsDBNull(RS.Fields("T1220").Value) = True Then
                    W_UMEI_TB(W_ERR).D1220 = 0
                Else
                    W_UMEI_TB(W_ERR).D1220 = RS.Fields("T1220").Value
                End If
                If IsDBNull(RS.Fields("T0250").Value) = True Then
                    W_UMEI_TB(W_ERR).D0250 = 0
                Else
                    W_UMEI_TB(W_ERR).D0250 = RS.Fields("T0250").Value
                End If
                If IsDBNull(RS.Fields("T0260").Value) = True Then
                    W_UMEI_TB(W_ERR).D0260 = 0
                Else
                    W_UMEI_TB(W_ERR).D0260 = RS.Fields("T0260").Value
                End If
                If IsDBNull(RS.Fields("T0270").Value) = True Then
                    W_UMEI_TB(W_ERR).D0270 = 0
                Else
                    W_UMEI_TB(W_ERR).D0270 = RS.Fields("T0270").Value
                End If
                If IsDBNull(RS.Fields("T1170").Value) = True Then
                    W_UMEI_TB(W_ERR).D1170 = 0
                Else
                    W_UMEI_TB(W_ERR).D1170 = RS.Fields("T1170").Value
                End If
                If IsDBNull(RS.Fields("T1180").Value) = True Then
                    W_UMEI_TB(W_ERR).D1180 = 0
                Else
                    W_UMEI_TB(W_ERR).D1180 = RS.Fields("T1180").Value
                End If
                If IsDBNull(RS.Fields("T1190").Value) = True Then
                    W_UMEI_TB(W_ERR).D1190 = 0
                Else
                    W_UMEI_TB(W_ERR).D1190 = RS.Fields("T1190").Value
                End If
                ' Forcing "1" replaces the D1210 just read. As a result, D_UMEX.D0100 later takes
                ' the full D0270 total for these rows without subtracting D1170.
                W_UMEI_TB(W_ERR).D1210 = "1"
                W_ERR = W_ERR + 1
                D_KAIM.D0010 = iSDay                                                    '日付(日付)
                D_KAIM.D0020 = "2"                                                      '区分(文字)
                If IsDBNull(RS.Fields("T1020").Value) = True Then
                    D_KAIM.D0030 = "" 'IntegerにConversionできないので""として扱う
                Else
                    D_KAIM.D0030 = CStr(RS.Fields("T1020").Value)                       '事業所コード(整数)
                End If
                If IsDBNull(RS.Fields("K0030").Value) = True Then
                    D_KAIM.D0040 = ""
                Else
                    D_KAIM.D0040 = RS.Fields("K0030").Value                             '事業所名(文字)
                End If
                If IsDBNull(RS.Fields("T1000").Value) = True Then
                    D_KAIM.D0050 = ""
                Else
                    D_KAIM.D0050 = RS.Fields("T1000").Value                             '方面コード(文字)
                End If
                If IsDBNull(RS.Fields("T1150").Value) = True Then
                    D_KAIM.D0060 = ""
                Else
                    D_KAIM.D0060 = RS.Fields("T1150").Value                             '会員氏名(文字)
                End If
                ' Unlike kind "1", the applied total T1170 is not subtracted here. Sums of 5000
                ' and 2000 give D0070 5000 and D0110 5000.
                If IsDBNull(RS.Fields("T0270").Value) = True Then
                    D_KAIM.D0070 = 0                                                    '未収額
                Else
                    D_KAIM.D0070 = CStr(RS.Fields("T0270").Value)                       '未収額(整数)
                End If
                If IsDBNull(RS.Fields("R1120").Value) = True Then
                    D_KAIM.D0080 = "" '電話番号１
                Else
                    D_KAIM.D0080 = RS.Fields("R1120").Value                         '電話番号１(文字)
                End If
                If IsDBNull(RS.Fields("R1130").Value) = True Then
                    D_KAIM.D0090 = "" '電話番号２
                Else
                    D_KAIM.D0090 = RS.Fields("R1130").Value                         '電話番号２(文字)
                End If
                D_KAIM.D0100 = ""
                D_KAIM.D0110 = D_KAIM.D0070
                Try
                    ' A zero total produces no D_KAIM row, but the line has already been added to
                    ' W_UMEI_TB regardless.
                    If D_KAIM.D0070 <> 0 Then
                        SQL = ""
                        SQL = SQL & "INSERT INTO D_KAIM"
                        SQL = SQL & "(D0010"
                        SQL = SQL & ",D0020"
                        SQL = SQL & ",D0030"
                        SQL = SQL & ",D0040"
                        SQL = SQL & ",D0050"
                        SQL = SQL & ",D0060"
                        SQL = SQL & ",D0070"
                        SQL = SQL & ",D0080"
                        SQL = SQL & ",D0090"
                        SQL = SQL & ",D0100"
                        SQL = SQL & ",D0110"
                        SQL = SQL & ")"
                        SQL = SQL & " VALUES "
                        SQL = SQL & "('" & D_KAIM.D0010 & "'"           'D0010
                        SQL = SQL & ",'" & D_KAIM.D0020 & "'"           'D0020
                        SQL = SQL & ", " & D_KAIM.D0030 & ""           'D0030
                        SQL = SQL & ",'" & Replace(D_KAIM.D0040, "'", "''") & "'"           'D0040
                        SQL = SQL & ",'" & Replace(D_KAIM.D0050, "'", "''") & "'"           'D0050
                        SQL = SQL & ",'" & Replace(D_KAIM.D0060, "'", "''") & "'"           'D0060
                        SQL = SQL & ", " & D_KAIM.D0070 & ""           'D0070
                        SQL = SQL & ",'" & Replace(D_KAIM.D0080, "'", "''") & "'"           'D0080
                        SQL = SQL & ",'" & Replace(D_KAIM.D0090, "'", "''") & "'"           'D0090
                        SQL = SQL & ",'" & D_KAIM.D0100 & "'"           'D0100
                        SQL = SQL & ", " & D_KAIM.D0110 & ""           'D0110
                        SQL = SQL & ")"
                        MSTDB.Execute(SQL)
                    End If
                Catch ex As Exception
                End Try

                RS.MoveNext()
            Loop
            RS.Close()

            RS = Nothing
            ' W_UMEI_COUNT is the number of valid rows in W_UMEI_TB. It is set before the call
            ' below.
            W_UMEI_COUNT = W_ERR

            ' This call comes after W_UMEI_TB and W_UMEI_COUNT are final. The loop that follows
            ' reads W_UME2_TB and W_UME2_COUNT rather than W_UMEI_TB.
            Call D_UMEX_YOUKIDAI_SAKUSEI()

            SQL = ""
            ' Only the day's D_UMX2 rows for office 88888 are cleared, so the loop below rewrites
            ' them without touching other days or offices.
            SQL = SQL & "DELETE FROM D_UMX2"
            SQL = SQL & " WHERE D0010 = '" & iSDay & "'"
            SQL = SQL & "   AND D0030 =  88888"
            MSTDB.Execute(SQL)

            ' When W_UME2_COUNT is 0, the range 0 To -1 is empty and nothing is written.
            For W_ERR = 0 To W_UME2_COUNT - 1
                D_UMEX.D0010 = iSDay                    '売上日付　　　　（検索キー２）
                D_UMEX.D0020 = 1                        '売上処理区分　　（検索キー３）
                D_UMEX.D0025 = 0                        '売上方法　　　　（検索キー４）
                D_UMEX.D0030 = 88888                    '事業所コード　　（検索キー１）
                D_UMEX.D0040 = W_UME2_TB(W_ERR).D0040   '売上伝票番号　　　　　　次伝票作成
                D_UMEX.D0050 = 9                        '売上区分　　　　　　Shift_9固定
                D_UMEX.D0060 = W_UME2_TB(W_ERR).D1220   '入出金区分
                D_UMEX.D0070 = W_UME2_TB(W_ERR).D1150   '入出金先
                ' When D0060 is 1, an empty counterpart becomes "X". For any other D0060 value, an
                ' empty D1150 stays empty.
                If D_UMEX.D0060 = 1 Then
                    If D_UMEX.D0070 = "" Then
                        D_UMEX.D0070 = "X"
                    End If
                End If
                D_UMEX.D0080 = "1"                      '納品ＹＥＳ固定
                D_UMEX.D0090 = W_UME2_TB(W_ERR).D1210
                ' Rows with D1210 "0" take D0270 minus D1170; any other value takes D0270 in full.
                ' For example, with D0270 5000 and D1170 2000, a "0" row gets 3000 and a "1" row
                ' gets 5000.
                If D_UMEX.D0090 = "0" Then
                    D_UMEX.D0100 = W_UME2_TB(W_ERR).D0270 - W_UME2_TB(W_ERR).D1170
                Else
                    D_UMEX.D0100 = W_UME2_TB(W_ERR).D0270
                End If
                D_UMEX.D0110 = W_UME2_TB(W_ERR).D0080
                ' D0120 scales D0250+D0260 by the share D0100/D0270. For example, 100+50 with 3000
                ' of 5000 gives 90. CInt rounds halves to even, so 44.5 becomes 44 and 45.5
                ' becomes 46. Checking D0270 first avoids dividing by zero.
                If W_UME2_TB(W_ERR).D0270 <> 0 Then
                    D_UMEX.D0120 = CInt((((W_UME2_TB(W_ERR).D0250 + W_UME2_TB(W_ERR).D0260) * D_UMEX.D0100) / (W_UME2_TB(W_ERR).D0270)))
                Else
                    D_UMEX.D0120 = 0
                End If
                ' The sign flag follows the row's D0270 total, not the D0100 amount computed
                ' above.
                If W_UME2_TB(W_ERR).D0270 < 0 Then
                    D_UMEX.D0130 = "1"
                Else
                    D_UMEX.D0130 = "0"
                End If
                D_UMEX.D0140 = "" '電話番号は無効
                D_UMEX.D0150 = W_UME2_TB(W_ERR).D1010
                D_UMEX.D0160 = W_UME2_TB(W_ERR).D1020
                ' Rows whose D0100 works out to 0 produce no D_UMX2 row. An example is a "0" row
                ' whose D1170 equals its D0270.
                If D_UMEX.D0100 <> 0 Then
                    D_UMX2_INS(0)                    '子テーブルファイルへの書込み
                End If

            Next

            SQL = ""
            ' This query is not executed by itself; its text is embedded as a subquery in
            ' SQLTENKEN. It groups D_KAIM rows of every date by office and route, and keeps only
            ' groups whose remaining D0110 total is not zero.
            SQL = SQL & "SELECT D0030, D0050, COUNT(*) AS KENSU, SUM(D0070) AS MISYU, SUM(D0110) AS ZANKN"
            SQL = SQL & "  FROM D_KAIM"
            SQL = SQL & " GROUP BY D0030, D0050"
            SQL = SQL & " HAVING SUM(D0110)<>0"

            Dim SQLTENKEN2 As String
            Dim RS2TEN As ADODB.Recordset
            Dim W_KAITENKEN_KENSUSUM As Integer
            Dim W_KAITENKEN_MISYUSUM As Integer
            Dim W_KAITENKEN_ZANKNSUM As Integer
            '再計算１回目

            SQLTENKEN = ""
            ' This selects the day's D_UMEI lines from offices below 88888 whose D1200 is earlier
            ' than the day. They are joined to the open groups on office code (D1020) and route
            ' code (D1000), so a line whose pair has no open balance returns no row.
            SQLTENKEN = SQLTENKEN & "SELECT D_UMEI.D0270, C_KAIM.D0030, C_KAIM.D0050, C_KAIM.KENSU, C_KAIM.MISYU, C_KAIM.ZANKN"
            SQLTENKEN = SQLTENKEN & "  FROM D_UMEI INNER Join (" & SQL & ") AS C_KAIM On (D_UMEI.D1020 = C_KAIM.D0030) And (D_UMEI.D1000 = C_KAIM.D0050)"
            SQLTENKEN = SQLTENKEN & " WHERE D_UMEI.D0010 = '" & iSDay & "'"
            SQLTENKEN = SQLTENKEN & "   AND D_UMEI.D0030 <  88888"
            SQLTENKEN = SQLTENKEN & "   AND D_UMEI.D1200 < '" & iSDay & "'"
            RS2 = MSTDB.Execute(SQLTENKEN)
            Do While Not RS2.EOF
                ' D_UMEI.D0270 serves as the running amount still to be applied to the open D_KAIM
                ' rows of this office and route.
                If IsDBNull(RS2.Fields("D0270").Value) = True Then
                    D_UMEI.D0270 = 0 '未収額（売上）
                Else
                    D_UMEI.D0270 = RS2.Fields("D0270").Value '未収額（売上）
                End If
                If IsDBNull(RS2.Fields("D0030").Value) = True Then
                    D_KAIM.D0030 = 0 '事業所コード
                Else
                    D_KAIM.D0030 = RS2.Fields("D0030").Value '事業所コード
                End If
                If IsDBNull(RS2.Fields("D0050").Value) = True Then
                    D_KAIM.D0050 = "" '訪問方面コード
                Else
                    D_KAIM.D0050 = RS2.Fields("D0050").Value '訪問方面コード
                End If
                If IsDBNull(RS2.Fields("KENSU").Value) = False Then
                    W_KAITENKEN_KENSUSUM = RS2.Fields("KENSU").Value '未収件数
                End If
                If IsDBNull(RS2.Fields("MISYU").Value) = False Then
                    W_KAITENKEN_MISYUSUM = RS2.Fields("MISYU").Value '未収額
                End If
                If IsDBNull(RS2.Fields("ZANKN").Value) = False Then
                    W_KAITENKEN_ZANKNSUM = RS2.Fields("ZANKN").Value '未収残額
                End If

                SQLTENKEN2 = ""
                ' This reads every D_KAIM row of the pair, of any date and kind, with the highest
                ' D0010 first by the column's own ordering. Later balances are therefore reduced
                ' before earlier ones.
                SQLTENKEN2 = SQLTENKEN2 & "SELECT * FROM D_KAIM"
                SQLTENKEN2 = SQLTENKEN2 & " WHERE D0030 =  " & D_KAIM.D0030
                SQLTENKEN2 = SQLTENKEN2 & "   AND D0050 = '" & Replace(D_KAIM.D0050, "'", "''") & "'"
                SQLTENKEN2 = SQLTENKEN2 & " ORDER BY D0010 DESC"
                RS2TEN = MSTDB.Execute(SQLTENKEN2)
                Do While Not RS2TEN.EOF
                    If IsDBNull(RS2TEN.Fields("D0010").Value) = True Then
                        D_KAIM.D0010 = ""
                    Else
                        D_KAIM.D0010 = RS2TEN.Fields("D0010").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0030").Value) = True Then
                        D_KAIM.D0030 = 0
                    Else
                        D_KAIM.D0030 = RS2TEN.Fields("D0030").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0050").Value) = True Then
                        D_KAIM.D0050 = ""
                    Else
                        D_KAIM.D0050 = RS2TEN.Fields("D0050").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0020").Value) = True Then
                        D_KAIM.D0020 = ""
                    Else
                        D_KAIM.D0020 = RS2TEN.Fields("D0020").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0060").Value) = True Then
                        D_KAIM.D0060 = ""
                    Else
                        D_KAIM.D0060 = RS2TEN.Fields("D0060").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0070").Value) = True Then
                        D_KAIM.D0070 = 0
                    Else
                        D_KAIM.D0070 = RS2TEN.Fields("D0070").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0100").Value) = True Then
                        D_KAIM.D0100 = ""
                    Else
                        D_KAIM.D0100 = RS2TEN.Fields("D0100").Value
                    End If
                    If IsDBNull(RS2TEN.Fields("D0110").Value) = True Then
                        D_KAIM.D0110 = ""
                    Else
                        D_KAIM.D0110 = RS2TEN.Fields("D0110").Value
                    End If

                    ' A row already marked settled uses up only its remaining D0110 of the payment and
                    ' is not changed. The walk stops only when the remainder is exactly 0.
                    If D_KAIM.D0100 <> "" Then
                        D_UMEI.D0270 = D_UMEI.D0270 - D_KAIM.D0110
                        If D_UMEI.D0270 = 0 Then
                            Exit Do
                        End If
                    Else
                        ' Worked example for an open row with D0110 3000. An amount of 1000 leaves
                        ' D0110 at 2000 and the row stays open. An amount of 3000 sets D0110 to 0
                        ' and settles the row. An amount of 5000 settles the row and carries 2000
                        ' to the next older row. A zero amount takes the first branch, rewrites
                        ' the row unchanged and stops.
                        If D_UMEI.D0270 < D_KAIM.D0110 Then
                            D_KAIM.D0110 = D_KAIM.D0110 - D_UMEI.D0270
                            D_KAIM.D0100 = ""
                            D_UMEI.D0270 = 0
                        ElseIf D_UMEI.D0270 = D_KAIM.D0110 Then
                            D_KAIM.D0110 = 0
                            ' The settling day stored in D0100 is what later runs test to treat
                            ' this row as already settled.
                            D_KAIM.D0100 = iSDay
                            D_UMEI.D0270 = 0
                        Else
                            D_UMEI.D0270 = D_UMEI.D0270 - D_KAIM.D0110
                            D_KAIM.D0110 = 0
                            D_KAIM.D0100 = iSDay
                        End If
                        SQL = ""
                        SQL = SQL + "UPDATE D_KAIM"
                        SQL = SQL & "   SET D0100 = '" & D_KAIM.D0100 & "'"
                        SQL = SQL & "     , D0110 =  " & D_KAIM.D0110 & ""
                        ' The key is date, kind, office, route and member name. Every D_KAIM row
                        ' sharing those takes these values.
                        SQL = SQL & " WHERE D0010 = '" & D_KAIM.D0010 & "'"
                        SQL = SQL & "   AND D0020 = '" & D_KAIM.D0020 & "'"
                        SQL = SQL & "   AND D0060 = '" & Replace(D_KAIM.D0060, "'", "''") & "'"
                        SQL = SQL & "   AND D0030 =  " & D_KAIM.D0030 & ""
                        SQL = SQL & "   AND D0050 = '" & Replace(D_KAIM.D0050, "'", "''") & "'"
                        MSTDB.Execute(SQL)
                        ' Leaving the loop here leaves the rest of RS2TEN unread; it is closed
                        ' below either way. If any amount remains after the last row, it is not
                        ' written anywhere.
                        If D_UMEI.D0270 = 0 Then
                            Exit Do
                        End If
                    End If
                    RS2TEN.MoveNext()
                Loop
                ' A new RS2TEN is opened for each D_UMEI line, so each one is closed before moving
                ' to the next line.
                RS2TEN.Close()
                RS2.MoveNext()
            Loop
            RS2.Close()
            RS2 = Nothing

        Catch ex As Exception
        End Try
    End Function
End Module
