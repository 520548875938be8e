' Derives accounts-receivable closing dates from a closing-day setting and posts derived copies of
' a sales detail record. SHIMEBI_SANTEI maps a yyyyMMdd date to the closing date that covers it.
' YOKU_SHIMEBI_SANTEI steps one closing period back or forward from the module-level
' SYS_KAKE_SIMEBI, using the setting held in KAKE_SSET.D0090. URIKAKE_IDOU_SYORI works on the
' shared D_UMEI and D_URIF records: it may first update an existing row, then re-keys D_UMEI under
' the D_URIF header with the next sequence from D_URIF.D0150, inserts it through D_UMEI_INS and
' then calls URIKAKE_UMEX_SAKUSEI. Both records must be loaded before it is called.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module mod10売上計上

    '------------------------------------------------------------------------------------------------------------------------------------------
    '売掛定型処理　2011.02.11
    '------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　　：
    '引数　　　：
    '返り値　　：
    '備考　　　：
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Function SHIMEBI_SANTEI(ByVal strDATE As String, ByVal strSIME As String) As String
        ' Expects strDATE as yyyyMMdd and strSIME as a closing-day setting. Returns the closing
        ' date on or after the given day as yyyyMMdd, or just the input's yyyyMM when the setting
        ' is empty.
        Dim strMONTH As String
        Dim strDAY As String
        Dim strNEXT_YEAR As String
        Dim strNEXT_DAY As String
        Dim Kiji_DATE As Date

        ' Stays empty when strSIME matches none of the cases below.
        SHIMEBI_SANTEI = ""

        ' The day is compared as two-digit text below. This orders like numbers, e.g. "09" < "10",
        ' as long as strDATE carries a two-digit day.
        strMONTH = Mid(strDATE, 1, 6)
        strDAY = Mid(strDATE, 7, 2)

        ' First day of the following month, formatted yyyyMM; DateAdd handles the year change, so
        ' 201112xx gives 201201. CDate throws if the first six characters are not a valid year and
        ' month, and nothing here catches it.
        Kiji_DATE = DateAdd(DateInterval.Month, 1, CDate(Mid(strDATE, 1, 4) & "/" & Mid(strDATE, 5, 2) & "/" & "01"))
        strNEXT_YEAR = Kiji_DATE.ToString("yyyyMM")

        ' Last day of the input month: add one month to the 1st and step back a day, so 20110215
        ' gives 20110228 and 20120215 gives 20120229.
        Kiji_DATE = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(Mid(strDATE, 1, 4) & "/" & Mid(strDATE, 5, 2) & "/" & "01")))
        strNEXT_DAY = Kiji_DATE.ToString("yyyyMMdd")

        Select Case strSIME
            Case ""
                SHIMEBI_SANTEI = strMONTH
            Case "5日"     '検収計上日設定　5日指定
                ' Days after the closing day roll into the next month: 20110223 with 20日 gives
                ' 20110320, while 20110220 stays at 20110220.
                If strDAY > "05" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "05"
                Else
                    SHIMEBI_SANTEI = strMONTH & "05"
                End If
            Case "10日"     '検収計上日設定 　10日指定
                If strDAY > "10" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "10"
                Else
                    SHIMEBI_SANTEI = strMONTH & "10"
                End If
            Case "15日"     '検収計上日設定　15日指定
                If strDAY > "15" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "15"
                Else
                    SHIMEBI_SANTEI = strMONTH & "15"
                End If
            Case "20日"     '検収計上日設定　20日指定
                If strDAY > "20" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "20"
                Else
                    SHIMEBI_SANTEI = strMONTH & "20"
                End If
            Case "25日"     '検収計上日設定　25日指定
                If strDAY > "25" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "25"
                Else
                    SHIMEBI_SANTEI = strMONTH & "25"
                End If
            Case "月末"     '検収計上日設定　月末
                ' The month's own last day, whatever day the input falls on.
                SHIMEBI_SANTEI = strNEXT_DAY
            Case "5日 20日"     '検収計上日設定　5日指定 20日指定
                ' Two closings a month: days 21 onward go to the 5th of next month, days 06 to 20
                ' go to the 20th, and days 01 to 05 go to the 5th. For example, 20111225 gives
                ' 20120105.
                If strDAY > "20" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "05"
                Else
                    If strDAY > "05" Then
                        SHIMEBI_SANTEI = strMONTH & "20"
                    Else
                        SHIMEBI_SANTEI = strMONTH & "05"
                    End If
                End If
            Case "10日 25日"     '検収計上日設定　10日指定 25日指定
                If strDAY > "25" Then
                    SHIMEBI_SANTEI = strNEXT_YEAR & "10"
                Else
                    If strDAY > "10" Then
                        SHIMEBI_SANTEI = strMONTH & "25"
                    Else
                        SHIMEBI_SANTEI = strMONTH & "10"
                    End If
                End If
            ' The second half of the month closes on its last day, e.g. 20110416 gives 20110430;
            ' days up to 15 close on the 15th.
            Case "15日 月末"     '検収計上日設定　15日指定 月末指定
                If strDAY > "15" Then
                    SHIMEBI_SANTEI = strNEXT_DAY
                Else
                    SHIMEBI_SANTEI = strMONTH & "15"
                End If
        End Select
    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------
    '売掛定型処理　2011.03.02
    '------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　　：
    '引数　　　：
    '返り値　　：
    '備考　　　：前回締日精算　
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Function YOKU_SHIMEBI_SANTEI(ByVal KUBUN As String) As String
        ' KUBUN picks the direction: 前月 gives the closing date before SYS_KAKE_SIMEBI and 翌月 the
        ' one after it, while any other value returns an empty string. The day number in
        ' SYS_KAKE_SIMEBI is taken as already matching the setting in KAKE_SSET.D0090.
        Dim strMONTH As String
        Dim strBEF_MONTH As String
        Dim strAFT_MONTH As String
        Dim strBEF_DAY As String
        Dim strAFT_DAY As String
        Dim strDAY As String
        Dim strNEXT_YEAR As String
        Dim strNEXT_DAY As String
        Dim Kiji_DATE As Date
        Dim KIJI_KAKE As Date

        ' Also remains empty when KAKE_SSET.D0090 holds a setting that none of the cases list.
        YOKU_SHIMEBI_SANTEI = ""

        Select Case KUBUN
            Case "前月"
                strMONTH = Mid(SYS_KAKE_SIMEBI, 1, 6)
                ' The day before the 1st of the current month is the last day of the previous
                ' month, which also yields the previous yyyyMM; 20110105 gives 20101231 and
                ' 201012.
                Kiji_DATE = DateAdd(DateInterval.Day, -1, CDate(Mid(SYS_KAKE_SIMEBI, 1, 4) & "/" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "/" & "01"))
                strBEF_MONTH = Kiji_DATE.ToString("yyyyMM")
                Select Case KAKE_SSET.D0090   '売掛設定.締日付
                    Case ""
                        YOKU_SHIMEBI_SANTEI = strBEF_MONTH
                    Case "5日", "10日", "15日", "20日", "25日"     '検収計上日設定　5日指定
                        ' Same day number in the previous month, e.g. 20110310 gives 20110210.
                        YOKU_SHIMEBI_SANTEI = strBEF_MONTH & Mid(SYS_KAKE_SIMEBI, 7, 2)
                    Case "月末"     '検収計上日設定　月末
                        YOKU_SHIMEBI_SANTEI = Kiji_DATE.ToString("yyyyMMdd")
                    Case "5日 20日"     '検収計上日設定　5日指定 20日指定
                        ' With two closings, a current closing on the 5th is preceded by the 20th
                        ' of last month, and any other day by the 5th of the same month; 20110105
                        ' gives 20101220.
                        If Mid(SYS_KAKE_SIMEBI, 7, 2) = "05" Then
                            YOKU_SHIMEBI_SANTEI = strBEF_MONTH & "20"
                        Else
                            YOKU_SHIMEBI_SANTEI = strMONTH & "05"
                        End If
                    Case "10日 25日"     '検収計上日設定　10日指定 25日指定
                        If Mid(SYS_KAKE_SIMEBI, 7, 2) = "10" Then
                            YOKU_SHIMEBI_SANTEI = strBEF_MONTH & "25"
                        Else
                            YOKU_SHIMEBI_SANTEI = strMONTH & "10"
                        End If
                    ' A closing on the 15th is preceded by last month's final day, e.g. 20110315
                    ' gives 20110228; any other day is preceded by the 15th of the same month.
                    Case "15日 月末"     '検収計上日設定　15日指定 月末指定
                        If Mid(SYS_KAKE_SIMEBI, 7, 2) = "15" Then
                            YOKU_SHIMEBI_SANTEI = Kiji_DATE.ToString("yyyyMMdd")
                        Else
                            YOKU_SHIMEBI_SANTEI = strMONTH & "15"
                        End If
                End Select

            Case "翌月"
                strMONTH = Mid(SYS_KAKE_SIMEBI, 1, 6)
                ' Here Kiji_DATE is the 1st of the following month, so Kiji_DATE2 below is the
                ' last day of the current month and strAFT_MONTH is the next yyyyMM.
                Kiji_DATE = DateAdd(DateInterval.Month, 1, CDate(Mid(SYS_KAKE_SIMEBI, 1, 4) & "/" & Mid(SYS_KAKE_SIMEBI, 5, 2) & "/" & "01"))
                Dim Kiji_DATE2 As Date = DateAdd(DateInterval.Day, -1, Kiji_DATE)
                strAFT_MONTH = Kiji_DATE.ToString("yyyyMM")
                ' Last day of the following month, e.g. 20110131 gives 20110228, so the month-end
                ' setting follows each month's length.
                KIJI_KAKE = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, Kiji_DATE))

                Select Case KAKE_SSET.D0090   '売掛設定.締日付
                    Case ""
                        YOKU_SHIMEBI_SANTEI = strAFT_MONTH
                    Case "5日", "10日", "15日", "20日", "25日"     '検収計上日設定　5日指定
                        ' Next month with the same day number, e.g. 20110310 gives 20110410.
                        YOKU_SHIMEBI_SANTEI = strAFT_MONTH & Mid(SYS_KAKE_SIMEBI, 7, 2)
                    Case "月末"     '検収計上日設定　月末
                        YOKU_SHIMEBI_SANTEI = KIJI_KAKE.ToString("yyyyMMdd")
                    Case "5日 20日"     '検収計上日設定　5日指定 20日指定
                        ' A closing on the 5th is followed by the 20th of the same month, and any
                        ' other day by the 5th of next month, e.g. 20111220 gives 20120105.
                        If Mid(SYS_KAKE_SIMEBI, 7, 2) = "05" Then
                            YOKU_SHIMEBI_SANTEI = strMONTH & "20"
                        Else
                            YOKU_SHIMEBI_SANTEI = strAFT_MONTH & "05"
                        End If
                    Case "10日 25日"     '検収計上日設定　10日指定 25日指定
                        If Mid(SYS_KAKE_SIMEBI, 7, 2) = "10" Then
                            YOKU_SHIMEBI_SANTEI = strMONTH & "25"
                        Else
                            YOKU_SHIMEBI_SANTEI = strAFT_MONTH & "10"
                        End If
                    Case "15日 月末"     '検収計上日設定　15日指定 月末指定
                        ' A closing on the 15th is followed by the current month's last day, and
                        ' any other day by the 15th of next month.
                        If Mid(SYS_KAKE_SIMEBI, 7, 2) = "15" Then
                            YOKU_SHIMEBI_SANTEI = Kiji_DATE2.ToString("yyyyMMdd")
                        Else
                            YOKU_SHIMEBI_SANTEI = strAFT_MONTH & "15"
                        End If
                End Select

        End Select
    End Function

    '------------------------------------------------------------------------------------------------------------------------------------------
    '売掛定型売上計上　2011.02.11
    '------------------------------------------------------------------------------------------------------------------------------------------
    '機能　　　：
    '引数　　　：
    '返り値　　：
    '備考　　　：
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Function URIKAKE_IDOU_SYORI(ByVal intKUBUN As Integer, Optional ByVal intSISETSU2 As Integer = 0) As Boolean

        ' intKUBUN selects how the current D_UMEI row becomes a new detail line under the D_URIF
        ' header. The result is True only when D_UMEI_INS succeeds. It is False for an unknown
        ' intKUBUN or for any exception, which is caught and dropped.
        Dim blnRET As Boolean = False
        Dim strSQL As String = ""                                   'SQL文


        Select Case intKUBUN
            Case 1
                Try
                    strSQL = ""
                    ' Marks the original detail row while it is still addressed by D_UMEI's own
                    ' keys. This must run before those keys are overwritten below, or the update
                    ' would target the new key values instead.
                    strSQL = strSQL & "UPDATE D_UMEI"
                    strSQL = strSQL & "   SET D1090 = '1'"                                  '当振フラグ
                    strSQL = strSQL & "     , D1160 = '0'"                                  '回収口座
                    strSQL = strSQL & "     , D1170 =  0"                                   '振込済額
                    ' Single quotes are doubled so the text key stays inside its SQL literal; the
                    ' numeric keys are concatenated as they stand.
                    strSQL = strSQL & " WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "'"           '形態区分
                    strSQL = strSQL & "   AND D0020 =  " & D_UMEI.D0020                 '処理年月日
                    strSQL = strSQL & "   AND D0030 =  " & D_UMEI.D0030               'レジ№
                    strSQL = strSQL & "   AND D0040 =  " & D_UMEI.D0040               '通番
                    MSTDB.Execute(strSQL)

                    ' Takes the next line number from the header. The counter stays incremented
                    ' even when the insert that follows fails.
                    D_URIF.D0150 = D_URIF.D0150 + 1
                    D_UMEI.D0010 = D_URIF.D0010
                    D_UMEI.D0020 = D_URIF.D0020
                    D_UMEI.D0030 = D_URIF.D0030
                    D_UMEI.D0040 = D_URIF.D0150
                    ' Each amount field is negated so the new row offsets the original one, e.g.
                    ' 5000 becomes -5000.
                    D_UMEI.D0080 = D_UMEI.D0080 * -1
                    D_UMEI.D0150 = D_UMEI.D0150 * -1
                    D_UMEI.D0240 = D_UMEI.D0240 * -1
                    D_UMEI.D0250 = D_UMEI.D0250 * -1
                    D_UMEI.D0260 = D_UMEI.D0260 * -1
                    D_UMEI.D0270 = D_UMEI.D0270 * -1
                    D_UMEI.D1090 = "1"
                    D_UMEI.D1110 = D_UMEI.D1110 * -1
                    D_UMEI.D1160 = "0"
                    D_UMEI.D1170 = 0
                    D_UMEI.D1180 = D_UMEI.D1180 * -1
                    D_UMEI.D1190 = D_UMEI.D1190 * -1
                    ' D1210 is "1" when D1200 is less than the header's D0010 and "0" otherwise;
                    ' case 3 sets it the same way.
                    If D_UMEI.D1200 < D_URIF.D0010 Then
                        D_UMEI.D1210 = "1"
                    Else
                        D_UMEI.D1210 = "0"
                    End If
                    D_UMEI.D1230 = D_UMEI.D1230 * -1
                    D_UMEI.D1240 = D_UMEI.D1240 * -1
                    D_UMEI.D1260 = D_UMEI.D1260 * -1
                    D_UMEI.D1280 = D_UMEI.D1280 * -1
                    'UPD成功?
                    If D_UMEI_INS() = True Then
                        Call URIKAKE_UMEX_SAKUSEI()
                        blnRET = True
                    End If
                Catch ex As Exception

                End Try
            ' DM_RZPT is updated first because it copies D_UMEI.D0270 into D1080, and D0270 is
            ' zeroed a few lines further down.
            Case 2
                Try
                    strSQL = ""
                    strSQL = strSQL & "UPDATE DM_RZPT"
                    strSQL = strSQL & "   SET D1080 =  " & D_UMEI.D0270
                    strSQL = strSQL & "     , D1100 =  0"
                    strSQL = strSQL & "     , D1170 =  0"
                    strSQL = strSQL & " WHERE D0010 =  " & D_UMEI.D1020
                    strSQL = strSQL & "   AND D0020 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                    MSTDB.Execute(strSQL)

                    D_URIF.D0150 = D_URIF.D0150 + 1
                    D_UMEI.D0010 = D_URIF.D0010
                    D_UMEI.D0020 = D_URIF.D0020
                    D_UMEI.D0030 = D_URIF.D0030
                    D_UMEI.D0040 = D_URIF.D0150
                    ' The new row keeps the original's other fields but carries zero amounts and
                    ' D1090 "0".
                    D_UMEI.D0150 = 0
                    D_UMEI.D0240 = 0
                    D_UMEI.D0250 = 0
                    D_UMEI.D0260 = 0
                    D_UMEI.D0270 = 0
                    D_UMEI.D1090 = "0"
                    D_UMEI.D1110 = 0
                    D_UMEI.D1170 = 0
                    D_UMEI.D1180 = 0
                    D_UMEI.D1190 = 0
                    D_UMEI.D1230 = 0
                    D_UMEI.D1240 = 0
                    D_UMEI.D1260 = 0
                    D_UMEI.D1280 = 0
                    'UPD成功?
                    If D_UMEI_INS() = True Then
                        Call URIKAKE_UMEX_SAKUSEI()
                        blnRET = True
                    End If
                Catch ex As Exception

                End Try
            ' Copies the row with new keys, D1010 taken from intSISETSU2 and a recomputed D1210;
            ' intSISETSU2 is read only in this case and is ignored by the others.
            Case 3
                Try
                    D_URIF.D0150 = D_URIF.D0150 + 1
                    D_UMEI.D0010 = D_URIF.D0010
                    D_UMEI.D0020 = D_URIF.D0020
                    D_UMEI.D0030 = D_URIF.D0030
                    D_UMEI.D0040 = D_URIF.D0150
                    D_UMEI.D1010 = intSISETSU2

                    If D_UMEI.D1200 < D_URIF.D0010 Then
                        D_UMEI.D1210 = "1"
                    Else
                        D_UMEI.D1210 = "0"
                    End If
                    'ADD成功?
                    If D_UMEI_INS() = True Then
                        Call URIKAKE_UMEX_SAKUSEI()
                        blnRET = True
                    End If
                Catch ex As Exception

                End Try
            Case 4
                Try
                    D_URIF.D0150 = D_URIF.D0150 + 1
                    D_UMEI.D0010 = D_URIF.D0010
                    D_UMEI.D0020 = D_URIF.D0020
                    D_UMEI.D0030 = D_URIF.D0030
                    D_UMEI.D0040 = D_URIF.D0150
                    ' Clears D1010, D1030, D1040 and D1130 and zeroes the same amount fields as
                    ' case 2, without updating any existing row.
                    D_UMEI.D1010 = 0
                    D_UMEI.D1030 = ""
                    D_UMEI.D1040 = ""
                    D_UMEI.D1130 = ""
                    D_UMEI.D0150 = 0
                    D_UMEI.D0240 = 0
                    D_UMEI.D0250 = 0
                    D_UMEI.D0260 = 0
                    D_UMEI.D0270 = 0
                    D_UMEI.D1090 = "0"
                    D_UMEI.D1110 = 0
                    D_UMEI.D1170 = 0
                    D_UMEI.D1180 = 0
                    D_UMEI.D1190 = 0
                    D_UMEI.D1230 = 0
                    D_UMEI.D1240 = 0
                    D_UMEI.D1260 = 0
                    D_UMEI.D1280 = 0

                    'ADD成功?
                    If D_UMEI_INS() = True Then
                        Call URIKAKE_UMEX_SAKUSEI()
                        blnRET = True
                    End If
                Catch ex As Exception

                End Try
            Case 5
                Try
                    D_URIF.D0150 = D_URIF.D0150 + 1
                    D_UMEI.D0010 = D_URIF.D0010
                    D_UMEI.D0020 = D_URIF.D0020
                    D_UMEI.D0030 = D_URIF.D0030
                    D_UMEI.D0040 = D_URIF.D0150
                    ' Clears the same four fields as case 4 but keeps every amount as it was.
                    D_UMEI.D1010 = 0
                    D_UMEI.D1030 = ""
                    D_UMEI.D1040 = ""
                    D_UMEI.D1130 = ""

                    'ADD成功?
                    If D_UMEI_INS() = True Then
                        Call URIKAKE_UMEX_SAKUSEI()
                        blnRET = True
                    End If
                Catch ex As Exception

                End Try
        End Select

        ' For intKUBUN outside 1 to 5 nothing is executed, D_URIF.D0150 is left unchanged, and the
        ' result is False.
        URIKAKE_IDOU_SYORI = blnRET
    End Function

End Module
