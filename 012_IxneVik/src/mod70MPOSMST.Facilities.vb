' Reads and maintains M_SSET rows and their linked DM_KNJA rows, and loads M_SIRE rows, all by
' building SQL text and running it on MSTDB through ADODB. The reads fill shared module-level
' data: M_SSET_TB with M_SSET_CNT, M_SIRE_TB with M_SIRE_CNT, and the single M_SIRE record. The
' writes take their values from the shared M_SSET record, so a caller fills M_SSET before calling
' the insert, update or delete. Each M_SSET row with key n is paired with a DM_KNJA row keyed 999
' followed by n padded to three digits; the insert creates or refreshes that row and the delete
' removes it. Each public function returns True on success and False when an exception is caught,
' and only the M_SSET and M_SIRE functions pass the error to ERROR_MESSAGE.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod70MPOSMST

    ''' <summary>
    ''' Loads M_SSET rows into M_SSET_TB, each with a KENSU count of related DM_KNJA rows.
    ''' strKENSAKU filters on D0020 first and falls back to D0100 when nothing matches. strKOJIN =
    ''' "0" keeps only rows whose D0120 is '0' or NULL.
    ''' </summary>
    Public Function M_SSET_GETALL(Optional ByVal strKENSAKU As String = "", Optional ByVal strKOJIN As String = "") As Boolean

        ' Stays False unless every step below completes, including reading the whole recordset.
        M_SSET_GETALL = False

        Try

            Dim strSQL As String
            Dim i As Integer


            Dim strDM_KNJA As String

            ' Subquery that counts DM_KNJA rows per D0120 value, exposed as T0120/KENSU, so each
            ' M_SSET row can be joined to its count.
            strDM_KNJA = ""
            strDM_KNJA = strDM_KNJA & "SELECT D0120 AS T0120, COUNT(D0120) AS KENSU"
            strDM_KNJA = strDM_KNJA & "  FROM DM_KNJA"
            ' Leaves out keys 999000 to 999999, the range M_SSET_INS creates through
            ' DM_KNJA_SSET_INS (e.g. 999007 for key 7), so those generated rows are not counted.
            ' Only rows whose D0270 equals the literal below are counted.
            strDM_KNJA = strDM_KNJA & " WHERE (D0010 < 999000 OR D0010 > 999999)"
            strDM_KNJA = strDM_KNJA & "   AND D0270 = '2999/12/31'"
            strDM_KNJA = strDM_KNJA & " GROUP BY D0120"

            strSQL = ""
            strSQL = strSQL & "SELECT M_SSET.*, A.KENSU"
            ' LEFT JOIN keeps M_SSET rows with no counted DM_KNJA rows; their KENSU comes back
            ' NULL and becomes 0 in the loop.
            strSQL = strSQL & "  FROM M_SSET LEFT JOIN (" + strDM_KNJA + ") A ON M_SSET.D0010 = A.T0120"

            ' Substring match, with single quotes doubled so a search such as O'Neil stays inside
            ' the SQL string literal.
            If strKENSAKU <> "" Then
                strSQL = strSQL & " WHERE M_SSET.D0020 LIKE '%" + Replace(strKENSAKU, "'", "''") + "%'"
            End If
            ' The filter is joined with AND when the search already opened a WHERE clause,
            ' otherwise it opens one itself.
            If strKOJIN = "0" Then
                If strKENSAKU <> "" Then
                    strSQL = strSQL & " AND (M_SSET.D0120 = '0' OR M_SSET.D0120 IS NULL)"
                Else
                    strSQL = strSQL & " WHERE (M_SSET.D0120 = '0' OR M_SSET.D0120 IS NULL)"
                End If
            End If

            strSQL = strSQL & " Order By M_SSET.D0010"

            RS_M_SSET = MSTDB.Execute(strSQL)

            ' Second pass only when a search was given and the D0020 match returned no rows; an
            ' empty search never retries.
            If strKENSAKU <> "" And RS_M_SSET.EOF = True Then

                RS_M_SSET.Close()

                strSQL = ""
                strSQL = strSQL & "SELECT M_SSET.*, A.KENSU"
                ' This pass uses INNER JOIN, so a D0100 match is returned only if the M_SSET row
                ' has at least one counted DM_KNJA row.
                strSQL = strSQL & "  FROM M_SSET INNER JOIN (" + strDM_KNJA + ") A ON M_SSET.D0010 = A.T0120"
                strSQL = strSQL & " WHERE M_SSET.D0100 LIKE '%" + Replace(strKENSAKU, "'", "''") + "%'"
                If strKOJIN = "0" Then
                    strSQL = strSQL & " AND (M_SSET.D0120 = '0' OR M_SSET.D0120 IS NULL)"
                End If

                strSQL = strSQL & " Order By M_SSET.D0010"

                RS_M_SSET = MSTDB.Execute(strSQL)

            End If

            ' Whichever recordset is open at this point (first or fallback query) is copied row by
            ' row into M_SSET_TB.
            With RS_M_SSET
                i = 0
                Do Until .EOF

                    ' Grows the array by one slot per row while keeping earlier rows. With zero
                    ' rows it is never resized, so old contents stay and callers must rely on
                    ' M_SSET_CNT.
                    ReDim Preserve M_SSET_TB(i)
                    ' Each NULL column is replaced by a fixed default: 0 for the key, empty text
                    ' for most columns, and "0", "1" or the literal shown for the coded columns.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_SSET_TB(i).D0010 = 0
                    Else
                        M_SSET_TB(i).D0010 = (.Fields("D0010").Value)
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SSET_TB(i).D0020 = ""
                    Else
                        M_SSET_TB(i).D0020 = (.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_SSET_TB(i).D0030 = ""
                    Else
                        M_SSET_TB(i).D0030 = (.Fields("D0030").Value)
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_SSET_TB(i).D0040 = ""
                    Else
                        M_SSET_TB(i).D0040 = (.Fields("D0040").Value)
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_SSET_TB(i).D0050 = ""
                    Else
                        M_SSET_TB(i).D0050 = (.Fields("D0050").Value)
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_SSET_TB(i).D0060 = ""
                    Else
                        M_SSET_TB(i).D0060 = (.Fields("D0060").Value)
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_SSET_TB(i).D0070 = "0"
                    Else
                        M_SSET_TB(i).D0070 = (.Fields("D0070").Value)
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_SSET_TB(i).D0080 = "0"
                    Else
                        M_SSET_TB(i).D0080 = (.Fields("D0080").Value)
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        ' NULL D0090 becomes this fixed literal rather than empty text.
                        M_SSET_TB(i).D0090 = "月末"
                    Else
                        M_SSET_TB(i).D0090 = (.Fields("D0090").Value)
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        M_SSET_TB(i).D0100 = ""
                    Else
                        M_SSET_TB(i).D0100 = (.Fields("D0100").Value)
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        M_SSET_TB(i).D0110 = ""
                    Else
                        M_SSET_TB(i).D0110 = (.Fields("D0110").Value)
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        M_SSET_TB(i).D0120 = "0"
                    Else
                        M_SSET_TB(i).D0120 = (.Fields("D0120").Value)
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        M_SSET_TB(i).D0130 = "1"
                    Else
                        M_SSET_TB(i).D0130 = (.Fields("D0130").Value)
                    End If
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        M_SSET_TB(i).D0140 = "0"
                    Else
                        M_SSET_TB(i).D0140 = (.Fields("D0140").Value)
                    End If
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        M_SSET_TB(i).D0150 = "0"
                    Else
                        M_SSET_TB(i).D0150 = (.Fields("D0150").Value)
                    End If

                    ' KENSU is NULL when the LEFT JOIN found no counted DM_KNJA rows; this is
                    ' stored as 0.
                    If IsDBNull(.Fields("KENSU").Value) = True Then
                        M_SSET_TB(i).KENSU = 0
                    Else
                        M_SSET_TB(i).KENSU = (.Fields("KENSU").Value)
                    End If

                    ' Every loaded row starts with SELKBN "0", whatever it held in an earlier
                    ' load.
                    M_SSET_TB(i).SELKBN = "0"

                    i = i + 1

                    .MoveNext()

                Loop

                ' i ends equal to the number of rows read, e.g. 3 rows fill indexes 0–2 and give a
                ' count of 3.
                M_SSET_CNT = i

                .Close()

            End With

            ' 対象レコードセットの解放 
            RS_M_SSET = Nothing

            M_SSET_GETALL = True

        Catch ex As System.Exception

            Call ERROR_MESSAGE("", "M_SSET_GETALL", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Inserts the shared M_SSET record as a new row, then ensures its DM_KNJA row 999nnn exists
    ''' with D0100 as its text.
    ''' </summary>
    Public Function M_SSET_INS() As Boolean

        M_SSET_INS = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_SSET"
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
            strSQL = strSQL & ",D0150"
            strSQL = strSQL & ")"

            strSQL = strSQL & " VALUES "

            ' D0010 is written unquoted as a number; every other column is written as quoted text
            ' with single quotes doubled.
            strSQL = strSQL & "( " & M_SSET.D0010
            strSQL = strSQL & ",'" & Replace(M_SSET.D0020, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0030, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0050, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0060, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0070, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0080, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0090, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0100, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0110, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0120, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0130, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0140, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_SSET.D0150, "'", "''") & "'"
            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)

            ' A missing 999nnn row is inserted and an existing one is updated. DM_KNJA_SSET_GET
            ' also returns False when its query fails, which leads to an insert attempt.
            If DM_KNJA_SSET_GET(M_SSET.D0010) = False Then
                If DM_KNJA_SSET_INS(M_SSET.D0010, M_SSET.D0100) = False Then

                End If
            Else
                Call DM_KNJA_SSET_UPD(M_SSET.D0010, M_SSET.D0100, "")

            End If

            ' Returns True once the M_SSET insert succeeds, whatever the DM_KNJA helpers return,
            ' since they catch their own exceptions.
            M_SSET_INS = True

        Catch ex As System.Exception

            Call ERROR_MESSAGE("", "M_SSET_INS", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Returns True when DM_KNJA has a row whose D0010 is 999 followed by intSSET padded to three
    ''' digits. Errors are swallowed and give False.
    ''' </summary>
    Public Function DM_KNJA_SSET_GET(ByVal intSSET As Integer) As Boolean

        DM_KNJA_SSET_GET = False

        Try

            Dim strSQL As String

            ' "D3" pads to at least three digits: intSSET 7 gives 999007 and 42 gives 999042.
            ' Values of 1000 and up keep all their digits, e.g. 1234 gives 9991234.
            strSQL = "SELECT * FROM DM_KNJA WHERE D0010 = 999" & intSSET.ToString("D3")
            RS_DM_KNJA = MSTDB.Execute(strSQL)

            With RS_DM_KNJA

                If .EOF = False Then

                    DM_KNJA_SSET_GET = True

                End If

                .Close()

            End With

            RS_DM_KNJA = Nothing

        Catch ex As System.Exception

        End Try

    End Function

    ''' <summary>
    ''' Creates the DM_KNJA row paired with M_SSET key intSSET. It returns True only when the INSERT
    ''' runs without an exception, and any error is swallowed.
    ''' </summary>
    Public Function DM_KNJA_SSET_INS(ByVal intSSET As Integer, ByVal strKANA As String) As Boolean

        DM_KNJA_SSET_INS = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "INSERT INTO DM_KNJA"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0021"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0120"
            strSQL = strSQL & ")"

            strSQL = strSQL & " VALUES "

            ' Key built the same way as in DM_KNJA_SSET_GET, so both functions address the same
            ' row, e.g. 999005 for intSSET 5.
            strSQL = strSQL & "( 999" & intSSET.ToString("D3")
            strSQL = strSQL & ",''"
            ' strKANA goes into D0021, D0020 is left empty, and D0030 is set to a fixed literal.
            strSQL = strSQL & ",'" & Replace(strKANA, "'", "''") & "'"
            strSQL = strSQL & ",'施設購入'"
            ' D0120 holds intSSET as text, which is what M_SSET_GETALL joins back to M_SSET.D0010.
            ' The row is still excluded from KENSU because its key falls in the 999xxx range.
            strSQL = strSQL & ",'" & intSSET & "'"
            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)

            DM_KNJA_SSET_INS = True

        Catch ex As System.Exception

        End Try

    End Function

    ''' <summary>
    ''' Rewrites D0020 and D0120 of the DM_KNJA row paired with intSSET and returns True if the
    ''' UPDATE ran. A missing row is not created, and errors are swallowed.
    ''' </summary>
    Public Function DM_KNJA_SSET_UPD(ByVal intSSET As Integer, ByVal strKANA As String, ByVal NEWKBN As String) As Boolean

        DM_KNJA_SSET_UPD = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "UPDATE DM_KNJA"
            strSQL = strSQL & "   SET D0020 = '" & Replace(strKANA, "'", "''") & "'"
            ' Resets D0120 to intSSET so the row stays linked to its M_SSET key.
            strSQL = strSQL & ",      D0120 = '" & intSSET & "'"

            strSQL = strSQL & " WHERE D0010 =  999" & intSSET.ToString("D3")

            MSTDB.Execute(strSQL)

            DM_KNJA_SSET_UPD = True

        Catch ex As System.Exception

        End Try

    End Function

    ''' <summary>
    ''' Overwrites every non-key column of the M_SSET row whose D0010 matches the shared M_SSET
    ''' record. When no row matches, nothing changes and it still returns True. DM_KNJA is not
    ''' touched.
    ''' </summary>
    Public Function M_SSET_UPD() As Boolean

        M_SSET_UPD = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "UPDATE M_SSET"
            strSQL = strSQL & "   SET D0020 = '" & Replace(M_SSET.D0020, "'", "''") & "'"
            strSQL = strSQL & "     , D0030 = '" & Replace(M_SSET.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = '" & Replace(M_SSET.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(M_SSET.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 = '" & Replace(M_SSET.D0060, "'", "''") & "'"
            strSQL = strSQL & "     , D0070 = '" & Replace(M_SSET.D0070, "'", "''") & "'"
            strSQL = strSQL & "     , D0080 = '" & Replace(M_SSET.D0080, "'", "''") & "'"
            strSQL = strSQL & "     , D0090 = '" & Replace(M_SSET.D0090, "'", "''") & "'"
            strSQL = strSQL & "     , D0100 = '" & Replace(M_SSET.D0100, "'", "''") & "'"
            strSQL = strSQL & "     , D0110 = '" & Replace(M_SSET.D0110, "'", "''") & "'"
            strSQL = strSQL & "     , D0120 = '" & Replace(M_SSET.D0120, "'", "''") & "'"
            strSQL = strSQL & "     , D0130 = '" & Replace(M_SSET.D0130, "'", "''") & "'"
            strSQL = strSQL & "     , D0140 = '" & Replace(M_SSET.D0140, "'", "''") & "'"
            strSQL = strSQL & "     , D0150 = '" & Replace(M_SSET.D0150, "'", "''") & "'"
            ' The key is matched unquoted as a number, the same way M_SSET_INS writes it.
            strSQL = strSQL & " WHERE D0010 =  " & M_SSET.D0010

            MSTDB.Execute(strSQL)

            M_SSET_UPD = True

        Catch ex As System.Exception

            Call ERROR_MESSAGE("", "M_SSET_UPD", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Deletes the M_SSET row for M_SSET.D0010 and then its paired DM_KNJA row 999nnn.
    ''' </summary>
    Public Function M_SSET_DEL() As Boolean

        M_SSET_DEL = False

        Try

            Dim strSQL As String

            ' The two DELETEs run separately. If the second fails, the M_SSET row is already gone
            ' and the function returns False.
            strSQL = "DELETE FROM M_SSET WHERE D0010 = " & M_SSET.D0010
            MSTDB.Execute(strSQL)

            strSQL = "DELETE FROM DM_KNJA WHERE D0010 = 999" & M_SSET.D0010.ToString("D3")
            MSTDB.Execute(strSQL)

            M_SSET_DEL = True

        Catch ex As System.Exception

            Call ERROR_MESSAGE("", "M_SSET_DEL", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Loads the M_SIRE row whose D0010 equals intSSET into the shared M_SIRE record and returns
    ''' True only when a row was found.
    ''' </summary>
    Public Function M_SIRE_GET(ByVal intSSET As Integer) As Boolean

        M_SIRE_GET = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL = "SELECT * FROM M_SIRE WHERE D0010 = " & intSSET

            RS_M_SIRE = MSTDB.Execute(strSQL)

            With RS_M_SIRE

                ' When no row matches, M_SIRE keeps whatever values it held before and the
                ' function returns False.
                If .EOF = False Then

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_SIRE.D0010 = 0
                    Else
                        ' CInt on a non-numeric or out-of-range value throws, which is caught
                        ' below and leaves the function returning False.
                        M_SIRE.D0010 = CInt(.Fields("D0010").Value)
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SIRE.D0020 = ""
                    Else
                        M_SIRE.D0020 = CStr(.Fields("D0020").Value)
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_SIRE.D0030 = 0
                    Else
                        M_SIRE.D0030 = CInt(.Fields("D0030").Value)
                    End If

                    If IsDBNull(.Fields("D0031").Value) = True Then
                        M_SIRE.D0031 = 0
                    Else
                        M_SIRE.D0031 = CInt(.Fields("D0031").Value)
                    End If

                    If IsDBNull(.Fields("D0032").Value) = True Then
                        M_SIRE.D0032 = 0
                    Else
                        M_SIRE.D0032 = CInt(.Fields("D0032").Value)
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_SIRE.D0040 = 0
                    Else
                        M_SIRE.D0040 = CInt(.Fields("D0040").Value)
                    End If

                    If IsDBNull(.Fields("D0041").Value) = True Then
                        M_SIRE.D0041 = 0
                    Else
                        M_SIRE.D0041 = CInt(.Fields("D0041").Value)
                    End If

                    If IsDBNull(.Fields("D0042").Value) = True Then
                        M_SIRE.D0042 = 0
                    Else
                        M_SIRE.D0042 = CInt(.Fields("D0042").Value)
                    End If

                    M_SIRE_GET = True

                End If

                .Close()

            End With

            RS_M_SIRE = Nothing

        Catch ex As System.Exception

            Call ERROR_MESSAGE("", "M_SIRE_GET", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Loads every M_SIRE row, ordered by D0010, into M_SIRE_TB and sets M_SIRE_CNT to the number
    ''' of rows.
    ''' </summary>
    Public Function M_SIRE_GETALL() As Boolean

        M_SIRE_GETALL = False

        Try

            Dim strSQL As String
            Dim i As Integer

            strSQL = ""
            strSQL = strSQL & "SELECT *"
            strSQL = strSQL & "  FROM M_SIRE"
            strSQL = strSQL & " ORDER BY D0010"

            RS_M_SIRE = MSTDB.Execute(strSQL)

            With RS_M_SIRE
                i = 0
                Do Until .EOF

                    ' As in M_SSET_GETALL, an empty result leaves M_SIRE_TB with its previous
                    ' contents, so only M_SIRE_CNT shows that nothing was read.
                    ReDim Preserve M_SIRE_TB(i)
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_SIRE_TB(i).D0010 = 0
                    Else
                        ' Assigned without an explicit conversion. With Option Strict Off, the
                        ' conversion to the field's type happens at run time.
                        M_SIRE_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_SIRE_TB(i).D0020 = ""
                    Else
                        M_SIRE_TB(i).D0020 = CStr(.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_SIRE_TB(i).D0030 = 0
                    Else
                        ' Converted through text, so a column stored as "12" becomes 12.
                        ' Non-numeric text throws, is caught, and gives False.
                        M_SIRE_TB(i).D0030 = CInt(CStr(.Fields("D0030").Value))
                    End If
                    If IsDBNull(.Fields("D0031").Value) = True Then
                        M_SIRE_TB(i).D0031 = 0
                    Else
                        M_SIRE_TB(i).D0031 = CInt(CStr(.Fields("D0031").Value))
                    End If
                    If IsDBNull(.Fields("D0032").Value) = True Then
                        M_SIRE_TB(i).D0032 = 0
                    Else
                        M_SIRE_TB(i).D0032 = CInt(CStr(.Fields("D0032").Value))
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_SIRE_TB(i).D0040 = 0
                    Else
                        M_SIRE_TB(i).D0040 = CInt(CStr(.Fields("D0040").Value))
                    End If
                    If IsDBNull(.Fields("D0041").Value) = True Then
                        M_SIRE_TB(i).D0041 = 0
                    Else
                        M_SIRE_TB(i).D0041 = CInt(CStr(.Fields("D0041").Value))
                    End If
                    If IsDBNull(.Fields("D0042").Value) = True Then
                        M_SIRE_TB(i).D0042 = 0
                    Else
                        M_SIRE_TB(i).D0042 = CInt(CStr(.Fields("D0042").Value))
                    End If

                    i = i + 1

                    .MoveNext()

                Loop

                ' Set only after the whole recordset was read, so a failure partway through leaves
                ' M_SIRE_CNT at its previous value.
                M_SIRE_CNT = i

                .Close()

            End With

            RS_M_SIRE = Nothing

            M_SIRE_GETALL = True

        Catch ex As System.Exception

            Call ERROR_MESSAGE("", "M_SIRE_GETALL", ex.Message)

        End Try

    End Function

End Module
