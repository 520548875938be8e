' Reads sales-detail rows from D_UMEI, alone or joined with D_URIF, through the shared connection
' MSTDB, and copies the results into module-level arrays, counters and totals that other code
' reads afterwards. Each function builds its SQL by concatenating strings, doubling single quotes
' in text arguments, runs it with MSTDB.Execute, and walks the ADODB recordset to its end before
' closing it. Three of the functions catch any exception, pass its message to ERROR_MESSAGE and
' return False. D_UMEI_ZERO_CHECK has no handler, so its errors reach the caller. Arrays grow by
' one element per row with ReDim Preserve, and the matching count variable, not the array bound,
' tells how many entries are current.
Option Strict Off
Option Explicit On

Partial Module mod72MPOSDAT

    '===============================================================================
    '   関数名  : D_UMEI_KAKE_SYUKEI
    '   機能    : 売上明細（日付順）の掛売を集計しレコード取得
    '   備考    : CALLする前に形式をセットしておくこと
    '   返り値  : TRUE - 取得成功
    '           : FALSE- 取得失敗
    '===============================================================================
    Public Function D_UMEI_KAKE_SYUKEI() As Boolean

        ' Set to False first so that an exception caught below leaves the result as failure.
        D_UMEI_KAKE_SYUKEI = False

        Try

            Dim strSQL As String

            ' GROUP BY gives one row per distinct D1030 value. The HAVING test drops empty strings
            ' and also NULLs, because a NULL comparison is never true, so Work below never
            ' receives DBNull.
            strSQL = "SELECT D1030 FROM D_UMEI" & " GROUP BY D1030 HAVING D1030 <> '' ORDER BY D1030 DESC"
            RS_D_UMEI = MSTDB.Execute(strSQL)

            ' The count is reset before the loop. With no rows the array keeps whatever it held
            ' from an earlier call, so callers must rely on SYS_KAKE_SIME_CNT alone.
            SYS_KAKE_SIME_CNT = 0
            With RS_D_UMEI
                Do Until .EOF

                    ' The array is grown to index SYS_KAKE_SIME_CNT, so after n rows it has n
                    ' elements, indexed 0 to n-1.
                    ReDim Preserve SYS_KAKE_SIME(SYS_KAKE_SIME_CNT)

                    Dim Work As String
                    Work = .Fields("D1030").Value
                    ' Only the first six characters are used. For example, a value starting 123456
                    ' becomes 1234年56月. A value shorter than six characters gives a shorter label,
                    ' because Mid returns only what exists.
                    SYS_KAKE_SIME(SYS_KAKE_SIME_CNT) = Mid(Work, 1, 4) & "年" & Mid(Work, 5, 2) & "月"

                    SYS_KAKE_SIME_CNT = SYS_KAKE_SIME_CNT + 1

                    .MoveNext()

                Loop
                .Close()
            End With

            ' Reached only after the recordset has been closed. An exception part-way through
            ' leaves the count at the number of rows already stored.
            D_UMEI_KAKE_SYUKEI = True

        Catch exp As Exception
            ' The first argument is passed as an empty string, and the function then returns
            ' False.
            ERROR_MESSAGE("", "D_UMEI_KAKE_SYUKEI", exp.Message)
        End Try


    End Function

    '===============================================================================
    '   関数名  : D_UMEI_KOBAI_MEISAI
    '   機能    : 診療科別個人患者別の売上明細を月別に全て取得する
    '           : 返品分も取得する
    '   返り値  : True:取得成功 False:取得失敗
    '===============================================================================
    Public Function D_UMEI_KOBAI_MEISAI(ByVal intKANJYA As String) As Boolean

        ' Cleared first, so that any failure, including a failed CLng on the argument, is reported
        ' as False.
        D_UMEI_KOBAI_MEISAI = False

        Try

            Dim strSQL As String

            '売上明細からデータ取得
            strSQL = ""
            strSQL = strSQL & "SELECT D_UMEI.*"
            ' The join matches D_URIF on all three of D0030, D0020 and D0010. It is an inner join,
            ' so detail rows without a matching D_URIF row are never returned.
            strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF"
            strSQL = strSQL & "    ON D_UMEI.D0030 = D_URIF.D0030"
            strSQL = strSQL & "   AND D_UMEI.D0020 = D_URIF.D0020"
            strSQL = strSQL & "   AND D_UMEI.D0010 = D_URIF.D0010"
            ' SYS_PRINT_MODE selects what the string argument is compared with. In 患者 mode it is
            ' converted with CLng and matched against D_UMEI.D1020. In any other mode it is
            ' matched as quoted text against D_URIF.D0200.
            If SYS_PRINT_MODE = "患者" Then
                strSQL = strSQL & " WHERE D_UMEI.D0060 <> ''"
                ' CLng throws on non-numeric text. The handler below catches this, so the function
                ' returns False without running a query.
                strSQL = strSQL & "   AND D_UMEI.D1020 = " & CLng(intKANJYA)
                strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            Else
                strSQL = strSQL & " WHERE D_UMEI.D0060 <> ''"
                strSQL = strSQL & "   AND D_URIF.D0200 = '" & Replace(intKANJYA, "'", "''") & "'"
                strSQL = strSQL & "   AND D_URIF.D0080 = '0'"
                strSQL = strSQL & "   AND D_URIF.D0090 =  0"
            End If
            ' The system setting at index 87 is optional. When PARA1 is "1", rows whose D0050
            ' equals PARA2 are excluded. PARA2 is inserted as it stands, without quotes.
            If M_SYSF_TB(87).PARA1 = "1" Then
                strSQL = strSQL & "   AND D_UMEI.D0050 <> " & M_SYSF_TB(87).PARA2
            End If

            ' There is no ORDER BY, so the rows come in whatever order the database returns them.
            RS_D_KMEI = MSTDB.Execute(strSQL)

            '明細データ取得
            Dim cnt As Integer
            cnt = 0
            While Not RS_D_KMEI.EOF

                ' Each row adds one element to D_UMEI_KOBAI. Every field is copied, and DBNull
                ' becomes "" for text fields or 0 for numeric ones, so later code never sees
                ' DBNull.
                ReDim Preserve D_UMEI_KOBAI(cnt)

                If IsDBNull(RS_D_KMEI.Fields("D0010").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0010 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0010 = RS_D_KMEI.Fields("D0010").Value
                End If

                If IsDBNull(RS_D_KMEI.Fields("D0050").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0050 = 0 '数量（重量）
                Else
                    D_UMEI_KOBAI(cnt).D0050 = CStr(RS_D_KMEI.Fields("D0050").Value) '数量（重量）
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0060").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0060 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0060 = RS_D_KMEI.Fields("D0060").Value '医薬品コード
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0070").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0070 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0070 = RS_D_KMEI.Fields("D0070").Value '製品名
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0080").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0080 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0080 = RS_D_KMEI.Fields("D0080").Value '処方区分
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0090").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0090 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0090 = RS_D_KMEI.Fields("D0090").Value '処方箋番号
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0100").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0100 = 0 '単位
                Else
                    D_UMEI_KOBAI(cnt).D0100 = CStr(RS_D_KMEI.Fields("D0100").Value) '単位
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0110").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0110 = "" '数量表示（x.xx）
                Else
                    D_UMEI_KOBAI(cnt).D0110 = RS_D_KMEI.Fields("D0110").Value '数量表示（x.xx）
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0115").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0115 = 0 '数量表示（xxxx.xx）
                Else
                    D_UMEI_KOBAI(cnt).D0115 = CStr(RS_D_KMEI.Fields("D0115").Value) '数量表示（xxxx.xx）
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0120").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0120 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0120 = RS_D_KMEI.Fields("D0120").Value '用法
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0130").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0130 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0130 = RS_D_KMEI.Fields("D0130").Value 'GRP
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0140").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0140 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0140 = RS_D_KMEI.Fields("D0140").Value 'TYPE
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0150").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0150 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0150 = RS_D_KMEI.Fields("D0150").Value 'メーカー
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0160").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0160 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0160 = RS_D_KMEI.Fields("D0160").Value '卸コード
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0170").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0170 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0170 = RS_D_KMEI.Fields("D0170").Value '納品価
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0180").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0180 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0180 = RS_D_KMEI.Fields("D0180").Value '納品価
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0190").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0190 = ""
                Else
                    D_UMEI_KOBAI(cnt).D0190 = RS_D_KMEI.Fields("D0190").Value
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0200").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0200 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0200 = RS_D_KMEI.Fields("D0200").Value
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0210").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0210 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0210 = RS_D_KMEI.Fields("D0210").Value
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0220").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0220 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0220 = RS_D_KMEI.Fields("D0220").Value
                End If
                If IsDBNull(RS_D_KMEI.Fields("D0230").Value) = True Then
                    D_UMEI_KOBAI(cnt).D0230 = 0
                Else
                    D_UMEI_KOBAI(cnt).D0230 = RS_D_KMEI.Fields("D0230").Value
                End If
                cnt = cnt + 1

                RS_D_KMEI.MoveNext()
            End While


            ' The count is published only after the loop finishes. If an exception occurs
            ' mid-loop, D_UMEI_KOBAI_CNT keeps its previous value while part of the array has
            ' already been overwritten.
            D_UMEI_KOBAI_CNT = cnt

            RS_D_KMEI.Close()

            D_UMEI_KOBAI_MEISAI = True

        Catch exp As Exception
            ERROR_MESSAGE("", "D_UMEI_KOBAI_MEISAI", exp.Message)
        End Try

    End Function

    '===============================================================================
    '   関数名  : D_UMEI_SYOHOU_TOUJITSU
    '   機能    : 当日分処方（値引き額）の計算
    '   返り値  : True - 取得成功
    '           : False- 取得失敗
    '===============================================================================
    Public Function D_UMEI_SYOHOU_TOUJITSU(ByVal strSYONO As String) As Boolean
        Dim strSQL As String


        ' Both totals are reset before the Try block, so after an exception they hold only
        ' whatever was accumulated before the failure.
        D_UMEI_SYOHOU_TOUJITSU = False

        URIAGE_KAKO_MISYU = 0
        URIAGE_TOUJITSU_MISYU = 0

        Try

            '該当日の値引き額（返品除く当日分）取得
            strSQL = ""
            ' This query and the next both cover rows with D0010 below SYS_EDATE, compared as
            ' text. The first sums D0270 where D0030 is 88888, the second where it is not, and
            ' URIAGE_KAKO_MISYU becomes the first sum minus the second.
            strSQL = strSQL & "SELECT SUM(D0270) AS S0270 FROM D_UMEI"
            strSQL = strSQL & " WHERE D0010 < '" & SYS_EDATE & "'"
            strSQL = strSQL & "   AND D0030 =  88888"
            strSQL = strSQL & "   AND D1000 = '" & Replace(strSYONO, "'", "''") & "'"
            ' Grouping on the single filtered D1000 value yields at most one row. When nothing
            ' matches there is no row at all, so EOF leaves the total unchanged.
            strSQL = strSQL & " GROUP BY D1000"

            RS_D_UMEI = MSTDB.Execute(strSQL)

            If RS_D_UMEI.EOF = False Then
                URIAGE_KAKO_MISYU = RS_D_UMEI.Fields("S0270").Value
            End If
            RS_D_UMEI.Close()


            '該当日の値引き額（返品除く当日分以外）取得
            strSQL = ""
            strSQL = strSQL & "SELECT SUM(D0270) AS S0270 FROM D_UMEI"
            strSQL = strSQL & " WHERE D0010 < '" & SYS_EDATE & "'"
            strSQL = strSQL & "   AND D0030 <> 88888"
            strSQL = strSQL & "   AND D1000 = '" & Replace(strSYONO, "'", "''") & "'"
            strSQL = strSQL & " GROUP BY D1000"

            RS_D_UMEI = MSTDB.Execute(strSQL)

            If RS_D_UMEI.EOF = False Then
                URIAGE_KAKO_MISYU = URIAGE_KAKO_MISYU - CInt(RS_D_UMEI.Fields("S0270").Value)
            End If
            RS_D_UMEI.Close()

            '該当日の値引き額（返品だけ当日分）取得
            strSQL = ""
            ' These two queries repeat the split without a date filter. URIAGE_TOUJITSU_MISYU is
            ' first set to the 88888 sum and then reduced by the non-88888 sum.
            strSQL = strSQL & "SELECT SUM(D0270) AS S0270 FROM D_UMEI"
            strSQL = strSQL & " WHERE D0030 =  88888"
            strSQL = strSQL & "   AND D1000 = '" & Replace(strSYONO, "'", "''") & "'"
            strSQL = strSQL & " GROUP BY D1000"

            RS_D_UMEI = MSTDB.Execute(strSQL)

            If RS_D_UMEI.EOF = False Then
                URIAGE_TOUJITSU_MISYU = RS_D_UMEI.Fields("S0270").Value
            End If
            RS_D_UMEI.Close()
            '該当日の値引き額（返品のぞく当日分）取得
            strSQL = ""
            strSQL = strSQL & "SELECT SUM(D0270) AS S0270 FROM D_UMEI"
            strSQL = strSQL & " WHERE D0030 <>  88888"
            strSQL = strSQL & "   AND D1000 =  '" & Replace(strSYONO, "'", "''") & "'"
            strSQL = strSQL & " GROUP BY D1000"

            RS_D_UMEI = MSTDB.Execute(strSQL)

            If RS_D_UMEI.EOF = False Then
                ' Subtracting the earlier-date net leaves the net for rows whose D0010 is not
                ' below SYS_EDATE. For example, earlier sums of 500 and 200 give 300. All-date
                ' sums of 800 and 250 then give 800-250-300 = 250.
                URIAGE_TOUJITSU_MISYU = URIAGE_TOUJITSU_MISYU - CInt(RS_D_UMEI.Fields("S0270").Value) - URIAGE_KAKO_MISYU
            Else
                ' With no non-88888 rows, only the earlier-date net is subtracted from the 88888
                ' sum.
                URIAGE_TOUJITSU_MISYU = URIAGE_TOUJITSU_MISYU - URIAGE_KAKO_MISYU
            End If

            RS_D_UMEI.Close()

            ' The function reports True only when that remaining net is nonzero. A zero result
            ' returns False, just as a failure does.
            If URIAGE_TOUJITSU_MISYU <> 0 Then
                D_UMEI_SYOHOU_TOUJITSU = True
            End If

        Catch exp As Exception
            ' The name passed here differs from this function's own name.
            ERROR_MESSAGE("", "D_UMEI_GET", exp.Message)
        End Try

    End Function

    '===============================================================================
    '   関数名  : D_UMEI_ZERO_CHECK
    '   機能    : ゼロ枚数チェック
    '
    '   返り値  : True - ゼロではない　False - ゼロ
    '===============================================================================
    Public Function D_UMEI_ZERO_CHECK(ByVal strEDATE As String, ByVal strRZPTNO As String, ByVal intKANJYA As Integer) As Boolean

        ' The result starts as True. The code below changes it to False when no group matches or
        ' when the summed D1170 is nonzero.
        D_UMEI_ZERO_CHECK = True

        Dim strSQL As String

        'ゼロ枚数チェック
        strSQL = ""
        strSQL = strSQL & "SELECT SUM(D_UMEI.D1170) AS M1170"
        ' The join matches on the same three keys as D_UMEI_KOBAI_MEISAI. The D_URIF filters on
        ' D0080 and D0090 match that function's as well.
        strSQL = strSQL & "  FROM D_UMEI INNER Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
        strSQL = strSQL & " WHERE (((D_UMEI.D0010) = '" & Replace(strEDATE, "'", "''") & "')"
        strSQL = strSQL & "   AND  ((D_UMEI.D1000) = '" & Replace(strRZPTNO, "'", "''") & "')"
        strSQL = strSQL & "   AND  ((D_UMEI.D1020) =  " & intKANJYA & ")"
        strSQL = strSQL & "   AND  ((D_UMEI.D0030) =  88888)"
        strSQL = strSQL & "   AND  ((D_URIF.D0080) = '0')"
        strSQL = strSQL & "   AND  ((D_URIF.D0090) =  0))"
        ' Every grouped column is also fixed by the WHERE clause, so the query returns either one
        ' row or none.
        strSQL = strSQL & " GROUP BY D_UMEI.D0010, D_UMEI.D1000, D_UMEI.D1020, D_UMEI.D0030, D_URIF.D0080, D_URIF.D0090"

        Dim RS As ADODB.Recordset
        ' There is no Try block here, so a query or conversion error propagates to the caller.
        RS = MSTDB.Execute(strSQL)

        If RS.EOF = False Then
            Dim ll_sval As Integer
            ' A NULL sum, which occurs when every D1170 in the group is NULL, counts as zero, so
            ' the result stays True.
            If IsDBNull(RS.Fields("M1170").Value) = True Then
                ll_sval = 0
            Else
                ll_sval = RS.Fields("M1170").Value
            End If

            If ll_sval <> 0 Then
                D_UMEI_ZERO_CHECK = False
            End If
        Else
            ' When no row matches, the result is False, the same as for a nonzero sum.
            D_UMEI_ZERO_CHECK = False
        End If
        RS.Close()

    End Function

End Module
