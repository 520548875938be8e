' Reads and writes rows of the DM_KNJA, M_IKKN and M_YAKU tables through the shared MSTDB
' connection. Each SQL statement is built by concatenation from module-level records (DM_KNJA,
' M_IKKN, M_YAKU), so a caller must fill the record before calling. Text values pass through
' MSTSQL_ESC, while numeric columns are appended unquoted. Inserting or updating DM_KNJA also
' keeps a dated row in DM_KNJS current through DM_KNJS_GET, DM_KNJS_INS and DM_KNJS_UPD. Each
' public function starts at False, sends any exception message to ERROR_MESSAGE and returns True
' only after its work completes.
Option Strict Off
Option Explicit On

Imports ADODB
Imports IxneVik.mod78NSIPS
Imports IxneVik.mod76DBデータ定義
Imports IxneVik.mod20COMMON
Imports IxneVik.mod60MPOS

Partial Module mod70MPOSMST

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal, for example
    ''' O'Neil becomes O''Neil. No other character is altered, and the unquoted numeric fields never
    ''' pass through here.
    ''' </summary>
    Private Function MSTSQL_ESC(ByVal strVAL As String) As String
        Return Replace(strVAL, "'", "''")
    End Function

    ''' <summary>
    ''' Inserts the filled DM_KNJA record, then makes sure DM_KNJS holds an open-ended row for the
    ''' same D0010 that carries the current D0120 in D0440. The results of the DM_KNJS calls are not
    ''' checked, so the function returns True once the DM_KNJA insert succeeds, even if the DM_KNJS
    ''' step reports failure.
    ''' </summary>
    Public Function DM_KNJA_INS() As Boolean
        DM_KNJA_INS = False
        Try
            Dim strSQL As String = ""
            strSQL = ""
            strSQL = strSQL & "INSERT INTO DM_KNJA"
            strSQL = strSQL & "(D0010"                              'Ｄ０面０行－漢字用
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0021"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0120"
            strSQL = strSQL & ",D0170"
            strSQL = strSQL & ",D0180"
            strSQL = strSQL & ",D0190"
            strSQL = strSQL & ",D0200"
            strSQL = strSQL & ",D0210"
            strSQL = strSQL & ",D0270"
            strSQL = strSQL & ",D0280"
            strSQL = strSQL & ",D0290"
            strSQL = strSQL & ",D0300"
            strSQL = strSQL & ",D0310"
            strSQL = strSQL & ",D0320"
            strSQL = strSQL & ",D0330"
            strSQL = strSQL & ",D0340"
            strSQL = strSQL & ",D0350"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            ' D0010, D0120 and D0280 are written without quotes, so each must convert to text the
            ' database accepts as a number.
            strSQL = strSQL & "( " & DM_KNJA.D0010                  'Ｄ０面０行－漢字用
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0020) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0021) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0030) & "'"
            strSQL = strSQL & ", " & DM_KNJA.D0120
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0170) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0180) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0190) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0200) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0210) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0270) & "'"
            strSQL = strSQL & ", " & DM_KNJA.D0280
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0290) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0300) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0310) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0320) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0330) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0340) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(DM_KNJA.D0350) & "'"
            strSQL = strSQL & ")"
            ' The insert runs before any DM_KNJS work, so if it throws, DM_KNJS is left untouched
            ' and the function returns False.
            MSTDB.Execute(strSQL)

            '施術所情報マスタの更新
            If DM_KNJS_GET(DM_KNJA.D0010) = False Then
                ' A new DM_KNJS row is keyed by the DM_KNJA D0010, starts today in yyyy/MM/dd form
                ' and gets the far-future end value, which marks it as still current.
                DM_KNJS.D0410 = DM_KNJA.D0010
                DM_KNJS.D0420 = Now.ToString("yyyy/MM/dd")
                DM_KNJS.D0430 = "2999/12/31"
                DM_KNJS.D0440 = DM_KNJA.D0120
                If DM_KNJS_INS() = False Then
                End If
            Else
                ' When a row already exists, only its end value and D0440 are overwritten, and the
                ' D0410 and D0420 already held in DM_KNJS are kept.
                DM_KNJS.D0430 = "2999/12/31"
                DM_KNJS.D0440 = DM_KNJA.D0120
                DM_KNJS_UPD()
            End If

            DM_KNJA_INS = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every editable DM_KNJA column for the row keyed by D0010. Only when NEWKBN is
    ''' exactly "NEW" is DM_KNJS maintained as a dated history. If D0440 still matches D0120, the
    ''' row is just reopened. If D0120 changed and the loaded end value is today, the row is
    ''' overwritten in place. If D0120 changed on any other day, a new row is inserted that starts
    ''' the day after that end value. With no DM_KNJS row at all, one is created whose start comes
    ''' from D0100.
    ''' </summary>
    Public Function DM_KNJA_UPD(ByVal KARI As Boolean, ByVal NEWKBN As String) As Boolean
        DM_KNJA_UPD = False
        Try
            Dim strSQL As String = ""
            strSQL = ""
            strSQL = strSQL & "UPDATE DM_KNJA"
            strSQL = strSQL & "   SET D0020 = '" & MSTSQL_ESC(DM_KNJA.D0020) & "'"
            strSQL = strSQL & "   ,   D0021 = '" & MSTSQL_ESC(DM_KNJA.D0021) & "'"
            strSQL = strSQL & "   ,   D0030 = '" & MSTSQL_ESC(DM_KNJA.D0030) & "'"
            strSQL = strSQL & "   ,   D0120 =  " & DM_KNJA.D0120
            strSQL = strSQL & "   ,   D0170 = '" & MSTSQL_ESC(DM_KNJA.D0170) & "'"
            strSQL = strSQL & "   ,   D0180 = '" & MSTSQL_ESC(DM_KNJA.D0180) & "'"
            strSQL = strSQL & "   ,   D0190 = '" & MSTSQL_ESC(DM_KNJA.D0190) & "'"
            strSQL = strSQL & "   ,   D0200 = '" & MSTSQL_ESC(DM_KNJA.D0200) & "'"
            strSQL = strSQL & "   ,   D0210 = '" & MSTSQL_ESC(DM_KNJA.D0210) & "'"
            strSQL = strSQL & "   ,   D0270 = '" & MSTSQL_ESC(DM_KNJA.D0270) & "'"
            strSQL = strSQL & "   ,   D0280 =  " & DM_KNJA.D0280
            strSQL = strSQL & "   ,   D0290 = '" & MSTSQL_ESC(DM_KNJA.D0290) & "'"
            strSQL = strSQL & "   ,   D0300 = '" & MSTSQL_ESC(DM_KNJA.D0300) & "'"
            strSQL = strSQL & "   ,   D0310 = '" & MSTSQL_ESC(DM_KNJA.D0310) & "'"
            strSQL = strSQL & "   ,   D0320 = '" & MSTSQL_ESC(DM_KNJA.D0320) & "'"
            strSQL = strSQL & "   ,   D0330 = '" & MSTSQL_ESC(DM_KNJA.D0330) & "'"
            strSQL = strSQL & "   ,   D0340 = '" & MSTSQL_ESC(DM_KNJA.D0340) & "'"
            strSQL = strSQL & "   ,   D0350 = '" & MSTSQL_ESC(DM_KNJA.D0350) & "'"
            ' D0010 serves only as the key and is never changed. D0100 and D0160 are not written
            ' here, although D0100 is read further down.
            strSQL = strSQL & " WHERE D0010 =  " & DM_KNJA.D0010      'Ｄ０面０行－漢字用
            MSTDB.Execute(strSQL)

            '施術所情報マスタの更新
            If NEWKBN = "NEW" Then
                If DM_KNJS_GET(DM_KNJA.D0010) = True Then
                    ' D0440 holds the D0120 value recorded in DM_KNJS, so equality means the value
                    ' has not changed and no new history row is needed.
                    If DM_KNJS.D0440 = DM_KNJA.D0120 Then
                        DM_KNJS.D0430 = "2999/12/31"
                        If DM_KNJS_UPD() = False Then
                        End If
                    Else
                        ' This is a plain string comparison, so it matches only when D0430 is
                        ' stored exactly in yyyy/MM/dd form.
                        If DM_KNJS.D0430 = Now.ToString("yyyy/MM/dd") Then
                            '当日変更の場合
                            DM_KNJS.D0430 = "2999/12/31"
                            DM_KNJS.D0440 = DM_KNJA.D0120
                            If DM_KNJS_UPD() = False Then
                            End If
                        Else
                            ' CDate parses the stored end text and DateAdd moves it forward one
                            ' day before reformatting it as yyyy/MM/dd. If the text is not a valid
                            ' date, an exception is thrown here after DM_KNJA has already been
                            ' updated, and the function returns False.
                            DM_KNJS.D0420 = DateAdd(DateInterval.Day, 1, CDate(DM_KNJS.D0430)).ToString("yyyy/MM/dd")
                            DM_KNJS.D0430 = "2999/12/31"
                            DM_KNJS.D0440 = DM_KNJA.D0120
                            If DM_KNJS_INS() = False Then
                            End If
                        End If
                    End If
                Else
                    DM_KNJS.D0410 = DM_KNJA.D0010
                    ' Expects D0100 as an eight-character yyyyMMdd string: characters 1–4, 5–6 and
                    ' 7–8 are joined with slashes. A shorter value yields a truncated string,
                    ' because Mid returns only the characters that exist.
                    DM_KNJS.D0420 = Mid(DM_KNJA.D0100, 1, 4) + "/" + Mid(DM_KNJA.D0100, 5, 2) + "/" + Mid(DM_KNJA.D0100, 7, 2)
                    DM_KNJS.D0430 = "2999/12/31"
                    DM_KNJS.D0440 = DM_KNJA.D0120
                    Call DM_KNJS_INS()
                End If
            End If

            DM_KNJA_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Updates only D0120, D0170–D0210 and D0270–D0340. D0020, D0021, D0030 and D0350 are left as
    ''' stored, and DM_KNJS is not touched.
    ''' </summary>
    Public Function DM_KNJA_SSET_UPD2() As Boolean
        DM_KNJA_SSET_UPD2 = False
        Try
            Dim strSQL As String = ""
            strSQL = ""
            strSQL = strSQL & "UPDATE DM_KNJA"
            strSQL = strSQL & "   SET D0120 =  " & DM_KNJA.D0120
            strSQL = strSQL & "     , D0170 = '" & MSTSQL_ESC(DM_KNJA.D0170) & "'"
            strSQL = strSQL & "     , D0180 = '" & MSTSQL_ESC(DM_KNJA.D0180) & "'"
            strSQL = strSQL & "     , D0190 = '" & MSTSQL_ESC(DM_KNJA.D0190) & "'"
            strSQL = strSQL & "     , D0200 = '" & MSTSQL_ESC(DM_KNJA.D0200) & "'"
            strSQL = strSQL & "     , D0210 = '" & MSTSQL_ESC(DM_KNJA.D0210) & "'"
            strSQL = strSQL & "     , D0270 = '" & MSTSQL_ESC(DM_KNJA.D0270) & "'"
            strSQL = strSQL & "     , D0280 =  " & DM_KNJA.D0280
            strSQL = strSQL & "     , D0290 = '" & MSTSQL_ESC(DM_KNJA.D0290) & "'"
            strSQL = strSQL & "     , D0300 = '" & MSTSQL_ESC(DM_KNJA.D0300) & "'"
            strSQL = strSQL & "     , D0310 = '" & MSTSQL_ESC(DM_KNJA.D0310) & "'"
            strSQL = strSQL & "     , D0320 = '" & MSTSQL_ESC(DM_KNJA.D0320) & "'"
            strSQL = strSQL & "     , D0330 = '" & MSTSQL_ESC(DM_KNJA.D0330) & "'"
            strSQL = strSQL & "     , D0340 = '" & MSTSQL_ESC(DM_KNJA.D0340) & "'"
            strSQL = strSQL & " WHERE D0010 =  " & DM_KNJA.D0010      'Ｄ０面０行－漢字用
            MSTDB.Execute(strSQL)

            DM_KNJA_SSET_UPD2 = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_SSET_UPD2", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Removes only the DM_KNJA row matching D0010. DM_KNJS rows for that D0010 are not deleted
    ''' here.
    ''' </summary>
    Public Function DM_KNJA_DEL() As Boolean
        DM_KNJA_DEL = False
        Try
            Dim strSQL As String = ""
            strSQL = "DELETE FROM DM_KNJA WHERE D0010 = " & DM_KNJA.D0010
            MSTDB.Execute(strSQL)

            DM_KNJA_DEL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Takes the record as a parameter instead of reading the module-level DM_KNJA, and changes
    ''' only D0160 on the row keyed by its D0010.
    ''' </summary>
    Public Function DM_KNJA_UPD_CARDID(ByVal W_KNJA As KANJA_TBL_REC) As Boolean
        DM_KNJA_UPD_CARDID = False
        Try
            Dim strSQL As String = ""
            strSQL = ""
            strSQL = strSQL & "UPDATE DM_KNJA"
            strSQL = strSQL & "   SET D0160 = '" & MSTSQL_ESC(W_KNJA.D0160) & "'"
            strSQL = strSQL & " WHERE D0010 =  " & W_KNJA.D0010      'Ｄ０面０行－漢字用
            MSTDB.Execute(strSQL)

            DM_KNJA_UPD_CARDID = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "DM_KNJA_UPD_CARDID", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Looks up one M_IKKN row by code and copies D0010 and D0020 into M_IKKN, turning database
    ''' nulls into "". With no match it returns False and leaves M_IKKN as it was. Other M_IKKN
    ''' fields are never refreshed here, so they keep earlier values.
    ''' </summary>
    Public Function M_IKKN_GET(ByVal strIKKN As String) As Boolean
        M_IKKN_GET = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = "SELECT * FROM M_IKKN WHERE D0010 = '" & MSTSQL_ESC(strIKKN) & "'"
            RS_M_IKKN = MSTDB.Execute(strSQL)
            With RS_M_IKKN
                If .EOF = False Then
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_IKKN.D0010 = ""
                    Else
                        M_IKKN.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_IKKN.D0020 = ""
                    Else
                        M_IKKN.D0020 = .Fields("D0020").Value
                    End If
                    M_IKKN_GET = True
                End If
                .Close()
            End With
            RS_M_IKKN = Nothing
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_IKKN_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads every M_IKKN row in D0010 order into M_IKKN_TB and stores the row count in M_IKKN_CNT.
    ''' It returns True even for an empty table. In that case the array is not resized and keeps any
    ''' earlier contents, so callers should loop up to M_IKKN_CNT rather than the array length.
    ''' </summary>
    Public Function M_IKKN_GETALL() As Boolean
        M_IKKN_GETALL = False
        Try
            Dim strSQL As String
            Dim i As Integer
            strSQL = "SELECT * FROM M_IKKN ORDER BY D0010"
            RS_M_IKKN = MSTDB.Execute(strSQL)
            With RS_M_IKKN
                i = 0
                Do Until .EOF
                    ' ReDim Preserve with upper bound i grows the array by one element per row, so
                    ' after n rows it holds n elements, indices 0 to n-1.
                    ReDim Preserve M_IKKN_TB(i)
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_IKKN_TB(i).D0010 = ""
                    Else
                        M_IKKN_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_IKKN_TB(i).D0020 = ""
                    Else
                        M_IKKN_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
                M_IKKN_CNT = i
                .Close()
            End With
            RS_M_IKKN = Nothing
            M_IKKN_GETALL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_IKKN_GETALL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finds the DM_RZPT row by numeric intKANJA and quoted strSYOHO, then fetches the M_IKKN
    ''' description linked through D1050. Because of the LEFT JOIN, a DM_RZPT row without a matching
    ''' M_IKKN code still returns True with D0020 set to "". Only the first row is read if several
    ''' match.
    ''' </summary>
    Public Function M_IKKN_GET_RZPT(ByVal intKANJA As Integer, ByVal strSYOHO As String) As Boolean
        M_IKKN_GET_RZPT = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "SELECT M_IKKN.D0020 From DM_RZPT LEFT Join M_IKKN On DM_RZPT.D1050 = M_IKKN.D0010"
            strSQL = strSQL & " WHERE DM_RZPT.D0010 =  " & intKANJA
            strSQL = strSQL & "   AND DM_RZPT.D0020 = '" & MSTSQL_ESC(strSYOHO) & "'"
            RS_M_IKKN = MSTDB.Execute(strSQL)
            With RS_M_IKKN
                If .EOF = False Then
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_IKKN.D0020 = ""
                    Else
                        M_IKKN.D0020 = .Fields("D0020").Value
                    End If
                    M_IKKN_GET_RZPT = True
                End If
                .Close()
            End With
            RS_M_IKKN = Nothing
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_IKKN_GET_RZPT", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes all five M_IKKN columns as quoted text. If the database rejects the row, for example
    ''' on an existing key, the error is caught and False is returned.
    ''' </summary>
    Public Function M_IKKN_INS() As Boolean
        M_IKKN_INS = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_IKKN"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & MSTSQL_ESC(M_IKKN.D0010) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(M_IKKN.D0020) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(M_IKKN.D0030) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(M_IKKN.D0040) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(M_IKKN.D0050) & "'"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)

            M_IKKN_INS = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_IKKN_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Rewrites D0020–D0050 for the row whose D0010 matches. An update that matches no row raises
    ''' no error, so it still returns True.
    ''' </summary>
    Public Function M_IKKN_UPD() As Boolean
        M_IKKN_UPD = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_IKKN"
            strSQL = strSQL & "   SET D0020 = '" & MSTSQL_ESC(M_IKKN.D0020) & "'"
            strSQL = strSQL & ",      D0030 = '" & MSTSQL_ESC(M_IKKN.D0030) & "'"
            strSQL = strSQL & ",      D0040 = '" & MSTSQL_ESC(M_IKKN.D0040) & "'"
            strSQL = strSQL & ",      D0050 = '" & MSTSQL_ESC(M_IKKN.D0050) & "'"
            strSQL = strSQL & " WHERE D0010 = '" & MSTSQL_ESC(M_IKKN.D0010) & "'"
            MSTDB.Execute(strSQL)

            M_IKKN_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_IKKN_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Deletes by the D0010 currently held in M_IKKN, so that field must be set before the call.
    ''' </summary>
    Public Function M_IKKN_DEL() As Boolean
        M_IKKN_DEL = False
        Try
            Dim strSQL As String = ""
            strSQL = "DELETE FROM M_IKKN WHERE D0010 = '" & MSTSQL_ESC(M_IKKN.D0010) & "'"
            MSTDB.Execute(strSQL)

            M_IKKN_DEL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_IKKN_DEL", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup pattern as M_IKKN_GET: fills M_YAKU.D0010 and D0020, maps nulls to "", and
    ''' returns False, leaving M_YAKU unchanged, when no row matches.
    ''' </summary>
    Public Function M_YAKU_GET(ByVal strYAKU As String) As Boolean
        M_YAKU_GET = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = "SELECT * FROM M_YAKU WHERE D0010 = '" & MSTSQL_ESC(strYAKU) & "'"
            RS_M_YAKU = MSTDB.Execute(strSQL)
            With RS_M_YAKU
                If .EOF = False Then
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_YAKU.D0010 = ""
                    Else
                        M_YAKU.D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_YAKU.D0020 = ""
                    Else
                        M_YAKU.D0020 = .Fields("D0020").Value
                    End If
                    M_YAKU_GET = True
                End If
                .Close()
            End With
            RS_M_YAKU = Nothing
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_YAKU_GET", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Fills M_YAKU_TB in D0010 order and sets M_YAKU_CNT. An empty table gives a count of 0 while
    ''' any earlier array contents remain.
    ''' </summary>
    Public Function M_YAKU_GETALL() As Boolean
        M_YAKU_GETALL = False
        Try
            Dim strSQL As String
            Dim i As Integer
            strSQL = "SELECT * FROM M_YAKU ORDER BY D0010"
            RS_M_YAKU = MSTDB.Execute(strSQL)
            With RS_M_YAKU
                i = 0
                Do Until .EOF
                    ReDim Preserve M_YAKU_TB(i)
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_YAKU_TB(i).D0010 = ""
                    Else
                        M_YAKU_TB(i).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_YAKU_TB(i).D0020 = ""
                    Else
                        M_YAKU_TB(i).D0020 = .Fields("D0020").Value
                    End If
                    i = i + 1
                    .MoveNext()
                Loop
                M_YAKU_CNT = i
                .Close()
            End With
            RS_M_YAKU = Nothing
            M_YAKU_GETALL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_YAKU_GETALL", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Inserts the two M_YAKU columns as quoted text. A rejected row is reported through
    ''' ERROR_MESSAGE and returns False.
    ''' </summary>
    Public Function M_YAKU_INS() As Boolean
        M_YAKU_INS = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "INSERT INTO M_YAKU"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & MSTSQL_ESC(M_YAKU.D0010) & "'"
            strSQL = strSQL & ",'" & MSTSQL_ESC(M_YAKU.D0020) & "'"
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)

            M_YAKU_INS = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_YAKU_INS", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Changes only D0020, keyed by D0010. It returns True even when no row matches.
    ''' </summary>
    Public Function M_YAKU_UPD() As Boolean
        M_YAKU_UPD = False
        Try
            Dim strSQL As String
            strSQL = ""
            strSQL = strSQL & "UPDATE M_YAKU"
            strSQL = strSQL & "   SET D0020 = '" & MSTSQL_ESC(M_YAKU.D0020) & "'"
            strSQL = strSQL & " WHERE D0010 = '" & MSTSQL_ESC(M_YAKU.D0010) & "'"
            MSTDB.Execute(strSQL)

            M_YAKU_UPD = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_YAKU_UPD", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Removes the M_YAKU row whose D0010 matches the value currently held in M_YAKU.
    ''' </summary>
    Public Function M_YAKU_DEL() As Boolean
        M_YAKU_DEL = False
        Try
            Dim strSQL As String = ""
            strSQL = "DELETE FROM M_YAKU WHERE D0010 = '" & MSTSQL_ESC(M_YAKU.D0010) & "'"
            MSTDB.Execute(strSQL)

            M_YAKU_DEL = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_YAKU_DEL", ex.Message)
        End Try
    End Function

End Module
