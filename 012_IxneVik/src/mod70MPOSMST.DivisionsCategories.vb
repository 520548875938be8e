' Reads and writes the master tables M_BUMN, M_BSKB, M_BRUI and M_BRU2 through the shared MSTDB
' connection. Every function returns a Boolean instead of throwing, and state passes through
' module-level variables rather than parameters. Insert, update and delete read the single-record
' variables (M_BUMN, M_BSKB, M_BRUI, M_BRU2), so callers must fill those first. Get functions
' write into those same variables, and list functions fill the *_TB arrays and set the matching
' *_CNT counts. Any exception is passed to ERROR_MESSAGE with the function name, and the function
' then returns False.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Web

Partial Module mod70MPOSMST

    '------------------------------------------------------------------------------
    '機能：物産マスタレコードの更新(その２)
    '引数：
    '戻値：True-更新成功、False-更新失敗
    '------------------------------------------------------------------------------
    Public Function M_BUMN_UPD2() As Boolean
        ' The result is preset to False and becomes True only after Execute returns without
        ' throwing, so a failure while building the SQL or running it leaves False.
        M_BUMN_UPD2 = False

        Try
            Dim SQL As String = ""

            SQL = SQL & "UPDATE M_BUMN"
            ' Each text value has its single quotes doubled before it is wrapped in quotes, so a
            ' name like O'Hara goes into the SQL as 'O''Hara'.
            SQL = SQL & "   SET D0110 = '" & Replace(M_BUMN.D0110, "'", "''") & "'"
            SQL = SQL & "     , D0120 = '" & Replace(M_BUMN.D0120, "'", "''") & "'"
            SQL = SQL & "     , D0130 = '" & Replace(M_BUMN.D0130, "'", "''") & "'"
            SQL = SQL & "     , D0140 = '" & Replace(M_BUMN.D0140, "'", "''") & "'"
            ' The key is joined without quotes, so D0010 must hold a numeric value. If no row
            ' matches, the UPDATE changes nothing and the function still returns True.
            SQL = SQL & " WHERE D0010 =  " & M_BUMN.D0010

            MSTDB.Execute(SQL)

            M_BUMN_UPD2 = True

        Catch ex As Exception
            ' The result stays False here, and the caller learns of the failure only through the
            ' return value and whatever ERROR_MESSAGE does.
            ERROR_MESSAGE("", "M_BUMN_UPD2", ex.Message)
        Finally

        End Try

    End Function

    '------------------------------------------------------------------------------
    '機能：物産マスタレコードの更新(その３)
    '引数：
    '戻値：True-更新成功、False-更新失敗
    '------------------------------------------------------------------------------
    Public Function M_BUMN_UPD3() As Boolean
        ' Writes D0170 to D0200, a separate column group from M_BUMN_UPD2's D0110 to D0140. The
        ' two can therefore be called one after the other for the same D0010 without overwriting
        ' each other's columns.
        M_BUMN_UPD3 = False

        Try
            Dim SQL As String = ""

            SQL = SQL & "UPDATE M_BUMN"
            SQL = SQL & "   SET D0170 = '" & Replace(M_BUMN.D0170, "'", "''") & "'"
            SQL = SQL & "     , D0180 = '" & Replace(M_BUMN.D0180, "'", "''") & "'"
            SQL = SQL & "     , D0190 = '" & Replace(M_BUMN.D0190, "'", "''") & "'"
            SQL = SQL & "     , D0200 = '" & Replace(M_BUMN.D0200, "'", "''") & "'"
            SQL = SQL & " WHERE D0010 =  " & M_BUMN.D0010

            MSTDB.Execute(SQL)

            M_BUMN_UPD3 = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN_UPD3", ex.Message)
        Finally

        End Try

    End Function
    '-----------------------------------------------
    '機能：物産マスタレコードの削除
    '引数：
    '戻値：True-削除成功、False-削除失敗
    '-----------------------------------------------
    Public Function M_BUMN_DEL() As Boolean
        M_BUMN_DEL = False

        Try
            Dim SQL As String = ""

            ' Only the M_BUMN row whose key matches M_BUMN.D0010 is removed. A key that matches
            ' nothing still counts as success.
            SQL = "DELETE FROM M_BUMN WHERE D0010 = " & M_BUMN.D0010
            MSTDB.Execute(SQL)

            M_BUMN_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN_DEL", ex.Message)
        Finally

        End Try

    End Function
    '------------------------------------------------------------------------------
    '機能：物産マスタレコードの一覧を取得
    '引数：部門
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BUMN_TANA_SYUKEI(Optional ByVal KUBUN As String = "") As Boolean
        ' Fills M_BUMN_TB with one entry per M_BUMN row that has stock, each carrying the summed
        ' stock amount as ZAIKO.
        M_BUMN_TANA_SYUKEI = False

        Try
            Dim SQLSUB As String = ""
            ' For each M_ITEM.D0070 group, multiplies D_TANA.D0030 by M_ITEM.D0060 per row and
            ' sums the products. For example, two rows in group 5 with 3 × 100 and 2 × 50 give
            ' KINGAKU = 400.
            SQLSUB = SQLSUB & "SELECT M_ITEM.D0070, SUM(D_TANA.D0030 * M_ITEM.D0060) AS KINGAKU"
            ' With the LEFT JOIN, a D_TANA row with no matching item falls into a group whose
            ' D0070 is NULL. Because NULL never satisfies the equality in the outer join, that
            ' group's amount is dropped from the result.
            SQLSUB = SQLSUB & "  FROM D_TANA LEFT JOIN M_ITEM ON D_TANA.D0020 = M_ITEM.D0010"
            SQLSUB = SQLSUB & " GROUP BY M_ITEM.D0070"

            Dim SQL As String = ""
            SQL = SQL & "SELECT A.D0010, A.D0030, A.D0150, B.KINGAKU"
            ' The INNER JOIN means an M_BUMN row appears only if some item group has a D0070 equal
            ' to its D0010. Rows with no matching group are left out rather than shown with zero.
            SQL = SQL & "  FROM M_BUMN A INNER JOIN (" & SQLSUB & ") B ON A.D0010 = B.D0070"
            If KUBUN <> "" Then
                ' An empty KUBUN returns every row. Any other value goes through CInt, so a
                ' non-numeric string throws, and the function then returns False without touching
                ' the array or count.
                SQL = SQL & " WHERE A.D0150 = " & CInt(KUBUN)
            End If
            ' Rows are sorted by D0150 and then D0010, and M_BUMN_TB keeps that order.
            SQL = SQL & " ORDER BY A.D0150, A.D0010"


            RS_M_BUMN = MSTDB.Execute(SQL)
            With RS_M_BUMN
                Dim intCnt As Integer = 0
                Do Until .EOF
                    ' Each row grows the array by one while keeping earlier entries, so after n
                    ' rows its upper bound is n - 1. With no rows the array is never resized and
                    ' keeps whatever it held before, so callers should rely on M_BUMN_CNT, not the
                    ' array length.
                    ReDim Preserve M_BUMN_TB(intCnt)

                    '物産コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BUMN_TB(intCnt).D0010 = 0
                    Else
                        M_BUMN_TB(intCnt).D0010 = .Fields("D0010").Value
                    End If
                    '物産名
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BUMN_TB(intCnt).D0030 = ""
                    Else
                        M_BUMN_TB(intCnt).D0030 = .Fields("D0030").Value
                    End If
                    '部門
                    If IsDBNull(.Fields("D0150").Value) Then
                        M_BUMN_TB(intCnt).D0150 = 0
                    Else
                        M_BUMN_TB(intCnt).D0150 = .Fields("D0150").Value
                    End If
                    '在庫金額をセット
                    If IsDBNull(.Fields("KINGAKU").Value) Then
                        ' A NULL sum becomes 0 instead of raising on assignment. This happens when
                        ' every product in the group is NULL.
                        M_BUMN_TB(intCnt).ZAIKO = 0
                    Else
                        M_BUMN_TB(intCnt).ZAIKO = .Fields("KINGAKU").Value
                    End If

                    intCnt += 1
                    .MoveNext()
                Loop

                ' The count is written only after the loop finishes. If a row throws partway
                ' through, the array may already be partly overwritten while the count still holds
                ' its previous value.
                M_BUMN_CNT = intCnt

                .Close()
            End With
            RS_M_BUMN = Nothing

            M_BUMN_TANA_SYUKEI = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN_TANA_SYUKEI", ex.Message)
        Finally

        End Try

    End Function
    '------------------------------------------------------------------------------
    '機能：部レコードの取得
    '引数：部コード
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BSKB_GET(ByVal intBSKB As Integer) As Boolean
        M_BSKB_GET = False

        Try
            Dim SQL As String

            SQL = ""
            ' Fetches at most one M_BSKB row for the given key and copies it into M_BSKB. The
            ' recordset variable it uses is also used by the M_BRUI functions.
            SQL = "SELECT * FROM M_BSKB WHERE D0010 = " & intBSKB
            RS_M_BRUI = MSTDB.Execute(SQL)
            With RS_M_BRUI
                ' With no matching row, M_BSKB is left unchanged and the result stays False. A
                ' False return therefore means either "not found" or an error.
                If Not .EOF Then
                    '部コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BSKB.D0010 = 0
                    Else
                        M_BSKB.D0010 = .Fields("D0010").Value
                    End If
                    '部名
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BSKB.D0020 = ""
                    Else
                        M_BSKB.D0020 = .Fields("D0020").Value
                    End If

                    ' True is set only when a row was copied, so a caller can use the return value
                    ' to tell whether the key exists.
                    M_BSKB_GET = True
                End If

                .Close()

            End With
            RS_M_BRUI = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BSKB_GET", ex.Message)
        Finally

        End Try

    End Function

    '------------------------------------------------------------------------------
    '機能：部レコードの一覧を取得
    '引数：なし
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BSKB_GETALL() As Boolean
        M_BSKB_GETALL = False

        Try
            Dim SQL As String

            ' Reads the whole table with no filter. The ORDER BY makes M_BSKB_TB follow ascending
            ' D0010.
            SQL = "SELECT * FROM M_BSKB"
            SQL = SQL & " ORDER BY D0010"
            RS_M_BSKB = MSTDB.Execute(SQL)
            With RS_M_BSKB
                Dim intCnt As Integer = 0
                Do Until .EOF
                    ReDim Preserve M_BSKB_TB(intCnt)

                    '部コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BSKB_TB(intCnt).D0010 = 0
                    Else
                        M_BSKB_TB(intCnt).D0010 = .Fields("D0010").Value
                    End If
                    '部名
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BSKB_TB(intCnt).D0020 = ""
                    Else
                        M_BSKB_TB(intCnt).D0020 = .Fields("D0020").Value
                    End If

                    intCnt += 1
                    .MoveNext()
                Loop

                ' Zero rows set M_BSKB_CNT to 0 but leave M_BSKB_TB as it was, so loops should
                ' stop at the count.
                M_BSKB_CNT = intCnt

                .Close()
            End With
            RS_M_BSKB = Nothing

            M_BSKB_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BSKB_GETALL", ex.Message)
        Finally

        End Try

    End Function
    '-----------------------------------------------
    '機能：部マスタレコードの挿入
    '引数：なし
    '戻値：True-挿入成功、False-挿入失敗
    '-----------------------------------------------
    Public Function M_BSKB_INS() As Boolean
        M_BSKB_INS = False

        Try
            Dim SQL As String
            SQL = ""
            SQL = SQL & "INSERT INTO M_BSKB"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            ' The numeric key goes in unquoted and the name goes in quoted with its quotes
            ' doubled. A key of 3 and name A'B produce VALUES ( 3,'A''B').
            SQL = SQL & "( " & M_BSKB.D0010
            SQL = SQL & ",'" & Replace(M_BSKB.D0020, "'", "''") & "'"
            SQL = SQL & ")"

            ' The finished statement is handed to TraceOut before it is executed, so it is passed
            ' along even when the insert fails afterwards.
            TraceOut(SQL, 0)

            ' If the key already exists or the insert is otherwise refused by the database,
            ' Execute throws, the catch runs and the function returns False.
            MSTDB.Execute(SQL)

            M_BSKB_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BSKB_INS", ex.Message)
        Finally

        End Try

    End Function
    '------------------------------------------------------------------------------
    '機能：部レコードの更新
    '引数：なし
    '戻値：True-更新成功、False-更新失敗
    '------------------------------------------------------------------------------
    Public Function M_BSKB_UPD() As Boolean
        M_BSKB_UPD = False

        Try
            Dim SQL As String

            SQL = ""
            SQL = SQL & "UPDATE M_BSKB"
            SQL = SQL & "   SET D0020 = '" & Replace(M_BSKB.D0020, "'", "''") & "'"
            ' Only the name column changes, and the key selects the row. Renaming a key is
            ' therefore not possible here; it needs a delete followed by an insert.
            SQL = SQL & " WHERE D0010 =  " & M_BSKB.D0010

            MSTDB.Execute(SQL)

            M_BSKB_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BSKB_UPD", ex.Message)
        Finally

        End Try

    End Function
    '-----------------------------------------------
    '機能：部マスタレコードの削除
    '引数：なし
    '戻値：True-削除成功、False-削除失敗
    '-----------------------------------------------
    Public Function M_BSKB_DEL() As Boolean
        M_BSKB_DEL = False

        Try
            Dim SQL As String

            ' Removes only the M_BSKB row. No other table is touched, unlike M_BRUI_DEL.
            SQL = "DELETE FROM M_BSKB WHERE D0010 = " & M_BSKB.D0010

            MSTDB.Execute(SQL)

            M_BSKB_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_BSKB_DEL", ex.Message)
        Finally

        End Try
    End Function

    '------------------------------------------------------------------------------
    '機能：部綴レコードの取得
    '引数：部綴コード
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BRUI_GET(ByVal intBRUI As Integer) As Boolean
        M_BRUI_GET = False

        Try
            Dim SQL As String

            SQL = ""
            ' Same pattern as M_BSKB_GET: returns True and fills M_BRUI only when a row with key
            ' intBRUI exists.
            SQL = "SELECT * FROM M_BRUI WHERE D0010 = " & intBRUI
            RS_M_BRUI = MSTDB.Execute(SQL)
            With RS_M_BRUI
                If Not .EOF Then
                    '部綴コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BRUI.D0010 = 0
                    Else
                        M_BRUI.D0010 = .Fields("D0010").Value
                    End If
                    '部綴名
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BRUI.D0020 = ""
                    Else
                        M_BRUI.D0020 = .Fields("D0020").Value
                    End If

                    M_BRUI_GET = True
                End If

                .Close()

            End With
            RS_M_BRUI = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRUI_GET", ex.Message)
        Finally

        End Try

    End Function

    '------------------------------------------------------------------------------
    '機能：部綴レコードの一覧を取得
    '引数：部門(省略時は全件)
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BRUI_GETALL(Optional ByVal intBUMN As Integer = 0) As Boolean
        M_BRUI_GETALL = False

        Try
            Dim SQL As String

            SQL = "SELECT * FROM M_BRUI"
            ' 0 means no filter, so every record is returned. Any other value filters on D0010.
            If intBUMN <> 0 Then
                SQL = SQL & " WHERE D0010 = " & intBUMN
            End If
            SQL = SQL & " ORDER BY D0010"
            ' M_BRUI_TB and M_BRUI_CNT follow the same grow-by-one rule as the other list
            ' functions, with ascending D0010 order.
            RS_M_BRUI = MSTDB.Execute(SQL)
            With RS_M_BRUI
                Dim intCnt As Integer = 0
                Do Until .EOF
                    ReDim Preserve M_BRUI_TB(intCnt)

                    '部綴コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BRUI_TB(intCnt).D0010 = 0
                    Else
                        M_BRUI_TB(intCnt).D0010 = .Fields("D0010").Value
                    End If
                    '部綴名
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BRUI_TB(intCnt).D0020 = ""
                    Else
                        M_BRUI_TB(intCnt).D0020 = .Fields("D0020").Value
                    End If

                    intCnt += 1
                    .MoveNext()
                Loop

                M_BRUI_CNT = intCnt

                .Close()
            End With
            RS_M_BRUI = Nothing

            M_BRUI_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRUI_GETALL", ex.Message)
        Finally

        End Try

    End Function
    '-----------------------------------------------
    '機能：部綴マスタレコードの挿入
    '引数：なし
    '戻値：True-挿入成功、False-挿入失敗
    '-----------------------------------------------
    Public Function M_BRUI_INS() As Boolean
        M_BRUI_INS = False

        Try
            Dim SQL As String
            SQL = ""
            SQL = SQL & "INSERT INTO M_BRUI"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            SQL = SQL & "( " & M_BRUI.D0010
            SQL = SQL & ",'" & Replace(M_BRUI.D0020, "'", "''") & "'"
            SQL = SQL & ")"

            TraceOut(SQL, 0)

            MSTDB.Execute(SQL)

            M_BRUI_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRUI_INS", ex.Message)
        Finally

        End Try

    End Function
    '------------------------------------------------------------------------------
    '機能：部綴レコードの更新
    '引数：なし
    '戻値：True-更新成功、False-更新失敗
    '------------------------------------------------------------------------------
    Public Function M_BRUI_UPD() As Boolean
        M_BRUI_UPD = False

        Try
            Dim SQL As String

            SQL = ""
            SQL = SQL & "UPDATE M_BRUI"
            SQL = SQL & "   SET D0020 = '" & Replace(M_BRUI.D0020, "'", "''") & "'"
            SQL = SQL & " WHERE D0010 =  " & M_BRUI.D0010

            MSTDB.Execute(SQL)

            M_BRUI_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRUI_UPD", ex.Message)
        Finally

        End Try

    End Function
    '-----------------------------------------------
    '機能：部綴マスタレコードの削除
    '引数：なし
    '戻値：True-削除成功、False-削除失敗
    '-----------------------------------------------
    Public Function M_BRUI_DEL() As Boolean
        M_BRUI_DEL = False

        Try
            Dim SQL As String

            ' Deletes from M_BRUI, then removes M_BRU2 and M_BRU3 rows with the same D0010, as
            ' three separate statements run in this order. If a later statement throws, the
            ' earlier deletions have already been executed and the function returns False.
            SQL = "DELETE FROM M_BRUI WHERE D0010 = " & M_BRUI.D0010
            MSTDB.Execute(SQL)
            SQL = "DELETE FROM M_BRU2 WHERE D0010 = " & M_BRUI.D0010
            MSTDB.Execute(SQL)
            SQL = "DELETE FROM M_BRU3 WHERE D0010 = " & M_BRUI.D0010
            MSTDB.Execute(SQL)

            M_BRUI_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRUI_DEL", ex.Message)
        Finally

        End Try
    End Function

    '------------------------------------------------------------------------------
    '機能：属レコードの取得
    '引数：部綴コード、属
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BRU2_GET(ByVal intBRUI As Integer, ByVal intBRU2 As Integer) As Boolean
        M_BRU2_GET = False

        Try
            Dim SQL As String

            SQL = ""
            ' M_BRU2 rows are identified by the pair D0010 and D0020. Both values must match, so
            ' D0010 = 2 with D0020 = 7 finds only that one row.
            SQL = "SELECT * FROM M_BRU2 WHERE D0010 = " & intBRUI & " AND D0020 = " & intBRU2
            RS_M_BRU2 = MSTDB.Execute(SQL)
            With RS_M_BRU2
                If Not .EOF Then
                    '部綴コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BRU2.D0010 = 0
                    Else
                        M_BRU2.D0010 = .Fields("D0010").Value
                    End If
                    '属
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BRU2.D0020 = 0
                    Else
                        M_BRU2.D0020 = .Fields("D0020").Value
                    End If
                    '属名
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BRU2.D0030 = ""
                    Else
                        M_BRU2.D0030 = .Fields("D0030").Value
                    End If

                    ' Only at this point is a match confirmed. Without a row, M_BRU2 keeps its
                    ' earlier contents.
                    M_BRU2_GET = True
                End If

                .Close()

            End With
            RS_M_BRU2 = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRU2_GET", ex.Message)
        Finally

        End Try

    End Function

    '------------------------------------------------------------------------------
    '機能：属レコードの一覧を取得
    '引数：部綴コード(省略時は全件)
    '戻値：True-取得成功、False-取得失敗
    '------------------------------------------------------------------------------
    Public Function M_BRU2_GETALL(Optional ByVal intBRUI As Integer = 0) As Boolean
        M_BRU2_GETALL = False

        Try
            Dim SQL As String

            SQL = "SELECT * FROM M_BRU2"
            ' A D0010 of 0 cannot be used as a filter, because 0 is the sentinel for returning
            ' every row.
            If intBRUI <> 0 Then
                SQL = SQL & " WHERE D0010 = " & intBRUI
            End If
            ' Sorting by both keys groups each D0010's entries together, ordered by D0020, in
            ' M_BRU2_TB.
            SQL = SQL & " ORDER BY D0010, D0020"
            RS_M_BRU2 = MSTDB.Execute(SQL)
            With RS_M_BRU2
                Dim intCnt As Integer = 0
                Do Until .EOF
                    ' Grows M_BRU2_TB one entry per row while keeping earlier entries, so
                    ' M_BRU2_CNT, not the array length, gives the number of valid entries after a
                    ' call that returns no rows.
                    ReDim Preserve M_BRU2_TB(intCnt)

                    '部綴コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BRU2_TB(intCnt).D0010 = 0
                    Else
                        M_BRU2_TB(intCnt).D0010 = .Fields("D0010").Value
                    End If
                    '属
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BRU2_TB(intCnt).D0020 = 0
                    Else
                        M_BRU2_TB(intCnt).D0020 = .Fields("D0020").Value
                    End If
                    '属名
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BRU2_TB(intCnt).D0030 = ""
                    Else
                        M_BRU2_TB(intCnt).D0030 = .Fields("D0030").Value
                    End If

                    intCnt += 1
                    .MoveNext()
                Loop

                M_BRU2_CNT = intCnt

                .Close()
            End With
            RS_M_BRU2 = Nothing

            M_BRU2_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRU2_GETALL", ex.Message)
        Finally

        End Try

    End Function
    '-----------------------------------------------
    '機能：属マスタレコードの挿入
    '引数：なし
    '戻値：True-挿入成功、False-挿入失敗
    '-----------------------------------------------
    Public Function M_BRU2_INS() As Boolean
        M_BRU2_INS = False

        Try
            Dim SQL As String

            SQL = ""
            SQL = SQL & "INSERT INTO M_BRU2"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ",D0030"
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            ' Both key parts are numeric and joined unquoted, and only D0030 is quoted with its
            ' quotes doubled. For example, 2, 7 and X'Y produce VALUES ( 2, 7,'X''Y').
            SQL = SQL & "( " & M_BRU2.D0010
            SQL = SQL & ", " & M_BRU2.D0020
            SQL = SQL & ",'" & Replace(M_BRU2.D0030, "'", "''") & "'"
            SQL = SQL & ")"

            ' As in the other inserts, the statement goes to TraceOut first, and a failure in
            ' Execute afterwards leaves the result False.
            TraceOut(SQL, 0)

            MSTDB.Execute(SQL)

            M_BRU2_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_BRU2_INS", ex.Message)
        Finally

        End Try
    End Function

End Module
