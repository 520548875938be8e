' Reads and writes three master tables through the shared MSTDB connection: the reason master
' M_RIYU, its lines in M_RTEK, and the staff master M_TANT. Each function builds SQL text from
' module-level records, arrays or arguments and runs it with MSTDB.Execute. It returns True on
' success, or False after passing the exception message to ERROR_MESSAGE. The update and delete
' functions take keys and values from the shared records M_RIYU, M_RTEK and M_RTEK_TB, so callers
' must fill those first. The read functions fill M_RTEK_TB with M_RTEK_CNT, M_TANT_TB with
' M_TANT_CNT, or M_TANT, then close and clear the shared recordsets; only M_RTEK_UPD wraps its
' statements in a transaction.
Option Strict Off
Option Explicit On
Partial Module mod70MPOSMST


    '------------------------------------------------------------------------------------------------------------------------
    '   理由マスタ M_RIYU
    '
    Public Function M_RIYU_UPD() As Boolean

        ' Starts as False so any exception path returns False; only reaching the end of the Try
        ' sets True.
        M_RIYU_UPD = False

        Try

            Dim strSQLCmd As String = ""

            ' D0010 and D0020 appear only in the WHERE clause, so the key of an existing row is
            ' never changed here, and a key with no matching row updates nothing yet still returns
            ' True.
            strSQLCmd = strSQLCmd & "UPDATE M_RIYU"
            ' Single quotes are doubled so a text value containing ' stays inside its literal.
            strSQLCmd = strSQLCmd & "   SET D0030 = '" & Replace(M_RIYU.D0030, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0040 = '" & Replace(M_RIYU.D0040, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0050 = '" & Replace(M_RIYU.D0050, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0060 = '" & Replace(M_RIYU.D0060, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0070 = '" & Replace(M_RIYU.D0070, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0080 = '" & Replace(M_RIYU.D0080, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0090 = '" & Replace(M_RIYU.D0090, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0100 = '" & Replace(M_RIYU.D0100, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0110 = '" & Replace(M_RIYU.D0110, "'", "''") & "'"
            ' D0120 is appended without quotes, so it must hold a number; text here breaks the
            ' statement.
            strSQLCmd = strSQLCmd & "   ,   D0120 =  " & M_RIYU.D0120
            strSQLCmd = strSQLCmd & "   ,   D0130 = '" & Replace(M_RIYU.D0130, "'", "''") & "'"
            strSQLCmd = strSQLCmd & " WHERE D0010 = '" & Replace(M_RIYU.D0010, "'", "''") & "'"
            ' D0020 is compared as a number, unlike D0010, which is quoted text.
            strSQLCmd = strSQLCmd & "   AND D0020 =  " & M_RIYU.D0020

            ' Any error from the database surfaces as an exception and goes to the Catch below,
            ' skipping the True assignment.
            MSTDB.Execute(strSQLCmd)

            M_RIYU_UPD = True

        Catch ex As Exception

            ' The error is reported and swallowed; the caller learns of it only through the False
            ' result.
            Call ERROR_MESSAGE("", "M_RIYU_UPD", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Same as M_RIYU_UPD but leaves D0030 to D0060 unchanged, writing only D0070 onward.
    ''' </summary>
    Public Function M_RIYU_UP2() As Boolean

        ' Starts as False so a failed statement returns False.
        M_RIYU_UP2 = False

        Try

            Dim strSQLCmd As String = ""

            strSQLCmd = strSQLCmd & "UPDATE M_RIYU"
            strSQLCmd = strSQLCmd & "   SET D0070 = '" & Replace(M_RIYU.D0070, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0080 = '" & Replace(M_RIYU.D0080, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0090 = '" & Replace(M_RIYU.D0090, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0100 = '" & Replace(M_RIYU.D0100, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0110 = '" & Replace(M_RIYU.D0110, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   ,   D0120 =  " & M_RIYU.D0120
            strSQLCmd = strSQLCmd & "   ,   D0130 = '" & Replace(M_RIYU.D0130, "'", "''") & "'"
            strSQLCmd = strSQLCmd & " WHERE D0010 = '" & Replace(M_RIYU.D0010, "'", "''") & "'"
            ' Uses the same two-part key as M_RIYU_UPD, text D0010 and numeric D0020, so both
            ' functions target the same row for a given M_RIYU record.
            strSQLCmd = strSQLCmd & "   AND D0020 =  " & M_RIYU.D0020

            MSTDB.Execute(strSQLCmd)

            M_RIYU_UP2 = True

        Catch ex As Exception

            ' The error is reported here and not rethrown.
            Call ERROR_MESSAGE("", "M_RIYU_UP2", ex.Message)

        End Try

    End Function


    ''' <summary>
    ''' Only the M_RIYU row is removed; no statement against M_RTEK is issued, so its lines are left
    ''' for M_RTEK_DEL.
    ''' </summary>
    Public Function M_RIYU_DEL() As Boolean

        M_RIYU_DEL = False

        Try

            ' Deleting a key that matches no row raises no error and still returns True.
            Dim strSQLCmd As String = "DELETE FROM M_RIYU WHERE D0010 = '" & Replace(M_RIYU.D0010, "'", "''") & "' AND D0020 = " & M_RIYU.D0020
            ' Traced before executing, so the statement is logged even when it fails.
            Call TraceOut(strSQLCmd, 0)
            MSTDB.Execute(strSQLCmd)

            M_RIYU_DEL = True

        Catch ex As Exception

            ' After an error the function returns False and the row may still exist.
            Call ERROR_MESSAGE("", "M_RIYU_DEL", ex.Message)

        End Try

    End Function


    '------------------------------------------------------------------------------------------------------------------------
    '   理由テーブル取得・登録・更新・削除
    '
    Public Function M_RTEK_GETALL(ByVal strRKUBN As String, ByVal strRCODE As Integer) As Boolean

        ' Starts as False so an exception leaves the result False.
        M_RTEK_GETALL = False

        Try

            Dim strSQLCmd As String = ""

            ' Rows are sorted by D0030 within the key, so array order follows the stored line
            ' number, and M_RTEK_UPD later renumbers lines in that order.
            strSQLCmd = strSQLCmd & "SELECT * FROM M_RTEK"
            strSQLCmd = strSQLCmd & " WHERE D0010 = '" & Replace(strRKUBN, "'", "''") & "'"
            strSQLCmd = strSQLCmd & "   AND D0020 =  " & strRCODE
            strSQLCmd = strSQLCmd & " ORDER BY D0010, D0020, D0030"

            ' The recordset is held in the shared RS_M_RTEK, then closed and cleared once all rows
            ' are copied.
            RS_M_RTEK = MSTDB.Execute(strSQLCmd)

            With RS_M_RTEK

                ' intCNT is both the next index to fill and, after the loop, the row count.
                ' M_RTEK_TB(0) is written before any ReDim, so the array must already be
                ' dimensioned when the first row arrives.
                Dim intCNT As Integer = 0

                ' With no rows, M_RTEK_CNT becomes 0 but M_RTEK_TB keeps its earlier size and
                ' contents.
                Do Until .EOF

                    'タグ毎の処理

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' NULL text becomes an empty string and NULL numbers become 0, so no
                        ' element ever holds DBNull.
                        M_RTEK_TB(intCNT).D0010 = ""
                    Else
                        M_RTEK_TB(intCNT).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_RTEK_TB(intCNT).D0020 = 0
                    Else
                        M_RTEK_TB(intCNT).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_RTEK_TB(intCNT).D0030 = 0
                    Else
                        M_RTEK_TB(intCNT).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_RTEK_TB(intCNT).D0040 = ""
                    Else
                        M_RTEK_TB(intCNT).D0040 = .Fields("D0040").Value
                    End If

                    intCNT = intCNT + 1
                    ' Grows after each row, so the array always has one spare slot past
                    ' M_RTEK_CNT; 3 rows leave indexes 0 to 3.
                    ReDim Preserve M_RTEK_TB(intCNT)

                    '次レコードへ
                    .MoveNext()

                Loop
                ' Set only after the loop finishes, so an exception mid-loop leaves M_RTEK_CNT at
                ' its earlier value while some elements are already overwritten.
                M_RTEK_CNT = intCNT
                ' The recordset is closed before the reference is dropped.
                .Close()

            End With
            RS_M_RTEK = Nothing

            ' Reached only when the query and every row copy succeeded.
            M_RTEK_GETALL = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_RTEK_GETALL", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Replaces all lines of one reason with M_RTEK_TB(0 to M_RTEK_CNT - 1) inside one transaction.
    ''' If any statement fails, the transaction is rolled back.
    ''' </summary>
    Public Function M_RTEK_UPD() As Boolean

        ' Starts as False so a rollback path returns False.
        M_RTEK_UPD = False

        Try

            ' The transaction starts before the delete, so the delete and all inserts are
            ' committed or rolled back together.
            BEGIN_TRANS()

            Dim strSQLCmd As String

            'DELETE
            strSQLCmd = "DELETE FROM M_RTEK WHERE D0010 = '" & Replace(M_RTEK_TB(0).D0010, "'", "''") & "' AND D0020 = " & M_RTEK_TB(0).D0020
            ' The delete key comes from element 0 alone, so the array is expected to hold lines of
            ' one reason. With M_RTEK_CNT = 0 the delete still runs and the loop inserts nothing,
            ' leaving that reason with no lines; element 0 must exist even then.
            MSTDB.Execute(strSQLCmd)

            'INSERT
            For intCNT As Integer = 0 To M_RTEK_CNT - 1

                ' The command is rebuilt from empty for each line, so no text carries over between
                ' inserts.
                strSQLCmd = ""
                strSQLCmd = strSQLCmd & "INSERT INTO M_RTEK"
                strSQLCmd = strSQLCmd & "(D0010"
                strSQLCmd = strSQLCmd & ",D0020"
                strSQLCmd = strSQLCmd & ",D0030"
                strSQLCmd = strSQLCmd & ",D0040"
                strSQLCmd = strSQLCmd & ")"
                strSQLCmd = strSQLCmd & " VALUES "
                strSQLCmd = strSQLCmd & "('" & Replace(M_RTEK_TB(intCNT).D0010, "'", "''") & "'"
                ' D0020 is written unquoted as a number, matching how the delete and reads compare
                ' it.
                strSQLCmd = strSQLCmd & ", " & M_RTEK_TB(intCNT).D0020
                ' Line numbers are reassigned from the array position, so gaps close. Entries
                ' stored as 2, 5, 9 are written back as 1, 2, 3.
                strSQLCmd = strSQLCmd & ", " & intCNT + 1
                strSQLCmd = strSQLCmd & ",'" & Replace(M_RTEK_TB(intCNT).D0040, "'", "''") & "'"
                strSQLCmd = strSQLCmd & ")"
                ' Each insert runs separately; a failure on any line jumps to the Catch, where the
                ' earlier delete and inserts are rolled back.
                MSTDB.Execute(strSQLCmd)

            Next intCNT

            ' Commit is reached only after the delete and every insert succeed.
            COMMIT_TRANS()

            M_RTEK_UPD = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_RTEK_UPD", ex.Message)
            ' The error is shown first, then the delete and any inserts already run are undone.
            Call ROLLBACK_TRANS()

        End Try

    End Function


    ''' <summary>
    ''' Removes every line of the reason keyed by M_RTEK, not a single line.
    ''' </summary>
    Public Function M_RTEK_DEL() As Boolean

        ' Starts as False so a failed delete returns False.
        M_RTEK_DEL = False

        Try

            Dim strSQLCmd As String

            'DELETE
            strSQLCmd = "DELETE FROM M_RTEK WHERE D0010 = '" & Replace(M_RTEK.D0010, "'", "''") & "' AND D0020 = " & M_RTEK.D0020
            ' Uses the single record M_RTEK, not M_RTEK_TB, so callers must set M_RTEK.D0010 and
            ' M_RTEK.D0020 before calling. No transaction is used, since this is one statement.
            MSTDB.Execute(strSQLCmd)
            M_RTEK_DEL = True

        Catch ex As Exception

            ' The error is reported and the function returns False.
            Call ERROR_MESSAGE("", "M_RTEK_DEL", ex.Message)

        End Try

    End Function

    '------------------------------------------------------------------------------------------------------------------------
    '   担当者マスタ取得
    '
    Public Function M_TANT_GETALL(Optional ByVal NAJUN As Integer = 0) As Boolean

        ' Starts as False so an exception leaves the result False.
        M_TANT_GETALL = False

        Try

            Dim strSQLCmd As String
            ' Only NAJUN = 1 sorts by D0025; the default 0 and any other value sort by staff
            ' number D0010.
            If NAJUN = 1 Then
                strSQLCmd = "SELECT * FROM M_TANT ORDER BY D0025"
            Else
                strSQLCmd = "SELECT * FROM M_TANT ORDER BY D0010"
            End If

            ' The shared RS_M_TANT holds the rows until the loop ends.
            RS_M_TANT = MSTDB.Execute(strSQLCmd)

            With RS_M_TANT

                Dim intCNT As Integer = 0

                ' With no rows, M_TANT_CNT becomes 0 and M_TANT_TB keeps its earlier contents.
                Do Until .EOF

                    'タグ毎の処理
                    ReDim Preserve M_TANT_TB(intCNT)

                    ' Because the ReDim above runs before each write, the array is sized exactly
                    ' to the rows read: after 3 rows it holds indexes 0 to 2, and the first row
                    ' truncates any larger earlier array. Unlike M_RTEK_TB, no spare slot is left.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' D0010 is numeric, so NULL becomes 0; every other column is text and NULL
                        ' becomes an empty string.
                        M_TANT_TB(intCNT).D0010 = 0
                    Else
                        M_TANT_TB(intCNT).D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_TANT_TB(intCNT).D0020 = ""
                    Else
                        M_TANT_TB(intCNT).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) = True Then
                        M_TANT_TB(intCNT).D0025 = ""
                    Else
                        M_TANT_TB(intCNT).D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_TANT_TB(intCNT).D0030 = ""
                    Else
                        M_TANT_TB(intCNT).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_TANT_TB(intCNT).D0040 = ""
                    Else
                        M_TANT_TB(intCNT).D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_TANT_TB(intCNT).D0050 = ""
                    Else
                        M_TANT_TB(intCNT).D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_TANT_TB(intCNT).D0060 = ""
                    Else
                        M_TANT_TB(intCNT).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_TANT_TB(intCNT).D0070 = ""
                    Else
                        M_TANT_TB(intCNT).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_TANT_TB(intCNT).D0080 = ""
                    Else
                        M_TANT_TB(intCNT).D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_TANT_TB(intCNT).D0090 = ""
                    Else
                        M_TANT_TB(intCNT).D0090 = .Fields("D0090").Value
                    End If


                    ' Counted only after all columns are copied, so intCNT equals the number of
                    ' complete rows.
                    intCNT = intCNT + 1

                    '次レコードへ
                    .MoveNext()

                Loop
                ' Set only after the loop, so a failure mid-loop leaves the old count in place.
                M_TANT_CNT = intCNT
                ' Closed before the shared reference is cleared below.
                .Close()

            End With
            RS_M_TANT = Nothing

            ' Reached only when the query and every row copy succeeded.
            M_TANT_GETALL = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_TANT_GETALL", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Fills M_TANT for one staff number. Returns True only when a row is found; otherwise M_TANT
    ''' keeps its previous values.
    ''' </summary>
    Public Function M_TANT_GET(ByVal strTANTO As String) As Boolean

        ' Starts as False and becomes True only inside the found branch below.
        M_TANT_GET = False

        Try

            Dim strSQLCmd As String

            ' CLng throws on non-numeric input. The exception is caught, so the function returns
            ' False.
            strSQLCmd = "SELECT * FROM M_TANT WHERE D0010 = " & CLng(strTANTO)

            ' D0010 is compared as a number, so an input of "007" finds staff 7.
            RS_M_TANT = MSTDB.Execute(strSQLCmd)

            With RS_M_TANT

                ' Only the current, first row is read; any further matching rows are ignored.
                If .EOF = False Then

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_TANT.D0010 = 0
                    Else
                        M_TANT.D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_TANT.D0020 = ""
                    Else
                        M_TANT.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) = True Then
                        M_TANT.D0025 = ""
                    Else
                        M_TANT.D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_TANT.D0030 = ""
                    Else
                        M_TANT.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_TANT.D0040 = ""
                    Else
                        M_TANT.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_TANT.D0050 = ""
                    Else
                        M_TANT.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_TANT.D0060 = ""
                    Else
                        M_TANT.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_TANT.D0070 = ""
                    Else
                        M_TANT.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_TANT.D0080 = ""
                    Else
                        M_TANT.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        M_TANT.D0090 = ""
                    Else
                        M_TANT.D0090 = .Fields("D0090").Value
                    End If

                    ' Applied after the row is read, so in development mode staff 1 always shows
                    ' the placeholder name in D0020 whatever the table holds.
                    If SYS_KAIHATSU_MODE = True Then
                        ' Checked against the value just read, so it applies only when the found
                        ' row's number is 1.
                        If M_TANT.D0010 = 1 Then
                            M_TANT.D0020 = "山田　太郎"
                        End If
                    End If


                    ' Set here and nowhere else, so an empty result returns False without raising
                    ' an error.
                    M_TANT_GET = True

                End If

                ' The recordset is closed whether or not a row was found.
                .Close()

            End With
            RS_M_TANT = Nothing

        Catch ex As Exception

            ' If an exception occurs after some columns were copied, M_TANT is left partly updated
            ' while the function returns False.
            Call ERROR_MESSAGE("", "M_TANT_GET", ex.Message)

        End Try

    End Function

End Module
