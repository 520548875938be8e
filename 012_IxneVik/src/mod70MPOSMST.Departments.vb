' Reads, inserts and updates rows of the M_BUMN table through the shared MSTDB connection, copying
' each row's D-numbered columns into module-level structures with database nulls replaced by 0 or
' an empty string. BUMN_VALUE_SET maps the recordset's current row into the shared W_BUMN, and
' M_BUMN2_GETALL calls it once per row to build M_BUMN2_TB. M_BUMN_GETALL repeats the same mapping
' inline into M_BUMN_TB, and for department 999 also rewrites D0060 from two M_SYSF_TB settings.
' M_BUMN_INS and M_BUMN_UPD build their SQL from the shared M_BUMN structure, so the caller must
' fill M_BUMN first. On an exception each function reports it through ERROR_MESSAGE and returns
' False.
Imports ADODB
Imports ONSCAT
Imports WMPLib
Imports MSXML2

Partial Module mod70MPOSMST

#Region "部門売上マスタ"
    ''' <summary>
    ''' Maps only the row the recordset is currently on and never moves the cursor, so the caller
    ''' owns MoveNext and the EOF check. The result goes into the shared W_BUMN, which the next call
    ''' overwrites. SUB_NAME is used only to label an error message. If a field read fails partway,
    ''' W_BUMN keeps the fields already written.
    ''' </summary>
    Public Function BUMN_VALUE_SET(SUB_NAME As String, ByVal WK_W_BUMN As ADODB.Recordset) As Boolean
        BUMN_VALUE_SET = False
        Try
            With WK_W_BUMN
                '部門コード
                If IsDBNull(.Fields("D0010").Value) Then
                    ' Each column is checked with IsDBNull before it is assigned, so a null never
                    ' reaches the structure: numeric fields become 0 and text fields become "".
                    ' The same pattern repeats for every column below.
                    W_BUMN.D0010 = 0
                Else
                    W_BUMN.D0010 = .Fields("D0010").Value
                End If
                '部門グループ
                If IsDBNull(.Fields("D0020").Value) Then
                    W_BUMN.D0020 = 0
                Else
                    W_BUMN.D0020 = .Fields("D0020").Value
                End If
                '部門漢字名称
                If IsDBNull(.Fields("D0030").Value) Then
                    W_BUMN.D0030 = ""
                Else
                    W_BUMN.D0030 = .Fields("D0030").Value
                End If
                '部門カナ名称
                If IsDBNull(.Fields("D0035").Value) Then
                    W_BUMN.D0035 = ""
                Else
                    W_BUMN.D0035 = .Fields("D0035").Value
                End If
                '部門名称1
                If IsDBNull(.Fields("D0040").Value) Then
                    W_BUMN.D0040 = ""
                Else
                    W_BUMN.D0040 = .Fields("D0040").Value
                End If
                '部門名称2
                If IsDBNull(.Fields("D0050").Value) Then
                    W_BUMN.D0050 = ""
                Else
                    W_BUMN.D0050 = .Fields("D0050").Value
                End If
                '部門名称3
                If IsDBNull(.Fields("D0060").Value) Then
                    W_BUMN.D0060 = ""
                Else
                    W_BUMN.D0060 = .Fields("D0060").Value
                End If
                '消費税率
                If IsDBNull(.Fields("D0070").Value) Then
                    W_BUMN.D0070 = 0
                Else
                    W_BUMN.D0070 = .Fields("D0070").Value
                End If
                '前消費税率
                If IsDBNull(.Fields("D0080").Value) Then
                    W_BUMN.D0080 = 0
                Else
                    W_BUMN.D0080 = .Fields("D0080").Value
                End If
                '旧税率適用開始年月日
                If IsDBNull(.Fields("D0090").Value) Then
                    W_BUMN.D0090 = 0
                Else
                    W_BUMN.D0090 = .Fields("D0090").Value
                End If
                '新税率適用終了年月日
                If IsDBNull(.Fields("D0100").Value) Then
                    W_BUMN.D0100 = 0
                Else
                    W_BUMN.D0100 = .Fields("D0100").Value
                End If
                '20191001 20201001 消費税2019対応
                If W_BUMN.D0080 > 0 Then
                    W_BUMN.D0070 = W_BUMN.D0080
                    W_BUMN.D0080 = 0
                End If

                '商品分類1コード
                If IsDBNull(.Fields("D0110").Value) Then
                    W_BUMN.D0110 = ""
                Else
                    W_BUMN.D0110 = .Fields("D0110").Value
                End If
                '商品分類2コード
                If IsDBNull(.Fields("D0120").Value) Then
                    W_BUMN.D0120 = ""
                Else
                    W_BUMN.D0120 = .Fields("D0120").Value
                End If
                '商品分類3コード
                If IsDBNull(.Fields("D0130").Value) Then
                    W_BUMN.D0130 = ""
                Else
                    W_BUMN.D0130 = .Fields("D0130").Value
                End If
                '商品分類4コード
                If IsDBNull(.Fields("D0140").Value) Then
                    W_BUMN.D0140 = ""
                Else
                    W_BUMN.D0140 = .Fields("D0140").Value
                End If
                '新部門フラグ
                If IsDBNull(.Fields("D0150").Value) Then
                    W_BUMN.D0150 = 0
                Else
                    W_BUMN.D0150 = .Fields("D0150").Value
                End If
                '新部門フラグ適用開始日
                If IsDBNull(.Fields("D0160").Value) Then
                    W_BUMN.D0160 = 0
                Else
                    W_BUMN.D0160 = .Fields("D0160").Value
                End If
                '1次公販コード
                If IsDBNull(.Fields("D0170").Value) Then
                    W_BUMN.D0170 = ""
                Else
                    W_BUMN.D0170 = .Fields("D0170").Value
                End If
                '専門14部門対象区分
                If IsDBNull(.Fields("D0180").Value) Then
                    W_BUMN.D0180 = ""
                Else
                    W_BUMN.D0180 = .Fields("D0180").Value
                End If
                'pidead1連携区分
                If IsDBNull(.Fields("D0190").Value) Then
                    W_BUMN.D0190 = ""
                Else
                    W_BUMN.D0190 = .Fields("D0190").Value
                End If
                'TPoint連動区分
                If IsDBNull(.Fields("D0200").Value) Then
                    W_BUMN.D0200 = ""
                Else
                    W_BUMN.D0200 = .Fields("D0200").Value
                End If

            End With
            ' True is returned only after every column has been copied. An exception leaves the
            ' initial False in place.
            Return True
        Catch ex As Exception
            ' The error is handled here rather than passed up, so the caller sees only the False
            ' result. M_BUMN2_GETALL uses that result to stop its loop.
            ERROR_MESSAGE("", SUB_NAME, ex.Message)
        Finally
        End Try

    End Function

    '**********************************************************************
    '*　機能：　部門売上マスタを全て取得する                              *
    '*　引数：　なし                                                      *
    '*　備考：　M_BUMN_TB()に取得する                                     *
    '**********************************************************************
    Public Function M_BUMN_GETALL( _
        Optional ByVal strKUBUN As String = "" _
    ) As Boolean
        ' strKUBUN selects a filter. "仕入" keeps rows whose D0035 is not an empty string, which
        ' under SQL comparison also drops rows where D0035 is NULL. "OTC" keeps rows with D0020 =
        ' 2. Any other value, including the default "", loads the whole table. Rows always come
        ' back ordered by D0010.
        M_BUMN_GETALL = False

        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM M_BUMN"
            '20181001
            If strKUBUN = "仕入" Then
                strSQL = strSQL & " WHERE D0035 <> ''"
            ElseIf strKUBUN = "OTC" Then
                strSQL = strSQL & " WHERE D0020 =  2"
            End If
            strSQL = strSQL & " ORDER BY D0010"

            ' The recordset is held in the shared field RS_M_BUMN, and the function closes it and
            ' clears it on the success path.
            RS_M_BUMN = MSTDB.Execute(strSQL)

            With RS_M_BUMN
                Dim y As Integer = 0
                Do Until .EOF
                    ' The array grows by one element per row, so on a full pass its final size
                    ' equals the row count, even if an earlier call left it larger. When the query
                    ' returns no rows this line never runs, and earlier contents stay in place
                    ' while M_BUMN_CNT becomes 0. Callers should therefore use M_BUMN_CNT rather
                    ' than the array bounds.
                    ReDim Preserve M_BUMN_TB(y)

                    '部門コード
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BUMN_TB(y).D0010 = 0
                    Else
                        M_BUMN_TB(y).D0010 = .Fields("D0010").Value
                    End If
                    '部門グループ
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BUMN_TB(y).D0020 = 0
                    Else
                        M_BUMN_TB(y).D0020 = .Fields("D0020").Value
                    End If
                    '部門漢字名称
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BUMN_TB(y).D0030 = ""
                    Else
                        M_BUMN_TB(y).D0030 = .Fields("D0030").Value
                    End If
                    '部門カナ名称
                    If IsDBNull(.Fields("D0035").Value) Then
                        M_BUMN_TB(y).D0035 = ""
                    Else
                        M_BUMN_TB(y).D0035 = .Fields("D0035").Value
                    End If
                    '部門名称1
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_BUMN_TB(y).D0040 = ""
                    Else
                        M_BUMN_TB(y).D0040 = .Fields("D0040").Value
                    End If
                    '部門名称2
                    If IsDBNull(.Fields("D0050").Value) Then
                        M_BUMN_TB(y).D0050 = ""
                    Else
                        M_BUMN_TB(y).D0050 = .Fields("D0050").Value
                    End If
                    '部門名称3
                    If IsDBNull(.Fields("D0060").Value) Then
                        M_BUMN_TB(y).D0060 = ""
                    Else
                        M_BUMN_TB(y).D0060 = .Fields("D0060").Value
                    End If
                    '消費税率
                    If IsDBNull(.Fields("D0070").Value) Then
                        M_BUMN_TB(y).D0070 = 0
                    Else
                        M_BUMN_TB(y).D0070 = .Fields("D0070").Value
                    End If
                    '前消費税率
                    If IsDBNull(.Fields("D0080").Value) Then
                        M_BUMN_TB(y).D0080 = 0
                    Else
                        M_BUMN_TB(y).D0080 = .Fields("D0080").Value
                    End If
                    '旧税率適用開始年月日
                    If IsDBNull(.Fields("D0090").Value) Then
                        M_BUMN_TB(y).D0090 = 0
                    Else
                        M_BUMN_TB(y).D0090 = .Fields("D0090").Value
                    End If
                    '新税率適用終了年月日
                    If IsDBNull(.Fields("D0100").Value) Then
                        M_BUMN_TB(y).D0100 = 0
                    Else
                        M_BUMN_TB(y).D0100 = .Fields("D0100").Value
                    End If
                    '商品分類1コード
                    If IsDBNull(.Fields("D0110").Value) Then
                        M_BUMN_TB(y).D0110 = ""
                    Else
                        M_BUMN_TB(y).D0110 = .Fields("D0110").Value
                    End If
                    '商品分類2コード
                    If IsDBNull(.Fields("D0120").Value) Then
                        M_BUMN_TB(y).D0120 = ""
                    Else
                        M_BUMN_TB(y).D0120 = .Fields("D0120").Value
                    End If
                    '商品分類3コード
                    If IsDBNull(.Fields("D0130").Value) Then
                        M_BUMN_TB(y).D0130 = ""
                    Else
                        M_BUMN_TB(y).D0130 = .Fields("D0130").Value
                    End If
                    '商品分類4コード
                    If IsDBNull(.Fields("D0140").Value) Then
                        M_BUMN_TB(y).D0140 = ""
                    Else
                        M_BUMN_TB(y).D0140 = .Fields("D0140").Value
                    End If
                    '新部門フラグ
                    If IsDBNull(.Fields("D0150").Value) Then
                        M_BUMN_TB(y).D0150 = 0
                    Else
                        M_BUMN_TB(y).D0150 = .Fields("D0150").Value
                    End If
                    '新部門フラグ適用開始日
                    If IsDBNull(.Fields("D0160").Value) Then
                        M_BUMN_TB(y).D0160 = 0
                    Else
                        M_BUMN_TB(y).D0160 = .Fields("D0160").Value
                    End If
                    '1次公販コード
                    If IsDBNull(.Fields("D0170").Value) Then
                        M_BUMN_TB(y).D0170 = ""
                    Else
                        M_BUMN_TB(y).D0170 = .Fields("D0170").Value
                    End If
                    '専門14部門対象区分
                    If IsDBNull(.Fields("D0180").Value) Then
                        M_BUMN_TB(y).D0180 = ""
                    Else
                        M_BUMN_TB(y).D0180 = .Fields("D0180").Value
                    End If
                    'pidead1連携区分
                    If IsDBNull(.Fields("D0190").Value) Then
                        M_BUMN_TB(y).D0190 = ""
                    Else
                        M_BUMN_TB(y).D0190 = .Fields("D0190").Value
                    End If
                    'Tpoint連動区分
                    If IsDBNull(.Fields("D0200").Value) Then
                        M_BUMN_TB(y).D0200 = ""
                    Else
                        M_BUMN_TB(y).D0200 = .Fields("D0200").Value
                    End If


                    ' For department 999, D0060 is replaced by a 16-character flag string. Its
                    ' first character is "1" when M_SYSF_TB(282).PARA4 is "1", its second
                    ' character is "1" when M_SYSF_TB(224).PARA3 is "1", and all other characters
                    ' are "0". For example, PARA4 "1" with PARA3 "0" gives "1000000000000000".
                    ' M_SYSF_TB must already be loaded with at least 283 entries. Otherwise the
                    ' index fails only on this row, and the function returns False.
                    If M_BUMN_TB(y).D0010 = 999 Then
                        If M_SYSF_TB(282).PARA4 = "1" Then
                            If M_SYSF_TB(224).PARA3 = "1" Then
                                M_BUMN_TB(y).D0060 = "1100000000000000"
                            Else
                                M_BUMN_TB(y).D0060 = "1000000000000000"
                            End If
                        Else
                            If M_SYSF_TB(224).PARA3 = "1" Then
                                M_BUMN_TB(y).D0060 = "0100000000000000"
                            Else
                                M_BUMN_TB(y).D0060 = "0000000000000000"
                            End If
                        End If
                    End If

                    y = y + 1
                    .MoveNext()
                Loop
                ' The count is set only after the loop finishes. If an exception occurs mid-loop,
                ' M_BUMN_CNT keeps its previous value while M_BUMN_TB may already hold new rows,
                ' and the recordset is left open.
                M_BUMN_CNT = y
                .Close()
            End With
            RS_M_BUMN = Nothing

            M_BUMN_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN_GETALL", ex.Message)
        Finally
        End Try
    End Function

    '**********************************************************************
    '*　機能：　部門売上マスタを全て取得する                              *
    '*　引数：　なし                                                      *
    '*　備考：　M_BUMN_TB()に取得する                                     *
    '**********************************************************************
    Public Function M_BUMN2_GETALL( _
        Optional ByVal intBGRP As Integer = 0 _
    ) As Boolean
        ' An intBGRP of 0 loads every row. Any other value is appended unquoted as an equality
        ' filter on D0020, so intBGRP = 2 yields "SELECT * FROM M_BUMN WHERE D0020 = 2 ORDER BY
        ' D0010".
        M_BUMN2_GETALL = False

        Try
            Dim strSQL As String
            strSQL = "SELECT * FROM M_BUMN"
            If intBGRP <> 0 Then
                strSQL = strSQL & " WHERE D0020 = " & intBGRP
            End If
            strSQL = strSQL & " ORDER BY D0010"

            RS_M_BUMN = MSTDB.Execute(strSQL)

            With RS_M_BUMN
                Dim y As Integer = 0
                Do Until .EOF

                    ' BUMN_VALUE_SET catches its own exceptions, so a failing row only ends the
                    ' loop here. The function then records the rows copied so far in M_BUMN2_CNT
                    ' and still returns True, after ERROR_MESSAGE has already reported the
                    ' problem.
                    If BUMN_VALUE_SET("M_BUMN2_GETALL", RS_M_BUMN) = False Then Exit Do

                    ReDim Preserve M_BUMN2_TB(y)
                    ' W_BUMN is refilled on every pass, so it is read into the new element right
                    ' after the successful mapping and before the next row overwrites it.
                    M_BUMN2_TB(y) = W_BUMN

                    y = y + 1
                    .MoveNext()
                Loop
                ' As in M_BUMN_GETALL, M_BUMN2_CNT is the number of filled elements to rely on.
                ' When no rows match, the array is not resized and may still hold older data.
                M_BUMN2_CNT = y
                .Close()
            End With
            RS_M_BUMN = Nothing

            M_BUMN2_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN2_GETALL", ex.Message)
        Finally
        End Try
    End Function

    '**********************************************************************
    '*　機能：　部門売上マスタに追加する                                  *
    '*　引数：　なし                                                      *
    '**********************************************************************
    Public Function M_BUMN_INS() As Boolean
        ' Inserts one row built entirely from the shared M_BUMN structure, which the caller must
        ' fill beforehand. Nothing here checks whether a row with the same D0010 already exists.
        ' What happens on a duplicate depends on the table's constraints, and any resulting error
        ' is caught below and turned into False.
        M_BUMN_INS = False

        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_BUMN"
            ' The 21 column names must stay in exactly the same order as the 21 values appended
            ' after VALUES. Adding, removing or reordering one side without the other shifts every
            ' later value into the wrong column.
            strSQL = strSQL & "(D0010"               '部門コード
            strSQL = strSQL & ",D0020"               '部門グループ
            strSQL = strSQL & ",D0030"               '部門漢字名称
            strSQL = strSQL & ",D0035"
            strSQL = strSQL & ",D0040"               '部門名称１
            strSQL = strSQL & ",D0050"               '部門名称２
            strSQL = strSQL & ",D0060"               '部門名称３
            strSQL = strSQL & ",D0070"               '消費税率
            strSQL = strSQL & ",D0080"               '前消費税率
            strSQL = strSQL & ",D0090"               '旧税率適用開始年月日
            strSQL = strSQL & ",D0100"               '新税率適用開始年月日
            '商品分類からの追加 20191001
            strSQL = strSQL & ",D0110"               '20191001 
            strSQL = strSQL & ",D0120"               '20191001 
            strSQL = strSQL & ",D0130"               '20191001 
            strSQL = strSQL & ",D0140"               '20191001 
            '商品分類からの追加 20191001
            strSQL = strSQL & ",D0150"
            strSQL = strSQL & ",D0160"
            strSQL = strSQL & ",D0170"
            '消費税2019対応
            strSQL = strSQL & ",D0180"
            strSQL = strSQL & ",D0190"
            strSQL = strSQL & ",D0200"

            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' Numeric fields are appended without quotes. Text fields are wrapped in quotes with
            ' each embedded single quote doubled, so a value such as A'B is written as 'A''B' and
            ' does not end the literal early.
            strSQL = strSQL & "( " & M_BUMN.D0010
            strSQL = strSQL & ", " & M_BUMN.D0020
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0030, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0035, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0050, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0060, "'", "''") & "'"
            strSQL = strSQL & ", " & M_BUMN.D0070
            strSQL = strSQL & ", " & M_BUMN.D0080
            strSQL = strSQL & ", " & M_BUMN.D0090
            strSQL = strSQL & ", " & M_BUMN.D0100
            '商品分類からの追加 20191001
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0110, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0120, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0130, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0140, "'", "''") & "'"
            '商品分類からの追加 20191001
            strSQL = strSQL & ", " & M_BUMN.D0150
            strSQL = strSQL & ", " & M_BUMN.D0160
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0170, "'", "''") & "'"
            '消費税2019対応
            '専門14部門対象区分
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0180, "'", "''") & "'"
            'pidead1追加
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0190, "'", "''") & "'"
            'Tpoint連動区分
            strSQL = strSQL & ",'" & Replace(M_BUMN.D0200, "'", "''") & "'"

            strSQL = strSQL & ")"
            ' The statement runs through MSTDB.Execute with no recordset kept. A database error
            ' surfaces as an exception, and the catch block below turns it into False.
            MSTDB.Execute(strSQL)

            M_BUMN_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN_INS", ex.Message)
        Finally
        End Try
    End Function

    '**********************************************************************
    '*　機能：　部門売上マスタを更新する                                  *
    '*　引数：　なし                                                      *
    '**********************************************************************
    Public Function M_BUMN_UPD() As Boolean
        ' Updates the row whose D0010 equals M_BUMN.D0010 and leaves D0010 itself unchanged. Only
        ' D0020 through D0100, D0150 and D0160 are rewritten. D0110 to D0140 and D0170 to D0200
        ' keep their stored values even when M_BUMN holds different ones, so changing those
        ' columns requires editing this SET list.
        M_BUMN_UPD = False

        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_BUMN"
            strSQL = strSQL & "   SET D0020 =  " & M_BUMN.D0020
            ' Text values get the same quote doubling as in M_BUMN_INS, and numeric values are
            ' appended unquoted.
            strSQL = strSQL & "     , D0030 = '" & Replace(M_BUMN.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0035 = '" & Replace(M_BUMN.D0035, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = '" & Replace(M_BUMN.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(M_BUMN.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 = '" & Replace(M_BUMN.D0060, "'", "''") & "'"
            strSQL = strSQL & "     , D0070 =  " & M_BUMN.D0070
            strSQL = strSQL & "     , D0080 =  " & M_BUMN.D0080
            strSQL = strSQL & "     , D0090 =  " & M_BUMN.D0090
            strSQL = strSQL & "     , D0100 =  " & M_BUMN.D0100
            strSQL = strSQL & "     , D0150 =  " & M_BUMN.D0150
            strSQL = strSQL & "     , D0160 =  " & M_BUMN.D0160
            ' The row is matched on D0010 alone. If no row has that code, the UPDATE changes
            ' nothing, raises no error, and the function still returns True.
            strSQL = strSQL & " WHERE D0010 =  " & M_BUMN.D0010
            MSTDB.Execute(strSQL)

            M_BUMN_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMN_UPD", ex.Message)
        Finally
        End Try
    End Function

#End Region



End Module
