' Reads rows of the D_URIF table through MSTDB into shared module state, and never returns rows
' directly. D_URIF_GET fills the single record D_URIF from the first matching row. D_URIF_GETALL
' fills the array D_URIF_TB with a subset of columns and sets D_URIF_CNT. Both functions reuse the
' shared recordset RS_D_URIF, report exceptions through ERROR_MESSAGE and return True only when
' the read completed. A caller should therefore check the result before reading D_URIF, D_URIF_TB
' or D_URIF_CNT.
Partial Module mod72MPOSDAT
    ''' <summary>
    ''' Loads one row chosen by business date, POS number and the number in strRESNO into D_URIF. It
    ''' returns False when no row matches or any step throws. On False, D_URIF keeps earlier or
    ''' partly overwritten values.
    ''' </summary>
    Public Function D_URIF_GET(ByVal strRESNO As String, ByVal strEDATE As String _
                                                       , ByVal strPOSNO As String) As Boolean
        ' Starts as False so that both the no-row exit through OUT and the Catch path leave the
        ' function returning False.
        D_URIF_GET = False
        Try
            ' With no date given, the row is matched on SYS_EDATE and D0030 only, and strPOSNO is
            ' ignored. With a date, D0020 must also equal the POS number.
            If strEDATE = "" Then
                ' CLng throws for non-numeric or empty strRESNO. The Catch then reports the error
                ' and the function returns False without querying.
                RS_D_URIF = MSTDB.Execute("SELECT * FROM D_URIF WHERE D0010 = '" & SYS_EDATE & "' AND D0030 = " & CLng(strRESNO))
            Else
                ' Single quotes in the date are doubled so the value stays inside its SQL string
                ' literal. The numeric arguments pass through CLng, so only digits reach the SQL
                ' text.
                RS_D_URIF = MSTDB.Execute("SELECT * FROM D_URIF WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO) & " AND D0030 = " & CLng(strRESNO))
            End If
            With RS_D_URIF
                ' No matching row: the recordset is closed before jumping to OUT, so D_URIF is
                ' left untouched and the result stays False.
                If RS_D_URIF.EOF Then
                    .Close()
                    GoTo OUT
                End If
                ' Only the current, first row is read and there is no MoveNext. If several rows
                ' match, the row the query returns first wins.
                If IsDBNull(.Fields("D0010").Value) = True Then
                    D_URIF.D0010 = ""
                Else
                    D_URIF.D0010 = .Fields("D0010").Value
                End If
                If IsDBNull(.Fields("D0020").Value) = True Then
                    D_URIF.D0020 = 0
                Else
                    ' Each numeric column uses the same pattern: NULL becomes 0, otherwise CInt
                    ' converts it. CInt rounds fractions to the nearest even integer, for example
                    ' 2.5 gives 2 and 3.5 gives 4. A value outside the Integer range throws, which
                    ' leaves D_URIF half filled and the result False.
                    D_URIF.D0020 = CInt(.Fields("D0020").Value)
                End If
                If IsDBNull(.Fields("D0025").Value) = True Then
                    D_URIF.D0025 = 0
                Else
                    D_URIF.D0025 = CInt(.Fields("D0025").Value)
                End If
                If IsDBNull(.Fields("D0030").Value) = True Then
                    D_URIF.D0030 = 0
                Else
                    D_URIF.D0030 = CInt(.Fields("D0030").Value)
                End If
                If IsDBNull(.Fields("D0040").Value) = True Then
                    D_URIF.D0040 = ""
                Else
                    ' Text columns map NULL to an empty string and otherwise take the field value
                    ' as is, so a caller cannot tell NULL from a stored empty string.
                    D_URIF.D0040 = .Fields("D0040").Value
                End If
                If IsDBNull(.Fields("D0050").Value) = True Then
                    D_URIF.D0050 = ""
                Else
                    D_URIF.D0050 = .Fields("D0050").Value
                End If
                If IsDBNull(.Fields("D0060").Value) = True Then
                    D_URIF.D0060 = ""
                Else
                    D_URIF.D0060 = .Fields("D0060").Value
                End If
                If IsDBNull(.Fields("D0070").Value) = True Then
                    D_URIF.D0070 = ""
                Else
                    D_URIF.D0070 = .Fields("D0070").Value
                End If
                If IsDBNull(.Fields("D0080").Value) = True Then
                    D_URIF.D0080 = ""
                Else
                    D_URIF.D0080 = .Fields("D0080").Value
                End If
                If IsDBNull(.Fields("D0085").Value) = True Then
                    D_URIF.D0085 = ""
                Else
                    D_URIF.D0085 = .Fields("D0085").Value
                End If
                If IsDBNull(.Fields("D0090").Value) = True Then
                    D_URIF.D0090 = 0
                Else
                    D_URIF.D0090 = CInt(.Fields("D0090").Value)
                End If
                If IsDBNull(.Fields("D0095").Value) = True Then
                    D_URIF.D0095 = ""
                Else
                    D_URIF.D0095 = .Fields("D0095").Value
                End If
                If IsDBNull(.Fields("D0100").Value) = True Then
                    D_URIF.D0100 = 0
                Else
                    D_URIF.D0100 = CInt(.Fields("D0100").Value)
                End If
                If IsDBNull(.Fields("D0110").Value) = True Then
                    D_URIF.D0110 = 0
                Else
                    D_URIF.D0110 = CInt(.Fields("D0110").Value)
                End If
                If IsDBNull(.Fields("D0120").Value) = True Then
                    D_URIF.D0120 = 0
                Else
                    D_URIF.D0120 = CInt(.Fields("D0120").Value)
                End If
                If IsDBNull(.Fields("D0130").Value) = True Then
                    D_URIF.D0130 = 0
                Else
                    D_URIF.D0130 = CInt(.Fields("D0130").Value)
                End If
                If IsDBNull(.Fields("D0140").Value) = True Then
                    D_URIF.D0140 = 0
                Else
                    D_URIF.D0140 = CInt(.Fields("D0140").Value)
                End If
                If IsDBNull(.Fields("D0150").Value) = True Then
                    D_URIF.D0150 = 0
                Else
                    D_URIF.D0150 = CInt(.Fields("D0150").Value)
                End If
                If IsDBNull(.Fields("D0160").Value) = True Then
                    D_URIF.D0160 = ""
                Else
                    D_URIF.D0160 = .Fields("D0160").Value
                End If
                If IsDBNull(.Fields("D0200").Value) = True Then
                    D_URIF.D0200 = ""
                Else
                    D_URIF.D0200 = .Fields("D0200").Value
                End If
                If IsDBNull(.Fields("D0210").Value) = True Then
                    D_URIF.D0210 = 0
                Else
                    D_URIF.D0210 = CInt(.Fields("D0210").Value)
                End If
                If IsDBNull(.Fields("D0220").Value) = True Then
                    D_URIF.D0220 = 0
                Else
                    D_URIF.D0220 = CInt(.Fields("D0220").Value)
                End If
                If IsDBNull(.Fields("D0230").Value) = True Then
                    D_URIF.D0230 = 0
                Else
                    D_URIF.D0230 = CInt(.Fields("D0230").Value)
                End If
                If IsDBNull(.Fields("D0240").Value) = True Then
                    D_URIF.D0240 = 0
                Else
                    D_URIF.D0240 = CInt(.Fields("D0240").Value)
                End If
                If IsDBNull(.Fields("D0300").Value) = True Then
                    D_URIF.D0300 = 0
                Else
                    D_URIF.D0300 = CInt(.Fields("D0300").Value)
                End If
                If IsDBNull(.Fields("D0310").Value) = True Then
                    D_URIF.D0310 = 0
                Else
                    D_URIF.D0310 = CInt(.Fields("D0310").Value)
                End If
                If IsDBNull(.Fields("D0320").Value) = True Then
                    D_URIF.D0320 = 0
                Else
                    D_URIF.D0320 = CInt(.Fields("D0320").Value)
                End If
                If IsDBNull(.Fields("D0330").Value) = True Then
                    D_URIF.D0330 = 0
                Else
                    D_URIF.D0330 = CInt(.Fields("D0330").Value)
                End If
                If IsDBNull(.Fields("D0340").Value) = True Then
                    D_URIF.D0340 = 0
                Else
                    D_URIF.D0340 = CInt(.Fields("D0340").Value)
                End If
                If IsDBNull(.Fields("D0350").Value) = True Then
                    D_URIF.D0350 = 0
                Else
                    D_URIF.D0350 = CInt(.Fields("D0350").Value)
                End If
                If IsDBNull(.Fields("D0400").Value) = True Then
                    D_URIF.D0400 = 0
                Else
                    D_URIF.D0400 = CInt(.Fields("D0400").Value)
                End If
                If IsDBNull(.Fields("D0410").Value) = True Then
                    D_URIF.D0410 = 0
                Else
                    D_URIF.D0410 = CInt(.Fields("D0410").Value)
                End If
                If IsDBNull(.Fields("D0412").Value) = True Then
                    D_URIF.D0412 = 0
                Else
                    D_URIF.D0412 = CInt(.Fields("D0412").Value)
                End If
                If IsDBNull(.Fields("D0414").Value) = True Then
                    D_URIF.D0414 = 0
                Else
                    D_URIF.D0414 = CInt(.Fields("D0414").Value)
                End If
                If IsDBNull(.Fields("D0416").Value) = True Then
                    D_URIF.D0416 = 0
                Else
                    D_URIF.D0416 = CInt(.Fields("D0416").Value)
                End If
                If IsDBNull(.Fields("D0418").Value) = True Then
                    D_URIF.D0418 = 0
                Else
                    D_URIF.D0418 = CInt(.Fields("D0418").Value)
                End If
                If IsDBNull(.Fields("D0420").Value) = True Then
                    D_URIF.D0420 = 0
                Else
                    D_URIF.D0420 = CInt(.Fields("D0420").Value)
                End If
                If IsDBNull(.Fields("D0430").Value) = True Then
                    D_URIF.D0430 = 0
                Else
                    D_URIF.D0430 = CInt(.Fields("D0430").Value)
                End If
                If IsDBNull(.Fields("D0440").Value) = True Then
                    D_URIF.D0440 = 0
                Else
                    D_URIF.D0440 = CInt(.Fields("D0440").Value)
                End If
                If IsDBNull(.Fields("D1010").Value) = True Then
                    D_URIF.D1010 = 0
                Else
                    D_URIF.D1010 = CInt(.Fields("D1010").Value)
                End If
                If IsDBNull(.Fields("D1020").Value) = True Then
                    D_URIF.D1020 = 0
                Else
                    D_URIF.D1020 = CInt(.Fields("D1020").Value)
                End If
                If IsDBNull(.Fields("D1030").Value) = True Then
                    D_URIF.D1030 = ""
                Else
                    D_URIF.D1030 = .Fields("D1030").Value
                End If
                If IsDBNull(.Fields("D1040").Value) = True Then
                    D_URIF.D1040 = ""
                Else
                    D_URIF.D1040 = .Fields("D1040").Value
                End If
                ' The recordset is closed before the True result is set. An exception here still
                ' lands in the Catch, which closes it only if it is open.
                .Close()
            End With
            D_URIF_GET = True
        Catch ex As Exception
            ' State 0 means the recordset is already closed. The check avoids closing it twice,
            ' for example when the failure happened after the Close call in the With block.
            If Not RS_D_URIF Is Nothing AndAlso RS_D_URIF.State <> 0 Then RS_D_URIF.Close()
            Call ERROR_MESSAGE("", "D_URIF_GET", ex.Message)
        End Try
' Target of the no-row jump. Reaching it skips the True assignment, so the function returns False.
OUT:
    End Function
    ''' <summary>
    ''' Loads all rows with D0090 = 0 for a date, optionally narrowed by POS number and D0025, into
    ''' D_URIF_TB starting at index 0. It copies only eleven columns, so other members of each array
    ''' entry keep what they held before.
    ''' </summary>
    Public Function D_URIF_GETALL(Optional ByVal strEDATE As String = "" _
                          , Optional ByVal strPOSNO As String = "" _
                          , Optional ByVal strKAISETSU As String = "") As Boolean
        ' Row counter and array index. It ends as the number of rows copied.
        Dim l As Short

        D_URIF_GETALL = False
        Try
            ' Both date and POS must be empty to fall back to SYS_EDATE across all POS numbers. If
            ' only one is empty, the next branch runs. An empty strPOSNO then makes CLng throw,
            ' which gives False. An empty strEDATE with a POS number matches rows whose D0010 is
            ' an empty string.
            If strEDATE = "" And strPOSNO = "" Then
                RS_D_URIF = MSTDB.Execute("SELECT * FROM D_URIF WHERE D0090 = 0 AND D0010 = '" & SYS_EDATE & "'")
            ElseIf strKAISETSU = "" Then
                ' Without strKAISETSU, all D0025 values for that date and POS are returned.
                RS_D_URIF = MSTDB.Execute("SELECT * FROM D_URIF WHERE D0090 = 0 AND D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO))
            Else
                ' strKAISETSU must be numeric, because CLng throws otherwise and the call returns
                ' False.
                RS_D_URIF = MSTDB.Execute("SELECT * FROM D_URIF WHERE D0090 = 0 AND D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO) & " AND D0025 = " & CLng(strKAISETSU))
            End If
            With RS_D_URIF
                ' Every call refills the array from index 0. Entries past the new count stay as
                ' left by earlier calls, so D_URIF_CNT, not the array length, tells how many are
                ' valid.
                l = 0
                Do Until .EOF
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_URIF_TB(l).D0020 = 0
                    Else
                        D_URIF_TB(l).D0020 = CInt(.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0025").Value) = True Then
                        D_URIF_TB(l).D0025 = 0
                    Else
                        D_URIF_TB(l).D0025 = CInt(.Fields("D0025").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_URIF_TB(l).D0030 = 0
                    Else
                        D_URIF_TB(l).D0030 = CInt(.Fields("D0030").Value)
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_URIF_TB(l).D0060 = ""
                    Else
                        D_URIF_TB(l).D0060 = .Fields("D0060").Value
                    End If
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_URIF_TB(l).D0070 = ""
                    Else
                        D_URIF_TB(l).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_URIF_TB(l).D0080 = ""
                    Else
                        ' Unlike D_URIF_GET, D0080 goes through CInt before becoming text. A
                        ' stored "007" becomes "7", and non-numeric text throws and ends the load.
                        D_URIF_TB(l).D0080 = CStr(CInt(.Fields("D0080").Value))
                    End If
                    If IsDBNull(.Fields("D0085").Value) = True Then
                        D_URIF_TB(l).D0085 = ""
                    Else
                        D_URIF_TB(l).D0085 = .Fields("D0085").Value
                    End If
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_URIF_TB(l).D0090 = 0
                    Else
                        D_URIF_TB(l).D0090 = CInt(.Fields("D0090").Value)
                    End If
                    If IsDBNull(.Fields("D0095").Value) = True Then
                        D_URIF_TB(l).D0095 = ""
                    Else
                        D_URIF_TB(l).D0095 = .Fields("D0095").Value
                    End If
                    If IsDBNull(.Fields("D0420").Value) = True Then
                        D_URIF_TB(l).D0420 = 0
                    Else
                        D_URIF_TB(l).D0420 = CInt(.Fields("D0420").Value)
                    End If
                    If IsDBNull(.Fields("D0440").Value) = True Then
                        D_URIF_TB(l).D0440 = 0
                    Else
                        D_URIF_TB(l).D0440 = CInt(.Fields("D0440").Value)
                    End If
                    ' Each row writes to the next index in order. Array capacity is not checked
                    ' here, so an index past its upper bound throws into the Catch.
                    l = l + 1
                    .MoveNext()
                Loop
                .Close()
                ' The count is set only after the whole loop succeeds. A failure part way leaves
                ' D_URIF_CNT at its previous value while earlier array entries have already been
                ' overwritten.
                D_URIF_CNT = l
            End With
            ' A query with no rows still returns True, with D_URIF_CNT set to 0.
            D_URIF_GETALL = True
        Catch ex As Exception
            ' Closes the shared recordset only when it is still open, so a later call starts from
            ' a closed recordset whether this read failed in the query, the loop or the close.
            If Not RS_D_URIF Is Nothing AndAlso RS_D_URIF.State <> 0 Then RS_D_URIF.Close()
            Call ERROR_MESSAGE("", "D_URIF_GETALL", ex.Message)
        End Try
    End Function
End Module
