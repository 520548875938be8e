' Reads, summarises and clears receipt print data and sales totals in the POS database through
' ADODB queries on the shared MSTDB connection. Results are not returned directly: they go into
' module-level arrays and counters (REP_DATA with REP_DATA_COUNT, D_REPR_TB with D_REPR_CNT) and
' into the PRTTermData totals, while each Boolean result only reports success. Several filters
' read SYS_EDATE and SYS_POS_NO, so those globals must be set before these functions are called.
' SQL text is built by concatenation, and GetDat_MkSql turns values into quoted or NULL literals.
' Exceptions are caught and passed to ERROR_MESSAGE, so callers learn of a failure only from a
' False or empty result.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module mod72MPOSDAT

    '************************************************************************************
    'プロシージャ名  :ＤＢテーブル・レシート明細Ｆ(D_Repr)取得関数
    '機能　　　　　  :レシート印刷データを返します。
    'パラメータ　　  :PARA1 - (I ) レシートの実行番号
    '                :PARA2 - (I ) レシートの印字ページ番号
    '戻り値　　　　　:True          成功
    '                :False         失敗
    '備考            :
    '************************************************************************************
    Public Function D_REPR_GET(intRESNO As Integer, intPAGE As Integer) As Boolean

        ' The result starts as False and becomes True only after every row has been copied and the
        ' recordset closed, so any exception leaves it False.
        D_REPR_GET = False

        Try

            Dim strWORK As String = ""

            ' Rows are limited to the current sales date (SYS_EDATE, quoted as text) and the
            ' current POS number (SYS_POS_NO), then to one receipt run number and one page.
            strWORK = strWORK & "SELECT * FROM D_REPR"
            strWORK = strWORK & " WHERE D0010 = '" & SYS_EDATE & "'"              ' 売上年月日
            strWORK = strWORK & "   AND D0020 =  " & SYS_POS_NO                   ' ＰＯＳ機器ＮＯ
            strWORK = strWORK & "   AND D0040 =  " & intRESNO                     ' レシート実行番号
            strWORK = strWORK & "   AND D0045 =  " & intPAGE                      ' レシート印刷ページ
            ' Sorting on the column number D0050 makes the array index follow print column order,
            ' so index 0 is the first printed line.
            strWORK = strWORK & " ORDER BY D0050"                                 ' レシート列番号

            RS_D_REPR = MSTDB.Execute(strWORK)

            Dim oRecord As ADODB.Recordset = RS_D_REPR

            ' The counter is a Short, so more than 32767 rows would overflow; the exception is
            ' caught and the function returns False.
            Dim i As Short = 0
            Do Until oRecord.EOF

                ReDim Preserve PRT_DATA(i)

                REP_DATA(i).CNTROL = oRecord.Fields("D0060").Value                ' 印刷制御文字列
                REP_DATA(i).PRTTXT = oRecord.Fields("D0070").Value                ' 印刷文字列

                ' Both flags are reset to 0 for every fetched line, so values left from an earlier
                ' receipt do not carry over.
                REP_DATA(i).EJNFLG = CType("0", Short)
                REP_DATA(i).RNOFLG = CType("0", Short)

                oRecord.MoveNext()

                i = i + 1

            Loop

            ' REP_DATA_COUNT, not the array length, tells callers how many entries this call
            ' filled; with no matching rows it becomes 0 and the function still returns True.
            REP_DATA_COUNT = i

            'レコードセット終了 
            oRecord.Close()
            oRecord = Nothing

            '処理正常終了 
            D_REPR_GET = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "D_REPR_GET", ex.Message)

        End Try

    End Function

    '************************************************************************************
    'プロシージャ名  :ＤＢテーブル・レシート明細Ｆ(D_Repr)一括取得関数
    '機能　　　　　  :レシート印刷データを返します。
    'パラメータ　　  :なし
    '戻り値　　　　　:True          成功
    '                :False         失敗
    '備考            :
    '************************************************************************************
    Public Function D_REPR_GETALL() As Boolean

        ' Builds one list entry per receipt with its time, run number, kind label and amount in
        ' D_REPR_TB, with the count in D_REPR_CNT.
        D_REPR_GETALL = False

        Try

            Dim strWORK As String = ""

            ' The inner query takes only page-0 rows and groups on date, POS number, D0030, run
            ' number and D0080, which collapses a receipt's many print lines into one row.
            strWORK = strWORK & "SELECT D0010,D0020,D0030,D0040,D0080 FROM D_REPR"
            strWORK = strWORK & " WHERE D0010 = '" & SYS_EDATE & "'"              ' 売上年月日
            strWORK = strWORK & "   AND D0020 =  " & SYS_POS_NO                   ' ＰＯＳ機器ＮＯ
            strWORK = strWORK & "   AND D0045 =  0"                               ' レシート印刷ページ
            strWORK = strWORK & " GROUP BY D0010, D0020, D0030, D0040, D0080"     ' レシート列番号

            ' The outer query left-joins the grouped receipts to D_URIF on date, POS number and
            ' run number (D_URIF.D0030), so receipts without a sales header still appear with a
            ' NULL S0420.
            Dim strGWORK As String = ""
            strGWORK = strGWORK & "SELECT"
            strGWORK = strGWORK & "  C_REPR.D0030 AS S0030"
            strGWORK = strGWORK & ", C_REPR.D0040 AS S0040"
            strGWORK = strGWORK & ", C_REPR.D0080 AS S0080"
            strGWORK = strGWORK & ", D_URIF.D0420 AS S0420"
            strGWORK = strGWORK & "  FROM (" & strWORK & ") C_REPR LEFT JOIN D_URIF"
            strGWORK = strGWORK & "    ON (C_REPR.D0040 = D_URIF.D0030)"
            strGWORK = strGWORK & "   AND (C_REPR.D0020 = D_URIF.D0020)"
            strGWORK = strGWORK & "   AND (C_REPR.D0010 = D_URIF.D0010)"

            RS_D_REPR = MSTDB.Execute(strGWORK)

            Dim oRecord As ADODB.Recordset = RS_D_REPR
            Dim i As Short = 0
            Do Until oRecord.EOF
                ReDim Preserve D_REPR_TB(i)

                ' Characters 9–10 and 11–12 of S0030 become an hh:mm string; for example
                ' "000000001530" gives "15:30".
                D_REPR_TB(i).D0030 = Mid(oRecord.Fields("S0030").Value, 9, 2) & ":" & Mid(oRecord.Fields("S0030").Value, 11, 2)
                D_REPR_TB(i).D0040 = oRecord.Fields("S0040").Value

                D_REPR_TB(i).D0080 = oRecord.Fields("S0080").Value
                ' D0080 is matched as text against "1" to "8" to choose a display label; any other
                ' value, including an empty one, gets "その他".
                Select Case D_REPR_TB(i).D0080
                    Case "1"
                        D_REPR_TB(i).KUBUN = "釣銭・在高"
                    Case "2"
                        D_REPR_TB(i).KUBUN = "売上"
                    Case "3"
                        D_REPR_TB(i).KUBUN = "返品"
                    Case "4"
                        D_REPR_TB(i).KUBUN = "中止"
                    Case "5"
                        D_REPR_TB(i).KUBUN = "レシート取消"
                    Case "6"
                        D_REPR_TB(i).KUBUN = "領収書"
                    Case "7"
                        D_REPR_TB(i).KUBUN = "入金・出金"
                    Case "8"
                        D_REPR_TB(i).KUBUN = "点検・精算"
                    Case Else
                        D_REPR_TB(i).KUBUN = "その他"
                End Select

                ' A NULL amount from the left join (no matching D_URIF row) is stored as 0 instead
                ' of raising an exception on assignment.
                If IsDBNull(oRecord.Fields("S0420").Value) Then
                    D_REPR_TB(i).KINGAKU = 0
                Else
                    D_REPR_TB(i).KINGAKU = oRecord.Fields("S0420").Value
                End If

                oRecord.MoveNext()

                i = i + 1

            Loop

            ' No ORDER BY is given, so the order of D_REPR_TB entries is whatever order the
            ' database returns.
            D_REPR_CNT = i

            'レコードセット終了 
            oRecord.Close()
            oRecord = Nothing

            '処理正常終了 
            D_REPR_GETALL = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "D_REPR_GETALL", ex.Message)

        End Try

    End Function


    '************************************************************************************
    'プロシージャ名  :ＤＢテーブル・レシート明細Ｆ(D_Repr)テーブル全消去
    '機能　　　　　  :レシート印刷データを削除します
    'パラメータ　　  :なし
    '戻り値　　　　　:True          成功
    '                :False         失敗
    '備考            :
    '************************************************************************************
    Public Function D_REPR_DEL() As Boolean

        ' Deletes every row of D_REPR, with no filter on sales date or POS number, unlike the two
        ' read functions.
        D_REPR_DEL = False

        Try

            Dim DB_SQL As String = "DELETE FROM D_REPR"
            MSTDB.Execute(DB_SQL)

            '処理正常終了 
            D_REPR_DEL = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "D_REPR_INS", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Turns a value into SQL literal text. With iType 1 the value is wrapped in single quotes, and
    ''' any quote inside is doubled: O'K becomes 'O''K' and an empty string becomes ''. With any
    ''' other iType, an empty or all-blank value becomes NULL and anything else is returned
    ''' unchanged and unquoted. iStr is passed ByRef but never changed. If an exception occurs, for
    ''' example when iStr is Nothing, it is reported and "" is returned.
    ''' </summary>
    Public Function GetDat_MkSql(ByRef iStr As String, Optional ByVal iType As Integer = 0) As String

        GetDat_MkSql = ""

        Try

            '////////////////////////////////////
            ' iType   0:NULL値[]フォーマット
            '         1:文字フォーマット
            '////////////////////////////////////

            Select Case iType

                Case Is = 1

                    ' Only the length is tested here, not the trimmed length, so "   " becomes '
                    ' ' rather than ''.
                    If iStr.Length = 0 Then
                        GetDat_MkSql = "''"
                    Else
                        GetDat_MkSql = "'" & iStr.Replace("'", "''") & "'"
                    End If

                Case Else

                    ' NULL値
                    If iStr.Trim.Length = 0 Then
                        ' Blank is checked after Trim, so whitespace-only input also yields NULL
                        ' in this branch.
                        GetDat_MkSql = "NULL"
                    Else
                        GetDat_MkSql = iStr
                    End If

            End Select

        Catch ex As Exception
            ERROR_MESSAGE("", "GetDat_MkSql", ex.Message)
            Exit Function
        End Try

    End Function

    '--> 2019/09/06 エラーコードを返すように変更
    Public Function D_UTRI_GET_RIRONZAI(ByVal iSDay As String, inREJINO As Short, inKAISETSU As Short) As Boolean

        ' Computes the theoretical change fund, the deposit total and their sum for one day, POS
        ' number and D0025 value, using three queries that run in order. Each query runs only if
        ' all earlier ones succeeded, because lngRESULT holds the first failure. The result is
        ' True only when lngRESULT stays 0; an exception outside the inner handlers returns the
        ' default False.
        Try

            Dim strWORK As String
            Dim oRecord As ADODB.Recordset = Nothing
            Dim lngRESULT As Integer = 0
            ' These two type codes are excluded from the D_UTRI sums in the second query through
            ' the <> conditions.
            Dim sngREV As Short = 9 '4:入金、9:出金    @INNER SELECT D1=4|9 AND D1+D2=4|9
            Dim sngFND As Short = 8 '1:残高、8:ＦＣ残高 @INNER SELECT D1=4|9 AND D1+D2=4|9

            ' The totals are zeroed first, so a failed step leaves them holding only what earlier
            ' steps added.
            PRTTermData.RonriTurisen = 0
            PRTTermData.RonriNyukin = 0

            'SQL文作成

            '単独釣銭取得
            strWORK = ""
            ' Step 1 reads D_UREG.D0060 from the first matching row as the change fund; if no row
            ' matches or the value is NULL, RonriTurisen stays 0.
            strWORK = strWORK & " SELECT"                                      ' 単独釣銭
            strWORK = strWORK & " D0060 AS D1"                                  ' 残高
            strWORK = strWORK & " FROM D_UREG"
            strWORK = strWORK & " WHERE D0010 = " & GetDat_MkSql(iSDay, 1)      ' 集計日付
            strWORK = strWORK & " AND D0020 = " & inREJINO                      ' 合計ＰＯＳ機器ＮＯ
            strWORK = strWORK & " AND D0025 = " & inKAISETSU                    ' 合計ＰＯＳ機器ＮＯ

            Try
                oRecord = MSTDB.Execute(strWORK)
            Catch ex As Exception
                lngRESULT = Err.Number
                ERROR_MESSAGE("", "D_UTRI_GET_RIRONZAI", ex.Message)
            End Try

            If lngRESULT = 0 Then
                With oRecord
                    If Not .EOF Then
                        If Not IsDBNull(.Fields("D1").Value) Then PRTTermData.RonriTurisen = .Fields("D1").Value
                    End If
                    .Close()
                End With
            End If

            '入金-出金-FC釣銭を取得
            If lngRESULT = 0 Then

                'ＦＣ在高取得サブクエリー生成 
                Dim strSWORK As String = ""
                ' Step 2, innermost query: sums D_UTRI.D0060 over lines joined to their D_URIF
                ' header, grouped per header key columns and line type T.D0040, and keeps
                ' LAST(T.D0070) for each group (IIF and LAST are Access/Jet SQL functions).
                strSWORK = strSWORK & "SELECT"
                strSWORK = strSWORK & " H.D0060       AS S0010"
                strSWORK = strSWORK & ",T.D0040       AS S0020"
                strSWORK = strSWORK & ",SUM(T.D0060)  AS S0030"
                strSWORK = strSWORK & ",LAST(T.D0070) AS S0040"
                strSWORK = strSWORK & " FROM D_UTRI T INNER JOIN D_URIF H ON (H.D0010 = T.D0010 AND H.D0020 = T.D0020 AND H.D0030 = T.D0030)"
                strSWORK = strSWORK & " WHERE H.D0010 = " & GetDat_MkSql(iSDay, 1)      ' 集計日付
                strSWORK = strSWORK & " AND H.D0020 = " & inREJINO                      ' 合計ＰＯＳ機器ＮＯ
                strSWORK = strSWORK & " AND H.D0025 = " & inKAISETSU                    ' 合計ＰＯＳ機器ＮＯ
                ' Lines whose type is sngREV (9) or sngFND (8) are left out of the sums.
                strSWORK = strSWORK & " AND T.D0040 <> " & sngREV                       ' 出金入金除く
                strSWORK = strSWORK & " AND T.D0040 <> " & sngFND                       ' 在高ＦＣ残高除く
                ' H.D0040 and H.D0050 are grouped on but not selected, so one transaction key can
                ' yield several rows here; the outer query merges them again.
                strSWORK = strSWORK & " GROUP BY H.D0040,H.D0050,H.D0060,T.D0040"
                strSWORK = strSWORK & " ORDER BY H.D0040,H.D0050,H.D0060,T.D0040"

                Dim strMWORK As String = ""
                strMWORK = strMWORK & "SELECT"                          ' 釣銭在高取得
                strMWORK = strMWORK & " M.S0010                    AS S1" '取引キー              
                ' When the group's last D0070 is '1', the type is replaced by 1, so such groups
                ' are summed together with type 1 in the outer query.
                strMWORK = strMWORK & ",IIF(M.S0040='1',1,M.S0020) AS S2" '釣銭種別
                strMWORK = strMWORK & ",M.S0030                    AS S3" '釣銭額
                strMWORK = strMWORK & " FROM (" & strSWORK & ") M"

                ' Outermost query: sums the amounts per transaction key D1 and type D2, ordered by
                ' type and then key.
                strWORK = ""
                strWORK = strWORK & "SELECT"                                            '入出金,FC在高取得
                strWORK = strWORK & " S1      AS D1"
                strWORK = strWORK & ",S2      AS D2"
                strWORK = strWORK & ",SUM(S3) AS D3"
                strWORK = strWORK & " FROM (" & strMWORK & ")"
                strWORK = strWORK & " GROUP BY S1, S2"
                strWORK = strWORK & " ORDER BY S2, S1"

                Try
                    oRecord = MSTDB.Execute(strWORK)
                Catch ex As Exception
                    lngRESULT = Err.Number
                    ERROR_MESSAGE("", "D_UTRI_GET_RIRONZAI", ex.Message)
                End Try

                If lngRESULT = 0 Then

                    With oRecord
                        Do Until .EOF
                            ' Amounts whose transaction key is "4" are subtracted and all others
                            ' are added; for example, rows ("4", 2000) and ("0", 5000) give
                            ' RonriNyukin = 3000.
                            If .Fields("D1").Value = "4" Then
                                PRTTermData.RonriNyukin -= .Fields("D3").Value
                            Else
                                PRTTermData.RonriNyukin += .Fields("D3").Value
                            End If
                            .MoveNext()
                        Loop
                        .Close()
                    End With
                End If
            End If

            If lngRESULT = 0 Then

                strWORK = ""
                ' Step 3 adds the summed D_URIF.D0430 for the same day, POS and D0025; a NULL sum,
                ' when no headers match, adds nothing.
                strWORK = strWORK & "SELECT"
                strWORK = strWORK & " SUM(H.D0430)  AS H0430"                                               '入金額
                strWORK = strWORK & " FROM D_URIF H "
                strWORK = strWORK & " WHERE H.D0010 = " & GetDat_MkSql(iSDay, 1)                                 ' 売上年月日
                strWORK = strWORK & " AND H.D0020 = " & inREJINO                                                 ' 合計ＰＯＳ機器ＮＯ
                strWORK = strWORK & " AND H.D0025 = " & inKAISETSU                                                 ' 合計ＰＯＳ機器ＮＯ
                Try
                    oRecord = MSTDB.Execute(strWORK)

                    With oRecord
                        If Not .EOF Then
                            If Not IsDBNull(.Fields("H0430").Value) Then PRTTermData.RonriNyukin += .Fields("H0430").Value
                        End If
                    End With

                Catch ex As Exception
                    lngRESULT = Err.Number
                    ERROR_MESSAGE("", "D_UTRI_GET_RIRONZAI", ex.Message)
                Finally
                    ' The Finally closes the recordset whether or not the query succeeded, but
                    ' only if it is still open.
                    If oRecord IsNot Nothing AndAlso oRecord.State = ObjectStateEnum.adStateOpen Then oRecord.Close()
                End Try
            End If

            ' Computed even after a failed step. Example: a change fund of 10000, 3000 from step 2
            ' and 1500 from step 3 give RonriNyukin 4500 and RonriAridaka 14500.
            PRTTermData.RonriAridaka = PRTTermData.RonriTurisen + PRTTermData.RonriNyukin

            Return (lngRESULT = 0)

        Catch ex As Exception
            ERROR_MESSAGE("", "D_UTRI_GET_RIRONZAI", ex.Message)
        End Try

    End Function
    '<-- 2019/09/06 エラーコードを返すように変更

    '************************************************************************************
    'プロシージャ名  :ＤＢテーブル・集計データ取得関数
    'パラメータ　　  :PARA1 - (I ) 開始日付
    '　　　　　　　　:PARA2 - (I ) 終了日付
    '　　　　　　　　:PARA3 - (I ) 区分
    '機能　　　　　　:ＤＢテーブル(集計データ)からレポートデータを取得します
    '戻り値　　　　　:SQL  - SQL文
    '備考            :
    '************************************************************************************
    Public Function REPORT_KAIKEI_GetDat(ByRef iSDay As String, ByRef iEDay As String, ByRef iKKai As String) As String

        ' strKAIKEI is the string handed back from each Return in this function.
        Dim strKAIKEI As String = ""

        Try

            Dim lngRESULT As Integer
            Dim DB_SQL As String

            '販売商品数量　売上金額　返品商品数量　返品金額　中止商品数量　中止金額
            'レシート取消件数　売上客数　返品客数
            DB_SQL = ""
            ' Sums the D_URIF sales header columns per sum key H.D0060 over an inclusive date
            ' range; the dates are compared as quoted text literals made by GetDat_MkSql.
            DB_SQL = DB_SQL & "SELECT"                                           '合計データの抽出
            DB_SQL = DB_SQL & "     H.D0060 "                                    ' 合計キー
            DB_SQL = DB_SQL & ",SUM(H.D0110)"                                ' 販売商品数量
            DB_SQL = DB_SQL & ",SUM(H.D0130)"
            DB_SQL = DB_SQL & ",SUM(H.D0300)"
            DB_SQL = DB_SQL & ",SUM(H.D0310)"
            DB_SQL = DB_SQL & ",SUM(H.D0320)"
            DB_SQL = DB_SQL & ",SUM(H.D0330)"
            DB_SQL = DB_SQL & ",SUM(H.D0340)"
            DB_SQL = DB_SQL & ",SUM(H.D0350)"
            DB_SQL = DB_SQL & ",SUM(H.D0360)"
            DB_SQL = DB_SQL & ",SUM(H.D0370)"
            DB_SQL = DB_SQL & ",SUM(H.D0380)"
            DB_SQL = DB_SQL & ",SUM(H.D0390)"
            DB_SQL = DB_SQL & ",SUM(H.D0400)"
            DB_SQL = DB_SQL & ",SUM(H.D0410)"
            DB_SQL = DB_SQL & ",SUM(H.D0412)"
            DB_SQL = DB_SQL & ",SUM(H.D0414)"
            DB_SQL = DB_SQL & ",SUM(H.D0416)"
            DB_SQL = DB_SQL & ",SUM(H.D0418)"
            DB_SQL = DB_SQL & ",SUM(H.D0420)"
            DB_SQL = DB_SQL & ",SUM(H.D0430)"
            DB_SQL = DB_SQL & ",SUM(H.D0440)"
            DB_SQL = DB_SQL & ",SUM(ABS(H.D0510))"                        ' レシート取消件数
            DB_SQL = DB_SQL & ",SUM(ABS(H.D0520))"                        ' レシート取消件数
            DB_SQL = DB_SQL & " FROM D_URIF H"
            DB_SQL = DB_SQL & " WHERE H.D0010 >= " & GetDat_MkSql(iSDay, 1)           ' 集計日付
            DB_SQL = DB_SQL & "   AND H.D0010 <= " & GetDat_MkSql(iEDay, 1)           ' 集計日付
            ' iKKai is appended unquoted and only when non-empty, so it must be numeric text; an
            ' empty value means all D0025 values are included.
            If iKKai <> "" Then
                DB_SQL = DB_SQL & "   AND H.D0025  = " & iKKai                       ' 解説
            End If
            DB_SQL = DB_SQL & " GROUP BY H.D0060"                                          ' 合計キー
            DB_SQL = DB_SQL & " ORDER BY H.D0060"                                          ' 合計キー

            If 0 <> lngRESULT Then
                Return strKAIKEI
            End If

            'レシート取消件数
            '----レシート取消は売上からの取消のみ
            DB_SQL = ""
            ' Negates quantity and amount for headers with D0060 '0' and D0070 '1', so negative
            ' stored values come out as positive totals.
            DB_SQL = DB_SQL & "SELECT"                                           '合計データの抽出
            DB_SQL = DB_SQL & " SUM(H.D0110*-1)"                               ' レシート取消本数
            DB_SQL = DB_SQL & ",SUM(H.D0420*-1)"                               ' レシート取消金額
            DB_SQL = DB_SQL & " FROM D_URIF H"
            DB_SQL = DB_SQL & " WHERE H.D0010 >= " & GetDat_MkSql(iSDay, 1)         ' 集計日付
            DB_SQL = DB_SQL & "   AND H.D0010 <= " & GetDat_MkSql(iEDay, 1)         ' 集計日付
            DB_SQL = DB_SQL & "   AND H.D0060 = '0'"                                   ' 販売区分
            DB_SQL = DB_SQL & "   AND H.D0070 = '1'"                                   ' 伝票区分
            If iKKai <> "" Then
                DB_SQL = DB_SQL & "   AND H.D0025  = " & iKKai                 ' 解説
            End If
            DB_SQL = DB_SQL & " GROUP BY H.D0060"

            If 0 <> lngRESULT Then
                Return strKAIKEI
            End If

            DB_SQL = ""
            ' Same filters, but flagged on D0080 = '1', and ABS is used in place of negation, so
            ' stored values count as positive whatever their sign.
            DB_SQL = DB_SQL & "SELECT"                                           '合計データの抽出
            DB_SQL = DB_SQL & " SUM(ABS(H.D0110))"                               ' レシート取消本数
            DB_SQL = DB_SQL & ",SUM(ABS(H.D0420))"                               ' レシート取消金額
            DB_SQL = DB_SQL & " FROM D_URIF H"
            DB_SQL = DB_SQL & " WHERE H.D0010 >= " & GetDat_MkSql(iSDay, 1)         ' 集計日付
            DB_SQL = DB_SQL & " AND H.D0010 <= " & GetDat_MkSql(iEDay, 1)         ' 集計日付
            DB_SQL = DB_SQL & " AND H.D0060 = '0'"                                   ' 販売区分
            DB_SQL = DB_SQL & " AND H.D0080 = '1'"                                   ' 伝票区分
            If iKKai <> "" Then
                DB_SQL = DB_SQL & "   AND H.D0025  = " & iKKai                 ' 解説
            End If
            DB_SQL = DB_SQL & " GROUP BY H.D0060"

            If 0 <> lngRESULT Then
                Return strKAIKEI
            End If

            'OTC支払種別別集計データの抽出
            DB_SQL = ""
            ' Joins D_UTRI lines to their D_URIF header on date, POS number and receipt number,
            ' giving per-key, per-type totals; D03 sums header quantities once per joined line.
            DB_SQL = DB_SQL & " SELECT"
            DB_SQL = DB_SQL & " H.D0060       AS D01"                          ' 合計キー
            DB_SQL = DB_SQL & ",T.D0040       AS D02"                          ' 種別
            DB_SQL = DB_SQL & ",SUM(H.D0110)  AS D03" ' 販売商品数量
            DB_SQL = DB_SQL & ",SUM(T.D0060)  AS D04" ' 取引額
            DB_SQL = DB_SQL & ",LAST(T.D0070) AS D05" ' 取引額
            DB_SQL = DB_SQL & " FROM D_UTRI T INNER JOIN D_URIF H ON (H.D0010 = T.D0010 AND H.D0020 = T.D0020 AND H.D0030 = T.D0030)"
            DB_SQL = DB_SQL & " WHERE H.D0010 >= " & GetDat_MkSql(iSDay, 1)         ' 集計日付
            DB_SQL = DB_SQL & "   AND H.D0010 <= " & GetDat_MkSql(iEDay, 1)         ' 集計日付
            If iKKai <> "" Then
                DB_SQL = DB_SQL & "   AND H.D0025  = " & iKKai                 ' 解説
            End If
            DB_SQL = DB_SQL & " GROUP BY H.D0060,T.D0040"
            DB_SQL = DB_SQL & " ORDER BY H.D0060,T.D0040"

            If 0 <> lngRESULT Then
                Return strKAIKEI
            End If

            ' Counts D_FSEI rows per type key D0050 within the date range.
            DB_SQL = ""
            DB_SQL = DB_SQL & " SELECT"
            DB_SQL = DB_SQL & " D0050     AS D1"            ' 種別キー
            DB_SQL = DB_SQL & ",COUNT(*)  AS D2"            ' 件数
            DB_SQL = DB_SQL & " FROM D_FSEI"
            DB_SQL = DB_SQL & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1) ' 販売年月日
            DB_SQL = DB_SQL & " AND D0010 <= " & GetDat_MkSql(iEDay, 1) ' 販売年月日
            If iKKai <> "" Then
                DB_SQL = DB_SQL & "   AND D0025  = " & iKKai                 ' 解説
            End If
            DB_SQL = DB_SQL & " GROUP BY D0050"
            DB_SQL = DB_SQL & " ORDER BY D0050"

            If 0 <> lngRESULT Then
                Return strKAIKEI
            End If

            ' Unlike the queries above, this D_UREG sum is also limited to the current POS number
            ' SYS_POS_NO.
            DB_SQL = ""
            DB_SQL = DB_SQL & " SELECT"
            DB_SQL = DB_SQL & " SUM(D0060)   AS D1"            ' 種別キー
            DB_SQL = DB_SQL & ",SUM(D0100)   AS D2"            ' 件数
            DB_SQL = DB_SQL & " FROM D_UREG"
            DB_SQL = DB_SQL & " WHERE D0010 >= " & GetDat_MkSql(iSDay, 1) ' 販売年月日
            DB_SQL = DB_SQL & "   AND D0010 <= " & GetDat_MkSql(iEDay, 1) ' 販売年月日
            DB_SQL = DB_SQL & "   AND D0020  = " & SYS_POS_NO
            If iKKai <> "" Then
                DB_SQL = DB_SQL & "   AND D0025  = " & iKKai                 ' 解説
            End If

        Catch ex As Exception
            ERROR_MESSAGE("", "REPORT_KAIKEI_GetDat", ex.Message)
        End Try

        Return strKAIKEI

    End Function
    Public Function D_SIPS_GETALL(strKUBUN As String, strJYOKEN As String) As Boolean

    End Function

End Module
