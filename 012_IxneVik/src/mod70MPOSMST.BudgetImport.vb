' Reads, adds, updates and deletes rows of the M_YSAN table through the shared MSTDB connection.
' It also rewrites the M_SWAK table from a read of itself and loads up to five M_TERM rows into a
' shared array. The readers fill arrays that live in mod74DBマスタ定義 and set a matching count
' variable, which callers should use instead of the array length. The writers build SQL text from
' the shared M_YSAN_TB array or the single M_YSAN record, so those must be filled before the call.
' Each function returns False until its work completes, and it reports exceptions through
' ERROR_MESSAGE rather than rethrowing them.
Option Strict Off
Option Explicit On
Imports ADODB

Partial Module mod70MPOSMST

    '-----------------------------------------------------------------------------

    ''' <summary>
    ''' M_YSAN_GET_NEN    : M_YSAN読込(年)
    ''' </summary>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Public Function M_YSAN_GET_NEN() As Boolean

        ' The result is set to False first, so any path that ends in the Catch leaves the function
        ' returning False.
        M_YSAN_GET_NEN = False

        Try
            ' GROUP BY gives one row per distinct D0010, with the largest value first; for
            ' example, source values 2019, 2020 and 2020 yield the array [2020, 2019] and a count
            ' of 2.
            mod74DBマスタ定義.RS_M_YSAN = MSTDB.Execute("SELECT D0010 FROM M_YSAN GROUP BY D0010 ORDER BY D0010 DESC")
            With mod74DBマスタ定義.RS_M_YSAN
                ' i serves as both the next array index and the running row count.
                Dim i As Integer = 0
                Do Until .EOF
                    ' Each row grows the array by one and keeps the earlier entries, so after at
                    ' least one row the upper bound equals count minus one. When no rows come
                    ' back, the array is never resized and keeps whatever a previous call left in
                    ' it, while the count becomes 0.
                    ReDim Preserve mod74DBマスタ定義.M_YSAN_NEN(i)
                    ' A NULL year is stored as an empty string, so the array never holds DBNull.
                    If IsDBNull(.Fields("D0010").Value) Then
                        mod74DBマスタ定義.M_YSAN_NEN(i) = ""
                    Else
                        mod74DBマスタ定義.M_YSAN_NEN(i) = .Fields("D0010").Value
                    End If
                    i = i + 1 '--------------------------------------------↑ ###0014
                    .MoveNext()
                Loop
                ' This is the count callers should loop to, because the array itself can be stale
                ' when the query is empty.
                M_YSAN_NEN_CNT = i
                ' The recordset is closed here because the same shared RS_M_YSAN variable is
                ' reused by M_YSAN_GET_TSUKI.
                .Close()
            End With

            M_YSAN_GET_NEN = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_YSAN_GET_NEN", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' M_YSAN_GET_TSUKI  : M_YSAN読込(年月)
    ''' </summary>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Public Function M_YSAN_GET_TSUKI(ByVal intNEN As String) As Boolean

        M_YSAN_GET_TSUKI = False

        Try
            ' The string parameter goes through CInt before it is concatenated, so "2020" gives
            ' WHERE D0010 = 2020. A non-numeric string throws here, and the function returns
            ' False. There is no ORDER BY, so the order of the D0030 values is whatever the
            ' database returns.
            mod74DBマスタ定義.RS_M_YSAN = MSTDB.Execute("SELECT D0030 FROM M_YSAN" _
                                        & " WHERE D0010 = " & CInt(intNEN))
            With mod74DBマスタ定義.RS_M_YSAN
                Dim i As Integer = 0
                Do Until .EOF
                    ' This uses the same grow-by-one pattern as M_YSAN_GET_NEN, so the array can
                    ' likewise keep old contents when no rows match.
                    ReDim Preserve mod74DBマスタ定義.M_YSAN_TSUKI(i)
                    If IsDBNull(.Fields("D0030").Value) Then
                        mod74DBマスタ定義.M_YSAN_TSUKI(i) = ""
                    Else
                        mod74DBマスタ定義.M_YSAN_TSUKI(i) = .Fields("D0030").Value
                    End If
                    i = i + 1 '-----------------------------------------------↑ ###0014
                    .MoveNext()
                Loop
                ' The number of D0030 values read for the requested D0010.
                M_YSAN_TSUKI_CNT = i
                .Close()
            End With

            M_YSAN_GET_TSUKI = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_YSAN_GET_TSUKI", oExcept.Message)
        End Try

    End Function

    '-----------------------------------------------------------------------------

    ''' <summary>
    ''' M_YSAN_INS : M_YSAN登録
    ''' </summary>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Public Function M_YSAN_INS() As Boolean

        M_YSAN_INS = False

        Dim iTSUKI As Integer
        Dim strSQL As String

        Try
            ' Exactly twelve INSERTs run, one for each of M_YSAN_TB indexes 0 to 11. If the array
            ' has fewer than twelve elements, the index error lands in the Catch.
            For iTSUKI = 0 To 11
                strSQL = ""
                strSQL = strSQL & "INSERT INTO M_YSAN"
                strSQL = strSQL & "(D0010"          '年度コード()
                strSQL = strSQL & ",D0020"          '会社コード()
                strSQL = strSQL & ",D0030"          '年月()
                strSQL = strSQL & ",D0040"          '収入金額()
                strSQL = strSQL & ",D0050"          '支払金額()
                strSQL = strSQL & ",D0060"          '粗利益金額()
                strSQL = strSQL & ",D0070"          '現金()
                strSQL = strSQL & ",D0080"          '売掛金()
                strSQL = strSQL & ",D0090"          '棚卸資産()
                strSQL = strSQL & ",D0100"          '買掛金()
                strSQL = strSQL & ",D0110"          '繰越在庫(仕入)()
                strSQL = strSQL & ",D0120"          '繰越在庫(LA)()
                strSQL = strSQL & ",D0130"          'M_MAKER.D0020()
                strSQL = strSQL & ",D0140"          '期末在庫日時(買掛金計)()
                strSQL = strSQL & ",D0150"          '(12)期末在庫(M_SIR)()
                strSQL = strSQL & ",D0160"          '期末在庫数(LA)()
                strSQL = strSQL & ",D0170"          'M_SIR.D0120()
                strSQL = strSQL & ")"
                strSQL = strSQL & " VALUES "
                ' Numeric columns are concatenated as bare literals with no quoting.
                strSQL = strSQL & "( " & M_YSAN_TB(iTSUKI).D0010    '年度コード()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0020    '会社コード()
                ' D0030 is the only quoted value. Its single quotes are doubled, so A'B is sent as
                ' 'A''B'.
                strSQL = strSQL & ",'" & Replace(M_YSAN_TB(iTSUKI).D0030, "'", "''") & "'"    '年月()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0040    '収入金額()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0050    '支払金額()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0060    '粗利益金額()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0070    '現金()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0080    '売掛金()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0090    '棚卸資産()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0100    '買掛金()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0110    '繰越在庫(仕入)()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0120    '繰越在庫(LA)()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0130    'M_MAKER.D0020()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0140    '期末在庫日時(買掛金計)()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0150    '(12)期末在庫(M_SIR)()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0160    '期末在庫数(LA)()
                strSQL = strSQL & ", " & M_YSAN_TB(iTSUKI).D0170    'M_SIR.D0120()
                strSQL = strSQL & ")"

                ' Each statement runs on its own. A failure at index 6 means indexes 0 to 5 have
                ' already executed when control reaches the Catch.
                MSTDB.Execute(strSQL)
            Next

            M_YSAN_INS = True

        Catch oExcept As Exception
            ' This is the only function in the module that calls ROLLBACK_TRANS on failure; the
            ' other writers only report the error.
            ROLLBACK_TRANS() 'ロールバック
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_YSAN_INS", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' M_YSAN_UPD : M_YSAN登録
    ''' </summary>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Public Function M_YSAN_UPD() As Boolean

        M_YSAN_UPD = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "UPDATE M_YSAN"
            ' Every data column is overwritten from the single M_YSAN record, not from the
            ' M_YSAN_TB array. Only D0010 and D0020 are left alone, because they select the row.
            strSQL = strSQL & "   SET D0030 = '" & Replace(M_YSAN.D0030, "'", "''") & "'"    '年月()
            strSQL = strSQL & "     , D0040 =  " & M_YSAN.D0040          '収入金額()
            strSQL = strSQL & "     , D0050 =  " & M_YSAN.D0050          '支払金額()
            strSQL = strSQL & "     , D0060 =  " & M_YSAN.D0060          '粗利益金額()
            strSQL = strSQL & "     , D0070 =  " & M_YSAN.D0070          '現金()
            strSQL = strSQL & "     , D0080 =  " & M_YSAN.D0080          '売掛金()
            strSQL = strSQL & "     , D0090 =  " & M_YSAN.D0090          '棚卸資産()
            strSQL = strSQL & "     , D0100 =  " & M_YSAN.D0100          '買掛金()

            strSQL = strSQL & "     , D0110 =  " & M_YSAN.D0110          '繰越在庫(仕入)()
            strSQL = strSQL & "     , D0120 =  " & M_YSAN.D0120          '繰越在庫(LA)()

            strSQL = strSQL & "     , D0130 =  " & M_YSAN.D0130          'M_MAKER.D0020()
            strSQL = strSQL & "     , D0140 =  " & M_YSAN.D0140          '期末在庫日時(買掛金計)()
            strSQL = strSQL & "     , D0150 =  " & M_YSAN.D0150          '(12)期末在庫(M_SIR)()
            strSQL = strSQL & "     , D0160 =  " & M_YSAN.D0160          '期末在庫数(LA)()
            strSQL = strSQL & "     , D0170 =  " & M_YSAN.D0170          'M_SIR.D0120()
            ' D0020 is the month (1-12), so the WHERE picks the one row of that year and month.
            strSQL = strSQL & " WHERE D0010 =  " & M_YSAN.D0010          '年度コード()
            strSQL = strSQL & "   AND D0020 =  " & M_YSAN.D0020          '会社コード()

            ' The full UPDATE text is traced before it runs, which makes the exact values visible
            ' in the log.
            TraceOut(strSQL, 0)

            ' When no row matches the WHERE clause, the UPDATE changes nothing and the function
            ' still returns True, because the affected-row count is not checked.
            MSTDB.Execute(strSQL)
            M_YSAN_UPD = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_YSAN_UPD", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' M_YSAN_UPD_ZAIKO : M_YSAN登録
    ''' </summary>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Public Function M_YSAN_UPD_ZAIKO() As Boolean

        M_YSAN_UPD_ZAIKO = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "UPDATE M_YSAN"
            ' D0120 is the one value sent inside quotes here, while M_YSAN_UPD sends it bare;
            ' every other column here goes as a bare literal.
            strSQL = strSQL & "   SET D0120 = '" & M_YSAN.D0120 & "'"
            strSQL = strSQL & "     , D0130 =  " & M_YSAN.D0130          'M_MAKER.D0020()
            strSQL = strSQL & "     , D0150 =  " & M_YSAN.D0150          '(12)期末在庫(M_SIR)()
            strSQL = strSQL & "     , D0160 =  " & M_YSAN.D0160          '期末在庫数(LA)()
            strSQL = strSQL & "     , D0170 =  " & M_YSAN.D0170          'M_SIR.D0120()
            ' Only the stock-related columns are changed. The WHERE has the same scope as
            ' M_YSAN_UPD: the one month of the year.
            strSQL = strSQL & " WHERE D0010 =  " & M_YSAN.D0010          '年度コード()
            strSQL = strSQL & "   AND D0020 =  " & M_YSAN.D0020          '会社コード()

            ' As in M_YSAN_UPD, a WHERE clause that matches no row still gives a True result.
            MSTDB.Execute(strSQL)
            M_YSAN_UPD_ZAIKO = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_YSAN_UPD_ZAIKO", oExcept.Message)
        End Try

    End Function

    ''' <summary>
    ''' M_YSAN_DEL    : M_YSAN削除(:D0010)
    ''' </summary>
    ''' <returns>True:正常終了</returns>
    ''' <remarks></remarks>
    Public Function M_YSAN_DEL(ByVal intNENDO As Integer) As Boolean

        M_YSAN_DEL = False

        Try
            ' Deletes every row whose D0010 equals the argument, however many there are; when none
            ' match, nothing is removed and the result is still True.
            MSTDB.Execute("DELETE FROM M_YSAN WHERE D0010 = " & intNENDO)

            M_YSAN_DEL = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_YSAN_DEL", oExcept.Message)
        End Try

    End Function

    '------------------------------------------------------------

    '***********************************************************
    '機能    MSTDB_IMPORT : M_SWAK 割引率マスタインポート
    '返り値  True:正常終了
    '機能説明
    '備考    品名の昇順
    '***********************************************************
    Public Function MSTDB_IMPORT() As Boolean
        Dim strSQL As String = ""

        MSTDB_IMPORT = False

        '割引率マスタの種類を取得
        Try
            ' Logs the start of the import before any database work.
            Call TraceOut("M_SWAK インポート", 0)

            ' bolOK stays True until the first row has been read. That lets the DELETE run once,
            ' and only when the SELECT returned at least one row, so an empty result leaves M_SWAK
            ' untouched.
            Dim bolOK As Boolean = True

            Try
                ' Ordering by D0010, D0020 and D0030 makes the INSERTs below run in that key
                ' order.
                mod74DBマスタ定義.RS_M_SWAK = MSTDB.Execute("SELECT * FROM M_SWAK ORDER BY D0010,D0020,D0030")
            Catch ex As Exception
                '終わり時に実行無し
                MSTDB_IMPORT = True
                ' If the SELECT itself fails, the function returns True without importing
                ' anything, and the outer Catch and ERROR_MESSAGE are never reached.
                Exit Function
            End Try
            With mod74DBマスタ定義.RS_M_SWAK

                Do Until mod74DBマスタ定義.RS_M_SWAK.EOF
                    ' Numeric NULLs become 0 and text NULLs become an empty string, so every
                    ' INSERT value is a literal; a NULL read is therefore written back as 0 or ''.
                    If IsDBNull(.Fields("D0010").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0010 = 0
                    Else
                        ' CInt rounds a fractional value to the nearest integer, with halves going
                        ' to the even number, so 2.5 becomes 2 and 3.5 becomes 4.
                        mod74DBマスタ定義.M_SWAK.D0010 = CInt(.Fields("D0010").Value)
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0020 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0020 = CInt(.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0030 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0030 = CInt(.Fields("D0030").Value)
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0040 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0040 = CInt(.Fields("D0040").Value)
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0050 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0050 = CInt(.Fields("D0050").Value)
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0060 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0060 = CInt(.Fields("D0060").Value)
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0070 = ""
                    Else
                        mod74DBマスタ定義.M_SWAK.D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0080 = ""
                    Else
                        mod74DBマスタ定義.M_SWAK.D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0090 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0090 = CInt(.Fields("D0090").Value)
                    End If
                    If IsDBNull(.Fields("D0100").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0100 = ""
                    Else
                        mod74DBマスタ定義.M_SWAK.D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0110 = 0
                    Else
                        mod74DBマスタ定義.M_SWAK.D0110 = CInt(.Fields("D0110").Value)
                    End If
                    If IsDBNull(.Fields("D0120").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0120 = ""
                    Else
                        mod74DBマスタ定義.M_SWAK.D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0130 = ""
                    Else
                        mod74DBマスタ定義.M_SWAK.D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) Then
                        mod74DBマスタ定義.M_SWAK.D0140 = ""
                    Else
                        mod74DBマスタ定義.M_SWAK.D0140 = .Fields("D0140").Value
                    End If

                    ' The whole table is emptied inside the loop, just before the first INSERT,
                    ' rather than before the read.
                    If bolOK = True Then
                        '全て削除
                        MSTDB.Execute("DELETE FROM M_SWAK")
                        bolOK = False
                    End If

                    ' The statement is rebuilt from scratch for every row, using the values just
                    ' copied into the shared M_SWAK record.
                    strSQL = ""
                    strSQL = strSQL & "INSERT INTO M_SWAK"
                    strSQL = strSQL & "(D0010"
                    strSQL = strSQL & ",D0020"
                    strSQL = strSQL & ",D0030"
                    strSQL = strSQL & ",D0040"
                    strSQL = strSQL & ",D0050"
                    strSQL = strSQL & ",D0060"
                    strSQL = strSQL & ",D0070"
                    strSQL = strSQL & ",D0080"
                    strSQL = strSQL & ",D0090"
                    strSQL = strSQL & ",D0100"
                    strSQL = strSQL & ",D0110"
                    strSQL = strSQL & ",D0120"
                    strSQL = strSQL & ",D0130"
                    strSQL = strSQL & ",D0140"
                    strSQL = strSQL & ")"

                    strSQL = strSQL & " VALUES "
                    ' Integer columns are concatenated bare. The text columns D0070, D0080, D0100,
                    ' D0120, D0130 and D0140 are quoted with their single quotes doubled.
                    strSQL = strSQL & "(" & mod74DBマスタ定義.M_SWAK.D0010
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0020
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0030
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0040
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0050
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0060
                    strSQL = strSQL & ",'" & Replace(mod74DBマスタ定義.M_SWAK.D0070, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(mod74DBマスタ定義.M_SWAK.D0080, "'", "''") & "'"
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0090
                    strSQL = strSQL & ",'" & Replace(mod74DBマスタ定義.M_SWAK.D0100, "'", "''") & "'"                 'Rev.6.11  Add 2018/09/20
                    strSQL = strSQL & "," & mod74DBマスタ定義.M_SWAK.D0110
                    strSQL = strSQL & ",'" & Replace(mod74DBマスタ定義.M_SWAK.D0120, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(mod74DBマスタ定義.M_SWAK.D0130, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(mod74DBマスタ定義.M_SWAK.D0140, "'", "''") & "'"
                    strSQL = strSQL & ")"

                    ' A failure partway through goes to the outer Catch, and this function makes
                    ' no rollback call. The DELETE and the INSERTs already run remain as they were
                    ' executed.
                    Call MSTDB.Execute(strSQL)

                    ' The cursor moves only after the row has been written, so each row read
                    ' produces exactly one INSERT.
                    mod74DBマスタ定義.RS_M_SWAK.MoveNext()

                Loop

                ' The recordset is closed only when the loop ends normally; an exception skips
                ' this Close.
                .Close()

            End With

            ' True means the loop reached EOF, including the case where no rows were read and
            ' nothing was deleted.
            MSTDB_IMPORT = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "MSTDB_IMPORT", oExcept.Message)
        End Try
    End Function

    'Rev.6.02 Add S Definition Module 名称 項目追加 2017/09/29
    Public Function M_TERM_GETALL(Optional ByVal DBKBN As String = "") As Boolean
        Dim intCNT As Integer
        Dim strSQL As String = ""

        M_TERM_GETALL = False

        Try
            ' There is no WHERE or ORDER BY, so which rows end up among the first five depends on
            ' the order the database returns.
            strSQL = "SELECT * FROM M_TERM"
            ' Only the exact text "SVR" reads through SVRDB. Any other value, including the
            ' default empty string, reads through MSTDB.
            If DBKBN = "SVR" Then
                mod74DBマスタ定義.RS_M_TERM = SVRDB.Execute(strSQL)
            Else
                mod74DBマスタ定義.RS_M_TERM = MSTDB.Execute(strSQL)
            End If

            With mod74DBマスタ定義.RS_M_TERM
                intCNT = 0
                Do Until .EOF
                    ' The array grows by one per row. If no rows come back, it is not resized and
                    ' keeps its previous contents while M_TERM_CNT becomes 0.
                    ReDim Preserve mod74DBマスタ定義.M_TERM_TB(intCNT)

                    ' A NULL D0010 becomes 0, and NULLs in the text columns D0020 to D0070 become
                    ' empty strings.
                    If IsDBNull(.Fields("D0010").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0010 = 0
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0020 = ""
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0030 = ""
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0040 = ""
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0050 = ""
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0060 = ""
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0070 = ""
                    Else
                        mod74DBマスタ定義.M_TERM_TB(intCNT).D0070 = .Fields("D0070").Value
                    End If

                    intCNT = intCNT + 1
                    ' The loop stops as soon as the fifth row is stored, without moving the
                    ' cursor, so at most five rows are loaded; a table of eight rows gives
                    ' M_TERM_CNT = 5.
                    If intCNT = 5 Then
                        Exit Do
                    End If
                    .MoveNext()
                Loop

                ' Callers should bound their loops by this count, which ranges from 0 to 5.
                M_TERM_CNT = intCNT

                ' The recordset is closed even when rows remain unread after the five-row cap.
                .Close()

            End With

            M_TERM_GETALL = True

        Catch oExcept As Exception
            '例外が発生した時の処理
            ERROR_MESSAGE("", "M_TERM_GETALL", oExcept.Message)
        End Try
    End Function

End Module
