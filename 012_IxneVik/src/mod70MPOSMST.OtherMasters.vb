Option Strict Off
Option Explicit On

Partial Module mod70MPOSMST
    ''' <summary>
    ''' Looks up one M_BUMP row by the pair D0010 and D0020. The integer key goes into the SQL
    ''' unquoted, and the text key goes in quoted.
    ''' </summary>
    Public Function M_BUMP_GET(ByVal strBUMON As Integer, ByVal strHOKEN As String) As Boolean
        Dim strSQL As String

        ' Starts as False, so both the no-row path and the exception path return False.
        M_BUMP_GET = False

        Try
            strSQL = "SELECT * FROM M_BUMP"
            strSQL = strSQL & " WHERE D0010 = " & strBUMON
            ' Each apostrophe is doubled so the value stays one SQL literal; for example ab'c is
            ' sent as 'ab''c'.
            strSQL = strSQL & " AND D0020 = '" & Replace(strHOKEN, "'", "''") & "'"
            RS_M_BUMP = MSTDB.Execute(strSQL)

            With RS_M_BUMP
                ' Only the first row is read. When there is no row, M_BUMP keeps whatever values
                ' it held before the call.
                If .EOF = False Then
                    ' Fields(...).Value is an Object, and assigning it straight to typed members
                    ' relies on Option Strict Off. NULL becomes 0 or an empty string, so a NULL
                    ' can't be told apart from a stored 0 or empty string.
                    If IsDBNull(.Fields("D0010").Value) = True Then M_BUMP.D0010 = 0 Else M_BUMP.D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) = True Then M_BUMP.D0020 = "" Else M_BUMP.D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0110").Value) = True Then M_BUMP.D0110 = "" Else M_BUMP.D0110 = .Fields("D0110").Value
                    If IsDBNull(.Fields("D0120").Value) = True Then M_BUMP.D0120 = "" Else M_BUMP.D0120 = .Fields("D0120").Value
                    If IsDBNull(.Fields("D0130").Value) = True Then M_BUMP.D0130 = "" Else M_BUMP.D0130 = .Fields("D0130").Value
                    If IsDBNull(.Fields("D0140").Value) = True Then M_BUMP.D0140 = "" Else M_BUMP.D0140 = .Fields("D0140").Value
                    M_BUMP_GET = True
                End If
                .Close()
            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMP_GET", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads every M_BUMP row that has the given D0010 into M_BUMP_TB and sets M_BUMP_CNT to the
    ''' number of rows read.
    ''' </summary>
    Public Function M_BUMP_GETALL(ByVal intBUMON As Integer) As Boolean

        M_BUMP_GETALL = False

        Try
            Dim strSQL As String

            strSQL = "SELECT * FROM M_BUMP"
            strSQL = strSQL & " WHERE D0010 = " & CStr(intBUMON)
            RS_M_BUMP = MSTDB.Execute(strSQL)

            With RS_M_BUMP
                Dim i As Integer
                i = 0
                While .EOF = False

                    ' The array grows by one element per row while keeping earlier elements. After
                    ' three rows, M_BUMP_TB has indices 0 to 2 and M_BUMP_CNT is 3.
                    ReDim Preserve M_BUMP_TB(i)

                    If IsDBNull(.Fields("D0010").Value) = True Then M_BUMP_TB(i).D0010 = 0 Else M_BUMP_TB(i).D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) = True Then M_BUMP_TB(i).D0020 = "" Else M_BUMP_TB(i).D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0110").Value) = True Then M_BUMP_TB(i).D0110 = "" Else M_BUMP_TB(i).D0110 = .Fields("D0110").Value
                    If IsDBNull(.Fields("D0120").Value) = True Then M_BUMP_TB(i).D0120 = "" Else M_BUMP_TB(i).D0120 = .Fields("D0120").Value
                    If IsDBNull(.Fields("D0130").Value) = True Then M_BUMP_TB(i).D0130 = "" Else M_BUMP_TB(i).D0130 = .Fields("D0130").Value
                    If IsDBNull(.Fields("D0140").Value) = True Then M_BUMP_TB(i).D0140 = "" Else M_BUMP_TB(i).D0140 = .Fields("D0140").Value

                    i = i + 1
                    .MoveNext()
                End While
                ' With no rows, the count is 0 but the array is not cleared, so callers must bound
                ' loops by M_BUMP_CNT and not by the array length.
                M_BUMP_CNT = i
                .Close()

            End With

            RS_M_BUMP = Nothing

            ' Returns True even when no rows matched, unlike M_BUMP_GET.
            M_BUMP_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMP_GETALL", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Rewrites only D0110 to D0140 of the row whose D0010 and D0020 match the current M_BUMP
    ''' record. The key fields must still hold the loaded row's values.
    ''' </summary>
    Public Function M_BUMP_UPD() As Boolean
        Dim strSQL As String

        M_BUMP_UPD = False

        Try
            strSQL = ""
            strSQL = strSQL & "UPDATE M_BUMP"
            strSQL = strSQL & "   SET D0110 = '" & Replace(M_BUMP.D0110, "'", "''") & "'"
            strSQL = strSQL & "     , D0120 = '" & Replace(M_BUMP.D0120, "'", "''") & "'"
            strSQL = strSQL & "     , D0130 = '" & Replace(M_BUMP.D0130, "'", "''") & "'"
            strSQL = strSQL & "     , D0140 = '" & Replace(M_BUMP.D0140, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 =  " & M_BUMP.D0010
            strSQL = strSQL & "   AND D0020 = '" & Replace(M_BUMP.D0020, "'", "''") & "'"
            MSTDB.Execute(strSQL)

            ' Returns True even if no row matched the key, because the affected-row count is not
            ' checked.
            M_BUMP_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_BUMP_UPD", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Reads one M_SIRP row keyed by D0010 alone. If several rows share that key, only the first
    ''' returned is copied into M_SIRP.
    ''' </summary>
    Public Function M_SIRP_GET(ByVal strKUBUN As Integer) As Boolean

        M_SIRP_GET = False

        Try
            Dim strSQL As String

            strSQL = "SELECT * FROM M_SIRP"
            strSQL = strSQL & " WHERE D0010 = " & CStr(strKUBUN)

            RS_M_SIRP = MSTDB.Execute(strSQL)

            With RS_M_SIRP
                If .EOF = False Then
                    If IsDBNull(.Fields("D0010").Value) = True Then M_SIRP.D0010 = 0 Else M_SIRP.D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) = True Then M_SIRP.D0020 = "" Else M_SIRP.D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0110").Value) = True Then M_SIRP.D0110 = "" Else M_SIRP.D0110 = .Fields("D0110").Value
                    If IsDBNull(.Fields("D0120").Value) = True Then M_SIRP.D0120 = "" Else M_SIRP.D0120 = .Fields("D0120").Value
                    If IsDBNull(.Fields("D0130").Value) = True Then M_SIRP.D0130 = "" Else M_SIRP.D0130 = .Fields("D0130").Value
                    If IsDBNull(.Fields("D0140").Value) = True Then M_SIRP.D0140 = "" Else M_SIRP.D0140 = .Fields("D0140").Value

                    M_SIRP_GET = True
                End If
                .Close()

            End With

        Catch ex As Exception
            ERROR_MESSAGE("", "M_SIRP_GET", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reads the DM_KNJS row for one D0410 value into DM_KNJS.
    ''' </summary>
    Public Function DM_KNJS_GET(ByVal strKANJYA As Integer) As Boolean

        DM_KNJS_GET = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM DM_KNJS"
            strSQL = strSQL & " WHERE D0410 = " & strKANJYA
            ' With descending order on D0420, the single row that is read is the one with the
            ' largest D0420 in the column's sort order. For rows with D0420 values A and B, the B
            ' row is loaded.
            strSQL = strSQL & " ORDER BY D0420 DESC"
            RS_DM_KNJS = MSTDB.Execute(strSQL)

            With RS_DM_KNJS
                If .EOF = False Then
                    If IsDBNull(.Fields("D0410").Value) = True Then DM_KNJS.D0410 = 0 Else DM_KNJS.D0410 = .Fields("D0410").Value
                    If IsDBNull(.Fields("D0420").Value) = True Then DM_KNJS.D0420 = "" Else DM_KNJS.D0420 = .Fields("D0420").Value
                    If IsDBNull(.Fields("D0430").Value) = True Then DM_KNJS.D0430 = "" Else DM_KNJS.D0430 = .Fields("D0430").Value
                    If IsDBNull(.Fields("D0440").Value) = True Then DM_KNJS.D0440 = 0 Else DM_KNJS.D0440 = .Fields("D0440").Value
                    DM_KNJS_GET = True

                End If
                .Close()
            End With

            ' Drops the recordset reference after closing it.
            RS_DM_KNJS = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJS_GETALL", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads all DM_KNJS rows for one D0410, newest D0420 first, into DM_KNJS_TB, and sets
    ''' DM_KNJS_CNT to the row count.
    ''' </summary>
    Public Function DM_KNJS_GETALL(ByVal strKANJYA As Integer) As Boolean
        DM_KNJS_GETALL = False

        Try
            Dim iCnt As Integer
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT DM_KNJS.D0410, DM_KNJS.D0420, DM_KNJS.D0430, DM_KNJS.D0440, M_SSET.D0020"
            ' The left join keeps DM_KNJS rows whose D0440 has no matching M_SSET.D0010. For those
            ' rows, M_SSET.D0020 comes back NULL.
            strSQL = strSQL & "  FROM DM_KNJS LEFT Join M_SSET On DM_KNJS.D0440 = M_SSET.D0010"
            strSQL = strSQL & " WHERE DM_KNJS.D0410 = " & strKANJYA
            strSQL = strSQL & " ORDER BY D0420 DESC"
            RS_DM_KNJS = MSTDB.Execute(strSQL)

            With RS_DM_KNJS
                iCnt = 0
                While .EOF = False

                    ReDim Preserve DM_KNJS_TB(iCnt)

                    If IsDBNull(.Fields("D0410").Value) = True Then DM_KNJS_TB(iCnt).D0410 = 0 Else DM_KNJS_TB(iCnt).D0410 = .Fields("D0410").Value
                    If IsDBNull(.Fields("D0420").Value) = True Then DM_KNJS_TB(iCnt).D0420 = "" Else DM_KNJS_TB(iCnt).D0420 = .Fields("D0420").Value
                    If IsDBNull(.Fields("D0430").Value) = True Then DM_KNJS_TB(iCnt).D0430 = "" Else DM_KNJS_TB(iCnt).D0430 = .Fields("D0430").Value
                    If IsDBNull(.Fields("D0440").Value) = True Then DM_KNJS_TB(iCnt).D0440 = 0 Else DM_KNJS_TB(iCnt).D0440 = .Fields("D0440").Value
                    ' M_SSET.D0020 is stored in SNAME. It falls to an empty string when the join
                    ' found no M_SSET row.
                    If IsDBNull(.Fields("D0020").Value) = True Then DM_KNJS_TB(iCnt).SNAME = "" Else DM_KNJS_TB(iCnt).SNAME = .Fields("D0020").Value
                    iCnt = iCnt + 1
                    .MoveNext()
                End While
                ' As in M_BUMP_GETALL, the array is not shrunk, so DM_KNJS_CNT and not the array
                ' length marks the valid rows.
                DM_KNJS_CNT = iCnt
                .Close()
            End With

            RS_DM_KNJS = Nothing

            DM_KNJS_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJS_GETALL", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Inserts the current DM_KNJS record as a new row. Numeric columns are written unquoted, and
    ''' text columns are quoted with apostrophes doubled.
    ''' </summary>
    Public Function DM_KNJS_INS() As Boolean
        Dim strSQL As String

        DM_KNJS_INS = False

        Try
            strSQL = ""
            strSQL = strSQL & "INSERT INTO DM_KNJS"
            strSQL = strSQL & "(D0410"
            strSQL = strSQL & ",D0420"
            strSQL = strSQL & ",D0430"
            strSQL = strSQL & ",D0440"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "( " & DM_KNJS.D0410
            strSQL = strSQL & ",'" & Replace(DM_KNJS.D0420, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(DM_KNJS.D0430, "'", "''") & "'"
            strSQL = strSQL & ", " & DM_KNJS.D0440
            strSQL = strSQL & ")"
            ' If the database rejects the row, the exception skips the True assignment and the
            ' function returns False.
            MSTDB.Execute(strSQL)
            DM_KNJS_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJS_INS", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Changes D0430 and D0440 of the row keyed by D0410 and D0420. Those two key values must match
    ''' an existing row, as loaded by DM_KNJS_GET or DM_KNJS_GETALL.
    ''' </summary>
    Public Function DM_KNJS_UPD() As Boolean
        Dim strSQL As String

        DM_KNJS_UPD = False

        Try
            strSQL = ""
            strSQL = strSQL & "UPDATE DM_KNJS"
            strSQL = strSQL & "   SET D0430 = '" & Replace(DM_KNJS.D0430, "'", "''") & "'"
            strSQL = strSQL & "     , D0440 =  " & DM_KNJS.D0440
            strSQL = strSQL & " WHERE D0410 =  " & DM_KNJS.D0410
            strSQL = strSQL & "   AND D0420 = '" & Replace(DM_KNJS.D0420, "'", "''") & "'"
            MSTDB.Execute(strSQL)

            ' Reports True once the statement runs, whether or not any row matched.
            DM_KNJS_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "DM_KNJS_UPD", ex.Message)
        End Try

    End Function

End Module
