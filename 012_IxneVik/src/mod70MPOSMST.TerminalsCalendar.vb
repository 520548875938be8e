' Reads and writes three tables through ADODB connections: the terminal table M_TERM, the work
' table W_IOSU and the calendar table M_CLEN. Each routine builds a SQL string by concatenation,
' doubling single quotes in text values, and runs it on MSTDB, or on SVRDB where a DBKBN argument
' equals "SVR". Reads copy rows into module-level records (M_TERM, M_CLEN) or into the M_CLEN_TB
' array with M_CLEN_CNT. The insert and update routines take their values from those same records,
' so callers fill the record first. Functions return True on success; on an exception they call
' ERROR_MESSAGE and the result stays False.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod70MPOSMST

    '----------------------------------------------------------------------<<
    ' 機能     : M_TERM - 全項目取得
    '----------------------------------------------------------------------<<
    Public Function M_TERM_GET(strKUBUN As String, strCODE As String, Optional DBKBN As String = "") As Boolean

        Dim SQLSTR As String

        SQLSTR = ""
        ' The result starts False, so both a missing row and a caught exception report failure.
        M_TERM_GET = False

        Try

            ' strKUBUN chooses the key column. "REGINO" matches the numeric D0010 and "MACADR"
            ' matches the text D0020. Any other value leaves SQLSTR empty.
            Select Case strKUBUN
                Case "REGINO"
                    ' strCODE goes in without quotes, so it must already be a numeric literal: "5"
                    ' gives "WHERE D0010 =  5".
                    SQLSTR = "SELECT * FROM M_TERM WHERE D0010 =  " & strCODE

                Case "MACADR"
                    ' Doubling single quotes keeps a quote inside the value from ending the
                    ' literal: A'B is sent as 'A''B'.
                    SQLSTR = "SELECT * FROM M_TERM WHERE D0020 = '" & Replace(strCODE, "'", "''") & "'"

            End Select

            ' Only the exact text "SVR" selects SVRDB. Any other value, including the empty
            ' default, uses MSTDB.
            If DBKBN = "SVR" Then
                ' The recordset is held in the module-level RS_M_TERM, which other code in the
                ' module can also reach.
                RS_M_TERM = SVRDB.Execute(SQLSTR)
            Else
                RS_M_TERM = MSTDB.Execute(SQLSTR)
            End If

            With RS_M_TERM
                ' Only the first matching row is read. If nothing matches, M_TERM keeps whatever
                ' values it held before and the function returns False.
                If Not .EOF Then

                    ' Each Null column becomes 0 or "", so M_TERM never holds DBNull after a
                    ' successful read.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_TERM.D0010 = 0                                                           'REGINO
                    Else
                        M_TERM.D0010 = .Fields("D0010").Value                                      'REGINO
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_TERM.D0020 = ""                                                          'MACADR
                    Else
                        M_TERM.D0020 = .Fields("D0020").Value                                      'MACADR
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_TERM.D0030 = ""                                                          'TERMCD
                    Else
                        M_TERM.D0030 = .Fields("D0030").Value                                      'TERMCD
                    End If

                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_TERM.D0040 = ""                                                          'SOFTNO
                    Else
                        M_TERM.D0040 = .Fields("D0040").Value                                      'SOFTNO
                    End If

                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_TERM.D0050 = ""                                              'GYOSYU
                    Else
                        M_TERM.D0050 = .Fields("D0050").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_TERM.D0060 = ""                                              'TENPO
                    Else
                        M_TERM.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_TERM.D0070 = ""                                            'SCLTYPE
                    Else
                        M_TERM.D0070 = .Fields("D0070").Value
                    End If

                    M_TERM_GET = True

                End If
                ' The recordset is closed whether or not a row was found.
                .Close()
            End With

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TERM_GET", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    ' 機能     : M_TERM - 新規追加
    '----------------------------------------------------------------------<<
    Public Function M_TERM_INS(Optional DBKBN As String = "") As Boolean

        Dim SQLSTR As String

        M_TERM_INS = False

        Try

            SQLSTR = ""
            ' The column list order must match the VALUES order built below, since values are
            ' matched to columns by position.
            SQLSTR = SQLSTR & "INSERT INTO M_TERM"
            SQLSTR = SQLSTR & "(D0010"
            SQLSTR = SQLSTR & ",D0020"
            SQLSTR = SQLSTR & ",D0030"
            SQLSTR = SQLSTR & ",D0040"
            SQLSTR = SQLSTR & ",D0050"
            SQLSTR = SQLSTR & ",D0060"
            SQLSTR = SQLSTR & ",D0070"
            SQLSTR = SQLSTR & ")"
            SQLSTR = SQLSTR & " VALUES "
            ' D0010 is written as a bare number. The remaining columns are quoted text with quotes
            ' doubled.
            SQLSTR = SQLSTR & "( " & CStr(M_TERM.D0010)                 'REGINO,
            SQLSTR = SQLSTR & ",'" & Replace(M_TERM.D0020, "'", "''") & "'"           'MACADR,
            SQLSTR = SQLSTR & ",'" & Replace(M_TERM.D0030, "'", "''") & "'"           'TERMCD,
            SQLSTR = SQLSTR & ",'" & Replace(M_TERM.D0040, "'", "''") & "'"           'SOFTNO,
            SQLSTR = SQLSTR & ",'" & Replace(M_TERM.D0050, "'", "''") & "'"           'GYOSYU,
            SQLSTR = SQLSTR & ",'" & Replace(M_TERM.D0060, "'", "''") & "'"           'TENPO,
            SQLSTR = SQLSTR & ",'" & Replace(M_TERM.D0070, "'", "''") & "'"          'SCLTYPE
            SQLSTR = SQLSTR & ")"

            ' Uses the same DBKBN rule as M_TERM_GET to choose the connection.
            If DBKBN = "SVR" Then
                SVRDB.Execute(SQLSTR)
            Else
                MSTDB.Execute(SQLSTR)
            End If

            ' True only means Execute raised no exception. The number of affected rows is not
            ' checked.
            M_TERM_INS = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TERM_INS", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    ' 機能     : M_TERM - 項目修正
    '----------------------------------------------------------------------<<
    Public Function M_TERM_UPD(strKUBUN As String, strCODE As String, Optional DBKBN As String = "") As Boolean

        Dim SQLSTR As String

        M_TERM_UPD = False

        Try

            SQLSTR = ""
            ' The key column is left out of each SET list. Keyed by REGINO, every column except
            ' D0010 is rewritten. Keyed by MACADR, D0010 and the others are rewritten but D0020 is
            ' kept, which lets a MAC address's register number change.
            Select Case strKUBUN
                Case "REGINO"
                    SQLSTR = SQLSTR & "UPDATE M_TERM"
                    SQLSTR = SQLSTR & "   SET D0020 = '" & Replace(M_TERM.D0020, "'", "''") & "'"       'MACADR
                    SQLSTR = SQLSTR & "     , D0030 = '" & Replace(M_TERM.D0030, "'", "''") & "'"       'TERMCD
                    SQLSTR = SQLSTR & "     , D0040 = '" & Replace(M_TERM.D0040, "'", "''") & "'"       'SOFTNO
                    SQLSTR = SQLSTR & "     , D0050 = '" & Replace(M_TERM.D0050, "'", "''") & "'"       'GYOSYU
                    SQLSTR = SQLSTR & "     , D0060 = '" & Replace(M_TERM.D0060, "'", "''") & "'"       'TENPO
                    SQLSTR = SQLSTR & "     , D0070 = '" & Replace(M_TERM.D0070, "'", "''") & "'"      'SCLTYPE
                    ' As in M_TERM_GET, strCODE must be a numeric literal because it is not
                    ' quoted.
                    SQLSTR = SQLSTR & " WHERE D0010 =  " & strCODE
                Case "MACADR"
                    SQLSTR = SQLSTR & "UPDATE M_TERM"
                    SQLSTR = SQLSTR & "   SET D0010 =  " & CStr(M_TERM.D0010)
                    SQLSTR = SQLSTR & "     , D0030 = '" & Replace(M_TERM.D0030, "'", "''") & "'"       'TERMCD
                    SQLSTR = SQLSTR & "     , D0040 = '" & Replace(M_TERM.D0040, "'", "''") & "'"       'SOFTNO
                    SQLSTR = SQLSTR & "     , D0050 = '" & Replace(M_TERM.D0050, "'", "''") & "'"       'GYOSYU
                    SQLSTR = SQLSTR & "     , D0060 = '" & Replace(M_TERM.D0060, "'", "''") & "'"       'TENPO
                    SQLSTR = SQLSTR & "     , D0070 = '" & Replace(M_TERM.D0070, "'", "''") & "'"      'SCLTYPE
                    ' The MAC address key is quoted and escaped, so any text value is allowed.
                    SQLSTR = SQLSTR & " WHERE D0020 = '" & Replace(strCODE, "'", "''") & "'"
            End Select

            If DBKBN = "SVR" Then
                SVRDB.Execute(SQLSTR)
            Else
                MSTDB.Execute(SQLSTR)
            End If

            ' An update that matches no row still returns True.
            M_TERM_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TERM_UPD", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    ' 機能     : M_TERM - 全体削除
    '----------------------------------------------------------------------<<
    Public Function M_TERM_DEL(Optional DBKBN As String = "") As Boolean

        Dim SQLSTR As String

        M_TERM_DEL = False

        Try

            ' There is no WHERE clause, so every row in the chosen database's M_TERM is removed.
            ' TraceOut records the statement before it runs.
            SQLSTR = "DELETE FROM M_TERM"
            Call TraceOut(SQLSTR, 0)

            If DBKBN = "SVR" Then
                SVRDB.Execute(SQLSTR)
            Else
                MSTDB.Execute(SQLSTR)
            End If

            M_TERM_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_TERM_DEL", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    '機能   : W_IOSU - 新規追加
    '----------------------------------------------------------------------<<
    Public Sub W_IOSU_INS(strDATE As String, strKUBUN As String, intSURYO As Integer)

        ' This is a Sub with no result and it always uses MSTDB. The caller learns of a failure
        ' only through ERROR_MESSAGE.
        Dim SQLSTR As String

        Try

            SQLSTR = ""
            SQLSTR = SQLSTR & "INSERT INTO W_IOSU"
            SQLSTR = SQLSTR & "(D0010"
            SQLSTR = SQLSTR & ",D0020"
            SQLSTR = SQLSTR & ",D0030"
            SQLSTR = SQLSTR & ")"
            SQLSTR = SQLSTR & " VALUES "
            SQLSTR = SQLSTR & "('" & Replace(strDATE, "'", "''") & "'"         'DATE,
            SQLSTR = SQLSTR & ",'" & Replace(strKUBUN, "'", "''") & "'"          'KUBUN,
            ' The quantity is written as a bare number. A value of -3 becomes ", -3".
            SQLSTR = SQLSTR & ", " & CStr(intSURYO)      'SURYO,
            SQLSTR = SQLSTR & ")"

            MSTDB.Execute(SQLSTR)

        Catch ex As Exception
            Call ERROR_MESSAGE("", "W_IOSU_INS", ex.Message)
        End Try

    End Sub

    '----------------------------------------------------------------------<<
    ' 機能     : M_CLEN - 全項目取得
    '----------------------------------------------------------------------<<
    Public Function M_CLEN_GETALL(YM As String) As Boolean

        M_CLEN_GETALL = False

        Try

            Dim intCLEN_CNT As Integer
            Dim SQLSTR As String

            ' SQL Server uses SUBSTRING and any other database type uses MID. Both compare the
            ' first seven characters of D0010 with YM, so YM must be seven characters in the same
            ' format as the start of D0010.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                SQLSTR = "SELECT * FROM M_CLEN WHERE SUBSTRING(D0010,1,7) = '" & Replace(YM, "'", "''") & "'"
            Else
                SQLSTR = "SELECT * FROM M_CLEN WHERE MID(D0010,1,7) = '" & Replace(YM, "'", "''") & "'"
            End If

            RS_M_CLEN = MSTDB.Execute(SQLSTR)

            With RS_M_CLEN
                ' The counter gives each row's index and, at the end, the row count.
                intCLEN_CNT = 0
                Do Until .EOF

                    ' ReDim Preserve grows the array by one element per row and keeps earlier
                    ' rows, so after n rows M_CLEN_TB holds indices 0 to n-1.
                    ReDim Preserve M_CLEN_TB(intCLEN_CNT)

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_CLEN_TB(intCLEN_CNT).D0010 = ""                          'CLENDATE,
                    Else
                        M_CLEN_TB(intCLEN_CNT).D0010 = .Fields("D0010").Value      'CLENDATE,
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_CLEN_TB(intCLEN_CNT).D0020 = ""                          'CLENKBN
                    Else
                        M_CLEN_TB(intCLEN_CNT).D0020 = .Fields("D0020").Value      'CLENKBN
                    End If

                    intCLEN_CNT = intCLEN_CNT + 1
                    .MoveNext()
                Loop

                ' With no rows, M_CLEN_CNT becomes 0 but M_CLEN_TB is not resized and still holds
                ' any earlier contents. Loops over the table should be bounded by M_CLEN_CNT, not
                ' by the array length.
                M_CLEN_CNT = intCLEN_CNT

                .Close()

            End With

            ' The module-level recordset reference is released after the read.
            RS_M_CLEN = Nothing

            ' This returns True even when the month has no rows, unlike M_CLEN_GET, which needs a
            ' row to succeed.
            M_CLEN_GETALL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_CLEN_GETALL", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    ' 機能     : M_CLEN - 全項目取得
    '----------------------------------------------------------------------<<
    Public Function M_CLEN_GET(strDATE As String) As Boolean

        Dim SQLSTR As String

        M_CLEN_GET = False

        Try

            ' This matches the whole D0010 value exactly, unlike the seven-character prefix used
            ' by M_CLEN_GETALL.
            SQLSTR = "SELECT * FROM M_CLEN WHERE D0010 = '" & Replace(strDATE, "'", "''") & "'"

            RS_M_CLEN = MSTDB.Execute(SQLSTR)

            With RS_M_CLEN
                ' True is returned only when a row exists. Otherwise M_CLEN keeps its previous
                ' values.
                If Not .EOF Then

                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_CLEN.D0010 = ""                                          'CLENDATE,
                    Else
                        M_CLEN.D0010 = .Fields("D0010").Value                      'CLENDATE,
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_CLEN.D0020 = ""                                          'CLENKBN
                    Else
                        M_CLEN.D0020 = .Fields("D0020").Value                      'CLENKBN
                    End If

                    ' Null columns have already become "", so callers can read M_CLEN without
                    ' checking for DBNull.
                    M_CLEN_GET = True

                End If
                .Close()
            End With

            RS_M_CLEN = Nothing

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_CLEN_GET", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    ' 機能     : M_CLEN - 新規追加
    '----------------------------------------------------------------------<<
    Public Function M_CLEN_INS() As Boolean

        Dim SQLSTR As String

        M_CLEN_INS = False

        Try

            SQLSTR = ""
            SQLSTR = SQLSTR & "INSERT INTO M_CLEN"
            SQLSTR = SQLSTR & "(D0010"
            SQLSTR = SQLSTR & ",D0020"
            SQLSTR = SQLSTR & ")"
            SQLSTR = SQLSTR & " VALUES "
            ' Both calendar columns are written as quoted text taken from the M_CLEN record.
            SQLSTR = SQLSTR & "('" & Replace(M_CLEN.D0010, "'", "''") & "'"         'CLENDATE,
            SQLSTR = SQLSTR & ",'" & Replace(M_CLEN.D0020, "'", "''") & "'"         'CLENKBN
            SQLSTR = SQLSTR & ")"

            MSTDB.Execute(SQLSTR)

            M_CLEN_INS = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_CLEN_INS", ex.Message)
        End Try

    End Function

    '----------------------------------------------------------------------<<
    ' 機能     : M_CLEN - 項目修正
    '----------------------------------------------------------------------<<
    Public Function M_CLEN_UPD() As Boolean

        Dim SQLSTR As String

        M_CLEN_UPD = False

        Try

            SQLSTR = ""
            SQLSTR = SQLSTR & "UPDATE M_CLEN"
            ' Only D0020 changes. D0010 is the row key, and an update with no matching date
            ' changes nothing but still returns True.
            SQLSTR = SQLSTR & "   SET D0020 = '" & Replace(M_CLEN.D0020, "'", "''") & "'"      'CLENKBN
            SQLSTR = SQLSTR & " WHERE D0010 = '" & Replace(M_CLEN.D0010, "'", "''") & "'"       'CLENDATE
            MSTDB.Execute(SQLSTR)

            M_CLEN_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "M_CLEN_UPD", ex.Message)
        End Try

    End Function

End Module
