' Inserts, reads and deletes rows in the D_ZMEI, W_ZMEI, D_VCAT and D_TIDO tables through the
' shared connection MSTDB, using the module-level records in mod76DBデータ定義 as both input and
' output. Callers fill the fields of D_ZMEI, D_VCAT or D_TIDO before a call, and each routine
' builds its SQL by string concatenation from those fields. Text fields are wrapped in single
' quotes with embedded quotes doubled, while numeric fields are inserted bare. D_VCAT_GET
' overwrites the D_VCAT record from the row found by its keys, and D_TIDO_GETALL fills the
' D_TIDO_TB array and D_TIDO_CNT. Each routine returns True on success, or False after passing the
' error to ERROR_MESSAGE.
Option Strict Off
Option Explicit On
Partial Module mod72MPOSDAT

    '========================================================================================
    '　関数名　：D_ZMEI_INS()
    '　内容　　：D_ZMEIテーブルに１行追加する
    '========================================================================================
    Public Function D_ZMEI_INS() As Boolean
        ' Before building the insert, this may convert the shared D_ZMEI record to another item
        ' code and unit, so the row written can differ from what the caller set, and the caller's
        ' record keeps the converted values afterwards.
        Dim BLRet As Boolean
        Dim strSQLもと As String
        Dim strSQLさき As String
        Dim strSQLValue As String
        Dim strSQL As String

        ' The function result and BLRet both start False and become True only after Execute
        ' succeeds, so any early failure reports False.
        D_ZMEI_INS = False

        BLRet = False

        '中断フラグが真の時は、処理を行わない
        If SYS_BARA_TEISHI = False Then

            ' The conversion steps before the Try are not covered by its Catch, so an exception
            ' here, such as CInt overflowing on a very large D0160, reaches the caller instead of
            ' being logged. The conversion runs only while SYS_BARA_TEISHI is False and
            ' M_ITEM_GET, called with the current D0020, returns True.
            If mod70MPOSMST.M_ITEM_GET(mod76DBデータ定義.D_ZMEI.D0020) = True Then

                ' An empty D0210 on the item means there is no code to convert to, so the record
                ' is inserted unchanged.
                If mod74DBマスタ定義.M_ITEM.D0210 <> "" Then

                    ' IsNumeric guards CInt and CDbl below against non-numeric text, and a factor
                    ' of 1 or less leaves the quantities unchanged.
                    If IsNumeric(mod74DBマスタ定義.M_ITEM.D0160) = True Then

                        If CInt(mod74DBマスタ定義.M_ITEM.D0160) > 1 Then

                            ' D0020 is replaced only after M_ITEM_GET has used the old value, so
                            ' the lookup must stay ahead of this assignment.
                            mod76DBデータ定義.D_ZMEI.D0020 = mod74DBマスタ定義.M_ITEM.D0210

                            ' D0060 is multiplied and D0070 divided by the same factor, which
                            ' keeps their product fixed: with D0160 = "12", D0060 = 2 and D0070 =
                            ' 600, the result is D0060 = 24 and D0070 = 50, and 2 × 600 = 24 × 50
                            ' = 1200.
                            mod76DBデータ定義.D_ZMEI.D0060 = mod76DBデータ定義.D_ZMEI.D0060 * CDbl(mod74DBマスタ定義.M_ITEM.D0160)
                            mod76DBデータ定義.D_ZMEI.D0070 = mod76DBデータ定義.D_ZMEI.D0070 / CDbl(mod74DBマスタ定義.M_ITEM.D0160)
                        End If
                    End If
                End If
            End If
        End If

        ' The pieces are cleared before the Try so that the Catch logs whatever SQL had been built
        ' at the point of failure.
        strSQL = ""
        strSQLもと = ""
        strSQLさき = ""
        strSQLValue = ""

        Try

            'INSERT INTO D_ZMEI(
            strSQLもと = strSQLもと & "INSERT INTO D_ZMEI("

            'SELECT *
            strSQLさき = strSQLさき & " D0010"
            ' The twelve column names must stay in the same order as the twelve values appended
            ' below, because the INSERT matches them by position.
            strSQLさき = strSQLさき & ",D0020"
            strSQLさき = strSQLさき & ",D0030"
            strSQLさき = strSQLさき & ",D0040"
            strSQLさき = strSQLさき & ",D0050"
            strSQLさき = strSQLさき & ",D0060"
            strSQLさき = strSQLさき & ",D0070"
            strSQLさき = strSQLさき & ",D0080"
            strSQLさき = strSQLさき & ",D0090"
            strSQLさき = strSQLさき & ",D0100"
            strSQLさき = strSQLさき & ",D0110"
            strSQLさき = strSQLさき & ",D0120"
            strSQLさき = strSQLさき & ")"

            'VALUES (
            strSQLさき = strSQLさき & " VALUES ("
            ' Text values are quoted, and each embedded quote is doubled so that it cannot end the
            ' literal: AB'C becomes 'AB''C'. D0010 to D0030, D0080 and D0100 are handled this way.
            strSQLValue = strSQLValue & " '" & Replace(mod76DBデータ定義.D_ZMEI.D0010, "'", "''") & "'"
            strSQLValue = strSQLValue & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0020, "'", "''") & "'"
            strSQLValue = strSQLValue & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0030, "'", "''") & "'"
            ' Numeric fields are appended without quotes through implicit conversion to text,
            ' which Option Strict Off allows, so their text form must be a valid SQL number or
            ' Execute fails.
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0040
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0050
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0060
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0070
            strSQLValue = strSQLValue & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0080, "'", "''") & "'"
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0090
            strSQLValue = strSQLValue & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0100, "'", "''") & "'"
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0110
            strSQLValue = strSQLValue & ", " & mod76DBデータ定義.D_ZMEI.D0120

            strSQLValue = strSQLValue & ")"

            strSQL = ""
            ' The statement is assembled as prefix, then column list with VALUES, then values,
            ' giving INSERT INTO D_ZMEI( D0010,…) VALUES ( '…',…).
            strSQL = strSQL & strSQLもと
            strSQL = strSQL & strSQLさき
            strSQL = strSQL & strSQLValue

            ' An error from the database jumps straight to the Catch, so BLRet stays False.
            MSTDB.Execute(strSQL)

            BLRet = True

        Catch ex As Exception
            ' The module name, function name, full SQL text and exception message are handed to
            ' ERROR_MESSAGE. The exception is not rethrown, so callers learn of the failure only
            ' from the False result.
            Call ERROR_MESSAGE("mod72MPOSDAT", "D_ZMEI_INS", strSQL & vbCrLf & ex.Message)
        End Try

        D_ZMEI_INS = BLRet

    End Function

    '========================================================================================
    '　関数名　：W_ZMEI_INS()
    '　内容　　：W_ZMEIテーブルに１行追加する
    '========================================================================================
    Public Function W_ZMEI_INS() As Boolean
        ' Writes the first eight fields of the shared D_ZMEI record into W_ZMEI with no
        ' item-master conversion. If D_ZMEI_INS ran earlier on the same record, the converted
        ' values are the ones written here.
        Dim BLRet As Boolean
        Dim strSQL As String

        W_ZMEI_INS = False

        BLRet = False

        strSQL = ""

        Try

            'INSERT INTO W_ZMEI(
            strSQL = strSQL & "INSERT INTO W_ZMEI"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ")"

            'VALUES (
            strSQL = strSQL & " VALUES "
            ' D0010 to D0030 and D0080 are quoted with embedded quotes doubled, and D0040 to D0070
            ' are inserted bare, matching the eight columns listed above.
            strSQL = strSQL & "('" & Replace(mod76DBデータ定義.D_ZMEI.D0010, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0020, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0030, "'", "''") & "'"
            ' Unquoted numeric values rely on implicit conversion, so a value whose text is not a
            ' valid SQL number makes Execute fail and the function return False.
            strSQL = strSQL & ", " & mod76DBデータ定義.D_ZMEI.D0040
            strSQL = strSQL & ", " & mod76DBデータ定義.D_ZMEI.D0050
            strSQL = strSQL & ", " & mod76DBデータ定義.D_ZMEI.D0060
            strSQL = strSQL & ", " & mod76DBデータ定義.D_ZMEI.D0070
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_ZMEI.D0080, "'", "''") & "'"
            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)

            BLRet = True

        Catch ex As Exception
            ' The failing SQL is logged together with the message, and the function returns False
            ' without rethrowing.
            Call ERROR_MESSAGE("mod72MPOSDAT", "W_ZMEI_INS", strSQL & vbCrLf & ex.Message)
        End Try

        W_ZMEI_INS = BLRet

    End Function

    '========================================================================================
    '　関数名　：D_VCAT_INS()
    '　内容　　：D_VCATテーブルに１行追加する
    '========================================================================================
    Public Function D_VCAT_INS() As Boolean
        ' Inserts one D_VCAT row from the shared D_VCAT record across eighteen columns, including
        ' D0055 between D0050 and D0060.
        Dim BLRet As Boolean
        Dim strSQL As String

        D_VCAT_INS = False

        BLRet = False

        strSQL = ""

        Try

            'INSERT INTO D_VCAT(
            strSQL = strSQL & "INSERT INTO D_VCAT"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            ' D0055 is the only column that breaks the step-of-ten naming, and its value is
            ' appended sixth below to keep the positions aligned.
            strSQL = strSQL & ",D0055"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ",D0100"
            strSQL = strSQL & ",D0110"
            strSQL = strSQL & ",D0120"
            strSQL = strSQL & ",D0130"
            strSQL = strSQL & ",D0140"
            strSQL = strSQL & ",D0150"
            strSQL = strSQL & ",D0160"
            strSQL = strSQL & ",D0170"
            strSQL = strSQL & ")"

            'VALUES (
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & Replace(mod76DBデータ定義.D_VCAT.D0010, "'", "''") & "'"
            ' D0020, D0030, D0060, D0070, D0090 and D0150 are numeric and go in bare, and every
            ' other field is quoted with its quotes doubled.
            strSQL = strSQL & ", " & mod76DBデータ定義.D_VCAT.D0020
            strSQL = strSQL & ", " & mod76DBデータ定義.D_VCAT.D0030
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0040, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0050, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0055, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_VCAT.D0060
            strSQL = strSQL & ", " & mod76DBデータ定義.D_VCAT.D0070
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0080, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_VCAT.D0090
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0100, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0110, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0120, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0130, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0140, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_VCAT.D0150
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0160, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_VCAT.D0170, "'", "''") & "'"
            strSQL = strSQL & ")"

            ' A key clash or type error from the database lands in the Catch, which logs the SQL
            ' and leaves the result False.
            MSTDB.Execute(strSQL)

            BLRet = True

        Catch ex As Exception
            Call ERROR_MESSAGE("mod72MPOSDAT", "D_VCAT_INS", strSQL & vbCrLf & ex.Message)
        End Try

        D_VCAT_INS = BLRet

    End Function

    '========================================================================================
    '　関数名　：D_VCAT_GET()
    '　内容　　：D_VCATテーブルから１行取得する
    '　引数　　：なし
    '　戻り値　：True:成功 False:失敗
    '========================================================================================
    Public Function D_VCAT_GET() As Boolean
        ' The key fields D0010, D0020 and D0030 of the shared D_VCAT record must be set before the
        ' call. On a match, all eighteen fields are overwritten from the row. With no match, the
        ' record is left untouched and False is returned, the same result as an error.
        Dim BLRet As Boolean
        Dim strSQL As String

        D_VCAT_GET = False

        BLRet = False

        Try

            strSQL = ""

            strSQL = strSQL & "SELECT * FROM D_VCAT"
            strSQL = strSQL & " WHERE "

            ' D0010 is matched as quoted text, and D0020 and D0030 are matched as bare numbers,
            ' the same types used when D_VCAT_INS writes them.
            strSQL = strSQL & "D0010 = '" & Replace(mod76DBデータ定義.D_VCAT.D0010, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  " & mod76DBデータ定義.D_VCAT.D0020
            strSQL = strSQL & "   AND D0030 =  " & mod76DBデータ定義.D_VCAT.D0030

            ' RS_D_VCAT is a recordset variable shared outside this routine, and it is reassigned
            ' on every call.
            RS_D_VCAT = MSTDB.Execute(strSQL)

            With RS_D_VCAT

                ' Exit Try skips the field copy and jumps past End Try, so a missing row returns
                ' False without calling ERROR_MESSAGE.
                If .EOF = True Then
                    .Close()
                    Exit Try
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0010").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0010 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0010 = .Fields("D0010").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0020").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0020 = 0
                Else
                    mod76DBデータ定義.D_VCAT.D0020 = .Fields("D0020").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0030").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0030 = 0
                Else
                    mod76DBデータ定義.D_VCAT.D0030 = .Fields("D0030").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0040").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0040 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0040 = .Fields("D0040").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0050").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0050 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0050 = .Fields("D0050").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0055").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0055 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0055 = .Fields("D0055").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0060").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0060 = 0
                Else
                    mod76DBデータ定義.D_VCAT.D0060 = .Fields("D0060").Value
                End If

                '実績数量
                If IsDBNull(.Fields("D0070").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0070 = 0
                Else
                    mod76DBデータ定義.D_VCAT.D0070 = .Fields("D0070").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0080").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0080 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0080 = .Fields("D0080").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0090").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0090 = 0
                Else
                    mod76DBデータ定義.D_VCAT.D0090 = .Fields("D0090").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0100").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0100 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0100 = .Fields("D0100").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0110").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0110 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0110 = .Fields("D0110").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0120").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0120 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0120 = .Fields("D0120").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0130").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0130 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0130 = .Fields("D0130").Value
                End If


                '除外データの場合
                If IsDBNull(.Fields("D0140").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0140 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0140 = .Fields("D0140").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0150").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0150 = 0
                Else
                    mod76DBデータ定義.D_VCAT.D0150 = .Fields("D0150").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0160").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0160 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0160 = .Fields("D0160").Value
                End If

                '除外データの場合
                If IsDBNull(.Fields("D0170").Value) = True Then
                    mod76DBデータ定義.D_VCAT.D0170 = ""
                Else
                    mod76DBデータ定義.D_VCAT.D0170 = .Fields("D0170").Value
                End If

                ' The recordset is closed here on the success path and in the Catch on failure.
                .Close()

                ' BLRet is set only after every field has been copied, so a conversion error on
                ' any field still returns False, with the record partly updated.
                BLRet = True
            End With

        Catch ex As Exception
            ' This log entry carries no module name and no SQL text, unlike the insert routines.
            Call ERROR_MESSAGE("", "D_VCAT_GET", ex.Message)
            ' The recordset is closed only if it exists and its State is not 0 (closed), so that a
            ' second Close inside the Catch cannot raise a new exception.
            If Not RS_D_VCAT Is Nothing AndAlso RS_D_VCAT.State <> 0 Then RS_D_VCAT.Close()
        End Try

        D_VCAT_GET = BLRet

    End Function
    '========================================================================================
    '　関数名　：D_TIDO_INS()
    '　内容　　：D_TIDOテーブルに１行追加する
    '========================================================================================
    Public Function D_TIDO_INS() As Boolean
        ' Inserts one D_TIDO row from the shared D_TIDO record across fifteen columns, including
        ' D0075 between D0070 and D0080.
        Dim BLRet As Boolean
        Dim strSQL As String

        D_TIDO_INS = False

        BLRet = False

        strSQL = ""

        Try

            'INSERT INTO D_TIDO(
            strSQL = strSQL & "INSERT INTO D_TIDO"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ",D0040"
            strSQL = strSQL & ",D0050"
            strSQL = strSQL & ",D0060"
            strSQL = strSQL & ",D0070"
            strSQL = strSQL & ",D0075"
            strSQL = strSQL & ",D0080"
            strSQL = strSQL & ",D0090"
            strSQL = strSQL & ",D0100"
            strSQL = strSQL & ",D0110"
            strSQL = strSQL & ",D0120"
            strSQL = strSQL & ",D0130"
            strSQL = strSQL & ",D0140"
            strSQL = strSQL & ")"

            'VALUES (
            strSQL = strSQL & " VALUES "
            ' D0010 is numeric and opens the value list bare, so the list starts with "( "
            ' followed by the number rather than a quote.
            strSQL = strSQL & "( " & mod76DBデータ定義.D_TIDO.D0010
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_TIDO.D0020, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0030
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0040
            ' Quoted fields here are D0020, D0050, D0070, D0075, D0100 and D0140, and the
            ' remaining nine are bare numbers.
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_TIDO.D0050, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0060
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_TIDO.D0070, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_TIDO.D0075, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0080
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0090
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_TIDO.D0100, "'", "''") & "'"
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0110
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0120
            strSQL = strSQL & ", " & mod76DBデータ定義.D_TIDO.D0130
            strSQL = strSQL & ",'" & Replace(mod76DBデータ定義.D_TIDO.D0140, "'", "''") & "'"
            strSQL = strSQL & ")"

            MSTDB.Execute(strSQL)

            BLRet = True

        Catch ex As Exception
            Call ERROR_MESSAGE("mod72MPOSDAT", "D_TIDO_INS", strSQL & vbCrLf & ex.Message)
        End Try

        D_TIDO_INS = BLRet

    End Function

    ''' <summary>
    ''' Loads every D_TIDO row into D_TIDO_TB in descending D0020 order and sets D_TIDO_CNT to the
    ''' number loaded. It reads no keys from the D_TIDO record.
    ''' </summary>
    Public Function D_TIDO_GETALL() As Boolean
        Dim BLRet As Boolean
        Dim strSQL As String
        ' intIDX is a Short, so adding one past 32767 rows throws an overflow, which the Catch
        ' turns into False with D_TIDO_CNT not updated.
        Dim intIDX As Short

        D_TIDO_GETALL = False

        BLRet = False

        Try

            strSQL = ""

            strSQL = "SELECT * FROM D_TIDO ORDER BY D0020 DESC"

            RS_D_TIDO = MSTDB.Execute(strSQL)

            With RS_D_TIDO

                ' With zero rows the loop never runs and D_TIDO_TB is not resized, so old entries
                ' can remain. Callers must bound loops by D_TIDO_CNT, not by the array length.
                intIDX = 0

                Do While Not .EOF

                    ' ReDim Preserve grows the array by one slot per row and keeps the rows
                    ' already copied. Because it runs at index 0 on the first row, any longer
                    ' array from an earlier call is cut down to the new rows.
                    ReDim Preserve mod76DBデータ定義.D_TIDO_TB(intIDX)

                    '仮伝票№
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        ' Each column is null-checked separately, with text defaulting to "" and
                        ' numbers to 0, so one null column does not stop the row from loading.
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0010 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0010 = .Fields("D0010").Value
                    End If


                    '取込年月日
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0020 = ""
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0020 = .Fields("D0020").Value
                    End If

                    '行番号
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0030 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0030 = .Fields("D0030").Value
                    End If

                    '項目区分
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0040 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0040 = .Fields("D0040").Value
                    End If

                    '商品コード
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0050 = ""
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0050 = .Fields("D0050").Value
                    End If

                    '上代額
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0060 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0060 = .Fields("D0060").Value
                    End If

                    '商品区分
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0070 = ""
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0070 = .Fields("D0070").Value
                    End If

                    '返品フラグ
                    If IsDBNull(.Fields("D0075").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0075 = ""
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0075 = .Fields("D0075").Value
                    End If

                    'ROUNDING
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0080 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0080 = .Fields("D0080").Value
                    End If

                    '使用フラグ
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0090 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0090 = .Fields("D0090").Value
                    End If

                    '取込時商品名
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0100 = ""
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0100 = .Fields("D0100").Value
                    End If


                    '取込時価格
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0110 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0110 = .Fields("D0110").Value
                    End If

                    '取込時一般者標準上代
                    If IsDBNull(.Fields("D0120").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0120 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0120 = .Fields("D0120").Value
                    End If

                    '取込時学生標準上代
                    If IsDBNull(.Fields("D0130").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0130 = 0
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0130 = .Fields("D0130").Value
                    End If

                    '取込時担当部課コード
                    If IsDBNull(.Fields("D0140").Value) = True Then
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0140 = ""
                    Else
                        mod76DBデータ定義.D_TIDO_TB(intIDX).D0140 = .Fields("D0140").Value
                    End If

                    ' The index is advanced before MoveNext so that the next row lands in a fresh
                    ' slot, and after the loop intIDX equals the number of rows read.
                    intIDX = intIDX + 1

                    .MoveNext()

                Loop

                .Close()

                ' D_TIDO_CNT is written only after the loop and Close succeed, so after a failure
                ' it keeps its previous value while D_TIDO_TB may already hold new rows.
                mod76DBデータ定義.D_TIDO_CNT = intIDX

            End With


            BLRet = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_TIDO_GETALL", ex.Message)
            ' The same guarded close as in D_VCAT_GET prevents a second exception when the
            ' recordset is already closed or was never opened.
            If Not RS_D_TIDO Is Nothing AndAlso RS_D_TIDO.State <> 0 Then RS_D_TIDO.Close()
        End Try

        D_TIDO_GETALL = BLRet

    End Function

    ''' <summary>
    ''' Deletes the D_TIDO rows whose D0010, D0020 and D0030 equal the fields of the shared D_TIDO
    ''' record. A statement that matches no row still executes without error and returns True.
    ''' </summary>
    Public Function D_TIDO_DEL() As Boolean
        Dim BLRet As Boolean
        Dim strSQL As String

        D_TIDO_DEL = False

        BLRet = False

        Try

            strSQL = ""

            'delete from 
            strSQL = strSQL & "DELETE FROM D_TIDO"

            strSQL = strSQL & " WHERE "
            ' D0010 and D0030 are compared as bare numbers, and D0020 is compared as quoted text
            ' with its quotes doubled, mirroring how D_TIDO_INS writes them.
            strSQL = strSQL & "D0010 =  " & mod76DBデータ定義.D_TIDO.D0010
            strSQL = strSQL & "   AND D0020 = '" & Replace(mod76DBデータ定義.D_TIDO.D0020, "'", "''") & "'"
            strSQL = strSQL & "   AND D0030 =  " & mod76DBデータ定義.D_TIDO.D0030

            MSTDB.Execute(strSQL)

            BLRet = True

        Catch ex As Exception
            ' Only the message is logged, without the SQL, and False is returned to the caller.
            Call ERROR_MESSAGE("", "D_TIDO_DEL", ex.Message)
        End Try

        D_TIDO_DEL = BLRet

    End Function

End Module
