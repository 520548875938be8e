' Reads and writes two master tables through the shared connection MSTDB, moving data between
' table rows and module-level structures. The M_SRKA routines load one row into M_SRKA by key, or
' every row into M_SRKA_TB with its count in M_SRKA_CNT. They also insert, update or delete using
' whatever the caller has already placed in M_SRKA. The M_YSAN routines build the year list in
' M_YSAN_NENDO, load all rows for one D0010 value into M_YSAN_TB with M_YSAN_CNT, or load one row
' matched on D0030 into M_YSAN. Every function presets its result to False, sets True only on its
' success path, and on an exception reports its own name through ERROR_MESSAGE and returns False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module mod70MPOSMST

    '******************************************************************************
    '機能      : 商品所属先マスタから該当レコードを取得する関数
    '
    '返り値    : 取得成功 = True, 取得失敗 = False
    '
    '機能説明  : 引数で指定された商品分類コードをキーに商品所属先マスタからレコード
    '            を取得し、レコードオブジェクトにデータをセットする
    '
    '備考      :
    '
    '履歴      : V1.00  1995/12/20
    '          :
    '******************************************************************************
    Public Function M_SRKA_GET(ByVal strYAKU As String) As Boolean

        ' Looks up one row by the D0010 key and copies it into the shared M_SRKA structure. The
        ' result is True only when a row exists. A missing key returns False without touching
        ' M_SRKA, so the caller still sees whatever the last successful call left there and must
        ' check the result before reading it.
        Dim strSQL As String

        ' Presetting False lets both the not-found path and the Catch path leave with False
        ' without setting the result again.
        M_SRKA_GET = False

        Try

            '------------------------------------------------------------------------------
            'レコード検索ステートメント作成
            '------------------------------------------------------------------------------
            strSQL = ""
            ' Single quotes in the key are doubled before it is embedded in the literal, so a
            ' value such as O'K is sent as 'O''K' and still matches the stored text.
            strSQL = "SELECT * FROM M_SRKA WHERE D0010 = '" & Replace(strYAKU, "'", "''") & "'"

            '------------------------------------------------------------------------------
            'レコードオープン
            '------------------------------------------------------------------------------
            RS_M_SRKA = MSTDB.Execute(strSQL)
            ' Only the first row of the result is read, so if several rows share the key, the
            ' later ones are ignored.
            With RS_M_SRKA
                '------------------------------------------------------------------------------
                ' レコード有り
                '------------------------------------------------------------------------------
                If Not .EOF Then
                    '------------------------------------------------------------------------------
                    'フィールド内容を構造体へ
                    '------------------------------------------------------------------------------
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' A NULL column becomes an empty string rather than Nothing, so after a
                        ' successful read a caller cannot tell a NULL from a stored empty value.
                        M_SRKA.D0010 = ""
                    Else
                        M_SRKA.D0010 = .Fields("D0010").Value
                    End If

                    '------------------------------------------------------------------------------
                    'フィールド内容を構造体へ
                    '------------------------------------------------------------------------------
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SRKA.D0020 = ""
                    Else
                        M_SRKA.D0020 = .Fields("D0020").Value
                    End If
                    ' True is set only inside the record-found branch, while the Close below runs
                    ' in both cases.
                    M_SRKA_GET = True
                End If
                .Close()
            End With

            'レコードセットクローズ
            RS_M_SRKA = Nothing

            Exit Function

        Catch objException As Exception
            Call ERROR_MESSAGE("", "M_SRKA_GET", objException.Message)
            Exit Function
        End Try

    End Function

    '******************************************************************************
    '機能      : 商品所属先マスタから全レコードを取得する関数
    '返り値    : 取得成功 = True, 取得失敗 = False
    '機能説明  : 商品所属先マスタから全レコードを取得し、レコードオブジェクト配列に設定する
    '備考      :
    '履歴      : V1.00  1995/12/20
    '          :
    '******************************************************************************
    Public Function M_SRKA_GETALL() As Boolean

        ' Reloads the whole table into M_SRKA_TB in D0010 order and stores the row count in
        ' M_SRKA_CNT. Callers should loop from 0 to M_SRKA_CNT - 1 rather than over the array
        ' bounds. When the table is empty the loop never runs, so the array keeps its previous
        ' size and contents while the count becomes 0.
        Dim strSQL As String

        Dim I As Integer

        M_SRKA_GETALL = False

        Try
            'レコード検索ステートメント作成
            strSQL = "SELECT * FROM M_SRKA ORDER BY D0010"

            'レコードオープン
            RS_M_SRKA = MSTDB.Execute(strSQL)
            With RS_M_SRKA
                '配列の初期化
                I = 0
                ' Each row grows the array by one with ReDim Preserve, so after N rows the upper
                ' bound is N - 1. For example, reloading 3 rows after an earlier 5-row load
                ' shrinks the array to indexes 0 to 2.
                Do Until .EOF
                    '拡張
                    ReDim Preserve M_SRKA_TB(I)

                    'フィールド内容を構造体へ
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' NULL maps to an empty string here, the same as in M_SRKA_GET, so single
                        ' and bulk reads agree.
                        M_SRKA_TB(I).D0010 = ""
                    Else
                        M_SRKA_TB(I).D0010 = .Fields("D0010").Value
                    End If

                    'フィールド内容を構造体へ
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SRKA_TB(I).D0020 = ""
                    Else
                        M_SRKA_TB(I).D0020 = .Fields("D0020").Value
                    End If

                    I = I + 1
                    .MoveNext()
                Loop
                ' The count is set only after the loop completes. If an exception interrupts the
                ' loop, the array may already be partly overwritten while M_SRKA_CNT keeps its
                ' earlier value.
                M_SRKA_CNT = I

                'レコードセットクローズ
                .Close()
            End With

            'レコードセットクローズ
            RS_M_SRKA = Nothing

            ' An empty table still returns True, with M_SRKA_CNT set to 0.
            M_SRKA_GETALL = True
            Exit Function

        Catch objException As Exception
            Call ERROR_MESSAGE("", "M_SRKA_GETALL", objException.Message)
            Exit Function
        End Try

    End Function


    '******************************************************************************
    '機能      : 商品所属先マスタに１レコードを挿入する関数
    '返り値    : 挿入成功 = True, 挿入失敗 = False
    '機能説明  : レコードオブジェクトに設定してあるレコードを商品所属先マスタに挿入する
    '備考      :
    '履歴      :
    '          :
    '******************************************************************************
    Public Function M_SRKA_INS() As Boolean

        ' Inserts the D0010 and D0020 values currently held in M_SRKA as a new row, so the caller
        ' must fill M_SRKA first. Any error raised by the database during Execute is caught, and
        ' the function returns False.
        Dim strSQL As String

        M_SRKA_INS = False

        Try

            'インサートステートメント作成
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_SRKA"
            strSQL = strSQL & "(D0010"            '所要先区分（用途）
            strSQL = strSQL & ",D0020"            '所要先名称
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' Both values are written as quoted text with single quotes doubled. An empty or
            ' Nothing value is concatenated as '' and so is stored as an empty string, not NULL.
            strSQL = strSQL & "('" & Replace(M_SRKA.D0010, "'", "''") & "'"                             '所要先区分（用途）
            strSQL = strSQL & ",'" & Replace(M_SRKA.D0020, "'", "''") & "'"                             '所要先名称
            strSQL = strSQL & ")"

            'データベース挿入処理実行
            MSTDB.Execute(strSQL)

            M_SRKA_INS = True

            Exit Function
        Catch objException As Exception
            Call ERROR_MESSAGE("", "M_SRKA_INS", objException.Message)
            Exit Function
        End Try
    End Function

    '******************************************************************************
    '機能      : 商品所属先マスタの１レコードを変更する関数
    '返り値    : 変更成功 = True, 変更失敗 = False
    '機能説明  : レコードオブジェクトに設定してあるレコードを商品所属先マスタにUPDATEする
    '備考      :
    '履歴      :
    '          :
    '******************************************************************************
    Public Function M_SRKA_UPD() As Boolean

        ' Rewrites only D0020 for the row whose D0010 equals M_SRKA.D0010, so the key itself
        ' cannot be changed here. Success means only that Execute raised no exception: a key that
        ' matches no row still returns True with nothing updated.
        Dim strSQL As String

        M_SRKA_UPD = False

        Try

            'アップデートステートメント作成
            strSQL = ""
            strSQL = strSQL & "UPDATE M_SRKA"
            strSQL = strSQL & "   SET D0020 = '" & Replace(M_SRKA.D0020, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(M_SRKA.D0010, "'", "''") & "'"

            'データベース更新処理実行
            MSTDB.Execute(strSQL)

            M_SRKA_UPD = True
            Exit Function

        Catch objException As Exception
            Call ERROR_MESSAGE("", "M_SRKA_UPD", objException.Message)
            Exit Function
        End Try
    End Function

    '******************************************************************************
    '機能      : 商品所属先マスタの１レコードを削除する関数
    '返り値    : 削除成功 = True, 削除失敗 = False
    '機能説明  : レコードオブジェクトに設定してある商品所属先コードをキーに商品所属先マスタから１レコード
    '            を削除する
    '備考      :
    '履歴      : V1.00  1995/12/20
    '          :
    '******************************************************************************
    Public Function M_SRKA_DEL() As Boolean
        ' Deletes by M_SRKA.D0010, so the caller sets the key in M_SRKA instead of passing it. As
        ' with the update, a key that matches no row still returns True.
        Dim strSQL As String

        M_SRKA_DEL = False

        Try
            '削除ステートメント作成
            strSQL = "DELETE FROM M_SRKA WHERE D0010 = '" & Replace(M_SRKA.D0010, "'", "''") & "'"

            'データベース削除処理実行
            MSTDB.Execute(strSQL)

            M_SRKA_DEL = True
            Exit Function

        Catch objException As Exception
            Call ERROR_MESSAGE("", "M_SRKA_DEL", objException.Message)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Builds M_YSAN_NENDO as a list of year values: the distinct D0010 values from M_YSAN, newest
    ''' first, with the current calendar year forced into index 0. In the cases handled after the
    ''' loop, the previous year is added as well. The final count goes to M_YSAN_NENDO_CNT.
    ''' </summary>
    Public Function M_YSAN_GET_NENDO() As Boolean

        Dim strSQL As String

        Dim I As Integer

        M_YSAN_GET_NENDO = False

        Try


            '年度のレコードを取得
            strSQL = "SELECT D0010 FROM M_YSAN GROUP BY D0010 ORDER BY D0010 DESC"

            'レコードオープン
            RS_M_YSAN = MSTDB.Execute(strSQL)
            ' GROUP BY gives one row per distinct D0010, and DESC puts the largest first, which is
            ' what the I = 0 check inside the loop relies on.
            With RS_M_YSAN

                '配列の初期化
                I = 0
                Do Until .EOF

                    '拡張
                    ReDim Preserve M_YSAN_NENDO(I)

                    'フィールド内容を構造体へ
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_YSAN_NENDO(I) = ""
                    Else
                        M_YSAN_NENDO(I) = .Fields("D0010").Value
                    End If

                    '今年度か？
                    If I = 0 Then
                        If M_YSAN_NENDO(0) <> Year(Now) Then
                            '今年度のレコードではない場合は今年度分追加
                            ReDim Preserve M_YSAN_NENDO(1)
                            M_YSAN_NENDO(1) = M_YSAN_NENDO(0)
                            M_YSAN_NENDO(0) = CStr(Year(Now))
                            I = 1
                        End If
                    End If

                    I = I + 1

                    'ひとつ飛ばしになっているかも
                    .MoveNext()

                Loop

                If I = 0 Then

                    'データが無かった場合

                    'システム管理マスタ１年度月数  (1:.PARA1)
                    If CInt(M_SYSF_TB(36).PARA1) > VB.Month(Now) Then

                        '１４月以降の処理だった場合
                        'すでに１年度目が作成されていればそこに追加
                        ReDim Preserve M_YSAN_NENDO(I)
                        M_YSAN_NENDO(I) = Year(Now) - 1

                        I = I + 1

                    End If

                    '今年度を作成
                    ReDim Preserve M_YSAN_NENDO(I)
                    M_YSAN_NENDO(I) = Year(Now)

                    I = I + 1

                ElseIf I = 1 Then

                    'データが存在する場合
                    '年度１の完了月の年度２分を作成する処理

                    '１４月以降の処理だった場合は年度を２つ作成
                    If CInt(M_SYSF_TB(36).PARA1) > VB.Month(Now) Then

                        '１４月以降の処理だった場合
                        'すでに１年度目が作成されていればそこに追加
                        ReDim Preserve M_YSAN_NENDO(I)
                        M_YSAN_NENDO(I) = Year(Now) - 1

                        I = I + 1

                    End If

                End If

                '最終件数セット
                M_YSAN_NENDO_CNT = I

                'レコードセットクローズ
                .Close()

            End With

            ' The empty-table case also returns True, because the branch above always creates at
            ' least the current year.
            M_YSAN_GET_NENDO = True

            Exit Function


        Catch objException As Exception
            Call ERROR_MESSAGE("", "M_YSAN_GET_NENDO", objException.Message)
            Exit Function

        End Try

    End Function

    ''' <summary>
    ''' Loads every row whose D0010 equals intNENDO into M_YSAN_TB in D0020 order and sets
    ''' M_YSAN_CNT. The year is an Integer, so it is concatenated unquoted and needs no escaping. A
    ''' year with no rows returns True with a count of 0 and leaves the array at its earlier size,
    ''' so callers should loop by M_YSAN_CNT.
    ''' </summary>
    Public Function M_YSAN_GETALL(ByVal intNENDO As Integer) As Boolean

        Dim strSQL As String

        Dim i As Integer

        M_YSAN_GETALL = False

        Try

            'レコード検索ステートメント作成
            strSQL = "SELECT * FROM M_YSAN" & _
                     " WHERE D0010 = " & intNENDO & _
                     " ORDER BY D0020"

            'レコードオープン
            RS_M_YSAN = MSTDB.Execute(strSQL)
            With RS_M_YSAN

                '配列の初期化
                i = 0
                ' The array grows by one per row with ReDim Preserve, exactly as in M_SRKA_GETALL,
                ' so its final upper bound is the row count minus one.
                Do Until .EOF

                    '拡張
                    ReDim Preserve M_YSAN_TB(i)

                    '年度
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' NULL columns other than D0030 are assigned Nothing, which sets the field
                        ' to its type's default value. If a field is numeric, a NULL therefore
                        ' reads as zero, the same as a stored zero.
                        M_YSAN_TB(i).D0010 = Nothing
                    Else
                        M_YSAN_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    '月
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_YSAN_TB(i).D0020 = Nothing
                    Else
                        M_YSAN_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    '年月
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        ' D0030 is the only field that is set to an empty string on NULL. It is
                        ' the text column that M_YSAN_GET matches on.
                        M_YSAN_TB(i).D0030 = ""
                    Else
                        M_YSAN_TB(i).D0030 = .Fields("D0030").Value
                    End If

                    '予算・繰越
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_YSAN_TB(i).D0040 = Nothing
                    Else
                        M_YSAN_TB(i).D0040 = .Fields("D0040").Value
                    End If

                    '予算・当初
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_YSAN_TB(i).D0050 = Nothing
                    Else
                        M_YSAN_TB(i).D0050 = .Fields("D0050").Value
                    End If

                    '予算・予備費
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_YSAN_TB(i).D0060 = Nothing
                    Else
                        M_YSAN_TB(i).D0060 = .Fields("D0060").Value
                    End If

                    '予算・補正Ａ
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_YSAN_TB(i).D0070 = Nothing
                    Else
                        M_YSAN_TB(i).D0070 = .Fields("D0070").Value
                    End If

                    '予算・補正Ｂ
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_YSAN_TB(i).D0080 = Nothing
                    Else
                        M_YSAN_TB(i).D0080 = .Fields("D0080").Value
                    End If

                    '予算・繰入金
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_YSAN_TB(i).D0090 = Nothing
                    Else
                        M_YSAN_TB(i).D0090 = .Fields("D0090").Value
                    End If

                    '予算・更正
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_YSAN_TB(i).D0100 = Nothing
                    Else
                        M_YSAN_TB(i).D0100 = .Fields("D0100").Value
                    End If

                    '予算・流用増
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_YSAN_TB(i).D0110 = Nothing
                    Else
                        M_YSAN_TB(i).D0110 = .Fields("D0110").Value
                    End If

                    '予算・流用減
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_YSAN_TB(i).D0120 = Nothing
                    Else
                        M_YSAN_TB(i).D0120 = .Fields("D0120").Value
                    End If

                    '予算・支出負担
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_YSAN_TB(i).D0130 = Nothing
                    Else
                        M_YSAN_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    '予算・還付
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_YSAN_TB(i).D0140 = Nothing
                    Else
                        M_YSAN_TB(i).D0140 = .Fields("D0140").Value
                    End If

                    '予算・Ｄ計額
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_YSAN_TB(i).D0150 = Nothing
                    Else
                        M_YSAN_TB(i).D0150 = .Fields("D0150").Value
                    End If

                    '収入・繰越
                    If IsDBNull(.Fields("D0160").Value) = True Then
                        M_YSAN_TB(i).D0160 = Nothing
                    Else
                        M_YSAN_TB(i).D0160 = .Fields("D0160").Value
                    End If

                    '収入・調定
                    If IsDBNull(.Fields("D0170").Value) = True Then
                        M_YSAN_TB(i).D0170 = Nothing
                    Else
                        M_YSAN_TB(i).D0170 = .Fields("D0170").Value
                    End If

                    ' The index is advanced before MoveNext, so after the last row i equals the
                    ' number of rows copied.
                    i = i + 1
                    .MoveNext()
                Loop

                '件数
                M_YSAN_CNT = i


                'レコードセットクローズ
                .Close()

            End With

            M_YSAN_GETALL = True

            Exit Function

        Catch objException As Exception

            Call ERROR_MESSAGE("", "M_YSAN_GETALL", objException.Message)
            Exit Function

        End Try

    End Function

    ''' <summary>
    ''' Finds rows whose D0030 equals the given text, with single quotes doubled, and copies the
    ''' first one in D0020 order into the shared M_YSAN structure. Returns True only when a row is
    ''' found; otherwise M_YSAN keeps the values from the previous call.
    ''' </summary>
    Public Function M_YSAN_GET(ByVal strNENGETSU As String) As Boolean

        Dim strSQL As String

        M_YSAN_GET = False

        Try

            'レコード検索ステートメント作成
            strSQL = "SELECT * FROM M_YSAN" & _
                     " WHERE D0030 = '" & Replace(strNENGETSU, "'", "''") & "'" & _
                     " ORDER BY D0020"

            'レコードオープン
            RS_M_YSAN = MSTDB.Execute(strSQL)
            ' If several rows share the same D0030, the ORDER BY makes the one with the lowest
            ' D0020 win, and the rest are ignored.
            With RS_M_YSAN

                'レコードが存在するか？
                If Not .EOF Then

                    '年度
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' The field-by-field mapping mirrors M_YSAN_GETALL, so single and bulk
                        ' reads give the same defaults for NULL columns.
                        M_YSAN.D0010 = Nothing
                    Else
                        M_YSAN.D0010 = .Fields("D0010").Value
                    End If

                    '月
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_YSAN.D0020 = Nothing
                    Else
                        M_YSAN.D0020 = .Fields("D0020").Value
                    End If

                    '年月
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_YSAN.D0030 = ""
                    Else
                        M_YSAN.D0030 = .Fields("D0030").Value
                    End If

                    '予算・繰越
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_YSAN.D0040 = Nothing
                    Else
                        M_YSAN.D0040 = .Fields("D0040").Value
                    End If

                    '予算・当初
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_YSAN.D0050 = Nothing
                    Else
                        M_YSAN.D0050 = .Fields("D0050").Value
                    End If

                    '予算・予備費
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_YSAN.D0060 = Nothing
                    Else
                        M_YSAN.D0060 = .Fields("D0060").Value
                    End If

                    '予算・補正Ａ
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_YSAN.D0070 = Nothing
                    Else
                        M_YSAN.D0070 = .Fields("D0070").Value
                    End If

                    '予算・補正Ｂ
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_YSAN.D0080 = Nothing
                    Else
                        M_YSAN.D0080 = .Fields("D0080").Value
                    End If

                    '予算・繰入金
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_YSAN.D0090 = Nothing
                    Else
                        M_YSAN.D0090 = .Fields("D0090").Value
                    End If

                    '予算・更正
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_YSAN.D0100 = Nothing
                    Else
                        M_YSAN.D0100 = .Fields("D0100").Value
                    End If

                    '予算・流用増
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_YSAN.D0110 = Nothing
                    Else
                        M_YSAN.D0110 = .Fields("D0110").Value
                    End If

                    '予算・流用減
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_YSAN.D0120 = Nothing
                    Else
                        M_YSAN.D0120 = .Fields("D0120").Value
                    End If

                    '予算・支出負担
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_YSAN.D0130 = Nothing
                    Else
                        M_YSAN.D0130 = .Fields("D0130").Value
                    End If

                    '予算・還付
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_YSAN.D0140 = Nothing
                    Else
                        M_YSAN.D0140 = .Fields("D0140").Value
                    End If

                    '予算・Ｄ計額
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_YSAN.D0150 = Nothing
                    Else
                        M_YSAN.D0150 = .Fields("D0150").Value
                    End If

                    '収入・繰越
                    If IsDBNull(.Fields("D0160").Value) = True Then
                        M_YSAN.D0160 = Nothing
                    Else
                        M_YSAN.D0160 = .Fields("D0160").Value
                    End If

                    '収入・調定
                    If IsDBNull(.Fields("D0170").Value) = True Then
                        M_YSAN.D0170 = Nothing
                    Else
                        M_YSAN.D0170 = .Fields("D0170").Value
                    End If

                    ' True is set only after every field has been copied. An exception part-way
                    ' through leaves M_YSAN partly overwritten and the result False.
                    M_YSAN_GET = True

                End If

                'レコードセットクローズ
                .Close()

            End With

            ' Reached for both the found and the not-found case; the result already records which
            ' one occurred.
            Exit Function

        Catch objException As Exception

            Call ERROR_MESSAGE("", "M_YSAN_GET", objException.Message)
            Exit Function

        End Try

    End Function

End Module
