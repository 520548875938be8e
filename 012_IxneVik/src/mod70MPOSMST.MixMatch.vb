' Reads and writes the M_KIK2, M_MIX1 and M_MIX2 tables through the MSTDB connection, passing data
' through module-level records instead of parameters. Callers fill M_KIK2, M_MIX1 or M_MIX2 before
' an insert, update or delete, and the single-row GET functions fill those same records. The
' GETALL functions copy rows into the M_MIX1_TB and M_MIX2_TB arrays and set M_MIX1_CNT and
' M_MIX2_CNT. M_MIX1 rows link to M_MIX2 rows by D0010, and M_MIX2.D0020 joins to M_ITEM.D0010 to
' supply SNAME and BAIKA. Each function starts as False and catches exceptions, handing the
' message to ERROR_MESSAGE rather than throwing.
Imports System.Net.Http
Imports ADODB
Imports Microsoft.Office.Interop

Partial Module mod70MPOSMST

    ''' <summary>
    ''' Rewrites D0030 to D0070 of the M_KIK2 row keyed by D0010, D0015 and D0020, all taken from
    ''' the M_KIK2 record. It returns True once Execute returns, even if no row matched the key.
    ''' </summary>
    Public Function M_KIK2_UPD() As Boolean
        M_KIK2_UPD = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL += "UPDATE M_KIK2"
            ' Single quotes in text values are doubled so the value stays inside its SQL literal,
            ' e.g. it's becomes 'it''s'.
            strSQL += "   SET D0030 = '" & Replace(M_KIK2.D0030, "'", "''") & "'"
            strSQL += "     , D0040 = '" & Replace(M_KIK2.D0040, "'", "''") & "'"
            ' D0050 and D0060 are concatenated without quotes, so they go in as numeric literals
            ' in the text form VB gives them.
            strSQL += "     , D0050 =  " & M_KIK2.D0050
            strSQL += "     , D0060 =  " & M_KIK2.D0060
            strSQL += "     , D0070 = '" & Replace(M_KIK2.D0070, "'", "''") & "'"
            strSQL += " WHERE D0010 = '" & Replace(M_KIK2.D0010, "'", "''") & "'"
            strSQL += "   AND D0015 = '" & Replace(M_KIK2.D0015, "'", "''") & "'"
            strSQL += "   AND D0020 = '" & Replace(M_KIK2.D0020, "'", "''") & "'"

            MSTDB.Execute(strSQL)

            M_KIK2_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK2_UPD", ex.Message)
        End Try
    End Function

    Public Function M_KIK2_DEL() As Boolean
        M_KIK2_DEL = False

        Try
            Dim strSQL As String

            ' Matches on D0010, D0015 and D0020, the same key as the update.
            strSQL = "DELETE FROM M_KIK2 WHERE D0010 = '" & Replace(M_KIK2.D0010, "'", "''") & "' AND D0015 = '" & Replace(M_KIK2.D0015, "'", "''") & "' AND D0020 = '" & Replace(M_KIK2.D0020, "'", "''") & "'"

            ' A delete that matches no row does not throw, so True only means the statement ran.
            MSTDB.Execute(strSQL)

            M_KIK2_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_KIK2_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads every M_MIX1 row, ordered by D0010, into M_MIX1_TB and sets M_MIX1_CNT to the number
    ''' of rows read.
    ''' </summary>
    Public Function M_MIX1_GETALL() As Boolean
        M_MIX1_GETALL = False

        Try
            Dim I As Integer
            Dim strSQL As String

            strSQL = ""
            strSQL += "SELECT * FROM M_MIX1 ORDER BY D0010"

            RS_M_MIX1 = MSTDB.Execute(strSQL)

            With RS_M_MIX1
                Do Until .EOF
                    ' ReDim Preserve grows the array by one slot per row and keeps earlier rows,
                    ' so with three rows indexes 0, 1 and 2 are filled and M_MIX1_CNT ends at 3.
                    ' With no rows the loop never runs, the array keeps its old contents and the
                    ' count becomes 0.
                    ReDim Preserve M_MIX1_TB(I)
                    ' Null columns become "" for text fields and 0 for D0040 to D0070, so readers
                    ' of the array never see DBNull.
                    If IsDBNull(.Fields("D0010").Value) Then M_MIX1_TB(I).D0010 = "" Else _
                        M_MIX1_TB(I).D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) Then M_MIX1_TB(I).D0020 = "" Else _
                        M_MIX1_TB(I).D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0030").Value) Then M_MIX1_TB(I).D0030 = "" Else _
                        M_MIX1_TB(I).D0030 = .Fields("D0030").Value
                    If IsDBNull(.Fields("D0040").Value) Then M_MIX1_TB(I).D0040 = 0 Else _
                        M_MIX1_TB(I).D0040 = .Fields("D0040").Value
                    If IsDBNull(.Fields("D0050").Value) Then M_MIX1_TB(I).D0050 = 0 Else _
                        M_MIX1_TB(I).D0050 = .Fields("D0050").Value
                    If IsDBNull(.Fields("D0060").Value) Then M_MIX1_TB(I).D0060 = 0 Else _
                        M_MIX1_TB(I).D0060 = .Fields("D0060").Value
                    If IsDBNull(.Fields("D0070").Value) Then M_MIX1_TB(I).D0070 = 0 Else _
                        M_MIX1_TB(I).D0070 = .Fields("D0070").Value
                    If IsDBNull(.Fields("D0080").Value) Then M_MIX1_TB(I).D0080 = "" Else _
                        M_MIX1_TB(I).D0080 = .Fields("D0080").Value
                    If IsDBNull(.Fields("D0090").Value) Then M_MIX1_TB(I).D0090 = "" Else _
                        M_MIX1_TB(I).D0090 = .Fields("D0090").Value

                    I += 1
                    .MoveNext()
                Loop
                M_MIX1_CNT = I
                .Close()
            End With

            ' Clearing RS_M_MIX1 after Close drops the module-level recordset reference, so a
            ' later call starts from a fresh Execute.
            RS_M_MIX1 = Nothing

            M_MIX1_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX1_GETALL", ex.Message)
            ' On any error the count is reset to 0, so callers looping up to M_MIX1_CNT process
            ' nothing, although M_MIX1_TB may hold rows copied before the failure.
            M_MIX1_CNT = 0
        End Try
    End Function

    ''' <summary>
    ''' Fills the M_MIX1 record for code strBDL_CODE and returns True only when a row exists. With
    ''' no row it returns False and M_MIX1 keeps whatever values it held before.
    ''' </summary>
    Public Function M_MIX1_GET(ByVal strBDL_CODE As String) As Boolean
        M_MIX1_GET = False

        Try
            Dim I As Integer
            Dim strSQL As String

            strSQL = ""
            strSQL += "SELECT * FROM M_MIX1 WHERE D0010 = '" & Replace(strBDL_CODE, "'", "''") & "'"

            ' Because D0010 is filtered by equality, the ordering has no effect on which row is
            ' read, and only the first returned row is copied.
            strSQL += " ORDER BY D0010"

            RS_M_MIX1 = MSTDB.Execute(strSQL)

            With RS_M_MIX1
                If Not (.EOF) Then
                    If IsDBNull(.Fields("D0010").Value) Then M_MIX1.D0010 = "" Else _
                        M_MIX1.D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) Then M_MIX1.D0020 = "" Else _
                        M_MIX1.D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0030").Value) Then M_MIX1.D0030 = "" Else _
                        M_MIX1.D0030 = .Fields("D0030").Value
                    If IsDBNull(.Fields("D0040").Value) Then M_MIX1.D0040 = 0 Else _
                        M_MIX1.D0040 = .Fields("D0040").Value
                    If IsDBNull(.Fields("D0050").Value) Then M_MIX1.D0050 = 0 Else _
                        M_MIX1.D0050 = .Fields("D0050").Value
                    If IsDBNull(.Fields("D0060").Value) Then M_MIX1.D0060 = 0 Else _
                        M_MIX1.D0060 = .Fields("D0060").Value
                    If IsDBNull(.Fields("D0070").Value) Then M_MIX1.D0070 = 0 Else _
                        M_MIX1.D0070 = .Fields("D0070").Value
                    If IsDBNull(.Fields("D0080").Value) Then M_MIX1.D0080 = "" Else _
                        M_MIX1.D0080 = .Fields("D0080").Value
                    If IsDBNull(.Fields("D0090").Value) Then M_MIX1.D0090 = "" Else _
                        M_MIX1.D0090 = .Fields("D0090").Value
                    M_MIX1_GET = True
                End If
                .Close()
            End With

            RS_M_MIX1 = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX1_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reads the M_MIX2 rows whose D0010 equals strMIXNO, together with the item name and price
    ''' columns from M_ITEM, into M_MIX2_TB and sets M_MIX2_CNT.
    ''' </summary>
    Public Function M_MIX2_GETALL(Optional ByVal strMIXNO As String = "") As Boolean
        M_MIX2_GETALL = False

        Try
            Dim I As Integer
            Dim strSQL As String

            strSQL = ""
            strSQL += "SELECT M_MIX2.*, M_ITEM.D0020 AS SNAME, M_ITEM.D0050 AS BAIKA"
            ' The inner join leaves out M_MIX2 rows whose D0020 has no matching M_ITEM.D0010, so
            ' M_MIX2_CNT counts only matched rows.
            strSQL += "  FROM M_MIX2 INNER JOIN M_ITEM ON M_MIX2.D0020 = M_ITEM.D0010"
            strSQL += " WHERE M_MIX2.D0010 = '" & Replace(strMIXNO, "'", "''") & "'"

            RS_M_MIX2 = MSTDB.Execute(strSQL)

            With RS_M_MIX2
                ' Rows are written straight into M_MIX2_TB(I) without a ReDim, so the array must
                ' already have a slot for each returned row before this is called.
                Do Until .EOF
                    If IsDBNull(.Fields("D0010").Value) Then M_MIX2_TB(I).D0010 = "" Else _
                        M_MIX2_TB(I).D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) Then M_MIX2_TB(I).D0020 = "" Else _
                        M_MIX2_TB(I).D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0030").Value) Then M_MIX2_TB(I).D0030 = "" Else _
                        M_MIX2_TB(I).D0030 = .Fields("D0030").Value
                    If IsDBNull(.Fields("D0040").Value) Then M_MIX2_TB(I).D0040 = "" Else _
                        M_MIX2_TB(I).D0040 = .Fields("D0040").Value
                    ' SNAME and BAIKA are copied only when strMIXNO is non-empty. With the default
                    ' "" the query matches rows whose D0010 is the empty string, and those two
                    ' fields keep their earlier contents.
                    If strMIXNO <> "" Then
                        If IsDBNull(.Fields("SNAME").Value) Then M_MIX2_TB(I).SNAME = "" Else _
                            M_MIX2_TB(I).SNAME = .Fields("SNAME").Value
                        If IsDBNull(.Fields("BAIKA").Value) Then M_MIX2_TB(I).BAIKA = 0 Else _
                            M_MIX2_TB(I).BAIKA = .Fields("BAIKA").Value
                    End If

                    I += 1
                    .MoveNext()
                Loop
                M_MIX2_CNT = I
                .Close()
            End With

            RS_M_MIX2 = Nothing

            M_MIX2_GETALL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX2_GETALL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fills the M_MIX2 record, including SNAME and BAIKA, from the line keyed by strMIXNO and
    ''' strJANCD. It returns True only when the joined row exists.
    ''' </summary>
    Public Function M_MIX2_GET(ByVal strMIXNO As String, ByVal strJANCD As String) As Boolean
        M_MIX2_GET = False

        Try
            Dim I As Integer
            Dim strSQL As String

            strSQL = ""
            strSQL += "SELECT M_MIX2.*, M_ITEM.D0020 AS SNAME, M_ITEM.D0050 AS BAIKA"
            strSQL += " From M_MIX2 INNER Join M_ITEM On M_MIX2.D0020 = M_ITEM.D0010"
            strSQL += " WHERE M_MIX2.D0010 = '" & Replace(strMIXNO, "'", "''") & "'"
            strSQL += "   AND M_MIX2.D0020 = '" & Replace(strJANCD, "'", "''") & "'"

            RS_M_MIX2 = MSTDB.Execute(strSQL)

            With RS_M_MIX2
                ' A line whose D0020 has no M_ITEM row is not returned by the inner join, so it
                ' reads as not found even if it exists in M_MIX2.
                If Not (.EOF) Then
                    If IsDBNull(.Fields("D0010").Value) Then M_MIX2.D0010 = "" Else _
                        M_MIX2.D0010 = .Fields("D0010").Value
                    If IsDBNull(.Fields("D0020").Value) Then M_MIX2.D0020 = "" Else _
                        M_MIX2.D0020 = .Fields("D0020").Value
                    If IsDBNull(.Fields("D0030").Value) Then M_MIX2.D0030 = "" Else _
                        M_MIX2.D0030 = .Fields("D0030").Value
                    If IsDBNull(.Fields("D0040").Value) Then M_MIX2.D0040 = "" Else _
                        M_MIX2.D0040 = .Fields("D0040").Value
                    If IsDBNull(.Fields("SNAME").Value) Then M_MIX2.SNAME = "" Else _
                        M_MIX2.SNAME = .Fields("SNAME").Value
                    If IsDBNull(.Fields("BAIKA").Value) Then M_MIX2.BAIKA = 0 Else _
                        M_MIX2.BAIKA = .Fields("BAIKA").Value

                    M_MIX2_GET = True
                End If
                .Close()
            End With

            RS_M_MIX2 = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX2_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the M_MIX1 record as a new row. If the database rejects the statement, the exception
    ''' is reported and False is returned.
    ''' </summary>
    Public Function M_MIX1_INS() As Boolean
        M_MIX1_INS = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL += "INSERT INTO M_MIX1"
            strSQL += "(D0010"
            strSQL += ",D0020"
            strSQL += ",D0030"
            strSQL += ",D0040"
            strSQL += ",D0050"
            strSQL += ",D0060"
            strSQL += ",D0070"
            strSQL += ",D0080"
            strSQL += ",D0090"
            strSQL += ")"
            strSQL += " VALUES "
            strSQL += "('" & Replace(M_MIX1.D0010, "'", "''") & "'"
            strSQL += ",'" & Replace(M_MIX1.D0020, "'", "''") & "'"
            strSQL += ",'" & Replace(M_MIX1.D0030, "'", "''") & "'"
            ' D0040 to D0070 go in unquoted as numeric literals, matching the 0 defaults the reads
            ' use for these columns.
            strSQL += ", " & M_MIX1.D0040
            strSQL += ", " & M_MIX1.D0050
            strSQL += ", " & M_MIX1.D0060
            strSQL += ", " & M_MIX1.D0070
            strSQL += ",'" & Replace(M_MIX1.D0080, "'", "''") & "'"
            strSQL += ",'" & Replace(M_MIX1.D0090, "'", "''") & "'"
            strSQL += ")"

            MSTDB.Execute(strSQL)

            M_MIX1_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX1_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' D0010 appears only in the WHERE clause, so this cannot change a row's code. Changing a code
    ''' takes a delete and an insert.
    ''' </summary>
    Public Function M_MIX1_UPD() As Boolean
        M_MIX1_UPD = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL += "UPDATE M_MIX1"
            strSQL += "   SET D0020 = '" & Replace(M_MIX1.D0020, "'", "''") & "'"
            strSQL += "     , D0030 = '" & Replace(M_MIX1.D0030, "'", "''") & "'"
            strSQL += "     , D0040 =  " & M_MIX1.D0040
            strSQL += "     , D0050 =  " & M_MIX1.D0050
            strSQL += "     , D0060 =  " & M_MIX1.D0060
            strSQL += "     , D0070 =  " & M_MIX1.D0070
            strSQL += "     , D0080 = '" & Replace(M_MIX1.D0080, "'", "''") & "'"
            strSQL += "     , D0090 = '" & Replace(M_MIX1.D0090, "'", "''") & "'"
            strSQL += " WHERE D0010 = '" & Replace(M_MIX1.D0010, "'", "''") & "'"

            MSTDB.Execute(strSQL)

            M_MIX1_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX1_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Removes the M_MIX1 row and every M_MIX2 line with the same D0010. The header is deleted
    ''' first, so if the M_MIX2 statement throws, the M_MIX1 row is already gone and False is
    ''' returned.
    ''' </summary>
    Public Function M_MIX1_DEL() As Boolean
        M_MIX1_DEL = False

        Try
            Dim strSQL As String

            strSQL = "DELETE FROM M_MIX1 WHERE D0010 = '" & Replace(M_MIX1.D0010, "'", "''") & "'"
            MSTDB.Execute(strSQL)

            strSQL = "DELETE FROM M_MIX2 WHERE D0010 = '" & Replace(M_MIX1.D0010, "'", "''") & "'"
            MSTDB.Execute(strSQL)

            M_MIX1_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX1_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the M_MIX2 record, storing all four columns as quoted text. SNAME and BAIKA are not
    ''' written because they come from M_ITEM through the join.
    ''' </summary>
    Public Function M_MIX2_INS() As Boolean
        M_MIX2_INS = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL += "INSERT INTO M_MIX2"
            strSQL += "(D0010"
            strSQL += ",D0020"
            strSQL += ",D0030"
            strSQL += ",D0040"
            strSQL += ")"
            strSQL += " VALUES "
            strSQL += "('" & Replace(M_MIX2.D0010, "'", "''") & "'"
            strSQL += ",'" & Replace(M_MIX2.D0020, "'", "''") & "'"
            strSQL += ",'" & Replace(M_MIX2.D0030, "'", "''") & "'"
            strSQL += ",'" & Replace(M_MIX2.D0040, "'", "''") & "'"
            strSQL += ")"

            MSTDB.Execute(strSQL)

            M_MIX2_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX2_INS", ex.Message)
            ' Only this function calls ROLLBACK_TRANS on failure, before returning False. Callers
            ' that wrap several inserts in one transaction need to take that call into account.
            ROLLBACK_TRANS()
        End Try
    End Function

    ''' <summary>
    ''' Updates D0030 and D0040 of the line keyed by D0010 and D0020. Neither key column can be
    ''' changed here.
    ''' </summary>
    Public Function M_MIX2_UPD() As Boolean
        M_MIX2_UPD = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL += "UPDATE M_MIX2"
            strSQL += "   SET D0030 = '" & Replace(M_MIX2.D0030, "'", "''") & "'"
            strSQL += "     , D0040 = '" & Replace(M_MIX2.D0040, "'", "''") & "'"
            strSQL += " WHERE D0010 = '" & Replace(M_MIX2.D0010, "'", "''") & "'"
            strSQL += "   AND D0020 = '" & Replace(M_MIX2.D0020, "'", "''") & "'"

            MSTDB.Execute(strSQL)

            M_MIX2_UPD = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX2_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Removes the single line keyed by D0010 and D0020 and leaves the M_MIX1 row in place, unlike
    ''' M_MIX1_DEL, which removes every line of the code.
    ''' </summary>
    Public Function M_MIX2_DEL() As Boolean
        M_MIX2_DEL = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL += "DELETE FROM M_MIX2"
            strSQL += " WHERE D0010 = '" & Replace(M_MIX2.D0010, "'", "''") & "'"
            strSQL += "   AND D0020 = '" & Replace(M_MIX2.D0020, "'", "''") & "'"

            MSTDB.Execute(strSQL)

            M_MIX2_DEL = True

        Catch ex As Exception
            ERROR_MESSAGE("", "M_MIX2_DEL", ex.Message)
        End Try
    End Function

End Module
