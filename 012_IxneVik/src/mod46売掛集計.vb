' Computes per-period sales, payments and balances from the D_UMEI lines joined to D_URIF, adds
' D_KAKE earlier balances and D_KAIG amounts, and loads the results into shared module-level
' arrays with their counts (SYS_KAKE_SIME, M_SSET_TB, M_SSET_TB2, DM_KNJA_TB, D3_KNJA_TB,
' D_KMEI_TB). In every query, lines whose D0050 is 999 count as payments and all other lines count
' as sales, and most period tests choose D1130 or D1040 by SYS_KAKE_DISP. DM_KNJA_GETALL_SIME
' writes each period's balance back to D_KAKE with D0020 "2", and the earlier-balance subqueries
' of M_SSET_GETALL_URIKAKE and DM_KNJA_GETALL_URIKAKE sum those rows for periods before the one
' asked for. Every function except SQL_STR returns True only after its last step; on an exception
' it calls ERROR_MESSAGE and returns False, and the shared arrays may then be left partly filled.
' Several functions read globals such as KAKE_SSET, KAKE_KNJA and M_SYSF_TB, so these must be set
' before the call.
Option Strict Off
Option Explicit On
Imports ADODB
Module mod46売掛集計

    ''' <summary>
    ''' Holds one sort key per D_KMEI_WK entry while D_UMEI_KAKE_MEISAI builds its list, at the same
    ''' index as the entry. Each key ends in "-" and that index. After Array.Sort the keys are in
    ''' sorted order and no longer line up with D_KMEI_WK. The array is Public, so the last sorted
    ''' keys stay readable after the call.
    ''' </summary>
    Public SEIKYU_MEISAI_SORTKEY() As String

    '***  売掛締日リーダーの取得
    Function D_UMEI_KAKE_SIME(ByVal strSHIMEBI As String) As Boolean

        ' Lists the distinct periods that have sales lines for the M_SSET codes whose D0090 equals
        ' strSHIMEBI, largest value first, as display strings in SYS_KAKE_SIME, with
        ' SYS_KAKE_SIME_CNT as the count. The result starts as False, so any exception leaves it
        ' False after ERROR_MESSAGE.
        D_UMEI_KAKE_SIME = False

        Try

            Dim strSQL1 As String
            Dim strSQL As String

            '売掛締日の抽出
            strSQL1 = "SELECT D0010 FROM M_SSET WHERE D0090 = '" & SQL_STR(strSHIMEBI) & "'"

            ' strSQL1 picks the M_SSET.D0010 codes with the given D0090. The INNER JOIN on
            ' D_UMEI.D1010 keeps only the sales lines of those codes, and SQL_STR keeps strSHIMEBI
            ' inside its quoted literal.
            strSQL = ""
            strSQL = strSQL & "SELECT "

            ' With SYS_KAKE_DISP "調剤日" the period is D1130; any other value uses D1040. The same
            ' choice is made again for the WHERE, GROUP BY and ORDER BY below, so both places must
            ' name the same column.
            If SYS_KAKE_DISP = "調剤日" Then
                strSQL = strSQL & "D_UMEI.D1130 AS SIMEBI"
            Else
                strSQL = strSQL & "D_UMEI.D1040 AS SIMEBI"
            End If
            strSQL = strSQL & "  FROM D_UMEI INNER JOIN (" & strSQL1 & ") A On D_UMEI.D1010 = A.D0010"

            If SYS_KAKE_DISP = "調剤日" Then

                ' Empty periods are dropped. GROUP BY gives one row per period, and DESC sorts the
                ' strings, which puts the largest first when all values have the same number of
                ' digits.
                strSQL = strSQL & " WHERE D_UMEI.D1130 <> ''"
                strSQL = strSQL & " GROUP BY D_UMEI.D1130"
                strSQL = strSQL & " ORDER BY D_UMEI.D1130 DESC"

            Else

                strSQL = strSQL & " WHERE D_UMEI.D1040 <> ''"
                strSQL = strSQL & " GROUP BY D_UMEI.D1040"
                strSQL = strSQL & " ORDER BY D_UMEI.D1040 DESC"

            End If

            ' The result replaces whatever RS_D_UMEI held, and it is closed after the loop.
            RS_D_UMEI = MSTDB.Execute(strSQL)

            With RS_D_UMEI

                ' Only the count is reset, and the array is resized row by row with ReDim
                ' Preserve. With no rows SYS_KAKE_SIME keeps its earlier contents, so callers must
                ' read only SYS_KAKE_SIME_CNT entries.
                SYS_KAKE_SIME_CNT = 0
                Do While Not .EOF

                    ' The slot is allocated before the empty test. An empty value would therefore
                    ' leave one allocated slot past the count, although the WHERE clause already
                    ' excludes them.
                    ReDim Preserve SYS_KAKE_SIME(SYS_KAKE_SIME_CNT)

                    Dim work As String
                    work = .Fields("SIMEBI").Value

                    If work <> "" Then

                        ' A 6-character value such as 123456 becomes 1234/56, and an 8-character
                        ' value such as 12345678 becomes 1234/56/78. A value of any other length
                        ' is still counted, but its slot is left unset.
                        If work.Length = 6 Then

                            SYS_KAKE_SIME(SYS_KAKE_SIME_CNT) = Mid(work, 1, 4) & "/" & Mid(work, 5, 2)

                        ElseIf work.Length = 8 Then

                            SYS_KAKE_SIME(SYS_KAKE_SIME_CNT) = Mid(work, 1, 4) & "/" & Mid(work, 5, 2) & "/" & Mid(work, 7, 2)

                        End If

                        SYS_KAKE_SIME_CNT = SYS_KAKE_SIME_CNT + 1

                    End If

                    .MoveNext()
                Loop

                .Close()
            End With

            D_UMEI_KAKE_SIME = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_UMEI_KAKE_SIME", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  診療所マスタから締日のレコードを取得
    Function M_SSET_GETALL_URIKAKE(ByVal strSHIMEBI As String, ByVal strSIMEYM As String) As Boolean

        ' Builds one M_SSET_TB row for each M_SSET entry whose D0090 equals strSHIMEBI, with its
        ' sales (S1010), payments (S1020), earlier balance (S1040) and difference (S1030) for
        ' period strSIMEYM; M_SSET_CNT holds the count. Three queries are nested as text. C_KAKE
        ' sums the period's D_UMEI lines per D1010, C_KAK2 sums D_KAKE balances before the period
        ' per D0030, and strSQL2 LEFT JOINs both onto M_SSET. Entries with no activity therefore
        ' still appear, with their null sums turned into 0.
        M_SSET_GETALL_URIKAKE = False

        Try

            Dim i As Integer

            Dim strSQL As String
            Dim strSQL1 As String
            Dim strSQL2 As String

            strSQL = ""
            ' In C_KAKE, lines with D0050 999 are payments, and their D0270 + D1060 goes into
            ' S1020; every other line adds D0270 to S1010 and D0080 to S1030. Example: a sale line
            ' of 3000 and a payment line with D0270 2000 and D1060 500 give S1010 3000 and S1020
            ' 2500.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " D_UMEI.D1010"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , D_UMEI.D0270)) As S1010"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , D_UMEI.D0270 + D_UMEI.D1060 , 0)) As S1020"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , D_UMEI.D0080)) As S1030"
            ' Although this is a LEFT JOIN, the WHERE tests on D_URIF columns reject D_UMEI lines
            ' that have no matching D_URIF row. Only lines joined to a D_URIF row with these
            ' D0080, D0090, D0085 and D0095 values are summed.
            strSQL = strSQL & " FROM D_UMEI LEFT Join D_URIF"
            strSQL = strSQL & " On  (D_UMEI.D0010 = D_URIF.D0010)"
            strSQL = strSQL & " And (D_UMEI.D0020 = D_URIF.D0020)"
            strSQL = strSQL & " And (D_UMEI.D0030 = D_URIF.D0030)"
            ' Lines with D0030 88888, D1050 '9' or D1010 0 are left out. A sale line counts only
            ' when its D0270 is not 0, while payment lines (D0050 999) are kept even at 0.
            strSQL = strSQL & " WHERE D_UMEI.D0030 <> 88888"
            strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            strSQL = strSQL & "   AND D_URIF.D0085 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0095 = ''"
            strSQL = strSQL & "   AND D_UMEI.D1050 <> '9'"
            strSQL = strSQL & "   AND D_UMEI.D1010 <> 0"
            strSQL = strSQL & "   AND (D_UMEI.D0050 = 999 OR (D_UMEI.D0050 <> 999 AND D_UMEI.D0270 <> 0))"

            ' The period column follows SYS_KAKE_DISP the same way as in D_UMEI_KAKE_SIME, so a
            ' period listed there selects the matching lines here.
            If SYS_KAKE_DISP = "調剤日" Then

                strSQL = strSQL & "   AND D_UMEI.D1130 = '" & SQL_STR(strSIMEYM) & "'"

            Else
                strSQL = strSQL & "   AND D_UMEI.D1040 = '" & SQL_STR(strSIMEYM) & "'"
            End If

            strSQL = strSQL & " GROUP BY D_UMEI.D1010"

            ' C_KAK2 sums D_KAKE.D0050 per D0030 over rows with D0020 '2' and D0010 before
            ' strSIMEYM, the rows DM_KNJA_GETALL_SIME writes. The < test compares strings, so it
            ' orders periods correctly only when both sides have the same number of digits.
            strSQL1 = ""
            strSQL1 = strSQL1 & "SELECT"
            strSQL1 = strSQL1 & " D0030      AS Z0010"
            strSQL1 = strSQL1 & ",SUM(D0050) AS Z0020"
            strSQL1 = strSQL1 & "  FROM D_KAKE"
            strSQL1 = strSQL1 & " WHERE D0010 < '" & SQL_STR(strSIMEYM) & "' AND D0020 = '2'"
            strSQL1 = strSQL1 & " GROUP BY D0030"

            ' The outer query keeps every M_SSET row with D0090 = strSHIMEBI, ordered by D0010.
            ' C_KAKE.S1030 is not selected, because S1030 is computed in the loop from S1010 and
            ' S1020.
            strSQL2 = ""
            strSQL2 = strSQL2 & "SELECT"
            strSQL2 = strSQL2 & "  M_SSET.D0010, M_SSET.D0020, M_SSET.D0090, M_SSET.D0120, M_SSET.D0130"
            strSQL2 = strSQL2 & ", C_KAKE.S1010, C_KAKE.S1020"
            strSQL2 = strSQL2 & ", C_KAK2.Z0020"
            strSQL2 = strSQL2 & " FROM "
            strSQL2 = strSQL2 & "(M_SSET LEFT Join (" & strSQL & ")  As C_KAKE ON M_SSET.D0010 = C_KAKE.D1010)"
            strSQL2 = strSQL2 & "        LEFT Join (" & strSQL1 & ")  As C_KAK2 ON M_SSET.D0010 = C_KAK2.Z0010 "
            strSQL2 = strSQL2 & " WHERE M_SSET.D0090 = '" & SQL_STR(strSHIMEBI) & "'"

            strSQL2 = strSQL2 & " ORDER BY M_SSET.D0010"

            RS_M_SSET = MSTDB.Execute(strSQL2)

            With RS_M_SSET

                ' M_SSET_CNT is set only after the loop, so an exception midway leaves the count
                ' at its earlier value while the array may already hold new rows.
                i = 0
                Do While Not .EOF
                    ReDim Preserve M_SSET_TB(i)
                    ' Null columns get defaults: 0 or "" for the codes, "0" for D0120 (so the
                    ' D0120 lookup below is skipped), and "1" for D0130.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_SSET_TB(i).D0010 = 0
                    Else
                        M_SSET_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SSET_TB(i).D0020 = ""
                    Else
                        M_SSET_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_SSET_TB(i).D0090 = ""
                    Else
                        M_SSET_TB(i).D0090 = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_SSET_TB(i).D0120 = "0"
                    Else
                        M_SSET_TB(i).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_SSET_TB(i).D0130 = "1"
                    Else
                        M_SSET_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    ' SIME is the display copy of D0090. The three paired values below are split
                    ' onto two lines with vbCrLf, e.g. "5日 20日" becomes "5日" and "20日" on separate
                    ' lines; any other value is shown as it is.
                    M_SSET_TB(i).SIME = M_SSET_TB(i).D0090

                    Select Case M_SSET_TB(i).D0090
                        Case Is = "5日 20日"
                            M_SSET_TB(i).SIME = "5日" & vbCrLf & "20日"
                        Case Is = "10日 25日"
                            M_SSET_TB(i).SIME = "10日" & vbCrLf & "25日"
                        Case Is = "15日 月末"
                            M_SSET_TB(i).SIME = "15日" & vbCrLf & "月末"

                    End Select


                    '売り上げ（今日締）
                    If IsDBNull(.Fields("S1010").Value) = True Then
                        ' A null sum, which the LEFT JOINs give for entries without matching rows,
                        ' becomes 0. Other values go through CStr and are converted back to the
                        ' field's type implicitly under Option Strict Off.
                        M_SSET_TB(i).S1010 = 0
                    Else
                        M_SSET_TB(i).S1010 = CStr(.Fields("S1010").Value)
                    End If
                    '入金（今日締）
                    If IsDBNull(.Fields("S1020").Value) = True Then
                        M_SSET_TB(i).S1020 = 0
                    Else
                        M_SSET_TB(i).S1020 = CStr(.Fields("S1020").Value)
                    End If
                    '過去残高（プラスマイナス）
                    If IsDBNull(.Fields("Z0020").Value) = True Then
                        M_SSET_TB(i).S1040 = 0
                    Else
                        M_SSET_TB(i).S1040 = CStr(.Fields("Z0020").Value)
                    End If

                    ' For an entry with D0120 "1", S1020 is replaced by the sum of D_URIF.D0440
                    ' over this code's rows with D0060 '3' in the period. This lookup always
                    ' matches on D1040, whatever SYS_KAKE_DISP is. When no row matches, SUM is
                    ' null and S1020 keeps the C_KAKE value.
                    If M_SSET_TB(i).D0120 = "1" Then

                        ' An error in this lookup is caught and dropped, so the entry keeps the
                        ' S1020 from the main query and the loop continues with the next entry.
                        Try

                            ' strSQL can be reused because the C_KAKE text has already been copied
                            ' into strSQL2 and run.
                            strSQL = ""
                            strSQL = strSQL & "SELECT SUM(D0440) As S0440"
                            strSQL = strSQL & "  FROM D_URIF"
                            strSQL = strSQL & " WHERE D1010 =  " & M_SSET_TB(i).D0010
                            strSQL = strSQL & "   AND D1040 = '" & SQL_STR(strSIMEYM) & "'"
                            strSQL = strSQL & "   AND D0060 = '3'"
                            strSQL = strSQL & "   AND D0080 = '0'"
                            strSQL = strSQL & "   AND D0085 = '0'"
                            strSQL = strSQL & "   AND D0090 =  0"

                            RS_D_URIF = MSTDB.Execute(strSQL)

                            If RS_D_URIF.EOF = False Then
                                If IsDBNull(RS_D_URIF.Fields("S0440").Value) = True Then

                                Else
                                    M_SSET_TB(i).S1020 = RS_D_URIF.Fields("S0440").Value
                                End If
                            End If
                            RS_D_URIF.Close()

                        Catch ex As Exception

                        End Try

                    End If

                    '残高（今日締）
                    M_SSET_TB(i).S1030 = M_SSET_TB(i).S1010 - M_SSET_TB(i).S1020

                    ' S1030, set just above, uses S1020 after any D0120 override and leaves S1040
                    ' out. For example, S1010 12000 and S1020 5000 give S1030 7000, whatever S1040
                    ' is.
                    i = i + 1
                    .MoveNext()
                Loop

                ' M_SSET_CNT is the number of rows read, so it marks the filled part of M_SSET_TB.
                M_SSET_CNT = i

                .Close()
            End With

            RS_M_SSET = Nothing

            M_SSET_GETALL_URIKAKE = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SSET_GETALL_URIKAKE", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  診療所マスタから締日のレコードを取得
    Function M_SSET_GETALL_SHIMEBI(ByVal intSISETSU As Integer) As Boolean

        ' Fills M_SSET_TB2 with one row per D1040 period of facility intSISETSU, largest value
        ' first, holding that period's sales, payments and D0080 sum. For each period it then adds
        ' the earliest payment details from D_URIF and D_UTRI and the D_KAIG amounts; M_SSET_CNT2
        ' holds the count. Unlike the functions above, the period column here is always D1040,
        ' whatever SYS_KAKE_DISP is.
        M_SSET_GETALL_SHIMEBI = False

        Try

            Dim strSQL As String
            Dim i As Integer

            strSQL = ""
            ' This query uses the same sums and filters as C_KAKE in M_SSET_GETALL_URIKAKE, but
            ' for one D1010, grouped by D1040. Because D1010 <> 0 is also required, intSISETSU 0
            ' returns no rows.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " D_UMEI.D1040 As S1000"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , D_UMEI.D0270)) As S1010"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , D_UMEI.D0270 + D_UMEI.D1060 , 0)) As S1020"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , D_UMEI.D0080)) As S1030"
            strSQL = strSQL & " FROM D_UMEI LEFT Join D_URIF"
            strSQL = strSQL & " On  (D_UMEI.D0010 = D_URIF.D0010)"
            strSQL = strSQL & " And (D_UMEI.D0020 = D_URIF.D0020)"
            strSQL = strSQL & " And (D_UMEI.D0030 = D_URIF.D0030)"
            strSQL = strSQL & " WHERE D_UMEI.D0030 <> 88888"
            strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            strSQL = strSQL & "   AND D_URIF.D0085 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0095 = ''"
            strSQL = strSQL & "   AND D_UMEI.D1050 <> '9'"
            strSQL = strSQL & "   AND D_UMEI.D1010 <> 0"
            strSQL = strSQL & "   AND (D_UMEI.D0050 = 999 OR (D_UMEI.D0050 <> 999 AND D_UMEI.D0270 <> 0))"
            strSQL = strSQL & "   AND D_UMEI.D1010 =  " & intSISETSU
            strSQL = strSQL & " GROUP BY D_UMEI.D1040"
            strSQL = strSQL & " ORDER BY D_UMEI.D1040 DESC"

            RS_M_SSET = MSTDB.Execute(strSQL)

            With RS_M_SSET

                ' S1000 holds the D1040 value, and it is reused as the key of the two lookups
                ' below.
                i = 0
                Do While Not .EOF

                    ReDim Preserve M_SSET_TB2(i)

                    If IsDBNull(.Fields("S1000").Value) = True Then
                        M_SSET_TB2(i).S1000 = 0
                    Else
                        M_SSET_TB2(i).S1000 = .Fields("S1000").Value
                    End If

                    '売り上げ（今日締）
                    If IsDBNull(.Fields("S1010").Value) = True Then
                        M_SSET_TB2(i).S1010 = 0
                    Else
                        M_SSET_TB2(i).S1010 = CStr(.Fields("S1010").Value)
                    End If
                    '入金（今日締）
                    If IsDBNull(.Fields("S1020").Value) = True Then
                        M_SSET_TB2(i).S1020 = 0
                    Else
                        M_SSET_TB2(i).S1020 = CStr(.Fields("S1020").Value)
                    End If
                    '残高（今日締）
                    If IsDBNull(.Fields("S1030").Value) = True Then
                        ' S1030 here takes the query's SUM of D0080 over sale lines. No
                        ' subtraction is done in this function.
                        M_SSET_TB2(i).S1030 = 0
                    Else
                        M_SSET_TB2(i).S1030 = CStr(.Fields("S1030").Value)
                    End If

                    ' This aggregate has no GROUP BY, so it returns one row even when nothing
                    ' matches, with null values. The branch below therefore runs for each period.
                    ' MIN picks the smallest D_UTRI.D0090 and D_URIF.D0010 among the matching
                    ' rows.
                    strSQL = ""
                    strSQL = strSQL & "SELECT SUM(D_URIF.D0440) AS T0440, MIN(D_URIF.D0010) AS T0010, MIN(D_UTRI.D0090) AS T0090"
                    strSQL = strSQL & "  FROM D_URIF INNER JOIN D_UTRI ON (D_URIF.D0030 = D_UTRI.D0030) AND (D_URIF.D0020 = D_UTRI.D0020) AND (D_URIF.D0010 = D_UTRI.D0010)"
                    strSQL = strSQL & " WHERE D_URIF.D0060 = '3'"
                    strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                    strSQL = strSQL & "   AND D_URIF.D0090 =  0"
                    strSQL = strSQL & "   AND D_URIF.D0085 = '0'"
                    strSQL = strSQL & "   AND D_URIF.D0095 = ''"
                    strSQL = strSQL & "   AND D_URIF.D1010 =  " & intSISETSU
                    strSQL = strSQL & "   AND D_URIF.D1040 = '" & SQL_STR(M_SSET_TB2(i).S1000) & "'"

                    RS_D_URIF = MSTDB.Execute(strSQL)

                    If RS_D_URIF.EOF = False Then
                        If IsDBNull(RS_D_URIF.Fields("T0440").Value) = False Then
                            Dim Z0440 As Integer

                            Z0440 = RS_D_URIF.Fields("T0440").Value
                        End If

                        If IsDBNull(RS_D_URIF.Fields("T0090").Value) = True Then
                            M_SSET_TB2(i).S1050 = ""
                        Else
                            M_SSET_TB2(i).S1050 = RS_D_URIF.Fields("T0090").Value
                        End If

                        Dim Z0010 As String
                        If IsDBNull(RS_D_URIF.Fields("T0010").Value) = True Then
                            Z0010 = ""
                        Else
                            Z0010 = RS_D_URIF.Fields("T0010").Value
                        End If

                        ' A non-empty T0090 goes into S1050 as it is, with "振込". Otherwise a T0010
                        ' value is formatted as ABCD/EF/GH (12345678 becomes 1234/56/78), with
                        ' "現金". With neither value, both fields are empty.
                        If M_SSET_TB2(i).S1050 = "" Then
                            If Z0010 = "" Then
                                M_SSET_TB2(i).S1050 = ""
                                M_SSET_TB2(i).S1060 = ""
                            Else
                                M_SSET_TB2(i).S1050 = Mid(Z0010, 1, 4) & "/" & Mid(Z0010, 5, 2) & "/" & Mid(Z0010, 7, 2)
                                M_SSET_TB2(i).S1060 = "現金"
                            End If
                        Else
                            M_SSET_TB2(i).S1060 = "振込"
                        End If


                        '２－２）介護一回請求から売掛データ出力

                        strSQL = ""
                        ' D_KAIG sums are added on top of the D_UMEI figures: S0080 to S1010 and
                        ' S0090 to S1020. Facility 0 is looked up as D0020 1. This lookup sits
                        ' inside the D_URIF branch, so it runs only when that query returned its
                        ' row.
                        strSQL = strSQL & "SELECT SUM(D0080) As S0080, SUM(D0090) As S0090"
                        strSQL = strSQL & "  FROM D_KAIG"
                        ' Care amounts are looked up by the period S1000.
                        strSQL = strSQL & " WHERE D0010  = '" & SQL_STR(M_SSET_TB2(i).S1000) & "'"
                        If intSISETSU = 0 Then
                            strSQL = strSQL & "   AND D0020 =  1"
                        Else
                            strSQL = strSQL & "   AND D0020 =  " & intSISETSU
                        End If
                        strSQL = strSQL & " GROUP BY D0010, D0020"

                        RS_D_KAIG = MSTDB.Execute(strSQL)

                        ' With GROUP BY, an unmatched D_KAIG lookup returns no row, and EOF skips
                        ' the addition. Only S0080 is tested for null before both amounts are
                        ' added.
                        If RS_D_KAIG.EOF = False Then

                            If IsDBNull(RS_D_KAIG.Fields("S0080").Value) = False Then

                                Dim zKai0080 As Integer
                                Dim zKai0090 As Integer
                                zKai0080 = RS_D_KAIG.Fields("S0080").Value
                                zKai0090 = RS_D_KAIG.Fields("S0090").Value

                                M_SSET_TB2(i).S1010 = M_SSET_TB2(i).S1010 + zKai0080
                                M_SSET_TB2(i).S1020 = M_SSET_TB2(i).S1020 + zKai0090

                            End If

                        End If
                        RS_D_KAIG.Close()
                        RS_D_KAIG = Nothing

                    End If
                    ' RS_D_URIF is closed whether or not it returned a row.
                    RS_D_URIF.Close()

                    i = i + 1
                    .MoveNext()
                Loop

                ' M_SSET_CNT2 counts every period read. Slots of M_SSET_TB2 beyond it may still
                ' hold rows from an earlier call.
                M_SSET_CNT2 = i

                .Close()
            End With
            RS_M_SSET = Nothing

            M_SSET_GETALL_SHIMEBI = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SSET_GETALL_SHIMEBI", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  売掛一覧の取得
    Function DM_KNJA_GETALL_URIKAKE(ByVal strSIMEYM As String, ByVal intSISETSU As Integer, ByVal DISP As Boolean, Optional ByVal strTAISYO As String = "", Optional ByVal strKAKEZAN As String = "") As Boolean

        ' Builds DM_KNJA_TB for period strSIMEYM, with one entry per patient of a facility: sales
        ' (売掛金額), payments (入金金額), two counts, earlier balance (過去残高), 売掛残高, and M_IKKN names
        ' reached through DM_RZPT (病院名称). DM_KNJA_CNT holds the count, and intSISETSU 0 is read as
        ' facility 1 throughout. With strKAKEZAN empty, the sums cover one period, and entries
        ' without figures are dropped unless DISP keeps them through strTAISYO. With strKAKEZAN
        ' set, the sums are kept per period (締日).
        DM_KNJA_GETALL_URIKAKE = False

        Try

            Dim strSQL As String
            Dim strSQL1 As String
            Dim strSQL2 As String
            Dim i As Integer

            ' C_KAKE yields one row per combination of its GROUP BY columns, and the outer query
            ' sums these per patient. With strKAKEZAN, D1040 is selected and grouped so that
            ' periods stay apart. A payment line then counts only when its D0010 is not after
            ' strSIMEYM, compared as strings.
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " D_UMEI.D1000"
            strSQL = strSQL & ",D_UMEI.D1020"
            If strKAKEZAN <> "" Then
                strSQL = strSQL & ",D_UMEI.D1040"
            End If
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , D_UMEI.D0270)) As S1010"
            If strKAKEZAN = "" Then
                strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 ,(D_UMEI.D0270 + D_UMEI.D1060) , 0)) As S1020"
            Else
                strSQL = strSQL & ",SUM(IIF((D_UMEI.D0010 <= '" & SQL_STR(strSIMEYM) & "' AND D_UMEI.D0050 = 999) ,(D_UMEI.D0270 + D_UMEI.D1060) , 0)) As S1020"
            End If

            ' S1030 and S1035 are two counts. With SYS_SEIKYU_KBN "請求入金チェック", lines with a
            ' non-empty D1000 are split on whether the first six characters of D1200 equal those
            ' of strSIMEYM: matches add 1 to S1030 and the rest add 1 to S1035. Lines with an
            ' empty D1000 add to neither count.
            If SYS_SEIKYU_KBN = "請求入金チェック" Then

                '請求書当月入金フラグ
                If SYS_DBM_TYPE = SYS_DBM_SQLServer Then

                    ' SQL Server gets SUBSTRING, and other engines get MID; both take characters 1
                    ' to 6. For example, D1200 12345678 and strSIMEYM 123456 both give 123456 and
                    ' are counted as equal.
                    strSQL = strSQL & ",SUM(IIF(D_UMEI.D1000 = '' , 0 , IIF(SUBSTRING(D_UMEI.D1200,1,6) = SUBSTRING('" & SQL_STR(strSIMEYM) & "',1,6) , 1 , 0))) As S1030"
                    strSQL = strSQL & ",SUM(IIF(D_UMEI.D1000 = '' , 0 , IIF(SUBSTRING(D_UMEI.D1200,1,6) = SUBSTRING('" & SQL_STR(strSIMEYM) & "',1,6) , 0 , 1))) As S1035"

                Else

                    strSQL = strSQL & ",SUM(IIF(D_UMEI.D1000 = '' , 0 , IIF(MID(D_UMEI.D1200,1,6) = MID('" & SQL_STR(strSIMEYM) & "',1,6) , 1 , 0))) As S1030"
                    strSQL = strSQL & ",SUM(IIF(D_UMEI.D1000 = '' , 0 , IIF(MID(D_UMEI.D1200,1,6) = MID('" & SQL_STR(strSIMEYM) & "',1,6) , 0 , 1))) As S1035"

                End If

            Else

                ' Otherwise both columns get the same value: each sale line adds 1 if its D0050 is
                ' above 3, and its D0080 if not. Lines with D0050 2 and D0080 3, plus one line
                ' with D0050 5, give 4.
                strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , IIF(D_UMEI.D0050 > 3 , 1 , D_UMEI.D0080))) As S1030"
                strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , IIF(D_UMEI.D0050 > 3 , 1 , D_UMEI.D0080))) As S1035"

            End If

            ' As in the other summary queries, the WHERE tests on D_URIF make this LEFT JOIN
            ' behave as an inner join.
            strSQL = strSQL & " FROM D_UMEI LEFT Join D_URIF"
            strSQL = strSQL & " On  (D_UMEI.D0010 = D_URIF.D0010)"
            strSQL = strSQL & " And (D_UMEI.D0020 = D_URIF.D0020)"
            strSQL = strSQL & " And (D_UMEI.D0030 = D_URIF.D0030)"
            strSQL = strSQL & " WHERE D_UMEI.D0030 <> 88888"
            strSQL = strSQL & "   And D_URIF.D0080 =  '0'"
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            strSQL = strSQL & "   AND D_URIF.D0085 =  '0'"
            strSQL = strSQL & "   AND D_URIF.D0095 =  ''"
            strSQL = strSQL & "   AND D_UMEI.D1050 <> '9'"

            ' intSISETSU 0 is read as facility 1. The same mapping is repeated for C_KAK2, the
            ' outer WHERE and the D_KAIG lookup, so a change to it has to be made in each place.
            If intSISETSU = 0 Then
                strSQL = strSQL & "   AND D_UMEI.D1010 = 1"
            Else
                strSQL = strSQL & "   AND D_UMEI.D1010 = " & intSISETSU
            End If
            strSQL = strSQL & "   AND (D_UMEI.D0050 = 999 OR (D_UMEI.D0050 <> 999 AND D_UMEI.D0270 <> 0))"

            ' The period filter applies only without strKAKEZAN and only when strSIMEYM is not
            ' empty. An empty strSIMEYM sums every period.
            If strKAKEZAN = "" Then

                If strSIMEYM <> "" Then
                    If SYS_KAKE_DISP = "調剤日" Then

                        strSQL = strSQL & "   AND D_UMEI.D1130 = '" & SQL_STR(strSIMEYM) & "'"

                    Else
                        strSQL = strSQL & "   AND D_UMEI.D1040 = '" & SQL_STR(strSIMEYM) & "'"
                    End If
                End If

                ' The outer SUMs add these rows back together, so the extra GROUP BY columns do
                ' not change the totals. They matter for the 病院名称 query at the end, which joins
                ' C_KAKE rows to DM_RZPT by D1000.
                strSQL = strSQL & " GROUP BY D_UMEI.D1010, D_UMEI.D1020, D_UMEI.D0010, D_UMEI.D0050, D_UMEI.D0060, D_UMEI.D1000"

            Else

                strSQL = strSQL & " GROUP BY D_UMEI.D1010, D_UMEI.D1020, D_UMEI.D1040, D_UMEI.D0010, D_UMEI.D0050, D_UMEI.D0060, D_UMEI.D1000"
            End If

            '過去残高を取得
            strSQL1 = ""
            ' C_KAK2 sums D_KAKE.D0050 per patient (D0040) over rows with D0020 '2' for this
            ' facility (D0030) dated before strSIMEYM. These are the balances that
            ' DM_KNJA_GETALL_SIME stores. An empty strSIMEYM uses a fixed cut-off instead.
            strSQL1 = strSQL1 & "SELECT"
            strSQL1 = strSQL1 & " D0040      AS Z0010"
            strSQL1 = strSQL1 & ",SUM(D0050) AS Z0020"
            strSQL1 = strSQL1 & "  FROM D_KAKE"

            If strSIMEYM = "" Then
                strSQL1 = strSQL1 & " WHERE D0010 < '202105' AND D0020 = '2'"
            Else
                strSQL1 = strSQL1 & " WHERE D0010 < '" & SQL_STR(strSIMEYM) & "' AND D0020 = '2'"
            End If

            If intSISETSU = 0 Then
                strSQL1 = strSQL1 & "   AND D0030 =  1"
            Else
                strSQL1 = strSQL1 & "   AND D0030 =  " & intSISETSU
            End If
            strSQL1 = strSQL1 & " GROUP BY D0040"

            ' The outer query starts from every DM_KNJA patient, with D0420, D0430 and D0440 taken
            ' from DM_KNJS by D0010 = D0410. Patients with no lines or balances therefore still
            ' appear, with null sums. The query filters on D0440 for the facility and orders by
            ' D0020, D0021. With strKAKEZAN, C_KAKE.D1040 is also grouped, giving one row per
            ' patient and period.
            strSQL2 = ""
            strSQL2 = strSQL2 & "SELECT"
            strSQL2 = strSQL2 & "  DM_KNJA.D0010 AS L0010"
            strSQL2 = strSQL2 & ", DM_KNJA.D0020 AS L0020"
            strSQL2 = strSQL2 & ", DM_KNJA.D0021 AS L0021"
            strSQL2 = strSQL2 & ", DM_KNJA.D0030 AS L0030"
            strSQL2 = strSQL2 & ", DM_KNJA.D0440 AS L0120"
            strSQL2 = strSQL2 & ", DM_KNJA.D0420 AS L0260"
            strSQL2 = strSQL2 & ", DM_KNJA.D0430 AS L0270"
            strSQL2 = strSQL2 & ", DM_KNJA.D0290 AS L0290"
            strSQL2 = strSQL2 & ", DM_KNJA.D0350 AS L0350"
            If strKAKEZAN <> "" Then
                strSQL2 = strSQL2 & ", C_KAKE.D1040 AS L0360"
            End If
            strSQL2 = strSQL2 & ", SUM(C_KAKE.S1010)    AS L1010"  '売上
            strSQL2 = strSQL2 & ", SUM(C_KAKE.S1020)    AS L1020"  '入金
            strSQL2 = strSQL2 & ", SUM(C_KAKE.S1030)    AS L1030"  '売掛件数
            strSQL2 = strSQL2 & ", SUM(C_KAKE.S1035)    AS L1035"  '売掛件数
            strSQL2 = strSQL2 & ", C_KAK2.Z0020         AS L1040"  '過去残高
            strSQL2 = strSQL2 & " FROM "
            strSQL2 = strSQL2 & "((SELECT DM_KNJA.*, DM_KNJS.D0420, DM_KNJS.D0430, DM_KNJS.D0440 FROM DM_KNJA LEFT JOIN DM_KNJS ON DM_KNJA.D0010 = DM_KNJS.D0410) As DM_KNJA"
            strSQL2 = strSQL2 & "         LEFT Join (" & strSQL & ")  As C_KAKE On DM_KNJA.D0010 = C_KAKE.D1020)"
            strSQL2 = strSQL2 & "         LEFT Join (" & strSQL1 & ")  As C_KAK2 On DM_KNJA.D0010 = C_KAK2.Z0010"
            If intSISETSU = 0 Then
                strSQL2 = strSQL2 & " WHERE DM_KNJA.D0440 =  1"
            Else
                strSQL2 = strSQL2 & " WHERE DM_KNJA.D0440 = " & intSISETSU
            End If
            If strKAKEZAN = "" Then
                strSQL2 = strSQL2 & " GROUP BY DM_KNJA.D0010, DM_KNJA.D0020, DM_KNJA.D0021, DM_KNJA.D0030, DM_KNJA.D0440, DM_KNJA.D0420, DM_KNJA.D0430, DM_KNJA.D0290, DM_KNJA.D0350, C_KAK2.Z0020"
            Else
                strSQL2 = strSQL2 & " GROUP BY DM_KNJA.D0010, DM_KNJA.D0020, DM_KNJA.D0021, DM_KNJA.D0030, DM_KNJA.D0440, DM_KNJA.D0420, DM_KNJA.D0430, DM_KNJA.D0290, DM_KNJA.D0350, C_KAK2.Z0020, C_KAKE.D1040"
            End If
            strSQL2 = strSQL2 & " ORDER BY DM_KNJA.D0020, DM_KNJA.D0021"

            RS_DM_KNJA = MSTDB.Execute(strSQL2)

            ' DM_KNJA_CNT is both the count and the index of the slot being filled. A slot is kept
            ' only when the count is incremented, so the next row overwrites a dropped row's slot.
            DM_KNJA_CNT = 0
            With RS_DM_KNJA

                Do While Not .EOF

                    ReDim Preserve DM_KNJA_TB(DM_KNJA_CNT)

                    DM_KNJA_TB(DM_KNJA_CNT).D0010 = CStr(.Fields("L0010").Value)

                    ' A row whose code equals the last kept entry's code is skipped. Once a
                    ' patient has an entry, that patient's following rows, such as further periods
                    ' under strKAKEZAN, are therefore ignored. A row of the same patient that was
                    ' not kept does not block the next one.
                    If DM_KNJA_CNT <= 0 OrElse DM_KNJA_TB(DM_KNJA_CNT).D0010 <> DM_KNJA_TB(DM_KNJA_CNT - 1).D0010 Then
                        DM_KNJA_TB(DM_KNJA_CNT).D0020 = .Fields("L0020").Value
                        DM_KNJA_TB(DM_KNJA_CNT).D0021 = .Fields("L0021").Value
                        DM_KNJA_TB(DM_KNJA_CNT).D0030 = .Fields("L0030").Value

                        '金額（今日締）
                        If IsDBNull(.Fields("L1010").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).売掛金額 = 0
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).売掛金額 = CStr(.Fields("L1010").Value)
                        End If
                        '売掛/入金
                        If IsDBNull(.Fields("L1020").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).入金金額 = 0
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).入金金額 = CStr(.Fields("L1020").Value)
                        End If
                        '残高（件数）
                        If IsDBNull(.Fields("L1030").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).売掛件数 = 0
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).売掛件数 = CStr(.Fields("L1030").Value)
                        End If
                        '残高（件数）
                        If IsDBNull(.Fields("L1035").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).売掛数２ = 0
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).売掛数２ = CStr(.Fields("L1035").Value)
                        End If
                        '過去残高（プラスマイナス）
                        If IsDBNull(.Fields("L1040").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).過去残高 = 0
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).過去残高 = CStr(.Fields("L1040").Value)
                        End If

                        '種別コード
                        If IsDBNull(.Fields("L0260").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0260 = ""
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).D0260 = CStr(.Fields("L0260").Value)
                        End If
                        '種別コード②
                        If IsDBNull(.Fields("L0270").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0270 = ""
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).D0270 = CStr(.Fields("L0270").Value)
                        End If

                        '前受金区分
                        If IsDBNull(.Fields("L0290").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0290 = "0"
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).D0290 = CStr(.Fields("L0290").Value)
                        End If

                        If strKAKEZAN <> "" Then
                            '締め日
                            If IsDBNull(.Fields("L0360").Value) = True Then
                                DM_KNJA_TB(DM_KNJA_CNT).締日 = ""
                            Else
                                DM_KNJA_TB(DM_KNJA_CNT).締日 = CStr(.Fields("L0360").Value)
                            End If

                        End If

                        '送付方法
                        If IsDBNull(.Fields("L0350").Value) = True Then
                            DM_KNJA_TB(DM_KNJA_CNT).D0350 = ""
                        Else
                            DM_KNJA_TB(DM_KNJA_CNT).D0350 = CStr(.Fields("L0350").Value)
                        End If

                        ' A count of exactly 1 with both amounts at 0 is reset to 0. 売掛数２ is not
                        ' reset here.
                        If DM_KNJA_TB(DM_KNJA_CNT).売掛件数 = 1 And DM_KNJA_TB(DM_KNJA_CNT).入金金額 = 0 And DM_KNJA_TB(DM_KNJA_CNT).売掛金額 = 0 Then
                            DM_KNJA_TB(DM_KNJA_CNT).売掛件数 = 0
                        End If

                        ' Care-insurance amounts for the period are added to sales and payments.
                        ' An error closes the recordset and ends the load with False.
                        Try


                            ' strSQL2 can be reused because the patient query has already run. The
                            ' lookup filters on D0030 for this entry's patient. It runs after the
                            ' count reset above and before 売掛残高 is computed, so the D_KAIG amounts
                            ' enter the balance.
                            strSQL2 = ""
                            strSQL2 = strSQL2 & "Select SUM(D0080) As S0080, SUM(D0090) As S0090"
                            strSQL2 = strSQL2 & "  FROM D_KAIG"
                            strSQL2 = strSQL2 & " WHERE D0010  = '" & SQL_STR(strSIMEYM) & "'"
                            If intSISETSU = 0 Then
                                strSQL2 = strSQL2 & "   AND D0020 =  1"
                            Else
                                strSQL2 = strSQL2 & "   AND D0020 =  " & intSISETSU
                            End If
                            strSQL2 = strSQL2 & "   AND D0030 =  " & DM_KNJA_TB(DM_KNJA_CNT).D0010
                            strSQL2 = strSQL2 & " GROUP BY D0010, D0020"

                            RS_D_KAIG = MSTDB.Execute(strSQL2)

                            If RS_D_KAIG.EOF = False Then
                                ' S0090 defaults to 0 when it is null, so only S0080 must be
                                ' present. Example: 売掛金額 4000 and 入金金額 1000, with S0080 2000 and
                                ' S0090 500, become 6000 and 1500.
                                If IsDBNull(RS_D_KAIG.Fields("S0080").Value) = False Then

                                    Dim intK_KAKE_KIN As Integer
                                    Dim intK_KAKE_NYUU As Integer = 0

                                    intK_KAKE_KIN = RS_D_KAIG.Fields("S0080").Value
                                    If IsDBNull(RS_D_KAIG.Fields("S0090").Value) = False Then
                                        intK_KAKE_NYUU = RS_D_KAIG.Fields("S0090").Value
                                    End If

                                    DM_KNJA_TB(DM_KNJA_CNT).売掛金額 = DM_KNJA_TB(DM_KNJA_CNT).売掛金額 + intK_KAKE_KIN
                                    DM_KNJA_TB(DM_KNJA_CNT).入金金額 = DM_KNJA_TB(DM_KNJA_CNT).入金金額 + intK_KAKE_NYUU

                                End If

                            End If
                            RS_D_KAIG.Close()
                            RS_D_KAIG = Nothing

                        Catch ex As Exception
                            If RS_D_KAIG IsNot Nothing AndAlso RS_D_KAIG.State <> ObjectStateEnum.adStateClosed Then RS_D_KAIG.Close()
                            Throw
                        End Try

                        ' 売掛残高 is this period's sales minus payments, D_KAIG included; 過去残高 is
                        ' kept apart and not added. 病院名称 is cleared here so that the name loop at
                        ' the end can append to it.
                        DM_KNJA_TB(DM_KNJA_CNT).売掛残高 = DM_KNJA_TB(DM_KNJA_CNT).売掛金額 - DM_KNJA_TB(DM_KNJA_CNT).入金金額
                        DM_KNJA_TB(DM_KNJA_CNT).病院名称 = ""
                        DM_KNJA_TB(DM_KNJA_CNT).SELKBN = ""

                        ' Without strKAKEZAN, an entry stays if sales, payments or earlier balance
                        ' is non-zero. Otherwise, with DISP, it stays when strTAISYO lies between
                        ' D0260 and D0270 inclusive as strings (D0260 "B", D0270 "D", strTAISYO
                        ' "C"). With strKAKEZAN, it stays when its 締日 is not after strSIMEYM and
                        ' sales differ from payments.
                        If strKAKEZAN = "" Then
                            If DM_KNJA_TB(DM_KNJA_CNT).売掛金額 <> 0 Or DM_KNJA_TB(DM_KNJA_CNT).入金金額 <> 0 Or DM_KNJA_TB(DM_KNJA_CNT).過去残高 <> 0 Then
                                DM_KNJA_CNT = DM_KNJA_CNT + 1
                            ElseIf DISP = True Then
                                If DM_KNJA_TB(DM_KNJA_CNT).D0270 >= strTAISYO And DM_KNJA_TB(DM_KNJA_CNT).D0260 <= strTAISYO Then
                                    DM_KNJA_CNT = DM_KNJA_CNT + 1
                                End If
                            End If
                        Else
                            If strSIMEYM >= DM_KNJA_TB(DM_KNJA_CNT).締日 Then
                                If DM_KNJA_TB(DM_KNJA_CNT).売掛金額 <> DM_KNJA_TB(DM_KNJA_CNT).入金金額 Then
                                    DM_KNJA_CNT = DM_KNJA_CNT + 1
                                End If
                            End If
                        End If

                    End If

                    .MoveNext()
                Loop

                .Close()


                '当年度・旧倶会整理
                '                1件しかない場合
                Dim intI As Integer
                ' With a single entry, it is renamed whatever its code; with several, only codes
                ' between 999000 and 999999 are renamed. KAKE_SSET.D0020 must be set before the
                ' call.
                If DM_KNJA_CNT = 1 Then
                    If DM_KNJA_TB(0).D0030 = "施設購入" Then
                        DM_KNJA_TB(0).D0030 = KAKE_SSET.D0020
                    End If
                    '                2件以上ある場合で旧倶会でない場合
                ElseIf DM_KNJA_CNT > 1 Then
                    ' Codes strictly between 999000 and 999999 are renamed the same way and
                    ' moved to the end, keeping their order among themselves.
                    For intI = DM_KNJA_CNT - 1 To 0 Step -1
                        ' Walking from the end lets each such entry slide right past ordinary
                        ' entries and stop at the first special entry already moved. For example,
                        ' A S1 B S2 C becomes A S1 B C S2, and then A B C S1 S2.
                        If DM_KNJA_TB(intI).D0010 > 999000 And DM_KNJA_TB(intI).D0010 < 999999 Then
                            If DM_KNJA_TB(intI).D0030 = "施設購入" Then
                                DM_KNJA_TB(intI).D0030 = KAKE_SSET.D0020
                            End If
                            Dim WK_DM_KNJA_TB As KANJA_TBL_REC
                            Dim intJ As Integer = intI
                            Do While intJ < DM_KNJA_CNT - 1 AndAlso Not (DM_KNJA_TB(intJ + 1).D0010 > 999000 And DM_KNJA_TB(intJ + 1).D0010 < 999999)
                                WK_DM_KNJA_TB = DM_KNJA_TB(intJ)
                                DM_KNJA_TB(intJ) = DM_KNJA_TB(intJ + 1)
                                DM_KNJA_TB(intJ + 1) = WK_DM_KNJA_TB
                                intJ = intJ + 1
                            Loop
                        End If

                    Next
                End If

            End With

            RS_DM_KNJA = Nothing


            ' This pass fills 病院名称. It reuses the C_KAKE text with all its filters and joins each
            ' row to DM_RZPT by D1000 and D1020, then to M_IKKN through DM_RZPT.D1050. Grouping
            ' leaves one row per patient and name.
            strSQL2 = ""
            strSQL2 = strSQL2 & "SELECT"
            strSQL2 = strSQL2 & "  C_KAKE.D1020  AS S0010"
            strSQL2 = strSQL2 & ", DM_RZPT.D1050 AS S0020"
            strSQL2 = strSQL2 & ", M_IKKN.D0020  AS S0030"
            strSQL2 = strSQL2 & "  FROM((" & strSQL & ")  As C_KAKE LEFT JOIN DM_RZPT On (C_KAKE.D1000 = DM_RZPT.D0020) And (C_KAKE.D1020 = DM_RZPT.D0010)) LEFT JOIN M_IKKN On DM_RZPT.D1050 = M_IKKN.D0010"
            strSQL2 = strSQL2 & "  GROUP BY C_KAKE.D1020, DM_RZPT.D1050, M_IKKN.D0020"


            RS_M_IKKN = MSTDB.Execute(strSQL2)

            With RS_M_IKKN

                Do While Not .EOF


                    Dim intKANKIN As Integer = 0
                    Dim strByoniN As String = ""
                    If IsDBNull(.Fields("S0010").Value) = True Then
                        intKANKIN = 0
                    Else
                        intKANKIN = .Fields("S0010").Value
                    End If
                    If IsDBNull(.Fields("S0030").Value) = True Then
                        strByoniN = ""
                    Else
                        strByoniN = .Fields("S0030").Value
                    End If
                    strByoniN = strByoniN.Replace(" ", "")
                    strByoniN = strByoniN.Replace("　", "")

                    ' Each name, with half- and full-width spaces removed, is added to the first
                    ' entry with that patient code and followed by a space when it is non-empty.
                    ' Names "A B" and "C" for one patient give "AB C ". Patients no longer in
                    ' DM_KNJA_TB are simply not found.
                    For i = 0 To DM_KNJA_CNT - 1
                        If DM_KNJA_TB(i).D0010 = intKANKIN Then

                            DM_KNJA_TB(i).病院名称 = DM_KNJA_TB(i).病院名称 & strByoniN

                            If strByoniN = "" Then
                                Exit For
                            Else
                                DM_KNJA_TB(i).病院名称 = DM_KNJA_TB(i).病院名称 & " "
                            End If

                            Exit For
                        End If

                    Next

                    .MoveNext()
                Loop

                .Close()
            End With


            DM_KNJA_GETALL_URIKAKE = True
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_GETALL_URIKAKE", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  売掛一覧の取得
    Function DM_KNJA_GETALL_SIME(ByVal intKANJYA As Integer, ByVal intSISETSU As Integer, ByVal DISP As Boolean, Optional ByVal strTAISYO As String = "") As Boolean

        ' For one patient (intKANJYA) of facility intSISETSU, builds D3_KNJA_TB with one entry per
        ' D1040 period, largest value first, then stores each balance in D_KAKE. The entries take
        ' their code and D0030 from the global KAKE_KNJA. The write-back keys on KAKE_SSET.D0010
        ' and KAKE_KNJA.D0010, so these must describe the same facility and patient as the
        ' parameters. D3_KNJA_CNT holds the count.
        DM_KNJA_GETALL_SIME = False

        Try

            Dim strSQL As String
            Dim strSQL1 As String

            strSQL = ""
            ' Example for one period: sale lines of D1000 P1 under one D0050, sale lines of P2
            ' under another D0050, and a payment group give three inner rows with S1030 above 0,
            ' above 0 and 0, so L1030 is 2.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " D_UMEI.D1040"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , D_UMEI.D0270)) As S1010"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 ,(D_UMEI.D0270 + D_UMEI.D1060) , 0)) As S1020"
            strSQL = strSQL & ",SUM(IIF(D_UMEI.D0050 = 999 , 0 , 1))            As S1030"
            strSQL = strSQL & " FROM D_UMEI LEFT Join D_URIF"
            strSQL = strSQL & " On  (D_UMEI.D0010 = D_URIF.D0010)"
            strSQL = strSQL & " And (D_UMEI.D0020 = D_URIF.D0020)"
            strSQL = strSQL & " And (D_UMEI.D0030 = D_URIF.D0030)"
            strSQL = strSQL & " WHERE D_UMEI.D1010 = " & intSISETSU
            strSQL = strSQL & "   And D_UMEI.D1020 = " & intKANJYA
            strSQL = strSQL & "   And D_UMEI.D0030 <> 88888"
            strSQL = strSQL & "   AND D_URIF.D0080 =  '0'"
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            strSQL = strSQL & "   AND D_URIF.D0085 =  '0'"
            strSQL = strSQL & "   AND D_URIF.D0095 =  ''"
            strSQL = strSQL & "   AND D_UMEI.D1050 <> '9'"
            strSQL = strSQL & "   AND (D_UMEI.D0050 = 999 OR (D_UMEI.D0050 <> 999 AND D_UMEI.D0270 <> 0))"
            ' The inner query groups by department, period and prescription number. The outer
            ' query counts these groups, leaving out payment groups, whose S1030 is 0.
            strSQL = strSQL & " GROUP BY D_UMEI.D0050, D_UMEI.D1040, D_UMEI.D1000"

            strSQL1 = ""
            strSQL1 = strSQL1 & "SELECT"
            strSQL1 = strSQL1 & "  C_KAKE.D1040         AS L0010"  '締日
            strSQL1 = strSQL1 & ", SUM(C_KAKE.S1010)    AS L1010"  '売上
            strSQL1 = strSQL1 & ", SUM(C_KAKE.S1020)    AS L1020"  '入金
            strSQL1 = strSQL1 & ", SUM(IIF(C_KAKE.S1030 > 0 , 1 , 0))  AS L1030"  '売掛件数
            strSQL1 = strSQL1 & " FROM (" & strSQL & ")  As C_KAKE"
            strSQL1 = strSQL1 & " GROUP BY C_KAKE.D1040"
            strSQL1 = strSQL1 & " ORDER BY C_KAKE.D1040 DESC"

            RS_DM_KNJA = MSTDB.Execute(strSQL1)

            ' D3_KNJA_CNT works the same way as DM_KNJA_CNT: a slot is kept only when the count is
            ' incremented.
            D3_KNJA_CNT = 0
            With RS_DM_KNJA
                Do While Not .EOF

                    ReDim Preserve D3_KNJA_TB(D3_KNJA_CNT)
                    D3_KNJA_TB(D3_KNJA_CNT).D0010 = KAKE_KNJA.D0010
                    D3_KNJA_TB(D3_KNJA_CNT).D0030 = KAKE_KNJA.D0030

                    ' L0010 is cut into ABCD/EF/GH, so 12345678 becomes 1234/56/78. The write-back
                    ' below turns it back into yyyyMMdd through CDate, so this format and that
                    ' conversion must agree.
                    D3_KNJA_TB(D3_KNJA_CNT).締日 = Mid(RS_DM_KNJA.Fields("L0010").Value, 1, 4) & "/" & Mid(RS_DM_KNJA.Fields("L0010").Value, 5, 2) & "/" & Mid(RS_DM_KNJA.Fields("L0010").Value, 7, 2)

                    '金額（今日締）
                    If IsDBNull(RS_DM_KNJA.Fields("L1010").Value) = True Then
                        D3_KNJA_TB(D3_KNJA_CNT).売掛金額 = 0
                    Else
                        D3_KNJA_TB(D3_KNJA_CNT).売掛金額 = CStr(RS_DM_KNJA.Fields("L1010").Value)
                    End If
                    '売掛/入金
                    If IsDBNull(RS_DM_KNJA.Fields("L1020").Value) = True Then
                        D3_KNJA_TB(D3_KNJA_CNT).入金金額 = 0
                    Else
                        D3_KNJA_TB(D3_KNJA_CNT).入金金額 = CStr(RS_DM_KNJA.Fields("L1020").Value)
                    End If
                    '残高（件数）
                    If IsDBNull(RS_DM_KNJA.Fields("L1030").Value) = True Then
                        D3_KNJA_TB(D3_KNJA_CNT).売掛件数 = 0
                    Else
                        D3_KNJA_TB(D3_KNJA_CNT).売掛件数 = CStr(RS_DM_KNJA.Fields("L1030").Value)
                    End If

                    ' As in DM_KNJA_GETALL_URIKAKE, a count of exactly 1 with no amounts is
                    ' cleared.
                    If D3_KNJA_TB(D3_KNJA_CNT).売掛件数 = 1 And D3_KNJA_TB(D3_KNJA_CNT).入金金額 = 0 And D3_KNJA_TB(D3_KNJA_CNT).売掛金額 = 0 Then
                        D3_KNJA_TB(D3_KNJA_CNT).売掛件数 = 0
                    End If

                    ' 売掛残高 here is the balance of this one period, and it is the value the
                    ' write-back stores in D_KAKE.D0050.
                    D3_KNJA_TB(D3_KNJA_CNT).売掛残高 = D3_KNJA_TB(D3_KNJA_CNT).売掛金額 - D3_KNJA_TB(D3_KNJA_CNT).入金金額
                    D3_KNJA_TB(D3_KNJA_CNT).病院名称 = ""
                    D3_KNJA_TB(D3_KNJA_CNT).SELKBN = ""
                    ' A period is kept when it has sales or payments. Otherwise only DISP,
                    ' together with the entry's D0270 compared as a string greater than strTAISYO,
                    ' keeps it.
                    If D3_KNJA_TB(D3_KNJA_CNT).売掛金額 <> 0 Or D3_KNJA_TB(D3_KNJA_CNT).入金金額 <> 0 Then
                        D3_KNJA_CNT = D3_KNJA_CNT + 1
                    ElseIf DISP = True Then
                        If D3_KNJA_TB(D3_KNJA_CNT).D0270 > strTAISYO Then
                            D3_KNJA_CNT = D3_KNJA_CNT + 1
                        End If
                    End If

                    .MoveNext()
                Loop

                .Close()

                '当年度・旧倶会整理
                '                1件しかない場合
                Dim intI As Integer
                ' With a single entry, it is renamed from "施設購入" to KAKE_SSET.D0020 whatever its
                ' code.
                If D3_KNJA_CNT = 1 Then
                    If D3_KNJA_TB(0).D0030 = "施設購入" Then
                        D3_KNJA_TB(0).D0030 = KAKE_SSET.D0020
                    End If
                    '                2件以上ある場合で旧倶会でない場合
                ElseIf D3_KNJA_CNT > 1 Then
                    ' Every entry carries KAKE_KNJA.D0010, so either all entries are in the range
                    ' or none are. When they are, each step swaps the entry at intI with the next
                    ' one, which carries the first entry to the end: a b c becomes b c a, and that
                    ' carried entry is the one the rename test meets.
                    For intI = 0 To D3_KNJA_CNT - 2
                        If D3_KNJA_TB(intI).D0010 > 999000 And D3_KNJA_TB(intI).D0010 < 999999 Then
                            If D3_KNJA_TB(intI).D0030 = "施設購入" Then
                                D3_KNJA_TB(intI).D0030 = KAKE_SSET.D0020
                            End If
                            Dim WK_DM_KNJA_TB As KANJA_TBL_REC
                            WK_DM_KNJA_TB = D3_KNJA_TB(intI)
                            D3_KNJA_TB(intI) = D3_KNJA_TB(intI + 1)
                            D3_KNJA_TB(intI + 1) = WK_DM_KNJA_TB
                        End If

                    Next
                End If

            End With

            RS_DM_KNJA = Nothing

            Dim i As Integer

            ' An exception here, such as a 締日 that CDate cannot parse, ends the write-back
            ' and the function returns False.
            Try

                ' For each kept period, D_KAKE_GET is called with the 締日 as yyyyMMdd,
                ' KAKE_SSET.D0010 and KAKE_KNJA.D0010. After a True result the code compares
                ' D_KAKE.D0050, so it expects D_KAKE to hold the found record. A zero balance
                ' deletes that record, a different balance updates it, and an equal one leaves it
                ' alone.
                For i = 0 To D3_KNJA_CNT - 1

                    If D_KAKE_GET(CDate(D3_KNJA_TB(i).締日).ToString("yyyyMMdd"), KAKE_SSET.D0010, KAKE_KNJA.D0010) = True Then

                        If D3_KNJA_TB(i).売掛残高 = 0 Then
                            If D_KAKE_DEL() = False Then

                            End If
                        ElseIf D_KAKE.D0050 <> D3_KNJA_TB(i).売掛残高 Then
                            D_KAKE.D0050 = D3_KNJA_TB(i).売掛残高
                            If D_KAKE_UPD() = False Then
                            End If
                        End If
                    Else

                        ' When no record is found, a new one is inserted with D0020 "2", the type
                        ' the earlier-balance queries sum, whatever the balance is, zero included.
                        ' Periods dropped by the keep test above get no write at all, so any
                        ' D_KAKE row they already have stays as it was.
                        D_KAKE.D0010 = CDate(D3_KNJA_TB(i).締日).ToString("yyyyMMdd")     'D_KAKE の 計上日付 に 締日 を設定
                        D_KAKE.D0020 = "2"                                              'D_KAKE の 計上区分 に 2(売掛) を設定
                        D_KAKE.D0030 = KAKE_SSET.D0010                                  'D_KAKE の 施設区分 に 施設区分 を設定
                        D_KAKE.D0040 = KAKE_KNJA.D0010                                  'D_KAKE の 患者コード に 患者コード を設定
                        D_KAKE.D0050 = D3_KNJA_TB(i).売掛残高                      'D_KAKE の 売掛金額 に 残金額 を設定
                        D_KAKE.D0060 = ""
                        Call D_KAKE_INS()
                    End If

                Next

            Catch ex As Exception
                Throw
            End Try

            DM_KNJA_GETALL_SIME = True
        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJA_GETALL_SIME", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  売掛一覧の取得
    Function D_UMEI_KAKE_MEISAI(ByVal intSISETSU As Integer, ByVal intKANJYA As Integer, ByVal strSIMEYM As String, Optional ByVal strKUBUN1 As String = "", Optional ByVal strKUBUN2 As String = "", Optional ByVal strKUBUN3 As String = "") As Boolean

        ' Builds the detail list for one facility, one patient (intKANJYA 0 for all) and period
        ' strSIMEYM into D_KMEI_TB, with D_KMEI_CNT entries. It works in stages on the work array
        ' D_KMEI_WK: D_UMEI lines merged per prescription, then D_KAIG lines, then "売掛入金" lines
        ' from D_URIF when KAKE_SSET.D0120 is "1". Each stage writes a key into
        ' SEIKYU_MEISAI_SORTKEY at its entry's index, and the sorted keys decide the order in
        ' which entries are copied to D_KMEI_TB.
        D_UMEI_KAKE_MEISAI = False

        Try

            Dim strSQL As String
            Dim i As Integer

            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D_UMEI.D0010"
            strSQL = strSQL & ", D_UMEI.D0020"
            strSQL = strSQL & ", D_UMEI.D0030"
            strSQL = strSQL & ", D_UMEI.D0040"
            strSQL = strSQL & ", D_UMEI.D0050"
            strSQL = strSQL & ", D_UMEI.D0060"
            strSQL = strSQL & ", D_UMEI.D0070"
            strSQL = strSQL & ", D_UMEI.D0080"
            strSQL = strSQL & ", D_UMEI.D0110"
            strSQL = strSQL & ", D_UMEI.D0115"
            strSQL = strSQL & ", D_UMEI.D0250"
            strSQL = strSQL & ", D_UMEI.D0260"
            strSQL = strSQL & ", D_UMEI.D0270"
            strSQL = strSQL & ", D_UMEI.D1000"
            strSQL = strSQL & ", D_UMEI.D1020"
            strSQL = strSQL & ", D_UMEI.D1030"
            strSQL = strSQL & ", D_UMEI.D1040"
            strSQL = strSQL & ", D_UMEI.D1050"
            strSQL = strSQL & ", D_UMEI.D1060"
            strSQL = strSQL & ", D_UMEI.D1130"
            strSQL = strSQL & ", D_UMEI.D1140"
            strSQL = strSQL & ", D_UMEI.D1190"
            strSQL = strSQL & ", D_UMEI.D1200"
            ' This is an INNER JOIN, so only lines with a D_URIF row are read, filtered on the
            ' same D_URIF flags as the summary queries.
            strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
            strSQL = strSQL & " WHERE D_UMEI.D1010 =  " & intSISETSU
            If intKANJYA <> 0 Then
                strSQL = strSQL & "   And D_UMEI.D1020 =  " & intKANJYA
            End If
            strSQL = strSQL & "   And D_UMEI.D0030 <> 88888"
            strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0085 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            strSQL = strSQL & "   AND D_URIF.D0095 = ''"

            ' With strKUBUN1 "1", lines with D1050 '9' are left out. Without it they are read, and
            ' they are later marked with 変更区分２ "削除".
            If strKUBUN1 = "1" Then
                strSQL = strSQL & "   AND D_UMEI.D1050 <> '9'"
            End If
            strSQL = strSQL & "   AND (D_UMEI.D0050 = 999 OR (D_UMEI.D0050 <> 999 AND D_UMEI.D0270 <> 0))"

            ' strKUBUN3 picks D0050 ranges: "1" is below 3, "2" is exactly 3, and "3" is above 3;
            ' the two-digit values combine two of these, so "13" is everything but 3. Payment
            ' lines (999) pass only "3", "23" and "13". Any other value, empty included, adds no
            ' filter.
            Select Case strKUBUN3

                Case "1"
                    strSQL = strSQL & "   AND D_UMEI.D0050 < 3"       '介護・担当者・前受を除く場合
                Case "2"
                    strSQL = strSQL & "   AND D_UMEI.D0050 = 3"    '介護・担当者を除く場合
                Case "3"
                    strSQL = strSQL & "   AND D_UMEI.D0050 > 3"  '前受・通常・初回を除く場合
                Case "12"
                    strSQL = strSQL & "   AND D_UMEI.D0050 < 4"
                Case "23"
                    strSQL = strSQL & "   AND D_UMEI.D0050 > 2"
                Case "13"
                    strSQL = strSQL & "   AND (D_UMEI.D0050 < 3 OR D_UMEI.D0050 > 3)"
            End Select

            ' With "調剤日" the period test is on D1130. With "売上計上日" it is on D1040 alone when
            ' strKUBUN1 is "1", and otherwise on D1030 or D1040 with a non-empty D1040. Any other
            ' SYS_KAKE_DISP value adds no period test.
            If SYS_KAKE_DISP = "調剤日" Then

                strSQL = strSQL & "   AND D_UMEI.D1130 = '" & SQL_STR(strSIMEYM) & "'"

            Else
                If SYS_KAKE_DISP = "売上計上日" Then

                    If strKUBUN1 = "1" Then

                        strSQL = strSQL & "   And (D_UMEI.D1040 = '" & SQL_STR(strSIMEYM) & "')"

                    Else

                        strSQL = strSQL & "   And (D_UMEI.D1030 = '" & SQL_STR(strSIMEYM) & "' OR D_UMEI.D1040 = '" & SQL_STR(strSIMEYM) & "')"
                        strSQL = strSQL & "   And (D_UMEI.D1040 <> '')"

                    End If

                End If
            End If

            ' For the two named modes, strKUBUN2 "1" orders by D1200 and then D1000; otherwise the
            ' order is D0010, D0030, D0040. Any other mode orders by D1040 descending. The merge
            ' below joins only adjacent rows, so this order decides which lines are combined.
            If SYS_KAKE_DISP = "調剤日" Or SYS_KAKE_DISP = "売上計上日" Then

                If strKUBUN2 = "1" Then

                    strSQL = strSQL & " ORDER BY D_UMEI.D1200"
                    strSQL = strSQL & "        , D_UMEI.D1000"
                    strSQL = strSQL & "        , D_UMEI.D0010"
                    strSQL = strSQL & "        , D_UMEI.D0030"
                    strSQL = strSQL & "        , D_UMEI.D0040"

                Else

                    strSQL = strSQL & " ORDER BY D_UMEI.D0010"
                    strSQL = strSQL & "        , D_UMEI.D0030"
                    strSQL = strSQL & "        , D_UMEI.D0040"
                End If
            Else

                strSQL = strSQL & " ORDER BY D_UMEI.D1040 DESC"
                strSQL = strSQL & "        , D_UMEI.D0010"

            End If

            RS_D_KMEI = MSTDB.Execute(strSQL)

            With RS_D_KMEI

                ' D_KMEI_CNT is the index of the entry being filled, and work counts the rows
                ' added to it. A row that belongs to the previous entry moves D_KMEI_CNT back by
                ' one and leaves work above 0, so the header fields below are not read again.
                D_KMEI_CNT = 0
                Dim work As Integer = 0
                Do While Not .EOF

                    ' The first row always starts an entry; work is 0 from its declaration, so the
                    ' header fields are read.
                    If D_KMEI_CNT = 0 Then
                        ReDim Preserve D_KMEI_WK(D_KMEI_CNT)
                        ReDim Preserve SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT)
                        D_KMEI_WK(D_KMEI_CNT).売掛金額 = 0
                        D_KMEI_WK(D_KMEI_CNT).介護金額 = 0
                        D_KMEI_WK(D_KMEI_CNT).入金金額 = 0
                    Else
                        ' The merge key is the prescription number plus D1030, and D1030 is read
                        ' in both branches whatever SYS_KAKE_DISP is. With strKUBUN2 "1" only the
                        ' prescription number is compared. Rows without a prescription number
                        ' always start a new entry.
                        Dim WK_処方せん番号 As String
                        Dim WK_計上年月 As String
                        WK_処方せん番号 = ""
                        WK_計上年月 = ""
                        If IsDBNull(.Fields("D1000").Value) = True Then
                            WK_処方せん番号 = ""
                        Else
                            WK_処方せん番号 = .Fields("D1000").Value
                        End If
                        If SYS_KAKE_DISP = "調剤日" Then
                            If IsDBNull(.Fields("D1030").Value) = True Then
                                WK_計上年月 = ""
                            Else
                                WK_計上年月 = .Fields("D1030").Value
                            End If
                        Else
                            If IsDBNull(.Fields("D1030").Value) = True Then
                                WK_計上年月 = ""
                            Else
                                WK_計上年月 = .Fields("D1030").Value
                            End If
                        End If
                        If WK_処方せん番号 <> "" Then
                            If strKUBUN2 <> "1" Then
                                ' Example: two adjacent rows with D1000 P1 and the same D1030 give
                                ' one entry with summed amounts. A following P1 row with another
                                ' D1030 starts a new entry unless strKUBUN2 is "1".
                                If D_KMEI_WK(D_KMEI_CNT - 1).処方せん番号 = WK_処方せん番号 And D_KMEI_WK(D_KMEI_CNT - 1).計上年月 = WK_計上年月 Then
                                    D_KMEI_CNT = D_KMEI_CNT - 1
                                Else
                                    ReDim Preserve D_KMEI_WK(D_KMEI_CNT)
                                    ReDim Preserve SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT)
                                    D_KMEI_WK(D_KMEI_CNT).売掛金額 = 0
                                    D_KMEI_WK(D_KMEI_CNT).介護金額 = 0
                                    D_KMEI_WK(D_KMEI_CNT).入金金額 = 0
                                    work = 0
                                End If
                            Else
                                If D_KMEI_WK(D_KMEI_CNT - 1).処方せん番号 = WK_処方せん番号 Then
                                    D_KMEI_CNT = D_KMEI_CNT - 1
                                Else
                                    ReDim Preserve D_KMEI_WK(D_KMEI_CNT)
                                    ReDim Preserve SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT)
                                    D_KMEI_WK(D_KMEI_CNT).売掛金額 = 0
                                    D_KMEI_WK(D_KMEI_CNT).介護金額 = 0
                                    D_KMEI_WK(D_KMEI_CNT).入金金額 = 0
                                    work = 0
                                End If
                            End If

                        Else
                            ReDim Preserve D_KMEI_WK(D_KMEI_CNT)
                            ReDim Preserve SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT)
                            D_KMEI_WK(D_KMEI_CNT).売掛金額 = 0
                            D_KMEI_WK(D_KMEI_CNT).介護金額 = 0
                            D_KMEI_WK(D_KMEI_CNT).入金金額 = 0
                            work = 0
                        End If

                    End If
                    ' Header fields come only from the first row of an entry; merged rows
                    ' contribute amounts.
                    If work = 0 Then

                        If IsDBNull(.Fields("D0010").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).計上日付 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).計上日付 = .Fields("D0010").Value
                        End If

                        If IsDBNull(.Fields("D0020").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).レジ番号 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).レジ番号 = .Fields("D0020").Value
                        End If

                        If IsDBNull(.Fields("D0030").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).レシート番号 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).レシート番号 = .Fields("D0030").Value
                        End If

                        If IsDBNull(.Fields("D0040").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).明細番号 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).明細番号 = .Fields("D0040").Value
                        End If

                        If IsDBNull(.Fields("D0050").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).明細部門 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).明細部門 = .Fields("D0050").Value
                        End If

                        If IsDBNull(.Fields("D0060").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).商品番号 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).商品番号 = .Fields("D0060").Value
                        End If

                        If IsDBNull(.Fields("D0070").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).明細名称 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).明細名称 = .Fields("D0070").Value
                        End If

                        If IsDBNull(.Fields("D0080").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).商品数量 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).商品数量 = CStr(.Fields("D0080").Value)
                        End If

                        '処方せん番号
                        If IsDBNull(.Fields("D1000").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).処方せん番号 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).処方せん番号 = .Fields("D1000").Value
                        End If
                        '患者コード
                        If IsDBNull(.Fields("D1020").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).患者コード = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).患者コード = CStr(.Fields("D1020").Value)
                        End If
                        '計上年月
                        If IsDBNull(.Fields("D1030").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).計上年月 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).計上年月 = .Fields("D1030").Value
                        End If
                        '請求年月
                        If IsDBNull(.Fields("D1040").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).請求年月 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).請求年月 = .Fields("D1040").Value
                        End If
                        '変更区分
                        If IsDBNull(.Fields("D1050").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).変更区分 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).変更区分 = .Fields("D1050").Value
                        End If

                        '調剤年月
                        If IsDBNull(.Fields("D1130").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).調剤年月 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).調剤年月 = .Fields("D1130").Value
                        End If

                        '調剤日
                        If IsDBNull(.Fields("D1200").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).調剤日付 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).調剤日付 = .Fields("D1200").Value
                        End If

                        '調剤日がない場合には計上日付とする
                        If D_KMEI_WK(D_KMEI_CNT).調剤日付 = "" Then
                            ' An empty 調剤日付 falls back to 計上日付 so that the 商品番号 built below has a
                            ' date part.
                            D_KMEI_WK(D_KMEI_CNT).調剤日付 = D_KMEI_WK(D_KMEI_CNT).計上日付
                        End If

                        ' For a prescription, the DM_RZPT row of this patient and prescription
                        ' gives 受付番号 as five digits: 42 becomes 00042, and a null D0065 gives
                        ' 00000. Without a DM_RZPT row, 受付番号 is not set here.
                        If D_KMEI_WK(D_KMEI_CNT).処方せん番号 <> "" Then

                            Dim intK_UKETUKE_NO As Integer
                            Dim strK_SQL2 As String
                            Dim RS_K_RZPT As Recordset

                            intK_UKETUKE_NO = 0
                            strK_SQL2 = ""
                            strK_SQL2 = strK_SQL2 & "SELECT * FROM DM_RZPT"
                            strK_SQL2 = strK_SQL2 & " WHERE D0010 =  " & D_KMEI_WK(D_KMEI_CNT).患者コード
                            strK_SQL2 = strK_SQL2 & "   AND D0020 = '" & SQL_STR(D_KMEI_WK(D_KMEI_CNT).処方せん番号) & "'"
                            RS_K_RZPT = MSTDB.Execute(strK_SQL2)
                            If RS_K_RZPT.EOF = False Then
                                If IsDBNull(RS_K_RZPT.Fields("D0065").Value) = True Then
                                    intK_UKETUKE_NO = 0

                                Else
                                    intK_UKETUKE_NO = RS_K_RZPT.Fields("D0065").Value
                                End If
                                D_KMEI_WK(D_KMEI_CNT).受付番号 = intK_UKETUKE_NO.ToString("D5")
                            End If
                            RS_K_RZPT.Close()
                        End If
                    End If

                    ' Payment lines (D0050 999) add D0270 and D1060 to 入金金額. Other lines add D0270
                    ' to 売掛金額 and a second amount to 介護金額. Each such line overwrites the tax
                    ' fields, so a merged entry keeps the last line's values.
                    If CInt(.Fields("D0050").Value) = 999 Then
                        If IsDBNull(.Fields("D0270").Value) = False Then
                            D_KMEI_WK(D_KMEI_CNT).入金金額 = D_KMEI_WK(D_KMEI_CNT).入金金額 + .Fields("D0270").Value
                        End If
                        If IsDBNull(.Fields("D1060").Value) = False Then
                            D_KMEI_WK(D_KMEI_CNT).入金金額 = D_KMEI_WK(D_KMEI_CNT).入金金額 + .Fields("D1060").Value
                        End If

                        If IsDBNull(.Fields("D1200").Value) <> True Then
                            Dim strDATE As String
                            strDATE = .Fields("D1200").Value
                        End If

                    Else
                        Dim WKD0270 As Integer = 0
                        Dim WKD1190 As Integer = 0
                        If IsDBNull(.Fields("D0110").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).税区分 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).税区分 = .Fields("D0110").Value
                        End If

                        If IsDBNull(.Fields("D0115").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).税率 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).税率 = .Fields("D0115").Value
                        End If

                        If IsDBNull(.Fields("D0250").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).内税額 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).内税額 = .Fields("D0250").Value
                        End If

                        If IsDBNull(.Fields("D0260").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).外税額 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).外税額 = .Fields("D0260").Value
                        End If

                        If IsDBNull(.Fields("D0270").Value) = False Then
                            WKD0270 = .Fields("D0270").Value
                        End If

                        ' When M_SYSF_TB(286).PARA1 equals RESECON_MD, the second amount is D1190;
                        ' otherwise it is D1140.
                        If M_SYSF_TB(286).PARA1 = RESECON_MD Then
                            If IsDBNull(.Fields("D1190").Value) = False Then
                                WKD1190 = .Fields("D1190").Value
                            End If
                        Else
                            If IsDBNull(.Fields("D1140").Value) = False Then
                                WKD1190 = .Fields("D1140").Value
                            End If
                        End If


                        ' The amount follows the sign of D0270: D0270 −500 with D1190 200 adds
                        ' −200 to 介護金額. A negative amount is left as it is.
                        If WKD0270 < 0 Then
                            If WKD1190 > 0 Then
                                WKD1190 = WKD1190 * (-1)
                            End If
                        End If
                        D_KMEI_WK(D_KMEI_CNT).売掛金額 = D_KMEI_WK(D_KMEI_CNT).売掛金額 + WKD0270
                        D_KMEI_WK(D_KMEI_CNT).介護金額 = D_KMEI_WK(D_KMEI_CNT).介護金額 + WKD1190

                    End If

                    ' 商品番号 is rebuilt on every row. A prescription shows 調剤日付-受付番号, such as
                    ' 12345678-00042. Other entries with no payments and no 商品番号 get "B" and the
                    ' three-digit 明細部門, so 3 becomes B003.
                    If D_KMEI_WK(D_KMEI_CNT).処方せん番号 <> "" Then

                        D_KMEI_WK(D_KMEI_CNT).商品番号 = D_KMEI_WK(D_KMEI_CNT).調剤日付 & "-" & D_KMEI_WK(D_KMEI_CNT).受付番号
                    Else
                        If D_KMEI_WK(D_KMEI_CNT).入金金額 = 0 Then
                            If D_KMEI_WK(D_KMEI_CNT).商品番号 = "" Then
                                D_KMEI_WK(D_KMEI_CNT).商品番号 = "B" & D_KMEI_WK(D_KMEI_CNT).明細部門.ToString("D3")
                            End If
                        End If
                    End If

                    ' When M_SYSF_TB(300).PARA3 is "1", entries with 明細部門 3 are renamed.
                    If M_SYSF_TB(300).PARA3 = "1" Then
                        If D_KMEI_WK(D_KMEI_CNT).明細部門 = 3 Then
                            D_KMEI_WK(D_KMEI_CNT).明細名称 = "調剤負担金"
                        End If
                    End If

                    ' For 変更区分 "1", an entry whose 計上年月 equals strSIMEYM shows "→" with its 請求年月,
                    ' and any other shows "←" with its 計上年月, both as ABCD/EF/GH. 変更区分 "9" shows
                    ' "削除".
                    D_KMEI_WK(D_KMEI_CNT).変更区分２ = ""
                    If D_KMEI_WK(D_KMEI_CNT).変更区分 = "1" Then
                        If D_KMEI_WK(D_KMEI_CNT).計上年月 = strSIMEYM Then
                            D_KMEI_WK(D_KMEI_CNT).変更区分２ = "→" & Mid(D_KMEI_WK(D_KMEI_CNT).請求年月, 1, 4) & "/" & Mid(D_KMEI_WK(D_KMEI_CNT).請求年月, 5, 2) & "/" & Mid(D_KMEI_WK(D_KMEI_CNT).請求年月, 7, 2)
                        Else
                            D_KMEI_WK(D_KMEI_CNT).変更区分２ = "←" & Mid(D_KMEI_WK(D_KMEI_CNT).計上年月, 1, 4) & "/" & Mid(D_KMEI_WK(D_KMEI_CNT).計上年月, 5, 2) & "/" & Mid(D_KMEI_WK(D_KMEI_CNT).計上年月, 7, 2)
                        End If
                    ElseIf D_KMEI_WK(D_KMEI_CNT).変更区分 = "9" Then
                        D_KMEI_WK(D_KMEI_CNT).変更区分２ = "削除"
                    End If

                    ' The key is 計上日付, one register digit, a four-digit receipt number, "-", and
                    ' the three-digit entry index. For example, 計上日付 12345678, レジ番号 12, レシート番号 34
                    ' and index 5 give 1234567820034-005. Prescriptions put 00000 in the middle,
                    ' so on equal 計上日付 they sort before entries whose middle part is larger.
                    If D_KMEI_WK(D_KMEI_CNT).処方せん番号 = "" Then
                        SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT) = D_KMEI_WK(D_KMEI_CNT).計上日付 & Right(D_KMEI_WK(D_KMEI_CNT).レジ番号.ToString, 1) & D_KMEI_WK(D_KMEI_CNT).レシート番号.ToString("D4") & "-" & D_KMEI_CNT.ToString("D3")
                    Else
                        SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT) = D_KMEI_WK(D_KMEI_CNT).計上日付 & "00000-" & D_KMEI_CNT.ToString("D3")
                    End If
                    TraceOut(SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT), 0)

                    ' Both counters advance here, also after a merge; this is how D_KMEI_CNT
                    ' returns to the next free index.
                    D_KMEI_CNT = D_KMEI_CNT + 1
                    work = work + 1
                    .MoveNext()
                Loop

                '請求書入金額
                strSQL = ""
                ' Each D_KAIG row becomes its own entry, with 計上日付 from D0050, receipt from D0040,
                ' name from D0070, 売掛金額 from D0080 and 入金金額 from D0090. 介護金額 equals 売掛金額 only when
                ' D0060 is "1". intSISETSU is used as given, with no mapping of 0 to 1.
                strSQL = strSQL & "SELECT * FROM D_KAIG"
                strSQL = strSQL & " WHERE D0010 = '" & SQL_STR(strSIMEYM) & "'"
                strSQL = strSQL & "   AND D0020 =  " & intSISETSU
                ' Care-insurance lines for the period. As in the main query, intKANJYA = 0 is
                ' taken as every patient here.
                If intKANJYA <> 0 Then
                    strSQL = strSQL & "   AND D0030 =  " & intKANJYA
                End If

                RS_D_KAIG = MSTDB.Execute(strSQL)

                With RS_D_KAIG

                    Do While Not .EOF

                        ReDim Preserve D_KMEI_WK(D_KMEI_CNT)
                        ReDim Preserve SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT)
                        Dim strK_DENPYOU_KBN As String

                        If IsDBNull(.Fields("D0060").Value) = True Then
                            strK_DENPYOU_KBN = ""
                        Else
                            strK_DENPYOU_KBN = .Fields("D0060").Value
                        End If

                        If IsDBNull(.Fields("D0050").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).計上日付 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).計上日付 = .Fields("D0050").Value
                        End If
                        D_KMEI_WK(D_KMEI_CNT).レジ番号 = 1

                        If IsDBNull(.Fields("D0040").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).レシート番号 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).レシート番号 = CInt(CStr(.Fields("D0040").Value))
                        End If
                        D_KMEI_WK(D_KMEI_CNT).明細番号 = 1
                        D_KMEI_WK(D_KMEI_CNT).明細部門 = 0
                        D_KMEI_WK(D_KMEI_CNT).商品番号 = ""

                        If IsDBNull(.Fields("D0070").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).明細名称 = ""
                        Else
                            D_KMEI_WK(D_KMEI_CNT).明細名称 = .Fields("D0070").Value
                        End If

                        '処方せん番号
                        D_KMEI_WK(D_KMEI_CNT).処方せん番号 = ""
                        '売上金額
                        If IsDBNull(.Fields("D0080").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).売掛金額 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).売掛金額 = CInt(CStr(.Fields("D0080").Value))
                        End If

                        If strK_DENPYOU_KBN = "1" Then
                            D_KMEI_WK(D_KMEI_CNT).介護金額 = D_KMEI_WK(D_KMEI_CNT).売掛金額
                        Else
                            D_KMEI_WK(D_KMEI_CNT).介護金額 = 0
                        End If

                        If IsDBNull(.Fields("D0090").Value) = True Then
                            D_KMEI_WK(D_KMEI_CNT).入金金額 = 0
                        Else
                            D_KMEI_WK(D_KMEI_CNT).入金金額 = CInt(CStr(.Fields("D0090").Value))
                        End If

                        ' A レジ番号 of 1000 puts 0 and a レジ番号 of 2000 puts 9 in the register
                        ' position; any other value puts its last digit there. The rest of the key
                        ' is built as for D_UMEI entries.
                        If D_KMEI_WK(D_KMEI_CNT).レジ番号 = 1000 Then
                            SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT) = D_KMEI_WK(D_KMEI_CNT).計上日付 & "0" & D_KMEI_WK(D_KMEI_CNT).レシート番号.ToString("D4") & "-" & D_KMEI_CNT.ToString("D3")
                        Else
                            If D_KMEI_WK(D_KMEI_CNT).レジ番号 = 2000 Then
                                SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT) = D_KMEI_WK(D_KMEI_CNT).計上日付 & "9" & D_KMEI_WK(D_KMEI_CNT).レシート番号.ToString("D4") & "-" & D_KMEI_CNT.ToString("D3")
                            Else
                                SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT) = D_KMEI_WK(D_KMEI_CNT).計上日付 & Right(D_KMEI_WK(D_KMEI_CNT).レジ番号.ToString, 1) & D_KMEI_WK(D_KMEI_CNT).レシート番号.ToString("D4") & "-" & D_KMEI_CNT.ToString("D3")
                            End If
                        End If
                        ' 調剤日付 is copied from 計上日付 because no dispensing date is read for these
                        ' lines.
                        D_KMEI_WK(D_KMEI_CNT).調剤日付 = D_KMEI_WK(D_KMEI_CNT).計上日付
                        TraceOut(SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT), 0)

                        D_KMEI_CNT = D_KMEI_CNT + 1

                        .MoveNext()
                    Loop
                    .Close()

                End With

                '前受を出力する
                If KAKE_SSET.D0120 = "1" Then

                    ' The D0120 flag and the facility come from the global KAKE_SSET rather than
                    ' intSISETSU, and the period is matched on D_URIF.D1040 whatever SYS_KAKE_DISP
                    ' is. An error is caught and dropped: entries added before it stay, and the
                    ' function goes on to the sort.
                    Try

                        strSQL = ""
                        strSQL = strSQL & "SELECT * FROM D_URIF"
                        strSQL = strSQL & " WHERE D1010 =  " & KAKE_SSET.D0010
                        strSQL = strSQL & "   AND D1040 = '" & SQL_STR(strSIMEYM) & "'"
                        strSQL = strSQL & "   AND D0060 = '3'"
                        strSQL = strSQL & "   AND D0080 = '0'"
                        strSQL = strSQL & "   AND D0085 = '0'"
                        strSQL = strSQL & "   AND D0090 =  0"

                        RS_D_URIF = MSTDB.Execute(strSQL)

                        With RS_D_URIF
                            Do While Not .EOF

                                ReDim Preserve D_KMEI_WK(D_KMEI_CNT)
                                ReDim Preserve SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT)

                                If IsDBNull(.Fields("D0060").Value) = False Then
                                    Dim strD0060 As String

                                    strD0060 = .Fields("D0060").Value

                                End If

                                If IsDBNull(.Fields("D0010").Value) = True Then
                                    D_KMEI_WK(D_KMEI_CNT).計上日付 = ""
                                Else
                                    D_KMEI_WK(D_KMEI_CNT).計上日付 = .Fields("D0010").Value
                                End If

                                If IsDBNull(.Fields("D0020").Value) = True Then
                                    D_KMEI_WK(D_KMEI_CNT).レジ番号 = 0
                                Else
                                    D_KMEI_WK(D_KMEI_CNT).レジ番号 = .Fields("D0020").Value
                                End If

                                If IsDBNull(.Fields("D0030").Value) = True Then
                                    D_KMEI_WK(D_KMEI_CNT).レシート番号 = 0
                                Else
                                    D_KMEI_WK(D_KMEI_CNT).レシート番号 = .Fields("D0030").Value
                                End If

                                ' Each D_URIF row becomes a "売掛入金" entry whose only amount is
                                ' D0440 in 入金金額. No patient filter is applied to these rows.
                                D_KMEI_WK(D_KMEI_CNT).明細番号 = 1
                                D_KMEI_WK(D_KMEI_CNT).明細部門 = 0
                                D_KMEI_WK(D_KMEI_CNT).商品番号 = ""
                                D_KMEI_WK(D_KMEI_CNT).明細名称 = "売掛入金"

                                '処方せん番号
                                D_KMEI_WK(D_KMEI_CNT).処方せん番号 = ""
                                '売上金額
                                D_KMEI_WK(D_KMEI_CNT).売掛金額 = 0
                                D_KMEI_WK(D_KMEI_CNT).介護金額 = 0
                                '入金金額
                                If IsDBNull(.Fields("D0440").Value) = True Then
                                    D_KMEI_WK(D_KMEI_CNT).入金金額 = 0
                                Else
                                    D_KMEI_WK(D_KMEI_CNT).入金金額 = CStr(.Fields("D0440").Value)
                                End If

                                SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT) = D_KMEI_WK(D_KMEI_CNT).計上日付 & Right(D_KMEI_WK(D_KMEI_CNT).レジ番号.ToString, 1) & D_KMEI_WK(D_KMEI_CNT).レシート番号.ToString("D4") & "-" & D_KMEI_CNT.ToString("D3")
                                D_KMEI_WK(D_KMEI_CNT).調剤日付 = D_KMEI_WK(D_KMEI_CNT).計上日付
                                TraceOut(SEIKYU_MEISAI_SORTKEY(D_KMEI_CNT), 0)

                                D_KMEI_CNT = D_KMEI_CNT + 1

                                .MoveNext()
                            Loop
                            .Close()
                        End With

                    Catch ex As Exception

                    End Try

                End If

                '明細ソート
                If D_KMEI_CNT > 0 Then

                    ' D_KMEI_TB gets D_KMEI_CNT + 1 slots, and only the first D_KMEI_CNT are
                    ' filled below.
                    ReDim Preserve D_KMEI_TB(D_KMEI_CNT)

                    ' Only the keys are sorted, compared as strings by the default comparer. Each
                    ' stage resized SEIKYU_MEISAI_SORTKEY to the entry count, so it holds exactly
                    ' D_KMEI_CNT keys whose suffixes map back into D_KMEI_WK.
                    Array.Sort(SEIKYU_MEISAI_SORTKEY)
                    Dim intNo As Integer
                    For i = 0 To D_KMEI_CNT - 1
                        ' The characters after the last "-" of each key are the index of its
                        ' D_KMEI_WK entry, so this maps every sorted key back to its entry.
                        intNo = CInt(SEIKYU_MEISAI_SORTKEY(i).Substring(SEIKYU_MEISAI_SORTKEY(i).LastIndexOf("-") + 1))
                        D_KMEI_TB(i) = D_KMEI_WK(intNo)
                    Next

                End If

                ' This closes RS_D_KMEI, which stayed open while the D_KAIG and D_URIF queries
                ' ran.
                .Close()
            End With

            D_UMEI_KAKE_MEISAI = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UMEI_KAKE_MEISAI", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  売掛請求書入金明細

    Function D_UMEI_KAKE_NYUKIN_MEISAI(ByVal strSIMEYM As String, ByVal intSISETSU As Integer, ByVal intKANJYA As Integer) As Boolean

        ' Lists the D_UMEI lines of facility intSISETSU, and of patient intKANJYA when it is above
        ' 0, whose D_URIF row has D1040 equal to strSIMEYM, D0080 '0' and D0090 0. It fills
        ' D_KMEI_TB and D_KMEI_CNT, the same shared array and count that D_UMEI_KAKE_MEISAI fills,
        ' so whichever call runs later replaces the other's results. No ORDER BY is given, so rows
        ' come in the order the database returns them.
        D_UMEI_KAKE_NYUKIN_MEISAI = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D_UMEI.D0150"
            strSQL = strSQL & ", D_UMEI.D0220"
            strSQL = strSQL & ", D_UMEI.D1000"
            strSQL = strSQL & ", D_UMEI.D1020"
            strSQL = strSQL & ", D_UMEI.D1030"
            strSQL = strSQL & ", D_UMEI.D1050"
            strSQL = strSQL & ", D_UMEI.D1060"
            strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
            strSQL = strSQL & " WHERE D_UMEI.D1010 = " & intSISETSU
            If intKANJYA > 0 Then
                strSQL = strSQL & "   AND D_UMEI.D1020 = " & intKANJYA
            End If
            strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
            strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            strSQL = strSQL & "   AND D_URIF.D1040 = '" & SQL_STR(strSIMEYM) & "'"

            RS_D_KMEI = MSTDB.Execute(strSQL)

            With RS_D_KMEI

                D_KMEI_CNT = 0
                Do While Not .EOF

                    ' Each line becomes one entry with no merging. 商品番号 holds D1000, 売掛金額 is D0150
                    ' minus D0220 (1000 and 300 give 700), and 入金金額 is D1060.
                    ReDim Preserve D_KMEI_TB(D_KMEI_CNT)
                    If IsDBNull(.Fields("D1000").Value) = True Then
                        D_KMEI_TB(D_KMEI_CNT).商品番号 = ""
                    Else
                        D_KMEI_TB(D_KMEI_CNT).商品番号 = CStr(.Fields("D1000").Value)
                    End If

                    If IsDBNull(.Fields("D1020").Value) = True Then
                        D_KMEI_TB(D_KMEI_CNT).患者コード = 0
                    Else
                        D_KMEI_TB(D_KMEI_CNT).患者コード = CInt(CStr(.Fields("D1020").Value))
                    End If
                    Dim WK_入 As Integer = 0
                    Dim WK_出 As Integer = 0
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        WK_入 = 0
                    Else
                        WK_入 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0220").Value) = True Then
                        WK_出 = 0
                    Else
                        WK_出 = .Fields("D0220").Value
                    End If

                    D_KMEI_TB(D_KMEI_CNT).売掛金額 = WK_入 - WK_出

                    If IsDBNull(.Fields("D1060").Value) = True Then
                        D_KMEI_TB(D_KMEI_CNT).入金金額 = 0
                    Else
                        D_KMEI_TB(D_KMEI_CNT).入金金額 = .Fields("D1060").Value
                    End If

                    D_KMEI_CNT = D_KMEI_CNT + 1
                    .MoveNext()

                Loop
                .Close()
            End With

            D_UMEI_KAKE_NYUKIN_MEISAI = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_UMEI_KAKE_NYUKIN_MEISAI", ex.Message)   'ｴﾗｰﾒｯｾｰｼﾞ表示
        End Try

    End Function

    '***  SQL文字列リテラル用に単一引用符を二重化
    Private Function SQL_STR(ByVal strVALUE As String) As String
        ' Doubles each single quote so that a value placed between quotes stays one SQL literal:
        ' a'b becomes a''b. The string values of this module's queries pass through it, while
        ' Integer values are appended directly because they cannot contain quotes.
        Return Replace(strVALUE, "'", "''")
    End Function

End Module
