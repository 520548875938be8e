' Loads unpaid-balance and history data for the prescription lookup screen. It queries DM_RZPT,
' DM_KNJA, D_SIPS and D_UMEI/D_URIF through MSTDB and fills shared module-level arrays
' (D_MISYU_TB, D_KANJYA_MISYU_TB, D_KANJYA_RIREKI_TB, D_RIREKI_TB) together with their counts and
' page counters. MISYU_KANJYA_GETALL and MISYU_KANJYA_SELECT build a three-level query: filtered
' rows, then one aggregated row per D0010, then a join with DM_KNJA. The other loaders read rows
' for a single D0010 value. intGAMEN_EDIT_KBN and intMISYU_GETALL_KBN are flags shared between the
' methods: a loader called while either is 1 returns without touching the arrays.
Option Strict Off
Option Explicit On
Module mod25処方せん照会

    ''－－－－－－－－－－－－－－－－－－－－－－－－
    ''  インプットデータ
    ''－－－－－－－－－－－－－－－－－－－－－－－－
    ''  低層データ
    ''  画面－遷移
    ''  獲得データ


    ''再描画モード（再描画する、しない）
    Public intMISYU_GETALL_KBN As Integer = 0
    ''' <summary>
    ''' Compared against the literals "当日", "過去" and "全て" in MISYU_KANJYA_GETALL to choose a date
    ''' filter; any other value adds no date condition there.
    ''' </summary>
    Public strSYOKAI_MODE As String      ''当日、過去
    ''' <summary>
    ''' Current page of D_MISYU_TB, ten rows per page; both loaders of that table reset it to 1.
    ''' </summary>
    Public intSYOKAI_PAGE As Integer     ''表示ページ
    ''' <summary>
    ''' Page count for D_MISYU_TB, equal to Ceiling(count / 10), or 1 when the table is empty.
    ''' </summary>
    Public intSYOKAI_PAGE_MAX As Integer ''表示最大ページ数
    ''' <summary>
    ''' Current page of the single-patient tables D_KANJYA_RIREKI_TB and D_KANJYA_MISYU_TB; each
    ''' loader of those tables resets it to 1.
    ''' </summary>
    Public intKANJYA_PAGE As Integer     ''表示ページ
    ''' <summary>
    ''' Shared by MISYU_KANJYA_RIREKI and the non-"合計" branch of MISYU_KANJYA_SELECT; it holds the
    ''' page count of whichever of those two ran last.
    ''' </summary>
    Public intKANJYA_PAGE_MAX As Integer ''患者選択時-最大ページ数
    ''intGAMEN_EDIT_KBN = 1 の時は、データ再アサインしない
    Public intGAMEN_EDIT_KBN As Integer = 0
    ''' <summary>
    ''' When nonzero, MISYU_KANJYA_GETALL skips the lower date bound that it would otherwise add
    ''' when no patient filter is given.
    ''' </summary>
    Public intKAKO_KUBUN As Integer = 0
    ''' <summary>
    ''' Set to 1 when the memo dialog is shown in MISYU_KANJYA_GETALL. Nothing in this module sets
    ''' it back to 0, so within this module the dialog appears at most once.
    ''' </summary>
    Public intMEMO_HYOUJI As Integer = 0
    ''' <summary>
    ''' Current page of D_RIREKI_TB, which MISYU_RIREKI_GETALL pages at 15 rows, not 10.
    ''' </summary>
    Public intRIREKI_PAGE As Integer
    ''' <summary>
    ''' Ceiling(D_RIREKI_CNT / 15), with no minimum of 1, so an empty history gives 0 here.
    ''' </summary>
    Public intRIREKI_PAGE_MAX As Integer

    ''SQL文字列値の引用符をエスケープする
    Private Function SQL_STR(ByVal strVALUE As String) As String
        Return Replace(strVALUE, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds D_MISYU_TB with one aggregated row per D0010 value from unlocked DM_RZPT rows
    ''' (D0190 = '0'). strUKEN, strSYOKAI_MODE and the two flags strKBN1/strKBN2 narrow the row set;
    ''' strKANJYA, strKANA and strBDAY filter the joined DM_KNJA data. The method also sets the
    ''' paging counters and may show a memo dialog.
    ''' </summary>
    Public Sub MISYU_KANJYA_GETALL(ByVal strKBN3 As Boolean _
                                 , ByVal strKBN1 As Boolean _
                                 , ByVal strKBN2 As Boolean _
                                 , ByVal strKANJYA As String _
                                 , Optional ByVal strKANA As String = "" _
                                 , Optional ByVal strBDAY As String = "" _
                                 , Optional ByVal strUKEN As String = "")
        ''－－－－－－－－－－－－－－－－－－－－－－－－
        ''  インプットデータ
        ''－－－－－－－－－－－－－－－－－－－－－－－－
        ''  低層データ
        ''　D_RIREKI_TB は、frm17大ボタンより呼ばれる
        ''  画面－遷移
        ''  獲得データ
        ''  D_MISYU_TB()
        ''－－－－－－－－－－－－－－－－－－－－－－－－

        Dim No_WORK As Integer        ''D_MISYU_TB()のインデックス

        ''［mod50ＤＢ操作］
        Dim RS As ADODB.Recordset   ''SQLに必要

        ''＊請求一括実行（請求時、未請求を含む）
        If intGAMEN_EDIT_KBN = 1 Then Exit Sub

        ' Any exception, including CLng on a non-numeric strKANJYA or strUKEN slice, is logged in
        ' the Catch block, which also clears the busy flag.
        Try

            ' Busy guard: a nested or repeated call made while a load is running (for example from
            ' an event raised during the modal memo dialog below) returns without changing
            ' D_MISYU_TB.
            If intMISYU_GETALL_KBN = 1 Then Exit Sub

            ' Cleared again only at the end of a successful load or in Catch; an exception that
            ' escaped the Try would leave every later call to this method blocked.
            intMISYU_GETALL_KBN = 1

            ' The table is emptied before the query runs, so if the query fails the screen shows
            ' zero rows rather than the old data.
            Erase D_MISYU_TB
            D_MISYU_CNT = 0

            Dim intMEMO_FLG As Integer = 0
            Dim SQL As String
            Dim SQL2 As String
            Dim SQL3 As String
            SQL = ""
            SQL = SQL & "SELECT"
            SQL = SQL & "  D0010"
            SQL = SQL & ", D0020"
            SQL = SQL & ", D0030"
            SQL = SQL & ", D0060"
            SQL = SQL & ", D0065"
            SQL = SQL & ", D0180"
            SQL = SQL & ", D0200"
            SQL = SQL & ", D0230"
            SQL = SQL & ", D0235"
            SQL = SQL & ", D1080"
            SQL = SQL & ", D1090"
            SQL = SQL & ", D1100"
            SQL = SQL & ", D1110"
            SQL = SQL & ", D1120"
            SQL = SQL & ", D1130"
            SQL = SQL & ", D1210"
            SQL = SQL & ", D1230"
            SQL = SQL & ", D1240"
            SQL = SQL & "  FROM DM_RZPT"
            ' Every condition after this is appended as " AND ...", so this base WHERE clause must
            ' stay first.
            SQL = SQL & " WHERE D0190 = '0'"

            Dim wbSQL As String = ""
            ' A 13-character receipt key is searched only under RESECON_SS. With any other setting
            ' it falls through to the ordinary date filters below, and in "当日" mode it is still
            ' used in the Left(D0020,15) match.
            If strUKEN.Length = 13 Then
                ' M_SYSF_TB(286).PARA1 decides how strUKEN is split into D0020 or D0060/D0065
                ' values; each matched case sets intMEMO_FLG so that the memo popup becomes
                ' possible.
                If M_SYSF_TB(286).PARA1 = RESECON_SS Then  ''資格以外のIDが無い場合、SSのみ
                    intMEMO_FLG = 1
                    ' Builds a 15-character D0020 from the 13 characters: for "1234567890123" the
                    ' value is "00" & "12345678" & "0" & "9012" = "001234567809012", and the 13th
                    ' character is not used.
                    wbSQL = wbSQL & " AND D0020 = '" & "00" & SQL_STR(Left(strUKEN, 8)) & "0" & SQL_STR(Mid(strUKEN, 9, 4)) & "'"
                    GoTo SS_SKIP
                End If
            ElseIf strUKEN.Length = 10 Then
                ' A 10-character key splits differently per setting; a setting that matches no
                ' case falls through to the date filters.
                Select Case M_SYSF_TB(286).PARA1
                    Case RESECON_EM, RESECON_EP '### 152 ADD
                        intMEMO_FLG = 1
                        ' Under RESECON_EM or RESECON_EP, "1234560042" gives D0060 = '20123456'
                        ' and D0065 = 42. CLng drops leading zeros, and it throws (caught below)
                        ' if characters 7 to 10 are not numeric.
                        wbSQL = wbSQL & " AND D0060 = '" & "20" & SQL_STR(Mid(strUKEN, 1, 6)) & "'" & " AND D0065 = " & CLng(Mid(strUKEN, 7, 4))
                        GoTo SS_SKIP
                    Case RESECON_SS
                        intMEMO_FLG = 1
                        ' Under RESECON_SS, "1234567890" gives D0020 = "00202" & "12345" & "0" &
                        ' "6789" = "002021234506789"; the 10th character is dropped.
                        wbSQL = wbSQL & " AND D0020 = '" & "00202" & SQL_STR(Left(strUKEN, 5)) & "0" & SQL_STR(Mid(strUKEN, 6, 4)) & "'"
                        GoTo SS_SKIP
                End Select
            ElseIf strUKEN.Length = 15 Then
                ' A 15-character key is matched only under RESECON_EM or RESECON_EP; the first two
                ' characters are ignored.
                Select Case M_SYSF_TB(286).PARA1
                    Case RESECON_EM, RESECON_EP '### 152 ADD
                        intMEMO_FLG = 1
                        ' For "XX1234567800042", D0060 = '12345678' (characters 3 to 10) and D0065
                        ' = 42 (CLng of characters 11 to 15).
                        wbSQL = wbSQL & " AND D0060 = '" & SQL_STR(Mid(strUKEN, 3, 8)) & "'"
                        wbSQL = wbSQL & " AND D0065 =  " & CLng(Mid(strUKEN, 11, 5))
                        GoTo SS_SKIP
                End Select
            End If

            ' Reached only when strUKEN did not match one of the receipt-key cases above, because
            ' those jump past all date filtering to SS_SKIP.
            If strSYOKAI_MODE = "当日" Then ''D1000の年月日
                wbSQL = wbSQL & " And D0230 =  " & "'" & SYS_EDATE & "'"      ''#1.1.5.22
                ''20151125ここから
                If strUKEN <> "" Then
                    ' Here strUKEN is appended after "00" and SYS_EDATE and compared with the
                    ' first 15 characters of D0020; for the match to hit, the combined text must
                    ' also be 15 characters long.
                    wbSQL = wbSQL & " AND left(D0020,15) = " & "'" & "00" & SYS_EDATE & SQL_STR(strUKEN) & "'"  ''#1.1.5.22
                End If
                ''ここまで
            ElseIf strSYOKAI_MODE = "過去" Then
                ' The past-mode upper bound tests D0220, while the today-mode filter above tests
                ' D0230.
                wbSQL = wbSQL & " And D0220 <  " & "'" & SYS_EDATE & "'"    ''#1.1.5.22

                ' The lower bound is added only when at least one of strKBN1/strKBN2 is set, no
                ' patient, kana, birthday or receipt filter is given, and intKAKO_KUBUN is 0. Any
                ' of those filters removes the bound and searches the whole history.
                If (strKBN1 = True Or strKBN2 = True) And strKANJYA = "" And strKANA = "" And strBDAY = "" And strUKEN = "" And intKAKO_KUBUN = 0 Then
                    If M_SYSF_TB(23).PARA1 = "" Then
                        ' With M_SYSF_TB(23).PARA1 empty, the window is three months before
                        ' SYS_EDATE2, formatted yyyyMMdd for a string comparison with D0220.
                        wbSQL = wbSQL & " AND D0220 >  " & "'" & Microsoft.VisualBasic.DateAdd(Microsoft.VisualBasic.DateInterval.Month, -3, CDate(SYS_EDATE2)).ToString("yyyyMMdd") & "'"    ''#1.1.5.22
                    Else
                        ' Otherwise PARA1 is the number of months, for example "6" gives
                        ' DateAdd(Month, -6, SYS_EDATE2). A non-numeric PARA1 makes CInt throw,
                        ' and the Catch block handles it.
                        wbSQL = wbSQL & " AND D0220 >  " & "'" & Microsoft.VisualBasic.DateAdd(Microsoft.VisualBasic.DateInterval.Month, CInt(M_SYSF_TB(23).PARA1) * -1, CDate(SYS_EDATE2)).ToString("yyyyMMdd") & "'"    ''#1.1.5.22
                    End If
                End If

            ElseIf strSYOKAI_MODE = "全て" Then
                ' Same lower-bound rule as the past mode, but without an upper bound, so "全て" mode
                ' covers everything newer than the window.
                If (strKBN1 = True Or strKBN2 = True) And strKANJYA = "" And strKANA = "" And strBDAY = "" And strUKEN = "" And intKAKO_KUBUN = 0 Then
                    If M_SYSF_TB(23).PARA1 = "" Then
                        wbSQL = wbSQL & " AND D0220 >  " & "'" & Microsoft.VisualBasic.DateAdd(Microsoft.VisualBasic.DateInterval.Month, -3, CDate(SYS_EDATE2)).ToString("yyyyMMdd") & "'"    ''#1.1.5.22
                    Else
                        wbSQL = wbSQL & " AND D0220 >  " & "'" & Microsoft.VisualBasic.DateAdd(Microsoft.VisualBasic.DateInterval.Month, CInt(M_SYSF_TB(23).PARA1) * -1, CDate(SYS_EDATE2)).ToString("yyyyMMdd") & "'"    ''#1.1.5.22
                    End If
                End If
            End If
' Jump target for the receipt-key searches: the balance flags below still apply, but no date
' condition does.
SS_SKIP:

            ' D1080 <> 0 is always included. strKBN1 adds rows with D0180 = 0 or D1090 <> 0, and
            ' strKBN2 adds rows with D1100 <> 0; with both set, the two alternatives are combined.
            If strKBN1 = False And strKBN2 = False Then
                wbSQL = wbSQL & " AND  D1080 <> 0"
            ElseIf strKBN1 = True And strKBN2 = False Then
                wbSQL = wbSQL & " AND (D1080 <> 0 OR D0180 = 0 OR D1090 <> 0)"
            ElseIf strKBN1 = False And strKBN2 = True Then
                wbSQL = wbSQL & " AND (D1080 <> 0 OR D1100 <> 0)"
            Else
                wbSQL = wbSQL & " AND (D1080 <> 0 OR D0180 = 0 OR D1090 <> 0 OR D1100 <> 0)"
            End If
            ' SQL is now the innermost row filter; SQL2 wraps it as a derived table, so column
            ' names used in wbSQL must exist in DM_RZPT.
            SQL = SQL & wbSQL

            ' Collapses the filtered rows to one row per D0010. Amount columns are summed, the
            ' latest D0020/D0230/D0060/D0065 are taken with MAX, and the aliases (S0040 = D1080,
            ' S0030 = D1090, and so on) are what the read loop expects.
            SQL2 = ""
            SQL2 = SQL2 & "SELECT"
            SQL2 = SQL2 & "  D0010        As S0010"
            SQL2 = SQL2 & ", MAX(D0020)   As S0020"
            SQL2 = SQL2 & ", MAX(D0030)   As S0025"
            SQL2 = SQL2 & ", SUM(D0180)   As S0180"
            SQL2 = SQL2 & ", SUM(D0200)   As S0200"
            SQL2 = SQL2 & ", MAX(D0230)   As S0230"
            SQL2 = SQL2 & ", MAX(D0235)   As S0235"
            SQL2 = SQL2 & ", SUM(D1080)   As S0040"
            SQL2 = SQL2 & ", SUM(D1090)   As S0030"
            SQL2 = SQL2 & ", SUM(D1100)   As S0035"
            SQL2 = SQL2 & ", SUM(D1110)   As S0050"
            ' S0060 is the number of filtered rows for that D0010 and later becomes MCNT1.
            SQL2 = SQL2 & ", COUNT(D0010) As S0060"
            SQL2 = SQL2 & ", SUM(D1210)   As S0070"
            SQL2 = SQL2 & ", MAX(D1120)   As S0080"
            SQL2 = SQL2 & ", MAX(D1130)   As S0085"
            SQL2 = SQL2 & ", SUM(D1230)   As S0090"
            SQL2 = SQL2 & ", SUM(D1240)   As S0100"
            SQL2 = SQL2 & ", MAX(D0060)   As S0110"
            SQL2 = SQL2 & ", MAX(D0065)   As S0120"
            ' Because the whole filter sits inside this subquery, the sums cover only the rows
            ' that passed the mode, receipt and balance filters.
            SQL2 = SQL2 & "  FROM (" & SQL & ") AS A"
            SQL2 = SQL2 & " GROUP BY D0010"

            ' Joins the aggregate back to DM_RZPT on the highest D0020, to get R0065 from that
            ' row, and to DM_KNJA for the name, sex, birthday and K0120 fields. A D0010 with no
            ' DM_KNJA row is dropped by the inner join.
            SQL3 = ""
            SQL3 = SQL3 & "SELECT"
            SQL3 = SQL3 & "  A.S0010"
            SQL3 = SQL3 & ", A.S0020"
            SQL3 = SQL3 & ", A.S0025"
            SQL3 = SQL3 & ", A.S0180"
            SQL3 = SQL3 & ", A.S0200"
            SQL3 = SQL3 & ", A.S0230"
            SQL3 = SQL3 & ", A.S0235"
            SQL3 = SQL3 & ", A.S0040"
            SQL3 = SQL3 & ", A.S0030"
            SQL3 = SQL3 & ", A.S0035"
            SQL3 = SQL3 & ", A.S0050"
            SQL3 = SQL3 & ", A.S0060"
            SQL3 = SQL3 & ", A.S0070"
            SQL3 = SQL3 & ", A.S0080"
            SQL3 = SQL3 & ", A.S0085"
            SQL3 = SQL3 & ", A.S0090"
            SQL3 = SQL3 & ", A.S0100"
            SQL3 = SQL3 & ", A.S0110"
            SQL3 = SQL3 & ", A.S0120"
            SQL3 = SQL3 & ", DM_KNJA.D0020 As K0020"
            SQL3 = SQL3 & ", DM_KNJA.D0021 As K0021"
            SQL3 = SQL3 & ", DM_KNJA.D0030 As K0030"
            SQL3 = SQL3 & ", DM_KNJA.D0040 As K0040"
            SQL3 = SQL3 & ", DM_KNJA.D0050 As K0050"
            SQL3 = SQL3 & ", DM_KNJA.D0060 As K0060"
            SQL3 = SQL3 & ", DM_KNJA.D0061 As K0061"
            SQL3 = SQL3 & ", DM_KNJA.D0120 As K0120"
            SQL3 = SQL3 & ", DM_KNJA.D0270 As K0270"
            SQL3 = SQL3 & ", DM_RZPT.D0065 As R0065"
            SQL3 = SQL3 & "  FROM DM_RZPT INNER Join (("
            SQL3 = SQL3 & SQL2
            SQL3 = SQL3 & ") A INNER Join DM_KNJA On A.S0010 = DM_KNJA.D0010) ON DM_RZPT.D0020 = A.S0020"
            ' Applied to the DM_RZPT row joined on S0020, so a latest row that has D0190 other
            ' than '0' removes its whole group.
            SQL3 = SQL3 & " WHERE DM_RZPT.D0190 = '0'"

            ' These filters act after aggregation, so they pick groups without changing their
            ' sums.
            If strKANJYA <> "" Or strKANA <> "" Or strBDAY <> "" Then
                If strKANJYA <> "" Then
                    ' strKANJYA must be numeric; CLng("abc") throws and the load ends in Catch
                    ' with an empty table.
                    SQL3 = SQL3 & " AND A.S0010 = " & CLng(strKANJYA)
                End If
                ' Prefix match: strKANA "ヤマ" matches every DM_KNJA.D0020 starting with it.
                If strKANA <> "" Then
                    ''回数券の場合、全部のカナを検索する
                    SQL3 = SQL3 & " AND DM_KNJA.D0020 Like '" & SQL_STR(strKANA) & "%'"
                End If
                If strBDAY <> "" Then
                    ' Compares strBDAY with the last four characters of DM_KNJA.D0061.
                    SQL3 = SQL3 & " AND RIGHT(DM_KNJA.D0061,4) = '" & SQL_STR(strBDAY) & "'"
                End If
            End If

            ' Newest first by the maximum D0060, then D0065; rows are appended to D_MISYU_TB in
            ' this order, which the paging relies on.
            SQL3 = SQL3 & " ORDER BY A.S0110 DESC, A.S0120 DESC"

            ' The assembled SQL3 is run on MSTDB and read forward only once; each row becomes one
            ' D_MISYU_TB entry.
            RS = MSTDB.Execute(SQL3)
            TraceOut("未収患者情報　取得", 0)

            With RS
                Do Until .EOF

                    ' The table grows by one per row with ReDim Preserve, so index No_WORK equals
                    ' the count before the increment at the end of the loop.
                    No_WORK = D_MISYU_CNT                               ''追記
                    ReDim Preserve D_MISYU_TB(D_MISYU_CNT)              ''追記

                    ''追記
                    If IsDBNull(.Fields("S0010").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).KANJA = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).KANJA = .Fields("S0010").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("S0020").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).SYNUM = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).SYNUM = .Fields("S0020").Value      ''追記
                    End If                                                          ''追記ここまで

                    If IsDBNull(.Fields("S0025").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).HIYOU_KUBUN = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).HIYOU_KUBUN = .Fields("S0025").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''↓↓↓　追記
                    Select Case D_MISYU_TB(No_WORK).HIYOU_KUBUN
                        ' Maps the HIYOU_KUBUN code (MAX of D0030) to a short label; an unknown
                        ' code gives an empty label. The labels differ from HOKEN_SYUBETSU below
                        ' for "1" and "A".
                        Case "1"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "医保"
                        Case "2"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "国保"
                        Case "3"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "労災"
                        Case "4"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "自賠"
                        Case "5"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "公害"
                        Case "6"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "自費"
                        Case "7"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "介護"
                        Case "A"
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = "後高"
                        Case Else
                            D_MISYU_TB(No_WORK).HIYOU_KNAME = ""
                    End Select
                    ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("K0020").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).KANKA = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).KANKA = .Fields("K0020").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''↓↓↓　追記
                    If IsDBNull(.Fields("K0021").Value) Then
                        D_MISYU_TB(No_WORK).KANKA &= ""
                    Else
                        ' K0021 is appended after three spaces, so a full display value is "K0020
                        ' K0021".
                        D_MISYU_TB(No_WORK).KANKA &= "   " & .Fields("K0021").Value
                    End If
                    ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("K0030").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).KANNA = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).KANNA = .Fields("K0030").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("K0040").Value) Then
                        D_MISYU_TB(No_WORK).SEXKB = ""
                    Else
                        D_MISYU_TB(No_WORK).SEXKB = .Fields("K0040").Value
                    End If
                    ' BADAY starts as the GENGOU_NAME text for K0060 and then has K0061 appended;
                    ' a null K0061 clears it to "".
                    D_MISYU_TB(No_WORK).BADAY = GENGOU_NAME(CType(If(IsDBNull(.Fields("K0060").Value), "", .Fields("K0060").Value), String), "")
                    If IsDBNull(.Fields("K0061").Value) Then
                        D_MISYU_TB(No_WORK).BADAY = ""
                    Else
                        D_MISYU_TB(No_WORK).BADAY &= .Fields("K0061").Value
                    End If
                    ' When the combined text is only two characters long, BADAY is rebuilt from
                    ' K0050 through CAL_WAREKI.
                    If D_MISYU_TB(No_WORK).BADAY.Length = 2 Then
                        If IsDBNull(.Fields("K0050").Value) Then
                            DM_KNJA.D0050 = ""
                        Else
                            DM_KNJA.D0050 = .Fields("K0050").Value
                        End If
                        ' CAL_WAREKI writes through the shared DM_KNJA structure, so this
                        ' overwrites DM_KNJA.D0050/D0060/D0061 for any other code that reads them.
                        Call CAL_WAREKI(DM_KNJA.D0050, DM_KNJA.D0060, DM_KNJA.D0061)
                        D_MISYU_TB(No_WORK).BADAY = DM_KNJA.D0060 & DM_KNJA.D0061
                    End If
                    ''追記
                    If IsDBNull(.Fields("K0120").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).SSETU = 0                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).SSETU = .Fields("K0120").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''追記
                    D_MISYU_TB(No_WORK).SSTKB = ""                  ''追記
                    ''追記
                    D_MISYU_TB(No_WORK).SSTNA = ""                  ''追記
                    ''追記
                    If IsDBNull(.Fields("K0270").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).SSTAI = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).SSTAI = .Fields("K0270").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("R0065").Value) Then            ''追記
                        D_MISYU_TB(No_WORK).UKBAN = 0                   ''追記
                    Else                                                ''追記
                        D_MISYU_TB(No_WORK).UKBAN = .Fields("R0065").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("S0200").Value) Then
                        D_MISYU_TB(No_WORK).LOCK = 0
                    Else
                        D_MISYU_TB(No_WORK).LOCK = .Fields("S0200").Value
                    End If
                    If IsDBNull(.Fields("S0230").Value) Then
                        D_MISYU_TB(No_WORK).MDATE = ""
                    Else
                        D_MISYU_TB(No_WORK).MDATE = .Fields("S0230").Value
                    End If

                    If IsDBNull(.Fields("S0235").Value) Then
                        D_MISYU_TB(No_WORK).MTIME = ""
                    Else
                        D_MISYU_TB(No_WORK).MTIME = .Fields("S0235").Value
                    End If

                    ''追記
                    If IsDBNull(.Fields("S0180").Value) Then
                        D_MISYU_TB(No_WORK).FUTAN = 0
                    Else
                        D_MISYU_TB(No_WORK).FUTAN = .Fields("S0180").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0030").Value) Then
                        D_MISYU_TB(No_WORK).PAID = 0
                    Else
                        D_MISYU_TB(No_WORK).PAID = .Fields("S0030").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0040").Value) Then
                        D_MISYU_TB(No_WORK).MISYU = 0
                    Else
                        D_MISYU_TB(No_WORK).MISYU = .Fields("S0040").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0035").Value) Then
                        D_MISYU_TB(No_WORK).KAKE = 0
                    Else
                        D_MISYU_TB(No_WORK).KAKE = .Fields("S0035").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0050").Value) Then
                        D_MISYU_TB(No_WORK).KPAY = 0
                    Else
                        D_MISYU_TB(No_WORK).KPAY = .Fields("S0050").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0060").Value) Then
                        ' A null count is treated as 1 row.
                        D_MISYU_TB(No_WORK).MCNT1 = 1
                    Else
                        D_MISYU_TB(No_WORK).MCNT1 = .Fields("S0060").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0070").Value) Then
                        D_MISYU_TB(No_WORK).TECYO = 0
                    Else
                        D_MISYU_TB(No_WORK).TECYO = .Fields("S0070").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0080").Value) Then
                        D_MISYU_TB(No_WORK).RIYU = ""
                    Else
                        D_MISYU_TB(No_WORK).RIYU = .Fields("S0080").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0085").Value) Then
                        D_MISYU_TB(No_WORK).YOTEI = ""
                    Else
                        D_MISYU_TB(No_WORK).YOTEI = .Fields("S0085").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0090").Value) Then
                        D_MISYU_TB(No_WORK).SANTE = 0
                    Else
                        D_MISYU_TB(No_WORK).SANTE = .Fields("S0090").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0100").Value) Then
                        D_MISYU_TB(No_WORK).SANT2 = 0
                    Else
                        D_MISYU_TB(No_WORK).SANT2 = .Fields("S0100").Value
                    End If
                    ' Shown only for searches by receipt key (intMEMO_FLG = 1) and only for the
                    ' first row whose RIYU (MAX of D1120) is not empty; later rows skip it because
                    ' intMEMO_HYOUJI is then 1.
                    If intMEMO_FLG = 1 And D_MISYU_TB(No_WORK).RIYU <> "" Then
                        If intMEMO_HYOUJI = 0 Then
                            intMEMO_HYOUJI = 1
                            frm91KAKUNIN_TITLE = "メモ"
                            ' RIYU is split into two lines: characters 1 to 25, then 26 to 45;
                            ' text after the 45th character is not shown.
                            frm91KAKUNIN_MSG1 = Mid(D_MISYU_TB(No_WORK).RIYU, 1, 25)
                            frm91KAKUNIN_MSG2 = Mid(D_MISYU_TB(No_WORK).RIYU, 26, 20)
                            If D_MISYU_TB(No_WORK).YOTEI <> "" Then
                                frm91KAKUNIN_MSG3 = "入金予定日：" & D_MISYU_TB(No_WORK).YOTEI
                            Else
                                frm91KAKUNIN_MSG3 = ""
                            End If
                            ' The confirmation is shown through the frm01BACKFORM background form,
                            ' which is told by name which form to display. ShowDialog blocks the
                            ' loop until the user closes it, with the busy flag still 1.
                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                            Dim frmBG As New frm01BACKFORM
                            frmBG.ShowDialog()
                        End If
                    End If
                    ''訂正
                    Select Case D_MISYU_TB(No_WORK).KAKE
                        ' Where the KAKE sum (D1100) is 0, the K0120 value loaded into SSETU above
                        ' is replaced by 0.
                        Case 0
                            D_MISYU_TB(No_WORK).SSETU = 0
                    End Select
                    ' Each reload clears the selection mark of every row.
                    D_MISYU_TB(No_WORK).SELKB = "0"


                    ''追記
                    If IsDBNull(.Fields("S0110").Value) Then
                        D_MISYU_TB(No_WORK).CHDAT = ""
                    Else
                        D_MISYU_TB(No_WORK).CHDAT = .Fields("S0110").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0120").Value) Then
                        D_MISYU_TB(No_WORK).UKENO = ""
                    Else
                        D_MISYU_TB(No_WORK).UKENO = .Fields("S0120").Value
                    End If

                    ' Incremented last, so if a field read throws partway through a row, the count
                    ' excludes the partly filled entry.
                    D_MISYU_CNT = D_MISYU_CNT + 1
                    .MoveNext()
                Loop
                .Close()
            End With
            RS = Nothing

            ' For 23 rows, Ceiling(23 / 10) = 3 pages; an empty result still reports 1 page.
            intSYOKAI_PAGE = 1
            If D_MISYU_CNT = 0 Then
                intSYOKAI_PAGE_MAX = 1
            Else
                intSYOKAI_PAGE_MAX = Math.Ceiling(CDbl(D_MISYU_CNT) / 10)
            End If

            TraceOut("未収患者情報　取得件数 = " & D_MISYU_CNT, 0)
            intMISYU_GETALL_KBN = 0

        Catch ex As Exception
            ERROR_MESSAGE("mod25処方せん照会", "MISYU_KANJYA_GETALL", ex.Message)
            ' Closes the recordset only if the failure happened after it was opened and before the
            ' loop closed it.
            If RS IsNot Nothing AndAlso RS.State <> ADODB.ObjectStateEnum.adStateClosed Then RS.Close()
            RS = Nothing
            ' Releases the busy guard so that the next call can load again.
            intMISYU_GETALL_KBN = 0
        End Try


    End Sub

    ''' <summary>
    ''' Loads every DM_RZPT row of one D0010 value (no D0190 or balance filter), newest D0020 first,
    ''' into D_KANJYA_RIREKI_TB with patient fields from DM_KNJA, and resets the patient-list
    ''' paging.
    ''' </summary>
    Public Sub MISYU_KANJYA_RIREKI(ByVal strKANJYA As String)


        ' This method checks only the edit flag and neither tests nor sets intMISYU_GETALL_KBN.
        If intGAMEN_EDIT_KBN = 1 Then Exit Sub

        Try

            Dim SQL As String
            SQL = ""
            SQL = SQL & "SELECT"
            SQL = SQL & "  DM_RZPT.D0010 As S0010"
            SQL = SQL & ", DM_RZPT.D0020 As S0020"
            SQL = SQL & ", DM_RZPT.D0030 As S0025"
            SQL = SQL & ", DM_RZPT.D0060 As S0060"
            SQL = SQL & ", DM_RZPT.D0065 As S0065"
            SQL = SQL & ", DM_RZPT.D0180 AS S0180"
            SQL = SQL & ", DM_RZPT.D0200 As S0200"
            SQL = SQL & ", DM_RZPT.D0230 As S0230"
            SQL = SQL & ", DM_RZPT.D0235 As S0235"
            SQL = SQL & ", DM_RZPT.D1080 AS S0040"
            SQL = SQL & ", DM_RZPT.D1090 AS S0030"
            SQL = SQL & ", DM_RZPT.D1100 AS S0035"
            SQL = SQL & ", DM_RZPT.D1110 AS S0050"
            SQL = SQL & ", DM_RZPT.D1120 AS S1120"
            SQL = SQL & ", DM_RZPT.D1130 AS S1130"
            SQL = SQL & ", DM_RZPT.D1260 AS S1260"
            SQL = SQL & ", DM_KNJA.D0020 As K0020"
            SQL = SQL & ", DM_KNJA.D0021 As K0021"
            SQL = SQL & ", DM_KNJA.D0030 As K0030"
            SQL = SQL & ", DM_KNJA.D0040 As K0040"
            SQL = SQL & ", DM_KNJA.D0060 As K0060"
            SQL = SQL & ", DM_KNJA.D0061 As K0061"
            SQL = SQL & ", DM_KNJA.D0120 As K0120"
            SQL = SQL & "  FROM DM_RZPT INNER JOIN DM_KNJA ON DM_RZPT.D0010 = DM_KNJA.D0010"
            ' strKANJYA must be numeric; otherwise CLng throws before the query runs and the table
            ' keeps its previous contents.
            SQL = SQL & " WHERE DM_RZPT.D0010 = " & CLng(strKANJYA)
            SQL = SQL & " ORDER BY DM_RZPT.D0020 DESC"

            Dim rs As ADODB.Recordset   ''SQLに必要
            rs = MSTDB.Execute(SQL)

            ' Cleared only after the query succeeds, so a query error leaves the old history on
            ' screen.
            Erase D_KANJYA_RIREKI_TB
            D_KANJYA_RIREKI_CNT = 0


            With rs
                Do Until .EOF

                    Dim No_WORK As Integer
                    No_WORK = D_KANJYA_RIREKI_CNT
                    ' Grows by one per row; D_KANJYA_RIREKI_CNT stays equal to the number of
                    ' filled entries.
                    ReDim Preserve D_KANJYA_RIREKI_TB(No_WORK)      ''追記

                    If IsDBNull(.Fields("S0010").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).KANJA = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).KANJA = .Fields("S0010").Value
                    End If

                    If IsDBNull(.Fields("S0020").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).SYNUM = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).SYNUM = .Fields("S0020").Value
                    End If

                    If IsDBNull(.Fields("S0025").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).HIYOU_KUBUN = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).HIYOU_KUBUN = .Fields("S0025").Value
                    End If


                    If IsDBNull(.Fields("S0060").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).CHDAT = ""         ''追記
                    Else                                                ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).CHDAT = .Fields("S0060").Value      ''追記
                    End If
                    If IsDBNull(.Fields("S0065").Value) Then            ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).UKENO = ""         ''追記
                    Else                                                ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).UKENO = .Fields("S0065").Value      ''追記
                    End If

                    If IsDBNull(.Fields("K0020").Value) Then            ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).KANKA = ""                  ''追記
                    Else                                                ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).KANKA = .Fields("K0020").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''↓↓↓　追記
                    If IsDBNull(.Fields("K0021").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).KANKA &= ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).KANKA &= "   " & .Fields("K0021").Value
                    End If
                    ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("K0030").Value) Then            ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).KANNA = ""                  ''追記
                    Else                                                ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).KANNA = .Fields("K0030").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("K0040").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).SEXKB = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).SEXKB = .Fields("K0040").Value
                    End If

                    ' Same birthday build as in MISYU_KANJYA_GETALL, but without the CAL_WAREKI
                    ' fallback for two-character results.
                    D_KANJYA_RIREKI_TB(No_WORK).BADAY = GENGOU_NAME(CType(If(IsDBNull(.Fields("K0060").Value), "", .Fields("K0060").Value), String), "")
                    If IsDBNull(.Fields("K0061").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).BADAY = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).BADAY &= .Fields("K0061").Value
                    End If

                    ''追記
                    If IsDBNull(.Fields("K0120").Value) Then            ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).SSETU = 0                  ''追記
                    Else                                                ''追記
                        D_KANJYA_RIREKI_TB(No_WORK).SSETU = .Fields("K0120").Value      ''追記
                    End If                                                          ''追記ここまで

                    If IsDBNull(.Fields("S0200").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).LOCK = 0
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).LOCK = .Fields("S0200").Value
                    End If
                    If IsDBNull(.Fields("S0230").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).MDATE = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).MDATE = .Fields("S0230").Value
                    End If
                    If IsDBNull(.Fields("S0235").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).MTIME = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).MTIME = .Fields("S0235").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0180").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).FUTAN = 0
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).FUTAN = .Fields("S0180").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0030").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).PAID = 0
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).PAID = .Fields("S0030").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0040").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).MISYU = 0
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).MISYU = .Fields("S0040").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0035").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).KAKE = 0
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).KAKE = .Fields("S0035").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0050").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).KPAY = 0
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).KPAY = .Fields("S0050").Value
                    End If
                    ' Each history row is a single DM_RZPT row, so the count is fixed at 1.
                    D_KANJYA_RIREKI_TB(No_WORK).MCNT1 = 1

                    ''追記
                    If IsDBNull(.Fields("S1120").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).RIYU = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).RIYU = .Fields("S1120").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S1130").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).YOTEI = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).YOTEI = .Fields("S1130").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S1260").Value) Then
                        D_KANJYA_RIREKI_TB(No_WORK).HENKB = ""
                    Else
                        D_KANJYA_RIREKI_TB(No_WORK).HENKB = .Fields("S1260").Value
                    End If

                    D_KANJYA_RIREKI_TB(No_WORK).SELKB = "0"

                    D_KANJYA_RIREKI_CNT = D_KANJYA_RIREKI_CNT + 1

                    .MoveNext()
                Loop

                .Close()
            End With

            ' Resets to the first page. The page count is Ceiling(count / 10), so 11 rows give 2
            ' pages and an empty list gives 1.
            intKANJYA_PAGE = 1
            If D_KANJYA_RIREKI_CNT = 0 Then
                intKANJYA_PAGE_MAX = 1
            Else
                intKANJYA_PAGE_MAX = Math.Ceiling(CDbl(D_KANJYA_RIREKI_CNT) / 10)
            End If

            ' Released only on success; in the Catch path the recordset is left for the runtime to
            ' reclaim.
            rs = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("frm25処方せん照会", "MISYU_GETALL", ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Two loaders in one. strKBN0 = "合計" rebuilds D_MISYU_TB with one aggregated row per D0010,
    ''' using simpler filters than MISYU_KANJYA_GETALL. Any other value loads every DM_RZPT row of
    ''' the one D0010 given in strKANJYA into D_KANJYA_MISYU_TB. Rows are staged in the shared
    ''' D_MISYU record before they are stored.
    ''' </summary>
    Public Sub MISYU_KANJYA_SELECT(ByVal strKBN0 As String _
                                 , ByVal strKBN3 As Boolean _
                                 , ByVal strKBN1 As Boolean _
                                 , ByVal strKBN2 As Boolean _
                                 , ByVal strKANJYA As String _
                                 , Optional ByVal strKANA As String = "" _
                                 , Optional ByVal strBDAY As String = "" _
                                 , Optional ByVal strUKEN As String = "")

        ''－－－－－－－－－－－－－－－－－－－－－－－－
        '' ｲﾝﾌﾟｯﾄﾃﾞｰﾀ
        ''－－－－－－－－－－－－－－－－－－－－－－－－
        ''  低層データ
        ''　D_RIREKI_TB は、frm17大ボタンより呼ばれる
        ''  画面－遷移
        ''  獲得データ
        ''  D_MISYU_TB()
        ''－－－－－－－－－－－－－－－－－－－－－－－－

        ''［mod50ＤＢ操作］
        Dim RS As ADODB.Recordset   ''SQLに必要

        ''＊請求一括実行（請求時、未請求を含む）
        If intGAMEN_EDIT_KBN = 1 Then Exit Sub
        ' Same busy guard as MISYU_KANJYA_GETALL. Because the flag is shared, either method blocks
        ' the other while it runs.
        If intMISYU_GETALL_KBN = 1 Then Exit Sub

        ' Released at the end of the method outside the Try, so the flag is cleared on both
        ' success and handled failure.
        intMISYU_GETALL_KBN = 1

        ''－－－－－－－－－－－－－－－－－－－－－－－
        ''  全患者
        ''－－－－－－－－－－－－－－－－－－－－－－－
        ''未収(合計キー押下)
        ''全患者(リストキー押下)

        If strKBN0 = "合計" Then
            ' Only the target table is erased, so the "合計" call leaves the single-patient table
            ' untouched, and the reverse.
            Erase D_MISYU_TB
            D_MISYU_CNT = 0
        Else
            Erase D_KANJYA_MISYU_TB
            D_KANJYA_MISYU_CNT = 0
        End If

        Try

            Dim SQL1 As String
            Dim SQL2 As String
            Dim SQL3 As String
            Dim wkSQL0 As String
            Dim wkSQL As String

            SQL1 = ""
            SQL2 = ""
            SQL3 = ""

            If strKBN0 = "合計" Then
                SQL1 = SQL1 & "SELECT"
                SQL1 = SQL1 & "  D0010"
                SQL1 = SQL1 & ", D0020"
                SQL1 = SQL1 & ", D0180"
                SQL1 = SQL1 & ", D0200"
                SQL1 = SQL1 & ", D0230"
                SQL1 = SQL1 & ", D0235"
                SQL1 = SQL1 & ", D1080"
                SQL1 = SQL1 & ", D1090"
                SQL1 = SQL1 & ", D1100"
                SQL1 = SQL1 & ", D1110"
                SQL1 = SQL1 & "  FROM DM_RZPT"
                SQL1 = SQL1 & " WHERE D0190 = '0'"

                wkSQL = ""
                If strSYOKAI_MODE = "当日" Then
                    ' This method takes the date from the system clock (Now), whereas
                    ' MISYU_KANJYA_GETALL uses SYS_EDATE.
                    wkSQL = wkSQL & " AND D0230 =  " & "'" & Now.ToString("yyyyMMdd") & "'"
                    If strUKEN <> "" Then
                        ' Matches strUKEN against the last five characters of D0020, only in "当日"
                        ' mode.
                        wkSQL = wkSQL & " AND Right(D0020,5) = " & "'" & SQL_STR(strUKEN) & "'"
                    End If
                ElseIf strSYOKAI_MODE = "過去" Then
                    ' Any mode other than "当日" or "過去" adds no date condition.
                    wkSQL = wkSQL & " AND D0230 <  " & "'" & Now.ToString("yyyyMMdd") & "'"
                End If

                ' Same D1080/D0180/D1090/D1100 balance filter as in MISYU_KANJYA_GETALL.
                If strKBN1 = False And strKBN2 = False Then
                    wkSQL = wkSQL & " AND D1080 <> 0"
                ElseIf strKBN1 = True And strKBN2 = False Then
                    wkSQL = wkSQL & " AND (D1080 <> 0 OR D0180 = 0 OR D1090 <> 0)"
                ElseIf strKBN1 = False And strKBN2 = True Then
                    wkSQL = wkSQL & " AND (D1080 <> 0 OR D1100 <> 0)"
                Else
                    wkSQL = wkSQL & " AND (D1080 <> 0 OR D0180 = 0 OR D1090 <> 0 OR D1100 <> 0)"
                End If

                SQL1 = SQL1 & wkSQL

                SQL2 = SQL2 & "SELECT"
                SQL2 = SQL2 & "  D0010        As S0010"
                SQL2 = SQL2 & ", MAX(D0020)   As S0020"
                SQL2 = SQL2 & ", SUM(D0180)   As S0180"
                SQL2 = SQL2 & ", SUM(D0200)   As S0200"
                SQL2 = SQL2 & ", MAX(D0230)   As S0230"
                SQL2 = SQL2 & ", MAX(D0235)   As S0235"
                SQL2 = SQL2 & ", SUM(D1080)   As S0040"
                SQL2 = SQL2 & ", SUM(D1090)   As S0030"
                SQL2 = SQL2 & ", SUM(D1100)   As S0035"
                SQL2 = SQL2 & ", SUM(D1110)   As S0050"
                SQL2 = SQL2 & ", COUNT(D0010) As S0060"
                ' Groups the filtered rows per D0010; S0060 counts the rows in each group for
                ' MCNT1.
                SQL2 = SQL2 & "  FROM (" & SQL1 & ")"
                SQL2 = SQL2 & " GROUP BY D0010"

                SQL3 = ""
                SQL3 = SQL3 & "SELECT"
                SQL3 = SQL3 & "  A.S0010"
                SQL3 = SQL3 & ", A.S0020"
                SQL3 = SQL3 & ", A.S0180"
                SQL3 = SQL3 & ", A.S0200"
                SQL3 = SQL3 & ", A.S0230"
                SQL3 = SQL3 & ", A.S0235"
                SQL3 = SQL3 & ", A.S0040"
                SQL3 = SQL3 & ", A.S0030"
                SQL3 = SQL3 & ", A.S0035"
                SQL3 = SQL3 & ", A.S0050"
                SQL3 = SQL3 & ", A.S0060"
                SQL3 = SQL3 & ", DM_KNJA.D0020 As K0020"
                SQL3 = SQL3 & ", DM_KNJA.D0021 As K0021"
                SQL3 = SQL3 & ", DM_KNJA.D0030 As K0030"
                SQL3 = SQL3 & ", DM_KNJA.D0040 As K0040"
                SQL3 = SQL3 & ", DM_KNJA.D0060 As K0060"
                SQL3 = SQL3 & ", DM_KNJA.D0061 As K0061"
                SQL3 = SQL3 & ", DM_KNJA.D0120 As K0120"
                ' Unlike MISYU_KANJYA_GETALL, there is no join back to DM_RZPT here, so R0065,
                ' memo and date-code columns are not loaded.
                SQL3 = SQL3 & "  FROM (" & SQL2
                SQL3 = SQL3 & ") A INNER JOIN DM_KNJA On A.S0010 = DM_KNJA.D0010"

                ' Each filter is collected with a leading " AND " so that the first can be turned
                ' into a WHERE clause below.
                wkSQL0 = ""
                If strKANJYA <> "" Then
                    wkSQL0 = wkSQL0 & " AND A.S0010 =  " & CLng(strKANJYA)
                End If
                If strKANA <> "" Then
                    wkSQL0 = wkSQL0 & " AND DM_KNJA.D0020 Like '" & SQL_STR(strKANA) & "%'"
                End If
                If strBDAY <> "" Then
                    wkSQL0 = wkSQL0 & " AND RIGHT(DM_KNJA.D0061,4) = '" & SQL_STR(strBDAY) & "'"
                End If

                If wkSQL0 <> "" Then
                    ' Mid from position 5 removes the leading " AND": " AND A.S0010 =  42 AND ..."
                    ' becomes " A.S0010 =  42 AND ...". With no filters, no WHERE is added at all.
                    SQL3 = SQL3 & " WHERE " & Mid(wkSQL0, 5)
                End If

                ' Orders the groups by their highest D0020, newest first.
                SQL3 = SQL3 & " ORDER BY A.S0020 DESC"

            Else
                ' Single-patient branch: no D0190, date or balance filter, one output row per
                ' DM_RZPT row.
                SQL3 = SQL3 & "SELECT"
                SQL3 = SQL3 & "  DM_RZPT.D0010 As S0010"
                SQL3 = SQL3 & ", DM_RZPT.D0020 As S0020"
                SQL3 = SQL3 & ", DM_RZPT.D0180 AS S0180"
                SQL3 = SQL3 & ", DM_RZPT.D0200 As S0200"
                SQL3 = SQL3 & ", DM_RZPT.D0230 As S0230"
                SQL3 = SQL3 & ", DM_RZPT.D0235 As S0235"
                SQL3 = SQL3 & ", DM_RZPT.D1080 AS S0040"
                SQL3 = SQL3 & ", DM_RZPT.D1090 AS S0030"
                SQL3 = SQL3 & ", DM_RZPT.D1100 AS S0035"
                SQL3 = SQL3 & ", DM_RZPT.D1110 AS S0050"
                SQL3 = SQL3 & ", DM_KNJA.D0020 As K0020"
                SQL3 = SQL3 & ", DM_KNJA.D0021 As K0021"
                SQL3 = SQL3 & ", DM_KNJA.D0030 As K0030"
                SQL3 = SQL3 & ", DM_KNJA.D0040 As K0040"
                SQL3 = SQL3 & ", DM_KNJA.D0060 As K0060"
                SQL3 = SQL3 & ", DM_KNJA.D0061 As K0061"
                SQL3 = SQL3 & ", DM_KNJA.D0120 As K0120"
                SQL3 = SQL3 & "  FROM DM_RZPT INNER JOIN DM_KNJA ON DM_RZPT.D0010 = DM_KNJA.D0010"
                ' An empty or non-numeric strKANJYA makes CLng throw; the Catch block logs it and
                ' the table stays empty after the Erase above.
                SQL3 = SQL3 & " WHERE DM_RZPT.D0010 = " & CLng(strKANJYA)
                SQL3 = SQL3 & " ORDER BY DM_RZPT.D0020 DESC"
            End If

            ' Both branches produce the same S/K column names, so one read loop serves either
            ' query.
            RS = MSTDB.Execute(SQL3)

            With RS
                Do Until .EOF
                    ''追記
                    If IsDBNull(.Fields("S0010").Value) Then
                        D_MISYU.KANJA = ""
                    Else
                        D_MISYU.KANJA = .Fields("S0010").Value
                    End If

                    ''追記
                    If IsDBNull(.Fields("S0020").Value) Then
                        D_MISYU.SYNUM = ""
                    Else
                        D_MISYU.SYNUM = .Fields("S0020").Value
                    End If

                    ''追記
                    If IsDBNull(.Fields("K0020").Value) Then            ''追記
                        D_MISYU.KANKA = ""                  ''追記
                    Else                                                ''追記
                        D_MISYU.KANKA = .Fields("K0020").Value      ''追記
                    End If                                                          ''追記ここまで
                    ''↓↓↓　追記
                    If IsDBNull(.Fields("K0021").Value) Then
                        D_MISYU.KANKA &= ""
                    Else
                        D_MISYU.KANKA &= "   " & .Fields("K0021").Value
                    End If
                    ''追記ここまで
                    ''追記
                    If IsDBNull(.Fields("K0030").Value) Then
                        D_MISYU.KANNA = ""
                    Else
                        D_MISYU.KANNA = .Fields("K0030").Value
                    End If

                    ''追記
                    If IsDBNull(.Fields("K0040").Value) Then
                        D_MISYU.SEXKB = ""
                    Else
                        D_MISYU.SEXKB = .Fields("K0040").Value
                    End If

                    ' Builds the birthday with BIRTHDAY and no separator; null K0060 or K0061 is
                    ' passed as an empty string.
                    D_MISYU.BADAY = CType(BIRTHDAY(If(IsDBNull(.Fields("K0060").Value), "", .Fields("K0060").Value), If(IsDBNull(.Fields("K0061").Value), "", .Fields("K0061").Value), ""), String)
                    ''追記
                    If IsDBNull(.Fields("K0120").Value) Then
                        D_MISYU.SSETU = 0
                    Else
                        D_MISYU.SSETU = (.Fields("K0120").Value)
                    End If

                    ''追記
                    If IsDBNull(.Fields("S0200").Value) Then
                        D_MISYU.LOCK = 0
                    Else
                        D_MISYU.LOCK = .Fields("S0200").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0230").Value) Then
                        D_MISYU.MDATE = ""
                    Else
                        D_MISYU.MDATE = .Fields("S0230").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0235").Value) Then
                        D_MISYU.MTIME = ""
                    Else
                        D_MISYU.MTIME = .Fields("S0235").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0180").Value) Then
                        D_MISYU.FUTAN = 0
                    Else
                        D_MISYU.FUTAN = .Fields("S0180").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0030").Value) Then
                        D_MISYU.PAID = 0
                    Else
                        D_MISYU.PAID = .Fields("S0030").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0040").Value) Then
                        D_MISYU.MISYU = 0
                    Else
                        D_MISYU.MISYU = .Fields("S0040").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0035").Value) Then
                        D_MISYU.KAKE = 0
                    Else
                        D_MISYU.KAKE = .Fields("S0035").Value
                    End If
                    ''追記
                    If IsDBNull(.Fields("S0050").Value) Then
                        D_MISYU.KPAY = 0
                    Else
                        D_MISYU.KPAY = .Fields("S0050").Value
                    End If

                    If strKBN0 = "合計" Then
                        ''追記
                        If IsDBNull(.Fields("S0060").Value) Then
                            ' Only the aggregated query has S0060; the per-row query has no such
                            ' column, so that branch fixes the count at 1.
                            D_MISYU.MCNT1 = 1
                        Else
                            D_MISYU.MCNT1 = .Fields("S0060").Value
                        End If
                    Else
                        D_MISYU.MCNT1 = 1
                    End If

                    ' Fields this method never sets, such as RIYU, YOTEI and CHDAT, keep whatever
                    ' value the shared D_MISYU record last held when the row is stored.
                    D_MISYU.SELKB = "0"

                    ''D_MISYU_TBにD_MISYUを追加
                    If strKBN0 = "合計" Then
                        ' The staged record is appended at index D_MISYU_CNT, and then the count
                        ' is advanced, so the count always equals the number of filled entries.
                        ReDim Preserve D_MISYU_TB(D_MISYU_CNT)
                        D_MISYU_TB(D_MISYU_CNT) = D_MISYU
                        D_MISYU_CNT = D_MISYU_CNT + 1
                    Else
                        ReDim Preserve D_KANJYA_MISYU_TB(D_KANJYA_MISYU_CNT)
                        D_KANJYA_MISYU_TB(D_KANJYA_MISYU_CNT) = D_MISYU
                        D_KANJYA_MISYU_CNT = D_KANJYA_MISYU_CNT + 1
                    End If

                    .MoveNext()
                Loop
                .Close()
            End With
            ' The paging of only the table that was rebuilt is reset; 25 rows give Ceiling(25 /
            ' 10) = 3 pages, and none gives 1.
            If strKBN0 = "合計" Then
                intSYOKAI_PAGE = 1
                If D_MISYU_CNT = 0 Then
                    intSYOKAI_PAGE_MAX = 1
                Else
                    intSYOKAI_PAGE_MAX = Math.Ceiling(CDbl(D_MISYU_CNT) / 10)
                End If
            Else
                intKANJYA_PAGE = 1
                If D_KANJYA_MISYU_CNT = 0 Then
                    intKANJYA_PAGE_MAX = 1
                Else
                    intKANJYA_PAGE_MAX = Math.Ceiling(CDbl(D_KANJYA_MISYU_CNT) / 10)
                End If
            End If
            RS = Nothing

        Catch ex As Exception
            ERROR_MESSAGE("frm25処方せん照会", "MISYU_GETALL", ex.Message)
        End Try
        ' Runs after the Try/Catch, so the guard is released whether or not the load failed.
        intMISYU_GETALL_KBN = 0

    End Sub

    ''' <summary>
    ''' Formats a birthday as the GENGOU_NAME prefix plus the six-character strBDAY. With no
    ''' separator the digits are appended as they are; "/" gives "01/02/03"-style text, and "年月日"
    ''' gives "01年02月03日". The return type is undeclared, so any other separator returns Nothing.
    ''' </summary>
    Public Function BIRTHDAY(ByVal strGENGOU As String, ByVal strBDAY As String, Optional ByVal strKUGIRI As String = "")
        Select Case strKUGIRI
            Case ""
                BIRTHDAY = GENGOU_NAME(strGENGOU, "")
                BIRTHDAY = BIRTHDAY & strBDAY
            Case "/"
                BIRTHDAY = GENGOU_NAME(strGENGOU, "/")
                BIRTHDAY = BIRTHDAY & Mid(strBDAY, 1, 2) & "/" & Mid(strBDAY, 3, 2) & "/" & Mid(strBDAY, 5, 2)
            Case "年月日"
                BIRTHDAY = GENGOU_NAME(strGENGOU, "")
                BIRTHDAY = BIRTHDAY & Mid(strBDAY, 1, 2) & "年" & Mid(strBDAY, 3, 2) & "月" & Mid(strBDAY, 5, 2) & "日"
        End Select

    End Function

    ''' <summary>
    ''' Returns the code followed by a colon and a label, for example "2" gives "2:国保". An unknown
    ''' or empty code gives the code followed by ":不明", so the result is never empty.
    ''' </summary>
    Public Function HOKEN_SYUBETSU(ByVal strSYUBETSU As String)

        Select Case strSYUBETSU
            Case "1"
                HOKEN_SYUBETSU = strSYUBETSU & ":医保or公費"
            Case "2"
                HOKEN_SYUBETSU = strSYUBETSU & ":国保"
            Case "3"
                HOKEN_SYUBETSU = strSYUBETSU & ":労災"
            Case "4"
                HOKEN_SYUBETSU = strSYUBETSU & ":自賠"
            Case "5"
                HOKEN_SYUBETSU = strSYUBETSU & ":公害"
            Case "6"
                HOKEN_SYUBETSU = strSYUBETSU & ":自費"
            Case "7"
                HOKEN_SYUBETSU = strSYUBETSU & ":介護"
            Case "A"
                HOKEN_SYUBETSU = strSYUBETSU & ":後期高齢者"
            Case Else
                HOKEN_SYUBETSU = strSYUBETSU & ":不明"
        End Select

    End Function

    ''' <summary>
    ''' Builds D_RIREKI_TB for one patient and receipt: first the charge rows from D_SIPS, then
    ''' payment, refund and credit rows from D_UMEI/D_URIF. Each payment row is inserted into date
    ''' and time order among the rows already stored. S_RIREKI_CNT records how many charge rows
    ''' there are, D_RIREKI_CNT the total, and paging is at 15 rows.
    ''' </summary>
    Public Sub MISYU_RIREKI_GETALL(ByVal intKANJYA As Integer, ByVal strRESPTNO As String)
        ''－－－－－－－－－－－－－－－－－－－－－－－－
        ''　インプットデータ
        ''　１　請求キー(診察券、受付番号）
        ''　２　患者ID
        ''　３　次アクション（請求一括用）
        ''－－－－－－－－－－－－－－－－－－－－－－－－
        ''　低層データ
        ''＊１　SIPS履歴　（ＰＯＳデータ）
        ''　　　自由にする。請求に関わる操作は、ここに納める事。
        ''＊２　売掛入金履歴

        ''　画面－遷移(D_RIREKI_TB は、frm17大ボタンより呼ばれる)
        ''＊１　frm08SELECT 選択患者
        ''　２　frm20問診リスト

        ''－－－－－－－－－－－－－－－－－－
        ''　第２処理ＡＰ処理方式
        ''－－－－－－－－－－－－－－－－－－
        ''　２　履歴データをメインとしたインオート
        ''　　　無し
        ''　　　メインファイルの多重カウント
        ''＊２　カウント作業
        ''－－－－－－－－－－－－－－－－－－－－－－－－

        Try
            Dim SQL As String
            Dim No_WORK As Integer

            SQL = ""
            ' No_WORK counts kept rows only. A row whose charge sum is 0 keeps the same index, so
            ' the next row overwrites its slot.
            No_WORK = 0
            SQL = SQL & "SELECT"
            SQL = SQL & "  D0030"
            SQL = SQL & ", D5140"
            SQL = SQL & ", D5150"
            SQL = SQL & ", D5160"
            SQL = SQL & ", D0010"
            SQL = SQL & "  FROM D_SIPS"
            ' intKANJYA is concatenated as a number; strRESPTNO is quoted and escaped.
            SQL = SQL & " WHERE D1020 =  " & intKANJYA
            SQL = SQL & "   AND D2020 = '" & SQL_STR(strRESPTNO) & "'"
            ' D0010 sorts the charge rows; its first 12 characters become the date and time used
            ' by the insertion below.
            SQL = SQL & " ORDER BY D0010"

            Dim RS1 As ADODB.Recordset   ''SQLに必要
            RS1 = MSTDB.Execute(SQL)

            Dim wkDATA As String
            With RS1
                Do Until .EOF
                    ' The array is grown before it is known whether the row is kept, so after the
                    ' loop it can hold one unused slot beyond No_WORK; D_RIREKI_CNT, not the array
                    ' length, bounds the valid rows.
                    ReDim Preserve D_RIREKI_TB(No_WORK)

                    D_RIREKI_TB(No_WORK).KUBUN = "負担金"
                    D_RIREKI_TB(No_WORK).POSNO = 0
                    D_RIREKI_TB(No_WORK).RESNO = 0
                    D_RIREKI_TB(No_WORK).GYONO = 0

                    wkDATA = ""
                    If IsDBNull(.Fields("D0010").Value) Then
                        wkDATA = ""
                    Else
                        wkDATA = .Fields("D0010").Value
                    End If

                    ' Characters 1 to 8 of D0010 become MDATE and 9 to 12 become MTIME; a null
                    ' D0010 gives empty strings, which sort before every other key.
                    D_RIREKI_TB(No_WORK).MDATE = Mid(wkDATA, 1, 8)
                    D_RIREKI_TB(No_WORK).MTIME = Mid(wkDATA, 9, 4)

                    ' Rows marked "D" are given a charge of 0 and DELRC 1, so the check below
                    ' never keeps them.
                    If CStr(.Fields("D0030").Value) = "D" Then
                        D_RIREKI_TB(No_WORK).FUTAN = 0
                        D_RIREKI_TB(No_WORK).DELRC = 1
                    Else
                        If IsDBNull(.Fields("D5140").Value) Then
                            D_RIREKI_TB(No_WORK).FUTAN = 0
                        Else
                            D_RIREKI_TB(No_WORK).FUTAN = .Fields("D5140").Value
                        End If
                        ' FUTAN is D5140 plus D5150 plus D5160, with nulls treated as 0; for
                        ' example 300 + 20 + 0 = 320.
                        If Not (IsDBNull(.Fields("D5150").Value)) Then
                            D_RIREKI_TB(No_WORK).FUTAN += CInt(.Fields("D5150").Value)
                        End If
                        If Not (IsDBNull(.Fields("D5160").Value)) Then
                            D_RIREKI_TB(No_WORK).FUTAN += CInt(.Fields("D5160").Value)
                        End If
                        D_RIREKI_TB(No_WORK).DELRC = 0
                    End If


                    ' Only rows with a nonzero total are kept, and their payment and credit
                    ' amounts start at 0.
                    If Not (D_RIREKI_TB(No_WORK).FUTAN = 0) Then
                        D_RIREKI_TB(No_WORK).NYUKN = 0
                        D_RIREKI_TB(No_WORK).UKAKE = 0
                        D_RIREKI_TB(No_WORK).OLDRC = 0
                        ' Marking the previous kept row leaves OLDRC = 0 only on the last kept
                        ' charge row, so OLDRC 0 picks out the newest charge.
                        If No_WORK > 0 Then
                            D_RIREKI_TB(No_WORK - 1).OLDRC = 1
                        End If
                        No_WORK = No_WORK + 1
                    End If

                    .MoveNext()
                Loop

                .Close()
            End With
            RS1 = Nothing

            ' Number of charge rows; later code in this method uses it only to choose between a
            ' plain append and the sorted insert.
            S_RIREKI_CNT = No_WORK

            ''－－－－－－－－－－－－－－－－－
            ''　売掛入金履歴から
            ''－－－－－－－－－－－－－－－－－
            Dim RS2 As ADODB.Recordset   ''SQLに必要
            SQL = ""
            SQL = SQL & "SELECT"
            SQL = SQL & "  D_UMEI.D0020"
            SQL = SQL & ", D_UMEI.D0030"
            SQL = SQL & ", D_UMEI.D0040"
            SQL = SQL & ", D_UMEI.D0150"
            SQL = SQL & ", D_UMEI.D1090"
            SQL = SQL & ", D_URIF.D0040 AS UPDAT"
            SQL = SQL & ", D_URIF.D0050 AS UPTIM"
            SQL = SQL & ", D_URIF.D0085 AS DELKB"
            SQL = SQL & "  FROM D_UMEI INNER JOIN D_URIF"
            SQL = SQL & "    ON (D_UMEI.D0010 = D_URIF.D0010)"
            SQL = SQL & "   AND (D_UMEI.D0020 = D_URIF.D0020)"
            SQL = SQL & "   AND (D_UMEI.D0030 = D_URIF.D0030)"
            ' Payment rows are matched on D_UMEI.D1000 and D1020, while charge rows used D2020 and
            ' D1020.
            SQL = SQL & " WHERE D_UMEI.D1000 = '" & SQL_STR(strRESPTNO) & "'"
            SQL = SQL & "   AND D_UMEI.D1020 =  " & intKANJYA
            ' Rows whose D0030 is 88888 are excluded, as are D_URIF rows whose D0080 is not '0' or
            ' whose D0090 is not 0.
            SQL = SQL & "   AND D_UMEI.D0030 <> 88888"
            SQL = SQL & "   AND D_URIF.D0080 = '0'"
            SQL = SQL & "   AND D_URIF.D0090 =  0"
            ' Already in date and time order, so each new row usually lands at or near the end in
            ' the insertion below.
            SQL = SQL & " ORDER BY D_URIF.D0040, D_URIF.D0050, D_UMEI.D0040"

            RS2 = MSTDB.Execute(SQL)
            With RS2
                Do Until .EOF

                    If IsDBNull(.Fields("D0020").Value) Then
                        D_RIREKI.POSNO = 0
                    Else
                        D_RIREKI.POSNO = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) Then
                        D_RIREKI.RESNO = 0
                    Else
                        D_RIREKI.RESNO = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) Then
                        D_RIREKI.GYONO = 0
                    Else
                        D_RIREKI.GYONO = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("UPDAT").Value) Then
                        D_RIREKI.MDATE = ""
                    Else
                        D_RIREKI.MDATE = .Fields("UPDAT").Value
                    End If
                    If IsDBNull(.Fields("UPTIM").Value) Then
                        D_RIREKI.MTIME = ""
                    Else
                        D_RIREKI.MTIME = .Fields("UPTIM").Value
                    End If
                    If IsDBNull(.Fields("DELKB").Value) Then
                        D_RIREKI.DELRC = 0
                    Else
                        D_RIREKI.DELRC = .Fields("DELKB").Value
                    End If
                    D_RIREKI.FUTAN = 0
                    If IsDBNull(.Fields("D0150").Value) Then
                        D_RIREKI.NYUKN = 0
                    Else
                        D_RIREKI.NYUKN = .Fields("D0150").Value
                    End If
                    D_RIREKI.UKAKE = 0
                    If IsDBNull(.Fields("D1090").Value) Then
                        D_RIREKI.OLDRC = 0
                    Else
                        D_RIREKI.OLDRC = .Fields("D1090").Value
                    End If
                    ' A D0030 below 10000 is a cash row: 入金 when the amount is positive, otherwise
                    ' 返金 (a zero amount is also labelled 返金). A D0030 of 10000 or more is 売掛: the
                    ' amount moves from NYUKN to UKAKE, so D0150 = 500 gives UKAKE 500 and NYUKN
                    ' 0.
                    If D_RIREKI.RESNO < 10000 Then
                        If D_RIREKI.NYUKN > 0 Then
                            D_RIREKI.KUBUN = "入金"
                        Else
                            D_RIREKI.KUBUN = "返金"
                        End If
                    Else
                        D_RIREKI.KUBUN = "売掛"
                        D_RIREKI.UKAKE = D_RIREKI.NYUKN
                        D_RIREKI.NYUKN = 0
                    End If

                    ' Makes room for one more row at index No_WORK before the insertion shifts
                    ' rows into it.
                    ReDim Preserve D_RIREKI_TB(No_WORK)

                    ' With no charge rows the payment rows are appended as they arrive, relying on
                    ' the ORDER BY above.
                    If S_RIREKI_CNT = 0 Then
                        D_RIREKI_TB(No_WORK) = D_RIREKI
                    Else
                        ' Insertion step: rows whose MDATE & MTIME key is later than the new row's
                        ' key are shifted up one place. With keys K1 <= K2 <= K3 and a new key
                        ' between K1 and K2, K3 and K2 move up and the new row lands at index 1.
                        ' Equal keys stop the shift, so the new row goes after existing rows with
                        ' the same time.
                        For I As Integer = No_WORK - 1 To 0 Step -1
                            If D_RIREKI_TB(I).MDATE & D_RIREKI_TB(I).MTIME <= D_RIREKI.MDATE & D_RIREKI.MTIME Then
                                D_RIREKI_TB(I + 1) = D_RIREKI
                                Exit For
                            Else
                                D_RIREKI_TB(I + 1) = D_RIREKI_TB(I)
                                ' If even the first row is later, the loop ends without an Exit
                                ' For and the new row is placed at index 0.
                                If I = 0 Then
                                    D_RIREKI_TB(I) = D_RIREKI
                                End If
                            End If
                        Next
                    End If
                    No_WORK = No_WORK + 1

                    .MoveNext()
                Loop

                .Close()
            End With
            RS2 = Nothing

            ' The total of charge and payment rows, which is the authoritative row count for
            ' D_RIREKI_TB.
            D_RIREKI_CNT = No_WORK

            intRIREKI_PAGE = 1
            ' 31 rows give Ceiling(31 / 15) = 3 pages; an empty history gives 0 pages.
            intRIREKI_PAGE_MAX = Math.Ceiling(CDbl(D_RIREKI_CNT) / 15)


        Catch ex As Exception
            ERROR_MESSAGE("frm25処方せん照会", "MISYU_GETALL", ex.Message)
        End Try

        ' Clears the shared busy flag even though this method never sets it, so calling it
        ' releases a guard held by the other loaders.
        intMISYU_GETALL_KBN = 0

    End Sub

End Module
