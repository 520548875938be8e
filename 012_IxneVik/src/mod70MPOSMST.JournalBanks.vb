' Fills the posting fields of the shared D_NIPO record for a given entry kind, and loads, looks
' up, inserts and updates rows of the M_BANK and M_BSTN tables over the MSTDB connection. All
' routines work through module-level state. D_NIPO, M_SWAK, M_TORI, M_BUMN, M_BANK and M_BSTN act
' as single-record buffers: callers set the key fields before a call and read the results
' afterwards. The *_GETALL routines fill the M_BANK_TB and M_BSTN_TB arrays and their counts. Each
' data routine returns True only on success and reports any exception through ERROR_MESSAGE
' instead of rethrowing it. Option Strict Off lets database values and numbers be assigned to, or
' concatenated with, String fields without explicit conversion.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod70MPOSMST

    ''' <summary>
    ''' Sets the two groups of four posting fields, D0100–D0115 and D0120–D0135, for the current
    ''' D_NIPO record according to KUBUN; kind 1 can also build the description texts D0070 and
    ''' D0080. KUBUN values other than 1, 3, 4 and 9 leave D_NIPO untouched.
    ''' </summary>
    Public Sub D_NIPO_SIWAKE_EDIT(KUBUN As Integer)
        Try
            Select Case KUBUN
                Case 1
                    ' Loads the three M_SWAK key fields before the lookup; M_SWAK_GET is also
                    ' passed D0020 and D0025 directly.
                    M_SWAK.D0010 = D_NIPO.D0015
                    M_SWAK.D0020 = D_NIPO.D0020
                    M_SWAK.D0030 = D_NIPO.D0030
                    ' On a hit the stored pattern is copied, and D0170 is cleared. The M_SWAK
                    ' source fields sit one step behind their targets: M_SWAK.D0090 goes to
                    ' D_NIPO.D0100, and M_SWAK.D0125 goes to D_NIPO.D0135.
                    If M_SWAK_GET(D_NIPO.D0020, D_NIPO.D0025) = True Then
                        D_NIPO.D0070 = M_SWAK.D0070
                        D_NIPO.D0080 = M_SWAK.D0080
                        D_NIPO.D0100 = M_SWAK.D0090
                        D_NIPO.D0105 = M_SWAK.D0095
                        D_NIPO.D0110 = M_SWAK.D0100
                        D_NIPO.D0115 = M_SWAK.D0105
                        D_NIPO.D0120 = M_SWAK.D0110
                        D_NIPO.D0125 = M_SWAK.D0115
                        D_NIPO.D0130 = M_SWAK.D0120
                        D_NIPO.D0135 = M_SWAK.D0125
                        D_NIPO.D0160 = M_SWAK.D0160
                        D_NIPO.D0170 = ""
                    Else
                        ' Without a pattern only the descriptions D0070 and D0080 are built. The
                        ' posting fields D0100–D0135, D0160 and D0170 keep whatever they held
                        ' before this call.
                        M_TORI.D0010 = D_NIPO.D0020
                        If M_TORI_GET() = True Then
                            D_NIPO.D0070 = M_TORI.D0020
                        Else
                            ' An unknown trading code still yields a label; for example, code 5
                            ' gives "取引コード 5" (transaction code 5).
                            D_NIPO.D0070 = "取引コード " & D_NIPO.D0020
                        End If
                        If D_NIPO.D0025 = 0 Then
                            ' The 売上 (sales) suffix is added only when the name does not already
                            ' end with it, so "取引コード 5" becomes "取引コード 5売上" and a name already
                            ' ending in 売上 is left as is. A nonzero D0025 always appends 返金
                            ' (refund), with no such check.
                            If Right(D_NIPO.D0070, 2) <> "売上" Then
                                D_NIPO.D0070 += "売上"
                            End If
                        Else
                            D_NIPO.D0070 += "返金"
                        End If
                        ' D0030 = 999 skips the M_BUMN lookup and uses a fixed text that does not
                        ' include D0070.
                        If D_NIPO.D0030 = 999 Then
                            D_NIPO.D0080 = "未収金回収（過去）"
                        Else
                            If M_BUMN_GET(D_NIPO.D0030) = True Then
                                D_NIPO.D0080 = D_NIPO.D0070 & "　" & M_BUMN.D0030
                            Else
                                D_NIPO.D0080 = D_NIPO.D0070 & "　" & D_NIPO.D0030 & " "
                            End If
                        End If
                    End If
                Case 3, 4
                    ' Kinds 3 and 4 key the pattern by D0020 and D0030 with a zero third key.
                    ' Unlike kind 1, they pass an empty string and zero to M_SWAK_GET. A hit
                    ' copies the same fields as in kind 1.
                    M_SWAK.D0010 = D_NIPO.D0020
                    M_SWAK.D0020 = D_NIPO.D0030
                    M_SWAK.D0030 = 0
                    If M_SWAK_GET("", 0) = True Then
                        D_NIPO.D0070 = M_SWAK.D0070
                        D_NIPO.D0080 = M_SWAK.D0080
                        D_NIPO.D0100 = M_SWAK.D0090
                        D_NIPO.D0105 = M_SWAK.D0095
                        D_NIPO.D0110 = M_SWAK.D0100
                        D_NIPO.D0115 = M_SWAK.D0105
                        D_NIPO.D0120 = M_SWAK.D0110
                        D_NIPO.D0125 = M_SWAK.D0115
                        D_NIPO.D0130 = M_SWAK.D0120
                        D_NIPO.D0135 = M_SWAK.D0125
                        D_NIPO.D0160 = M_SWAK.D0160
                        D_NIPO.D0170 = ""
                    Else
                        ' The fallback sets the first group's name to 現金 (cash) and puts the
                        ' existing D0080 description into D0125. D0115, D0135 and D0160 take
                        ' whatever M_SWAK holds after the failed lookup.
                        D_NIPO.D0100 = ""
                        D_NIPO.D0105 = "現金"
                        D_NIPO.D0110 = ""
                        D_NIPO.D0115 = M_SWAK.D0105
                        D_NIPO.D0120 = ""
                        D_NIPO.D0125 = D_NIPO.D0080
                        D_NIPO.D0130 = ""
                        D_NIPO.D0135 = M_SWAK.D0125
                        D_NIPO.D0160 = M_SWAK.D0160
                        D_NIPO.D0170 = ""
                    End If
                Case 9
                    ' Kind 9 does no lookup of its own, so M_TORI must already hold the relevant
                    ' record and M_SYSF_TB must be loaded up to index 194, because both are read
                    ' directly. D0030 values other than 1, 7, 8 and 9 change nothing.
                    Select Case D_NIPO.D0030
                        Case 1
                            ' An empty M_TORI.D0120 gives 現金 with blank companion fields.
                            ' Otherwise M_TORI.D0110–D0140 fill the first group in order.
                            If M_TORI.D0120 = "" Then
                                D_NIPO.D0100 = ""
                                D_NIPO.D0105 = "現金"
                                D_NIPO.D0110 = ""
                                D_NIPO.D0115 = ""
                            Else
                                D_NIPO.D0100 = M_TORI.D0110
                                D_NIPO.D0105 = M_TORI.D0120
                                D_NIPO.D0110 = M_TORI.D0130
                                D_NIPO.D0115 = M_TORI.D0140
                            End If
                            ' An M_SYSF_TB entry counts as configured only when its PARA2 is
                            ' non-empty; PARA1–PARA4 then fill the group in order. Otherwise the
                            ' default name 小口現金 (petty cash) is used with blank companion fields.
                            If M_SYSF_TB(191).PARA2 = "" Then
                                D_NIPO.D0120 = ""
                                D_NIPO.D0125 = "小口現金"
                                D_NIPO.D0130 = ""
                                D_NIPO.D0135 = ""
                            Else
                                D_NIPO.D0120 = M_SYSF_TB(191).PARA1
                                D_NIPO.D0125 = M_SYSF_TB(191).PARA2
                                D_NIPO.D0130 = M_SYSF_TB(191).PARA3
                                D_NIPO.D0135 = M_SYSF_TB(191).PARA4
                            End If
                        Case 7
                            If M_TORI.D0120 = "" Then
                                D_NIPO.D0100 = ""
                                D_NIPO.D0105 = "現金"
                                D_NIPO.D0110 = ""
                                D_NIPO.D0115 = ""
                            Else
                                D_NIPO.D0100 = M_TORI.D0110
                                D_NIPO.D0105 = M_TORI.D0120
                                D_NIPO.D0110 = M_TORI.D0130
                                D_NIPO.D0115 = M_TORI.D0140
                            End If
                            ' Same rule as case 1, using entry 192 with the default 現金過不足 (cash
                            ' over and short).
                            If M_SYSF_TB(192).PARA2 = "" Then
                                D_NIPO.D0120 = ""
                                D_NIPO.D0125 = "現金過不足"
                                D_NIPO.D0130 = ""
                                D_NIPO.D0135 = ""
                            Else
                                D_NIPO.D0120 = M_SYSF_TB(192).PARA1
                                D_NIPO.D0125 = M_SYSF_TB(192).PARA2
                                D_NIPO.D0130 = M_SYSF_TB(192).PARA3
                                D_NIPO.D0135 = M_SYSF_TB(192).PARA4
                            End If
                        Case 8
                            ' Case 8 swaps the sides compared with cases 1 and 7. The
                            ' M_SYSF_TB(193) account, defaulting to 普通預金 (ordinary deposit), fills
                            ' the first group, and the M_TORI cash account fills the second.
                            If M_SYSF_TB(193).PARA2 = "" Then
                                D_NIPO.D0100 = ""
                                D_NIPO.D0105 = "普通預金"
                                D_NIPO.D0110 = ""
                                D_NIPO.D0115 = ""
                            Else
                                D_NIPO.D0100 = M_SYSF_TB(193).PARA1
                                D_NIPO.D0105 = M_SYSF_TB(193).PARA2
                                D_NIPO.D0110 = M_SYSF_TB(193).PARA3
                                D_NIPO.D0115 = M_SYSF_TB(193).PARA4
                            End If
                            If M_TORI.D0120 = "" Then
                                D_NIPO.D0120 = ""
                                D_NIPO.D0125 = "現金"
                                D_NIPO.D0130 = ""
                                D_NIPO.D0135 = ""
                            Else
                                D_NIPO.D0120 = M_TORI.D0110
                                D_NIPO.D0125 = M_TORI.D0120
                                D_NIPO.D0130 = M_TORI.D0130
                                D_NIPO.D0135 = M_TORI.D0140
                            End If
                        Case 9
                            ' Case 9 mirrors case 8, using entry 194 with the default 小口現金 in the
                            ' first group.
                            If M_SYSF_TB(194).PARA2 = "" Then
                                D_NIPO.D0100 = ""
                                D_NIPO.D0105 = "小口現金"
                                D_NIPO.D0110 = ""
                                D_NIPO.D0115 = ""
                            Else
                                D_NIPO.D0100 = M_SYSF_TB(194).PARA1
                                D_NIPO.D0105 = M_SYSF_TB(194).PARA2
                                D_NIPO.D0110 = M_SYSF_TB(194).PARA3
                                D_NIPO.D0115 = M_SYSF_TB(194).PARA4
                            End If
                            If M_TORI.D0120 = "" Then
                                D_NIPO.D0120 = ""
                                D_NIPO.D0125 = "現金"
                                D_NIPO.D0130 = ""
                                D_NIPO.D0135 = ""
                            Else
                                D_NIPO.D0120 = M_TORI.D0110
                                D_NIPO.D0125 = M_TORI.D0120
                                D_NIPO.D0130 = M_TORI.D0130
                                D_NIPO.D0135 = M_TORI.D0140
                            End If
                    End Select
            End Select
        Catch ex As Exception
            ' The exception is reported, not rethrown, so D_NIPO may be left partly updated.
            Call ERROR_MESSAGE("", "D_NIPO_EDIT", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every M_BANK row into M_BANK_TB and sets M_BANK_CNT to the row count. Returns True
    ''' once the recordset has been fully read and closed.
    ''' </summary>
    Public Function M_BANK_GETALL() As Boolean
        Dim RSCNT As Integer
        M_BANK_GETALL = False
        Try
            Dim SQLSTR01 As String = "SELECT * FROM M_BANK"
            ' The returned ADODB recordset is walked with EOF and MoveNext, then closed before the
            ' reference is released.
            RS_M_BANK = MSTDB.Execute(SQLSTR01)
            With RS_M_BANK

                RSCNT = 0
                Do Until .EOF
                    ' ReDim Preserve grows the array by one element per row and keeps the earlier
                    ' rows. With no rows the loop never runs, the array is not resized and
                    ' M_BANK_CNT becomes 0, so readers should bound their loops by M_BANK_CNT
                    ' rather than the array length.
                    ReDim Preserve M_BANK_TB(RSCNT)
                    ' NULL columns become 0 or an empty string, so the typed fields never receive
                    ' DBNull.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BANK_TB(RSCNT).D0010 = 0
                    Else
                        M_BANK_TB(RSCNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BANK_TB(RSCNT).D0020 = ""
                    Else
                        M_BANK_TB(RSCNT).D0020 = .Fields("D0020").Value
                    End If
                    RSCNT = RSCNT + 1
                    .MoveNext()
                Loop
                ' The count is stored only after the whole loop. An exception mid-read leaves
                ' M_BANK_CNT at its previous value, while the array may already hold new rows.
                M_BANK_CNT = RSCNT
                .Close()
            End With
            RS_M_BANK = Nothing
            M_BANK_GETALL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BANK_GETALL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Looks up the M_BANK row whose D0010 equals the caller-set M_BANK.D0010 and fills
    ''' M_BANK.D0020 and D0030. Returns True only when a row was found; on a miss those fields keep
    ''' their previous values.
    ''' </summary>
    Public Function M_BANK_GET() As Boolean
        M_BANK_GET = False
        Try
            Dim SQLSTR01 As String
            ' D0010 is concatenated without quotes, so it must hold a numeric value.
            SQLSTR01 = "SELECT * FROM M_BANK WHERE D0010 =  " & M_BANK.D0010
            RS_M_BANK = MSTDB.Execute(SQLSTR01)
            With RS_M_BANK
                If Not (.EOF) Then
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BANK.D0020 = ""
                    Else
                        M_BANK.D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BANK.D0030 = ""
                    Else
                        M_BANK.D0030 = .Fields("D0030").Value
                    End If
                    M_BANK_GET = True
                End If
                ' The recordset is closed on both the hit and the miss path.
                .Close()
            End With
            RS_M_BANK = Nothing
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BANK_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the current M_BANK buffer as a new row. Text values have their single quotes doubled
    ''' so they stay inside the SQL string literals, and D0010 is written unquoted.
    ''' </summary>
    Public Function M_BANK_INS() As Boolean
        M_BANK_INS = False
        Try
            Dim SQLSTR01 As String
            SQLSTR01 = ""
            SQLSTR01 = SQLSTR01 & "INSERT INTO M_BANK"
            SQLSTR01 = SQLSTR01 & "(D0010"
            SQLSTR01 = SQLSTR01 & ",D0020"
            SQLSTR01 = SQLSTR01 & ",D0030"
            SQLSTR01 = SQLSTR01 & ")"
            SQLSTR01 = SQLSTR01 & " VALUES "
            SQLSTR01 = SQLSTR01 & "( " & M_BANK.D0010
            SQLSTR01 = SQLSTR01 & ",'" & Replace(M_BANK.D0020, "'", "''") & "'"
            SQLSTR01 = SQLSTR01 & ",'" & Replace(M_BANK.D0030, "'", "''") & "'"
            SQLSTR01 = SQLSTR01 & ")"
            MSTDB.Execute(SQLSTR01)
            M_BANK_INS = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BANK_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes only D0020 back to the row keyed by M_BANK.D0010; D0030 is not part of this
    ''' statement. Returns True whenever the statement runs without error, even if no row matched.
    ''' </summary>
    Public Function M_BANK_UPD() As Boolean
        M_BANK_UPD = False
        Try
            Dim SQLSTR01 As String
            SQLSTR01 = ""
            SQLSTR01 = SQLSTR01 & "UPDATE M_BANK"
            SQLSTR01 = SQLSTR01 & "   SET D0020 = '" & Replace(M_BANK.D0020, "'", "''") & "'"
            SQLSTR01 = SQLSTR01 & " WHERE D0010 =  " & M_BANK.D0010
            MSTDB.Execute(SQLSTR01)
            M_BANK_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BANK_UPD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as M_BANK_GETALL for M_BSTN, filling M_BSTN_TB and M_BSTN_CNT.
    ''' D0020 is converted with CInt, so a stored value outside the Integer range raises an overflow
    ''' that ends the load with False.
    ''' </summary>
    Public Function M_BSTN_GETALL() As Boolean
        Dim RSCNT As Integer
        M_BSTN_GETALL = False
        Try
            Dim SQLSTR01 As String = "SELECT * FROM M_BSTN"
            RS_M_BSTN = MSTDB.Execute(SQLSTR01)
            With RS_M_BSTN

                RSCNT = 0
                Do Until .EOF
                    ReDim Preserve M_BSTN_TB(RSCNT)
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_BSTN_TB(RSCNT).D0010 = 0
                    Else
                        M_BSTN_TB(RSCNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) Then
                        M_BSTN_TB(RSCNT).D0020 = 0
                    Else
                        M_BSTN_TB(RSCNT).D0020 = CInt(.Fields("D0020").Value)
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BSTN_TB(RSCNT).D0030 = ""
                    Else
                        M_BSTN_TB(RSCNT).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_BSTN_TB(RSCNT).D0040 = ""
                    Else
                        M_BSTN_TB(RSCNT).D0040 = .Fields("D0040").Value
                    End If
                    RSCNT = RSCNT + 1
                    .MoveNext()
                Loop
                M_BSTN_CNT = RSCNT
                .Close()
            End With
            RS_M_BSTN = Nothing
            M_BSTN_GETALL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BSTN_GETALL", ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Looks up M_BSTN by the two-part key D0010 and D0020 from the M_BSTN buffer and fills D0030
    ''' and D0040 on a hit. Returns True only when a matching row exists.
    ''' </summary>
    Public Function M_BSTN_GET() As Boolean
        M_BSTN_GET = False
        Try
            Dim SQLSTR01 As String
            SQLSTR01 = "SELECT * FROM M_BSTN" _
                     & " WHERE D0010 = " & M_BSTN.D0010 _
                     & " AND D0020 = " & M_BSTN.D0020
            RS_M_BSTN = MSTDB.Execute(SQLSTR01)
            With RS_M_BSTN
                If Not (.EOF) Then
                    If IsDBNull(.Fields("D0030").Value) Then
                        M_BSTN.D0030 = ""
                    Else
                        M_BSTN.D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        M_BSTN.D0040 = ""
                    Else
                        M_BSTN.D0040 = .Fields("D0040").Value
                    End If
                    M_BSTN_GET = True
                End If
                .Close()
            End With
            RS_M_BSTN = Nothing
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BSTN_GET", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the M_BSTN buffer as a new row. Both key columns are written unquoted, and the two
    ''' text columns are written with doubled single quotes.
    ''' </summary>
    Public Function M_BSTN_INS() As Boolean
        M_BSTN_INS = False
        Try
            Dim SQLSTR01 As String
            SQLSTR01 = ""
            SQLSTR01 = SQLSTR01 & "INSERT INTO M_BSTN"
            SQLSTR01 = SQLSTR01 & "(D0010"
            SQLSTR01 = SQLSTR01 & ",D0020"
            SQLSTR01 = SQLSTR01 & ",D0030"
            SQLSTR01 = SQLSTR01 & ",D0040"
            SQLSTR01 = SQLSTR01 & ")"
            SQLSTR01 = SQLSTR01 & " VALUES "
            SQLSTR01 = SQLSTR01 & "( " & M_BSTN.D0010
            SQLSTR01 = SQLSTR01 & ", " & M_BSTN.D0020
            SQLSTR01 = SQLSTR01 & ",'" & Replace(M_BSTN.D0030, "'", "''") & "'"
            SQLSTR01 = SQLSTR01 & ",'" & Replace(M_BSTN.D0040, "'", "''") & "'"
            SQLSTR01 = SQLSTR01 & ")"
            MSTDB.Execute(SQLSTR01)
            M_BSTN_INS = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BSTN_INS", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Updates only D0030 of the row matching both key parts, so D0040 stays as stored. As with
    ''' M_BANK_UPD, True means the statement ran, not that a row changed.
    ''' </summary>
    Public Function M_BSTN_UPD() As Boolean
        M_BSTN_UPD = False
        Try
            Dim SQLSTR01 As String
            SQLSTR01 = ""
            SQLSTR01 = SQLSTR01 & "UPDATE M_BSTN"
            SQLSTR01 = SQLSTR01 & "   SET D0030 = '" & Replace(M_BSTN.D0030, "'", "''") & "'"
            SQLSTR01 = SQLSTR01 & " WHERE D0010 =  " & M_BSTN.D0010
            SQLSTR01 = SQLSTR01 & "   AND D0020 =  " & M_BSTN.D0020
            MSTDB.Execute(SQLSTR01)
            M_BSTN_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_BSTN_UPD", ex.Message)
        End Try

    End Function

End Module
