' Reads and writes rows of the D_KAKE, D_OLKN and D_OLSK tables through the shared connection
' MSTDB, moving data between each table and module-level holders: D_KAKE and D_OLKN hold one
' record each, while D_OLSK_TB with its count D_OLSK_CNT holds a list. The GET functions fill
' those holders from a query, turning database nulls into an empty string or zero. The INS, UPD
' and DEL functions build their SQL from whatever the holders contain, so a caller loads or sets
' the holder before writing it back. Each function starts with a False result and sets it True
' only after its statement runs, and any exception is reported through ERROR_MESSAGE instead of
' propagating. SQL text is built by concatenation: text values are wrapped in single quotes with
' each embedded quote doubled, and integer values are inserted bare.
Partial Module mod72MPOSDAT

    ''' <summary>
    ''' Loads the first D_KAKE row matching the given D0010 text and the D0030 and D0040 numbers,
    ''' with D0020 fixed at '2', into the D_KAKE holder. It returns False when no row matches, and
    ''' D_KAKE then keeps whatever it held before, so callers should check the result before reading
    ''' the holder.
    ''' </summary>
    Public Function D_KAKE_GET(strSIMEYM As String, intSISETSU As Integer, intKANJYA As Integer) As Boolean
        D_KAKE_GET = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "SELECT * FROM D_KAKE"
            ' Doubling each single quote keeps the value inside its literal; a value ab'c goes
            ' into the SQL as 'ab''c'.
            strSQL = strSQL & " WHERE D0010 = '" & Replace(strSIMEYM, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 = '2'"
            ' Integers are appended unquoted; a value of 5 yields the text AND D0030 =  5.
            strSQL = strSQL & "   AND D0030 =  " & intSISETSU
            strSQL = strSQL & "   AND D0040 =  " & intKANJYA
            RS_D_KAKE = MSTDB.Execute(strSQL)
            With RS_D_KAKE
                ' Only the first row is read; any further matches are ignored.
                If .EOF = False Then
                    ' Null text columns become an empty string and null numeric columns become 0,
                    ' so the holder cannot tell a null from an empty or zero value.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_KAKE.D0010 = ""
                    Else
                        D_KAKE.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_KAKE.D0020 = ""
                    Else
                        D_KAKE.D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_KAKE.D0030 = 0
                    Else
                        D_KAKE.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_KAKE.D0040 = 0
                    Else
                        D_KAKE.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_KAKE.D0050 = 0
                    Else
                        D_KAKE.D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_KAKE.D0060 = ""
                    Else
                        D_KAKE.D0060 = .Fields("D0060").Value
                    End If
                    D_KAKE_GET = True
                End If
                ' The recordset is closed on both the found and the not-found paths before the
                ' function returns.
                .Close()
            End With
        Catch ex As Exception
            ' The result stays False, so to callers a failed query looks the same as no match,
            ' apart from the reported message.
            Call ERROR_MESSAGE("", "D_KAKE_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the current contents of D_KAKE as a new row, writing all six columns, so every field
    ''' must be filled first; unlike D_KAKE_GET, D0020 comes from the holder rather than being fixed
    ''' at '2'.
    ''' </summary>
    Public Function D_KAKE_INS() As Boolean
        D_KAKE_INS = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "INSERT INTO D_KAKE"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & Replace(D_KAKE.D0010, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(D_KAKE.D0020, "'", "''") & "'"
            ' D0030 to D0050 are written as bare numbers, so their column types must accept
            ' unquoted numeric literals.
            strSQL = strSQL & ", " & D_KAKE.D0030
            strSQL = strSQL & ", " & D_KAKE.D0040
            strSQL = strSQL & ", " & D_KAKE.D0050
            strSQL = strSQL & ",'" & Replace(D_KAKE.D0060, "'", "''") & "'"
            strSQL = strSQL & ")"
            ' Any database error, such as a rejected row, raises here and skips setting the True
            ' result.
            MSTDB.Execute(strSQL)
            D_KAKE_INS = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_KARI_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Rewrites only D0050 and D0060 of the row identified by the four key fields D0010 to D0040
    ''' held in D_KAKE, so those keys must still match the stored row, for example as loaded by
    ''' D_KAKE_GET. The result is True whenever Execute completes, including when no row matches and
    ''' nothing changes.
    ''' </summary>
    Public Function D_KAKE_UPD() As Boolean
        D_KAKE_UPD = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "UPDATE D_KAKE"
            strSQL = strSQL & "   SET D0050 =  " & D_KAKE.D0050
            strSQL = strSQL & "     , D0060 = '" & Replace(D_KAKE.D0060, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_KAKE.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 = '" & Replace(D_KAKE.D0020, "'", "''") & "'"
            strSQL = strSQL & "   AND D0030 =  " & D_KAKE.D0030
            strSQL = strSQL & "   AND D0040 =  " & D_KAKE.D0040
            MSTDB.Execute(strSQL)
            D_KAKE_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_KAKE_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Deletes the row keyed by the D0010 to D0040 values in D_KAKE. Like D_KAKE_UPD, it takes
    ''' D0020 from the holder instead of fixing it at '2', and it returns True even when no row
    ''' matched.
    ''' </summary>
    Public Function D_KAKE_DEL() As Boolean
        D_KAKE_DEL = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "DELETE FROM D_KAKE"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(D_KAKE.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 = '" & Replace(D_KAKE.D0020, "'", "''") & "'"
            strSQL = strSQL & "   AND D0030 =  " & D_KAKE.D0030
            strSQL = strSQL & "   AND D0040 =  " & D_KAKE.D0040
            MSTDB.Execute(strSQL)
            D_KAKE_DEL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_KAKE_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Deletes every row for one D0030 value whose D0020 is '2' and whose D0010 is at or below the
    ''' given text, so it clears a range rather than a single key.
    ''' </summary>
    Public Function D_KAKE_DELALL(strSIMEBI As String, intSISETSU As Integer) As Boolean
        D_KAKE_DELALL = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "DELETE FROM D_KAKE"
            ' With D0010 held as text, the <= comparison follows numeric order only when all
            ' values have the same width: '9' sorts above '10', but '09' sorts below it.
            strSQL = strSQL & " WHERE D0010 <= '" & Replace(strSIMEBI, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  '2'"
            strSQL = strSQL & "   AND D0030 =  " & intSISETSU
            MSTDB.Execute(strSQL)
            D_KAKE_DELALL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_KAKE_DELALL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads the D_OLKN row whose integer key D0010 equals intKANID into the D_OLKN holder,
    ''' returning False and leaving the holder as it was when no such row exists.
    ''' </summary>
    Public Function D_OLKN_GET(intKANID As Integer) As Boolean
        D_OLKN_GET = False
        Try
            RS_D_OLKN = MSTDB.Execute("SELECT * FROM D_OLKN WHERE D0010 = " & intKANID)
            With RS_D_OLKN
                If RS_D_OLKN.EOF = False Then
                    ' The key maps a null to 0, while every other column is text and maps a null
                    ' to an empty string.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_OLKN.D0010 = 0
                    Else
                        D_OLKN.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_OLKN.D0020 = ""
                    Else
                        D_OLKN.D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_OLKN.D0030 = ""
                    Else
                        D_OLKN.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0032").Value) = True Then
                        D_OLKN.D0032 = ""
                    Else
                        D_OLKN.D0032 = .Fields("D0032").Value
                    End If
                    If IsDBNull(.Fields("D0034").Value) = True Then
                        D_OLKN.D0034 = ""
                    Else
                        D_OLKN.D0034 = .Fields("D0034").Value
                    End If
                    If IsDBNull(.Fields("D0036").Value) = True Then
                        D_OLKN.D0036 = ""
                    Else
                        D_OLKN.D0036 = .Fields("D0036").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_OLKN.D0040 = ""
                    Else
                        D_OLKN.D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_OLKN.D0050 = ""
                    Else
                        D_OLKN.D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_OLKN.D0060 = ""
                    Else
                        D_OLKN.D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_OLKN.D0070 = ""
                    Else
                        D_OLKN.D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_OLKN.D0080 = ""
                    Else
                        D_OLKN.D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_OLKN.D0090 = ""
                    Else
                        D_OLKN.D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_OLKN.D0100 = ""
                    Else
                        D_OLKN.D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        D_OLKN.D0110 = ""
                    Else
                        D_OLKN.D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        D_OLKN.D0120 = ""
                    Else
                        D_OLKN.D0120 = .Fields("D0120").Value
                    End If
                    D_OLKN_GET = True
                End If
                .Close()
            End With
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_OLKN_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Fills D_OLSK_TB with the D_OLSK rows picked by three flags and sets D_OLSK_CNT to the number
    ''' read.
    ''' </summary>
    Public Function D_OLSK_GETALL(KBN1 As Boolean, KBN2 As Boolean, KBN3 As Boolean) As Boolean
        D_OLSK_GETALL = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "SELECT * FROM D_OLSK"
            ' The flags map to filters as follows: all three True reads every row; KBN1 and KBN2
            ' True with KBN3 False keeps D0170 <> '1'; KBN1 True with KBN2 False keeps D0080 <>
            ' '1' OR a D0170 test, which is = '1' when KBN3 is True and <> '1' when it is False;
            ' KBN1 False with KBN2 True keeps D0080 = '1' AND the same D0170 test; KBN1 and KBN2
            ' both False run no query.
            If KBN1 = True Then
                If KBN2 = True Then
                    If KBN3 = False Then
                        strSQL = strSQL & " WHERE D0170 <> '1'"
                    End If
                Else
                    strSQL = strSQL & " WHERE D0080 <> '1'"
                    If KBN3 = True Then
                        strSQL = strSQL & "    OR D0170 =  '1'"
                    Else
                        strSQL = strSQL & "    OR D0170 <> '1'"
                    End If
                End If
            Else
                If KBN2 = True Then
                    strSQL = strSQL & " WHERE D0080 = '1'"
                    If KBN3 = True Then
                        strSQL = strSQL & "   AND D0170 =  '1'"
                    Else
                        strSQL = strSQL & "   AND D0170 <> '1'"
                    End If
                Else
                    ' Nothing is selected here: the count is zeroed and True is returned without
                    ' touching the database or D_OLSK_TB, so callers must bound their reads by
                    ' D_OLSK_CNT rather than the array length.
                    D_OLSK_CNT = 0
                    D_OLSK_GETALL = True
                    Exit Function
                End If
            End If
            RS_D_OLSK = MSTDB.Execute(strSQL)
            With RS_D_OLSK
                ' The counter serves as both the next array index and the final row count; after
                ' three rows it is 3 and the top index is 2.
                Dim cnt As Short = 0
                Do Until .EOF = True
                    ' Preserve grows the array by one slot per row and keeps the earlier rows.
                    ' When the query returns nothing, the array is not resized and still holds
                    ' rows from an earlier call, which only D_OLSK_CNT = 0 marks as stale.
                    ReDim Preserve D_OLSK_TB(cnt)
                    ' Only D0010 through D0150 are copied; D0170, which the filter uses, is not
                    ' stored in the record.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_OLSK_TB(cnt).D0010 = ""
                    Else
                        D_OLSK_TB(cnt).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_OLSK_TB(cnt).D0020 = 0
                    Else
                        D_OLSK_TB(cnt).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_OLSK_TB(cnt).D0030 = 0
                    Else
                        D_OLSK_TB(cnt).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_OLSK_TB(cnt).D0040 = 0
                    Else
                        D_OLSK_TB(cnt).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_OLSK_TB(cnt).D0050 = 0
                    Else
                        D_OLSK_TB(cnt).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_OLSK_TB(cnt).D0060 = ""
                    Else
                        D_OLSK_TB(cnt).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_OLSK_TB(cnt).D0070 = ""
                    Else
                        D_OLSK_TB(cnt).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_OLSK_TB(cnt).D0080 = ""
                    Else
                        D_OLSK_TB(cnt).D0080 = .Fields("D0080").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_OLSK_TB(cnt).D0090 = ""
                    Else
                        D_OLSK_TB(cnt).D0090 = .Fields("D0090").Value
                    End If
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_OLSK_TB(cnt).D0100 = ""
                    Else
                        D_OLSK_TB(cnt).D0100 = .Fields("D0100").Value
                    End If
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        D_OLSK_TB(cnt).D0110 = ""
                    Else
                        D_OLSK_TB(cnt).D0110 = .Fields("D0110").Value
                    End If
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        D_OLSK_TB(cnt).D0120 = ""
                    Else
                        D_OLSK_TB(cnt).D0120 = .Fields("D0120").Value
                    End If
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        D_OLSK_TB(cnt).D0130 = ""
                    Else
                        D_OLSK_TB(cnt).D0130 = .Fields("D0130").Value
                    End If
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        D_OLSK_TB(cnt).D0140 = ""
                    Else
                        D_OLSK_TB(cnt).D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) = True Then
                        D_OLSK_TB(cnt).D0150 = ""
                    Else
                        D_OLSK_TB(cnt).D0150 = .Fields("D0150").Value
                    End If
                    cnt = cnt + 1
                    ' Advancing before the next EOF test is what ends the loop; without it the
                    ' same row would be read again and again.
                    .MoveNext()
                Loop
                ' The count is set only after the loop finishes, so an exception mid-read leaves
                ' D_OLSK_CNT at its previous value even though D_OLSK_TB may already be partly
                ' overwritten.
                D_OLSK_CNT = cnt
                D_OLSK_GETALL = True
                .Close()
            End With
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_OLSK_GETALL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes every column from D0020 to D0120 of D_OLKN back to the row whose integer key D0010
    ''' matches, so fields that should not change must already hold their stored values, as after
    ''' D_OLKN_GET. A missing key updates nothing, yet the function still returns True.
    ''' </summary>
    Public Function D_OLKN_UPD() As Boolean
        D_OLKN_UPD = False
        Try
            Dim strSQL As String = ""
            strSQL = strSQL & "UPDATE D_OLKN"
            strSQL = strSQL & "   SET D0020 = '" & Replace(D_OLKN.D0020, "'", "''") & "'"
            strSQL = strSQL & "     , D0030 = '" & Replace(D_OLKN.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0032 = '" & Replace(D_OLKN.D0032, "'", "''") & "'"
            strSQL = strSQL & "     , D0034 = '" & Replace(D_OLKN.D0034, "'", "''") & "'"
            strSQL = strSQL & "     , D0036 = '" & Replace(D_OLKN.D0036, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = '" & Replace(D_OLKN.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(D_OLKN.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 = '" & Replace(D_OLKN.D0060, "'", "''") & "'"
            strSQL = strSQL & "     , D0070 = '" & Replace(D_OLKN.D0070, "'", "''") & "'"
            strSQL = strSQL & "     , D0080 = '" & Replace(D_OLKN.D0080, "'", "''") & "'"
            strSQL = strSQL & "     , D0090 = '" & Replace(D_OLKN.D0090, "'", "''") & "'"
            strSQL = strSQL & "     , D0100 = '" & Replace(D_OLKN.D0100, "'", "''") & "'"
            strSQL = strSQL & "     , D0110 = '" & Replace(D_OLKN.D0110, "'", "''") & "'"
            strSQL = strSQL & "     , D0120 = '" & Replace(D_OLKN.D0120, "'", "''") & "'"
            ' The key is the only numeric value and goes in unquoted; every SET value is quoted
            ' text.
            strSQL = strSQL & " WHERE D0010 =  " & D_OLKN.D0010
            MSTDB.Execute(strSQL)
            D_OLKN_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_OLKN_UPD", ex.Message)
        End Try
    End Function

End Module
