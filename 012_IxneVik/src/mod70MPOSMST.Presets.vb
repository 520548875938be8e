' Reads and writes rows of the M_PSET table and reads the M_CMSG table through the shared MSTDB
' connection, copying each row's columns into module-level buffers (M_PSET2_TB, M_PSET, M_CMSG_TB)
' with database nulls turned into 0 or empty strings. The loaders fill an array and store the row
' count in a companion count variable. Single-row get, insert and delete pass data through the
' shared M_PSET record, so a caller sets its fields before M_PSET_INS or M_PSET_DEL and reads them
' after M_PSET_GET. Each function returns False until its work finishes and reports any exception
' through ERROR_MESSAGE. Option Strict Off lets the untyped field values be assigned to typed
' members without explicit casts.
Option Strict Off
Option Explicit On

Partial Module mod70MPOSMST

    ''' <summary>
    ''' Loads every M_PSET row with no ORDER BY, so rows arrive in whatever order the database
    ''' returns them. An empty table leaves M_PSET2_TB as it was and sets the count to 0, so callers
    ''' should bound loops by M_PSET2_CNT rather than by the array size.
    ''' </summary>
    Public Function M_PSET_GETALL2() As Boolean

        M_PSET_GETALL2 = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM M_PSET"

            RS_M_PSET = MSTDB.Execute(strSQL)

            Dim counter As Integer

            With RS_M_PSET
                counter = 0
                Do While (Not .EOF)

                    ' The array grows before the row is written. For example, on the third row
                    ' counter is 2, which makes indices 0 to 2 valid and keeps rows 0 and 1. After
                    ' n rows the upper bound is n-1.
                    ReDim Preserve M_PSET2_TB(counter)

                    ' Numeric key columns read as null become 0. A value that CInt cannot convert
                    ' throws, which jumps to the Catch block and makes the function return False.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_PSET2_TB(counter).D0010 = 0
                    Else
                        M_PSET2_TB(counter).D0010 = CInt(.Fields("D0010").Value)
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_PSET2_TB(counter).D0020 = 0
                    Else
                        M_PSET2_TB(counter).D0020 = CInt(.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_PSET2_TB(counter).D0030 = 0
                    Else
                        M_PSET2_TB(counter).D0030 = CInt(.Fields("D0030").Value)
                    End If
                    ' Text columns read as null become empty strings, so callers never see DBNull
                    ' in the buffer.
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_PSET2_TB(counter).D0040 = ""
                    Else
                        M_PSET2_TB(counter).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        M_PSET2_TB(counter).D0050 = ""
                    Else
                        M_PSET2_TB(counter).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        M_PSET2_TB(counter).D0060 = ""
                    Else
                        M_PSET2_TB(counter).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        M_PSET2_TB(counter).D0070 = ""
                    Else
                        M_PSET2_TB(counter).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        M_PSET2_TB(counter).D0080 = ""
                    Else
                        M_PSET2_TB(counter).D0080 = .Fields("D0080").Value
                    End If
                    counter += 1
                    .MoveNext()
                Loop
                ' The count is set only after the loop finishes. If an exception occurs partway
                ' through, M_PSET2_CNT keeps its earlier value.
                M_PSET2_CNT = counter
                .Close()
            End With

            RS_M_PSET = Nothing

            M_PSET_GETALL2 = True

        Catch myException As Exception
            ERROR_MESSAGE("", "M_PSET_GETALL2", myException.Message)
            ' On failure the shared recordset is closed and released, so the next call starts with
            ' no open cursor.
            If RS_M_PSET IsNot Nothing Then
                RS_M_PSET.Close()
                RS_M_PSET = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Looks up a single row by the three numeric key columns. Only the text columns D0040 to D0080
    ''' are copied into M_PSET, and the key fields are left as they were. The function returns True
    ''' only when a row is found. If no row matches, it returns False and M_PSET is not changed.
    ''' </summary>
    Public Function M_PSET_GET(ByVal intPSETNO As Integer, ByVal intTABNO As Integer, ByVal intKEYNO As Integer) As Boolean

        M_PSET_GET = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM M_PSET"
            ' The integers are joined unquoted. For example, arguments (3, 1, 12) produce WHERE
            ' D0010 = 3 AND D0020 = 1 AND D0030 = 12.
            strSQL = strSQL & " WHERE D0010 = " & CStr(intPSETNO)
            strSQL = strSQL & "   AND D0020 = " & CStr(intTABNO)
            strSQL = strSQL & "   AND D0030 = " & CStr(intKEYNO)

            RS_M_PSET = MSTDB.Execute(strSQL)

            With RS_M_PSET
                ' If several rows match the key, only the first one the recordset returns is read.
                If (Not .EOF) Then
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_PSET.D0040 = ""
                    Else
                        M_PSET.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        M_PSET.D0050 = ""
                    Else
                        M_PSET.D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        M_PSET.D0060 = ""
                    Else
                        M_PSET.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        M_PSET.D0070 = ""
                    Else
                        M_PSET.D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        M_PSET.D0080 = ""
                    Else
                        M_PSET.D0080 = .Fields("D0080").Value
                    End If
                    M_PSET_GET = True
                End If
                .Close()
            End With

            RS_M_PSET = Nothing

        Catch myException As Exception
            ERROR_MESSAGE("", "M_PSET_GET", myException.Message)
        End Try

    End Function

	''' <summary>
	''' Inserts one row built entirely from the current M_PSET record, so every field must be set
	''' before the call. The function returns True only if Execute does not throw. If the database
	''' rejects the row, it returns False.
	''' </summary>
	Public Function M_PSET_INS() As Boolean

		M_PSET_INS = False

		Try
			Dim strSQL As String

			strSQL = ""
			strSQL = strSQL & "INSERT INTO M_PSET"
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
			' Numeric columns go in unquoted through CStr.
			strSQL = strSQL & "( " & CStr(M_PSET.D0010)
			strSQL = strSQL & ", " & CStr(M_PSET.D0020)
			strSQL = strSQL & ", " & CStr(M_PSET.D0030)
			' Appending an empty string turns a Nothing field into "", and doubling single quotes
			' keeps text inside the SQL literal. For example, the value it's is written as
			' 'it''s'.
			strSQL = strSQL & ",'" & Replace(M_PSET.D0040 & "", "'", "''") & "'"
			strSQL = strSQL & ",'" & Replace(M_PSET.D0050 & "", "'", "''") & "'"
			strSQL = strSQL & ",'" & Replace(M_PSET.D0060 & "", "'", "''") & "'"
			strSQL = strSQL & ",'" & Replace(M_PSET.D0070 & "", "'", "''") & "'"
			strSQL = strSQL & ",'" & Replace(M_PSET.D0080 & "", "'", "''") & "'"
			strSQL = strSQL & ")"

			' Any CR LF pair is replaced with the literal text vbCrLf so the logged statement
			' stays on one trace line. The statement itself still runs with its original
			' characters.
			TraceOut(strSQL.Replace(vbCrLf, "vbCrLf"), 0)
			MSTDB.Execute(strSQL)

			M_PSET_INS = True

		Catch myException As Exception
			ERROR_MESSAGE("", "M_PSET_INS", myException.Message)
		End Try

	End Function

	''' <summary>
	''' Removes every M_PTAB and M_PSET row whose D0010 equals M_PSET.D0010, whatever their D0020
	''' and D0030 values. Only M_PSET.D0010 needs to be set before the call.
	''' </summary>
	Public Function M_PSET_DEL() As Boolean

		M_PSET_DEL = False

		Try
			Dim strSQL As String

			' Both deletes run inside one transaction, so they either both take effect at
			' COMMIT_TRANS or are both undone.
			Call BEGIN_TRANS()

			' The M_PTAB rows that share the D0010 value are deleted first, in the same
			' transaction as the M_PSET rows.
			strSQL = "DELETE FROM M_PTAB WHERE D0010 = " & CStr(M_PSET.D0010)
			TraceOut(strSQL, 0)
			MSTDB.Execute(strSQL)

			strSQL = "DELETE FROM M_PSET WHERE D0010 = " & CStr(M_PSET.D0010)
			TraceOut(strSQL, 0)
			MSTDB.Execute(strSQL)

			Call COMMIT_TRANS()

			M_PSET_DEL = True

		Catch myException As Exception
			ERROR_MESSAGE("", "M_PSET_DEL", myException.Message)
			' The rollback runs after the error is reported and undoes whichever delete had
			' already executed.
			Call ROLLBACK_TRANS()
		End Try

	End Function

    ''' <summary>
    ''' Loads M_CMSG rows sorted by D0010 then D0020. An empty strKUBUN, the default, loads all
    ''' rows, and any other value keeps only rows whose D0010 equals it.
    ''' </summary>
    Public Function M_CMSG_GETALL(Optional ByVal strKUBUN As String = "") As Boolean

        M_CMSG_GETALL = False

        Try
            Dim strSQL As String

            strSQL = ""
            strSQL = strSQL & "SELECT * FROM M_CMSG"
            If (strKUBUN <> "") Then
                ' Doubling single quotes keeps the filter value inside its SQL string literal.
                strSQL = strSQL & " WHERE D0010 = '" & Replace(strKUBUN, "'", "''") & "'"
            End If
            strSQL = strSQL & " ORDER BY D0010, D0020"

            RS_M_CMSG = MSTDB.Execute(strSQL)

            Dim counter As Integer

            With RS_M_CMSG
                counter = 0
                Do While (Not .EOF)

                    ' Index counter is written before the array grows, so M_CMSG_TB must already
                    ' have element 0 when the first row arrives. If it does not, the resulting
                    ' exception makes the function return False.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_CMSG_TB(counter).D0010 = ""
                    Else
                        M_CMSG_TB(counter).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        ' D0020 and D0052 default to 0 when null. Their values are assigned
                        ' without CInt and rely on implicit conversion.
                        M_CMSG_TB(counter).D0020 = 0
                    Else
                        M_CMSG_TB(counter).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_CMSG_TB(counter).D0030 = ""
                    Else
                        M_CMSG_TB(counter).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0031").Value) Then
                        M_CMSG_TB(counter).D0031 = ""
                    Else
                        M_CMSG_TB(counter).D0031 = .Fields("D0031").Value
                    End If
                    If IsDBNull(.Fields("D0032").Value) Then
                        M_CMSG_TB(counter).D0032 = ""
                    Else
                        M_CMSG_TB(counter).D0032 = .Fields("D0032").Value
                    End If
                    If IsDBNull(.Fields("D0033").Value) Then
                        M_CMSG_TB(counter).D0033 = ""
                    Else
                        M_CMSG_TB(counter).D0033 = .Fields("D0033").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_CMSG_TB(counter).D0040 = ""
                    Else
                        M_CMSG_TB(counter).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0041").Value) Then
                        M_CMSG_TB(counter).D0041 = ""
                    Else
                        M_CMSG_TB(counter).D0041 = .Fields("D0041").Value
                    End If
                    If IsDBNull(.Fields("D0042").Value) Then
                        M_CMSG_TB(counter).D0042 = ""
                    Else
                        M_CMSG_TB(counter).D0042 = .Fields("D0042").Value
                    End If
                    If IsDBNull(.Fields("D0043").Value) Then
                        M_CMSG_TB(counter).D0043 = ""
                    Else
                        M_CMSG_TB(counter).D0043 = .Fields("D0043").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) Then
                        M_CMSG_TB(counter).D0050 = ""
                    Else
                        M_CMSG_TB(counter).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0051").Value) Then
                        M_CMSG_TB(counter).D0051 = ""
                    Else
                        M_CMSG_TB(counter).D0051 = .Fields("D0051").Value
                    End If
                    If IsDBNull(.Fields("D0052").Value) Then
                        M_CMSG_TB(counter).D0052 = 0
                    Else
                        M_CMSG_TB(counter).D0052 = .Fields("D0052").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) Then
                        M_CMSG_TB(counter).D0060 = ""
                    Else
                        M_CMSG_TB(counter).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0061").Value) Then
                        M_CMSG_TB(counter).D0061 = ""
                    Else
                        M_CMSG_TB(counter).D0061 = .Fields("D0061").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) Then
                        M_CMSG_TB(counter).D0070 = ""
                    Else
                        M_CMSG_TB(counter).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) Then
                        M_CMSG_TB(counter).D0080 = ""
                    Else
                        M_CMSG_TB(counter).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) Then
                        M_CMSG_TB(counter).D0090 = ""
                    Else
                        M_CMSG_TB(counter).D0090 = .Fields("D0090").Value
                    End If
                    counter += 1
                    ' The array grows after each write, leaving a spare empty slot at the end. For
                    ' example, after 5 rows the upper bound is 5 while M_CMSG_CNT is 5, so valid
                    ' data is at indices 0 to 4.
                    ReDim Preserve M_CMSG_TB(counter)
                    .MoveNext()
                Loop
                ' If the query returns no rows, the count becomes 0 and the array is not resized.
                M_CMSG_CNT = counter
                .Close()
            End With

            RS_M_CMSG = Nothing

            M_CMSG_GETALL = True

        Catch myException As Exception
            ERROR_MESSAGE("", "M_CMSG_GETALL", myException.Message)
            ' The recordset is closed and released on error, as in M_PSET_GETALL2, so a failed
            ' load does not leave a cursor open.
            If RS_M_CMSG IsNot Nothing Then
                RS_M_CMSG.Close()
                RS_M_CMSG = Nothing
            End If
        End Try

    End Function

End Module
