' Reads and writes rows of the M_BRU2, M_BRU3 and M_ITEM tables through the shared MSTDB
' connection, building each SQL statement as a concatenated string. The write methods take their
' keys and values from the module-level records M_BRU2 and M_BRU3, so a caller fills the record
' before calling an _UPD, _DEL or _INS method. The read methods copy rows into M_BRU3, into
' M_BRU3_TB with M_BRU3_CNT, or into M_ITEM_TB with M_ITEM_CNT. They read through the RS_M_BRU3
' and RS_M_ITEM recordsets, which are closed and set to Nothing once the rows are copied. Every
' method starts at False, sets True only after its statements run, and on an exception reports the
' message through ERROR_MESSAGE and returns False. With Option Strict Off, field values are
' assigned to typed members by implicit conversion.
Option Strict Off
Option Explicit On
Imports ADODB

Partial Module mod70MPOSMST

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU2）の更新を行う
    '
    ' 返り値    ：True  - 更新完了
    '             False - 更新失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU2_UPD() As Boolean

        ' Setting False first means any exception caught below leaves this as the result.
        M_BRU2_UPD = False

        Try
            Dim wk_sql As String

            wk_sql = ""
            wk_sql = wk_sql & "UPDATE M_BRU2"
            ' Each apostrophe is doubled so the value stays inside the quoted literal; for
            ' example, it's becomes 'it''s'.
            wk_sql = wk_sql & "   SET D0030 = '" & Replace(M_BRU2.D0030, "'", "''") & "'"
            ' The key values are inserted unquoted by CStr, so they are compared as numbers; with
            ' D0010 = 3 and D0020 = 12 the clause reads WHERE D0010 =  3 AND D0020 =  12.
            wk_sql = wk_sql & " WHERE D0010 =  " & CStr(M_BRU2.D0010)
            wk_sql = wk_sql & "   AND D0020 =  " & CStr(M_BRU2.D0020)

            ' An UPDATE that matches no row raises no error, so True is returned even when nothing
            ' changed.
            MSTDB.Execute(wk_sql)

            M_BRU2_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU2_UPD", ex.Message)
        End Try

    End Function

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU2）の削除を行う
    '
    ' 返り値    ：True  - 削除完了
    '             False - 削除失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU2_DEL() As Boolean

        M_BRU2_DEL = False

        Try
            Dim wk_sql As String

            '商品明細を削除
            wk_sql = "DELETE FROM M_BRU3 WHERE D0010 = " & CStr(M_BRU2.D0010) & " AND D0020 = " & CStr(M_BRU2.D0020)

            MSTDB.Execute(wk_sql)

            'トレーラからの削除
            wk_sql = "DELETE FROM M_BRU2 WHERE D0010 = " & CStr(M_BRU2.D0010) & " AND D0020 = " & CStr(M_BRU2.D0020)

            MSTDB.Execute(wk_sql)

            M_BRU2_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU2_DEL", ex.Message)
        End Try

    End Function

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU3）の読込を行う
    '
    ' 返り値    ：True  - 読込成功
    '             False - 読込失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU3_GET(ByVal intBRUI As Integer, ByVal intBRU2 As Integer, ByVal intBRU3 As Integer) As Boolean

        M_BRU3_GET = False

        Try
            Dim wk_sql As String

            wk_sql = ""
            ' All three keys must match; only the first row of the result is copied below.
            wk_sql = "SELECT * FROM M_BRU3 WHERE D0010 = " & CStr(intBRUI) & " AND D0020 = " & CStr(intBRU2) & " AND D0030 = " & CStr(intBRU3)

            RS_M_BRU3 = MSTDB.Execute(wk_sql)

            With RS_M_BRU3

                ' When no row matches, M_BRU3 keeps whatever it held before and False is returned,
                ' so the result doubles as an existence check.
                If Not .EOF Then

                    ' A null key column becomes Nothing, the default value of the member's type,
                    ' while a null D0040 becomes an empty string.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BRU3.D0010 = Nothing
                    Else
                        M_BRU3.D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BRU3.D0020 = Nothing
                    Else
                        M_BRU3.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BRU3.D0030 = Nothing
                    Else
                        M_BRU3.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        M_BRU3.D0040 = ""
                    Else
                        M_BRU3.D0040 = .Fields("D0040").Value
                    End If

                    M_BRU3_GET = True

                End If

                ' The recordset is closed whether or not a row was found, and then the shared
                ' reference is released.
                Call .Close()
            End With

            '取得レコードセットの開放
            RS_M_BRU3 = Nothing

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU3_GET", ex.Message)
        End Try

    End Function

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU3）の読込を行う
    '
    ' 返り値    ：True  - 読込成功
    '             False - 読込失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU3_GETALL(ByVal intBRUI As Integer, ByVal intBRU2 As Integer) As Boolean

        M_BRU3_GETALL = False

        Try
            Dim i As Integer
            Dim wk_sql As String

            wk_sql = ""
            wk_sql = wk_sql & "SELECT * FROM M_BRU3"

            ' Comparing an Integer with Nothing compares it with 0, so intBRUI = 0 drops the WHERE
            ' clause and loads every row, ignoring intBRU2. For example, (0, 5) returns the whole
            ' table, while (2, 5) returns only rows with D0010 = 2 and D0020 = 5.
            If intBRUI <> Nothing Then
                wk_sql = wk_sql & " WHERE D0010 = " & CStr(intBRUI)
                wk_sql = wk_sql & "   AND D0020 = " & CStr(intBRU2)
            End If

            ' Sorting on the full key keeps M_BRU3_TB ordered by D0010, then D0020, then D0030.
            wk_sql = wk_sql & " ORDER BY D0010, D0020, D0030"

            RS_M_BRU3 = MSTDB.Execute(wk_sql)

            i = 0

            With RS_M_BRU3

                While Not .EOF

                    ' ReDim Preserve grows the array by one slot per row and keeps the earlier
                    ' entries, so after n rows the upper bound is n - 1. With no rows the array is
                    ' untouched and may still hold entries from an earlier call, so callers should
                    ' read only the first M_BRU3_CNT entries.
                    ReDim Preserve M_BRU3_TB(i)

                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BRU3_TB(i).D0010 = Nothing
                    Else
                        M_BRU3_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BRU3_TB(i).D0020 = Nothing
                    Else
                        M_BRU3_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BRU3_TB(i).D0030 = Nothing
                    Else
                        M_BRU3_TB(i).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        M_BRU3_TB(i).D0040 = ""
                    Else
                        M_BRU3_TB(i).D0040 = .Fields("D0040").Value
                    End If

                    i = i + 1
                    .MoveNext()
                End While

                ' The count is set only after the loop finishes; if an exception occurs first,
                ' M_BRU3_CNT keeps its previous value.
                M_BRU3_CNT = i

                Call .Close()
            End With

            '取得レコードセットの開放
            RS_M_BRU3 = Nothing

            ' True is returned even when no row was read, so an empty result must be detected
            ' through M_BRU3_CNT = 0.
            M_BRU3_GETALL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU3_GETALL", ex.Message)
        End Try

    End Function

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU3）の追加を行う
    '
    ' 返り値    ：True  - 追加完了
    '             False - 追加失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU3_INS() As Boolean

        M_BRU3_INS = False

        Try
            Dim wk_sql As String

            wk_sql = ""
            wk_sql = wk_sql & "INSERT INTO M_BRU3"
            wk_sql = wk_sql & "(D0010"
            wk_sql = wk_sql & ",D0020"
            wk_sql = wk_sql & ",D0030"
            wk_sql = wk_sql & ",D0040"
            wk_sql = wk_sql & ")"
            wk_sql = wk_sql & " VALUES "
            ' D0010 to D0030 are written unquoted through CStr, and only D0040 is quoted, with its
            ' apostrophes doubled.
            wk_sql = wk_sql & "( " & CStr(M_BRU3.D0010)
            wk_sql = wk_sql & ", " & CStr(M_BRU3.D0020)
            wk_sql = wk_sql & ", " & CStr(M_BRU3.D0030)
            wk_sql = wk_sql & ",'" & Replace(M_BRU3.D0040, "'", "''") & "'"
            wk_sql = wk_sql & ")"

            ' The complete statement is traced before it runs, so the SQL of an insert that later
            ' fails is still recorded.
            Call TraceOut(wk_sql, 0)

            ' If the database rejects the row, Execute throws and the Catch reports the error and
            ' returns False.
            MSTDB.Execute(wk_sql)

            M_BRU3_INS = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU3_INS", ex.Message)
        End Try

    End Function

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU3）の更新を行う
    '
    ' 返り値    ：True  - 更新完了
    '             False - 更新失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU3_UPD() As Boolean

        M_BRU3_UPD = False

        Try
            Dim wk_sql As String

            wk_sql = ""
            wk_sql = wk_sql & "UPDATE M_BRU3"
            ' Only D0040 changes; the three key columns select the row and are themselves left as
            ' they are.
            wk_sql = wk_sql & "   SET D0040 = '" & Replace(M_BRU3.D0040, "'", "''") & "'"
            wk_sql = wk_sql & " WHERE D0010 =  " & CStr(M_BRU3.D0010)
            wk_sql = wk_sql & "   AND D0020 =  " & CStr(M_BRU3.D0020)
            wk_sql = wk_sql & "   AND D0030 =  " & CStr(M_BRU3.D0030)

            MSTDB.Execute(wk_sql)

            M_BRU3_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU3_UPD", ex.Message)
        End Try

    End Function

    '============================================================================
    ' 機能      ：構成マスタ（M_BRU3）の削除を行う
    '
    ' 返り値    ：True  - 削除完了
    '             False - 削除失敗
    '
    ' 機能説明  ：
    '
    ' 備考      ：
    '============================================================================
    Public Function M_BRU3_DEL() As Boolean

        M_BRU3_DEL = False

        Try
            Dim wk_sql As String

            'M_BRU3の削除
            wk_sql = "DELETE FROM M_BRU3 WHERE D0010 = " & CStr(M_BRU3.D0010) & " AND D0020 = " & CStr(M_BRU3.D0020) & " AND D0030 = " & CStr(M_BRU3.D0030)

            MSTDB.Execute(wk_sql)

            M_BRU3_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BRU3_DEL", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads into M_ITEM_TB every M_ITEM row whose D0070 equals intBRUI, filling from slot 0, and
    ''' sets M_ITEM_CNT to the number of rows stored.
    ''' </summary>
    Public Function M_ITEM_GET_BRUI(ByVal intBRUI As Short) As Boolean

        M_ITEM_GET_BRUI = False

        Try
            Dim i As Short
            ' There is no ORDER BY, so rows are stored in whatever order the database returns
            ' them.
            Dim wk_sql As String = "SELECT * FROM M_ITEM WHERE D0070 = " & CStr(intBRUI)

            RS_M_ITEM = MSTDB.Execute(wk_sql)

            i = 0

            With RS_M_ITEM

                ' Unlike M_BRU3_GETALL, this loop never resizes the array: rows overwrite the
                ' existing M_ITEM_TB from slot 0, so it must already be dimensioned, and entries
                ' past M_ITEM_CNT keep data from earlier loads.
                While Not .EOF

                    ' Null text columns are stored as empty strings, and the other columns are
                    ' stored as Nothing, their type's default.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_ITEM_TB(i).D0010 = ""
                    Else
                        M_ITEM_TB(i).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        M_ITEM_TB(i).D0020 = ""
                    Else
                        M_ITEM_TB(i).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        M_ITEM_TB(i).D0030 = ""
                    Else
                        M_ITEM_TB(i).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        M_ITEM_TB(i).D0040 = ""
                    Else
                        M_ITEM_TB(i).D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        M_ITEM_TB(i).D0050 = Nothing
                    Else
                        ' CInt rounds a fractional value to the nearest integer, sending ties to
                        ' the even one (2.5 becomes 2). A value outside the Integer range throws,
                        ' which ends the load with False.
                        M_ITEM_TB(i).D0050 = CInt(.Fields("D0050").Value)
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        M_ITEM_TB(i).D0060 = Nothing
                    Else
                        M_ITEM_TB(i).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        M_ITEM_TB(i).D0070 = Nothing
                    Else
                        M_ITEM_TB(i).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0075").Value) Then
                        M_ITEM_TB(i).D0075 = Nothing
                    Else
                        M_ITEM_TB(i).D0075 = .Fields("D0075").Value
                    End If

                    If IsDBNull(.Fields("D0076").Value) Then
                        M_ITEM_TB(i).D0076 = Nothing
                    Else
                        M_ITEM_TB(i).D0076 = .Fields("D0076").Value
                    End If

                    If IsDBNull(.Fields("D0078").Value) Then
                        M_ITEM_TB(i).D0078 = Nothing
                    Else
                        M_ITEM_TB(i).D0078 = .Fields("D0078").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        M_ITEM_TB(i).D0080 = ""
                    Else
                        M_ITEM_TB(i).D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        M_ITEM_TB(i).D0090 = ""
                    Else
                        M_ITEM_TB(i).D0090 = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) Then
                        M_ITEM_TB(i).D0100 = ""
                    Else
                        M_ITEM_TB(i).D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) Then
                        M_ITEM_TB(i).D0110 = ""
                    Else
                        M_ITEM_TB(i).D0110 = .Fields("D0110").Value
                    End If

                    If IsDBNull(.Fields("D0120").Value) Then
                        M_ITEM_TB(i).D0120 = ""
                    Else
                        M_ITEM_TB(i).D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        M_ITEM_TB(i).D0130 = ""
                    Else
                        M_ITEM_TB(i).D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) Then
                        M_ITEM_TB(i).D0140 = ""
                    Else
                        M_ITEM_TB(i).D0140 = .Fields("D0140").Value
                    End If

                    If IsDBNull(.Fields("D0150").Value) Then
                        M_ITEM_TB(i).D0150 = ""
                    Else
                        M_ITEM_TB(i).D0150 = .Fields("D0150").Value
                    End If

                    If IsDBNull(.Fields("D0160").Value) Then
                        M_ITEM_TB(i).D0160 = ""
                    Else
                        M_ITEM_TB(i).D0160 = .Fields("D0160").Value
                    End If

                    If IsDBNull(.Fields("D0170").Value) Then
                        M_ITEM_TB(i).D0170 = ""
                    Else
                        M_ITEM_TB(i).D0170 = .Fields("D0170").Value
                    End If

                    If IsDBNull(.Fields("D0180").Value) Then
                        M_ITEM_TB(i).D0180 = ""
                    Else
                        M_ITEM_TB(i).D0180 = .Fields("D0180").Value
                    End If

                    If IsDBNull(.Fields("D0190").Value) Then
                        M_ITEM_TB(i).D0190 = ""
                    Else
                        M_ITEM_TB(i).D0190 = .Fields("D0190").Value
                    End If

                    If IsDBNull(.Fields("D0200").Value) Then
                        M_ITEM_TB(i).D0200 = ""
                    Else
                        M_ITEM_TB(i).D0200 = .Fields("D0200").Value
                    End If

                    If IsDBNull(.Fields("D0210").Value) Then
                        M_ITEM_TB(i).D0210 = ""
                    Else
                        M_ITEM_TB(i).D0210 = .Fields("D0210").Value
                    End If

                    If IsDBNull(.Fields("D0220").Value) Then
                        M_ITEM_TB(i).D0220 = ""
                    Else
                        M_ITEM_TB(i).D0220 = .Fields("D0220").Value
                    End If

                    If IsDBNull(.Fields("D0230").Value) Then
                        M_ITEM_TB(i).D0230 = ""
                    Else
                        M_ITEM_TB(i).D0230 = .Fields("D0230").Value
                    End If

                    If IsDBNull(.Fields("D0240").Value) Then
                        M_ITEM_TB(i).D0240 = Nothing
                    Else
                        ' The same CInt conversion and rounding rules as for D0050 apply here.
                        M_ITEM_TB(i).D0240 = CInt(.Fields("D0240").Value)
                    End If

                    If IsDBNull(.Fields("D0250").Value) Then
                        M_ITEM_TB(i).D0250 = Nothing
                    Else
                        M_ITEM_TB(i).D0250 = .Fields("D0250").Value
                    End If

                    If IsDBNull(.Fields("D0260").Value) Then
                        M_ITEM_TB(i).D0260 = ""
                    Else
                        M_ITEM_TB(i).D0260 = .Fields("D0260").Value
                    End If

                    i = i + 1
                    .MoveNext()

                    ' The check runs after i is incremented and the cursor advanced, so rows fill
                    ' slots 0 to UBound(M_ITEM_TB). For example, with UBound 100 at most 101 rows
                    ' load. The stop and trace happen only when rows remain beyond the last slot.
                    If (i > UBound(M_ITEM_TB)) AndAlso Not .EOF Then
                        Call TraceOut("M_ITEM_GET_BRUI:" & "商品マスタ（M_ITEM）のレコード件数制限により取り込みを中断。", 0)
                        Exit While
                    End If

                End While

                ' The count is the number of rows actually stored, including when the slot limit
                ' above stopped the load early.
                M_ITEM_CNT = i

                Call .Close()
            End With

            '取得レコードセットの開放
            RS_M_ITEM = Nothing

            ' True is returned even when the load was cut short; only the trace line records the
            ' truncation.
            M_ITEM_GET_BRUI = True

        Catch ex As Exception
            ' The name passed to ERROR_MESSAGE is the literal text M_ITEM_TB(i)_GET, not the
            ' function's own name, so log searches must use that text.
            Call ERROR_MESSAGE("", "M_ITEM_TB(i)_GET", ex.Message)
        End Try

    End Function

End Module
