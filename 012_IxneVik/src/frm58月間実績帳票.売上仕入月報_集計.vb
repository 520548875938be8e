' Collects per-department sales and purchase totals for a date range and for the same range one
' year earlier, together with budget and stock figures from M_YSAN, into shared report state
' instead of returning them. The method first lays out the printed columns in PRT_RETSU, then runs
' one joined query over M_BUMN and fills PRT_URISHI row by row, adding each department's D_BZAI
' amount into intOTCZAI as it goes. Three M_YSAN queries follow: sums over the SYS_PRINT_SDATE to
' SYS_PRINT_EDATE months, the end month's D0120/D0130, and the month before the start month into
' Z0120/Z0130. The row loop must finish before intOTCZAI is allowed to replace M_YSAN.D0130, and
' OLDKEY is cleared after both the normal and the error path.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' iSDay and iEDay are read as eight-character day strings compared as text against D0010 and
    ''' D0130, with an empty iEDay meaning one day only; the M_YSAN months and the D_BZAI month come
    ''' from SYS_PRINT_SDATE and SYS_PRINT_EDATE instead, so those globals must be set before the
    ''' call.
    ''' </summary>
    Public Function 売上仕入月報_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer

        ' Last year's bounds are made by taking one off the first four characters, e.g. "20240315"
        ' becomes "20230315". The result is a plain string, not a checked date, so "20240229"
        ' gives "20230229", which still works as a bound in a string comparison. An empty end day
        ' (a single day) stays empty.
        Dim strSDay As String = CInt(Mid(iSDay, 1, 4)) - 1 & Mid(iSDay, 5)
        Dim strEDay As String = If(iEDay.Length = 0, "", CInt(Mid(iEDay, 1, 4)) - 1 & Mid(iEDay, 5))
        Dim i As Integer

        売上仕入月報_集計 = 0
        ' Entries are filled in order from index 0 and i is bumped after each one, so the position
        ' of a line is its column index; inserting a column shifts every later entry.
        i = 0
        ' This first entry, unlike all the others, has RHABA 0 and an empty RTEST.
        PRT_RETSU(i).RNAME = "部門グループ" : PRT_RETSU(i).RHABA = 0 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = ""
        i = i + 1
        PRT_RETSU(i).RNAME = "部門" : PRT_RETSU(i).RHABA = 30 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "9999"
        i = i + 1
        PRT_RETSU(i).RNAME = "部門名" : PRT_RETSU(i).RHABA = 120 : PRT_RETSU(i).RALGN = "L" : PRT_RETSU(i).RTEST = "漢漢漢漢漢漢漢漢漢漢"
        i = i + 1
        PRT_RETSU(i).RNAME = "売上実績" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "前年売上" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "前年比" : PRT_RETSU(i).RHABA = 35 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "999.9"
        i = i + 1
        PRT_RETSU(i).RNAME = "売上予算" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "達成率" : PRT_RETSU(i).RHABA = 35 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "999.9"
        i = i + 1
        PRT_RETSU(i).RNAME = "仕入実績" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "前年仕入" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "前年比" : PRT_RETSU(i).RHABA = 35 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "999.9"
        i = i + 1
        PRT_RETSU(i).RNAME = "仕入予算" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "達成率" : PRT_RETSU(i).RHABA = 35 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "999.9"
        i = i + 1
        PRT_RETSU(i).RNAME = "在庫金額" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "達成率" : PRT_RETSU(i).RHABA = 35 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "999.9"
        i = i + 1
        PRT_RETSU(i).RNAME = "売上原価" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "粗利益額" : PRT_RETSU(i).RHABA = 60 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "99999999"
        i = i + 1
        PRT_RETSU(i).RNAME = "達成率" : PRT_RETSU(i).RHABA = 35 : PRT_RETSU(i).RALGN = "R" : PRT_RETSU(i).RTEST = "999.9"

        i = i + 1
        ' Indices 0 to 16 are set and i is advanced once more after the last, so the count stored
        ' here is 17.
        PRT_RETSU_CNT = i

        Try

            ' intOTCZAI is summed inside the row loop and tested later, so it has to start from
            ' zero on every call.
            intOTCZAI = 0  '2000/1/25追加
            PRTTermData = Nothing
            ' Leaves PRTBumonData with a single element at index 0.
            ReDim PRTBumonData(0)

            Dim strU_SELECT As String : Dim strU_SELECTALL As String
            Dim strS_SELECT As String : Dim strS_SELECTALL As String
            ' The sales subquery joins D_UMEI lines to D_URIF headers on three key columns, keeps
            ' only H.D0080 = '0', H.D0090 = 0 and M.D0050 other than 999, and sums M.D0240 per
            ' M.D0050.
            strU_SELECT = ""
            strU_SELECT = strU_SELECT & "SELECT"
            strU_SELECT = strU_SELECT & " M.D0050      As U0010"
            strU_SELECT = strU_SELECT & ",SUM(M.D0240) As U0020"
            strU_SELECT = strU_SELECT & " FROM D_UMEI M INNER JOIN D_URIF H "
            strU_SELECT = strU_SELECT & "   On (H.D0010 = M.D0010 And H.D0020 = M.D0020 And H.D0030 = M.D0030)"
            strU_SELECT = strU_SELECT & " WHERE H.D0080 = '0'"
            strU_SELECT = strU_SELECT & "   AND H.D0090 =  0"
            strU_SELECT = strU_SELECT & "   And M.D0050 <> 999"
            ' Copied before any date condition so the last-year query shares the same joins and
            ' filters and differs only in its day bounds.
            strU_SELECTALL = strU_SELECT
            ' An empty end day gives an equality test on the one day; otherwise both bounds are
            ' inclusive. Replace doubles any single quote so the value stays inside its SQL
            ' literal.
            If iEDay.Length = 0 Then
                strU_SELECT = strU_SELECT & " And M.D0010 =  '" & Replace(iSDay, "'", "''") & "'"
            Else
                strU_SELECT = strU_SELECT & " And M.D0010 >= '" & Replace(iSDay, "'", "''") & "'"
                strU_SELECT = strU_SELECT & " And M.D0010 <= '" & Replace(iEDay, "'", "''") & "'"
            End If
            strU_SELECT = strU_SELECT & " GROUP BY M.D0050"
            ' Tests strEDay, which is empty exactly when iEDay is, so both queries take the same
            ' branch.
            If strEDay.Length = 0 Then
                strU_SELECTALL = strU_SELECTALL & " And M.D0010 =  '" & Replace(strSDay, "'", "''") & "'"
            Else
                strU_SELECTALL = strU_SELECTALL & " And M.D0010 >= '" & Replace(strSDay, "'", "''") & "'"
                strU_SELECTALL = strU_SELECTALL & " And M.D0010 <= '" & Replace(strEDay, "'", "''") & "'"
            End If
            strU_SELECTALL = strU_SELECTALL & " GROUP BY M.D0050"
            ' The purchase subquery sums D_SIRE.D0070 per D0060, with D0130 as the day column; it
            ' has no WHERE of its own, so each branch below begins one.
            strS_SELECT = ""
            strS_SELECT = strS_SELECT & "SELECT"
            strS_SELECT = strS_SELECT & " D0060      As S0010"
            strS_SELECT = strS_SELECT & ",SUM(D0070) As S0020"
            strS_SELECT = strS_SELECT & " FROM D_SIRE"
            strS_SELECTALL = strS_SELECT
            If iEDay.Length = 0 Then
                strS_SELECT = strS_SELECT & " WHERE D0130 =  '" & Replace(iSDay, "'", "''") & "'"
            Else
                strS_SELECT = strS_SELECT & " WHERE D0130 >= '" & Replace(iSDay, "'", "''") & "'"
                strS_SELECT = strS_SELECT & "   AND D0130 <= '" & Replace(iEDay, "'", "''") & "'"
            End If
            strS_SELECT = strS_SELECT & " GROUP BY D0060"
            If strEDay.Length = 0 Then
                strS_SELECTALL = strS_SELECTALL & " WHERE D0130 =  '" & Replace(strSDay, "'", "''") & "'"
            Else
                strS_SELECTALL = strS_SELECTALL & " WHERE D0130 >= '" & Replace(strSDay, "'", "''") & "'"
                strS_SELECTALL = strS_SELECTALL & "   AND D0130 <= '" & Replace(strEDay, "'", "''") & "'"
            End If
            strS_SELECTALL = strS_SELECTALL & " GROUP BY D0060"

            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " A.D0010 AS S0010"
            strSQL = strSQL & ",A.D0020 AS S0020"
            strSQL = strSQL & ",A.D0030 AS S0030"
            strSQL = strSQL & ",A.D0040 AS S0040"
            strSQL = strSQL & ",B.U0020 AS S0050"
            strSQL = strSQL & ",C.S0020 AS S0060"
            strSQL = strSQL & ",D.U0020 AS S0070"
            strSQL = strSQL & ",E.S0020 AS S0080"
            ' Left joins keep every M_BUMN row even when a subquery has no matching row, leaving
            ' NULL in that column, which the loop turns into 0.
            strSQL = strSQL & " FROM(((M_BUMN A LEFT JOIN (" & strU_SELECT & ") B On A.D0010 = B.U0010)"
            strSQL = strSQL & "                 LEFT JOIN (" & strS_SELECT & ") C On A.D0010 = C.S0010)"
            strSQL = strSQL & "                 LEFT JOIN (" & strU_SELECTALL & ") D On A.D0010 = D.U0010)"
            strSQL = strSQL & "                 LEFT JOIN (" & strS_SELECTALL & ") E On A.D0010 = E.S0010"
            ' Rows with D0020 equal to 0 are dropped, and ordering by D0020 first brings rows with
            ' the same D0020 together.
            strSQL = strSQL & " WHERE A.D0020 <> 0"
            strSQL = strSQL & " ORDER BY A.D0020, A.D0010"

            Dim rs As ADODB.Recordset
            rs = MSTDB.Execute(strSQL)

            ' i is reused here as the row index; the column count was already saved in
            ' PRT_RETSU_CNT.
            i = 0
            While rs.EOF = False

                ' Grows the array by one per row while keeping earlier rows; with no rows it is
                ' never resized here and PRT_PRTDATA_CNT becomes 0.
                ReDim Preserve PRT_URISHI(i)
                If IsDBNull(rs.Fields("S0010").Value) Then
                    PRT_URISHI(i).BUMN = 0
                Else
                    PRT_URISHI(i).BUMN = CInt(rs.Fields("S0010").Value)
                End If
                If IsDBNull(rs.Fields("S0020").Value) Then
                    PRT_URISHI(i).BGRP = 0
                Else
                    PRT_URISHI(i).BGRP = CInt(rs.Fields("S0020").Value)
                End If
                If IsDBNull(rs.Fields("S0030").Value) Then
                    PRT_URISHI(i).BNAM = ""
                Else
                    PRT_URISHI(i).BNAM = CStr(rs.Fields("S0030").Value)
                End If
                ' Fields are read by alias, not by position: S0050 is the current sales sum into
                ' URI1, S0070 last year's into URI2, S0060 and S0080 the purchase sums into SHI1
                ' and SHI2. CInt raises an overflow for a sum beyond the Integer range, which ends
                ' in the Catch.
                If IsDBNull(rs.Fields("S0050").Value) Then
                    PRT_URISHI(i).URI1 = 0
                Else
                    PRT_URISHI(i).URI1 = CInt(rs.Fields("S0050").Value)
                End If
                If IsDBNull(rs.Fields("S0070").Value) Then
                    PRT_URISHI(i).URI2 = 0
                Else
                    PRT_URISHI(i).URI2 = CInt(rs.Fields("S0070").Value)
                End If
                If IsDBNull(rs.Fields("S0060").Value) Then
                    PRT_URISHI(i).SHI1 = 0
                Else
                    PRT_URISHI(i).SHI1 = CInt(rs.Fields("S0060").Value)
                End If
                If IsDBNull(rs.Fields("S0080").Value) Then
                    PRT_URISHI(i).SHI2 = 0
                Else
                    PRT_URISHI(i).SHI2 = CInt(rs.Fields("S0080").Value)
                End If
                ' The month key is the first six characters of SYS_PRINT_EDATE, so "20240315"
                ' gives "202403" for every department regardless of iSDay; after a True result the
                ' amount is read from D_BZAI.D0030.
                If D_BZAI_GET(Mid(SYS_PRINT_EDATE, 1, 6), PRT_URISHI(i).BUMN) Then
                    PRT_URISHI(i).ZAI1 = D_BZAI.D0030
                    intOTCZAI = intOTCZAI + D_BZAI.D0030
                Else
                    PRT_URISHI(i).ZAI1 = 0
                End If

                i = i + 1
                rs.MoveNext()
            End While

            ' i is now the number of rows written, counting from index 0.
            PRT_PRTDATA_CNT = i
            rs.Close()
            rs = Nothing

            '年度売上仕入集計
            strSQL = ""
            ' M_YSAN is summed per D0030 month, and the HAVING clause limits the groups to the
            ' "yyyy/MM" months between the print start and end.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " SUM(D0040) As T0040"
            strSQL = strSQL & ",SUM(D0050) As T0050"
            strSQL = strSQL & ",Sum(D0060) As T0060"
            strSQL = strSQL & ",Sum(D0070) As T0070"
            strSQL = strSQL & ",Sum(D0080) As T0080"
            strSQL = strSQL & ",Sum(D0090) As T0090"
            strSQL = strSQL & ",Sum(D0100) As T0100"
            strSQL = strSQL & ",Sum(D0110) As T0110"
            strSQL = strSQL & ",Sum(D0120) As T0120"
            strSQL = strSQL & ",Sum(D0130) As T0130"
            strSQL = strSQL & "  From M_YSAN"
            strSQL = strSQL & " GROUP BY D0030"
            ' For "20240315" this yields "2024/03", the text form the D0030 comparisons use.
            Dim strSDate As String = Mid(SYS_PRINT_SDATE, 1, 4) & "/" & Mid(SYS_PRINT_SDATE, 5, 2)
            Dim strEDate As String = Mid(SYS_PRINT_EDATE, 1, 4) & "/" & Mid(SYS_PRINT_EDATE, 5, 2)
            If strSDate = strEDate Then
                strSQL = strSQL & " HAVING(D0030 = '" & Replace(strSDate, "'", "''") & "')"
            Else
                strSQL = strSQL & " HAVING(D0030 >= '" & Replace(strSDate, "'", "''") & "' AND D0030 <= '" & Replace(strEDate, "'", "''") & "')"
            End If

            RS_M_YSAN = MSTDB.Execute(strSQL)
            ' The recordset is read at its current row without MoveNext, and T0120/T0130 are not
            ' stored here; D0120 and D0130 come from the next query. When nothing is returned the
            ' M_YSAN fields keep whatever values they already held.
            If RS_M_YSAN.EOF = False Then
                If IsDBNull(RS_M_YSAN.Fields("T0040").Value) Then
                    M_YSAN.D0040 = 0
                Else
                    M_YSAN.D0040 = CInt(RS_M_YSAN.Fields("T0040").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0050").Value) Then
                    M_YSAN.D0050 = 0
                Else
                    M_YSAN.D0050 = CInt(RS_M_YSAN.Fields("T0050").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0060").Value) Then
                    M_YSAN.D0060 = 0
                Else
                    M_YSAN.D0060 = CInt(RS_M_YSAN.Fields("T0060").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0070").Value) Then
                    M_YSAN.D0070 = 0
                Else
                    M_YSAN.D0070 = CInt(RS_M_YSAN.Fields("T0070").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0080").Value) Then
                    M_YSAN.D0080 = 0
                Else
                    M_YSAN.D0080 = CInt(RS_M_YSAN.Fields("T0080").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0090").Value) Then
                    M_YSAN.D0090 = 0
                Else
                    M_YSAN.D0090 = CInt(RS_M_YSAN.Fields("T0090").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0100").Value) Then
                    M_YSAN.D0100 = 0
                Else
                    M_YSAN.D0100 = CInt(RS_M_YSAN.Fields("T0100").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0110").Value) Then
                    M_YSAN.D0110 = 0
                Else
                    M_YSAN.D0110 = CInt(RS_M_YSAN.Fields("T0110").Value)
                End If
            End If

            'この月の在庫金額は、D_BZAIより 2000/1/25追加
            strSQL = ""
            ' Sums D0120 and D0130 for the end month alone, using strEDate built above.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " Sum(D0120) As T0120"
            strSQL = strSQL & ",Sum(D0130) As T0130"
            strSQL = strSQL & "  From M_YSAN"
            strSQL = strSQL & " GROUP BY D0030"
            strSQL = strSQL & " HAVING(D0030 = '" & Replace(strEDate, "'", "''") & "')"

            RS_M_YSAN = MSTDB.Execute(strSQL)
            If RS_M_YSAN.EOF = False Then
                If IsDBNull(RS_M_YSAN.Fields("T0120").Value) Then
                    M_YSAN.D0120 = 0
                Else
                    M_YSAN.D0120 = CInt(RS_M_YSAN.Fields("T0120").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0130").Value) Then
                    M_YSAN.D0130 = 0
                Else
                    M_YSAN.D0130 = CInt(RS_M_YSAN.Fields("T0130").Value)
                End If
            End If

            'D_BZAIから取得できる金額があればそちらを優先 2022/07/29追加
            If intOTCZAI > 0 Then
                ' A positive D_BZAI total from the row loop replaces the M_YSAN figure; when it is
                ' 0, for instance because no department had a D_BZAI row, the M_YSAN value stays.
                M_YSAN.D0130 = intOTCZAI
            End If

            strSQL = ""
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & " Sum(D0120) As T0120"
            strSQL = strSQL & ",Sum(D0130) As T0130"
            strSQL = strSQL & "  From M_YSAN"
            ' strEDate is reused for the month before the print start, e.g. "20240115" gives
            ' "2023/12", and "20240331" becomes 2024/02/29 after DateAdd and so "2024/02".
            strEDate = DateAdd("m", -1, CDate(Mid(SYS_PRINT_SDATE, 1, 4) & "/" & Mid(SYS_PRINT_SDATE, 5, 2) & "/" & Mid(SYS_PRINT_SDATE, 7, 2))).ToString("yyyy/MM")
            strSQL = strSQL & " GROUP BY D0030"
            strSQL = strSQL & " HAVING(D0030 = '" & Replace(strEDate, "'", "''") & "')"

            ' Results go to Z0120 and Z0130, apart from the D0120/D0130 read for the end month.
            RS_M_YSAN = MSTDB.Execute(strSQL)
            If RS_M_YSAN.EOF = False Then
                If IsDBNull(RS_M_YSAN.Fields("T0120").Value) Then
                    M_YSAN.Z0120 = 0
                Else
                    M_YSAN.Z0120 = CInt(RS_M_YSAN.Fields("T0120").Value)
                End If
                If IsDBNull(RS_M_YSAN.Fields("T0130").Value) Then
                    M_YSAN.Z0130 = 0
                Else
                    M_YSAN.Z0130 = CInt(RS_M_YSAN.Fields("T0130").Value)
                End If
            End If

            売上仕入月報_集計 = -1

        Catch ex As Exception
            ' Any failure in a query, a CInt conversion or the date parsing lands here; fields
            ' filled before the failure keep their values.
            ERROR_MESSAGE("mod21SOKET_SEISAN", "TENKEN_REPORT_SYUKEI_BUMON", ex.Message)
        End Try

        ' Runs after both the Try and the Catch path, so OLDKEY is cleared whichever way the Try
        ' ends.
        OLDKEY = 0
        売上仕入月報_集計 = 0

    End Function
End Class
