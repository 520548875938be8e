' Maintains the D_TANA, D_TKEI, D_BZAI and D_ZMEI tables by building SQL strings and running them
' through MSTDB.Execute. Each Boolean function starts at False and switches to True only after its
' statement runs; exceptions go to ERROR_MESSAGE with a routine name, so callers see only the
' flag. Write routines take their values from shared module records (D_TANA, D_BZAI), which the
' caller must fill first, and read routines fill shared records or the D_TKEI_TB array with
' D_TKEI_CNT. D_TANA_SYUKEI rebuilds D_TKEI from grouped D_TANA totals for D_TKEI_GETALL to load,
' and ZAIKO_MEISAI_SAKUSEI works out a date range and passes it to ZAIKO_MEISAI_SAKUSEI2, which
' regenerates D_ZMEI rows from sales detail.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module mod72MPOSDAT
    '   【機能】D_TANA(棚ファイル)更新処理
    '   【引数】なし
    '   【戻値】True   ：　更新成功
    '           False  ：　更新失敗
    '   【備考】
    Public Function D_TANA_UPD() As Boolean

        Dim strSQL As String

        D_TANA_UPD = False

        Try
            strSQL = ""
            ' Writes D0020 through D0070 from the shared D_TANA record, keyed by D0010. D0030 and
            ' D0010 are written unquoted as numbers and the others as quoted text, so the caller
            ' must set all six fields beforehand.
            strSQL = strSQL & "UPDATE D_TANA"
            strSQL = strSQL & "   SET D0020 = '" & Replace(D_TANA.D0020, "'", "''") & "'"
            strSQL = strSQL & "   ,   D0030 =  " & CStr(D_TANA.D0030)
            strSQL = strSQL & "   ,   D0040 = '" & Replace(D_TANA.D0040, "'", "''") & "'"
            strSQL = strSQL & "   ,   D0050 = '" & Replace(D_TANA.D0050, "'", "''") & "'"
            strSQL = strSQL & "   ,   D0060 = '" & Replace(D_TANA.D0060, "'", "''") & "'"
            strSQL = strSQL & "   ,   D0070 = '" & Replace(D_TANA.D0070, "'", "''") & "'"
            ' If no row has this D0010, Execute still succeeds and the function returns True, so
            ' updating zero rows is not reported as a failure.
            strSQL = strSQL & " WHERE D0010 =  " & CStr(D_TANA.D0010)
            MSTDB.Execute(strSQL)

            D_TANA_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_TANA_UPD", ex.Message)
        End Try
    End Function
    '   【機能】棚ファイル　１レコード削除
    '   【引数】なし
    '   【戻値】True   :削除成功
    '           False  :削除失敗
    '   【備考】なし
    Public Function D_TANA_MEISAI_DEL(ByVal intSEQBAN As Integer) As Boolean

        Dim strSQL As String

        D_TANA_MEISAI_DEL = False

        Try
            'SQL文の発行
            strSQL = ""
            ' Removes the single row whose D0010 equals the given number; a number that matches
            ' nothing still returns True.
            strSQL = "DELETE FROM D_TANA WHERE D0010 = " & intSEQBAN
            MSTDB.Execute(strSQL)

            D_TANA_MEISAI_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_TANA_DEL", ex.Message)
        End Try

    End Function
    '   【機能】棚ファイル削除処理
    '**************************************************************************
    Public Function D_TANA_DEL(Optional ByVal strTANABAN As String = "") As Boolean

        Dim strSQL As String

        D_TANA_DEL = False

        Try
            'SQL文の発行
            strSQL = ""
            strSQL = "DELETE FROM D_TANA"
            ' With the default empty strTANABAN no WHERE clause is added and every D_TANA row is
            ' deleted. Otherwise the value is appended unquoted, so it is compared as a numeric
            ' literal against D0080 and must be numeric text.
            If strTANABAN <> "" Then
                strSQL = strSQL & " WHERE D0080 = " & strTANABAN
            End If
            MSTDB.Execute(strSQL)

            D_TANA_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_TANA_DEL", ex.Message)
        End Try

    End Function
    '   【機能】在庫概算計算
    '   【引数】なし
    '   【戻値】True  :成功
    '           False :失敗
    '   【備考】通常の「在庫計算処理」と同じ
    Public Function D_TANA_SYUKEI(ByVal KISYU As String, ByVal KUBUN As String, ByVal TANABI As String) As Boolean

        Dim strSQL As String

        D_TANA_SYUKEI = False

        Try
            strSQL = ""
            ' D_TKEI is emptied completely, whatever KISYU and KUBUN are, before the totals are
            ' rebuilt, so totals stored earlier for other pairs are lost too.
            strSQL = "DELETE FROM D_TKEI"
            MSTDB.Execute(strSQL)

            strSQL = ""
            ' Produces one row per distinct D0020 with its summed D0030. For example, D_TANA rows
            ' (A,3), (A,5) and (B,2) give A→8 and B→2.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D0020      AS S0020"
            strSQL = strSQL & ", SUM(D0030) AS S0030"
            strSQL = strSQL & "  FROM D_TANA GROUP BY D0020"

            RS_D_TANA = MSTDB.Execute(strSQL)
            With RS_D_TANA
                Do Until .EOF

                    ' A null group key is stored as empty text and a null sum as 0. CInt rounds a
                    ' fractional sum, and a sum outside Integer range throws and is handled by the
                    ' Catch.
                    If IsDBNull(.Fields("S0020").Value) = True Then
                        D_TKEI.D0040 = ""
                    Else
                        D_TKEI.D0040 = .Fields("S0020").Value
                    End If
                    If IsDBNull(.Fields("S0030").Value) = True Then
                        D_TKEI.D0050 = 0
                    Else
                        D_TKEI.D0050 = CInt(.Fields("S0030").Value)
                    End If

                    strSQL = ""
                    strSQL = strSQL & "INSERT INTO D_TKEI"
                    strSQL = strSQL & "(D0010"
                    strSQL = strSQL & ",D0020"
                    strSQL = strSQL & ",D0030"
                    strSQL = strSQL & ",D0040"
                    strSQL = strSQL & ",D0050"
                    strSQL = strSQL & ")"
                    strSQL = strSQL & " VALUES "
                    ' Every grouped row is inserted with the same KISYU, KUBUN and TANABI. D_TKEI
                    ' therefore holds one set of totals tagged with these three values, which
                    ' D_TKEI_GETALL later filters by KISYU and KUBUN.
                    strSQL = strSQL & "('" & Replace(KISYU, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(KUBUN, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(TANABI, "'", "''") & "'"
                    strSQL = strSQL & ",'" & Replace(D_TKEI.D0040, "'", "''") & "'"
                    strSQL = strSQL & ", " & D_TKEI.D0050
                    strSQL = strSQL & ")"
                    MSTDB.Execute(strSQL)

                    .MoveNext()

                Loop

                .Close()

            End With


            D_TANA_SYUKEI = True

        Catch ex As Exception
            ' The recordset is closed only if it was assigned and is still open. Any D_TKEI rows
            ' inserted before the error have already been executed and stay in the table.
            If Not RS_D_TANA Is Nothing AndAlso RS_D_TANA.State <> ObjectStateEnum.adStateClosed Then RS_D_TANA.Close()
            Call ERROR_MESSAGE("", "D_TANA_SYUKEI", ex.Message)
        End Try

    End Function
    '   【機能】D_TKEIの全ての内容をワークテーブルにコピー
    '   【引数】KISYU   :金額・点数区分
    '           KUBUN   :部分等区分
    '   【戻値】True   ：　更新成功
    '           False  ：　更新失敗
    '   【備考】
    Public Function D_TKEI_GETALL(ByVal KISYU As String, ByVal KUBUN As String) As Boolean

        Dim strSQL As String
        Dim intCNT As Short

        D_TKEI_GETALL = False

        Try
            strSQL = ""
            ' Loads only the rows for the given pair, ordered by D0040, which holds the grouped
            ' D_TANA.D0020 key written by D_TANA_SYUKEI.
            strSQL = strSQL & "SELECT * FROM D_TKEI"
            strSQL = strSQL & " WHERE D0010 = '" & Replace(KISYU, "'", "''") & "'"
            strSQL = strSQL & "   AND D0020 = '" & Replace(KUBUN, "'", "''") & "'"
            strSQL = strSQL & " ORDER BY D0040"

            RS_D_TKEI = MSTDB.Execute(strSQL)

            ' D_TKEI_TB grows by one element per row through ReDim Preserve, with intCNT as the
            ' next index. Because intCNT is Short, more than 32767 rows overflow and end up in the
            ' Catch.
            intCNT = 0
            With RS_D_TKEI
                Do Until .EOF
                    '
                    ReDim Preserve D_TKEI_TB(intCNT)

                    '
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_TKEI_TB(intCNT).D0010 = ""
                    Else
                        D_TKEI_TB(intCNT).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        D_TKEI_TB(intCNT).D0020 = ""
                    Else
                        D_TKEI_TB(intCNT).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_TKEI_TB(intCNT).D0030 = ""
                    Else
                        D_TKEI_TB(intCNT).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        D_TKEI_TB(intCNT).D0040 = ""
                    Else
                        D_TKEI_TB(intCNT).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        D_TKEI_TB(intCNT).D0050 = 0
                    Else
                        D_TKEI_TB(intCNT).D0050 = .Fields("D0050").Value
                    End If

                    '
                    intCNT = intCNT + 1
                    '
                    .MoveNext()

                Loop

                .Close()

                ' D_TKEI_CNT is set only after the whole loop finishes. With no matching rows it
                ' becomes 0 and D_TKEI_TB keeps its earlier contents, so readers must bound their
                ' loops by D_TKEI_CNT and not by the array length.
                D_TKEI_CNT = intCNT
            End With

            D_TKEI_GETALL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_TKEI_GETALL", ex.Message)
        End Try

    End Function
    '   【機能】D_BZAI(部門別在庫金額ファイル)からデータを返す
    '   【引数】strYYMM  :年月
    '           intBUMON :部門
    '   【戻値】True   ：　読込成功
    '           False  ：　読込失敗
    '   【備考】
    Public Function D_BZAI_GET(ByVal strYYMM As String, ByVal intBUMON As Integer) As Boolean

        Dim strSQL As String

        D_BZAI_GET = False

        Try
            '
            strSQL = "SELECT * FROM D_BZAI WHERE D0010 = '" & Replace(strYYMM, "'", "''") & "' AND D0020 = " & intBUMON
            RS_D_BZAI = MSTDB.Execute(strSQL)
            With RS_D_BZAI
                ' D_BZAI is filled only when a row exists. A missing row and a failed query both
                ' return False, and only the failure also shows an error message.
                If Not .EOF Then
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        D_BZAI.D0010 = CInt("")
                    Else
                        D_BZAI.D0010 = CStr(.Fields("D0010").Value)
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        ' A null department is stored as the text "0", and a present one is passed
                        ' through CInt and then converted back to text.
                        D_BZAI.D0020 = CStr(0)
                    Else
                        D_BZAI.D0020 = CStr(CInt(.Fields("D0020").Value))
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        D_BZAI.D0030 = 0
                    Else
                        D_BZAI.D0030 = .Fields("D0030").Value
                    End If
                    D_BZAI_GET = True
                End If
                .Close()
            End With

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_BZAI_GET", ex.Message)
        End Try

    End Function
    '   【機能】D_BZAIデータ挿入
    '   【引数】なし
    '   【戻値】True   ：　挿入成功
    '           False  ：　挿入失敗
    '   【備考】
    Public Function D_BZAI_INS() As Boolean

        Dim strSQL As String

        D_BZAI_INS = False

        Try
            '
            strSQL = ""
            ' Inserts the shared D_BZAI record as a new row: D0010 quoted, D0020 and D0030
            ' unquoted. The caller must fill all three fields first.
            strSQL = strSQL & "INSERT INTO D_BZAI"
            strSQL = strSQL & "(D0010"
            strSQL = strSQL & ",D0020"
            strSQL = strSQL & ",D0030"
            strSQL = strSQL & ")"
            strSQL = strSQL & " VALUES "
            strSQL = strSQL & "('" & CStr(D_BZAI.D0010) & "'"
            strSQL = strSQL & ", " & D_BZAI.D0020
            strSQL = strSQL & ", " & CStr(D_BZAI.D0030)
            strSQL = strSQL & ")"
            MSTDB.Execute(strSQL)

            D_BZAI_INS = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_BZAI_INS", ex.Message)
        End Try

    End Function
    '   【機能】D_BZAI(部門別在庫金額ファイル)更新処理
    '   【引数】なし
    '   【戻値】True   ：　更新成功
    '           False  ：　更新失敗
    '   【備考】
    Public Function D_BZAI_UPD() As Boolean

        Dim strSQL As String

        D_BZAI_UPD = False

        Try
            strSQL = ""
            strSQL = strSQL & "UPDATE D_BZAI"
            ' Only the amount D0030 is rewritten for the year-month and department key. A key with
            ' no row still returns True.
            strSQL = strSQL & "   SET D0030  =  " & CStr(D_BZAI.D0030)
            strSQL = strSQL & " WHERE D0010  = '" & CStr(D_BZAI.D0010) & "'"
            strSQL = strSQL & "   AND D0020  =  " & D_BZAI.D0020
            MSTDB.Execute(strSQL)

            D_BZAI_UPD = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_BZAI_UPD", ex.Message)
        End Try
    End Function
    '   【機能】D_BZAI(部門別在庫金額ファイル)削除処理
    '**************************************************************************
    Public Function D_BZAI_DEL(ByVal strYYMM As String) As Boolean

        Dim strSQL As String

        D_BZAI_DEL = False

        Try
            'SQL文の発行
            strSQL = ""
            ' Deletes every department's row for the given year-month in a single statement.
            strSQL = "DELETE FROM D_BZAI WHERE D0010 = '" & Replace(strYYMM, "'", "''") & "'"
            MSTDB.Execute(strSQL)

            D_BZAI_DEL = True

        Catch ex As Exception
            Call ERROR_MESSAGE("", "D_BZAI_DEL", ex.Message)
        End Try

    End Function
    '
    Public Sub ZAIKO_MEISAI_SAKUSEI(Optional ByVal strZDATE As String = "")

        Dim strEDATE As String

        Try
            ' SYS_EDATE is taken as an eight-digit yyyymmdd string and reformatted to yyyy/mm/dd.
            ' A non-empty strZDATE in the same format replaces it.
            strEDATE = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)
            If strZDATE <> "" Then
                strEDATE = Mid(strZDATE, 1, 4) & "/" & Mid(strZDATE, 5, 2) & "/" & Mid(strZDATE, 7, 2)
            End If

            '月末以降の時
            If strEDATE < M_SYSF_TB(83).PARA1 Then strEDATE = M_SYSF_TB(83).PARA1

            ' Because both values are zero-padded yyyy/mm/dd strings, the string comparison just
            ' above orders them like dates. The end is raised to M_SYSF_TB(83).PARA1 when it is
            ' earlier, so the range passed on never ends before its start.
            Call ZAIKO_MEISAI_SAKUSEI2(M_SYSF_TB(83).PARA1, strEDATE)

        Catch ex As Exception
            Call ERROR_MESSAGE("", "ZAIKO_MEISAI_SAKUSEI", ex.Message)
        End Try

    End Sub
    '   【機能】在庫残明細作成処理
    '   【引数】strSTART,strEND ;処理日期間
    '   【戻値】なし
    '   【備考】メーカーコードの空白対応
    Public Sub ZAIKO_MEISAI_SAKUSEI2(ByVal strSTART As String, ByVal strEND As String)

        ' 変数宣言
        Dim strSMONTH As String
        Dim strEMONTH As String

        Dim strFLDAT As String

        Try
            ' Strips the slashes back to yyyymmdd to match the format of D_UMEI.D0010 used in the
            ' query below.
            strSMONTH = Mid(strSTART, 1, 4) & Mid(strSTART, 6, 2) & Mid(strSTART, 9, 2)
            strEMONTH = Mid(strEND, 1, 4) & Mid(strEND, 6, 2) & Mid(strEND, 9, 2)

            'D_ZMEIの月末の４レコード破棄
            strFLDAT = "DELETE FROM D_ZMEI WHERE D0030 = '" & Replace(strEND, "'", "''") & "' AND D0040 = 4"
            ' Deletes the D0040 = 4 rows already stored for the end date before they are
            ' regenerated below, so running the routine again for the same date does not duplicate
            ' them. Rows with other D0040 values are left alone.
            MSTDB.Execute(strFLDAT)

            '同一ＰＣ内で同時に併行処理するレコードを初期化する ----
            MySQL_MODE = "mline"
            'MYSQLバッファークリア
            MySQL_SQL_CNT = 0
            'アップロード有りの時
            If SYS_UPLOAD_KBN Then
                'MYSQL予約
                strFLDAT = "DELETE FROM D_ZMEI WHERE D0030 = '" & Replace(strEND, "'", "''") & "' %a% D0040 = 4"
                ' When uploads are enabled, the same delete is queued through MySQL_SQL_SET with
                ' %a% in place of AND and extra chain and userid conditions. If queuing fails the
                ' Sub exits here, after the local delete above has already run.
                strFLDAT = strFLDAT & " %a% chain  = " & SYS_UPLOAD_CHAIN
                strFLDAT = strFLDAT & " %a% userid = " & SYS_USERID_BACK
                If MySQL_SQL_SET("D_ZMEI", strFLDAT, 1) = False Then
                    Exit Sub
                End If
            End If
            '---------------------------------------------------------------------------------

            strFLDAT = ""
            ' Totals sales detail for the end date only. D_UMEI joins its header D_URIF on all
            ' three key columns, and only headers with D0080 = '0' and D0090 = 0 are kept. Groups
            ' are per date and D0060, with quantity and BAIKA summed and GENKA taken as the
            ' maximum. HAVING drops groups whose code is empty.
            strFLDAT = strFLDAT & "SELECT"
            strFLDAT = strFLDAT & "  D_UMEI.D0060 AS JANCD"
            strFLDAT = strFLDAT & ", D_UMEI.D0010 AS EDATE"
            strFLDAT = strFLDAT & ", SUM(D_UMEI.D0080) AS SURYO"
            strFLDAT = strFLDAT & ", SUM(D_UMEI.D0240) AS BAIKA"
            strFLDAT = strFLDAT & ", MAX(D_UMEI.D0100) AS GENKA"
            strFLDAT = strFLDAT & "  FROM D_UMEI INNER Join D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)"
            strFLDAT = strFLDAT & " WHERE D_UMEI.D0010 = '" & Replace(strEMONTH, "'", "''") & "'"
            strFLDAT = strFLDAT & "   AND D_URIF.D0080 = '0'"
            strFLDAT = strFLDAT & "   AND D_URIF.D0090 =  0"
            strFLDAT = strFLDAT & " GROUP BY D_UMEI.D0010, D_UMEI.D0060"
            strFLDAT = strFLDAT & " HAVING D_UMEI.D0060 <>''"
            RS_D_UMEI = MSTDB.Execute(strFLDAT)
            With RS_D_UMEI
                Do Until .EOF
                    '在庫残明細レコードの作成
                    D_ZMEI.D0010 = strSTART

                    If IsDBNull(RS_D_UMEI.Fields("JANCD").Value) = True Then
                        D_ZMEI.D0020 = ""
                    Else
                        D_ZMEI.D0020 = RS_D_UMEI.Fields("JANCD").Value
                    End If
                    If IsDBNull(RS_D_UMEI.Fields("EDATE").Value) = True Then
                        strFLDAT = ""
                    Else
                        strFLDAT = RS_D_UMEI.Fields("EDATE").Value
                    End If
                    D_ZMEI.D0030 = Mid(strFLDAT, 1, 4) & "/" & Mid(strFLDAT, 5, 2) & "/" & Mid(strFLDAT, 7, 2)
                    D_ZMEI.D0040 = 4
                    D_ZMEI.D0050 = 0
                    If IsDBNull(RS_D_UMEI.Fields("SURYO").Value) = True Then
                        D_ZMEI.D0060 = 0
                    Else
                        D_ZMEI.D0060 = RS_D_UMEI.Fields("SURYO").Value
                    End If
                    ' Quantities are stored negated, so a summed 5 becomes -5.
                    D_ZMEI.D0060 = D_ZMEI.D0060 * -1
                    If IsDBNull(RS_D_UMEI.Fields("GENKA").Value) = True Then
                        D_ZMEI.D0070 = 0
                    Else
                        ' CInt rounds the maximum cost to a whole number.
                        D_ZMEI.D0070 = CInt(RS_D_UMEI.Fields("GENKA").Value)
                    End If
                    '単位数対応 2014/10/16 ----------------------------------------------------
                    If M_ITEM_GET(D_ZMEI.D0020) = True Then
                        If M_ITEM.D0210 <> "" Then
                            If IsNumeric(M_ITEM.D0160) Then
                                D_ZMEI.D0020 = M_ITEM.D0210
                                D_ZMEI.D0060 = D_ZMEI.D0060 * M_ITEM.D0160
                                D_ZMEI.D0070 = D_ZMEI.D0070 / M_ITEM.D0160
                            End If
                        End If
                    End If
                    '--------------------------------------------------------------------------
                    D_ZMEI.D0080 = D_ZMEI.D0030
                    D_ZMEI.D0090 = 0
                    D_ZMEI.D0100 = ""
                    If IsDBNull(RS_D_UMEI.Fields("BAIKA").Value) = True Then
                        D_ZMEI.D0110 = 0
                    Else
                        D_ZMEI.D0110 = RS_D_UMEI.Fields("BAIKA").Value
                    End If
                    ' D0120 stores SYS_EDATE unchanged in its eight-digit form, unlike the slashed
                    ' dates in D0030 and D0080.
                    D_ZMEI.D0120 = SYS_EDATE
                    ' The return value of D_ZMEI_INS is not checked, so the loop moves on to the
                    ' next group whatever it returns.
                    Call D_ZMEI_INS()

                    .MoveNext()

                Loop

                '
                .Close()

            End With

        Catch ex As Exception
            Call ERROR_MESSAGE("", "ZAIKO_MEISAI_SAKUSEI2", ex.Message)
        End Try

    End Sub
End Module
