' Builds and prints a monthly cash book from daily entries. The aggregation function sets up six
' column layouts in PRT_RETSU. It then fills the shared PRT_PRTDATA grid and the PRT_PRTLINE
' separator flags, either with 50 test rows or with a carry-over row, one row per merged D_NIPO
' entry with a running balance, and a closing carry-forward row. It also saves the month's totals
' to D_KURI. The print sub runs once per page and reads the same shared arrays, column widths and
' row count, so the aggregation must finish before printing starts.
Imports System.Drawing.Printing

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------------
    '   現金出納帳　集計処理
    '----------------------------------------------------------------------------------------------------------
    Public Function 現金出納帳_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer
        Dim I As Integer
        Dim w_Count As Integer

        PRT_GYOU_FONT = F(8)
        w_Count = 0
        I = 0
        ' Each column gets a header (RNAME), a width (RHABA), an alignment ("L" or "R") and sample
        ' text (RTEST) used in test mode. Its position in this list is its column index in
        ' PRT_PRTDATA, from 0 to 5.
        PRT_RETSU(I).RNAME = "   日付" : PRT_RETSU(I).RHABA = 70 : PRT_RETSU(I).RALGN = "L" : PRT_RETSU(I).RTEST = "2018/10/07" : I = I + 1
        PRT_RETSU(I).RNAME = "科目" : PRT_RETSU(I).RHABA = 150 : PRT_RETSU(I).RALGN = "L" : PRT_RETSU(I).RTEST = "漢漢漢漢漢漢漢漢漢漢" : I = I + 1
        PRT_RETSU(I).RNAME = "摘要" : PRT_RETSU(I).RHABA = 200 : PRT_RETSU(I).RALGN = "L" : PRT_RETSU(I).RTEST = "漢漢漢漢漢漢漢漢漢漢" : I = I + 1
        PRT_RETSU(I).RNAME = "収入金額" : PRT_RETSU(I).RHABA = 70 : PRT_RETSU(I).RALGN = "R" : PRT_RETSU(I).RTEST = "9,999,999" : I = I + 1
        PRT_RETSU(I).RNAME = "支払金額" : PRT_RETSU(I).RHABA = 70 : PRT_RETSU(I).RALGN = "R" : PRT_RETSU(I).RTEST = "9,999,999" : I = I + 1
        PRT_RETSU(I).RNAME = "差引残高" : PRT_RETSU(I).RHABA = 70 : PRT_RETSU(I).RALGN = "R" : PRT_RETSU(I).RTEST = "9,999,999" : I = I + 1
        ' PRT_RETSU_CNT is 6 here. It bounds the column loops in this function and in the print
        ' sub.
        PRT_RETSU_CNT = I

        ' Test mode skips the database and produces 50 rows. Column 0 holds the row number and the
        ' other columns hold each column's sample text.
        If chkTEST.Checked = True Then
            PRT_PRTDATA_CNT = 50

            For w_Count = 0 To PRT_PRTDATA_CNT - 1
                For I = 0 To PRT_RETSU_CNT - 1
                    If I = 0 Then
                        ' Row index 0 prints as "1", so the rows are numbered 1 to 50.
                        PRT_PRTDATA(w_Count, I) = CType((w_Count + 1), String)
                    Else
                        PRT_PRTDATA(w_Count, I) = PRT_RETSU(I).RTEST
                    End If
                Next
            Next
        Else
            Dim W_ZENGETU_KURI As Integer = 0
            Dim W_SYUU As Integer = 0
            Dim W_SIHARAI As Integer = 0
            Dim W_SASIHIKI As Integer = 0

            ' A blank or non-numeric carry-over entry is treated as 0, so the report still starts
            ' from a numeric balance.
            If txtKURIKOSHI.Text = "" Or IsNumeric(txtKURIKOSHI.Text) = False Then
                W_ZENGETU_KURI = 0
            Else
                W_ZENGETU_KURI = CType(txtKURIKOSHI.Text, Integer)
            End If

            ' This buffer starts with 1001 entries, indexes 0 to 1000, and grows as rows are read.
            ReDim D_NIPO_TB(1000)
            Try
                Dim SQLTXT As String
                SQLTXT = ""
                ' Selects D_NIPO rows whose D0015 is 1 to 4 within the print date range. It uses a
                ' single equality when the start and end are the same day, and quote characters
                ' are doubled before being embedded.
                SQLTXT = SQLTXT + "SELECT * FROM D_NIPO"
                SQLTXT = SQLTXT + " WHERE (D_NIPO.D0015 = 1"
                SQLTXT = SQLTXT + "     OR D_NIPO.D0015 = 2"
                SQLTXT = SQLTXT + "     OR D_NIPO.D0015 = 3"
                SQLTXT = SQLTXT + "     OR D_NIPO.D0015 = 4)"
                If SYS_PRINT_SDATE = SYS_PRINT_EDATE Then
                    SQLTXT = SQLTXT + "   AND D_NIPO.D0010 =  '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                Else
                    SQLTXT = SQLTXT + "   AND D_NIPO.D0010 >= '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                    SQLTXT = SQLTXT + "   AND D_NIPO.D0010 <= '" & Replace(SYS_PRINT_EDATE, "'", "''") & "'"
                End If
                ' Sorting by date first keeps each day's rows together. Both the merge step and
                ' the date-change separators below depend on this.
                SQLTXT = SQLTXT + " ORDER BY D0010, D0015, D0020, D0030, D0025"
                RS_D_NIPO = MSTDB.Execute(SQLTXT)
                With RS_D_NIPO
                    Dim W_GYOU_CNT As Short
                    Dim W_NIPOSASEN As String
                    Dim W_NIPOMAEDAY As String

                    W_GYOU_CNT = 0
                    ' Takes characters 1-4 of the month combo as the year and 6-7 as the month,
                    ' giving the first day of the month. The next line adds one month and
                    ' subtracts one day to get the last day, which dates the carry-forward row.
                    W_NIPOMAEDAY = Mid(cmbYYMM1.Text, 1, 4) & "/" & Mid(cmbYYMM1.Text, 6, 2) & "/01"
                    W_NIPOSASEN = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(W_NIPOMAEDAY))).ToString("yyyy/MM/dd")
                    ' Row 0 is the carry-over row, which shows the carry-over both as income and
                    ' as the balance.
                    PRT_PRTDATA(W_GYOU_CNT, 0) = W_NIPOMAEDAY
                    PRT_PRTDATA(W_GYOU_CNT, 1) = "前月繰り越し"
                    PRT_PRTDATA(W_GYOU_CNT, 2) = ""
                    PRT_PRTDATA(W_GYOU_CNT, 3) = W_ZENGETU_KURI.ToString("#,0")
                    PRT_PRTDATA(W_GYOU_CNT, 4) = "0"
                    PRT_PRTDATA(W_GYOU_CNT, 5) = W_ZENGETU_KURI.ToString("#,0")
                    W_GYOU_CNT = W_GYOU_CNT + 1S

                    I = 0
                    ' Copies each record into D_NIPO_TB. Null text fields become "" and null
                    ' numeric fields become 0, so the later comparisons and sums never see DBNull.
                    Do While Not .EOF
                        If I > UBound(D_NIPO_TB) Then ReDim Preserve D_NIPO_TB(I + 1000)
                        If IsDBNull(.Fields("D0010").Value) Then
                            D_NIPO_TB(I).D0010 = ""
                        Else
                            D_NIPO_TB(I).D0010 = CStr(.Fields("D0010").Value)
                        End If
                        If IsDBNull(.Fields("D0020").Value) Then
                            D_NIPO_TB(I).D0020 = 0
                        Else
                            D_NIPO_TB(I).D0020 = CInt(.Fields("D0020").Value)
                        End If
                        If IsDBNull(.Fields("D0030").Value) Then
                            D_NIPO_TB(I).D0030 = 0
                        Else
                            D_NIPO_TB(I).D0030 = CInt(.Fields("D0030").Value)
                        End If
                        If IsDBNull(.Fields("D0080").Value) Then
                            D_NIPO_TB(I).D0080 = ""
                        Else
                            D_NIPO_TB(I).D0080 = CStr(.Fields("D0080").Value)
                        End If
                        If IsDBNull(.Fields("D0090").Value) Then
                            D_NIPO_TB(I).D0090 = 0
                        Else
                            D_NIPO_TB(I).D0090 = CInt(.Fields("D0090").Value)
                        End If
                        If IsDBNull(.Fields("D0095").Value) Then
                            D_NIPO_TB(I).D0095 = 0
                        Else
                            D_NIPO_TB(I).D0095 = CInt(.Fields("D0095").Value)
                        End If
                        If IsDBNull(.Fields("D0150").Value) Then
                            D_NIPO_TB(I).D0150 = ""
                        Else
                            D_NIPO_TB(I).D0150 = CStr(.Fields("D0150").Value)
                        End If
                        I = I + 1
                        .MoveNext()
                    Loop
                    ' D_NIPO_COUNT is a Short, so the raw row count must fit in that type.
                    D_NIPO_COUNT = CType(I, Short)

                    Dim J As Integer
                    J = 0
                    ' The merged list can never be longer than the raw list, so sizing W_NIPO_TB
                    ' to D_NIPO_COUNT is enough for the write index J.
                    If UBound(W_NIPO_TB) < D_NIPO_COUNT Then ReDim Preserve W_NIPO_TB(D_NIPO_COUNT)
                    ' J is the next write slot in W_NIPO_TB. For example, three rows on one date
                    ' with D0030 values 5, 5 and 7 become two rows: the first carries the summed
                    ' amounts of both 5 rows.
                    For I = 0 To D_NIPO_COUNT - 1
                        If I = 0 Then
                            W_NIPO_TB(J) = D_NIPO_TB(I)
                            J = J + 1
                        Else
                            ' Only adjacent rows with the same date (D0010) and the same D0030 are
                            ' merged, so the ORDER BY decides what gets merged. D0090 and D0095
                            ' are both added up.
                            If (W_NIPO_TB(J - 1).D0010 = D_NIPO_TB(I).D0010) And
                               (W_NIPO_TB(J - 1).D0030 = D_NIPO_TB(I).D0030) Then
                                W_NIPO_TB(J - 1).D0090 += D_NIPO_TB(I).D0090
                                W_NIPO_TB(J - 1).D0095 += D_NIPO_TB(I).D0095
                            Else
                                W_NIPO_TB(J) = D_NIPO_TB(I)
                                J = J + 1
                            End If
                        End If
                    Next
                    W_NIPO_COUNT = CShort(J)

                    ' The merged rows are copied back over D_NIPO_TB so that the output loop below
                    ' reads them. Entries beyond the new count are ignored.
                    For I = 0 To W_NIPO_COUNT - 1
                        D_NIPO_TB(I) = W_NIPO_TB(I)
                    Next
                    D_NIPO_COUNT = W_NIPO_COUNT

                    For I = 0 To D_NIPO_COUNT - 1
                        PRT_PRTLINE(W_GYOU_CNT) = ""
                        ' D0010 is read as a yyyyMMdd string and reformatted as yyyy/MM/dd.
                        ' Characters 1-4, 5-6 and 7-8 become the year, month and day.
                        PRT_PRTDATA(W_GYOU_CNT, 0) = Mid(D_NIPO_TB(I).D0010, 1, 4) & "/" & Mid(D_NIPO_TB(I).D0010, 5, 2) & "/" & Mid(D_NIPO_TB(I).D0010, 7, 2)
                        PRT_PRTDATA(W_GYOU_CNT, 1) = D_NIPO_TB(I).D0080
                        PRT_PRTDATA(W_GYOU_CNT, 2) = D_NIPO_TB(I).D0150

                        ' When LenB of the description is over 40, the amounts are moved to an
                        ' extra row below, whose date, account and description columns are blank.
                        ' That row then takes the amounts written next.
                        If LenB(PRT_PRTDATA(W_GYOU_CNT, 2)) > 40 Then
                            PRT_PRTDATA(W_GYOU_CNT, 3) = ""
                            PRT_PRTDATA(W_GYOU_CNT, 4) = ""
                            PRT_PRTDATA(W_GYOU_CNT, 5) = ""
                            W_GYOU_CNT = W_GYOU_CNT + 1S
                            PRT_PRTDATA(W_GYOU_CNT, 0) = ""
                            PRT_PRTDATA(W_GYOU_CNT, 1) = ""
                            PRT_PRTDATA(W_GYOU_CNT, 2) = ""
                        End If

                        ' D0020 values 1 and 3 count as income, and 2, 4 and 20 count as payments.
                        ' Any other value adds nothing to either total and sets no amount columns
                        ' for this row.
                        Select Case D_NIPO_TB(I).D0020
                            Case 1, 3 '収入
                                W_SYUU = W_SYUU + (D_NIPO_TB(I).D0090 + D_NIPO_TB(I).D0095)
                                PRT_PRTDATA(W_GYOU_CNT, 3) = (D_NIPO_TB(I).D0090 + D_NIPO_TB(I).D0095).ToString("#,0")
                                PRT_PRTDATA(W_GYOU_CNT, 4) = CType(0, String)
                                ' The running balance is the carry-over plus income less payments
                                ' so far. For example, a carry of 10,000
                                ' and income of 2,500 give "12,500".
                                PRT_PRTDATA(W_GYOU_CNT, 5) = (W_ZENGETU_KURI + W_SYUU - W_SIHARAI).ToString("#,0")
                            Case 2, 4, 20 '支払
                                W_SIHARAI = W_SIHARAI + (D_NIPO_TB(I).D0090 + D_NIPO_TB(I).D0095)
                                PRT_PRTDATA(W_GYOU_CNT, 3) = CType(0, String)
                                PRT_PRTDATA(W_GYOU_CNT, 4) = (D_NIPO_TB(I).D0090 + D_NIPO_TB(I).D0095).ToString("#,0")
                                ' For example, a carry of 10,000, income of 2,500 and a payment of
                                ' 4,000 print 4,000 under payments and "8,500" as the balance.
                                PRT_PRTDATA(W_GYOU_CNT, 5) = (W_ZENGETU_KURI + W_SYUU - W_SIHARAI).ToString("#,0")
                        End Select

                        PRT_PRTLINE(W_GYOU_CNT) = ""
                        ' When this row's date differs from the previous row's date, the previous
                        ' row is flagged "S", so the printer draws a line under it and each day's
                        ' group is separated.
                        If W_GYOU_CNT > 0 Then
                            If PRT_PRTDATA(W_GYOU_CNT, 0) <> PRT_PRTDATA(W_GYOU_CNT - 1, 0) Then
                                PRT_PRTLINE(W_GYOU_CNT - 1) = "S"
                            End If
                        End If
                        W_GYOU_CNT = W_GYOU_CNT + 1S
                    Next
                    ' The last written row always gets a closing line. With no D_NIPO rows at all,
                    ' that row is the carry-over row.
                    PRT_PRTLINE(W_GYOU_CNT - 1) = "S"

                    ' The closing balance goes in the payment column of the carry-forward row,
                    ' with 0 as its balance. With the figures above, 8,500 appears under payments.
                    W_SASIHIKI = W_ZENGETU_KURI + W_SYUU - W_SIHARAI
                    PRT_PRTDATA(W_GYOU_CNT, 0) = W_NIPOSASEN
                    PRT_PRTDATA(W_GYOU_CNT, 1) = "翌月繰り越し"
                    PRT_PRTDATA(W_GYOU_CNT, 2) = ""
                    PRT_PRTDATA(W_GYOU_CNT, 3) = CType(0, String)
                    PRT_PRTDATA(W_GYOU_CNT, 4) = W_SASIHIKI.ToString("#,0")
                    PRT_PRTDATA(W_GYOU_CNT, 5) = CType(0, String)
                    W_GYOU_CNT = W_GYOU_CNT + 1S
                    ' The row count includes the carry-over row, any extra rows created for long
                    ' descriptions, and the carry-forward row. The print sub relies on it to find
                    ' where the data ends.
                    PRT_PRTDATA_CNT = W_GYOU_CNT

                    .Close()
                End With

                ' D_KURI is keyed by the month as yyyyMM, obtained by appending "1日" to the combo
                ' text and parsing it as a date. An existing row for the month is updated;
                ' otherwise a new one is inserted.
                SQLTXT = "SELECT * FROM D_KURI WHERE D0010 = '" & (CType(cmbYYMM1.Text & "1日", Date)).ToString("yyyyMM") & "'"
                RS_M_YAKU = MSTDB.Execute(SQLTXT)
                With RS_M_YAKU
                    If Not .EOF Then
                        '更新
                        SQLTXT = ""
                        SQLTXT = SQLTXT & "UPDATE D_KURI"
                        SQLTXT = SQLTXT & "   SET D0030 = " & W_ZENGETU_KURI
                        SQLTXT = SQLTXT & "   ,   D0040 = " & W_SYUU
                        SQLTXT = SQLTXT & "   ,   D0050 = " & W_SIHARAI
                        SQLTXT = SQLTXT & "   ,   D0060 = " & W_SASIHIKI
                        SQLTXT = SQLTXT & " WHERE D0010 = '" & (CType(cmbYYMM1.Text & "1日", Date)).ToString("yyyyMM") & "'"
                        MSTDB.Execute(SQLTXT)
                    Else
                        '登録
                        SQLTXT = ""
                        SQLTXT = SQLTXT & "INSERT INTO D_KURI"
                        SQLTXT = SQLTXT & "("
                        SQLTXT = SQLTXT & "D0010"
                        SQLTXT = SQLTXT & ",D0020"
                        SQLTXT = SQLTXT & ",D0030"
                        SQLTXT = SQLTXT & ",D0040"
                        SQLTXT = SQLTXT & ",D0050"
                        SQLTXT = SQLTXT & ",D0060"
                        SQLTXT = SQLTXT & ")"
                        SQLTXT = SQLTXT & " VALUES "
                        SQLTXT = SQLTXT & "( '" & (CType(cmbYYMM1.Text & "1日", Date)).ToString("yyyyMM") & "'"
                        ' D0020 is inserted as an empty string. Only the carry-over, income,
                        ' payment and balance figures come from this run.
                        SQLTXT = SQLTXT & ", ''"
                        SQLTXT = SQLTXT & ", " & W_ZENGETU_KURI
                        SQLTXT = SQLTXT & ", " & W_SYUU
                        SQLTXT = SQLTXT & ", " & W_SIHARAI
                        SQLTXT = SQLTXT & ", " & W_SASIHIKI
                        SQLTXT = SQLTXT & ")"
                        MSTDB.Execute(SQLTXT)
                    End If
                    .Close()
                    RS_M_YAKU = Nothing
                End With

            Catch ex As Exception
                ' State 1 is ADO's open state. The D_NIPO recordset is closed only if it is still
                ' open, and the error text is then shown through ERROR_MESSAGE.
                If RS_D_NIPO IsNot Nothing AndAlso RS_D_NIPO.State = 1 Then RS_D_NIPO.Close()
                ERROR_MESSAGE("", "D_DRANONOR_GET", ex.Message)
            End Try
        End If

        ' The function returns 0 whether or not an error occurred. Failures are reported only
        ' through the message call.
        Return 0

    End Function

    '----------------------------------------------------------------------------------------------------------
    '   現金出納帳　印刷処理
    '----------------------------------------------------------------------------------------------------------
    Public Sub 現金出納帳_印刷(e As PrintPageEventArgs)
        Try
            Dim p_page As Integer
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Far
            Dim YENPOS As Integer
            Dim I As Integer
            Dim W_X As Integer
            Dim W_Y As Integer
            Dim W_X2 As Integer
            Dim W_X3 As Integer
            Dim W_TLGNO As Integer

            ' The page starts at SYS_PRINT_TOP and spans x 50 to 780. The bottom rule sits at y
            ' 1100, and 53 data rows fit per page.
            p_page = SYS_PRINT_TOP
            W_X = 50
            W_X2 = 780
            W_Y = 1100
            PRT_PRTDATA_GYOSU = 53
            YENPOS = p_page
            ' The title, the print conditions and a right-aligned timestamp share the first header
            ' line. The StringFormat sf is set to Far, so right-aligned text ends at the given x.
            e.Graphics.DrawString("■" + SYS_PRINT_MODE, F(12), Brushes.Black, W_X, YENPOS)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, YENPOS + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, W_X2, YENPOS, sf)
            YENPOS = YENPOS + 22

            W_X3 = W_X
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, W_X3, YENPOS)
            ' m_Page and m_Pmax come from outside this sub and must be set before each page is
            ' drawn.
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7), Brushes.Black, W_X2, YENPOS, sf)
            YENPOS = YENPOS + 18

            e.Graphics.DrawLine(P1B, W_X, YENPOS, W_X2, YENPOS)
            YENPOS = YENPOS + 3

            W_X3 = W_X + 10
            ' A right-aligned column first advances x by its width, draws ending at that x, and
            ' then adds a 5-unit gap. A left-aligned column draws at x and then advances. Starting
            ' at 60, the columns end at 130, 280, 480, 550, 625 and 700.
            For I = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(I).RNAME <> "" Then
                    If PRT_RETSU(I).RALGN = "R" Then
                        W_X3 = W_X3 + PRT_RETSU(I).RHABA
                        e.Graphics.DrawString(PRT_RETSU(I).RNAME, F(8), Brushes.Black, W_X3, YENPOS - 1, sf)
                        W_X3 = W_X3 + 5
                    End If
                    If PRT_RETSU(I).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(I).RNAME, F(8), Brushes.Black, W_X3, YENPOS - 1)
                        W_X3 = W_X3 + PRT_RETSU(I).RHABA
                    End If
                End If
            Next

            YENPOS = YENPOS + 12
            e.Graphics.DrawLine(P1B, W_X, YENPOS, W_X2, YENPOS)
            YENPOS = YENPOS + 4

            ' Each page covers up to 53 consecutive rows of PRT_PRTDATA, starting at the row given
            ' by the page number.
            For I = 0 To PRT_PRTDATA_GYOSU - 1
                W_TLGNO = (m_Page - 1) * PRT_PRTDATA_GYOSU + I
                ' m_Page counts pages from 1. For example, with 120 rows, pages 1, 2 and 3 start at
                ' rows 0, 53 and 106. At the end of the data, W_TLGNO steps back to the last row.
                If W_TLGNO = PRT_PRTDATA_CNT Then
                    W_TLGNO = W_TLGNO - 1
                    Exit For
                End If

                ' A "U" flag draws a line above the row. The aggregation above sets only "S" or
                ' "".
                If PRT_PRTLINE(W_TLGNO) = "U" Then
                    e.Graphics.DrawLine(P1B, W_X, YENPOS, W_X2, YENPOS)
                End If
                YENPOS = YENPOS + 4

                Dim W_JYOGAI As Integer
                W_X3 = W_X + 10
                For j As Integer = 0 To PRT_RETSU_CNT - 1
                    W_JYOGAI = 0
                    ' A date that repeats the previous row's date is left blank. This also applies
                    ' to a page's first row when it matches the last row of the previous page.
                    If j = 0 Then
                        If W_TLGNO > 0 Then
                            If PRT_PRTDATA(W_TLGNO, j) = PRT_PRTDATA(W_TLGNO - 1, j) Then
                                W_JYOGAI = 1
                            End If
                        End If
                    End If

                    If PRT_RETSU(j).RNAME <> "" Then
                        If PRT_RETSU(j).RALGN = "R" Then
                            W_X3 = W_X3 + PRT_RETSU(j).RHABA
                            If W_JYOGAI = 0 Then
                                e.Graphics.DrawString(PRT_PRTDATA(W_TLGNO, j), F(8), Brushes.Black, W_X3, YENPOS, sf)
                            End If
                            W_X3 = W_X3 + 5
                        End If

                        If PRT_RETSU(j).RALGN = "L" Then
                            If W_JYOGAI = 0 Then
                                e.Graphics.DrawString(PRT_PRTDATA(W_TLGNO, j), F(8), Brushes.Black, W_X3, YENPOS)
                            End If
                            W_X3 = W_X3 + PRT_RETSU(j).RHABA
                        End If
                    End If
                Next
                YENPOS = YENPOS + 14
                ' An "S" flag draws the separator under the row, marking a date change or the end
                ' of the data.
                If PRT_PRTLINE(W_TLGNO) = "S" Then
                    e.Graphics.DrawLine(P1B, W_X, YENPOS, W_X2, YENPOS)
                End If
            Next
            ' The bottom rule is always drawn at the fixed y of 1100, however many rows the page
            ' holds.
            e.Graphics.DrawLine(P1B, W_X, W_Y, W_X2, W_Y)

        Catch ex As Exception
            ' Errors are reported through ERROR_MESSAGE, and the page is left as far as it was
            ' drawn.
            ERROR_MESSAGE("", "クレジット一覧表_印刷", ex.Message)
        End Try

    End Sub

End Class
