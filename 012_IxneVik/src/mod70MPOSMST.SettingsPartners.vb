' Writes the system-setting rows of M_SYSF back from the in-memory W_SYSF_TB array, and reads and
' inserts partner rows of M_TORI. Three update routines each build one UPDATE per array entry,
' keyed on D0010 = KINOU. They differ in which columns they set, which connection runs the SQL and
' whether a transaction wraps the batch. M_TORI_GETALL fills the parallel arrays M_TORI_TB and
' TORIKEY and their counts, M_TORI_GET reloads the single M_TORI record for the key already stored
' in it, and M_TORI_INS inserts that record. W_SYSF_TB and W_SYSF_CNT must be filled before any
' update runs, and every function reports exceptions through ERROR_MESSAGE and returns False.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module mod70MPOSMST

    ''' <summary>
    ''' Updates each entry whose KOMOKU_INFO slot is non-empty, with no transaction, so rows
    ''' executed before an exception stay written while the function returns False. A nonzero
    ''' intLOGWRT suppresses the per-row trace. For example, KOMOKU_INFO = "x,1,Name,a,b,c,d" yields
    ''' D0020 = "■Name" and D0030 = "a,b,c,d". The info string needs at least seven comma-separated
    ''' fields; with fewer, the index raises, the catch reports it and False is returned.
    ''' </summary>
    Public Function M_SYSF_UPD(Optional ByVal intLOGWRT As Integer = 0) As Boolean

        M_SYSF_UPD = False

        Try

            Dim strSQL As String
            Dim strUpdate As String

            For LOOP_CNT As Integer = 0 To W_SYSF_CNT - 1

                Dim intKINOU As Integer = W_SYSF_TB(LOOP_CNT).KINOU
                ' Entries with empty info are skipped entirely: their row is neither updated nor
                ' traced.
                If KOMOKU_INFO(intKINOU) <> "" Then

                    ' Split cuts at every comma, so a field that itself contains a comma shifts
                    ' all later fields by one position.
                    Dim paraINFO As String() = KOMOKU_INFO(intKINOU).Split(",")

                    strUpdate = ""
                    strUpdate += "UPDATE M_SYSF"
                    ' Field 1 equal to "1" selects the ■ prefix and, in the routing below where it
                    ' applies, the local connection. Any other value gives □ and MSTDB.
                    If paraINFO(1) = "1" Then
                        strUpdate += "   SET D0020 = '" & "■" & Replace(paraINFO(2), "'", "''") & "'"  '項目
                    Else
                        strUpdate += "   SET D0020 = '" & "□" & Replace(paraINFO(2), "'", "''") & "'"  '項目
                    End If
                    ' Fields 3 to 6 each have their quotes doubled separately, and are then
                    ' rejoined with commas into the single D0030 value.
                    strUpdate += "     , D0030 = '" & Replace(paraINFO(3), "'", "''") & "," & Replace(paraINFO(4), "'", "''") & "," & Replace(paraINFO(5), "'", "''") & "," & Replace(paraINFO(6), "'", "''") & "'"  'コメント
                    strUpdate += "     , D0040 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA1, "'", "''") & "'"  '１
                    strUpdate += "     , D0050 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA2, "'", "''") & "'"  '２
                    strUpdate += "     , D0060 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA3, "'", "''") & "'"  '３
                    strUpdate += "     , D0070 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA4, "'", "''") & "'"  '４
                    ' KINOU is concatenated without quotes, so the key is compared as a number.
                    strUpdate += " WHERE D0010 =  " & W_SYSF_TB(LOOP_CNT).KINOU '機能

                    Dim DBNAME As String

                    ' Routing: SQL Server in server mode always uses MSTDB, labelled "SV". A SQL
                    ' Server client picks LCLDB or MSTDB from the flag, labelled "S" plus the
                    ' flag. Other DBMS types follow the same flag split, labelled "M" plus the
                    ' flag, only when SVR_OYAKO_MODE holds and SYS_POS_OYA is 0. Otherwise they
                    ' use MSTDB, labelled "MA".
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then

                        If SYS_SERVER_MODE = True Then

                            DBNAME = "SV"
                            MSTDB.Execute(strUpdate)

                        Else

                            DBNAME = "S" & paraINFO(1)

                            If paraINFO(1) = "1" Then
                                LCLDB.Execute(strUpdate)
                            Else
                                MSTDB.Execute(strUpdate)
                            End If

                        End If

                    Else
                        If SVR_OYAKO_MODE And SYS_POS_OYA = 0 Then
                            DBNAME = "M" & paraINFO(1)
                            If paraINFO(1) = "1" Then
                                LCLDB.Execute(strUpdate)
                            Else
                                MSTDB.Execute(strUpdate)
                            End If
                        Else
                            DBNAME = "MA"
                            MSTDB.Execute(strUpdate)
                        End If

                    End If

                    ' The trace is written after Execute, so only rows that succeeded are logged.
                    ' With DBNAME "S1" and KINOU 5 the line reads "M_SYSF UPDATE
                    ' S1005:p1,p2,p3,p4", because D3 pads the key to three digits.
                    If intLOGWRT = 0 Then Call TraceOut("M_SYSF UPDATE  " & DBNAME & W_SYSF_TB(LOOP_CNT).KINOU.ToString("D3") & ":" & W_SYSF_TB(LOOP_CNT).PARA1 & "," & W_SYSF_TB(LOOP_CNT).PARA2 & "," & W_SYSF_TB(LOOP_CNT).PARA3 & "," & W_SYSF_TB(LOOP_CNT).PARA4, 0)

                End If
            Next

            ' Reached only after every entry has been processed without an exception.
            M_SYSF_UPD = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_SYSF_UPD", ex.Message)

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Writes only the four parameter columns D0040 to D0070, for every entry regardless of
    ''' KOMOKU_INFO, through SVRDB. All rows run in one SVRDB transaction, so a failure on any row
    ''' undoes the whole batch.
    ''' </summary>
    Public Function M_SYSF_SVR_UPD() As Boolean

        M_SYSF_SVR_UPD = False

        Try

            SVRDB.BeginTrans()

            Dim strSQL As String
            Dim strUpdate As String

            For LOOP_CNT As Integer = 0 To W_SYSF_CNT - 1

                strUpdate = ""
                strUpdate += "UPDATE M_SYSF"
                strUpdate += "   SET D0040 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA1, "'", "''") & "'"  '１
                strUpdate += "     , D0050 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA2, "'", "''") & "'"  '２
                strUpdate += "     , D0060 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA3, "'", "''") & "'"  '３
                strUpdate += "     , D0070 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA4, "'", "''") & "'"  '４
                strUpdate += " WHERE D0010 =  " & W_SYSF_TB(LOOP_CNT).KINOU '機能

                ' Logged before Execute, so the row whose statement fails still appears in the
                ' trace.
                Call TraceOut("M_SYSF UPDATE  SV" & W_SYSF_TB(LOOP_CNT).KINOU.ToString("D3") & ":" & W_SYSF_TB(LOOP_CNT).PARA1 & "," & W_SYSF_TB(LOOP_CNT).PARA2 & "," & W_SYSF_TB(LOOP_CNT).PARA3 & "," & W_SYSF_TB(LOOP_CNT).PARA4, 0)

                SVRDB.Execute(strUpdate)

            Next

            ' Commit happens only after every UPDATE has executed; nothing is visible as committed
            ' earlier.
            SVRDB.CommitTrans()

            M_SYSF_SVR_UPD = True

        Catch ex As Exception
            ' Undoes every row executed since BeginTrans, then the error is reported and False
            ' returned.
            SVRDB.RollbackTrans()
            Call ERROR_MESSAGE("", "M_SYSF_UPD", ex.Message)

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Writes the name, the comment and the four parameters of every entry to MSTDB inside
    ''' BEGIN_TRANS / COMMIT_TRANS. KNAME and KCMNT are stored exactly as held, without the ■/□
    ''' prefix or the comma rebuilding done by M_SYSF_UPD.
    ''' </summary>
    Public Function M_SYSF_UPD_ADMIN() As Boolean

        M_SYSF_UPD_ADMIN = False

        Try

            BEGIN_TRANS()

            Dim strSQL As String
            Dim strUpdate As String

            For LOOP_CNT As Integer = 0 To W_SYSF_CNT - 1

                strUpdate = ""
                strUpdate += "UPDATE M_SYSF"
                strUpdate += "   SET D0020 = '" & Replace(W_SYSF_TB(LOOP_CNT).KNAME, "'", "''") & "'"    '項目
                strUpdate += "     , D0030 = '" & Replace(W_SYSF_TB(LOOP_CNT).KCMNT, "'", "''") & "'"    'コメント
                strUpdate += "     , D0040 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA1, "'", "''") & "'"    '１
                strUpdate += "     , D0050 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA2, "'", "''") & "'"    '２
                strUpdate += "     , D0060 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA3, "'", "''") & "'"    '３
                strUpdate += "     , D0070 = '" & Replace(W_SYSF_TB(LOOP_CNT).PARA4, "'", "''") & "'"    '４
                strUpdate += " WHERE D0010 =  " & W_SYSF_TB(LOOP_CNT).KINOU '機能

                ' The full SQL text is traced, not the short summary line used by the other two
                ' updates.
                Call TraceOut(strUpdate, 0)

                MSTDB.Execute(strUpdate)
            Next

            Call COMMIT_TRANS()

            M_SYSF_UPD_ADMIN = True

        Catch ex As Exception

            ' Any failing row rolls back the rows already executed in this batch before the error
            ' is reported.
            Call ROLLBACK_TRANS()
            Call ERROR_MESSAGE("", "M_SYSF_UPD_ADMIN", ex.Message)

            Return False

        End Try

    End Function


    ''' <summary>
    ''' Loads every partner row into M_TORI_TB and TORIKEY at the same index, mapping NULL numbers
    ''' to 0 and NULL strings to "". If the table is empty the loop never runs: the counts become 0
    ''' and both arrays keep their previous contents, because ReDim is never reached.
    ''' </summary>
    Public Function M_TORI_GETALL() As Boolean

        M_TORI_GETALL = False

        Try
            Dim strSQL As String
            Dim cntMTORI As Integer

            ' Ordering by D0010 makes array index order follow partner code order.
            strSQL = "SELECT * FROM M_TORI ORDER BY D0010"
            RS_M_TORI = MSTDB.Execute(strSQL)
            With RS_M_TORI
                cntMTORI = 0
                Do Until .EOF
                    ' Both arrays grow by one element per row, copying their contents each time,
                    ' and are kept the same length so that an index refers to the same partner in
                    ' both.
                    ReDim Preserve M_TORI_TB(cntMTORI)
                    ReDim Preserve TORIKEY(cntMTORI)

                    ' Numeric columns D0010, D0035 and D0090 fall back to 0; every text column
                    ' falls back to an empty string.
                    If IsDBNull(.Fields("D0010").Value) Then
                        M_TORI_TB(cntMTORI).D0010 = 0
                    Else
                        M_TORI_TB(cntMTORI).D0010 = CInt(.Fields("D0010").Value)
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        M_TORI_TB(cntMTORI).D0020 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0020 = CType(.Fields("D0020").Value, String)
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        M_TORI_TB(cntMTORI).D0030 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0030 = CType(.Fields("D0030").Value, String)
                    End If

                    If IsDBNull(.Fields("D0035").Value) Then
                        M_TORI_TB(cntMTORI).D0035 = 0
                    Else
                        M_TORI_TB(cntMTORI).D0035 = CInt(.Fields("D0035").Value)
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        M_TORI_TB(cntMTORI).D0040 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0040 = CType(.Fields("D0040").Value, String)
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        M_TORI_TB(cntMTORI).D0050 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0050 = CType(.Fields("D0050").Value, String)
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        M_TORI_TB(cntMTORI).D0060 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0060 = CType(.Fields("D0060").Value, String)
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        M_TORI_TB(cntMTORI).D0070 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0070 = CType(.Fields("D0070").Value, String)
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        M_TORI_TB(cntMTORI).D0080 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0080 = CType(.Fields("D0080").Value, String)
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        M_TORI_TB(cntMTORI).D0090 = 0
                    Else
                        M_TORI_TB(cntMTORI).D0090 = CInt(.Fields("D0090").Value)
                    End If

                    If IsDBNull(.Fields("D0100").Value) Then
                        M_TORI_TB(cntMTORI).D0100 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0100 = CType(.Fields("D0100").Value, String)
                    End If

                    If IsDBNull(.Fields("D0110").Value) Then
                        M_TORI_TB(cntMTORI).D0110 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0110 = CType(.Fields("D0110").Value, String)
                    End If

                    If IsDBNull(.Fields("D0120").Value) Then
                        M_TORI_TB(cntMTORI).D0120 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0120 = CType(.Fields("D0120").Value, String)
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        M_TORI_TB(cntMTORI).D0130 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0130 = CType(.Fields("D0130").Value, String)
                    End If

                    If IsDBNull(.Fields("D0140").Value) Then
                        M_TORI_TB(cntMTORI).D0140 = ""
                    Else
                        M_TORI_TB(cntMTORI).D0140 = CType(.Fields("D0140").Value, String)
                    End If

                    ' Every partner except code 1 has D0060 forced to "0" in memory, replacing the
                    ' stored value. Code 1 keeps what the database holds.
                    If M_TORI_TB(cntMTORI).D0010 <> 1 Then
                        M_TORI_TB(cntMTORI).D0060 = "0" '残高照会デフォルト切り替え対応V5.0.6
                    End If

                    ' CShort raises for a code outside the Short range; the catch then closes the
                    ' recordset and returns False.
                    TORIKEY(cntMTORI).CODE = CShort(M_TORI_TB(cntMTORI).D0010)
                    TORIKEY(cntMTORI).NAME = M_TORI_TB(cntMTORI).D0020
                    TORIKEY(cntMTORI).RYAK = M_TORI_TB(cntMTORI).D0030
                    TORIKEY(cntMTORI).COLR = M_TORI_TB(cntMTORI).D0035 '色CHG
                    TORIKEY(cntMTORI).FLG1 = M_TORI_TB(cntMTORI).D0040
                    TORIKEY(cntMTORI).FLG2 = M_TORI_TB(cntMTORI).D0050
                    TORIKEY(cntMTORI).FLG3 = M_TORI_TB(cntMTORI).D0060
                    TORIKEY(cntMTORI).FLG4 = M_TORI_TB(cntMTORI).D0070
                    TORIKEY(cntMTORI).FLG5 = M_TORI_TB(cntMTORI).D0080
                    TORIKEY(cntMTORI).DATA = M_TORI_TB(cntMTORI).D0090
                    ' These three fields are not read from the database and are reset to 0 on
                    ' every load.
                    TORIKEY(cntMTORI).SIYO = 0
                    TORIKEY(cntMTORI).SKIN = 0
                    TORIKEY(cntMTORI).TURI = 0

                    cntMTORI += 1
                    .MoveNext()
                Loop
                ' Both counts are assigned only after the loop finishes, so an exception mid-read
                ' leaves the previous counts in place.
                M_TORI_CNT = CShort(cntMTORI)
                TORIKEY_CNT = CShort(cntMTORI) 'グローバル

                .Close()
            End With
            RS_M_TORI = Nothing

            M_TORI_GETALL = True

        Catch ex As Exception

            ' State is a bit mask, so the open flag is tested with And before Close, because
            ' closing a recordset that is not open would raise inside the handler.
            If RS_M_TORI IsNot Nothing AndAlso (RS_M_TORI.State And ObjectStateEnum.adStateOpen) <> 0 Then
                RS_M_TORI.Close()
            End If
            RS_M_TORI = Nothing

            Call ERROR_MESSAGE("", "M_TORI_GETALL", ex.Message)

            Return False

        End Try
    End Function

    ''' <summary>
    ''' The caller must set M_TORI.D0010 before calling; the matching row then overwrites every
    ''' field of M_TORI. True is returned only when a row is found. With no match, M_TORI is left
    ''' unchanged and the result is False. An exception also yields False, without a True
    ''' assignment.
    ''' </summary>
    Public Function M_TORI_GET() As Boolean

        M_TORI_GET = False

        Try

            Dim strSQL As String

            ' The key is concatenated unquoted, so it is matched as a number.
            strSQL = "SELECT * FROM M_TORI WHERE D0010 = " & M_TORI.D0010

            RS_M_TORI = MSTDB.Execute(strSQL)

            With RS_M_TORI

                If Not .EOF Then

                    If IsDBNull(.Fields("D0010").Value) Then
                        M_TORI.D0010 = 0
                    Else
                        ' Here the code is converted with CShort, whereas M_TORI_GETALL uses CInt,
                        ' so a code outside the Short range raises only in this path.
                        M_TORI.D0010 = CShort(.Fields("D0010").Value)
                    End If

                    If IsDBNull(.Fields("D0020").Value) Then
                        M_TORI.D0020 = ""
                    Else
                        M_TORI.D0020 = CType(.Fields("D0020").Value, String)
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        M_TORI.D0030 = ""
                    Else
                        M_TORI.D0030 = CType(.Fields("D0030").Value, String)
                    End If

                    If IsDBNull(.Fields("D0035").Value) Then
                        M_TORI.D0035 = 0
                    Else
                        M_TORI.D0035 = CInt(.Fields("D0035").Value)
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        M_TORI.D0040 = ""
                    Else
                        M_TORI.D0040 = CType(.Fields("D0040").Value, String)
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        M_TORI.D0050 = ""
                    Else
                        M_TORI.D0050 = CType(.Fields("D0050").Value, String)
                    End If

                    If IsDBNull(.Fields("D0060").Value) Then
                        M_TORI.D0060 = ""
                    Else
                        M_TORI.D0060 = CType(.Fields("D0060").Value, String)
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        M_TORI.D0070 = ""
                    Else
                        M_TORI.D0070 = CType(.Fields("D0070").Value, String)
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        M_TORI.D0080 = ""
                    Else
                        M_TORI.D0080 = CType(.Fields("D0080").Value, String)
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        M_TORI.D0090 = 0
                    Else
                        M_TORI.D0090 = CInt(.Fields("D0090").Value)
                    End If

                    If IsDBNull(.Fields("D0100").Value) Then
                        M_TORI.D0100 = ""
                    Else
                        M_TORI.D0100 = CType(.Fields("D0100").Value, String)
                    End If

                    If IsDBNull(.Fields("D0110").Value) Then
                        M_TORI.D0110 = ""
                    Else
                        M_TORI.D0110 = CType(.Fields("D0110").Value, String)
                    End If

                    If IsDBNull(.Fields("D0120").Value) Then
                        M_TORI.D0120 = ""
                    Else
                        M_TORI.D0120 = CType(.Fields("D0120").Value, String)
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        M_TORI.D0130 = ""
                    Else
                        M_TORI.D0130 = CType(.Fields("D0130").Value, String)
                    End If

                    If IsDBNull(.Fields("D0140").Value) Then
                        M_TORI.D0140 = ""
                    Else
                        M_TORI.D0140 = CType(.Fields("D0140").Value, String)
                    End If

                    ' The same D0060 override as in M_TORI_GETALL applies, so a single read and a
                    ' bulk read agree.
                    If M_TORI.D0010 <> 1 Then
                        M_TORI.D0060 = "0" '残高照会デフォルト切り替え対応V5.0.6
                    End If

                    M_TORI_GET = True

                End If

                .Close()

            End With

            RS_M_TORI = Nothing

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_TORI_GET", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Inserts one partner row built from M_TORI. Numbers are written unquoted and text is quoted
    ''' with apostrophes doubled. D0110 to D0140 are absent from the column list, so the database
    ''' supplies their values. Any database error, such as a rejected key, is caught and returns
    ''' False.
    ''' </summary>
    Public Function M_TORI_INS() As Boolean

        M_TORI_INS = False

        Try

            Dim strSQL As String

            strSQL = ""
            strSQL += "INSERT INTO M_TORI"
            strSQL += "(D0010"
            strSQL += ",D0020"
            strSQL += ",D0030"
            strSQL += ",D0035"
            strSQL += ",D0040"
            strSQL += ",D0050"
            strSQL += ",D0060"
            strSQL += ",D0070"
            strSQL += ",D0080"
            strSQL += ",D0090"
            strSQL += ",D0100"
            strSQL += ")"
            strSQL += " VALUES "
            strSQL += "( " & M_TORI.D0010
            strSQL += ",'" & Replace(M_TORI.D0020, "'", "''") & "'"
            strSQL += ",'" & Replace(M_TORI.D0030, "'", "''") & "'"
            strSQL += ", " & M_TORI.D0035
            strSQL += ",'" & Replace(M_TORI.D0040, "'", "''") & "'"
            strSQL += ",'" & Replace(M_TORI.D0050, "'", "''") & "'"
            strSQL += ",'" & Replace(M_TORI.D0060, "'", "''") & "'"
            strSQL += ",'" & Replace(M_TORI.D0070, "'", "''") & "'"
            strSQL += ",'" & Replace(M_TORI.D0080, "'", "''") & "'"
            strSQL += ", " & M_TORI.D0090
            strSQL += ",'" & Replace(M_TORI.D0100, "'", "''") & "'"
            strSQL += ")"

            ' Traced before Execute, so a statement that fails is still recorded.
            Call TraceOut(strSQL, 0)

            MSTDB.Execute(strSQL)

            M_TORI_INS = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "M_TORI_INS", ex.Message)

            Return False

        End Try

    End Function

End Module
