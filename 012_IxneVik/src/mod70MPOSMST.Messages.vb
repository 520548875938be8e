' Reads, inserts, updates and deletes rows of the M_CMSG message master, and reads the M_SSET
' settings master, through the ADODB connection MSTDB. Each method works through the shared
' module-level records M_CMSG and M_SSET rather than through parameters. The GET functions fill a
' record from the database, while INS, UPD and DEL send whatever the record currently holds, so
' that record must be filled before those are called. SQL is built by string concatenation: text
' values are wrapped in single quotes with any embedded single quotes doubled, and numeric values
' are appended bare. Each function returns False on failure, reports the exception through
' ERROR_MESSAGE and does not rethrow.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod70MPOSMST
    '        MSG - 状態メッセージマスタ   (M_CMSG)
    '===============================================================================
    Function M_CMSG_GET(ByVal strRKUBN As String, ByVal strRCODE As Integer) As Boolean

        ' The result starts False, so a missing row and an exception both end as failure; only the
        ' found-row branch sets it True.
        M_CMSG_GET = False
        Try
            Dim SqlStmt As String = ""

            SqlStmt = SqlStmt & "SELECT * FROM M_CMSG"
            ' Doubling single quotes keeps the key inside the SQL literal: a key of AB'C becomes
            ' 'AB''C'. The integer code on the next line is concatenated without quotes.
            SqlStmt = SqlStmt & " WHERE D0010 = '" & Replace(strRKUBN, "'", "''") & "'"
            SqlStmt = SqlStmt & "   AND D0020 =  " & strRCODE
            SqlStmt = SqlStmt & " ORDER BY D0010, D0020"
            ' The recordset is held in the module-level RS_M_CMSG, which is closed and released
            ' further down.
            RS_M_CMSG = MSTDB.Execute(SqlStmt)

            With RS_M_CMSG
                ' Only the current row is copied. When EOF is True, the M_CMSG record keeps
                ' whatever it held before, so callers must check the return value rather than the
                ' record's contents.
                If .EOF = False Then

                    ' Each null column is replaced by an empty string, or by 0 for the numeric
                    ' D0020 and D0052, so the record never holds DBNull. Option Strict Off lets
                    ' the Object field values be assigned to the typed members directly.
                    If IsDBNull(.Fields("D0010").Value) Then M_CMSG.D0010 = "" Else M_CMSG.D0010 = .Fields("D0010").Value              ' 0000    4 AN   状態キー
                    If IsDBNull(.Fields("D0020").Value) Then M_CMSG.D0020 = 0 Else M_CMSG.D0020 = .Fields("D0020").Value              ' 0000    2      状態コード
                    If IsDBNull(.Fields("D0030").Value) Then M_CMSG.D0030 = "" Else M_CMSG.D0030 = .Fields("D0030").Value              ' 1234567890 16 AN
                    If IsDBNull(.Fields("D0031").Value) Then M_CMSG.D0031 = "" Else M_CMSG.D0031 = .Fields("D0031").Value              ' 状態内容３０（上段）
                    If IsDBNull(.Fields("D0032").Value) Then M_CMSG.D0032 = "" Else M_CMSG.D0032 = .Fields("D0032").Value              ' 状態内容３０（下段）
                    If IsDBNull(.Fields("D0033").Value) Then M_CMSG.D0033 = "" Else M_CMSG.D0033 = .Fields("D0033").Value              ' 状態内容３３
                    If IsDBNull(.Fields("D0040").Value) Then M_CMSG.D0040 = "" Else M_CMSG.D0040 = .Fields("D0040").Value              ' 1234567890 16 AN   状態内容
                    If IsDBNull(.Fields("D0041").Value) Then M_CMSG.D0041 = "" Else M_CMSG.D0041 = .Fields("D0041").Value              ' 状態内容４０（上段）
                    If IsDBNull(.Fields("D0042").Value) Then M_CMSG.D0042 = "" Else M_CMSG.D0042 = .Fields("D0042").Value              ' 状態内容４０（下段）
                    If IsDBNull(.Fields("D0043").Value) Then M_CMSG.D0043 = "" Else M_CMSG.D0043 = .Fields("D0043").Value              ' 状態内容４３
                    If IsDBNull(.Fields("D0050").Value) Then M_CMSG.D0050 = "" Else M_CMSG.D0050 = .Fields("D0050").Value              ' タイトル
                    If IsDBNull(.Fields("D0051").Value) Then M_CMSG.D0051 = "" Else M_CMSG.D0051 = .Fields("D0051").Value              ' 単票・連続
                    If IsDBNull(.Fields("D0052").Value) Then M_CMSG.D0052 = 0 Else M_CMSG.D0052 = .Fields("D0052").Value              ' 表示時間（秒）
                    If IsDBNull(.Fields("D0060").Value) Then M_CMSG.D0060 = "" Else M_CMSG.D0060 = .Fields("D0060").Value              ' 1234567890 16 AN   状態内容
                    If IsDBNull(.Fields("D0061").Value) Then M_CMSG.D0061 = "" Else M_CMSG.D0061 = .Fields("D0061").Value              ' 改行文字 CCCCCCCCCC -> CCC¥CCCCCCC  (「¥」で改ページ)
                    If IsDBNull(.Fields("D0070").Value) Then M_CMSG.D0070 = "" Else M_CMSG.D0070 = .Fields("D0070").Value              ' 外部要求番号
                    If IsDBNull(.Fields("D0080").Value) Then M_CMSG.D0080 = "" Else M_CMSG.D0080 = .Fields("D0080").Value              ' サービス区分 " " -> "1"
                    If IsDBNull(.Fields("D0090").Value) Then M_CMSG.D0090 = "" Else M_CMSG.D0090 = .Fields("D0090").Value              ' 顧客コード

                    M_CMSG_GET = True
                End If

                ' Close is reached only when no exception occurs. On an exception, control jumps
                ' to the Catch and the recordset is neither closed here nor set to Nothing.
                .Close()
            End With
            RS_M_CMSG = Nothing

        Catch oExcept As Exception
            ' The error is reported and swallowed, so the caller sees only the False result.
            ERROR_MESSAGE("", "M_CMSG_GET", oExcept.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row built entirely from the current M_CMSG record, so every field, including the
    ''' key D0010 and D0020, must be set beforehand. The column list below must stay in the same
    ''' order as the VALUES entries.
    ''' </summary>
    Function M_CMSG_INS() As Boolean

        M_CMSG_INS = False
        Try
            Dim SqlStmt As String = ""

            SqlStmt = SqlStmt & "INSERT INTO M_CMSG"
            SqlStmt = SqlStmt & "(D0010"
            SqlStmt = SqlStmt & ",D0020"
            SqlStmt = SqlStmt & ",D0030"
            SqlStmt = SqlStmt & ",D0031"
            SqlStmt = SqlStmt & ",D0032"
            SqlStmt = SqlStmt & ",D0033"
            SqlStmt = SqlStmt & ",D0040"
            SqlStmt = SqlStmt & ",D0041"
            SqlStmt = SqlStmt & ",D0042"
            SqlStmt = SqlStmt & ",D0043"
            SqlStmt = SqlStmt & ",D0050"
            SqlStmt = SqlStmt & ",D0051"
            SqlStmt = SqlStmt & ",D0052"
            SqlStmt = SqlStmt & ",D0060"
            SqlStmt = SqlStmt & ",D0061"
            SqlStmt = SqlStmt & ",D0070"
            SqlStmt = SqlStmt & ",D0080"
            SqlStmt = SqlStmt & ",D0090"
            SqlStmt = SqlStmt & ")"
            SqlStmt = SqlStmt & " VALUES "
            SqlStmt = SqlStmt & "('" & Replace(M_CMSG.D0010, "'", "''") & "'"
            ' D0020 and D0052 are numeric and are appended bare; every other value is quoted with
            ' its single quotes doubled.
            SqlStmt = SqlStmt & ", " & M_CMSG.D0020
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0030, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0031, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0032, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0033, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0040, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0041, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0042, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0043, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0050, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0051, "'", "''") & "'"
            SqlStmt = SqlStmt & ", " & M_CMSG.D0052
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0060, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0061, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0070, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0080, "'", "''") & "'"
            SqlStmt = SqlStmt & ",'" & Replace(M_CMSG.D0090, "'", "''") & "'"
            SqlStmt = SqlStmt & ")"
            MSTDB.Execute(SqlStmt)
            ' True means only that Execute did not raise. A duplicate key or any other database
            ' rejection surfaces as an exception and takes the Catch path instead.
            M_CMSG_INS = True
        Catch oExcept As Exception
            ERROR_MESSAGE("", "M_CMSG_INS", oExcept.Message)
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every non-key column of the row whose D0010 and D0020 match the M_CMSG record, so
    ''' fields left unset in the record are written too. Loading the row with M_CMSG_GET before
    ''' changing fields keeps the other columns intact.
    ''' </summary>
    Function M_CMSG_UPD() As Boolean

        M_CMSG_UPD = False
        Try
            Dim SqlStmt As String = ""

            SqlStmt = SqlStmt & "UPDATE M_CMSG"
            SqlStmt = SqlStmt & "   SET D0030 = '" & Replace(M_CMSG.D0030, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0031 = '" & Replace(M_CMSG.D0031, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0032 = '" & Replace(M_CMSG.D0032, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0033 = '" & Replace(M_CMSG.D0033, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0040 = '" & Replace(M_CMSG.D0040, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0041 = '" & Replace(M_CMSG.D0041, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0042 = '" & Replace(M_CMSG.D0042, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0043 = '" & Replace(M_CMSG.D0043, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0050 = '" & Replace(M_CMSG.D0050, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0051 = '" & Replace(M_CMSG.D0051, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0052 =  " & M_CMSG.D0052
            SqlStmt = SqlStmt & "     , D0060 = '" & Replace(M_CMSG.D0060, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0061 = '" & Replace(M_CMSG.D0061, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0070 = '" & Replace(M_CMSG.D0070, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0080 = '" & Replace(M_CMSG.D0080, "'", "''") & "'"
            SqlStmt = SqlStmt & "     , D0090 = '" & Replace(M_CMSG.D0090, "'", "''") & "'"
            ' The key columns appear only in the WHERE clause, so this update cannot change a
            ' row's key. Changing a key takes M_CMSG_DEL followed by M_CMSG_INS.
            SqlStmt = SqlStmt & " WHERE D0010 = '" & Replace(M_CMSG.D0010, "'", "''") & "'"
            SqlStmt = SqlStmt & "   AND D0020 =  " & M_CMSG.D0020
            MSTDB.Execute(SqlStmt)
            ' The affected-row count is not checked, so a key with no matching row still returns
            ' True.
            M_CMSG_UPD = True

        Catch oExcept As Exception
            ERROR_MESSAGE("", "M_CMSG_UPD", oExcept.Message)
        End Try
    End Function

    Function M_CMSG_DEL() As Boolean

        M_CMSG_DEL = False
        Try
            ' Deletes by the key held in M_CMSG, quoting D0010 with doubled single quotes and
            ' appending D0020 as a number. A key that matches nothing still completes without
            ' error and returns True.
            Dim SqlStmt As String = "DELETE FROM M_CMSG WHERE D0010 = '" & Replace(M_CMSG.D0010, "'", "''") & "' AND D0020 = " & M_CMSG.D0020
            ' The statement is passed to TraceOut before it runs, so the trace call happens even
            ' when Execute then fails.
            TraceOut(SqlStmt, 0)
            MSTDB.Execute(SqlStmt)
            M_CMSG_DEL = True
        Catch oExcept As Exception
            ERROR_MESSAGE("", "M_CMSG_DEL", oExcept.Message)
        End Try
    End Function

    '        SSET - 共通設定マスタ（M_SSET)
    '===============================================================================
    Function M_SSET_GET(ByVal intSSET As Integer) As Boolean

        ' Reads the M_SSET row whose numeric key D0010 equals intSSET into the shared M_SSET
        ' record, returning True only when such a row exists.
        M_SSET_GET = False
        Try
            Dim SqlStmt As String = ""

            ' The integer key is appended unquoted, so D0010 is compared as a number. There is no
            ' ORDER BY, so if several rows matched, the first one the database returned would be
            ' read.
            SqlStmt = "SELECT * FROM M_SSET WHERE D0010 = " & intSSET
            RS_M_SSET = MSTDB.Execute(SqlStmt)

            With RS_M_SSET
                If .EOF = False Then

                    ' Null defaults differ by column. Text columns become empty strings and D0010
                    ' becomes 0. D0070, D0080, D0110, D0120, D0140 and D0150 become "0", while
                    ' D0130 becomes "1", so a null in D0130 reads the same as a stored 1.
                    If IsDBNull(.Fields("D0010").Value) Then M_SSET.D0010 = 0 Else M_SSET.D0010 = .Fields("D0010").Value                ' 0000  4 AN SSETキー （１４）
                    If IsDBNull(.Fields("D0020").Value) Then M_SSET.D0020 = "" Else M_SSET.D0020 = .Fields("D0020").Value                ' 1234567890 16 AN   カード番号利用Ｓ
                    If IsDBNull(.Fields("D0030").Value) Then M_SSET.D0030 = "" Else M_SSET.D0030 = .Fields("D0030").Value                ' 1234567890 16 AN   全画面共通表示
                    If IsDBNull(.Fields("D0040").Value) Then M_SSET.D0040 = "" Else M_SSET.D0040 = .Fields("D0040").Value                ' 1234567890 16 AN   スキャン機能利用Ｓ
                    If IsDBNull(.Fields("D0050").Value) Then M_SSET.D0050 = "" Else M_SSET.D0050 = .Fields("D0050").Value                ' 1234567890 16 AN   ジャーナル設定
                    If IsDBNull(.Fields("D0060").Value) Then M_SSET.D0060 = "" Else M_SSET.D0060 = .Fields("D0060").Value                ' 1234567890 16 AN   ジャーナル採番開始
                    If IsDBNull(.Fields("D0070").Value) Then M_SSET.D0070 = "0" Else M_SSET.D0070 = .Fields("D0070").Value               ' 1234567890 　2 　9    夜間保守ボタン利用
                    If IsDBNull(.Fields("D0080").Value) Then M_SSET.D0080 = "0" Else M_SSET.D0080 = .Fields("D0080").Value               ' 1234567890 　2 　9    処理中止ボタン利用
                    If IsDBNull(.Fields("D0090").Value) Then M_SSET.D0090 = "" Else M_SSET.D0090 = .Fields("D0090").Value                ' 1234567890 16 AN   パスワード有効期限
                    If IsDBNull(.Fields("D0100").Value) Then M_SSET.D0100 = "" Else M_SSET.D0100 = .Fields("D0100").Value                ' 1234567890 16 AN   手動操作仕様
                    If IsDBNull(.Fields("D0110").Value) Then M_SSET.D0110 = "0" Else M_SSET.D0110 = .Fields("D0110").Value               ' 9999999999  4      ペーパー不足警告枚数
                    If IsDBNull(.Fields("D0120").Value) Then M_SSET.D0120 = "0" Else M_SSET.D0120 = .Fields("D0120").Value               ' 9999999999  4      画面コントラスト
                    If IsDBNull(.Fields("D0130").Value) Then M_SSET.D0130 = "1" Else M_SSET.D0130 = .Fields("D0130").Value               ' 9999999999  4      アニメーション進捗グラフ
                    If IsDBNull(.Fields("D0140").Value) Then M_SSET.D0140 = "0" Else M_SSET.D0140 = .Fields("D0140").Value               ' 9999999999  4      主装置調整機能利用Ｓ
                    If IsDBNull(.Fields("D0150").Value) Then M_SSET.D0150 = "0" Else M_SSET.D0150 = .Fields("D0150").Value               ' 9999999999  4      端末種別
                    M_SSET_GET = True
                End If

                ' As in M_CMSG_GET, the recordset is closed and released only on the path without
                ' an exception.
                .Close()
            End With
            RS_M_SSET = Nothing
        Catch oExcept As Exception
            ' Failure is reported and not rethrown. The function then returns False, and M_SSET
            ' keeps its earlier contents plus any fields already copied before the error.
            ERROR_MESSAGE("", "M_SSET_GET", oExcept.Message)
        End Try
    End Function

End Module
