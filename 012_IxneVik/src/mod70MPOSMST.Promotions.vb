' Reads and writes the M_KIK1 header table and the M_KIK2 detail table, whose rows share the
' header's D0010 code, over the shared ADODB connection MSTDB. Each SQL statement is built by
' concatenation, with single quotes in text values doubled. Bulk reads fill the arrays M_KIK1_TB
' and M_KIK2_TB and set the counts M_KIK1_CNT and M_KIK2_CNT. Single reads fill the records M_KIK1
' and M_KIK2, and the insert, update and delete functions take their values from those same
' records, so a caller fills a record before writing. Every function returns False and reports
' through ERROR_MESSAGE when an exception occurs.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod70MPOSMST

    '****************************************************************************************
    '
    '   マスタファイル処理
    '
    '****************************************************************************************

    '----------------------------------------------------------------------------------------
    '   企画マスタ全取得
    '----------------------------------------------------------------------------------------
    Public Function M_KIK1_GETALL(Optional ByVal KUBUN As String = "") As Boolean

        Dim strSQL As String
        Dim intCNT As Integer

        ' The result becomes True only after every row has been copied, so an exception part way
        ' through still returns False.
        M_KIK1_GETALL = False

        Try
            'レコード項目列
            strSQL = ""
            strSQL = strSQL & "SELECT * FROM M_KIK1"

            ' An empty KUBUN, which is the default, reads every row; otherwise only rows whose
            ' D0050 equals KUBUN are read. Quotes are doubled, so a value such as A'B is sent as
            ' 'A''B'.
            If KUBUN <> "" Then
                strSQL = strSQL & " WHERE D0050 = '" & Replace(KUBUN, "'", "''") & "'"
            End If

            RS_M_KIK1 = MSTDB.Execute(strSQL)

            intCNT = 0
            ' intCNT is both the next array slot and the running count, so after three rows the
            ' array holds indices 0 to 2 and M_KIK1_CNT becomes 3.
            Do Until RS_M_KIK1.EOF

                ' The array is resized only when a row arrives, so with no rows it keeps whatever
                ' an earlier call left in it; loop on M_KIK1_CNT, not on the array bounds.
                ReDim Preserve M_KIK1_TB(intCNT)

                'レコード項目列
                If IsDBNull(RS_M_KIK1.Fields("D0010").Value) Then
                    M_KIK1_TB(intCNT).D0010 = ""
                Else
                    M_KIK1_TB(intCNT).D0010 = RS_M_KIK1.Fields("D0010").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0020").Value) Then
                    M_KIK1_TB(intCNT).D0020 = ""
                Else
                    M_KIK1_TB(intCNT).D0020 = RS_M_KIK1.Fields("D0020").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0030").Value) Then
                    M_KIK1_TB(intCNT).D0030 = ""
                Else
                    M_KIK1_TB(intCNT).D0030 = RS_M_KIK1.Fields("D0030").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0040").Value) Then
                    M_KIK1_TB(intCNT).D0040 = ""
                Else
                    M_KIK1_TB(intCNT).D0040 = RS_M_KIK1.Fields("D0040").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0050").Value) Then
                    M_KIK1_TB(intCNT).D0050 = ""
                Else
                    M_KIK1_TB(intCNT).D0050 = RS_M_KIK1.Fields("D0050").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0060").Value) Then
                    M_KIK1_TB(intCNT).D0060 = 0
                Else
                    M_KIK1_TB(intCNT).D0060 = RS_M_KIK1.Fields("D0060").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0070").Value) Then
                    M_KIK1_TB(intCNT).D0070 = ""
                Else
                    M_KIK1_TB(intCNT).D0070 = RS_M_KIK1.Fields("D0070").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0080").Value) Then
                    M_KIK1_TB(intCNT).D0080 = 0
                Else
                    M_KIK1_TB(intCNT).D0080 = RS_M_KIK1.Fields("D0080").Value
                End If
                intCNT = intCNT + 1
                RS_M_KIK1.MoveNext()
            Loop
            ' The count is written only after the loop completes; the Catch below sets it to 0
            ' instead, even though the array may already hold rows copied before the failure.
            M_KIK1_CNT = intCNT
            RS_M_KIK1.Close()
            RS_M_KIK1 = Nothing
            M_KIK1_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK1_GETALL", ex.Message)
            M_KIK1_CNT = 0
        End Try
    End Function

    '----------------------------------------------------------------------------------------
    '   企画マスタ取得
    '----------------------------------------------------------------------------------------
    Public Function M_KIK1_GET(ByVal strCODE As String) As Boolean

        Dim strSQL As String

        M_KIK1_GET = False

        Try
            'レコードの抽出
            strSQL = ""
            ' D0010 is the lookup key, and only the first returned row is copied.
            strSQL = strSQL & "SELECT * FROM M_KIK1 WHERE D0010 = '" & Replace(strCODE, "'", "''") & "'"

            RS_M_KIK1 = MSTDB.Execute(strSQL)

            ' When no row matches, M_KIK1 keeps the values it already held and the function
            ' returns False, so check the result before using the record.
            If Not RS_M_KIK1.EOF Then
                If IsDBNull(RS_M_KIK1.Fields("D0010").Value) Then
                    M_KIK1.D0010 = ""
                Else
                    M_KIK1.D0010 = RS_M_KIK1.Fields("D0010").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0020").Value) Then
                    M_KIK1.D0020 = ""
                Else
                    M_KIK1.D0020 = RS_M_KIK1.Fields("D0020").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0030").Value) Then
                    M_KIK1.D0030 = ""
                Else
                    M_KIK1.D0030 = RS_M_KIK1.Fields("D0030").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0040").Value) Then
                    M_KIK1.D0040 = ""
                Else
                    M_KIK1.D0040 = RS_M_KIK1.Fields("D0040").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0050").Value) Then
                    M_KIK1.D0050 = ""
                Else
                    M_KIK1.D0050 = RS_M_KIK1.Fields("D0050").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0060").Value) Then
                    M_KIK1.D0060 = 0
                Else
                    M_KIK1.D0060 = RS_M_KIK1.Fields("D0060").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0070").Value) Then
                    M_KIK1.D0070 = ""
                Else
                    M_KIK1.D0070 = RS_M_KIK1.Fields("D0070").Value
                End If
                If IsDBNull(RS_M_KIK1.Fields("D0080").Value) Then
                    M_KIK1.D0080 = 0
                Else
                    M_KIK1.D0080 = RS_M_KIK1.Fields("D0080").Value
                End If
                M_KIK1_GET = True
            End If
            ' The recordset is closed whether or not a row was found.
            RS_M_KIK1.Close()
            RS_M_KIK1 = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK1_GET", ex.Message)
        End Try
    End Function


    '----------------------------------------------------------------------------------------
    '   企画マスタ(ヘッダー) 追加
    '----------------------------------------------------------------------------------------
    Public Function M_KIK1_INS() As Boolean

        Dim strSQL As String

        M_KIK1_INS = False

        Try
            'レコード項目列
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_KIK1"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' The values come from the M_KIK1 record, which the caller must fill first. Text
            ' columns are quoted with their quotes doubled, while D0060 and D0080 are appended
            ' unquoted, as the string form of their numeric values.
            strSQL = strSQL & "('" & Replace(M_KIK1.D0010, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK1.D0020, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK1.D0030, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK1.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK1.D0050, "'", "''") & "'"
            strSQL = strSQL & ", " & M_KIK1.D0060
            strSQL = strSQL & ",'" & Replace(M_KIK1.D0070, "'", "''") & "'"
            strSQL = strSQL & ", " & M_KIK1.D0080
            strSQL = strSQL & ")"

            ' Any error that the database raises while executing the statement is caught below, so
            ' the function returns False.
            MSTDB.Execute(strSQL)

            M_KIK1_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK1_INS", ex.Message)
        End Try
    End Function

    '----------------------------------------------------------------------------------------
    '   企画マスタ(ヘッダー) 更新
    '----------------------------------------------------------------------------------------
    Public Function M_KIK1_UPD() As Boolean

        Dim strSQL As String

        M_KIK1_UPD = False

        Try
            'レコード項目列
            strSQL = ""
            ' D0010 is not set by this statement and only selects the row in the WHERE clause, so
            ' an update cannot change a header's code.
            strSQL = strSQL & "UPDATE M_KIK1"
            strSQL = strSQL & "   SET D0020 = '" & Replace(M_KIK1.D0020, "'", "''") & "'"
            strSQL = strSQL & "     , D0030 = '" & Replace(M_KIK1.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = '" & Replace(M_KIK1.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(M_KIK1.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 =  " & M_KIK1.D0060
            strSQL = strSQL & "     , D0070 = '" & Replace(M_KIK1.D0070, "'", "''") & "'"
            strSQL = strSQL & "     , D0080 =  " & M_KIK1.D0080
            strSQL = strSQL & " WHERE D0010 = '" & Replace(M_KIK1.D0010, "'", "''") & "'"

            ' An UPDATE that matches no row does not raise an error, so True means only that the
            ' statement ran, not that a row changed.
            MSTDB.Execute(strSQL)

            M_KIK1_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK1_UPD", ex.Message)
        End Try
    End Function

    '----------------------------------------------------------------------------------------
    '   企画マスタ(ヘッダー) 削除
    '----------------------------------------------------------------------------------------
    Public Function M_KIK1_DEL() As Boolean

        Dim strSQL As String

        M_KIK1_DEL = False

        Try
            'ヘッダー
            strSQL = "DELETE FROM M_KIK1 WHERE D0010 = '" & Replace(M_KIK1.D0010, "'", "''") & "'"
            MSTDB.Execute(strSQL)
            '明細
            strSQL = "DELETE FROM M_KIK2 WHERE D0010 = '" & Replace(M_KIK1.D0010, "'", "''") & "'"
            MSTDB.Execute(strSQL)

            M_KIK1_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK1_DEL", ex.Message)
        End Try
    End Function

    '----------------------------------------------------------------------------------------
    '   企画マスタ(明細) 企画コード単位読込
    '----------------------------------------------------------------------------------------
    Public Function M_KIK2_GETALL(ByVal strKIKAKU As String) As Boolean

        Dim strSQL As String
        Dim intCNT As Integer

        M_KIK2_GETALL = False

        Try
            'レコード項目列
            strSQL = "SELECT *  FROM M_KIK2 WHERE D0010 = '" & Replace(strKIKAKU, "'", "''") & "'"

            RS_M_KIK2 = MSTDB.Execute(strSQL)

            intCNT = 0
            Do Until RS_M_KIK2.EOF

                ReDim Preserve M_KIK2_TB(intCNT)

                'レコード項目列
                If IsDBNull(RS_M_KIK2.Fields("D0010").Value) Then
                    M_KIK2_TB(intCNT).D0010 = ""
                Else
                    M_KIK2_TB(intCNT).D0010 = RS_M_KIK2.Fields("D0010").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0015").Value) Then
                    M_KIK2_TB(intCNT).D0015 = ""
                Else
                    M_KIK2_TB(intCNT).D0015 = RS_M_KIK2.Fields("D0015").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0020").Value) Then
                    M_KIK2_TB(intCNT).D0020 = ""
                Else
                    M_KIK2_TB(intCNT).D0020 = RS_M_KIK2.Fields("D0020").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0030").Value) Then
                    M_KIK2_TB(intCNT).D0030 = ""
                Else
                    M_KIK2_TB(intCNT).D0030 = RS_M_KIK2.Fields("D0030").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0040").Value) Then
                    M_KIK2_TB(intCNT).D0040 = ""
                Else
                    M_KIK2_TB(intCNT).D0040 = RS_M_KIK2.Fields("D0040").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0050").Value) Then
                    M_KIK2_TB(intCNT).D0050 = 0
                Else
                    M_KIK2_TB(intCNT).D0050 = RS_M_KIK2.Fields("D0050").Value
                End If
                ' CInt rounds to the nearest integer, with ties going to the even one (2.5 gives
                ' 2). A value that cannot be converted raises an exception and ends the whole read
                ' with False.
                If IsDBNull(RS_M_KIK2.Fields("D0060").Value) Then
                    M_KIK2_TB(intCNT).D0060 = 0
                Else
                    M_KIK2_TB(intCNT).D0060 = CInt(RS_M_KIK2.Fields("D0060").Value)
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0070").Value) Then
                    M_KIK2_TB(intCNT).D0070 = ""
                Else
                    M_KIK2_TB(intCNT).D0070 = RS_M_KIK2.Fields("D0070").Value
                End If

                ' SNAME and BAIKA are not read from M_KIK2. They are reset for each row so that a
                ' failed lookup leaves "" and 0 rather than the values from the previous row.
                M_KIK2_TB(intCNT).SNAME = ""
                M_KIK2_TB(intCNT).BAIKA = 0

                ' D0015 decides which table D0020 is looked up in: "1" means M_ITEM and "2" means
                ' M_MIX1. Any other value keeps the defaults. Each lookup runs its own query while
                ' RS_M_KIK2 is still open, and it overwrites the module record M_ITEM or M_MIX1 as
                ' a side effect.
                Select Case M_KIK2_TB(intCNT).D0015
                    Case "1"
                        Dim bRtn As Boolean
                        bRtn = M_ITEM_GET(M_KIK2_TB(intCNT).D0020)
                        If bRtn = True Then
                            M_KIK2_TB(intCNT).SNAME = M_ITEM.D0020
                            M_KIK2_TB(intCNT).BAIKA = M_ITEM.D0050
                        End If

                    Case "2"
                        Dim bRtn As Boolean
                        bRtn = M_MIX1_GET(M_KIK2_TB(intCNT).D0020)
                        If bRtn = True Then
                            M_KIK2_TB(intCNT).SNAME = M_MIX1.D0020
                            M_KIK2_TB(intCNT).BAIKA = M_MIX1.D0050
                        End If
                End Select

                intCNT = intCNT + 1
                RS_M_KIK2.MoveNext()
            Loop
            ' Unlike M_KIK1_GETALL, the Catch here does not reset M_KIK2_CNT, so after a failure
            ' the count keeps its previous value.
            M_KIK2_CNT = intCNT
            RS_M_KIK2.Close()
            RS_M_KIK2 = Nothing
            M_KIK2_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK2_GETALL", ex.Message)
        End Try
    End Function

    '----------------------------------------------------------------------------------------
    '   企画マスタ(明細) 1件取得
    '----------------------------------------------------------------------------------------
    Public Function M_KIK2_GET(ByVal strKIKAKU As String, ByVal strKUBUN As String, ByVal strJANCD As String) As Boolean

        Dim strSQL As String

        M_KIK2_GET = False

        Try
            'レコードの抽出
            strSQL = ""

            ' strKUBUN picks the joined table, as D0015 does in M_KIK2_GETALL. Because this is an
            ' inner join, a detail row whose D0020 has no match in that table is not found here
            ' and the result is False, whereas M_KIK2_GETALL still lists such a row with an empty
            ' SNAME. For a strKUBUN other than "1" or "2", the query text stays empty.
            Select Case strKUBUN
                Case "1"
                    strSQL = strSQL & "SELECT M_KIK2.*, M_ITEM.D0020 AS SNAME, M_ITEM.D0050 AS BAIKA "
                    strSQL = strSQL & "  FROM M_KIK2 INNER JOIN M_ITEM ON M_KIK2.D0020 = M_ITEM.D0010"
                    strSQL = strSQL & " WHERE M_KIK2.D0010 = '" & Replace(strKIKAKU, "'", "''") & "' "
                    strSQL = strSQL & "   AND M_KIK2.D0015 = '" & Replace(strKUBUN, "'", "''") & "'"
                    strSQL = strSQL & "   AND M_KIK2.D0020 = '" & Replace(strJANCD, "'", "''") & "'"

                Case "2"
                    strSQL = strSQL & "SELECT M_KIK2.*, M_MIX1.D0020 AS SNAME, M_MIX1.D0050 AS BAIKA "
                    strSQL = strSQL & "  FROM M_KIK2 INNER JOIN M_MIX1 ON M_KIK2.D0020 = M_MIX1.D0010"
                    strSQL = strSQL & " WHERE M_KIK2.D0010 = '" & Replace(strKIKAKU, "'", "''") & "' "
                    strSQL = strSQL & "   AND M_KIK2.D0015 = '" & Replace(strKUBUN, "'", "''") & "'"
                    strSQL = strSQL & "   AND M_KIK2.D0020 = '" & Replace(strJANCD, "'", "''") & "'"
            End Select

            RS_M_KIK2 = MSTDB.Execute(strSQL)

            ' The row is matched on header code, kind and D0020 together, and only the first match
            ' is copied. When nothing matches, M_KIK2 keeps its earlier values.
            If Not RS_M_KIK2.EOF Then
                If IsDBNull(RS_M_KIK2.Fields("D0010").Value) Then
                    M_KIK2.D0010 = ""
                Else
                    M_KIK2.D0010 = RS_M_KIK2.Fields("D0010").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0015").Value) Then
                    M_KIK2.D0015 = ""
                Else
                    M_KIK2.D0015 = RS_M_KIK2.Fields("D0015").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0020").Value) Then
                    M_KIK2.D0020 = ""
                Else
                    M_KIK2.D0020 = RS_M_KIK2.Fields("D0020").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0030").Value) Then
                    M_KIK2.D0030 = ""
                Else
                    M_KIK2.D0030 = RS_M_KIK2.Fields("D0030").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0040").Value) Then
                    M_KIK2.D0040 = ""
                Else
                    M_KIK2.D0040 = RS_M_KIK2.Fields("D0040").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0050").Value) Then
                    M_KIK2.D0050 = 0
                Else
                    M_KIK2.D0050 = RS_M_KIK2.Fields("D0050").Value
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0060").Value) Then
                    M_KIK2.D0060 = 0
                Else
                    ' CInt here behaves as in M_KIK2_GETALL: ties round to even, and a value that
                    ' cannot be converted ends the read with False.
                    M_KIK2.D0060 = CInt(RS_M_KIK2.Fields("D0060").Value)
                End If
                If IsDBNull(RS_M_KIK2.Fields("D0070").Value) Then
                    M_KIK2.D0070 = ""
                Else
                    M_KIK2.D0070 = RS_M_KIK2.Fields("D0070").Value
                End If

                ' SNAME and BAIKA are the column aliases given to the joined table's D0020 and
                ' D0050 in the query above.
                If IsDBNull(RS_M_KIK2.Fields("SNAME").Value) Then
                    M_KIK2.SNAME = ""
                Else
                    M_KIK2.SNAME = RS_M_KIK2.Fields("SNAME").Value
                End If

                If IsDBNull(RS_M_KIK2.Fields("BAIKA").Value) Then
                    M_KIK2.BAIKA = 0
                Else
                    M_KIK2.BAIKA = RS_M_KIK2.Fields("BAIKA").Value
                End If
                M_KIK2_GET = True
            End If
            RS_M_KIK2.Close()
            RS_M_KIK2 = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK2_GET", ex.Message)
        End Try
    End Function

    '----------------------------------------------------------------------------------------
    '   企画マスタ(明細) 追加
    '----------------------------------------------------------------------------------------
    Public Function M_KIK2_INS() As Boolean

        Dim strSQL As String

        M_KIK2_INS = False

        Try
            'レコード項目列
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_KIK2"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0015"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' The values come from the M_KIK2 record, which the caller must fill first. D0050 and
            ' D0060 are appended unquoted as numbers. No check is made here that the header in
            ' M_KIK1 or the row that D0020 refers to exists.
            strSQL = strSQL & "('" & Replace(M_KIK2.D0010, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK2.D0015, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK2.D0020, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK2.D0030, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_KIK2.D0040, "'", "''") & "'"
            strSQL = strSQL & ", " & M_KIK2.D0050
            strSQL = strSQL & ", " & M_KIK2.D0060
            strSQL = strSQL & ",'" & Replace(M_KIK2.D0070, "'", "''") & "'"
            strSQL = strSQL & ")"

            ' Any error that the database raises during the insert is caught below, so the
            ' function returns False.
            MSTDB.Execute(strSQL)

            M_KIK2_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK2_INS", ex.Message)
        End Try
    End Function


End Module
