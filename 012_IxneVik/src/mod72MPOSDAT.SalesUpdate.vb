' Writes sales data for the register through the shared MSTDB connection by building SQL text and
' running it directly; no parameters are used. One function reads D_URIF header rows into the
' module array D_URIF_TB and sets D_URIF_CNT. Two functions flag a single D_URIF header: one as
' cancelled through D0080 and one as returned through D0085. The D_UMEI functions take all their
' values from the module-level D_UMEI record, so the caller must fill it before calling. Every
' function returns False until its statement has run and reports errors through ERROR_MESSAGE; the
' update functions also set MSTDB_EX_MSG.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module mod72MPOSDAT

    '=====================================================================
    Function D_URIF_GETALL_NOUHIN(Optional ByVal strEDATE As String = "", Optional ByVal strPOSNO As String = "", Optional ByVal strKAISETSU As String = "") As Boolean
        '=====================================================================
        '   機能    :納品した商品をすべて抽出する（POSNOとRESNO指定なしの場合伝票日指定
        '             なければ前日）、すべてとは売上と返品
        '   入力    :日付
        '   出力    :なし
        '   機能説明:
        '   備考    :
        '=====================================================================

        Dim SQL As String
        ' Counts the rows read so far; it is the next free index in D_URIF_TB and becomes
        ' D_URIF_CNT once the loop ends.
        Dim I As Short

        ' The result stays False unless the query and the copy loop both finish, so any exception
        ' leaves False.
        D_URIF_GETALL_NOUHIN = False

        Try
            SQL = ""
            SQL = SQL & "SELECT * FROM D_URIF"
            ' D0080 = '0' leaves out headers that D_URIF_TORIKESHI has set to '1'. D0085 is not
            ' filtered, so headers that D_URIF_HENPIN has marked are still returned, which is how
            ' both sales and returns come back.
            SQL = SQL & " WHERE D1060 = '1'"
            SQL = SQL & "   And D0060 = '0'"
            SQL = SQL & "   And D0080 = '0'"
            SQL = SQL & "   And D0090 =  0"
            ' With no date and no POS number, only SYS_EDATE is used and every POS number on that
            ' date matches. If only a date is given, the ElseIf branch is taken and CLng("")
            ' raises, so the Catch returns False.
            If strEDATE = "" And strPOSNO = "" Then
                SQL = SQL & "   AND D0010 = '" & SYS_EDATE & "'"
            ElseIf strKAISETSU = "" Then
                ' strPOSNO must convert with CLng. The date is quoted with single quotes doubled,
                ' and the number is added unquoted.
                SQL = SQL & "   And D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO)
            Else
                ' strKAISETSU is used only with a date and a POS number, and it must also convert
                ' with CLng.
                SQL = SQL & "   And D0010 = '" & Replace(strEDATE, "'", "''") & "' AND D0020 = " & CLng(strPOSNO) & " AND D0025 = " & CLng(strKAISETSU)
            End If

            ' RS_D_URIF is shared module state, and each call replaces whatever recordset it held
            ' before.
            RS_D_URIF = MSTDB.Execute(SQL)

            With RS_D_URIF
                ' Rows are always stored from index 0, so a shorter result leaves older entries
                ' beyond D_URIF_CNT unchanged.
                I = 0
                Do While Not .EOF

                    ' Each NULL column is stored as 0 for numeric fields or "" for text fields, so
                    ' later code never sees DBNull.
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_URIF_TB(I).D0020 = 0
                    Else
                        D_URIF_TB(I).D0020 = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0025").Value) = True Then
                        D_URIF_TB(I).D0025 = 0
                    Else
                        D_URIF_TB(I).D0025 = .Fields("D0025").Value
                    End If

                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_URIF_TB(I).D0030 = 0
                    Else
                        D_URIF_TB(I).D0030 = .Fields("D0030").Value
                    End If

                    If IsDBNull(.Fields("D0060").Value) = True Then
                        D_URIF_TB(I).D0060 = ""
                    Else
                        D_URIF_TB(I).D0060 = .Fields("D0060").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        D_URIF_TB(I).D0070 = ""
                    Else
                        D_URIF_TB(I).D0070 = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        D_URIF_TB(I).D0080 = ""
                    Else
                        ' The value is turned into an integer and then back into a string. Because
                        ' of the D0080 = '0' filter, every row read here stores "0".
                        D_URIF_TB(I).D0080 = CStr(CInt(.Fields("D0080").Value))
                    End If


                    If IsDBNull(.Fields("D0085").Value) = True Then
                        D_URIF_TB(I).D0085 = ""
                    Else
                        D_URIF_TB(I).D0085 = .Fields("D0085").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_URIF_TB(I).D0090 = 0
                    Else
                        D_URIF_TB(I).D0090 = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0095").Value) = True Then
                        D_URIF_TB(I).D0095 = ""
                    Else
                        D_URIF_TB(I).D0095 = .Fields("D0095").Value
                    End If

                    If IsDBNull(.Fields("D0420").Value) = True Then
                        D_URIF_TB(I).D0420 = 0
                    Else
                        D_URIF_TB(I).D0420 = .Fields("D0420").Value
                    End If

                    If IsDBNull(.Fields("D0440").Value) = True Then
                        D_URIF_TB(I).D0440 = 0
                    Else
                        D_URIF_TB(I).D0440 = .Fields("D0440").Value
                    End If

                    If IsDBNull(.Fields("D1010").Value) = True Then
                        D_URIF_TB(I).D1010 = 0
                    Else
                        D_URIF_TB(I).D1010 = .Fields("D1010").Value
                    End If

                    If IsDBNull(.Fields("D1020").Value) = True Then
                        D_URIF_TB(I).D1020 = 0
                    Else
                        D_URIF_TB(I).D1020 = .Fields("D1020").Value
                    End If

                    ' D_URIF_TB must already have room for every matching row, because the index
                    ' grows with each record and the array is never resized here.
                    I = I + 1
                    .MoveNext()

                Loop

                ' The recordset is closed only after the loop; if an exception is raised earlier,
                ' it stays open in RS_D_URIF.
                .Close()

                ' D_URIF_CNT is set only after all rows are read, so on an exception it keeps the
                ' count from the previous call.
                D_URIF_CNT = I

            End With

            D_URIF_GETALL_NOUHIN = True

        Catch ex As Exception

            ' Unlike the update functions, this one does not set MSTDB_EX_MSG.
            Call ERROR_MESSAGE("", "D_URIF_GETALL_NOUHIN", ex.Message)

        End Try

    End Function

    '=====================================================================
    Function D_URIF_TORIKESHI(ByVal strRESNO As String) As Boolean       '2008/03/03
        '=====================================================================
        '   機能    :売上メインレコードを取消にする
        '   入力    :なし
        '   出力    :なし
        '   機能説明:
        '   備考    :
        '=====================================================================
        Dim SQL As String

        ' The function returns False unless the UPDATE runs without an exception.
        D_URIF_TORIKESHI = False

        Try
            SQL = ""
            SQL = SQL & "UPDATE D_URIF"
            SQL = SQL & "   SET D0080 = '1'"
            ' Only the current business date and this register's POS number are searched, so a
            ' receipt of the same number from another register stays as it is.
            SQL = SQL & " WHERE D0010 = '" & SYS_EDATE & "' AND D0020 = " & SYS_POS_NO & " AND D0030 = " & CLng(strRESNO)

            ' The number of affected rows is not checked, so True means the statement ran, not
            ' that a header matched.
            MSTDB.Execute(SQL)

            D_URIF_TORIKESHI = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_URIF_TORIKESHI", ex.Message)
            ' Callers can read the text in MSTDB_EX_MSG; the bracketed prefix names the table and
            ' the operation.
            MSTDB_EX_MSG = "[売上メインデータ(D_URIF)更新(取消)]" & ex.Message

        End Try

    End Function

    '=====================================================================
    Function D_URIF_HENPIN(ByVal strRESNO As String) As Boolean       '2010/11/20
        '=====================================================================
        '   機能    :売上メインレコードを返品にする
        '   入力    :なし
        '   出力    :なし
        '   機能説明:
        '   備考    :
        '=====================================================================
        Dim SQL As String
        ' STMP holds the date part, iPOSNO the register number and iRESNO the receipt number, all
        ' cut out of strRESNO.
        Dim STMP As String
        Dim iPOSNO As Integer
        Dim iRESNO As Integer

        D_URIF_HENPIN = False

        Try
            ' strRESNO must be at least 13 characters long: 8 date characters, 1 POS digit and 4
            ' receipt digits. For example, 8 date characters followed by "30042" give iPOSNO 3 and
            ' iRESNO 42.
            STMP = Mid(strRESNO, 1, 8)
            ' Option Strict Off lets Mid's string go straight into an Integer; a non-digit
            ' character raises, and the Catch then returns False.
            iPOSNO = Mid(strRESNO, 9, 1)
            iRESNO = Mid(strRESNO, 10, 4)

            SQL = ""
            SQL = SQL & "UPDATE D_URIF"
            SQL = SQL & "   SET D0085 = '1'"
            ' Unlike D_URIF_TORIKESHI, the date, POS number and receipt number all come from the
            ' argument and not from SYS_EDATE and SYS_POS_NO, so a return can mark a header from
            ' another day or register.
            SQL = SQL & " WHERE D0010 = '" & Replace(STMP, "'", "''") & "'"
            SQL = SQL & "   AND D0020 =  " & CStr(iPOSNO)
            SQL = SQL & "   AND D0030 =  " & CStr(iRESNO)
            MSTDB.Execute(SQL)

            ' As with the cancel flag, True does not show that a row was actually updated.
            D_URIF_HENPIN = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_URIF_HENPIN", ex.Message)
            MSTDB_EX_MSG = "[売上メインデータ(D_URIF)更新(返品)]" & ex.Message

        End Try

    End Function

    '=====================================================================
    Function D_UMEI_INS() As Boolean
        '=====================================================================
        '   機能    :売掛データを更新する
        '   入力    :なし
        '   出力    :なし
        '   機能説明:
        '   備考    :
        '=====================================================================

        Dim SQL As String

        ' The function stays False on a failed insert, on any exhausted or non-retried failure,
        ' and when the validation check jumps to D_UMEI_INS_ENDPROC.
        D_UMEI_INS = False

        Try
            ' Counts how many times the line number D0040 has been bumped after a failed insert;
            ' at most 4 retries are allowed, so 5 attempts in all.
            Dim intRetry As Integer
            intRetry = 0

            Do
                Try
                    ' A receipt number from 10000 to 88887 with D1010 = 0 is logged and skipped.
                    ' For example, D0030 = 12000 with D1010 = 0 inserts nothing and returns False.
                    If D_UMEI.D0030 > 9999 And D_UMEI.D0030 < 88888 Then
                        If D_UMEI.D1010 = 0 Then
                            TraceOut("◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆", 0)
                            TraceOut("レシート番号が移設なのに施設コードがセットされていないものを除外", 0)
                            TraceOut("不正売掛データ RESNO=" & D_UMEI.D0030 & ",RZPT=" & D_UMEI.D1000 & ",患者=" & D_UMEI.D1020, 0)
                            TraceOut("◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆", 0)
                            ' The jump skips both the insert and the D_URIF update, and the
                            ' function's value is still False.
                            GoTo D_UMEI_INS_ENDPROC
                        End If
                    End If

                    ' Only receipt numbers below 10000 with both D1010 and D1020 set are checked.
                    ' The patient is looked up through DM_KNJA_GET, and D1010 is cleared when
                    ' DM_KNJA.D0120 is 0.
                    If D_UMEI.D0030 < 10000 And D_UMEI.D1010 <> 0 And D_UMEI.D1020 <> 0 Then
                        '通常売上の場合に、施設にも所属していないのに施設CDがセットされている場合には修正
                        If DM_KNJA_GET(D_UMEI.D1020, "") Then
                            If DM_KNJA.D0120 = 0 Then
                                TraceOut("◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆", 0)
                                TraceOut("施設に所属していないのに施設コードがセットされているものを修正", 0)
                                TraceOut("不正売掛データ RESNO=" & D_UMEI.D0030 & ",RZPT=" & D_UMEI.D1000 & ",施設=" & D_UMEI.D1010 & ",患者=" & D_UMEI.D1020, 0)
                                TraceOut("◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆◆", 0)
                                ' This changes the shared D_UMEI record, so the caller sees D1010
                                ' = 0 after the call as well.
                                D_UMEI.D1010 = 0
                            End If
                        End If
                    End If

                    ' The column list and the VALUES list below must stay in the same order and
                    ' have the same count, because values are matched by position.
                    SQL = ""
                    SQL = SQL & "INSERT INTO D_UMEI"
                    SQL = SQL & "(D0010"
                    SQL = SQL & ",D0020"
                    SQL = SQL & ",D0030"
                    SQL = SQL & ",D0040"
                    SQL = SQL & ",D0050"
                    SQL = SQL & ",D0060"
                    SQL = SQL & ",D0070"
                    SQL = SQL & ",D0080"
                    SQL = SQL & ",D0090"
                    SQL = SQL & ",D0100"
                    SQL = SQL & ",D0110"
                    SQL = SQL & ",D0115"
                    SQL = SQL & ",D0120"
                    SQL = SQL & ",D0130"
                    SQL = SQL & ",D0140"
                    SQL = SQL & ",D0150"
                    SQL = SQL & ",D0160"
                    SQL = SQL & ",D0170"
                    SQL = SQL & ",D0180"
                    SQL = SQL & ",D0190"
                    SQL = SQL & ",D0200"
                    SQL = SQL & ",D0210"
                    SQL = SQL & ",D0220"
                    SQL = SQL & ",D0230"
                    SQL = SQL & ",D0240"
                    SQL = SQL & ",D0250"
                    SQL = SQL & ",D0260"
                    SQL = SQL & ",D0270"
                    SQL = SQL & ",D1000"
                    SQL = SQL & ",D1010"
                    SQL = SQL & ",D1020"
                    SQL = SQL & ",D1030"
                    SQL = SQL & ",D1040"
                    SQL = SQL & ",D1050"
                    SQL = SQL & ",D1060"
                    SQL = SQL & ",D1070"
                    SQL = SQL & ",D1080"
                    SQL = SQL & ",D1090"
                    SQL = SQL & ",D1100"
                    SQL = SQL & ",D1110"
                    SQL = SQL & ",D1120"        '計上時間
                    SQL = SQL & ",D1130"
                    SQL = SQL & ",D1140"
                    SQL = SQL & ",D1150"
                    SQL = SQL & ",D1160"
                    SQL = SQL & ",D1170"
                    SQL = SQL & ",D1180"
                    SQL = SQL & ",D1190"
                    SQL = SQL & ",D1200"
                    SQL = SQL & ",D1210"
                    SQL = SQL & ",D1220"
                    SQL = SQL & ",D1230"
                    SQL = SQL & ",D1240"
                    SQL = SQL & ",D1250"
                    SQL = SQL & ",D1260"
                    SQL = SQL & ",D1270"
                    SQL = SQL & ",D1280"
                    SQL = SQL & ",D1290"
                    SQL = SQL & ",D1300"
                    SQL = SQL & ")"

                    SQL = SQL & " VALUES "
                    ' Text columns are quoted with single quotes doubled; numeric columns are
                    ' added with no quotes, so they must be numeric values.
                    SQL = SQL & "('" & Replace(D_UMEI.D0010, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D0020
                    SQL = SQL & ", " & D_UMEI.D0030
                    SQL = SQL & ", " & D_UMEI.D0040
                    SQL = SQL & ", " & D_UMEI.D0050
                    SQL = SQL & ",'" & Replace(D_UMEI.D0060, "'", "''") & "'"
                    SQL = SQL & ",'" & D_UMEI.D0070.Replace("'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D0080
                    SQL = SQL & ", " & D_UMEI.D0090
                    SQL = SQL & ", " & D_UMEI.D0100
                    SQL = SQL & ",'" & Replace(D_UMEI.D0110, "'", "''") & "'"
                    SQL = SQL & " ," & D_UMEI.D0115
                    SQL = SQL & ",'" & Replace(D_UMEI.D0120, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D0130, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D0140, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D0150
                    SQL = SQL & ", " & D_UMEI.D0160
                    SQL = SQL & ", " & D_UMEI.D0170
                    SQL = SQL & ", " & D_UMEI.D0180
                    SQL = SQL & ",'" & Replace(D_UMEI.D0190, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D0200
                    SQL = SQL & ", " & D_UMEI.D0210
                    SQL = SQL & ", " & D_UMEI.D0220
                    SQL = SQL & ", " & D_UMEI.D0230
                    SQL = SQL & ", " & D_UMEI.D0240
                    SQL = SQL & ", " & D_UMEI.D0250
                    SQL = SQL & ", " & D_UMEI.D0260
                    SQL = SQL & ", " & D_UMEI.D0270
                    SQL = SQL & ",'" & Replace(D_UMEI.D1000, "'", "''") & "'"
                    SQL = SQL & " ," & D_UMEI.D1010
                    SQL = SQL & ", " & D_UMEI.D1020
                    SQL = SQL & ",'" & Replace(D_UMEI.D1030, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D1040, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D1050, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1060
                    SQL = SQL & ", " & D_UMEI.D1070
                    SQL = SQL & ", " & D_UMEI.D1080
                    SQL = SQL & ",'" & Replace(D_UMEI.D1090, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D1100, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1110
                    ' D1120 always gets the current hour as two digits, for example 14 at 14:05,
                    ' and D_UMEI.D1120 is not used.
                    SQL = SQL & ", " & Now.ToString("HH")
                    SQL = SQL & ",'" & Replace(D_UMEI.D1130, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1140
                    SQL = SQL & ",'" & Replace(D_UMEI.D1150, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D1160, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1170
                    SQL = SQL & ", " & D_UMEI.D1180
                    SQL = SQL & ", " & D_UMEI.D1190
                    SQL = SQL & ",'" & Replace(D_UMEI.D1200, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(D_UMEI.D1210, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1220
                    SQL = SQL & ", " & D_UMEI.D1230
                    SQL = SQL & ", " & D_UMEI.D1240
                    SQL = SQL & ",'" & Replace(D_UMEI.D1250, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1260
                    SQL = SQL & ",'" & Replace(D_UMEI.D1270, "'", "''") & "'"
                    SQL = SQL & ", " & D_UMEI.D1280
                    SQL = SQL & ", " & D_UMEI.D1290
                    SQL = SQL & ", " & D_UMEI.D1300
                    SQL = SQL & ")"
                    ' The statement is passed to URIAGE_WORKDATA_WRITE before it runs, so it is
                    ' passed on even when the insert later fails.
                    URIAGE_WORKDATA_WRITE(SQL)

                    MSTDB.Execute(SQL)

                    D_UMEI_INS = True

                    ' A successful insert ends the loop with True.
                    Exit Do

                Catch ex As Exception

                    Call ERROR_MESSAGE("", "D_UMEI_INS", ex.Message)
                    MSTDB_EX_MSG = "[売上明細データ(D_UMEI)更新]" & ex.Message

                    ' The key of the failed row is traced on every failure, including each retry.
                    Call TraceOut(D_UMEI.D0010 & "," & D_UMEI.D0020 & "," & D_UMEI.D0030 & "," & D_UMEI.D0040, 0)

                    ' Only receipt numbers above 9999 are retried. For example, a failed insert
                    ' with D0040 = 3 moves to D0040 = 4, sets D_URIF.D0150 = 4 and writes 4 into
                    ' the D_URIF header's D0150, then tries the insert again.
                    If D_UMEI.D0030 > 9999 AndAlso intRetry < 4 Then
                        intRetry = intRetry + 1
                        ' The raised line number stays in D_UMEI and D_URIF after the function
                        ' returns, so callers see the number that was finally used.
                        D_UMEI.D0040 = D_UMEI.D0040 + 1
                        D_URIF.D0150 = D_UMEI.D0040

                        SQL = ""
                        SQL = "UPDATE D_URIF SET"
                        SQL = SQL & " D0150 =  " & D_URIF.D0150
                        SQL = SQL & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"
                        SQL = SQL & "   AND D0020 =  " & D_UMEI.D0020
                        SQL = SQL & "   AND D0030 =  " & D_UMEI.D0030

                        ' This update runs inside the Catch, so if it throws, the outer Catch
                        ' reports it and the function returns False.
                        MSTDB.Execute(SQL)

                        ' The next pass runs the validation again and rebuilds the INSERT with the
                        ' new D0040.
                        Continue Do
                    End If

                    ' A failure with a receipt number of 9999 or less, or a fifth failure, ends
                    ' the loop with False.
                    Exit Do

                End Try
            Loop

        Catch ex As Exception

            Call ERROR_MESSAGE("", "D_UMEI_INS", ex.Message)
            ' This branch is reached only when the D_URIF update inside the inner Catch raises.
            MSTDB_EX_MSG = "[売上メインデータ(D_URIF)更新]" & ex.Message

        End Try

' The validation jump lands here, after the Try, so the function returns its current value, which
' is False.
D_UMEI_INS_ENDPROC:

    End Function

    '=====================================================================
    Function D_UMEI_UPD_KURIKOSHI() As Boolean
        '=====================================================================
        '   機能    :売掛レコードを更新する（売掛繰越し処理）
        '   入力    :なし
        '   出力    :なし
        '   機能説明:
        '   備考    :
        '=====================================================================
        Dim SQL As String

        ' The function returns False unless the UPDATE runs without an exception.
        D_UMEI_UPD_KURIKOSHI = False

        Try
            SQL = ""
            SQL = SQL & "UPDATE D_UMEI"

            ' An empty D1000 updates one detail row by its four-part key. A non-empty D1000
            ' updates every row sharing D1000, D1010, D1020 and D1030, which can be many rows.
            If D_UMEI.D1000 = "" Then
                ' When D1050 is "9", only D1050 is written, and D1040 and D0080 keep their stored
                ' values.
                If D_UMEI.D1050 = "9" Then
                    SQL = SQL & "   SET D1050 = '" & Replace(D_UMEI.D1050, "'", "''") & "'"
                Else
                    SQL = SQL & "   SET D1040 = '" & Replace(D_UMEI.D1040, "'", "''") & "'"
                    SQL = SQL & "     , D1050 = '" & Replace(D_UMEI.D1050, "'", "''") & "'"
                End If
                SQL = SQL & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"
                SQL = SQL & "   AND D0020 =  " & D_UMEI.D0020
                SQL = SQL & "   AND D0030 =  " & D_UMEI.D0030
                SQL = SQL & "   AND D0040 =  " & D_UMEI.D0040

            Else

                If D_UMEI.D1050 = "9" Then
                    SQL = SQL & "   SET D1050 = '" & Replace(D_UMEI.D1050, "'", "''") & "'"
                Else
                    ' In the group mode, D0080 is also reset to 0 unless D1050 is "9".
                    SQL = SQL & "   SET D0080 =  0"
                    SQL = SQL & "     , D1040 = '" & Replace(D_UMEI.D1040, "'", "''") & "'"
                    SQL = SQL & "     , D1050 = '" & Replace(D_UMEI.D1050, "'", "''") & "'"
                End If
                ' The group key has no date or receipt number, so the update reaches across dates
                ' and receipts.
                SQL = SQL & " WHERE D1000 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                SQL = SQL & "   AND D1010 =  " & D_UMEI.D1010
                SQL = SQL & "   AND D1020 =  " & D_UMEI.D1020
                SQL = SQL & "   AND D1030 = '" & Replace(D_UMEI.D1030, "'", "''") & "'"

            End If

            ' As elsewhere, the number of affected rows is not checked.
            MSTDB.Execute(SQL)

            D_UMEI_UPD_KURIKOSHI = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "D_UMEI_UPD_KURIKOSHI", ex.Message)
            MSTDB_EX_MSG = "[売掛繰越し更新(D_UMEI)]" & ex.Message

        End Try

    End Function

    '=====================================================================
    Function D_UMEI_UPD_KAIGO() As Boolean
        '=====================================================================
        '   機能    :売掛レコードを更新する（介護金額更新）
        '   入力    :なし
        '   出力    :なし
        '   機能説明:
        '   備考    :
        '=====================================================================
        Dim SQL As String

        ' The function returns False unless the UPDATE runs without an exception.
        D_UMEI_UPD_KAIGO = False

        Try
            SQL = ""
            SQL = SQL & "UPDATE D_UMEI"
            ' Only D0070 and D1140 change; the row is found by the same four-part key that
            ' D_UMEI_INS used to insert it.
            SQL = SQL & "   SET D0070 = '" & Replace(D_UMEI.D0070, "'", "''") & "'"
            SQL = SQL & "     , D1140 =  " & D_UMEI.D1140
            SQL = SQL & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"
            SQL = SQL & "   AND D0020 =  " & D_UMEI.D0020
            SQL = SQL & "   AND D0030 =  " & D_UMEI.D0030
            SQL = SQL & "   AND D0040 =  " & D_UMEI.D0040

            ' If no row matches the key, nothing changes and the function still returns True.
            MSTDB.Execute(SQL)

            D_UMEI_UPD_KAIGO = True

        Catch ex As Exception

            Call ERROR_MESSAGE("", "D_UMEI_UPD_KAIGO", ex.Message)
            MSTDB_EX_MSG = "[売掛介護金額更新(D_UMEI)]" & ex.Message

        End Try

    End Function

End Module
