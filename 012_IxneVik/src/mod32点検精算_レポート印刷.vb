' Holds a six-slot report print flag table and two routines for inspection/settlement reporting.
' URIKAKE_DATA_TEKISEIKA only builds and returns SQL text over D_UMEI and its joined tables; it
' runs no query. REPORT_ALL_PRINT runs a fixed chain of aggregate, edit and print steps for six
' reports, then an optional journal print. Its steps talk to each other only through shared
' globals such as TENKEN_KIKAN_FROM/TO, SYS_TENKEN_REPORT_NO/NAME and PRT_DATA. A failed
' aggregation sets an error flag that blocks later prints but not later aggregations.
Option Strict Off
Option Explicit On


Partial Module mod32点検精算_レポート印刷

    '点検精算レポート印刷用フラグ構造体
    Public Structure REPORT_PRINT_FLAG_REC
        ''' <summary>
        ''' Members declared with Dim inside a Structure are Public, just like the Public members
        ''' below.
        ''' </summary>
        Dim REPORT_NO As Short            '印刷するレポートNo
        Dim REPORT_NAME As String         'レポート名称
        Dim REPORT_PRINT_FLAG As Short     '印刷フラグ
        Dim REPORT_START_NO As Short      '印刷開始No
        Dim REPORT_END_NO As Short        '印刷終了No
        Public Name As String '1;		' ﾌｧｲﾙ名（印刷中帳票フラグ）
        Public FLG1 As String '2;		' 印刷中フラグ
        Public FLG2 As String '3;		' プレビュー時レシートフラグ
    End Structure
    '構造体を配列化
    Public REPORT_PRINT_FLAG(6) As REPORT_PRINT_FLAG_REC
    '印刷条件(件数)
    Public REPORT_PRINT_KENSU As Short

    Public Const ERRMSG_SVRDB As String = "店舗サーバのデータベース異常が発生しました。"

    ''' <summary>
    ''' Returns SQL text for kubun "1" or "2". For any other value the return is never assigned, so
    ''' the caller gets Nothing.
    ''' </summary>
    Public Function URIKAKE_DATA_TEKISEIKA(ByRef kubun As String) As String
        Dim SQL, SQLr As String

        SQL = ""
        SQLr = ""
        Select Case kubun
            Case "1"
                SQL = SQL & "SELECT"
                SQL = SQL & "  D_UMEI.D1010       AS S1010"
                SQL = SQL & ", D_UMEI.D1000       AS S1000"

                ' M_SYSF_TB(139).PARA4 is tested three times, and every test must agree. When
                ' D1210 is selected it must also be in the GROUP BY, and the outer query then
                ' reads S1210 from the inner one.
                If M_SYSF_TB(139).PARA4 = "1" Then
                    SQL = SQL & ", D_UMEI.D1210       AS S1210"
                End If

                SQL = SQL & ", SUM(D_UMEI.D0080)  AS S0080"
                SQL = SQL & ", SUM(D_UMEI.D0270)  AS S0270"
                SQL = SQL & "  FROM D_UMEI"
                ' Row filters: D0030 is not 88888, D0050 is neither 0 nor 999, and both D0270 and
                ' D1010 are non-zero.
                SQL = SQL & " WHERE D_UMEI.D0030 <> 88888"
                SQL = SQL & "   And D_UMEI.D0050 <> 0"
                SQL = SQL & "   And D_UMEI.D0050 <> 999"
                SQL = SQL & "   And D_UMEI.D0270 <> 0"
                SQL = SQL & "   And D_UMEI.D1010 <> 0"
                ' An empty TENKEN_KIKAN_TO means a one-day match on D0010. Otherwise both bounds
                ' are inclusive string comparisons, so FROM and TO must use the same sortable text
                ' format as D0010. Single quotes are doubled so the value stays inside the
                ' literal.
                If TENKEN_KIKAN_TO.Length = 0 Then  '期間が1日の時
                    SQL = SQL & "   AND D_UMEI.D0010 =  '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                Else
                    SQL = SQL & "   AND D_UMEI.D0010 >= '" & Replace(TENKEN_KIKAN_FROM, "'", "''") & "'"
                    SQL = SQL & "   And D_UMEI.D0010 <= '" & Replace(TENKEN_KIKAN_TO, "'", "''") & "'"
                End If
                SQL = SQL & " GROUP BY D_UMEI.D1010, D_UMEI.D1000"

                If M_SYSF_TB(139).PARA4 = "1" Then
                    SQL = SQL & ", D_UMEI.D1210"
                End If

                If M_SYSF_TB(139).PARA4 = "1" Then
                    SQLr = ""
                    SQLr = SQLr & "SELECT"
                    SQLr = SQLr & "  C_UMEI.S1010        AS S1010"
                    SQLr = SQLr & ", C_UMEI.S1210        AS S1210"
                    SQLr = SQLr & ", SUM  (C_UMEI.S0080) AS S0080"
                    SQLr = SQLr & ", SUM  (C_UMEI.S0270) AS S0270"
                    ' The inner query becomes derived table C_UMEI. The outer GROUP BY drops
                    ' D1000, so totals per D1010 add up across D1000 values. For example, inner
                    ' rows (S1010=5, S1000=1, S0270=100) and (5, 2, 50) give one outer row,
                    ' S1010=5 and S0270=150.
                    SQLr = SQLr & "  FROM (" & SQL & ") C_UMEI"
                    SQLr = SQLr & " GROUP BY C_UMEI.S1010, C_UMEI.S1210"
                    SQLr = SQLr & " ORDER BY C_UMEI.S1010, C_UMEI.S1210"
                Else
                    SQLr = ""
                    SQLr = SQLr & "SELECT"
                    SQLr = SQLr & "  C_UMEI.S1010        AS S1010"
                    SQLr = SQLr & ", SUM  (C_UMEI.S0080) AS S0080"
                    SQLr = SQLr & ", SUM  (C_UMEI.S0270) AS S0270"
                    SQLr = SQLr & "  FROM (" & SQL & ") C_UMEI"
                    SQLr = SQLr & " GROUP BY C_UMEI.S1010"
                    SQLr = SQLr & " ORDER BY C_UMEI.S1010"
                End If

                URIKAKE_DATA_TEKISEIKA = SQLr
            ' Single-level query. D_UMEI joins D_URIF on D0010, D0020 and D0030, and joins DM_KNJA
            ' where D1020 = DM_KNJA.D0010. It adds the D_URIF conditions D0080 = '0' and D0090 =
            ' 0. The date is pinned to SYS_PRINT_SDATE, not the TENKEN period.
            Case "2"
                SQL = ""
                SQL = SQL & "SELECT"
                SQL = SQL & "  D_UMEI.D1010       AS S1010"
                SQL = SQL & ", DM_KNJA.D0030      AS S0030"
                SQL = SQL & ", SUM(D_UMEI.D0270)  AS S0270"
                SQL = SQL & ", D_UMEI.D1150       AS S1150"
                SQL = SQL & ", D_UMEI.D1200       AS S1200"
                SQL = SQL & "  FROM(D_UMEI INNER JOIN D_URIF On (D_UMEI.D0030 = D_URIF.D0030) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0010 = D_URIF.D0010)) INNER JOIN DM_KNJA On D_UMEI.D1020 = DM_KNJA.D0010"
                SQL = SQL & " WHERE D_UMEI.D0030 <> 88888"
                SQL = SQL & "   And D_UMEI.D0050 <> 0"
                SQL = SQL & "   And D_UMEI.D0050 <> 999"
                SQL = SQL & "   And D_UMEI.D0270 <> 0"
                SQL = SQL & "   And D_UMEI.D1010 <> 0"
                SQL = SQL & "   AND D_URIF.D0080 = '0'"
                SQL = SQL & "   AND D_URIF.D0090 =  0"
                SQL = SQL & "   AND D_UMEI.D0010 =  '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                SQL = SQL & " GROUP BY D_UMEI.D1010, DM_KNJA.D0030, D_UMEI.D1150, D_UMEI.D1200"
                SQL = SQL & " ORDER BY D_UMEI.D1010, D_UMEI.D1200, DM_KNJA.D0030"

                URIKAKE_DATA_TEKISEIKA = SQL
        End Select

    End Function

    ''' <summary>
    ''' Each argument equal to "1" turns on printing for one report. Every aggregation runs whatever
    ''' its flag says; only editing and printing are gated. The report order is store accounts,
    ''' department, PLU, time band, discount, point, then journal.
    ''' </summary>
    Public Sub REPORT_ALL_PRINT(ByRef strR_TENPO As String, ByRef strR_BUMON As String, ByRef strR_PLU As String _
                                , ByRef strR_JIKAN As String, ByRef strR_WARI As String, ByRef strR_POINT As String _
                                , ByRef strR_JRNL As String)
        Dim j As Integer
        Dim WK_TRKEY As String
        Dim WK_GRP As String
        Dim WK_ERRFLG As Boolean

        ' Once set, WK_ERRFLG stays True. Every print after the store-accounts report checks it,
        ' so one failed aggregation suppresses all later prints.
        WK_ERRFLG = False
        ' The empty key is passed unchanged to all six aggregation calls.
        WK_TRKEY = ""

        Try

            'プリンタフラグをセット(印刷するレポートが1つでもあればプリンタを開く)
            PRT_JNL_FLAG = 1
            '伝票種別
            Select Case SYS_TENKEN_KUBUN
                ' Kubun 1 maps to slip type "6" and kubun 2 to "1". Any other value leaves the
                ' previous DenpyouType in place.
                Case 1
                    PRTHeaderData.DenpyouType = "6"
                Case 2
                    PRTHeaderData.DenpyouType = "1"
            End Select


            '*****************
            '*履歴No取得    *
            '*****************
            If strR_TENPO = "1" Or strR_BUMON = "1" Or strR_PLU = "1" Or strR_JIKAN = "1" _
                Or strR_WARI = "1" Or strR_POINT = "1" Then
                ' A receipt number is fetched only when at least one of the six report flags is
                ' "1". A journal-only request does not fetch one.
                SYS_RESNO = GET_RECEIPT_NO(1, False)
            End If

            '点検・精算集計　店舗会計
            '********************
            '* 点検・精算集計 *
            '********************
            WK_GRP = ""

            ' The store-accounts print has no WK_ERRFLG check, but the flag is always still False
            ' at this point.
            If TENKEN_REPORT_SYUKEI_KAIKEI(WK_TRKEY, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, "", WK_GRP) = False Then
                ' Here and for the next two reports, kubun 1 beeps and kubun 2 writes a trace; any
                ' other kubun does neither.
                If SYS_TENKEN_KUBUN = 1 Then
                    Call SPKBEEP(4)
                ElseIf SYS_TENKEN_KUBUN = 2 Then
                    Call TraceOut("店舗会計のデータ取得に失敗しました。", 0)
                End If
                WK_ERRFLG = True
            Else
                ' Store accounts (20) and department (21) are edited whenever their aggregation
                ' succeeds, even if they will not be printed. The four reports after them are
                ' edited only when they are printed.
                SYS_TENKEN_REPORT_NO = 20
                SYS_TENKEN_REPORT_NAME = "店舗会計"
                '点検・精算レポート編集　店舗会計
                TENKEN_REPORT_KAIKEI()
                '一括印刷フラグが1なら印刷
                If strR_TENPO = "1" Then
                    PRINT_IKKATU()
                End If
            End If

            '点検・精算集計　部門売上
            '********************
            '* 点検・精算集計 *
            '********************
            SYS_TENKEN_KAKUNIN = 1

            ' SYS_TENKEN_KAKUNIN is set to 1 just before this call and is never reset in this
            ' routine.
            If TENKEN_REPORT_SYUKEI_BUMON(WK_TRKEY, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, M_SYSF_TB(142).PARA2) = False Then

                If SYS_TENKEN_KUBUN = 1 Then
                    Call SPKBEEP(4)
                ElseIf SYS_TENKEN_KUBUN = 2 Then
                    Call TraceOut("部門売上の取得に失敗しました。", 0)
                End If
                WK_ERRFLG = True
            Else
                SYS_TENKEN_REPORT_NO = 21
                SYS_TENKEN_REPORT_NAME = "部門売上"
                '点検・精算レポート編集　部門売上
                TENKEN_REPORT_BUMON()
                '一括印刷フラグが1なら印刷
                If strR_BUMON = "1" And WK_ERRFLG = False Then
                    PRINT_IKKATU()
                End If
            End If

            '点検・精算集計　単品売上
            '********************
            '* 点検・精算集計 *
            '********************
            If TENKEN_REPORT_SYUKEI_PLU(WK_TRKEY, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, M_SYSF_TB(143).PARA2, 0, 0) = False Then
                If SYS_TENKEN_KUBUN = 1 Then
                    Call SPKBEEP(4)
                ElseIf SYS_TENKEN_KUBUN = 2 Then
                    Call TraceOut("単品売上の取得に失敗しました。", 0)
                End If
                WK_ERRFLG = True
            Else
                '点検・精算レポート編集　単品売上
                '一括印刷フラグが1なら印刷
                If strR_PLU = "1" And WK_ERRFLG = False Then
                    ' The report number and name are set before the edit and PRINT_IKKATU calls,
                    ' so both run with these globals in place. Numbers go from 20 to 25 in report
                    ' order.
                    SYS_TENKEN_REPORT_NO = 22
                    SYS_TENKEN_REPORT_NAME = "単品売上"
                    ' The PLU edit is called with the fixed arguments "0" and 0, matching the 0, 0
                    ' passed to its aggregation above.
                    TENKEN_REPORT_PLU("0", 0)
                    PRINT_IKKATU()
                End If
            End If

            '点検・精算集計　時間帯売上
            '********************
            '* 点検・精算集計 *
            '********************
            If TENKEN_REPORT_SYUKEI_JIKAN(WK_TRKEY, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO) = False Then
                If SYS_TENKEN_KUBUN = 1 Then
                    Call SPKBEEP(4)
                ElseIf SYS_TENKEN_KUBUN = 2 Then
                    Call TraceOut("時間帯売上の取得に失敗しました。", 0)
                End If
                WK_ERRFLG = True
            Else
                '点検・精算レポート編集　時間帯売上
                '一括印刷フラグが1なら印刷
                If strR_JIKAN = "1" And WK_ERRFLG = False Then
                    SYS_TENKEN_REPORT_NO = 23
                    SYS_TENKEN_REPORT_NAME = "時間帯売上"
                    TENKEN_REPORT_JIKAN()
                    PRINT_IKKATU()
                End If
            End If

            '点検・精算集計　値引・割引
            '********************
            '* 点検・精算集計 *
            '********************
            If TENKEN_REPORT_SYUKEI_NEBIKI(WK_TRKEY, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO) = False Then
                ' From this report on, any kubun other than 1 writes a trace, not just kubun 2.
                If SYS_TENKEN_KUBUN = 1 Then
                    Call SPKBEEP(4)
                Else
                    Call TraceOut("割引・値引実績の取得に失敗しました。", 0)
                End If
                WK_ERRFLG = True
            Else
                '点検・精算レポート編集　値引・割引
                '一括印刷フラグが1なら印刷
                If strR_WARI = "1" And WK_ERRFLG = False Then
                    SYS_TENKEN_REPORT_NO = 24
                    SYS_TENKEN_REPORT_NAME = "値引・割引"
                    TENKEN_REPORT_NEBIKI()
                    PRINT_IKKATU()
                End If
            End If

            '点検・精算集計　ポイント実績
            '********************
            '* 点検・精算集計 *
            '********************
            If TENKEN_REPORT_SYUKEI_POINT(WK_TRKEY, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO) = False Then
                If SYS_TENKEN_KUBUN = 1 Then
                    Call SPKBEEP(4)
                Else
                    Call TraceOut("ポイント実績の取得に失敗しました。", 0)
                End If
                WK_ERRFLG = True
            Else
                '点検・精算レポート編集　ポイント実績
                '一括印刷フラグが1なら印刷
                If strR_POINT = "1" And WK_ERRFLG = False Then
                    SYS_TENKEN_REPORT_NO = 25
                    SYS_TENKEN_REPORT_NAME = "ポイント実績"
                    TENKEN_REPORT_POINT()
                    PRINT_IKKATU()
                End If
            End If

            'ジャーナル
            If strR_JRNL = "1" And WK_ERRFLG = False Then
                'ターミナルPOS対応　１生符→すべて
                'ジャーナル取得
                If Not D_JRNL_SELECT_REPORT(SYS_EDATE, SYS_EDATE, SYS_POS_NO, SYS_USERID, 0) Then
                    ' The journal selection uses SYS_EDATE for both ends, for the current POS
                    ' number and user, and not the TENKEN period. On failure the routine exits at
                    ' once.
                    If SYS_TENKEN_KUBUN = 1 Then
                        Call SPKBEEP(4)
                    Else
                        Call TraceOut("ジャーナルの取得に失敗しました。", 0)
                    End If
                    WK_ERRFLG = True
                    Exit Sub
                Else
                    'ジャーナル取得
                    K_JOUKEN = "0"
                    ' K_JOUKEN is set to "0" just before D_JRNL_GETALL, which fills D_JRNL and
                    ' D_JRNL_COUNT for the copy below.
                    D_JRNL_GETALL()
                    '印刷データセット
                    PRT_DATA_COUNT = CShort(D_JRNL_COUNT)
                    ' ReDim to PRT_DATA_COUNT gives indices 0 to COUNT, one more than needed. With
                    ' 3 journal lines, slots 0 to 2 are filled and slot 3 keeps default values.
                    ReDim PRT_DATA(PRT_DATA_COUNT)
                    ' With zero journal lines the loop does not run, and PRINTER_PRINT still gets
                    ' a one-slot array.
                    For j = 0 To D_JRNL_COUNT - 1
                        '制御
                        PRT_DATA(j).CNTROL = ""
                        'データセット
                        PRT_DATA(j).PRTTXT = D_JRNL(j).DATA
                    Next

                    'レシート印刷
                    PRINTER_PRINT("", "9", 0)
                End If
            End If

        Catch ex As Exception
            ' Any exception ends the remaining steps and is reported under this routine's name.
            ' Reports already printed are not undone.
            Call ERROR_MESSAGE("", "REPORT_ALL_PRINT", ex.Message)
        End Try

    End Sub


End Module
