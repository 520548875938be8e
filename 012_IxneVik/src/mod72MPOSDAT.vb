' Reads and updates the D_CTRL counter table and reads D_UREG rows through MSTDB. Each row it
' finds is copied into the shared D_CTRL or D_UREG structure, whose fields stay set after the call
' for other code to read. GET_RECEIPT_NO maps a kind code to a D_CTRL key, using the SYS_POS_NO
' terminal number for kind 1. It loads that row with D_CTRL_GET, steps its D0040 counter in memory
' and, unless told not to, saves it back with D_CTRL_UPD. WRITE_RECEIPT_NO is the later half of
' that deferred path: it writes the counter still held in D_CTRL. Every function catches its own
' exceptions, passes the message to ERROR_MESSAGE and returns False or 0 instead of throwing.
Partial Module mod72MPOSDAT


    '    機能：コントロールファイルの照会
    ' 　　戻値：True     : 照会成功
    '        ：False    : 照会失敗
    '----------------------------------------------------------------
    Public Function D_CTRL_GET(intKINOU As Short) As Boolean

        ' Starts as False so a caught exception leaves the failure result; a missing row still
        ' reaches the True assignment, so True means the query ran, not that a row was found.
        D_CTRL_GET = False


        Try

            'SQL文作成
            RS_D_CTRL = MSTDB.Execute("SELECT * FROM D_CTRL WHERE D0020 = " & intKINOU)

            ' Only the first row is read; when nothing matches, none of the assignments run and
            ' D_CTRL keeps whatever an earlier call loaded.
            With RS_D_CTRL

                '非該当
                If RS_D_CTRL.EOF = True Then
                    '機能番号＝機能番号(1)
                Else
                    '値セット
                    '機能番号は検索キーのため、更新はしない
                    If IsDBNull(.Fields("D0020").Value) Then
                        ' Null columns become 0 or an empty string so the shared D_CTRL fields
                        ' never hold DBNull.
                        D_CTRL.D0020 = 0
                    Else
                        D_CTRL.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_CTRL.D0030 = ""
                    Else
                        D_CTRL.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_CTRL.D0040 = 0
                    Else
                        D_CTRL.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_CTRL.D0050 = ""
                    Else
                        D_CTRL.D0050 = .Fields("D0050").Value
                    End If

                End If

                ' Close runs for both the found and not-found branches, so the shared recordset is
                ' released before a normal return.
                .Close()

            End With


            D_CTRL_GET = True    'on success
        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "D_CTRL_GET", oExcept.Message)
        End Try

    End Function


    '    機能：コントロールファイルの反映
    ' 　　戻値：True     : 照会成功
    '        ：False    : 照会失敗
    '----------------------------------------------------------------
    Public Function D_CTRL_UPD(ByVal i As Integer) As Boolean

        D_CTRL_UPD = False

        Try

            'SQL文作成
            Dim strSQL As String = ""
            ' Only D0030 and D0040 are written; D0050, though loaded by D_CTRL_GET, is left
            ' unchanged in the table.
            strSQL = strSQL & "UPDATE D_CTRL"
            ' Single quotes in D0030 are doubled so the text stays one SQL literal, e.g. ab'c is
            ' sent as 'ab''c'.
            strSQL = strSQL & "   SET D0030 = '" & Replace(D_CTRL.D0030, "'", "''") & "'"
            strSQL = strSQL & "     , D0040 = " & D_CTRL.D0040
            ' The key comes from the parameter, not from D_CTRL.D0020, so the caller chooses which
            ' row receives the in-memory values.
            strSQL = strSQL & " WHERE D0020 = " & i

            'DB更新
            Call MSTDB.Execute(strSQL)

            ' The affected row count is not checked: an UPDATE that matches no row still returns
            ' True as long as Execute does not throw.
            D_CTRL_UPD = True    'on success

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "D_CTRL_UPD", oExcept.Message)
        End Try
    End Function


    '    機能：レシート・伝票番号取得
    '    引数：1:レシート番号  2 集計期番号 3: 伝票番号(1)
    ' 　　戻値：番号
    '----------------------------------------------------------------
    Public Function GET_RECEIPT_NO(shtKUBUN As Short, Optional iNoUpdate As Boolean = False) As Short

        Try

            ' 0 is the result on every failure path: a caught exception, a failed D_CTRL_GET, or a
            ' failed D_CTRL_UPD leaving through Exit Function.
            GET_RECEIPT_NO = 0

            Dim iRET_NO As Integer
            ' Kinds other than 1 use their own value as the D_CTRL key; kind 1 is remapped per
            ' terminal below.
            iRET_NO = shtKUBUN
            If shtKUBUN = 1 Then
                ' Terminal 1 maps to key 1 and terminals 2 to 5 map to keys 3 to 6, so key 2 is
                ' not used for kind 1; a SYS_POS_NO outside 1 to 5 leaves the key at 1. Example:
                ' SYS_POS_NO 3 with shtKUBUN 1 reads the row where D0020 = 4.
                Select Case SYS_POS_NO
                    Case 1
                        iRET_NO = 1
                    Case 2
                        iRET_NO = 3
                    Case 3
                        iRET_NO = 4
                    Case 4
                        iRET_NO = 5
                    Case 5
                        iRET_NO = 6
                End Select
            End If


            If D_CTRL_GET(iRET_NO) = True Then

                Select Case shtKUBUN
                    Case 1
                        ' Kind 1 wraps after 9999: a stored 9999 yields 1, a stored 41 yields 42.
                        If D_CTRL.D0040 = 9999 Then
                            D_CTRL.D0040 = 1
                        Else
                            D_CTRL.D0040 = D_CTRL.D0040 + 1
                        End If
                    Case Else
                        ' Every other kind counts up by one with no wrap.
                        D_CTRL.D0040 = D_CTRL.D0040 + 1
                End Select

                ' With iNoUpdate True the stepped value lives only in D_CTRL. A second call before
                ' it is written reads the same stored value and returns the same number again.
                ' WRITE_RECEIPT_NO can save it later.
                If iNoUpdate = False Then
                    If D_CTRL_UPD(iRET_NO) = False Then Exit Function
                End If

                GET_RECEIPT_NO = D_CTRL.D0040
            End If

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "GET_RECEIPT_NO", oExcept.Message)
        End Try

    End Function

    '    機能：レシート・伝票番号取得
    '    引数：1:レシート番号  2 集計期番号 3: 伝票番号(1)
    ' 　　戻値：番号
    '----------------------------------------------------------------
    Public Function WRITE_RECEIPT_NO(shtKUBUN As Short, ByVal strTYPE As String) As Short

        Try

            ' Only the SAKUSEIPRT type writes to the table; for any other strTYPE the function
            ' just returns the D0040 value already in memory.
            If strTYPE = "SAKUSEIPRT" Then

                Dim iRET_NO As Integer
                ' Same key mapping as GET_RECEIPT_NO; the two must stay in step so the write lands
                ' on the row that was read.
                iRET_NO = shtKUBUN
                If shtKUBUN = 1 Then
                    Select Case SYS_POS_NO
                        Case 1
                            iRET_NO = 1
                        Case 2
                            iRET_NO = 3
                        Case 3
                            iRET_NO = 4
                        Case 4
                            iRET_NO = 5
                        Case 5
                            iRET_NO = 6
                    End Select
                End If

                ' No D_CTRL_GET runs here, so the value saved is whatever D_CTRL holds from the
                ' last read and step, such as GET_RECEIPT_NO with iNoUpdate True. If the update
                ' fails the function ends with its default result 0.
                If D_CTRL_UPD(iRET_NO) = False Then Exit Function
            End If

            WRITE_RECEIPT_NO = D_CTRL.D0040
        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "WRITE_RECEIPT_NO", oExcept.Message)
        End Try

    End Function

    '    機能：売上レジ照会
    ' 　　戻値：True     : 照会成功
    '        ：False    : 照会失敗
    '----------------------------------------------------------------
    Public Function D_UREG_GET(strEDATE As String, intPOSNO As Integer, Optional ByVal strKAISETSU As String = "") As Boolean

        ' False also stays the result when no row matches, unlike D_CTRL_GET, because True is set
        ' only inside the found branch.
        D_UREG_GET = False
        Try

            'SQL文作成
            Dim strSQL As String = ""

            '210714 ADD sta
            '※２回で１つのSQL
            '売上情報を則出す場合、SQL最後にORDER BY D0025 DESCをつける
            '※注意　時間セット後に呼ぶ

            strSQL = ""
            ' With ORDER BY D0025 DESC the first row read has the largest D0025 for that date and
            ' terminal, and only that row is copied.
            strSQL = strSQL & "SELECT * FROM D_UREG"
            ' strEDATE is quoted with its single quotes doubled, while intPOSNO is an Integer and
            ' goes in unquoted.
            strSQL = strSQL & " WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 =  " & intPOSNO

            ' An empty strKAISETSU gives the row with the largest D0025; a non-empty one narrows
            ' to that D0025, e.g. "3" gives D0025 = 3. Text CInt cannot convert, such as "abc",
            ' throws, is caught and gives False.
            If strKAISETSU <> "" Then
                strSQL = strSQL & "   AND D0025 =  " & CInt(strKAISETSU)
            End If

            strSQL = strSQL & " ORDER BY D0025 DESC"
            '210714 ADD end

            RS_D_UREG = MSTDB.Execute(strSQL)

            With RS_D_UREG

                '非該当
                If RS_D_UREG.EOF = True Then
                    '器種＝器種(1)
                Else

                    '値セット
                    '器種は検索キーのため、更新はしない

                    If IsDBNull(.Fields("D0010").Value) Then
                        ' Each column is copied with a null default: text columns become an empty
                        ' string and numeric columns become 0, so later code never sees DBNull.
                        D_UREG.D0010 = ""
                    Else
                        D_UREG.D0010 = .Fields("D0010").Value
                    End If


                    If IsDBNull(.Fields("D0020").Value) Then
                        D_UREG.D0020 = 0
                    Else
                        D_UREG.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) Then
                        D_UREG.D0025 = 0
                    Else
                        D_UREG.D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_UREG.D0030 = ""
                    Else
                        D_UREG.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_UREG.D0040 = ""
                    Else
                        D_UREG.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_UREG.D0050 = ""
                    Else
                        D_UREG.D0050 = .Fields("D0050").Value
                    End If


                    If IsDBNull(.Fields("D0060").Value) Then
                        D_UREG.D0060 = 0
                    Else
                        D_UREG.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0065").Value) Then
                        D_UREG.D0065 = ""
                    Else
                        D_UREG.D0065 = .Fields("D0065").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        D_UREG.D0070 = ""
                    Else
                        D_UREG.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        D_UREG.D0080 = ""
                    Else
                        D_UREG.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        D_UREG.D0090 = ""
                    Else
                        D_UREG.D0090 = .Fields("D0090").Value
                    End If


                    If IsDBNull(.Fields("D0100").Value) Then
                        D_UREG.D0100 = 0
                    Else
                        D_UREG.D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0105").Value) Then
                        D_UREG.D0105 = ""
                    Else
                        D_UREG.D0105 = .Fields("D0105").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) Then
                        D_UREG.D0110 = 0
                    Else
                        D_UREG.D0110 = .Fields("D0110").Value
                    End If


                    If IsDBNull(.Fields("D0115").Value) Then
                        D_UREG.D0115 = ""
                    Else
                        D_UREG.D0115 = .Fields("D0115").Value
                    End If


                    If IsDBNull(.Fields("D0120").Value) Then
                        D_UREG.D0120 = 0
                    Else
                        D_UREG.D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0125").Value) Then
                        D_UREG.D0125 = ""
                    Else
                        D_UREG.D0125 = .Fields("D0125").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        D_UREG.D0130 = 0
                    Else
                        D_UREG.D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) Then
                        D_UREG.D0140 = 0
                    Else
                        D_UREG.D0140 = .Fields("D0140").Value
                    End If
                    If IsDBNull(.Fields("D0150").Value) Then
                        ' D0150 alone defaults to the text "0" rather than an empty string.
                        D_UREG.D0150 = "0"
                    Else
                        D_UREG.D0150 = .Fields("D0150").Value
                    End If
                    If IsDBNull(.Fields("D0170").Value) Then
                        D_UREG.D0170 = 0
                    Else
                        D_UREG.D0170 = .Fields("D0170").Value
                    End If

                    If IsDBNull(.Fields("D0175").Value) Then
                        D_UREG.D0175 = ""
                    Else
                        D_UREG.D0175 = .Fields("D0175").Value
                    End If
                    If IsDBNull(.Fields("D0180").Value) Then
                        D_UREG.D0180 = 0
                    Else
                        D_UREG.D0180 = .Fields("D0180").Value
                    End If
                    If IsDBNull(.Fields("D0185").Value) Then
                        D_UREG.D0185 = ""
                    Else
                        D_UREG.D0185 = .Fields("D0185").Value
                    End If

                    If IsDBNull(.Fields("D0190").Value) Then
                        D_UREG.D0190 = 0
                    Else
                        D_UREG.D0190 = .Fields("D0190").Value
                    End If

                    If IsDBNull(.Fields("D0195").Value) Then
                        D_UREG.D0195 = ""
                    Else
                        D_UREG.D0195 = .Fields("D0195").Value
                    End If


                    ' True is set only after every field is copied; an exception partway through
                    ' leaves D_UREG partly overwritten and returns False.
                    D_UREG_GET = True    'on success
                End If
                ' Close runs on both the found and not-found paths.
                .Close()

            End With

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "D_UREG_GET", oExcept.Message)
        End Try

    End Function

    '    機能：売上レジ照会
    '----------------------------------------------------------------
    Public Function D_UREG_KAISESTU_GET(strEDATE As String) As Integer

        ' Returns 0 when the terminal has no row for that date or on any exception; a stored D0025
        ' of 0 also gives 0.
        D_UREG_KAISESTU_GET = 0
        Try

            'SQL文作成
            Dim strSQL As String = ""


            '売上情報を則出す場合、SQL最後にORDER BY D0025 DESCをつける


            strSQL = ""
            strSQL = strSQL & "SELECT * FROM D_UREG"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(strEDATE, "'", "''") & "'"
            ' The terminal comes from SYS_POS_NO rather than a parameter, so this always reads the
            ' current terminal's rows.
            strSQL = strSQL & "   AND D0020 =  " & SYS_POS_NO
            ' Descending order makes the first row the one with the largest D0025, which is the
            ' value the function returns.
            strSQL = strSQL & " ORDER BY D0025 DESC"


            RS_D_UREG = MSTDB.Execute(strSQL)

            With RS_D_UREG

                '非該当
                If RS_D_UREG.EOF = True Then
                    '器種＝器種(1)
                Else

                    '値セット
                    '器種は検索キーのため、更新はしない

                    If IsDBNull(.Fields("D0010").Value) Then
                        ' Same copy as D_UREG_GET but it stops at D0140; D0150 to D0195 keep
                        ' whatever an earlier D_UREG_GET left in D_UREG.
                        D_UREG.D0010 = ""
                    Else
                        D_UREG.D0010 = .Fields("D0010").Value
                    End If


                    If IsDBNull(.Fields("D0020").Value) Then
                        D_UREG.D0020 = 0
                    Else
                        D_UREG.D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) Then
                        D_UREG.D0025 = 0
                    Else
                        D_UREG.D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) Then
                        D_UREG.D0030 = ""
                    Else
                        D_UREG.D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0040").Value) Then
                        D_UREG.D0040 = ""
                    Else
                        D_UREG.D0040 = .Fields("D0040").Value
                    End If

                    If IsDBNull(.Fields("D0050").Value) Then
                        D_UREG.D0050 = ""
                    Else
                        D_UREG.D0050 = .Fields("D0050").Value
                    End If


                    If IsDBNull(.Fields("D0060").Value) Then
                        D_UREG.D0060 = 0
                    Else
                        D_UREG.D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0065").Value) Then
                        D_UREG.D0065 = ""
                    Else
                        D_UREG.D0065 = .Fields("D0065").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) Then
                        D_UREG.D0070 = ""
                    Else
                        D_UREG.D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) Then
                        D_UREG.D0080 = ""
                    Else
                        D_UREG.D0080 = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) Then
                        D_UREG.D0090 = ""
                    Else
                        D_UREG.D0090 = .Fields("D0090").Value
                    End If


                    If IsDBNull(.Fields("D0100").Value) Then
                        D_UREG.D0100 = 0
                    Else
                        D_UREG.D0100 = .Fields("D0100").Value
                    End If

                    If IsDBNull(.Fields("D0105").Value) Then
                        D_UREG.D0105 = ""
                    Else
                        D_UREG.D0105 = .Fields("D0105").Value
                    End If

                    If IsDBNull(.Fields("D0110").Value) Then
                        D_UREG.D0110 = 0
                    Else
                        D_UREG.D0110 = .Fields("D0110").Value
                    End If


                    If IsDBNull(.Fields("D0115").Value) Then
                        D_UREG.D0115 = ""
                    Else
                        D_UREG.D0115 = .Fields("D0115").Value
                    End If


                    If IsDBNull(.Fields("D0120").Value) Then
                        D_UREG.D0120 = 0
                    Else
                        D_UREG.D0120 = .Fields("D0120").Value
                    End If

                    If IsDBNull(.Fields("D0125").Value) Then
                        D_UREG.D0125 = ""
                    Else
                        D_UREG.D0125 = .Fields("D0125").Value
                    End If

                    If IsDBNull(.Fields("D0130").Value) Then
                        D_UREG.D0130 = 0
                    Else
                        D_UREG.D0130 = .Fields("D0130").Value
                    End If

                    If IsDBNull(.Fields("D0140").Value) Then
                        D_UREG.D0140 = 0
                    Else
                        D_UREG.D0140 = .Fields("D0140").Value
                    End If

                    ' The result is the D0025 just copied, e.g. rows with D0025 1, 2 and 3 for the
                    ' date return 3.
                    D_UREG_KAISESTU_GET = D_UREG.D0025
                End If
                .Close()

            End With

        Catch oExcept As Exception
            Call ERROR_MESSAGE("", "D_UREG_GET", oExcept.Message)
        End Try

    End Function

End Module
