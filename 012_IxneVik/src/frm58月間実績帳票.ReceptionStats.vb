' Builds and prints monthly reception statistics for this report form from DM_RZPT records.
' 時間帯別実績_集計 counts records per day of month and per hour band into JIKANTAI_SYUKEI, and
' 時間帯別受付状況_印刷 then draws that grid on a print page, so the tally has to run before the page is
' printed. 年齢別性別受付状況_集計 counts records by sex and age band into SEI_NENREI_SYUKEI. Both tally
' functions take the selected start and end months, return 0 on success and 1 on failure, set
' PRT_PRTDATA_CNT to 1 only on success, and report exceptions through ERROR_MESSAGE instead of
' rethrowing them.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports ADODB

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '-- 時間帯別集計
    Public Function 時間帯別実績_集計(ByRef strSELYM1 As String, ByRef strSELYM2 As String) As Integer

        ' Cleared first so a message left by an earlier run does not reach the printout; this
        ' function never sets its own message.
        SYS_PRINT_ERROR = ""

        ' The day-by-hour grid always fits on one page, so the page counter and page total are
        ' both fixed at 1.
        m_Page = 1
        m_Pmax = 1

        Try

            ' Clears all 31 day rows and 14 columns (13 hour bands plus a total in column 13), so
            ' a second run does not add onto the previous counts.
            For i = 0 To 30
                For j = 0 To 13
                    JIKANTAI_SYUKEI(i, j) = 0
                Next
            Next

            Dim strSQL As String

            '-- 2022/4/5 DB初期設定を使った時間帯データ作成　最初のLoad時のみ作成する
            '-- 前月は手動作成済み
            strSQL = ""
            ' One-time backfill, done only for the two user IDs checked here and only while system
            ' flag entry 42 is not yet "1".
            If SYS_USERID = 10001 Or SYS_USERID = 10060 Then
                If M_SYSF_TB(42).PARA1 <> "1" Then
                    strSQL = ""
                    strSQL = strSQL & "SELECT D0020, D0225"
                    strSQL = strSQL & "  FROM DM_RZPT"
                    strSQL = strSQL & " WHERE D0060 > '20220324' AND D0060 < '20220415'"

                    ' For each record in the fixed D0060 range, D1010 is set to the integer of the
                    ' first two characters of D0225. For example, a D0225 that begins with "09"
                    ' stores 9. An empty or non-numeric D0225 makes CInt throw, and the Catch then
                    ' returns 1 before the flag below is set.
                    RS_JIKANTAI_SYUKEI = MSTDB.Execute(strSQL)

                    With RS_JIKANTAI_SYUKEI
                        Do Until .EOF
                            If IsDBNull(.Fields("D0020").Value) Then
                                DM_RZPT.D0020 = ""
                            Else
                                DM_RZPT.D0020 = .Fields("D0020").Value
                            End If
                            If IsDBNull(.Fields("D0225").Value) Then
                                DM_RZPT.D0225 = ""
                            Else
                                DM_RZPT.D0225 = .Fields("D0225").Value
                            End If

                            strSQL = ""
                            strSQL = strSQL & "UPDATE DM_RZPT"
                            strSQL = strSQL & "   SET D1010 =  " & CInt(Mid$(DM_RZPT.D0225, 1, 2))
                            strSQL = strSQL & " WHERE D0020 = '" & Replace(DM_RZPT.D0020, "'", "''") & "'"
                            MSTDB.Execute(strSQL)
                            .MoveNext()
                        Loop
                        .Close()

                    End With
                    ' Setting the flag to "1" and writing it through M_SYSF_UPD with a one-entry
                    ' work table makes later runs skip the backfill.
                    M_SYSF_TB(42).PARA1 = "1"
                    W_SYSF_TB(0) = M_SYSF_TB(42)
                    W_SYSF_CNT = 1
                    M_SYSF_UPD(0)

                End If
            End If


            ' Counts records per D0060 value and D1010 hour. The months arrive as yyyy/MM-shaped
            ' text; characters 1–4 and 6–7 are joined into yyyyMM and compared with the first six
            ' characters of D0060.
            strSQL = ""
            strSQL = strSQL & "SELECT D0060, D1010, COUNT(D1010) AS KENSU"
            strSQL = strSQL & "  FROM DM_RZPT"
            ' SQL Server needs SUBSTRING, while the other database type uses Mid with bracketed
            ' names; each branch builds the same filter.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                If strSELYM1 = strSELYM2 Then
                    strSQL = strSQL & " WHERE SUBSTRING(D0060, 1, 6) =  '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                Else
                    strSQL = strSQL & " WHERE SUBSTRING(D0060, 1, 6) >= '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                    strSQL = strSQL & "   AND SUBSTRING(D0060, 1, 6) <= '" & Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''") & "'"
                End If
            Else
                If strSELYM1 = strSELYM2 Then
                    strSQL = strSQL & " WHERE Mid([D0060], 1, 6) =  '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                Else
                    strSQL = strSQL & " WHERE Mid([D0060], 1, 6) >= '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                    strSQL = strSQL & "   AND Mid([D0060], 1, 6) <= '" & Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''") & "'"
                End If
            End If
            strSQL = strSQL & " GROUP BY D0060, D1010"

            RS_JIKANTAI_SYUKEI = MSTDB.Execute(strSQL)

            With RS_JIKANTAI_SYUKEI
                Do Until .EOF

                    If Not IsDBNull(.Fields("D0060").Value) Then
                        If Not IsDBNull(.Fields("D1010").Value) Then

                            ' The row comes from characters 7–8 of D0060, the day of the month.
                            ' For example, a value ending in "15" goes to row 14. Rows hold only
                            ' day numbers, so across a multi-month range the same day of each
                            ' month is added into one row.
                            Dim wcYMD As String = Trim(Str(.Fields("D0060").Value))
                            Dim wcHH As Integer = Int(.Fields("D1010").Value)
                            Dim wcKENSU As Integer = Int(.Fields("KENSU").Value)

                            Dim wcX As Integer = CInt(Mid(wcYMD, 7, 2)) - 1

                            Dim wcY As Integer = 0
                            ' Hours 0–8 share column 0, and hours 9–19 map to columns 1–11.
                            ' Anything else, such as 21 or a negative value, falls into column 12.
                            ' For example, hour 13 goes to column 5.
                            Select Case wcHH
                                Case 0 To 8
                                    wcY = 0
                                Case 9
                                    wcY = 1
                                Case 10
                                    wcY = 2
                                Case 11
                                    wcY = 3
                                Case 12
                                    wcY = 4
                                Case 13
                                    wcY = 5
                                Case 14
                                    wcY = 6
                                Case 15
                                    wcY = 7
                                Case 16
                                    wcY = 8
                                Case 17
                                    wcY = 9
                                Case 18
                                    wcY = 10
                                Case 19
                                    wcY = 11
                                Case Else
                                    wcY = 12
                            End Select


                            ' Each group's count is added both to its hour cell and to the row
                            ' total in column 13.
                            JIKANTAI_SYUKEI(wcX, wcY) += wcKENSU
                            JIKANTAI_SYUKEI(wcX, 13) += wcKENSU

                        End If

                    End If

                    .MoveNext()
                Loop
                .Close()
            End With

            PRT_PRTDATA_CNT = 1
            Return 0

        Catch ex As Exception
            Call ERROR_MESSAGE("", "時間帯別実績_集計", ex.Message)
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Draws the page from JIKANTAI_SYUKEI as already filled by 時間帯別実績_集計; it reads the grid and
    ''' the combo boxes but does no queries of its own. A drawing error is reported and the page is
    ''' left partly drawn.
    ''' </summary>
    Sub 時間帯別受付状況_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try

            Dim sf As New StringFormat

            ' Far alignment right-aligns each DrawString that takes sf, so the x passed is the
            ' text's right edge.
            sf.Alignment = StringAlignment.Far

            Dim txtY As Integer
            txtY = SYS_PRINT_TOP

            Dim prtFONT1 As Integer = 50
            Dim prtFONT2 As Integer = 20

            Dim COL_SPACE1 As Integer = 36
            Dim COL_SPACE2 As Integer = 58
            Dim ln_hight As Integer = 15

            ' Bottom edge of the grid: 26 + 20 × 37 = 766. Every vertical rule runs from the
            ' header top down to this line.
            Dim LIN_E4 As Short = 26 + (prtFONT2 * (COL_SPACE1 + 1))
            ' Right edge of the grid: 50 + 60 + 58 × 15 = 980. The right-aligned timestamp and
            ' page number use it too.
            Dim LIN_E4R As Short = prtFONT1 + 60 + (COL_SPACE2 * ln_hight)

            Dim linX As Integer
            Dim linY As Integer

            linY = txtY
            linX = prtFONT1

            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12), Brushes.Black, prtFONT1, linY)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm:ss"), F(6), Brushes.Black, LIN_E4R, linY, sf)

            linY = linY + 22
            Dim w店舗 As String = "店舗 ： "
            ' A store code of "00000" is left out, and only the name from entry 2 is shown.
            If M_SYSF_TB(1).PARA1 <> "00000" Then
                w店舗 = w店舗 & M_SYSF_TB(1).PARA1 & " "
            End If
            w店舗 = w店舗 & M_SYSF_TB(2).PARA1

            w店舗 = w店舗 & Space(20)
            w店舗 = w店舗 & "集計年月 ： " & cmbYYMM1.Text
            ' A single month is shown alone; a range is printed as start ～ end.
            If cmbYYMM1.Text <> cmbYYMM2.Text Then
                w店舗 = w店舗 & " ～ " & cmbYYMM2.Text
            End If

            e.Graphics.DrawString(w店舗, F(9), Brushes.Black, prtFONT1, linY)
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7), Brushes.Black, LIN_E4R, linY, sf)

            linY = linY + 15
            Dim LIN_1 As Short = linY

            e.Graphics.DrawLine(P1B, linX, LIN_1, linX, LIN_E4)
            e.Graphics.DrawLine(P1B, prtFONT1, linY, LIN_E4R, linY)

            ' The label column spans x 50–168. Each of the 14 header labels starts at the current
            ' x, and a rule follows 58 units to its right.
            linX = linX + 118
            e.Graphics.DrawLine(P1B, linX, LIN_1, linX, LIN_E4)
            e.Graphics.DrawLine(P1B, prtFONT1, linY, linX, linY + 25)

            linY = linY + 4
            e.Graphics.DrawString("時間", F(7), Brushes.Black, prtFONT1 + 80, linY)
            ' The 14 labels match grid columns 0–13, so their count also drives the number of
            ' value cells drawn in each row.
            Dim w時間Array() As String = " 8時以前,　 9時,　10時,　11時,　12時,　13時,　14時,　15時,　16時,　17時,　18時,　19時,20時以降,　合計".Split(","c)

            For ix = 0 To w時間Array.Length - 1
                e.Graphics.DrawString(w時間Array(ix), F(9), Brushes.Black, linX, linY + 3)
                linX = linX + COL_SPACE2
                e.Graphics.DrawLine(P1B, linX, LIN_1, linX, LIN_E4)
            Next

            linY = linY + 10
            e.Graphics.DrawString("日付", F(7), Brushes.Black, prtFONT1 + 30, linY)

            linY = linY + 11
            e.Graphics.DrawLine(P1B, prtFONT1, linY, LIN_E4R, linY)

            linY = linY + 6

            Dim YMD As String

            For ix = 0 To 30

                ' Day labels are built from the first selected month only, by appending a
                ' two-digit day and 日 to the combo text.
                YMD = cmbYYMM1.Text & (ix + 1).ToString("D2") & "日"

                ' Only day numbers that IsDate accepts as a date get a row, so days past the
                ' month's length are skipped and the gap does not advance linY.
                If IsDate(YMD) Then

                    linX = prtFONT1 + 20
                    e.Graphics.DrawString(CInt(CDate(YMD).ToString("MM")) & "月", F(9), Brushes.Black, linX + 30, linY, sf)
                    e.Graphics.DrawString(CInt(CDate(YMD).ToString("dd")) & "日", F(9), Brushes.Black, linX + 58, linY, sf)
                    ' Weekday returns 1 for Sunday by default, which picks 日 as the first
                    ' character of the weekday string.
                    e.Graphics.DrawString("(" & Mid("日月火水木金土", Weekday(CDate(YMD)), 1) & ")", F(9), Brushes.Black, linX + 60, linY)
                    linX = linX + 95

                    ' The first value's right edge is at 70 + 95 + 58 = 223, just left of the rule
                    ' at 226 that ends the first header column.
                    For ii = 0 To w時間Array.Length - 1
                        linX = linX + COL_SPACE2
                        ' The "#,#" format prints nothing for zero, so empty cells are left blank.
                        e.Graphics.DrawString(JIKANTAI_SYUKEI(ix, ii).ToString("#,#"), F(9), Brushes.Black, linX, linY, sf)
                    Next

                    linY = linY + 15
                    e.Graphics.DrawLine(P1B, prtFONT1, linY, LIN_E4R, linY)

                    linY = linY + 5

                End If

            Next

            ' Closing rule at the computed bottom edge, drawn whether or not every day row was
            ' printed.
            e.Graphics.DrawLine(P1B, prtFONT1, LIN_E4, LIN_E4R, LIN_E4)

        Catch ex As Exception
            Call ERROR_MESSAGE("", "JIKANTAI_URIAGE_REPORT", ex.Message)
        End Try

    End Sub

    '--- 性別、年齢別集計
    Public Function 年齢別性別受付状況_集計(ByRef strSELYM1 As String, ByRef strSELYM2 As String) As Integer

        Try
            Dim strSQL As String

            ' Rows 0 and 1 hold the two sex groups and row 2 their sum. Columns 0–7 are age bands
            ' and column 8 the total.
            For i = 0 To 2
                For j = 0 To 8
                    SEI_NENREI_SYUKEI(i, j) = 0
                Next
            Next

            strSQL = ""
            ' The LEFT JOIN keeps DM_RZPT rows without a matching DM_KNJA record, but their Y is
            ' null, so the loop below skips them.
            strSQL = strSQL & "SELECT DM_RZPT.D0070, DM_RZPT.D1030 AS X, DM_KNJA.D0040 AS Y, COUNT(DM_RZPT.D0040) As KENSU"
            strSQL = strSQL & "  FROM DM_RZPT LEFT JOIN DM_KNJA ON DM_RZPT.D0010 = DM_KNJA.D0010"
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                If strSELYM1 = strSELYM2 Then
                    strSQL = strSQL & " WHERE SUBSTRING(DM_RZPT.D0070, 1, 6) =  '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                Else
                    strSQL = strSQL & " WHERE SUBSTRING(DM_RZPT.D0070, 1, 6) >= '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                    strSQL = strSQL & "   AND SUBSTRING(DM_RZPT.D0070, 1, 6) <= '" & Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''") & "'"
                End If
            Else
                If strSELYM1 = strSELYM2 Then
                    strSQL = strSQL & " WHERE Mid([DM_RZPT].[D0070], 1, 6) =  '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                Else
                    strSQL = strSQL & " WHERE Mid([DM_RZPT].[D0070], 1, 6) >= '" & Replace(Mid(strSELYM1, 1, 4) & Mid(strSELYM1, 6, 2), "'", "''") & "'"
                    strSQL = strSQL & "   AND Mid([DM_RZPT].[D0070], 1, 6) <= '" & Replace(Mid(strSELYM2, 1, 4) & Mid(strSELYM2, 6, 2), "'", "''") & "'"
                End If
            End If
            strSQL = strSQL & " GROUP By DM_RZPT.D0070, DM_RZPT.D1030, DM_KNJA.D0040"
            strSQL = strSQL & " ORDER BY DM_RZPT.D0070"
            RS_HOUSYU_SYUKEI = MSTDB.Execute(strSQL)

            With RS_HOUSYU_SYUKEI
                ' An empty result sets the message shown on the report, closes the recordset and
                ' returns 1 without setting PRT_PRTDATA_CNT.
                If .EOF Then
                    SYS_PRINT_ERROR = "該当データは存在しません"
                    .Close()
                    Return 1
                End If

                Do Until .EOF

                    ' Groups whose age or sex value is null are skipped and do not reach any
                    ' total.
                    If Not IsDBNull(.Fields("X").Value) Then
                        If Not IsDBNull(.Fields("Y").Value) Then

                            Dim wcSEI As Integer = .Fields("Y").Value
                            Dim wcNENREI As Integer = .Fields("X").Value
                            Dim wcKENSU As Integer = .Fields("KENSU").Value
                            Dim wcX As Integer = 0
                            Dim wcY As Integer = 0

                            '-- 性別
                            If wcSEI = 2 Then
                                wcX = 1
                            Else
                                wcX = 0
                            End If

                            ' Bands are ten years wide up to 59. Ages 60–74 go to column 6, and
                            ' everything else, including 75 and above or negative values, goes to
                            ' column 7. For example, age 65 lands in column 6.
                            Select Case wcNENREI     '' 年齢別
                                Case 0 To 9
                                    wcY = 0
                                Case 10 To 19
                                    wcY = 1
                                Case 20 To 29
                                    wcY = 2
                                Case 30 To 39
                                    wcY = 3
                                Case 40 To 49
                                    wcY = 4
                                Case 50 To 59
                                    wcY = 5
                                Case 60 To 74
                                    wcY = 6
                                Case Else
                                    wcY = 7
                            End Select

                            ' Each group is added to four cells: its own sex and age cell, that
                            ' sex's total, that age band's total, and the grand total in row 2,
                            ' column 8.
                            SEI_NENREI_SYUKEI(wcX, wcY) += wcKENSU

                            '合計
                            SEI_NENREI_SYUKEI(wcX, 8) += wcKENSU

                            SEI_NENREI_SYUKEI(2, wcY) += wcKENSU

                            SEI_NENREI_SYUKEI(2, 8) += wcKENSU
                        End If
                    End If

                    .MoveNext()
                Loop

                .Close()
            End With

            ' Set only after the whole recordset has been tallied, so the caller sees data only on
            ' a return of 0.
            PRT_PRTDATA_CNT = 1

            Return 0

        Catch ex As Exception
            Call ERROR_MESSAGE("", "年齢別性別受付状況_集計", ex.Message)
            Return 1
        End Try

    End Function

End Class
