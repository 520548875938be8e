' Reads and writes two master tables, M_SIRE and M_TENP, through the shared connection MSTDB by
' building SQL text from the module-level records of the same names. Callers fill the record
' before calling an insert, update or delete. The read functions work the other way: they fill
' M_TENP, or the array M_TENP_TB with its count M_TENP_CNT, from a query. Each function returns
' False until its statement runs without an exception, and reports any exception through
' ERROR_MESSAGE instead of throwing. String values have single quotes doubled before being
' embedded, and the other fields are concatenated unquoted.
Option Strict Off
Option Explicit On
Partial Module mod70MPOSMST

    '2020/05/07 元に戻した

    '================================================================================
    '   M_SIRE
    '================================================================================
    ''' <summary>
    ''' M_SIREを追加する.
    ''' </summary>
    ''' <returns>true:正常  false:異常</returns>
    Public Function M_SIRE_INS() As Boolean    'V9.2

        ' The result starts False, so any exception below leaves it False and the caller has to
        ' check the return value.
        M_SIRE_INS = False
        Try

            Dim SQL As String = ""
            SQL = SQL & "INSERT INTO M_SIRE"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ",D0030"
            SQL = SQL & ",D0031"
            SQL = SQL & ",D0032"
            SQL = SQL & ",D0040"
            SQL = SQL & ",D0041"
            SQL = SQL & ",D0042"
            SQL = SQL & ")"
            'v1.16
            SQL = SQL & " VALUES "
            ' D0010 is the key that the update and delete functions match on, and values must
            ' follow the column list order above.
            SQL = SQL & "( " & M_SIRE.D0010
            ' Doubling quotes keeps the literal intact, so a name such as O'Hara is sent as
            ' 'O''Hara'.
            SQL = SQL & ",'" & Replace(M_SIRE.D0020, "'", "''") & "'"            'V1.20
            SQL = SQL & ", " & M_SIRE.D0030
            SQL = SQL & ", " & M_SIRE.D0031
            SQL = SQL & ", " & M_SIRE.D0032
            SQL = SQL & ", " & M_SIRE.D0040
            SQL = SQL & ", " & M_SIRE.D0041
            SQL = SQL & ", " & M_SIRE.D0042
            SQL = SQL & ")"

            ' Only the insert functions trace their statement; update and delete run without
            ' tracing.
            TraceOut(SQL, 0)

            MSTDB.Execute(SQL)                  'ﾚｺｰﾄﾞ追加

            M_SIRE_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_SIRE_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' M_SIREを更新する.
    ''' </summary>
    ''' <returns>true:正常  false:異常</returns>
    Public Function M_SIRE_UPD() As Boolean    'V9.2

        M_SIRE_UPD = False
        Try

            Dim SQL As String

            SQL = ""
            SQL = SQL & "UPDATE M_SIRE"
            SQL = SQL & "   SET D0020 = '" & Replace(M_SIRE.D0020, "'", "''") & "'"            'V1.20
            SQL = SQL & "     , D0030 =  " & M_SIRE.D0030
            SQL = SQL & "     , D0031 =  " & M_SIRE.D0031
            SQL = SQL & "     , D0032 =  " & M_SIRE.D0032
            SQL = SQL & "     , D0040 =  " & M_SIRE.D0040
            SQL = SQL & "     , D0041 =  " & M_SIRE.D0041
            SQL = SQL & "     , D0042 =  " & M_SIRE.D0042
            ' The WHERE clause uses D0010 alone, so every other column is overwritten from the
            ' record. If no row matches, the statement still succeeds and the function returns
            ' True.
            SQL = SQL & " WHERE D0010 =  " & M_SIRE.D0010

            MSTDB.Execute(SQL)                  'SQL実行

            M_SIRE_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_SIRE_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' M_SIREを削除する.
    ''' </summary>
    ''' <returns>true:正常  false:異常</returns>
    Public Function M_SIRE_DEL() As Boolean    'V9.2

        M_SIRE_DEL = False
        Try

            Dim SQL As String

            ' Removes every row whose D0010 equals the record's key; no matching row is not an
            ' error.
            SQL = "DELETE FROM M_SIRE WHERE D0010 = " & M_SIRE.D0010

            MSTDB.Execute(SQL)                  'SQL実行

            M_SIRE_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_SIRE_DEL", ex.Message)
        End Try
    End Function


    '================================================================================
    '   M_TENP
    '================================================================================
    ''' <summary>
    ''' テンポラリーマスタを読込
    ''' </summary>
    Public Function M_TENP_GETALL(Optional ByVal strJITEN As String = "") As Boolean   'V1.25

        M_TENP_GETALL = False
        Try

            Dim SQL As String = ""
            SQL = SQL & "SELECT *"
            SQL = SQL & "  FROM M_TENP"
            ' An empty strJITEN means no filter. Otherwise rows whose D0040 equals it are
            ' excluded, and under SQL comparison rules rows with a NULL D0040 also fail the <>
            ' test.
            If strJITEN <> "" Then    '2020/05/09
                SQL = SQL & " WHERE D0040 <> '" & Replace(strJITEN, "'", "''") & "'"
            End If
            ' Ordering by D0010 leaves M_TENP_TB in key order.
            SQL = SQL & " ORDER BY D0010"

            'SQL実行
            RS_M_TENP = MSTDB.Execute(SQL)

            Dim Rs As ADODB.Recordset
            Dim i As Integer
            Rs = RS_M_TENP
            i = 0
            Do Until Rs.EOF
                ' The array is resized to exactly i+1 entries on each row while earlier entries
                ' are kept, so three rows end with indexes 0 to 2 and M_TENP_CNT = 3. With no rows
                ' the loop never runs and the array keeps its previous size, so callers should
                ' bound loops by M_TENP_CNT.
                ReDim Preserve M_TENP_TB(i)

                'データをバッファに読込
                If IsDBNull(Rs.Fields("D0010").Value) = True Then
                    M_TENP_TB(i).D0010 = 0
                Else
                    M_TENP_TB(i).D0010 = Rs.Fields("D0010").Value
                End If
                If IsDBNull(Rs.Fields("D0020").Value) = True Then
                    M_TENP_TB(i).D0020 = ""
                Else
                    M_TENP_TB(i).D0020 = Rs.Fields("D0020").Value
                End If
                If IsDBNull(Rs.Fields("D0030").Value) = True Then
                    M_TENP_TB(i).D0030 = ""
                Else
                    M_TENP_TB(i).D0030 = Rs.Fields("D0030").Value
                End If
                If IsDBNull(Rs.Fields("D0040").Value) = True Then
                    M_TENP_TB(i).D0040 = ""
                Else
                    M_TENP_TB(i).D0040 = Rs.Fields("D0040").Value
                End If
                If IsDBNull(Rs.Fields("D0050").Value) = True Then
                    M_TENP_TB(i).D0050 = ""
                Else
                    M_TENP_TB(i).D0050 = Rs.Fields("D0050").Value
                End If
                i = i + 1
                Rs.MoveNext()
            Loop
            ' i has counted the rows copied, so it is the number of valid entries.
            M_TENP_CNT = i
            Rs.Close()
            Rs = Nothing
            ' Clearing the shared recordset reference leaves nothing open between calls.
            RS_M_TENP = Nothing

            M_TENP_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_TENP_GETALL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' テンポラリーマスター登録
    ''' </summary>
    Public Function M_TENP_INS() As Boolean

        M_TENP_INS = False
        Try

            Dim SQL As String = ""
            SQL = SQL & "INSERT INTO M_TENP"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ",D0030"
            SQL = SQL & ",D0040"
            SQL = SQL & ",D0050"
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            ' Every text column is quoted and escaped, while D0010 goes in as a bare value.
            SQL = SQL & "( " & M_TENP.D0010
            SQL = SQL & ",'" & Replace(M_TENP.D0020, "'", "''") & "'"            'V1.20
            SQL = SQL & ",'" & Replace(M_TENP.D0030, "'", "''") & "'"            'V1.20
            SQL = SQL & ",'" & Replace(M_TENP.D0040, "'", "''") & "'"            'V1.20
            SQL = SQL & ",'" & Replace(M_TENP.D0050, "'", "''") & "'"            'V1.20
            SQL = SQL & ")"

            TraceOut(SQL, 0)

            MSTDB.Execute(SQL)                  'ﾚｺｰﾄﾞ追加

            M_TENP_INS = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_TENP_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' テンポラリーマスター更新
    ''' </summary>
    Public Function M_TENP_UPD() As Boolean    'V9.2

        M_TENP_UPD = False
        Try

            Dim SQL As String

            SQL = ""
            SQL = SQL & "UPDATE M_TENP"
            SQL = SQL & "   SET D0020 = '" & Replace(M_TENP.D0020, "'", "''") & "'"            'V1.20
            SQL = SQL & "     , D0030 = '" & Replace(M_TENP.D0030, "'", "''") & "'"            'V1.20
            SQL = SQL & "     , D0040 = '" & Replace(M_TENP.D0040, "'", "''") & "'"            'V1.20
            SQL = SQL & "     , D0050 = '" & Replace(M_TENP.D0050, "'", "''") & "'"            'V1.20
            ' As in the M_SIRE update, all non-key columns are rewritten from M_TENP, so the
            ' record must be fully populated first, typically by M_TENP_GET.
            SQL = SQL & " WHERE D0010 =  " & M_TENP.D0010

            MSTDB.Execute(SQL)                  'SQL実行

            M_TENP_UPD = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_TENP_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' テンポラリーマスター削除
    ''' </summary>
    Public Function M_TENP_DEL() As Boolean    'V9.2

        M_TENP_DEL = False
        Try

            Dim SQL As String

            ' Deletes by D0010 only, using whatever key is currently in M_TENP.
            SQL = "DELETE FROM M_TENP WHERE D0010 = " & M_TENP.D0010

            MSTDB.Execute(SQL)                  'SQL実行

            M_TENP_DEL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "M_TENP_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' テンポラリーマスター読込
    ''' </summary>
    Public Function M_TENP_GET(ByVal intTENCD As Integer,
                               Optional ByVal intUSERID As Integer = 0) As Boolean   'v3.2

        M_TENP_GET = False
        Try

            Dim SQL As String
            SQL = ""
            SQL = SQL & "SELECT *"
            SQL = SQL & "  FROM M_TENP"
            ' A zero intUSERID looks up by D0010. Any other value switches to matching D0040
            ' against intTENCD as text, and intUSERID is otherwise unused. For example
            ' M_TENP_GET(5, 1) builds WHERE D0040 = '5'.
            If intUSERID = 0 Then
                SQL = SQL & " WHERE D0010 =  " & intTENCD
            Else
                SQL = SQL & " WHERE D0040 = '" & intTENCD & "'"
            End If

            'SQL実行
            RS_M_TENP = MSTDB.Execute(SQL)

            Dim Rs As ADODB.Recordset
            Rs = RS_M_TENP
            ' Only the first returned row is copied. With no row, M_TENP keeps its earlier
            ' contents and the function returns False without an error message, which callers
            ' cannot tell apart from a failed query by the result alone.
            If Not Rs.EOF Then
                'データをバッファに読込
                If IsDBNull(Rs.Fields("D0010").Value) = True Then
                    M_TENP.D0010 = 0
                Else
                    M_TENP.D0010 = Rs.Fields("D0010").Value
                End If
                If IsDBNull(Rs.Fields("D0020").Value) = True Then
                    M_TENP.D0020 = ""
                Else
                    M_TENP.D0020 = Rs.Fields("D0020").Value
                End If
                If IsDBNull(Rs.Fields("D0030").Value) = True Then
                    M_TENP.D0030 = ""
                Else
                    M_TENP.D0030 = Rs.Fields("D0030").Value
                End If
                If IsDBNull(Rs.Fields("D0040").Value) = True Then
                    M_TENP.D0040 = ""
                Else
                    M_TENP.D0040 = Rs.Fields("D0040").Value
                End If
                If IsDBNull(Rs.Fields("D0050").Value) = True Then
                    M_TENP.D0050 = ""
                Else
                    M_TENP.D0050 = Rs.Fields("D0050").Value
                End If
                ' True is set only when a row was found, so the return value means found rather
                ' than merely executed.
                M_TENP_GET = True
            End If
            ' The recordset is closed on both the found and not-found paths before the shared
            ' reference is cleared.
            Rs.Close()
            Rs = Nothing
            RS_M_TENP = Nothing
        Catch ex As Exception
            ERROR_MESSAGE("", "M_TENP_GET", ex.Message)
        End Try
    End Function

End Module
