' These functions read and write the staff table M_TANT and load preset rows from M_PSET, all
' through the shared MSTDB connection. Data moves through module-level records. M_TANT_GETBAR
' fills B_TANT from a barcode lookup, and the insert and update functions read the M_TANT record,
' which the caller must fill first. M_PSET_GETALL clears and then fills a 12 by 30 preset grid and
' three 30-slot side tables. Each function returns a Boolean: any exception is reported through
' ERROR_MESSAGE and turned into False rather than being rethrown. SQL is built by concatenation,
' with apostrophes doubled in quoted text and numeric keys placed unquoted.
Option Strict Off
Option Explicit On
Partial Module mod70MPOSMST

    '********************************************************************************
    '*  DBマスタアクセス
    '********************************************************************************
    Public Function M_TANT_GETBAR(ByVal strBARCODE As String) As Boolean
        ' False is the default result, so the prefix exit, a missing row and any caught exception
        ' all return False.
        M_TANT_GETBAR = False

        Try
            ' The first two characters of the barcode must equal PARA2 of system entry 132, or the
            ' function returns before any query and B_TANT is left untouched. For example, if
            ' PARA2 held "21", then "21000123" would go on to the query and "45000123" would stop
            ' here.
            If Mid(strBARCODE, 1, 2) <> M_SYSF_TB(132).PARA2 Then Exit Function

            Dim strSQL As String
            ' The whole barcode is matched against D0070, the column that M_TANT_BCD_UPD writes.
            ' Doubling apostrophes keeps a quote in the barcode inside the SQL literal.
            strSQL = "SELECT * FROM M_TANT WHERE D0070 = '" & Replace(strBARCODE, "'", "''") & "'"

            ' RS_M_TANT is a module-level recordset that is reassigned on each call and set to
            ' Nothing before the function returns normally.
            RS_M_TANT = MSTDB.Execute(strSQL)
            With RS_M_TANT
                ' Only the first matching row is read, with no MoveNext, so further rows with the
                ' same barcode are ignored. When no row matches, the result stays False and B_TANT
                ' keeps whatever an earlier call put in it.
                If Not .EOF Then

                    ' Each column falls back to a default when it is null: 0 for the D0010 key and
                    ' an empty string for the text columns. The same pattern repeats for every
                    ' field below.
                    If IsDBNull(.Fields("D0010").Value) Then
                        B_TANT.D0010 = 0
                    Else
                        B_TANT.D0010 = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        B_TANT.D0020 = ""
                    Else
                        B_TANT.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) Then
                        B_TANT.D0025 = ""
                    Else
                        B_TANT.D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        B_TANT.D0030 = ""
                    Else
                        B_TANT.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        B_TANT.D0040 = ""
                    Else
                        B_TANT.D0040 = .Fields("D0040").Value
                    End If
                    ' Codes 1 to 4 are replaced by PARA1 to PARA4 of system entry 125, and codes 5
                    ' to 8 by PARA1 to PARA4 of entry 126. For example, a stored 6 becomes
                    ' M_SYSF_TB(126).PARA2. Any other value is kept as read.
                    Select Case B_TANT.D0040
                        Case 1 : B_TANT.D0040 = M_SYSF_TB(125).PARA1
                        Case 2 : B_TANT.D0040 = M_SYSF_TB(125).PARA2
                        Case 3 : B_TANT.D0040 = M_SYSF_TB(125).PARA3
                        Case 4 : B_TANT.D0040 = M_SYSF_TB(125).PARA4
                        Case 5 : B_TANT.D0040 = M_SYSF_TB(126).PARA1
                        Case 6 : B_TANT.D0040 = M_SYSF_TB(126).PARA2
                        Case 7 : B_TANT.D0040 = M_SYSF_TB(126).PARA3
                        Case 8 : B_TANT.D0040 = M_SYSF_TB(126).PARA4
                    End Select

                    If IsDBNull(.Fields("D0050").Value) Then
                        B_TANT.D0050 = ""
                    Else
                        B_TANT.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        B_TANT.D0060 = ""
                    Else
                        B_TANT.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        B_TANT.D0070 = ""
                    Else
                        B_TANT.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        B_TANT.D0080 = ""
                    Else
                        B_TANT.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        B_TANT.D0090 = ""
                    Else
                        B_TANT.D0090 = .Fields("D0090").Value
                    End If

                    ' True is set only after a row was found and every field was copied into
                    ' B_TANT.
                    M_TANT_GETBAR = True
                End If
                ' The recordset is closed before the reference is dropped. An exception jumps
                ' straight to Catch and skips both steps.
                .Close()
            End With
            RS_M_TANT = Nothing

        Catch ex As Exception
            ' The function name is passed so the report shows where the failure happened, and the
            ' caller just sees False.
            Call ERROR_MESSAGE("", "M_TANT_GETBAR", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The INSERT takes all ten columns from the module-level M_TANT record, which the caller must
    ''' fill before calling.
    ''' </summary>
    Public Function M_TANT_INS() As Boolean
        M_TANT_INS = False

        Try
            Dim strSQL As String

            '** INSERT ***************************************************************
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_TANT"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0025"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010 is concatenated without quotes as a number, while every other column goes in
            ' as a quoted string with apostrophes doubled.
            strSQL = strSQL & "( " & M_TANT.D0010
            strSQL = strSQL & ",'" & Replace(M_TANT.D0020, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0025, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0030, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0050, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0060, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0070, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0080, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(M_TANT.D0090, "'", "''") & "'"
            strSQL = strSQL & ")"
            ' The statement is traced before it runs, so a statement that fails in Execute still
            ' shows up in the trace.
            Call TraceOut(strSQL, 0)

            MSTDB.Execute(strSQL)

            ' True means only that Execute raised no exception; the outcome of the statement is
            ' not inspected.
            M_TANT_INS = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TANT_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Every column except D0010 is overwritten, and D0010 picks the row. If no row has that key,
    ''' the UPDATE changes nothing and the function still returns True.
    ''' </summary>
    Public Function M_TANT_UPD() As Boolean
        M_TANT_UPD = False

        Try
            Dim strSQL As String

            '** UPDATE ***************************************************************
            strSQL = ""
            strSQL = strSQL & "UPDATE M_TANT"
            strSQL = strSQL & "   SET D0020 = '" & Replace(M_TANT.D0020, "'", "''") & "'"
            strSQL = strSQL & "     , D0025 = '" & Replace(M_TANT.D0025, "'", "''") & "'"
            strSQL = strSQL & "     , D0030 = '" & Replace(M_TANT.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = '" & Replace(M_TANT.D0040, "'", "''") & "'"
            strSQL = strSQL & "     , D0050 = '" & Replace(M_TANT.D0050, "'", "''") & "'"
            strSQL = strSQL & "     , D0060 = '" & Replace(M_TANT.D0060, "'", "''") & "'"
            strSQL = strSQL & "     , D0070 = '" & Replace(M_TANT.D0070, "'", "''") & "'"
            strSQL = strSQL & "     , D0080 = '" & Replace(M_TANT.D0080, "'", "''") & "'"
            strSQL = strSQL & "     , D0090 = '" & Replace(M_TANT.D0090, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 =  " & M_TANT.D0010
            Call TraceOut(strSQL, 0)

            MSTDB.Execute(strSQL)

            M_TANT_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TANT_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Only D0070 is changed, which is the column M_TANT_GETBAR searches by barcode. Unlike the
    ''' insert and full update, this statement is not traced.
    ''' </summary>
    Public Function M_TANT_BCD_UPD() As Boolean
        M_TANT_BCD_UPD = False

        Try
            Dim strSQL As String

            '** UPDATE ***************************************************************
            strSQL = ""
            strSQL = strSQL & "UPDATE M_TANT"
            strSQL = strSQL & "   SET D0070 = '" & Replace(M_TANT.D0070, "'", "''") & "'"
            strSQL = strSQL & " WHERE D0010 =  " & M_TANT.D0010

            MSTDB.Execute(strSQL)

            M_TANT_BCD_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TANT_BCD_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The key arrives as a string and CLng converts it inside the Try. A value such as "abc"
    ''' throws, so nothing is deleted and the result is False. A value such as "12.6" is rounded to
    ''' 13.
    ''' </summary>
    Public Function M_TANT_DEL(ByVal lngTANTO As String) As Boolean
        M_TANT_DEL = False

        Try
            Dim strSQL As String

            '** DELETE ***************************************************************
            strSQL = "DELETE FROM M_TANT WHERE D0010 = " & CLng(lngTANTO)

            MSTDB.Execute(strSQL)

            M_TANT_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TANT_DEL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' All rows of one preset number are loaded into the 12 by 30 M_PSET_TB grid and the three
    ''' 30-slot tables M_PSET90_TB, M_PSET91_TB and M_PSET92_TB.
    ''' </summary>
    Public Function M_PSET_GETALL(ByVal intSEL_PRESET_NO As Integer) As Boolean
        M_PSET_GETALL = False

        Try
            '初期化
            Dim IX As Integer, IY As Integer
            ' Only the five string fields of the grid are cleared. D0010, D0020, D0030 and TANKA
            ' keep their earlier values until a row for that slot overwrites them, and slots with
            ' no row end up with empty strings.
            For IX = 0 To 11
                For IY = 0 To 29
                    M_PSET_TB(IX, IY).D0040 = ""
                    M_PSET_TB(IX, IY).D0050 = ""
                    M_PSET_TB(IX, IY).D0060 = ""
                    M_PSET_TB(IX, IY).D0070 = ""
                    M_PSET_TB(IX, IY).D0080 = ""
                Next IY
            Next IX

            ' The three side tables are cleared the same way across slots 0 to 29.
            For IY = 0 To 29
                M_PSET90_TB(IY).D0040 = ""
                M_PSET90_TB(IY).D0050 = ""
                M_PSET90_TB(IY).D0060 = ""
                M_PSET90_TB(IY).D0070 = ""
                M_PSET90_TB(IY).D0080 = ""

                M_PSET91_TB(IY).D0040 = ""
                M_PSET91_TB(IY).D0050 = ""
                M_PSET91_TB(IY).D0060 = ""
                M_PSET91_TB(IY).D0070 = ""
                M_PSET91_TB(IY).D0080 = ""

                M_PSET92_TB(IY).D0040 = ""
                M_PSET92_TB(IY).D0050 = ""
                M_PSET92_TB(IY).D0060 = ""
                M_PSET92_TB(IY).D0070 = ""
                M_PSET92_TB(IY).D0080 = ""
            Next IY

            Dim strSQL As String

            strSQL = ""
            ' The preset number is an integer and goes into the WHERE clause unquoted.
            strSQL = strSQL & "SELECT * FROM M_PSET WHERE D0010 = " & intSEL_PRESET_NO

            RS_M_PSET = MSTDB.Execute(strSQL)

            With RS_M_PSET

                IX = 0
                ' Every returned row is visited. Rows whose D0020 is null are skipped entirely.
                Do While Not .EOF
                    'レコードがある時
                    If IsDBNull(.Fields("D0020").Value) = False Then
                        ' D0020 is a one-based group number. Examples: 3 gives IX 2 and grid row
                        ' 2; 90 gives 89 and M_PSET90_TB; 91 gives M_PSET91_TB; 92 gives
                        ' M_PSET92_TB. Any other group falls through the Select and is dropped.
                        IX = CShort(.Fields("D0020").Value) - 1
                        Select Case IX
                            Case 0 To 11
                                If IsDBNull(.Fields("D0030").Value) = False Then
                                    ' D0030 is a one-based slot number, so 5 gives IY 4. The
                                    ' clearing loops cover slots 0 to 29, which correspond to
                                    ' D0030 values 1 to 30.
                                    IY = CShort(.Fields("D0030").Value) - 1
                                End If

                                ' Only the main grid stores the key columns D0010 to D0030. The
                                ' side tables keep only D0040 to D0080.
                                If IsDBNull(.Fields("D0010").Value) Then
                                    M_PSET_TB(IX, IY).D0010 = 0
                                Else
                                    M_PSET_TB(IX, IY).D0010 = CInt(.Fields("D0010").Value)
                                End If

                                If IsDBNull(.Fields("D0020").Value) Then
                                    M_PSET_TB(IX, IY).D0020 = 0
                                Else
                                    M_PSET_TB(IX, IY).D0020 = CInt(.Fields("D0020").Value)
                                End If

                                If IsDBNull(.Fields("D0030").Value) Then
                                    M_PSET_TB(IX, IY).D0030 = 0
                                Else
                                    M_PSET_TB(IX, IY).D0030 = CInt(.Fields("D0030").Value)
                                End If

                                If IsDBNull(.Fields("D0040").Value) Then
                                    M_PSET_TB(IX, IY).D0040 = ""
                                Else
                                    M_PSET_TB(IX, IY).D0040 = .Fields("D0040").Value
                                End If

                                If IsDBNull(.Fields("D0050").Value) Then
                                    M_PSET_TB(IX, IY).D0050 = ""
                                Else
                                    M_PSET_TB(IX, IY).D0050 = .Fields("D0050").Value
                                End If

                                If IsDBNull(.Fields("D0060").Value) Then
                                    M_PSET_TB(IX, IY).D0060 = ""
                                Else
                                    M_PSET_TB(IX, IY).D0060 = .Fields("D0060").Value
                                End If

                                If IsDBNull(.Fields("D0070").Value) Then
                                    M_PSET_TB(IX, IY).D0070 = ""
                                Else
                                    M_PSET_TB(IX, IY).D0070 = .Fields("D0070").Value
                                End If

                                If IsDBNull(.Fields("D0080").Value) Then
                                    M_PSET_TB(IX, IY).D0080 = ""
                                Else
                                    M_PSET_TB(IX, IY).D0080 = .Fields("D0080").Value
                                End If

                                '商品合せ表作成用にデータを設定
                                M_PSET_TB(IX, IY).TANKA = 0
                                ' TANKA is reset to 0 for every grid row. When D0040 is "1", D0050
                                ' is passed to M_ITEM_GET, and M_ITEM.D0050 is copied only if that
                                ' call returns True; otherwise TANKA stays 0. RS_M_PSET is still
                                ' open during the item lookup.
                                If M_PSET_TB(IX, IY).D0040 = "1" Then
                                    If M_ITEM_GET(M_PSET_TB(IX, IY).D0050) Then
                                        M_PSET_TB(IX, IY).TANKA = M_ITEM.D0050
                                    End If
                                End If

                            ' Case 89 here is group 90 as stored in D0020, and its row goes to
                            ' M_PSET90_TB at slot D0030 minus 1.
                            Case 89
                                '商品合せ表作成用にデータを設定
                                If IsDBNull(.Fields("D0030").Value) = False Then
                                    IY = CShort(.Fields("D0030").Value) - 1
                                End If

                                If IsDBNull(.Fields("D0040").Value) Then
                                    M_PSET90_TB(IY).D0040 = ""
                                Else
                                    M_PSET90_TB(IY).D0040 = .Fields("D0040").Value
                                End If

                                If IsDBNull(.Fields("D0050").Value) Then
                                    M_PSET90_TB(IY).D0050 = ""
                                Else
                                    M_PSET90_TB(IY).D0050 = .Fields("D0050").Value
                                End If

                                If IsDBNull(.Fields("D0060").Value) Then
                                    M_PSET90_TB(IY).D0060 = ""
                                Else
                                    M_PSET90_TB(IY).D0060 = .Fields("D0060").Value
                                End If
                                If IsDBNull(.Fields("D0070").Value) Then
                                    M_PSET90_TB(IY).D0070 = ""
                                Else
                                    M_PSET90_TB(IY).D0070 = .Fields("D0070").Value
                                End If
                                If IsDBNull(.Fields("D0080").Value) Then
                                    M_PSET90_TB(IY).D0080 = ""
                                Else
                                    M_PSET90_TB(IY).D0080 = .Fields("D0080").Value
                                End If
                            ' Case 90 is group 91 as stored, and its row goes to M_PSET91_TB with
                            ' the same slot rule.
                            Case 90
                                '商品合せ表作成用にデータを設定
                                If IsDBNull(.Fields("D0030").Value) = False Then
                                    IY = CShort(.Fields("D0030").Value) - 1
                                End If

                                If IsDBNull(.Fields("D0040").Value) Then
                                    M_PSET91_TB(IY).D0040 = ""
                                Else
                                    M_PSET91_TB(IY).D0040 = .Fields("D0040").Value
                                End If

                                If IsDBNull(.Fields("D0050").Value) Then
                                    M_PSET91_TB(IY).D0050 = ""
                                Else
                                    M_PSET91_TB(IY).D0050 = .Fields("D0050").Value
                                End If

                                If IsDBNull(.Fields("D0060").Value) Then
                                    M_PSET91_TB(IY).D0060 = ""
                                Else
                                    M_PSET91_TB(IY).D0060 = .Fields("D0060").Value
                                End If
                                If IsDBNull(.Fields("D0070").Value) Then
                                    M_PSET91_TB(IY).D0070 = ""
                                Else
                                    M_PSET91_TB(IY).D0070 = .Fields("D0070").Value
                                End If
                                If IsDBNull(.Fields("D0080").Value) Then
                                    M_PSET91_TB(IY).D0080 = ""
                                Else
                                    M_PSET91_TB(IY).D0080 = .Fields("D0080").Value
                                End If
                            ' Case 91 is group 92 as stored, and its row goes to M_PSET92_TB with
                            ' the same slot rule.
                            Case 91
                                '商品合せ表作成用にデータを設定
                                If IsDBNull(.Fields("D0030").Value) = False Then
                                    IY = CShort(.Fields("D0030").Value) - 1
                                End If

                                If IsDBNull(.Fields("D0040").Value) Then
                                    M_PSET92_TB(IY).D0040 = ""
                                Else
                                    M_PSET92_TB(IY).D0040 = .Fields("D0040").Value
                                End If

                                If IsDBNull(.Fields("D0050").Value) Then
                                    M_PSET92_TB(IY).D0050 = ""
                                Else
                                    M_PSET92_TB(IY).D0050 = .Fields("D0050").Value
                                End If

                                If IsDBNull(.Fields("D0060").Value) Then
                                    M_PSET92_TB(IY).D0060 = ""
                                Else
                                    M_PSET92_TB(IY).D0060 = .Fields("D0060").Value
                                End If
                                If IsDBNull(.Fields("D0070").Value) Then
                                    M_PSET92_TB(IY).D0070 = ""
                                Else
                                    M_PSET92_TB(IY).D0070 = .Fields("D0070").Value
                                End If
                                If IsDBNull(.Fields("D0080").Value) Then
                                    M_PSET92_TB(IY).D0080 = ""
                                Else
                                    M_PSET92_TB(IY).D0080 = .Fields("D0080").Value
                                End If
                        End Select

                    End If
                    ' Advancing here, after both the skipped and the stored cases, is what moves
                    ' the loop toward EOF.
                    .MoveNext()
                Loop

                .Close()
            End With

            RS_M_PSET = Nothing

            ' True is set only after every row has been processed. An exception partway through
            ' leaves the tables partly filled and returns False.
            M_PSET_GETALL = True

        Catch ex As Exception
            ' The error is reported under this function's name, and the partly loaded tables are
            ' not cleared again.
            Call ERROR_MESSAGE("", "M_PSET_GETALL", ex.Message)
        End Try
    End Function

End Module
