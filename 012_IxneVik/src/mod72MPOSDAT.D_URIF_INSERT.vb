' Adds one sales record to the D_URIF table by copying the fields of the shared D_URIF record into
' a single INSERT statement and running it on MSTDB. Before building the statement, the function
' trims the store code, fills a blank D1070 and zeroes eight balance and adjustment fields, all on
' the shared record itself. It returns True once the statement runs. If anything throws, it logs
' the SQL and key fields, sets MSTDB_EX_MSG for the caller and returns False.
Imports System.Data.OleDb
Imports ADODB
Partial Module mod72MPOSDAT

    ''' --------------------------------------------------------------
    ''' <summary>
    ''' D_URIF INSERT
    ''' </summary>
    ''' <history>
    '''   2020/02/28
    ''' </history>
    Public Function D_URIF_INSERT() As Boolean

        ' Declared outside the Try so the Catch block can log whatever SQL text had been built
        ' when the error occurred.
        Dim SQL As String = ""

        ' Sets the default result; the Catch block never assigns a return value, so any exception
        ' makes the function return False.
        D_URIF_INSERT = False

        '店舗コード調整
        If D_URIF.D0050.Length > 4 Then D_URIF.D0050 = Mid(D_URIF.D0050, 1, 4)
        ' D1070 is appended without quotes, so a blank value would leave ", )" in the statement
        ' and break its syntax; "0" keeps it a valid literal.
        If D_URIF.D1070 = "" Then D_URIF.D1070 = "0"

        Try
            SQL = ""
            ' Columns are listed in the same order as the values below, and the two lists are
            ' matched only by position. Add or remove a column at the same place in both lists, or
            ' values will land in the wrong columns.
            SQL = SQL & "INSERT INTO D_URIF"
            SQL = SQL & "(D0010"
            SQL = SQL & ",D0020"
            SQL = SQL & ",D0025"
            SQL = SQL & ",D0030"
            SQL = SQL & ",D0040"
            SQL = SQL & ",D0050"
            SQL = SQL & ",D0060"
            SQL = SQL & ",D0070"
            SQL = SQL & ",D0080"
            SQL = SQL & ",D0085"
            SQL = SQL & ",D0090"
            SQL = SQL & ",D0095"
            SQL = SQL & ",D0100"
            SQL = SQL & ",D0110"
            SQL = SQL & ",D0120"
            SQL = SQL & ",D0130"
            SQL = SQL & ",D0140"
            SQL = SQL & ",D0150"
            SQL = SQL & ",D0160"
            SQL = SQL & ",D0200"
            SQL = SQL & ",D0210"
            SQL = SQL & ",D0220"
            SQL = SQL & ",D0225"
            SQL = SQL & ",D0230"
            SQL = SQL & ",D0240"
            SQL = SQL & ",D0300"
            SQL = SQL & ",D0310"
            SQL = SQL & ",D0320"
            SQL = SQL & ",D0330"
            SQL = SQL & ",D0340"
            SQL = SQL & ",D0350"
            SQL = SQL & ",D0360"
            SQL = SQL & ",D0365"
            SQL = SQL & ",D0366"
            SQL = SQL & ",D0367"
            SQL = SQL & ",D0368"
            SQL = SQL & ",D0369"
            SQL = SQL & ",D0370"
            SQL = SQL & ",D0375"
            SQL = SQL & ",D0380"
            SQL = SQL & ",D0385"
            SQL = SQL & ",D0386"
            SQL = SQL & ",D0387"
            SQL = SQL & ",D0388"
            SQL = SQL & ",D0389"
            SQL = SQL & ",D0390"
            SQL = SQL & ",D0395"
            ' These eight fields are forced to zero on the shared record before their values are
            ' appended. Whatever the caller set is discarded, and the record holds zeros after the
            ' call.
            D_URIF.D0366 = 0    ' 調整支払額
            D_URIF.D0367 = 0    ' 調整釣銭額
            D_URIF.D0368 = 0    ' 手数料
            D_URIF.D0369 = 0    ' 両替額
            D_URIF.D0386 = 0    ' 支払仮締残高
            D_URIF.D0387 = 0    ' 支払確定残高
            D_URIF.D0388 = 0    ' 入・釣仮締残高
            D_URIF.D0389 = 0    ' 入・釣確定残高
            SQL = SQL & ",D0400"
            SQL = SQL & ",D0410"
            SQL = SQL & ",D0412"
            SQL = SQL & ",D0414"
            SQL = SQL & ",D0416"
            SQL = SQL & ",D0418"
            SQL = SQL & ",D0420"
            SQL = SQL & ",D0430"
            SQL = SQL & ",D0440"
            SQL = SQL & ",D0500"
            SQL = SQL & ",D0510"
            SQL = SQL & ",D0520"
            SQL = SQL & ",D1010"
            SQL = SQL & ",D1020"
            SQL = SQL & ",D1030"
            SQL = SQL & ",D1040"
            SQL = SQL & ",D1050"
            SQL = SQL & ",D1060"
            SQL = SQL & ",D1070"
            SQL = SQL & ")"
            SQL = SQL & " VALUES "
            ' Text fields are wrapped in single quotes with each embedded quote doubled, so A'B
            ' becomes 'A''B'.
            SQL = SQL & "('" & Replace(D_URIF.D0010, "'", "''") & "'"
            ' Numeric fields are appended unquoted, so each one's string form must already be a
            ' valid SQL number.
            SQL = SQL & ", " & D_URIF.D0020
            SQL = SQL & ", " & D_URIF.D0025
            SQL = SQL & ", " & D_URIF.D0030
            SQL = SQL & ",'" & Replace(D_URIF.D0040, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0050, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0060, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0070, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0080, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0085, "'", "''") & "'"
            SQL = SQL & ", " & D_URIF.D0090
            SQL = SQL & ",'" & Replace(D_URIF.D0095, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0100, "'", "''") & "'"
            SQL = SQL & ", " & D_URIF.D0110
            SQL = SQL & ", " & D_URIF.D0120
            SQL = SQL & ", " & D_URIF.D0130
            SQL = SQL & ", " & D_URIF.D0140
            SQL = SQL & ", " & D_URIF.D0150
            SQL = SQL & ",'" & Replace(D_URIF.D0160, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D0200, "'", "''") & "'"
            SQL = SQL & ", " & D_URIF.D0210
            SQL = SQL & ", " & D_URIF.D0220
            SQL = SQL & ", " & D_URIF.D0225
            SQL = SQL & ", " & D_URIF.D0230
            SQL = SQL & ", " & D_URIF.D0240
            SQL = SQL & ", " & D_URIF.D0300
            SQL = SQL & ", " & D_URIF.D0310
            SQL = SQL & ", " & D_URIF.D0320
            SQL = SQL & ", " & D_URIF.D0330
            SQL = SQL & ", " & D_URIF.D0340
            SQL = SQL & ", " & D_URIF.D0350
            SQL = SQL & ", " & D_URIF.D0360
            SQL = SQL & ", " & D_URIF.D0365
            SQL = SQL & ", " & D_URIF.D0366 ' 調整支払額
            SQL = SQL & ", " & D_URIF.D0367 ' 調整釣銭額
            SQL = SQL & ", " & D_URIF.D0368 ' 手数料
            SQL = SQL & ", " & D_URIF.D0369 ' 両替額
            SQL = SQL & ", " & D_URIF.D0370
            SQL = SQL & ", " & D_URIF.D0375
            SQL = SQL & ", " & D_URIF.D0380
            SQL = SQL & ", " & D_URIF.D0385
            SQL = SQL & ", " & D_URIF.D0386 ' 支払仮締残高
            SQL = SQL & ", " & D_URIF.D0387 ' 支払確定残高
            SQL = SQL & ", " & D_URIF.D0388 ' 入・釣仮締残高
            SQL = SQL & ", " & D_URIF.D0389 ' 入・釣確定残高
            SQL = SQL & ", " & D_URIF.D0390
            SQL = SQL & ", " & D_URIF.D0395
            SQL = SQL & ", " & D_URIF.D0400
            SQL = SQL & ", " & D_URIF.D0410
            SQL = SQL & ", " & D_URIF.D0412
            SQL = SQL & ", " & D_URIF.D0414
            SQL = SQL & ", " & D_URIF.D0416
            SQL = SQL & ", " & D_URIF.D0418
            ' D0420 is quoted but not passed through Replace, unlike the other text fields.
            SQL = SQL & ",'" & D_URIF.D0420 & "'"
            SQL = SQL & ", " & D_URIF.D0430
            SQL = SQL & ", " & D_URIF.D0440
            SQL = SQL & ",'" & Replace(D_URIF.D0500, "'", "''") & "'"
            SQL = SQL & ", " & D_URIF.D0510
            SQL = SQL & ", " & D_URIF.D0520
            SQL = SQL & ", " & D_URIF.D1010
            SQL = SQL & ", " & D_URIF.D1020
            SQL = SQL & ",'" & Replace(D_URIF.D1030, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D1040, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D1050, "'", "''") & "'"
            SQL = SQL & ",'" & Replace(D_URIF.D1060, "'", "''") & "'"
            SQL = SQL & ", " & D_URIF.D1070
            ' The closing parenthesis ends the VALUES list, which must hold exactly as many
            ' entries as the column list.
            SQL = SQL & ")"

            ' An error raised here or while building the string is handled by the Catch below, and
            ' the True return is skipped.
            MSTDB.Execute(SQL)

            Return True

        Catch ex As Exception
            ' Writes the full statement first, so a failed insert can be reproduced from the
            ' trace.
            TraceOut(SQL, 0)
            ' Logs D0010, D0020 and D0030 to identify which record failed.
            TraceOut("D_URIF.D0010=" & D_URIF.D0010 & " D_URIF.D0020=" & D_URIF.D0020 & " D_URIF.D0030=" & D_URIF.D0030, 0)
            ERROR_MESSAGE("", "D_URIF_INSERT", ex.Message)
            ' Stores the error text with a fixed prefix in the module-level MSTDB_EX_MSG, where
            ' the caller can read it after a False return.
            MSTDB_EX_MSG = "[売上メインデータ(D_URIF)更新]" & ex.Message
        End Try

    End Function

End Module
