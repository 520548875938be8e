' Totals and marks sales detail rows for an inspection scheme keyed by card number D1000 and JAN
' D1020, using ADODB recordsets on the shared MSTDB connection and the module-level records
' D_UMEI, D_URIF and D_UTRI. TENKEN_JISSEKI_SYUKEI runs once per processing day. It groups that
' day's D_UMEI rows whose D0030 lies strictly between 10000 and 88888 by D1010 and writes each
' group's row count and D0270 sum into D_URIF and D_UTRI under clerk number 10000 plus the group
' number. It also flags matching 88888 correction rows, and then reconciles the 88888 row of
' D_UTRI against D_UMX2. D_UMEI_KOUSIN works on one detail row already loaded into D_UMEI, with
' its header in D_URIF. It splits the row's D0270 into inspected and uninspected parts and adds
' them to the header totals, issuing only SELECT statements and leaving its results in those
' records.
Partial Module mod21点検精算_レポート集計
    '--------------------------------------------------------------------------------
    ' 機能      : 売上集計
    '
    ' 備考      : 現在処理日売上を集計する
    '--------------------------------------------------------------------------------
    Public Function TENKEN_JISSEKI_SYUKEI(ByRef iSDay As String, ByRef iEDay As String) As Integer

        ' No value is ever assigned to the function result, so it returns 0 on every path. Its
        ' effect is only the database writes below.
        Try

            ' Only a one-day range equal to the processing date SYS_EDATE is handled. Any other
            ' range returns at once with nothing written.
            If iSDay = iEDay Then
                If iSDay = SYS_EDATE Then
                    ' The flag is set to 1 before any work, so a second call for the same day
                    ' exits here. It stays 1 even if an error occurs later, because nothing in
                    ' this method resets it.
                    If TENKEN_JISSEKI_SYUKEI_KUBUN = 1 Then
                        Exit Function
                    Else
                        TENKEN_JISSEKI_SYUKEI_KUBUN = 1
                        ' TENKEN_MISYU_DATA_SAKUSEI runs for the date before the queries below
                        ' read that date's D_UMEI rows.
                        Call TENKEN_MISYU_DATA_SAKUSEI(iSDay)
                    End If
                Else
                    Exit Function
                End If
            Else
                Exit Function
            End If

            Dim SQL As String = ""

            Dim RS As ADODB.Recordset
            Dim RS_TEISEI As ADODB.Recordset
            Dim Key_UMEI As D_UMEI_REC
            Dim Key_URIF As D_UMEI_REC

            Dim iTenkenNo As Integer
            Dim iSxseisusu As Integer
            Dim iKxseisusu As Integer

            Dim F_KENSU As Integer
            Dim F_KINGAKU As Integer

            '----------------------------------------------------------------------------
            SQL$ = ""
            ' The 10000 and 88888 bounds are exclusive, so 88888 correction rows are not in this
            ' set. Ordering by D1010 lets the loop find each group's end by a change of value.
            SQL$ = SQL$ & "SELECT D1000, D1010, D1020, D1090, D0270"
            'D_UMEI 売上明細ファイル
            SQL$ = SQL$ & "  FROM D_UMEI"
            'D0010 売上集計日付
            SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
            'D0030  10000 >  < 88888  ジャーナル売上データのみ
            SQL$ = SQL$ & "   AND D0030 > 10000"
            SQL$ = SQL$ & "   AND D0030 < 88888"
            'D1010 点検例No
            SQL$ = SQL$ & " ORDER BY D1010"
            RS = MSTDB.Execute(SQL$)

            ' iTenkenNo holds the D1010 of the group being totalled, with 0 meaning no group yet.
            ' iKxseisusu counts the group's rows with D1090 '0', and iSxseisusu sums D0270 over
            ' all of its rows.
            iTenkenNo = 0
            iKxseisusu = 0
            iSxseisusu = 0

            With RS
                ' Each row is copied into Key_UMEI with nulls replaced by 0 or an empty string, so
                ' a null D1010 is read as 0.
                Do While Not .EOF
                    '----------------------------------------------------------------------------
                    'D0270  'データ書込時間
                    Key_UMEI.D0270 = If(IsDBNull(.Fields("D0270").Value), 0, .Fields("D0270").Value)
                    'D1000  'カード番号
                    Key_UMEI.D1000 = If(IsDBNull(.Fields("D1000").Value), "", .Fields("D1000").Value)
                    'D1010  '点検例No
                    Key_UMEI.D1010 = If(IsDBNull(.Fields("D1010").Value), 0, .Fields("D1010").Value)
                    'D1020  'JAN DATA       / KEY1
                    Key_UMEI.D1020 = If(IsDBNull(.Fields("D1020").Value), 0, .Fields("D1020").Value)
                    'D1090  'データ有無
                    Key_UMEI.D1090 = If(IsDBNull(.Fields("D1090").Value), "", .Fields("D1090").Value)
                    '----------------------------------------------------------------------------
                    If iTenkenNo = 0 Then
                        iTenkenNo = Key_UMEI.D1010
                    End If
                    '売上明細 点検例が変わったら
                    If iTenkenNo <> Key_UMEI.D1010 Then
                        ' The group changed, so the finished group is written before the counters
                        ' restart. Its header is found by date, register 1 and clerk 10000 plus
                        ' the group number, so group 3 maps to D0030 = 10003. D0110 gets the
                        ' count, and D0414, D0420 and D0440 all get the same sum.
                        SQL$ = ""
                        SQL$ = SQL$ & "UPDATE D_URIF"
                        '売上集計データ
                        SQL$ = SQL$ & "   SET D0110 =  " & iKxseisusu
                        SQL$ = SQL$ & "     , D0414 =  " & iSxseisusu
                        SQL$ = SQL$ & "     , D0420 =  " & iSxseisusu
                        SQL$ = SQL$ & "     , D0440 =  " & iSxseisusu
                        'D0010 売上集計日付
                        SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                        'D0020 レジNo
                        SQL$ = SQL$ & "   AND D0020 =  1"
                        'D0030 担当者No
                        SQL$ = SQL$ & "   AND D0030 =  " & (10000 + iTenkenNo)
                        MSTDB.Execute(SQL$)

                        ' The same totals go to that clerk's D_UTRI row with D0040 = 3. An UPDATE
                        ' that matches no row changes nothing, and no row is inserted here.
                        SQL$ = ""
                        SQL$ = SQL$ & "UPDATE D_UTRI"
                        '売上集計データ
                        SQL$ = SQL$ & "   SET D0055 =  " & iKxseisusu
                        SQL$ = SQL$ & "     , D0060 =  " & iSxseisusu
                        'D0010 売上集計日付
                        SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                        'D0020 レジNo
                        SQL$ = SQL$ & "   AND D0020 =  1"
                        'D0030 担当者No
                        SQL$ = SQL$ & "   AND D0030 =  " & (10000 + iTenkenNo)
                        'D0040 2:レジ単位 3:担当者単位
                        SQL$ = SQL$ & "   AND D0040 =  3"
                        MSTDB.Execute(SQL$)

                        ' The current row opens the new group and is counted just below, so it is
                        ' not lost.
                        iTenkenNo = Key_UMEI.D1010
                        iKxseisusu = 0
                        iSxseisusu = 0

                    End If
                    ' Every row adds its D0270, but only rows with D1090 '0' add to the count. For
                    ' example, rows with D1090 '0', '1', '0' and D0270 2, 1, 4 give a count of 2
                    ' and a sum of 7.
                    If Key_UMEI.D1090 = "0" Then
                        iKxseisusu = iKxseisusu + 1
                    End If
                    iSxseisusu = iSxseisusu + Key_UMEI.D0270
                    ' Looks for a 88888 correction row on the same date with the same card, JAN
                    ' and D0270 as this sale row. Only the first row returned is examined.
                    SQL$ = ""
                    SQL$ = SQL$ & "SELECT * FROM D_UMEI"
                    SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                    SQL$ = SQL$ & "   AND D0030 =  88888"
                    SQL$ = SQL$ & "   AND D1000 = '" & Replace(Key_UMEI.D1000, "'", "''") & "'"
                    SQL$ = SQL$ & "   AND D1020 =  " & Key_UMEI.D1020
                    SQL$ = SQL$ & "   AND D0270 =  " & Key_UMEI.D0270
                    RS_TEISEI = MSTDB.Execute(SQL$)
                    If Not RS_TEISEI.EOF Then
                        'D_UMEI 売上明細ファイル
                        'D0010  '売上集計日付
                        Key_URIF.D0010 = If(IsDBNull(RS_TEISEI.Fields("D0010").Value), "", RS_TEISEI.Fields("D0010").Value)
                        'D0020  'レジNo
                        Key_URIF.D0020 = If(IsDBNull(RS_TEISEI.Fields("D0020").Value), 0, RS_TEISEI.Fields("D0020").Value)
                        'D0030  'レジ担当者 / KEY1
                        Key_URIF.D0030 = If(IsDBNull(RS_TEISEI.Fields("D0030").Value), 0, RS_TEISEI.Fields("D0030").Value)
                        'D0040  '伝票番号  / KEY2
                        Key_URIF.D0040 = If(IsDBNull(RS_TEISEI.Fields("D0040").Value), 0, RS_TEISEI.Fields("D0040").Value)
                        'D1160  '点検フラグ(0:点検無 / 1:点検有)
                        Key_URIF.D1160 = If(IsDBNull(RS_TEISEI.Fields("D1160").Value), "", RS_TEISEI.Fields("D1160").Value)
                        ' An unflagged correction row gets D1160 '1' and D1170 set to the matched
                        ' D0270. Because only the first match is checked, a second identical sale
                        ' row finds it already flagged and marks nothing.
                        If Key_URIF.D1160 = "0" Then
                            SQL$ = ""
                            'D_UMEI 売上明細ファイル
                            SQL$ = SQL$ & "UPDATE D_UMEI"
                            'D1160  '点検フラグ(0:点検無 / 1:点検有)
                            SQL$ = SQL$ & "   SET D1160 = '1'"
                            ' The UPDATE is keyed by the correction row's own D0010, D0020, D0030
                            ' and D0040, read from RS_TEISEI into Key_URIF.
                            SQL$ = SQL$ & "     , D1170 =  " & Key_UMEI.D0270
                            'D0010  '売上集計日付
                            SQL$ = SQL$ & " WHERE D0010 = '" & Replace(Key_URIF.D0010, "'", "''") & "'"
                            'D0020  'レジNo
                            SQL$ = SQL$ & "   AND D0020 =  " & Key_URIF.D0020
                            'D0030  'レジ担当者 / KEY1
                            SQL$ = SQL$ & "   AND D0030 =  " & Key_URIF.D0030
                            'D0040  '伝票番号  / KEY2
                            SQL$ = SQL$ & "   AND D0040 =  " & Key_URIF.D0040
                            MSTDB.Execute(SQL$)
                        End If
                    End If
                    ' The inner recordset is closed on every pass, matched or not, before the next
                    ' sale row.
                    RS_TEISEI.Close()
                    RS_TEISEI = Nothing

                    .MoveNext()
                Loop

                .Close()

                ' No change of D1010 follows the last group, so it is written here. Unlike the
                ' write inside the loop, this one happens only when the group has a row with D1090
                ' '0'. With no rows at all, iKxseisusu stays 0 and nothing is written.
                If iKxseisusu > 0 Then
                    SQL$ = ""
                    SQL$ = SQL$ & "UPDATE D_URIF"
                    '売上集計データ
                    SQL$ = SQL$ & "   SET D0110 =  " & iKxseisusu
                    SQL$ = SQL$ & "     , D0414 =  " & iSxseisusu
                    SQL$ = SQL$ & "     , D0420 =  " & iSxseisusu
                    SQL$ = SQL$ & "     , D0440 =  " & iSxseisusu
                    'D0010 売上集計日付
                    SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                    'D0020 レジNo
                    SQL$ = SQL$ & "   AND D0020 =  1"
                    'D0030 担当者No
                    SQL$ = SQL$ & "   AND D0030 =  " & (10000 + iTenkenNo)
                    MSTDB.Execute(SQL$)

                    SQL$ = ""
                    SQL$ = SQL$ & "UPDATE D_UTRI"
                    '売上集計データ
                    SQL$ = SQL$ & "   SET D0055 =  " & iKxseisusu
                    SQL$ = SQL$ & "     , D0060 =  " & iSxseisusu
                    'D0010 売上集計日付
                    SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
                    'D0020 レジNo
                    SQL$ = SQL$ & "   AND D0020 =  1"
                    'D0030 担当者No
                    SQL$ = SQL$ & "   AND D0030 =  " & (10000 + iTenkenNo)
                    'D0040 2:レジ単位 3:担当者単位
                    SQL$ = SQL$ & "   AND D0040 =  3"
                    MSTDB.Execute(SQL$)
                End If

            End With
            '----------------------------------------------------------------------------
            F_KENSU = 0
            ' The 88888 rows of D_UMX2 for the day give a row count and a sum of D0100. Grouping
            ' by date and clerk yields at most one row, and with none both values stay 0.
            F_KINGAKU = 0
            SQL$ = ""
            SQL$ = SQL$ & "SELECT COUNT(D0010) AS KENSU , SUM(D0100) AS KINGAKU FROM D_UMX2"
            SQL$ = SQL$ & " WHERE D0010 = '" & Replace(iSDay, "'", "''") & "'"
            SQL$ = SQL$ & "   AND D0030 =  88888"
            SQL$ = SQL$ & " GROUP BY D0010, D0030"
            ' RS_D_UMEX is not declared in this method, so this recordset lives in module-level
            ' state.
            RS_D_UMEX = MSTDB.Execute(SQL$)

            With RS_D_UMEX
                If Not .EOF Then
                    F_KENSU = If(IsDBNull(.Fields("KENSU").Value), 0, .Fields("KENSU").Value)
                    F_KINGAKU = If(IsDBNull(.Fields("KINGAKU").Value), 0, .Fields("KINGAKU").Value)
                End If
                .Close()
            End With

            ' After a True result, the stored amount D_UTRI.D0060 is compared with the fresh sum.
            ' Only the amount is compared, so a changed count with an unchanged amount leaves the
            ' row as it is.
            If D_UTRI_GET(88888, iSDay, 1) Then
                If D_UTRI.D0060 <> F_KINGAKU Then
                    D_UTRI.D0010 = iSDay
                    D_UTRI.D0020 = 1
                    D_UTRI.D0030 = 88888
                    D_UTRI.D0055 = F_KENSU
                    D_UTRI.D0060 = F_KINGAKU
                    ' Only the count and amount change before D_UTRI_UPD. The other fields keep
                    ' what was read.
                    If D_UTRI_UPD() Then
                    End If
                End If
            ElseIf F_KINGAKU <> 0 Then
                D_UTRI.D0010 = iSDay
                D_UTRI.D0020 = 1
                D_UTRI.D0030 = 88888
                D_UTRI.D0040 = 9
                D_UTRI.D0045 = 0
                D_UTRI.D0050 = "01"
                D_UTRI.D0055 = F_KENSU
                D_UTRI.D0060 = F_KINGAKU
                D_UTRI.D0070 = "0"
                D_UTRI.D0080 = "0"
                D_UTRI.D0090 = ""
                D_UTRI_INS()
            End If
            '----------------------------------------------------------------------------

        Catch ex As Exception
            ' Failures are reported and swallowed. Statements already executed stay in effect, and
            ' the run flag stays set.
            Call ERROR_MESSAGE("", "", ex.Message)
        End Try

    End Function

    '******************************************************************************
    Public Function D_UMEI_KOUSIN() As Boolean
        '******************************************************************************
        D_UMEI_KOUSIN = False

        ' Returns True when all steps finish and False after a reported exception. D_UMEI and
        ' D_URIF must hold the detail row and its header before the call, and both are changed in
        ' place.
        Dim SQL As String = ""
        Dim RS As ADODB.Recordset
        Dim RS1 As ADODB.Recordset
        Dim RS2 As ADODB.Recordset
        Dim wMEISAI_SU As Integer
        Dim wSYUKEIBI_TENKEN_SU As Integer
        Dim wGAITOU_SU As Integer
        Dim wKAKO_URIAGE_SU As Integer

        Try

            ' Derived fields are cleared so nothing from a previous row carries over. D1210 is not
            ' reset, so on the 88888 path it keeps its prior value.
            D_UMEI.D1110 = 0                                        '内税額(点検なし)
            D_UMEI.D1230 = 0
            D_UMEI.D1240 = 0
            D_UMEI.D1220 = 0   '点検交換無 1:点検交換無にする
            D_UMEI.D1160 = "0"                                       '点検フラグ
            D_UMEI.D1170 = 0                                        '点検で交換した場合の交換数量
            ' Sale rows with any clerk but 88888 are split here. 88888 correction rows take the
            ' Else branch at the end.
            If D_URIF.D0030 <> 88888 Then
                ' Without a card number nothing can match an inspection, so the whole D0270 is
                ' uninspected. It is added to D0410 whatever the clerk number.
                If D_UMEI.D1000 = "" Then                            'カード入力無し
                    D_UMEI.D1110 = D_UMEI.D0270                         '内税額(点検なし)
                    D_UMEI.D1210 = "0"                                  '1:点検あり
                    D_UMEI.D1220 = D_UMEI.D0050   '点検交換無 1:点検交換無にする
                    D_URIF.D0410 = D_URIF.D0410 + D_UMEI.D1110
                Else
                    wMEISAI_SU = 0 '明細
                    wSYUKEIBI_TENKEN_SU = 0 '該当前日点検
                    wGAITOU_SU = 0 '該当
                    wKAKO_URIAGE_SU = 0 '全て
                    ' No ORDER BY is given, so which matching row comes first is up to the
                    ' database.
                    SQL = ""
                    SQL = SQL & "SELECT D0270"
                    SQL = SQL & "  FROM D_UMEI"
                    SQL = SQL & " WHERE D0030 =   88888"                    '伝票が売上ってる
                    SQL = SQL & "   And D1000 =  '" & Replace(D_UMEI.D1000, "'", "''") & "'"    'カード番号が同じ
                    SQL = SQL & "   AND D1020 =   " & D_UMEI.D1020          'JANコードが同じ
                    SQL = SQL & "   AND D1090 =  '0'"                       'データ有り
                    ' wMEISAI_SU is the D0270 of the first unflagged correction line for this card and
                    ' JAN, on any date. It stays 0 when there is none.
                    RS = MSTDB.Execute(SQL)                                 '（過去該当点検分）前日未点検残
                    If Not RS.EOF Then
                        wMEISAI_SU = If(IsDBNull(RS.Fields("D0270").Value), 0, RS.Fields("D0270").Value)
                    End If
                    RS.Close()
                    ' Unlike the previous query, this one is limited to the header's date and does
                    ' not filter on D1090.
                    SQL = ""
                    SQL = SQL & "SELECT"
                    SQL = SQL & "  SUM(D0270) As T0270"
                    SQL = SQL & ", SUM(D1180) As T1180"
                    SQL = SQL & ", SUM(D1190) As T1190"
                    SQL = SQL & "  FROM D_UMEI"
                    SQL = SQL & " Where D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"   '売上集計日付の点検
                    SQL = SQL & "   AND D0030 = 88888"
                    SQL = SQL & "   AND D1000 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"   'カード
                    SQL = SQL & "   AND D1020 =  " & D_UMEI.D1020         'JANコード
                    ' wSYUKEIBI_TENKEN_SU is the correction quantity for this card and JAN on the totalling
                    ' date. D1230 and D1240 take the sums of D1180 and D1190 from the same rows.
                    RS1 = MSTDB.Execute(SQL)                              '(全量点検)
                    If Not RS1.EOF Then
                        ' CInt raises an overflow if a sum exceeds Integer range, which ends in
                        ' the Catch below with the function returning False.
                        wSYUKEIBI_TENKEN_SU = If(IsDBNull(RS1.Fields("T0270").Value), 0, CInt(CStr(RS1.Fields("T0270").Value)))
                        D_UMEI.D1230 = If(IsDBNull(RS1.Fields("T1180").Value), 0, CInt(CStr(RS1.Fields("T1180").Value)))
                        D_UMEI.D1240 = If(IsDBNull(RS1.Fields("T1190").Value), 0, CInt(CStr(RS1.Fields("T1190").Value)))
                    End If
                    RS1.Close()
                    ' For example, a first correction row of 12 and a day total of 2 give
                    ' wGAITOU_SU = 10.
                    wGAITOU_SU = wMEISAI_SU - wSYUKEIBI_TENKEN_SU
                    ' Rows count as earlier when their header's D0040 sorts below the current
                    ' header's D0010 as a string. The join matches headers on date, register and
                    ' clerk.
                    SQL = ""
                    SQL = SQL & "SELECT"
                    SQL = SQL & "  SUM(D_UMEI.D0270) As T0270"
                    SQL = SQL & "  From D_UMEI INNER Join D_URIF On (D_UMEI.D0010 = D_URIF.D0010) And (D_UMEI.D0020 = D_URIF.D0020) And (D_UMEI.D0030 = D_URIF.D0030)"
                    SQL = SQL & " WHERE D_UMEI.D0030 <   88888"
                    SQL = SQL & "  AND  D_UMEI.D1000 =  '" & Replace(D_UMEI.D1000, "'", "''") & "'"      'カード
                    SQL = SQL & "  AND  D_UMEI.D1020 =   " & D_UMEI.D1020            'JANコード
                    SQL = SQL & "  AND  D_UMEI.D1090 =  '0'"                         'データ有り
                    SQL = SQL & "  AND (D_URIF.D0040 < '" & Replace(D_URIF.D0010, "'", "''") & "')"      '当日より前
                    ' wKAKO_URIAGE_SU is the quantity already sold for this card and JAN on earlier sale
                    ' lines.
                    RS2 = MSTDB.Execute(SQL)                                         '全量点検数量
                    If Not RS2.EOF Then
                        wKAKO_URIAGE_SU = If(IsDBNull(RS2.Fields("T0270").Value), 0, RS2.Fields("T0270").Value)
                    End If
                    RS2.Close()
                    ' The inspected quantity still open is wGAITOU_SU - wKAKO_URIAGE_SU. If wGAITOU_SU = 10 and wKAKO_URIAGE_SU
                    ' = 4, then 6 remain. A line of 8 gets D1110 = 2 uninspected, and a line of 5
                    ' gets D1110 = 0.
                    If wGAITOU_SU = wKAKO_URIAGE_SU Then
                        D_UMEI.D1110 = D_UMEI.D0270                                                                     '内税額(点検なし)
                        D_UMEI.D1210 = "0"                                                                              '1:点検あり
                    ElseIf wGAITOU_SU - wKAKO_URIAGE_SU >= D_UMEI.D0270 Then
                        D_UMEI.D1110 = 0                                                                                '内税額(点検なし)
                        D_UMEI.D1210 = "1"                                                                              '1:点検あり
                    Else
                        D_UMEI.D1110 = D_UMEI.D0270 - (wGAITOU_SU - wKAKO_URIAGE_SU)                                                   '内税額(点検なし)
                        D_UMEI.D1210 = "1"                                                                              '1:点検あり
                    End If
                    ' A D0050 of 999 takes D1220 from the day's first 88888 row for this card and
                    ' JAN, falling back to 1 when none exists. Any other D0050 is copied as is.
                    If D_UMEI.D0050 = 999 Then
                        Dim RS3 As ADODB.Recordset
                        D_UMEI.D1220 = 1
                        SQL = ""
                        SQL = SQL & "SELECT D0050"
                        SQL = SQL & "  FROM D_UMEI"
                        SQL = SQL & " Where D0010 = '" & Replace(D_URIF.D0010, "'", "''") & "'"
                        SQL = SQL & "   AND D0030 = 88888"
                        SQL = SQL & "   AND D1000 = '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                        SQL = SQL & "   AND D1020 =  " & D_UMEI.D1020
                        SQL = SQL & "   AND D1090 = '0'"
                        RS3 = MSTDB.Execute(SQL)
                        If Not RS3.EOF Then
                            D_UMEI.D1220 = If(IsDBNull(RS3.Fields("D0050").Value), 0, CInt(CStr(RS3.Fields("D0050").Value)))
                        End If
                        RS3.Close()
                    Else
                        D_UMEI.D1220 = D_UMEI.D0050
                    End If
                    ' Below clerk 10000, the uninspected part goes to D0410 and the inspected rest
                    ' to D0412. Otherwise the whole D0270 goes to D0416 when inspected and to
                    ' D0414 when not. For example, D0270 = 8 and D1110 = 2 under clerk 5 add 2 to
                    ' D0410 and 6 to D0412.
                    If D_URIF.D0030 < 10000 Then
                        D_URIF.D0410 = D_URIF.D0410 + D_UMEI.D1110
                        ' The guard keeps D0412 from being lowered when D1110 is not below D0270.
                        If D_UMEI.D0270 > D_UMEI.D1110 Then
                            D_URIF.D0412 = D_URIF.D0412 + (D_UMEI.D0270 - D_UMEI.D1110)
                        End If
                    Else
                        If D_UMEI.D1210 = "1" Then
                            D_URIF.D0416 = D_URIF.D0416 + D_UMEI.D0270
                        Else
                            D_URIF.D0414 = D_URIF.D0414 + D_UMEI.D0270
                        End If
                    End If
                End If
            Else
                '無名17点検でレジマシンから交換オウケイだったら
                If D_UMEI.D1090 = "0" Then
                    ' For a correction row, the first sale row with the same card and JAN dated on
                    ' or before it replaces this record's D0220, D0270 and D1170.
                    SQL = ""
                    SQL = SQL & "SELECT D0220, D0270, D1170"
                    SQL = SQL & "  FROM D_UMEI"
                    SQL = SQL & " WHERE D0010 <= '" & Replace(D_UMEI.D0010, "'", "''") & "'"
                    SQL = SQL & "   AND D0030 <   88888"
                    SQL = SQL & "   And D1000 =  '" & Replace(D_UMEI.D1000, "'", "''") & "'"
                    SQL = SQL & "   AND D1020 =   " & D_UMEI.D1020
                    SQL = SQL & "   AND D1090 =  '0'"
                    RS = MSTDB.Execute(SQL)
                    If Not RS.EOF Then
                        D_UMEI.D0220 = If(IsDBNull(RS.Fields("D0220").Value), 0, RS.Fields("D0220").Value)
                        D_UMEI.D0270 = If(IsDBNull(RS.Fields("D0270").Value), 0, RS.Fields("D0270").Value)
                        D_UMEI.D1170 = If(IsDBNull(RS.Fields("D1170").Value), 0, RS.Fields("D1170").Value)
                    End If
                    RS.Close()
                    ' If no sale row was found, D1170 is still the 0 set above, so the flag is
                    ' raised only when the row's own D0270 is 0.
                    If D_UMEI.D1170 = D_UMEI.D0270 Then
                        D_UMEI.D1160 = "1"
                    End If
                End If
            End If
            ' This line is reached only without an exception; otherwise the False set at the start
            ' stays.
            D_UMEI_KOUSIN = True


        Catch ex As Exception
            Call ERROR_MESSAGE("", "", ex.Message)
        End Try
        Exit Function

    End Function

End Module
