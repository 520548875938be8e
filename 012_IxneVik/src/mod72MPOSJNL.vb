' Copies electronic journal files into the D_JRNL table and reads them back. D_JRNL_SELECT_REPORT
' opens one file per day in a date range, decrypts each line, cuts it into fixed-width fields in
' D_EJRNL_W and calls D_JRNL_INS for it; when asked, D_JRNL_DEL empties the table first.
' D_JRNL_GETALL then queries the table with the filter values in K_RESNO1, K_RESNO2, K_JOUKEN and
' K_MOJI and fills D_JRNL. All three database routines choose LCLDB or MSTDB by the same test, so
' with unchanged settings they work on the same database. Status text and record count are
' reported through SYS_JRNL_ERROR and SYS_JRNL_KENSU.
Option Strict Off
Option Explicit On
Module mod72MPOSJNL
    '********************************************************************************
    '    電子ジャーナルファイル定義
    '********************************************************************************
    Public Structure D_JRNL_REC
        ''' <summary>
        ''' The fields follow the D0010–D0100 column names that D_JRNL_INS writes. D0060 is a Short,
        ''' while every other field is a String.
        ''' </summary>
        Dim D0010 As String
        Dim D0020 As String
        Dim D0030 As String
        Dim D0040 As String
        Dim D0050 As String
        Dim D0055 As String
        Dim D0060 As Short
        Dim D0070 As String
        Dim D0080 As String
        Dim D0090 As String
        Dim D0100 As String
    End Structure

    Public RS_D_JRNL As ADODB.Recordset
    Public D_JRNL2 As D_JRNL_REC
    Public D_JRNL_END As D_JRNL_REC
    Public D_JRNL_B() As D_JRNL_REC
    Public D_JRNL_B_COUNT As Integer
    Public SYS_JRNL_ERROR As String     '電子ジャーナルエラー
    ''' <summary>
    ''' This is a String, yet it is assigned numbers below; with Option Strict Off they are
    ''' converted implicitly.
    ''' </summary>
    Public SYS_JRNL_KENSU As String     '電子ジャーナル件数

    '***************************************************************************************
    '    機能　：電子ジャーナルをテーブルにセットする
    '    引数　：w_SELDATE   From（yyyyMMdd）
    '            w_SELDATE2　To（yyyyMMdd）
    '            w_POSNO     POS機NO
    '            w_USERID    ユーザーID
    '            w_DELKBN    0 = 既存データを削除する
    '    戻り値：True = 正常
    '            False= 異常
    '
    '***************************************************************************************
    Public Function D_JRNL_SELECT_REPORT(ByVal w_SELDATE As String, _
                                         ByVal w_SELDATE2 As Integer, _
                                         ByVal w_POSNO As Integer, _
                                         ByVal w_USERID As Integer, _
                                         ByVal w_DELKBN As Integer) As Boolean

        Dim d_janoFile As String
        Dim wkRec As String
        Dim wkRECNO As String
        Dim wkRECCHK As Integer

        ' The result is False after a failed insert or an exception, and True only after every day
        ' in the range has been processed.
        D_JRNL_SELECT_REPORT = False

        Try
            '開始終了日時を作成する 20180302
            Dim wkDate1 As Date = CDate(Mid(w_SELDATE, 1, 4) & "/" & Mid(w_SELDATE, 5, 2) & "/" & Mid(w_SELDATE, 7, 2))
            ' w_SELDATE2 arrives as an Integer and is turned back into yyyyMMdd text before
            ' slicing. For example, a start and end two days apart give wkDateCnt = 3. If the end
            ' is before the start, the count is zero or negative, the loop never runs, and the
            ' function returns True without reading anything.
            Dim wkDate2 As Date = CDate(Mid(CStr(w_SELDATE2), 1, 4) & "/" & Mid(CStr(w_SELDATE2), 5, 2) & "/" & Mid(CStr(w_SELDATE2), 7, 2))
            '指定日付の日数
            Dim wkDateCnt As Integer = DateDiff(DateInterval.Day, wkDate1, wkDate2) + 1

            TraceOut(CStr(wkDate1) & "～" & CStr(wkDate2) & "(" & CStr(wkDateCnt) & ") POS=" & CStr(w_POSNO), 0)

            ' With any other w_DELKBN the table keeps its rows and JNLRECNO carries on from its
            ' previous value, so a later call appends rows with continuing numbers.
            If w_DELKBN = 0 Then
                D_JRNL_DEL()
                D_JRNL_COUNT = 0
                JNLRECNO = 0
            End If

            For i = 0 To wkDateCnt - 1
                Dim wkDate As String = DateAdd(DateInterval.Day, i, wkDate1).ToString("yyyyMMdd")
                ' For example, user 5 and POS 3 give a file named "J5", followed by the yyyyMMdd
                ' day and "03.ejf", under SYS_JNL_PATH. Days with no file are skipped without
                ' notice.
                d_janoFile = SYS_JNL_PATH & "\J" & w_USERID & wkDate & Format(w_POSNO, "00") & ".ejf"

                '電子ジャーナルピックアップ
                TraceOut(d_janoFile, 0)

                If System.IO.File.Exists(d_janoFile) Then
                    Using Stream As New System.IO.StreamReader(d_janoFile, System.Text.Encoding.GetEncoding("Shift-JIS"))

                    ' wkRECNO holds the first 14 characters of the last accepted line. Starting
                    ' from all zeros, the first line of each file is accepted unless its key sorts
                    ' below that.
                    wkRECNO = "00000000000000"
                    wkRECCHK = 0

                    Do While Stream.Peek() >= 0
                        wkRec = DecryptString(CStr(Stream.ReadLine))
                        '途中(TimeStamp以降)改行になっていたらNextへ
                        If Mid(wkRec, 1, 14) < wkRECNO Then
                            If wkRECCHK = 0 Then
                                wkRECCHK = 1
                                wkRECNO = Mid(wkRECNO, 1, 12) & (CInt(Mid(wkRECNO, 13, 2)) + 1).ToString("D2")
                            End If
                        Else
                            wkRECCHK = 0
                            wkRECNO = Mid(wkRec, 1, 14)

                            ' JNLRECNO counts every accepted line, including those with CTRL "4"
                            ' that are not inserted, so the stored D0060 values can have gaps.
                            JNLRECNO = JNLRECNO + 1

                            With D_EJRNL_W
                                ' The fields are cut from positions 1–8, 9–10, 11–18, 19–26, 27–32
                                ' and 33–36; character 37 is not stored.
                                .D0010 = Mid(wkRec, 1, 8)               ' CCYYMMDD
                                .D0020 = Mid(wkRec, 9, 2)               ' 時
                                .D0030 = Mid(wkRec, 11, 8)
                                .D0040 = Mid(wkRec, 19, 8)              ' SEQ
                                .D0050 = Mid(wkRec, 27, 6)              ' 時分秒
                                .D0055 = Mid(wkRec, 33, 4)              ' レシート番号
                                .D0060 = CStr(JNLRECNO)                 ' 連番
                                .D0070 = Mid(wkRec, 38, 1)              ' CTRL
                                .D0080 = Mid(wkRec, 39, 1)
                                .D0090 = Mid(wkRec, 40, 1)              ' TYPE
                                ' An "M" at position 41 is left out of the data, which then starts
                                ' at 42.
                                If Mid(wkRec, 41, 1) = "M" Then
                                    .D0100 = Mid(wkRec, 42)               ' DATA
                                Else
                                    .D0100 = Mid(wkRec, 41)               ' DATA
                                End If
                                ' When the data begins with PARA2 of M_SYSF_TB(2), the fixed text
                                ' replaces the first 10 characters, whatever length PARA2 has.
                                If Mid(.D0100, 1, M_SYSF_TB(2).PARA2.Length) = M_SYSF_TB(2).PARA2 Then
                                    .D0100 = "デモレジ薬局 　　　" & Mid(.D0100, 11)               ' DATA
                                End If
                            End With

                            If D_EJRNL_W.D0070 <> "4" Then
                                If D_JRNL_INS() = False Then
                                    ' Reading stops at the first failed insert, and rows already
                                    ' inserted stay in the table.
                                    SYS_JRNL_KENSU = 0
                                    SYS_JRNL_ERROR = "電子ジャーナルの読み込みでエラーが発生しました。"
                                    Stream.Close()
                                    Exit Function
                                End If
                            End If
                        End If
                    Loop
                    ' This is set after each file, so it holds the running JNLRECNO, which
                    ' includes lines from earlier files and, when appending, from earlier calls.
                    SYS_JRNL_KENSU = JNLRECNO
                    Stream.Close()
                    End Using
                End If
            Next

            D_JRNL_SELECT_REPORT = True

        Catch ex As Exception
            ' Errors such as a date that CDate cannot parse end up here, and the function returns
            ' False.
            ERROR_MESSAGE("", "D_JRNL_SELECT_REPORT", ex.Message)
            SYS_JRNL_ERROR = "検索エラーが発生しました。"
            SYS_JRNL_KENSU = 0
        End Try
    End Function

    '********************************************************************************
    '    機能：D_JRNLをDELETEする
    '********************************************************************************
    Public Sub D_JRNL_DEL()

        Try
            ' The local database is used only when SVR_OYAKO_MODE And LCLDB_USEKBN is true.
            ' D_JRNL_INS and D_JRNL_GETALL use the same test.
            If SVR_OYAKO_MODE And LCLDB_USEKBN Then
                LCLDB.Execute("DELETE FROM D_JRNL")
            Else
                MSTDB.Execute("DELETE FROM D_JRNL")
            End If
        Catch ex As Exception
            ' Failures are only logged and the caller gets no signal, so old rows may still be in
            ' the table.
            ERROR_MESSAGE("", "D_JRNL_DEL", ex.Message)
        End Try

    End Sub

    '********************************************************************************
    '    機能：D_JRNLをINSERTする
    '********************************************************************************
    Public Function D_JRNL_INS() As Boolean

        Dim SQLSTR As String

        ' The INSERT is built from whatever D_EJRNL_W holds at call time, so the caller must fill
        ' it first.
        D_JRNL_INS = False

        Try
            SQLSTR = ""
            SQLSTR = SQLSTR & "INSERT INTO D_JRNL"
            SQLSTR = SQLSTR & "(D0010"
            SQLSTR = SQLSTR & ",D0020"
            SQLSTR = SQLSTR & ",D0030"
            SQLSTR = SQLSTR & ",D0040"
            SQLSTR = SQLSTR & ",D0050"
            SQLSTR = SQLSTR & ",D0055"
            SQLSTR = SQLSTR & ",D0060"
            SQLSTR = SQLSTR & ",D0070"
            SQLSTR = SQLSTR & ",D0080"
            SQLSTR = SQLSTR & ",D0090"
            SQLSTR = SQLSTR & ",D0100"
            SQLSTR = SQLSTR & ")"
            SQLSTR = SQLSTR & " VALUES "
            SQLSTR = SQLSTR & "('" & D_EJRNL_W.D0010 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0020 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0030 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0040 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0050 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0055 & "'"
            ' D0060 is written unquoted, as a number.
            SQLSTR = SQLSTR & "," & D_EJRNL_W.D0060
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0070 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0080 & "'"
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0090 & "'"
            ' Only the data field has its single quotes doubled.
            SQLSTR = SQLSTR & ",'" & D_EJRNL_W.D0100.Replace("'", "''") & "'"
            SQLSTR = SQLSTR & ")"

            If SVR_OYAKO_MODE And LCLDB_USEKBN Then
                LCLDB.Execute(SQLSTR)
            Else
                MSTDB.Execute(SQLSTR)
            End If

            ' True is reached only if Execute did not throw; on an exception the error is logged
            ' and False is returned.
            D_JRNL_INS = True

        Catch ex As Exception
            ERROR_MESSAGE("", "D_JRNL_INS", ex.Message)
        End Try

    End Function

    '***************************************************************************************
    '    機能　：条件に合うレコードを読み込む
    '    引数　：なし
    '    戻り値：True = 正常
    '            False= 異常
    '***************************************************************************************
    Public Function D_JRNL_GETALL() As Boolean

        Dim SQLSTR As String
        Dim WHERESTR As String
        D_JRNL_GETALL = False

        Try
            SQLSTR = ""
            WHERESTR = ""
            ' The count is reset before the query. If no rows come back, D_JRNL keeps its old
            ' entries, and a D_JRNL_COUNT of 0 marks it as empty.
            D_JRNL_COUNT = 0

            SQLSTR = SQLSTR & "SELECT * FROM D_JRNL"

            If K_RESNO1 <> "" Then
                ' The receipt range wraps around when the start is greater than the end: "9990"
                ' and "0005" match 9990–9999 and 0001–0005. Equal values match a single receipt
                ' number, and all comparisons are on text.
                If K_RESNO1 > K_RESNO2 Then
                    WHERESTR = WHERESTR & " ((D0055 Between '" & Replace(K_RESNO1, "'", "''") & "' And '9999') OR (D0055 Between '0001' And '" & Replace(K_RESNO2, "'", "''") & "'))"
                ElseIf K_RESNO1 < K_RESNO2 Then
                    WHERESTR = WHERESTR & " D0055 Between '" & Replace(K_RESNO1, "'", "''") & "' And '" & Replace(K_RESNO2, "'", "''") & "'"
                Else
                    WHERESTR = WHERESTR & " D0055 = '" & Replace(K_RESNO1, "'", "''") & "'"
                End If
            End If
            '状態フラグ検索
            If K_JOUKEN <> "0" Then
                If WHERESTR = "" Then
                    WHERESTR = WHERESTR & " D0070 = '" & Replace(K_JOUKEN, "'", "''") & "'"
                Else
                    WHERESTR = WHERESTR & " AND D0070 = '" & Replace(K_JOUKEN, "'", "''") & "'"
                End If
            End If
            '文字列検索
            If K_MOJI <> "" Then
                If WHERESTR = "" Then
                    WHERESTR = WHERESTR & " D0100 LIKE '%" & Replace(K_MOJI, "'", "''") & "%'"
                Else
                    WHERESTR = WHERESTR & " AND D0100 LIKE '%" & Replace(K_MOJI, "'", "''") & "%'"
                End If
            End If

            If WHERESTR <> "" Then
                SQLSTR = SQLSTR & " WHERE " & WHERESTR
            End If

            SQLSTR = SQLSTR & " ORDER BY D0040, D0050, D0020, D0060"

            If SVR_OYAKO_MODE And LCLDB_USEKBN Then
                RS_D_JRNL = LCLDB.Execute(SQLSTR)
            Else
                RS_D_JRNL = MSTDB.Execute(SQLSTR)
            End If

            With RS_D_JRNL
                Do Until .EOF
                    ReDim Preserve D_JRNL(D_JRNL_COUNT)

                    If IsDBNull(.Fields("D0055").Value) = True Then
                        D_JRNL(D_JRNL_COUNT).RSNO = ""
                    Else
                        D_JRNL(D_JRNL_COUNT).RSNO = .Fields("D0055").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        D_JRNL(D_JRNL_COUNT).CTRL = ""
                    Else
                        ' CTRL is filled from D0090, while K_JOUKEN filters on D0070.
                        D_JRNL(D_JRNL_COUNT).CTRL = .Fields("D0090").Value
                    End If

                    If IsDBNull(.Fields("D0100").Value) = True Then
                        D_JRNL(D_JRNL_COUNT).DATA = ""
                    Else
                        D_JRNL(D_JRNL_COUNT).DATA = .Fields("D0100").Value
                    End If

                    .MoveNext()
                    D_JRNL_COUNT = D_JRNL_COUNT + 1
                Loop
                .Close()
            End With

            D_JRNL_GETALL = True
        Catch ex As Exception
            ERROR_MESSAGE("", "D_JRNL_GETALL", ex.Message)
        End Try
    End Function


End Module
