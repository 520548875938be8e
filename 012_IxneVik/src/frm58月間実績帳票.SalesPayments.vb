' Builds and prints a monthly sales and payment report from shared module-level arrays. The
' collection function first lays out the columns in PRT_RETSU: day, weekday and prescription
' count, then one column per department and per transaction code found in the date range, each
' group followed by a total column. It then fills one PRT_PRTDATA row per calendar day plus a
' grand-total row. The print method reads those rows page by page, using PRT_PRTDATA_START as a
' cursor and OLD_KIKAKU as the current group key. Both methods rely on PRT_RETSU_CNT,
' PRT_PRTDATA_CNT and the *_GOUKEI indexes staying consistent with each other.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    Public Sub 企画実績集計表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)    'V1.0.1 追加

        '------------------------------------------------------------------------------------------------------
        '機能：印刷イベント
        '引数：e
        '戻値：なし
        '備考：
        '------------------------------------------------------------------------------------------------------
        Try
            ' Far alignment makes a DrawString at a point treat X as the right edge; it is used
            ' for the timestamp, the page number and right-aligned columns.
            Dim sf As StringFormat = New StringFormat()
            sf.Alignment = StringAlignment.Far

            ' Y0 moves down the page from YT: +22 after the title, +18 after each condition line,
            ' +3 after the first rule, +12 for the header row, +4 after the second rule, then 18
            ' per data row.
            Dim YT As Integer = SYS_PRINT_TOP   '印刷開始トップX/Y
            Dim X1 As Integer = 50              '印刷開始レフトXp
            Dim X2 As Integer = 785             '印刷開始ライトXp
            Dim YB As Integer = 1100             'データボトムY

            Dim r As Integer
            Dim Y0 As Integer
            Dim X9 As Integer

            Y0 = YT

            'タイトル
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, X1, Y0)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, Y0 + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, X2, Y0, sf)
            Y0 = Y0 + 22

            Dim strAA As String
            Dim strAB As String

            strAA = SYS_PRINT_JYOKEN2

            strAB = ""
            ' Only when M_KIK1_GET returns true are the M_KIK1 fields read. D0030 and D0040 are
            ' cut as yyyyMMdd text, and CInt drops leading zeros, so "20100405" becomes
            ' "2010年4月5日".
            If (M_KIK1_GET(OLD_KIKAKU)) Then                'V1.0.1
                strAB = "企画 ： " & OLD_KIKAKU & " " & M_KIK1.D0020 & "　　　期間 ： "
                strAB = strAB & Mid(M_KIK1.D0030, 1, 4) & "年" & CStr(CInt(Mid(M_KIK1.D0030, 5, 2))) & "月" & CStr(CInt(Mid(M_KIK1.D0030, 7, 2))) & "日"
                strAB = strAB & "～"
                strAB = strAB & Mid(M_KIK1.D0040, 1, 4) & "年" & CStr(CInt(Mid(M_KIK1.D0040, 5, 2))) & "月" & CStr(CInt(Mid(M_KIK1.D0040, 7, 2))) & "日"
            Else
                strAB = "企画 ： " & OLD_KIKAKU & " " & "企画コード未登録"         'V1.0.1
            End If


            e.Graphics.DrawString(strAA, F(9, "", ""), Brushes.Black, X1, Y0)

            Y0 = Y0 + 18
            e.Graphics.DrawString(strAB, F(9, "", ""), Brushes.Black, X1, Y0)

            ' The page number sits on the same line as the plan text, right-aligned at X2.
            e.Graphics.DrawString("PAGE " & m_Page, F(7, "", ""), Brushes.Black, X2, Y0, sf)

            Y0 = Y0 + 18
            e.Graphics.DrawLine(P1B, X1, Y0, X2, Y0)

            Y0 = Y0 + 3

            Dim F1 As Font = PRT_GYOU_FONT      'C#升目行フォント

            '項目名印字
            X9 = X1 + 10
            ' Columns start at index 1, so column 0 is drawn neither here nor in the data rows. A
            ' column with an empty name is skipped and uses no width. A right-aligned column
            ' advances X9 by its width, draws text ending there, then adds a 5-pixel gap; a
            ' left-aligned column draws at X9, then advances with no gap. Example: X9 starts at
            ' 60, a right column of width 15 ends at 75, and the next starts at 80.
            For r = 1 To PRT_RETSU_CNT - 1
                If (PRT_RETSU(r).RNAME <> "") Then
                    If (PRT_RETSU(r).RALGN = "R") Then
                        X9 = X9 + PRT_RETSU(r).RHABA        '桁幅
                        e.Graphics.DrawString(PRT_RETSU(r).RNAME, F1, Brushes.Black, X9, Y0 - 1, sf)
                        X9 = X9 + 5                         '桁間
                    End If
                    If (PRT_RETSU(r).RALGN = "L") Then
                        e.Graphics.DrawString(PRT_RETSU(r).RNAME, F1, Brushes.Black, X9, Y0 - 1)
                        X9 = X9 + PRT_RETSU(r).RHABA        '桁幅
                    End If
                End If
            Next
            Y0 = Y0 + 12
            e.Graphics.DrawLine(P1B, X1, Y0, X2, Y0)
            Y0 = Y0 + 4

            '==========================================================================================
            'データ
            '------------------------------------------------------------------------------------------
            For r = 0 To PRT_PRTDATA_GYOSU - 1
                ' PRT_PRTDATA_START is the index of the last row already printed, so it must be -1
                ' before the first page. Reaching PRT_PRTDATA_CNT ends the page early.
                Dim wRow As Integer = PRT_PRTDATA_START + 1
                If (wRow = PRT_PRTDATA_CNT) Then
                    Exit For
                End If

                'UPD_START V1.0.1
                If PRT_PRTDATA(wRow, 0) <> OLD_KIKAKU Then
                    ' OLD_KIKAKU is updated before breaking, so the next page's plan line already
                    ' shows the new value. On a page's first row (r = 0) the row is printed
                    ' instead; without that, a new group would give an endless run of empty pages.
                    OLD_KIKAKU = PRT_PRTDATA(wRow, 0)
                    If r > 0 Then
                        Exit For
                    End If
                End If

                Y0 = Y0 + 4
                X9 = X1 + 10
                For s = 1 To PRT_RETSU_CNT - 1
                    If (PRT_RETSU(s).RNAME <> "") Then
                        If (PRT_RETSU(s).RALGN = "R") Then
                            X9 = X9 + PRT_RETSU(s).RHABA        '桁幅
                            e.Graphics.DrawString(PRT_PRTDATA(wRow, s), F1, Brushes.Black, X9, Y0, sf)
                            X9 = X9 + 5                         '桁間
                        End If
                        If (PRT_RETSU(s).RALGN = "L") Then
                            e.Graphics.DrawString(PRT_PRTDATA(wRow, s), F1, Brushes.Black, X9, Y0)
                            X9 = X9 + PRT_RETSU(s).RHABA        '桁幅
                        End If
                    End If
                Next

                ' The rule is drawn at the row's top Y0, so it appears above the row's text.
                If (PRT_PRTLINE(wRow) = "S") Then
                    e.Graphics.DrawLine(P1B, X1, Y0, X2, Y0)
                End If

                Y0 = Y0 + 14

                ' The cursor advances only after a row is drawn, so a row left by the group break
                ' is printed first on the next page.
                PRT_PRTDATA_START = wRow
            Next
            ' The bottom rule is at the fixed Y of YB, whatever the number of rows printed.
            e.Graphics.DrawLine(P1B, X1, YB, X2, YB)

            '------------------------------------------------------------------------------------------
            'データ
            '------------------------------------------------------------------------------------------

            If (PRT_PRTDATA_CNT - 1 > PRT_PRTDATA_START) Then
                ' More pages follow while a row after the cursor remains. Example: with 31 rows
                ' and the cursor at 19 after page 1, 30 > 19, so page 2 is requested.
                m_Page = m_Page + 1
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ' Resets the shared cursor, page number and group key so another print run of the
                ' same data starts again at page 1, row 0.
                m_Page = 1

                '2010.04.15   Chg Start =============================================================
                PRT_PRTDATA_START = -1
                '2010.04.15   Chg End   =============================================================

                OLD_KIKAKU = PRT_PRTDATA(0, 0)        'UPD V1.0.1
                ' Fills blank column-0 cells with the value of the row above, e.g. "A","","B",""
                ' becomes "A","A","B","B". The group check then sees each row's group in later
                ' runs.
                For j = 1 To PRT_PRTDATA_CNT - 1
                    If PRT_PRTDATA(j, 0) = "" Then
                        PRT_PRTDATA(j, 0) = PRT_PRTDATA(j - 1, 0)      'UPD V1.0.1
                    Else
                        PRT_PRTDATA(j, 0) = PRT_PRTDATA(j, 0)
                    End If
                Next

                'UPD_E N D V1.0.1
            End If

        Catch ex As Exception
            ' Any exception stops drawing this page and is reported through ERROR_MESSAGE under
            ' the report title.
            Call ERROR_MESSAGE("", "企画実績集計表 印刷", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns 0 on every path, including after a caught error. iSDay and iEDay bound the column
    ''' queries by text comparison on D0010. The day rows use only the first six characters of iSDay
    ''' as year and month.
    ''' </summary>
    Public Function 売上入金管理表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer

        '------------------------------------------------------------------------------------------------------
        '機能：企画別実績集計表出力　集計処理
        '引数：iSDay,iEDay
        '戻値：0
        '備考：
        '------------------------------------------------------------------------------------------------------
        PRT_GYOU_FONT = F(8, "", "")

        売上入金管理表_集計 = 0

        Dim SSQL As String

        Dim j As Integer
        Dim i As Integer = 0

        ' Fixed columns 0 to 2 hold the day, weekday and prescription count. RTEST holds sample
        ' text matching each column's content.
        PRT_RETSU(i).RNAME = "日"
        PRT_RETSU(i).RHABA = 15
        PRT_RETSU(i).RALGN = "R"
        PRT_RETSU(i).RTEST = "99"
        i = i + 1

        PRT_RETSU(i).RNAME = "曜"
        PRT_RETSU(i).RHABA = 15
        PRT_RETSU(i).RALGN = "R"
        PRT_RETSU(i).RTEST = "漢"
        i = i + 1

        PRT_RETSU(i).RNAME = "処方" & vbCrLf & "枚数"
        PRT_RETSU(i).RHABA = 30
        PRT_RETSU(i).RALGN = "R"
        PRT_RETSU(i).RTEST = "9999"
        i = i + 1

        '-----------------------------------------------------------------------------------------------------
        'CUSTOM 部門
        '-----------------------------------------------------------------------------------------------------
        SSQL = ""
        ' One column is added per department code that appears in the range with a matching M_BUMN
        ' row. PRT_BUMN stores the code at the same index as its column, so daily amounts can find
        ' their column by code.
        SSQL = SSQL & "SELECT D_UMX2.D0060 As T0060, M_BUMN.D0030 As T0065"                         'V1.0.1
        SSQL = SSQL & "  From D_UMX2 INNER Join M_BUMN On D_UMX2.D0060 = M_BUMN.D0010"             'V1.0.1
        SSQL = SSQL & " Where D_UMX2.D0010 >= '" & Replace(iSDay, "'", "''") & "'"                  'V1.0.1
        SSQL = SSQL & "   And D_UMX2.D0010 <= '" & Replace(iEDay, "'", "''") & "'"                  'V1.0.1
        SSQL = SSQL & " Group By D_UMX2.D0060, M_BUMN.D0030"                                        'V1.0.1

        RS_DM_RZPT = MSTDB.Execute(SSQL)

        With RS_DM_RZPT
            Do Until .EOF

                If IsDBNull(.Fields("T0060").Value) Then
                    PRT_BUMN(i) = 0
                Else
                    PRT_BUMN(i) = .Fields("T0060").Value
                End If

                If IsDBNull(.Fields("T0065").Value) Then
                    PRT_RETSU(i).RNAME = ""
                Else
                    PRT_RETSU(i).RNAME = .Fields("T0065").Value
                End If
                '桁幅が８バイト毎に改行する。
                If LenB(PRT_RETSU(i).RNAME) > 8 Then
                    ' Names longer than 8 bytes, as measured by LenB, are split into two lines of
                    ' 8 bytes. Padding with Space(8) lets the second slice always take 8 bytes;
                    ' anything past 16 bytes is dropped.
                    PRT_RETSU(i).RNAME = MidB(PRT_RETSU(i).RNAME, 1, 8) & vbCrLf & MidB(PRT_RETSU(i).RNAME & Space(8), 9, 8)
                End If
                ' Department code 1 gets a prefix and a wider 75 column; every other department
                ' column is 42 wide.
                If (PRT_BUMN(i) = 1) Then
                    PRT_RETSU(i).RNAME = "【売上】" & PRT_RETSU(i).RNAME
                    PRT_RETSU(i).RHABA = 75      '75
                Else
                    PRT_RETSU(i).RHABA = 42
                End If
                PRT_RETSU(i).RALGN = "R"
                PRT_RETSU(i).RTEST = "999,999"
                i = i + 1               '部門カウント
                .MoveNext
            Loop
            .Close()
        End With

        ' PRT_BUMN_GOUKEI is the department total column. Department columns run from 3 to one
        ' before it, e.g. two departments give columns 3 and 4 and a total at 5.
        PRT_BUMN_GOUKEI = i     '合計位置

        PRT_RETSU(i).RNAME = "◆合計◆" & vbCrLf & "◆金額◆"
        PRT_RETSU(i).RHABA = 60
        PRT_RETSU(i).RALGN = "R"
        PRT_RETSU(i).RTEST = "999,999"
        i = i + 1

        '-----------------------------------------------------------------------------------------------------
        'CUSTOM 取引
        '-----------------------------------------------------------------------------------------------------
        SSQL = ""
        ' Transaction columns follow the same pattern after the department total, with PRT_TORI
        ' holding the code at the column index. Code 1 gets the payment prefix and width 70.
        SSQL = SSQL & "SELECT D_UMX2.D0050 As T0050, M_TORI.D0020 As T0055"                         'V1.0.1
        SSQL = SSQL & "  From D_UMX2 INNER Join M_TORI On D_UMX2.D0050 = M_TORI.D0010"             'V1.0.1
        SSQL = SSQL & " Where D_UMX2.D0010 >= '" & Replace(iSDay, "'", "''") & "'"                  'V1.0.1
        SSQL = SSQL & "   And D_UMX2.D0010 <= '" & Replace(iEDay, "'", "''") & "'"                  'V1.0.1
        SSQL = SSQL & " Group By D_UMX2.D0050, M_TORI.D0020"                                        'V1.0.1

        RS_DM_RZPT = MSTDB.Execute(SSQL)

        With RS_DM_RZPT
            Do Until .EOF

                If IsDBNull(.Fields("T0050").Value) Then
                    PRT_TORI(i) = 0
                Else
                    PRT_TORI(i) = .Fields("T0050").Value
                End If

                If IsDBNull(.Fields("T0055").Value) Then
                    PRT_RETSU(i).RNAME = ""
                Else
                    PRT_RETSU(i).RNAME = .Fields("T0055").Value
                End If
                '桁幅が８バイト毎に改行する。
                If LenB(PRT_RETSU(i).RNAME) > 8 Then
                    PRT_RETSU(i).RNAME = MidB(PRT_RETSU(i).RNAME, 1, 8) & vbCrLf & MidB(PRT_RETSU(i).RNAME & Space(8), 9, 8)
                End If
                If (PRT_TORI(i) = 1) Then
                    PRT_RETSU(i).RNAME = "【入金】" & PRT_RETSU(i).RNAME
                    PRT_RETSU(i).RHABA = 70      'テストで指定
                Else
                    PRT_RETSU(i).RHABA = 42
                End If
                PRT_RETSU(i).RALGN = "R"
                PRT_RETSU(i).RTEST = "999,999"
                i = i + 1       '取引カウント
                .MoveNext
            Loop
            .Close()
        End With

        ' Continuing the example, three transaction codes give columns 6 to 8, PRT_TORI_GOUKEI = 9
        ' and PRT_RETSU_CNT = 10.
        PRT_TORI_GOUKEI = i     '合計位置

        PRT_RETSU(i).RNAME = "◆合計◆" & vbCrLf & "◆金額◆"
        PRT_RETSU(i).RHABA = 60      '60
        PRT_RETSU(i).RALGN = "R"
        PRT_RETSU(i).RTEST = "999,999"
        i = i + 1

        PRT_RETSU_CNT = i
        ' Rows 0 to 31 leave room for 31 day rows plus a total row. Rows 0 to 30 start with "0" in
        ' every amount column, so a code with no sales that day shows 0.
        ReDim PRT_PRTDATA(31, PRT_RETSU_CNT)
        For i = 0 To 30
            PRT_PRTDATA(i, 0) = ""
            PRT_PRTDATA(i, 1) = ""
            For j = 2 To PRT_RETSU_CNT - 1
                PRT_PRTDATA(i, j) = "0"
            Next j
        Next i

        Try

            Dim jj As Integer = 0
            Dim hDay As Integer = 1
            Dim kDay As String
            Dim pDay As String
            Dim nDay As String
            Dim R As ADODB.Recordset
            Dim wKensu As Integer

            Do
                ' The day is appended as two digits to the month of iSDay. IsDate rejects days
                ' such as 2010/02/30, so only real days get a row, and jj counts them.
                kDay = Mid(iSDay, 1, 6) & hDay.ToString("D2")
                pDay = Mid(kDay, 1, 4) & "/" & Mid(kDay, 5, 2) & "/" & Mid(kDay, 7, 2)
                If IsDate(pDay) = True Then

                    PRT_PRTDATA(jj, 0) = hDay
                    ' Weekday with vbSunday gives 1 for Sunday and indexes into the day-name
                    ' string: 2010/04/15 gives 5, which is 木.
                    PRT_PRTDATA(jj, 1) = Mid("日月火水木金土", Weekday(pDay, vbSunday), 1)

                    '処方枚数 Count
                    nDay = ""
                    nDay = nDay & "Select Count(*) As KENSU From DM_RZPT Where D0060 = '" & kDay & "'"                 'V1.0.1

                    RS_DM_RZPT = MSTDB.Execute(nDay)
                    R = RS_DM_RZPT
                    If Not R.EOF Then
                        If IsDBNull(R.Fields("KENSU").Value) Then
                            PRT_PRTDATA(jj, 2) = ""
                        Else
                            wKensu = CType(R.Fields("KENSU").Value, Integer)
                            ' "#,#" renders 0 as an empty string, so a zero count prints blank,
                            ' while the per-code amounts use "#,0" and show 0.
                            PRT_PRTDATA(jj, 2) = wKensu.ToString("#,#")
                        End If
                    End If
                    R.Close()
                    R = Nothing

                    nDay = ""
                    nDay = nDay & "Select D_UMX2.D0060 As T0060, Sum(D_UMX2.D0100) As T0100"
                    nDay = nDay & "  From D_UMX2"
                    nDay = nDay & " Where D_UMX2.D0010 = '" & kDay & "'"
                    nDay = nDay & " Group By D_UMX2.D0060"

                    RS_DM_RZPT = MSTDB.Execute(nDay)

                    ' Every day row is marked "U" here, so the print method's "S" rule is not
                    ' drawn for them.
                    PRT_PRTLINE(jj) = "U"

                    R = RS_DM_RZPT

                    Dim KGOKEI As Integer = 0
                    Dim BMID As Integer
                    Dim KINGK As Integer
                    Dim k As Integer

                    Do Until R.EOF

                        If IsDBNull(R.Fields("T0060").Value) Then
                            BMID = 0
                        Else
                            'V0.6.4a
                            BMID = CType(R.Fields("T0060").Value, String)
                        End If

                        If IsDBNull(R.Fields("T0100").Value) Then
                            KINGK = 0
                        Else
                            KINGK = R.Fields("T0100").Value
                        End If

                        KGOKEI = KGOKEI + KINGK
                        ' Every column index before the department total is searched for the
                        ' department code.
                        For k = 0 To PRT_BUMN_GOUKEI - 1
                            ' The amount is added to KGOKEI even when no column has this code. A
                            ' department with no M_BUMN row therefore counts in the total without
                            ' a column of its own.
                            If (PRT_BUMN(k) = BMID) Then
                                PRT_PRTDATA(jj, k) = KINGK.ToString("#,0")
                            End If
                        Next
                        R.MoveNext()
                    Loop
                    ' A zero department total becomes an empty string through "#,#".
                    PRT_PRTDATA(jj, PRT_BUMN_GOUKEI) = KGOKEI.ToString("#,#")

                    R.Close()
                    R = Nothing

                    '入金取引(10-19)
                    nDay = ""
                    nDay = nDay & "Select D_UMX2.D0050 As T0050, Sum(D_UMX2.D0100) As T0100"
                    nDay = nDay & "  From D_UMX2"
                    nDay = nDay & " Where D_UMX2.D0010 = '" & kDay & "'"
                    nDay = nDay & " Group By D_UMX2.D0050"
                    RS_DM_RZPT = MSTDB.Execute(nDay)

                    R = RS_DM_RZPT
                    Dim KGOKEI2 As Integer = 0
                    Dim TRID As Integer
                    Do Until R.EOF
                        If IsDBNull(R.Fields("T0050").Value) Then
                            TRID = 0
                        Else
                            'V0.6.4a
                            TRID = CType(R.Fields("T0050").Value, String)
                        End If

                        If IsDBNull(R.Fields("T0100").Value) Then
                            KINGK = 0
                        Else

                            'V0.6.4a
                            KINGK = CType(R.Fields("T0100").Value, String)
                        End If

                        KGOKEI2 = KGOKEI2 + KINGK
                        ' The search covers every column index before the transaction total,
                        ' including the department range.
                        For k = 0 To PRT_TORI_GOUKEI - 1
                            If (PRT_TORI(k) = TRID) Then
                                PRT_PRTDATA(jj, k) = KINGK.ToString("#,0")
                            End If
                        Next
                        R.MoveNext()
                    Loop
                    ' A zero transaction total is stored as an empty string. That blank is what
                    ' the loop below uses to blank the whole day.
                    PRT_PRTDATA(jj, PRT_TORI_GOUKEI) = KGOKEI2.ToString("#,#")
                    R.Close()
                    R = Nothing
                    jj = jj + 1
                End If

                hDay = hDay + 1
            Loop While (hDay <= 31)

            For i = 2 To PRT_RETSU_CNT - 1
                PRT_GTTL(i) = 0
            Next i

            ' A day whose transaction total is blank has all numeric cells cleared and adds
            ' nothing to the grand totals. Other rows are summed by converting the formatted text
            ' back with CInt, e.g. "1,234" to 1234. Rows past the last real day still hold "0" and
            ' add nothing; row jj is then overwritten by the total row.
            For j = 0 To 30
                If (PRT_PRTDATA(j, PRT_TORI_GOUKEI) = "") Then
                    'UPD_START V1.0.1
                    For i = 2 To PRT_RETSU_CNT - 1
                        PRT_PRTDATA(j, i) = ""
                    Next
                    'UPD_E N D V1.0.1
                Else
                    For i = 2 To PRT_RETSU_CNT - 1
                        If PRT_PRTDATA(j, i) <> "" Then
                            PRT_GTTL(i) += CInt(PRT_PRTDATA(j, i))
                        End If
                    Next

                End If
            Next

            PRT_PRTLINE(jj) = "U"
            PRT_PRTDATA(jj, 0) = ""
            PRT_PRTDATA(jj, 1) = "合計"

            For i = 2 To PRT_RETSU_CNT - 1
                PRT_PRTDATA(jj, i) = PRT_GTTL(i).ToString("#,#")
            Next
            ' The row count includes the grand-total row.
            PRT_PRTDATA_CNT = jj + 1

        Catch ex As Exception
            Call ERROR_MESSAGE("", "売上入金管理表", ex.Message)
        End Try

        m_Page = 1
        ' m_Pmax rounds up, e.g. 31 rows at 20 rows per page gives 2 pages. It is also computed
        ' after a caught error, from whatever count was reached.
        m_Pmax = CInt(Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU))

        売上入金管理表_集計 = 0

    End Function

End Class
