' Builds and prints a listing of patient charges, payments and receivables over a date range. The
' aggregation function defines fourteen print columns in the shared PRT_RETSU array. It then fills
' the shared PRT_PRTDATA grid and sets PRT_PRTDATA_CNT, using sample values when chkTEST is
' checked and otherwise one row per grouped D_UMEI record joined to DM_RZPT and DM_KNJA. The print
' routine reads the same shared arrays to draw one page per PrintPage call, so the aggregation
' must run before printing. Column labels depend on SYS_GYOTAI, and the queried dates come from
' SYS_PRINT_SDATE and SYS_PRINT_EDATE.
Imports ADODB

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

#Region "調剤売上一覧表"
    ''' <summary>
    ''' Returns 0, or 1 after a caught error. Results are left in
    ''' PRT_RETSU, PRT_RETSU_CNT, PRT_PRTDATA and PRT_PRTDATA_CNT.
    ''' </summary>
    Public Function 調剤売上一覧表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer
        Dim DM_RZPT_SQL As String
        Dim C_UMEI_SQL As String

        PRT_GYOU_FONT = F(8)

        調剤売上一覧表_集計 = False

        ' Column definitions are appended in order, and their index is the column index used in
        ' PRT_PRTDATA. Each entry gets a label, a width in drawing units, an alignment ("R" or
        ' "L") and a sample string. The count ends at 14, covering indexes 0 to 13.
        PRT_RETSU_CNT = 0
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "No"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 20
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        ' RTEST is the sample text written into every cell when test mode is on, so it should be
        ' about as wide as real data.
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1

        ' Only "薬局" and "医事" set a label. Any other SYS_GYOTAI value leaves RNAME with whatever
        ' the array held before, and the print routine skips a column entirely when RNAME is
        ' empty.
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(PRT_RETSU_CNT).RNAME = "調剤日"
            Case "医事"
                PRT_RETSU(PRT_RETSU_CNT).RNAME = "発行日"
        End Select
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 50
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "L"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9999/99/99"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(PRT_RETSU_CNT).RNAME = "受付番号"
            Case "医事"
                PRT_RETSU(PRT_RETSU_CNT).RNAME = "伝票番号"
        End Select
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 50
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"

        PRT_RETSU(PRT_RETSU_CNT).RTEST = "999999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "患者番号"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 55
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "999999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "患者氏名"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 150
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "L"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "漢漢漢漢漢漢漢漢漢漢"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "保険種別"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 70
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "L"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9999年99月99日"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "本人家族"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 40
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9,999,999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "負担率"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 40
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "30"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        Select Case SYS_GYOTAI
            Case "薬局"
                PRT_RETSU(PRT_RETSU_CNT).RNAME = "調剤負担金"
            Case "医事"
                PRT_RETSU(PRT_RETSU_CNT).RNAME = "負担金"
        End Select
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 60
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9,999,999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "容器代"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 60
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9,999,999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "入金"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 60
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9,999,999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "売掛"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 60
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9,999,999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "未収金額"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 60
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "R"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "9,999,999"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1
        PRT_RETSU(PRT_RETSU_CNT).RNAME = "売掛施設／未収金理由"
        PRT_RETSU(PRT_RETSU_CNT).RHABA = 200
        PRT_RETSU(PRT_RETSU_CNT).RALGN = "L"
        PRT_RETSU(PRT_RETSU_CNT).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        PRT_RETSU_CNT = PRT_RETSU_CNT + 1

        ' Test mode produces 50 numbered rows of sample text plus one total row, without touching
        ' the database.
        If chkTEST.Checked = True Then
            PRT_PRTDATA_CNT = 50
            For PRNROW As Integer = 0 To PRT_PRTDATA_CNT - 1
                For RETCLM As Integer = 0 To PRT_RETSU_CNT - 1
                    If RETCLM = 0 Then
                        PRT_PRTDATA(PRNROW, RETCLM) = CStr(PRNROW + 1)
                    Else
                        PRT_PRTDATA(PRNROW, RETCLM) = PRT_RETSU(RETCLM).RTEST
                    End If
                Next
            Next
            ' Row index 50 is the 51st row. It gets a label in column 7 and a sample amount in
            ' column 9, and the count then becomes 51.
            For RETCLM As Integer = 0 To PRT_RETSU_CNT - 1
                If RETCLM = 7 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, RETCLM) = "未収金合計"
                ElseIf RETCLM = 9 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, RETCLM) = "9,999,999"
                End If
            Next
            PRT_PRTDATA_CNT = PRT_PRTDATA_CNT + 1

        Else
            Try
                ' The inner query sums four amount columns of D_UMEI per group, keeping only
                ' groups whose D0030 is 88888.
                DM_RZPT_SQL = ""
                DM_RZPT_SQL = DM_RZPT_SQL & "SELECT"
                DM_RZPT_SQL = DM_RZPT_SQL & "  D1000      AS T1000"
                DM_RZPT_SQL = DM_RZPT_SQL & ", D1010      AS T1010"
                DM_RZPT_SQL = DM_RZPT_SQL & ", D1020      AS T1020"
                DM_RZPT_SQL = DM_RZPT_SQL & ", D1160      AS T1160"
                DM_RZPT_SQL = DM_RZPT_SQL & ", SUM(D0270) AS T0270"
                DM_RZPT_SQL = DM_RZPT_SQL & ", SUM(D1170) AS T1170"
                DM_RZPT_SQL = DM_RZPT_SQL & ", SUM(D1180) AS T1180"
                DM_RZPT_SQL = DM_RZPT_SQL & ", SUM(D1190) AS T1190"
                DM_RZPT_SQL = DM_RZPT_SQL & "  FROM D_UMEI"
                DM_RZPT_SQL = DM_RZPT_SQL & " GROUP BY D0010, D0030, D1000, D1010, D1020, D1160"
                DM_RZPT_SQL = DM_RZPT_SQL & " HAVING D0030 = 88888"
                ' When start and end are equal, a single equality test is used; otherwise an
                ' inclusive range is applied. The comparison runs on D0010 as a string literal,
                ' and single quotes are doubled so they stay inside the literal.
                If SYS_PRINT_SDATE = SYS_PRINT_EDATE Then
                    DM_RZPT_SQL = DM_RZPT_SQL & " AND D0010 = '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                Else
                    DM_RZPT_SQL = DM_RZPT_SQL & " AND D0010 >= '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                    DM_RZPT_SQL = DM_RZPT_SQL & " AND D0010 <= '" & Replace(SYS_PRINT_EDATE, "'", "''") & "'"
                End If

                ' The outer query renames the grouped sums to S0020 through S0034 and pulls
                ' insurance, rate, date and note fields from DM_RZPT and name and reason fields
                ' from DM_KNJA.
                C_UMEI_SQL = ""
                C_UMEI_SQL = C_UMEI_SQL & "SELECT"
                C_UMEI_SQL = C_UMEI_SQL & "  C_UMEI.T1000  AS S1000"
                C_UMEI_SQL = C_UMEI_SQL & ", C_UMEI.T1010  AS S1010"
                C_UMEI_SQL = C_UMEI_SQL & ", C_UMEI.T1020  AS S0010"
                C_UMEI_SQL = C_UMEI_SQL & ", C_UMEI.T0270  As S0020"
                C_UMEI_SQL = C_UMEI_SQL & ", C_UMEI.T1170  As S0030"
                C_UMEI_SQL = C_UMEI_SQL & ", C_UMEI.T1180  As S0032"
                C_UMEI_SQL = C_UMEI_SQL & ", C_UMEI.T1190  As S0034"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_RZPT.D0030 As S0040"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_RZPT.D0040 As S0050"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_RZPT.D0050 As S0060"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_RZPT.D0060 As S0070"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_RZPT.D0065 As S0080"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_RZPT.D1120 As S0090"

                C_UMEI_SQL = C_UMEI_SQL & ", DM_KNJA.D0030 As S0100"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_KNJA.D0060 As S0110"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_KNJA.D0061 As S0120"
                C_UMEI_SQL = C_UMEI_SQL & ", DM_KNJA.D0120 As S0130"

                ' The grouped T1020 value is matched to DM_RZPT.D0010 together with T1000 to
                ' DM_RZPT.D0020, and to DM_KNJA.D0010 alone. Because the joins are LEFT, rows with
                ' no match still appear with Null fields, which the loop turns into blanks or
                ' zeros.
                C_UMEI_SQL = C_UMEI_SQL & "  FROM ((" & DM_RZPT_SQL & ") AS C_UMEI LEFT JOIN DM_RZPT ON (C_UMEI.T1020 = DM_RZPT.D0010) AND (C_UMEI.T1000 = DM_RZPT.D0020))"

                C_UMEI_SQL = C_UMEI_SQL & "  LEFT JOIN DM_KNJA ON (C_UMEI.T1020 = DM_KNJA.D0010)"

                ' Groups where both the summed D0270 and the summed D1170 are zero are dropped.
                C_UMEI_SQL = C_UMEI_SQL & " WHERE C_UMEI.T0270 <> 0 OR C_UMEI.T1170 <> 0"
                ' PRTROW starts at -1 so the first fetched record lands in row 0. As a Short it
                ' overflows past 32767 rows, which throws and is handled by the Catch below.
                Dim PRTROW As Short = -1
                RS_DM_RZPT = MSTDB.Execute(C_UMEI_SQL)
                With RS_DM_RZPT
                    Do Until .EOF
                        PRTROW += 1
                        Dim D_YMD As String
                        ' Columns 8 to 11 are preset to "0" and then overwritten later in the same
                        ' pass.
                        PRT_PRTDATA(PRTROW, 8) = "0"
                        PRT_PRTDATA(PRTROW, 9) = "0"
                        PRT_PRTDATA(PRTROW, 10) = "0"
                        PRT_PRTDATA(PRTROW, 11) = "0"
                        intRESNO = 0
                        PRT_PRTDATA(PRTROW, 0) = CStr(PRTROW + 1)

                        D_YMD = ""
                        If IsDBNull(.Fields("S0070").Value) Then
                            D_YMD = ""
                        Else
                            D_YMD = .Fields("S0070").Value
                        End If
                        ' The value is cut into 4, 2 and 2 characters with slashes between them. A
                        ' Null field therefore prints as "//".
                        PRT_PRTDATA(PRTROW, 1) = Mid(D_YMD, 1, 4) & "/" & Mid(D_YMD, 5, 2) & "/" & Mid(D_YMD, 7, 2)
                        If IsDBNull(.Fields("S0080").Value) Then
                            PRT_PRTDATA(PRTROW, 2) = ""
                        Else
                            PRT_PRTDATA(PRTROW, 2) = .Fields("S0080").Value
                        End If
                        If IsDBNull(.Fields("S0010").Value) Then
                            PRT_PRTDATA(PRTROW, 3) = ""
                        Else
                            PRT_PRTDATA(PRTROW, 3) = .Fields("S0010").Value
                        End If
                        If IsDBNull(.Fields("S0100").Value) Then
                            PRT_PRTDATA(PRTROW, 4) = ""
                        Else
                            PRT_PRTDATA(PRTROW, 4) = .Fields("S0100").Value
                        End If
                        Dim D2_HOKEN_SYUBETSU As String
                        If IsDBNull(.Fields("S0040").Value) Then
                            D2_HOKEN_SYUBETSU = ""
                        Else
                            D2_HOKEN_SYUBETSU = .Fields("S0040").Value
                        End If
                        ' The raw insurance code is converted to display text by HOKEN_SYUBETSU.
                        PRT_PRTDATA(PRTROW, 5) = HOKEN_SYUBETSU(D2_HOKEN_SYUBETSU)
                        Dim updated As Integer
                        Dim unpaid As Integer '本日入金額
                        Dim current As Integer '本日売掛額
                        Dim S_BIKOU As String
                        Dim UNPAID_NO As Integer '未収金理由
                        Dim k_KOUKI As Integer
                        Dim h_KOUKI As Integer
                        If IsDBNull(.Fields("S0060").Value) Then
                            PRT_PRTDATA(PRTROW, 6) = ""
                        Else
                            ' Code "1" and code "2" get a full-width space before the word; any
                            ' other code prints blank.
                            Select Case CStr(.Fields("S0060").Value)
                                Case "1"
                                    PRT_PRTDATA(PRTROW, 6) = "　本人"
                                Case "2"
                                    PRT_PRTDATA(PRTROW, 6) = "　家族"
                                Case Else
                                    PRT_PRTDATA(PRTROW, 6) = ""
                            End Select
                        End If
                        If IsDBNull(.Fields("S0050").Value) Then
                            PRT_PRTDATA(PRTROW, 7) = ""
                        Else
                            PRT_PRTDATA(PRTROW, 7) = .Fields("S0050").Value
                        End If

                        ' VB locals declared inside a loop keep their value from the previous pass
                        ' unless assigned. Resetting them here stops one record's figures from
                        ' leaking into the next when a field is Null.
                        updated = 0
                        unpaid = 0
                        current = 0
                        UNPAID_NO = 0
                        k_KOUKI = 0
                        h_KOUKI = 0

                        If IsDBNull(.Fields("S0020").Value) Then
                            updated = 0
                        Else
                            updated = .Fields("S0020").Value
                        End If
                        If IsDBNull(.Fields("S0030").Value) Then
                            unpaid = 0
                        Else
                            unpaid = .Fields("S0030").Value
                        End If
                        ' current is the summed D0270 minus the summed D1170. For example, 3000
                        ' minus 1000 gives 2000.
                        current = updated - unpaid
                        If IsDBNull(.Fields("S0032").Value) Then
                            k_KOUKI = 0
                        Else
                            k_KOUKI = .Fields("S0032").Value
                        End If
                        If IsDBNull(.Fields("S0034").Value) Then
                            h_KOUKI = 0
                        Else
                            h_KOUKI = .Fields("S0034").Value
                        End If
                        If IsDBNull(.Fields("S0090").Value) Then
                            S_BIKOU = ""
                        Else
                            S_BIKOU = .Fields("S0090").Value
                        End If
                        If IsDBNull(.Fields("S0130").Value) Then
                            UNPAID_NO = 0
                        Else
                            UNPAID_NO = .Fields("S0130").Value
                        End If

                        ' Column 8 is the D0270 sum less the D1180 sum. For example, 1500 minus
                        ' 200 prints as "1,300".
                        PRT_PRTDATA(PRTROW, 8) = (updated - k_KOUKI).ToString("#,0")

                        ' The system setting at index 286 chooses the source for column 9.
                        ' RESECON_EM and RESECON_EP show the D1190 sum, and every other setting
                        ' shows the D1180 sum.
                        Select Case M_SYSF_TB(286).PARA1
                            Case RESECON_EM, RESECON_EP
                                PRT_PRTDATA(PRTROW, 9) = h_KOUKI.ToString("#,0")
                            Case Else
                                PRT_PRTDATA(PRTROW, 9) = k_KOUKI.ToString("#,0")
                        End Select

                        ' With no reason number, the amounts are split across columns 10 and 12
                        ' and the note is taken from DM_RZPT. For example, D0270 3000 and D1170
                        ' 1000 give "1,000", "0" and "2,000" in columns 10 to 12.
                        If UNPAID_NO = 0 Then
                            PRT_PRTDATA(PRTROW, 10) = unpaid.ToString("#,0")
                            PRT_PRTDATA(PRTROW, 11) = "0"
                            PRT_PRTDATA(PRTROW, 12) = current.ToString("#,0")
                            PRT_PRTDATA(PRTROW, 13) = S_BIKOU
                        Else
                            ' With a reason number, the whole column 8 figure moves to column 11
                            ' and columns 10 and 12 show zero. Column 13 then shows the reason
                            ' text looked up by number.
                            PRT_PRTDATA(PRTROW, 10) = "0"
                            PRT_PRTDATA(PRTROW, 11) = PRT_PRTDATA(PRTROW, 8)
                            PRT_PRTDATA(PRTROW, 12) = "0"
                            ' If M_SSET_GET fails, column 13 is left blank.
                            PRT_PRTDATA(PRTROW, 13) = ""
                            If M_SSET_GET(UNPAID_NO) = True Then
                                PRT_PRTDATA(PRTROW, 13) = M_SSET.D0020
                            End If
                        End If

                        .MoveNext()
                    Loop
                    ' An empty result leaves PRTROW at -1, so the row count becomes 0.
                    PRT_PRTDATA_CNT = PRTROW + 1
                    .Close()
                End With
            Catch ex As Exception
                ' The recordset is closed only if it exists and is still open, so a failure before
                ' or after Execute does not raise a second error here.
                If RS_DM_RZPT IsNot Nothing AndAlso (RS_DM_RZPT.State And ObjectStateEnum.adStateOpen) <> 0 Then
                    RS_DM_RZPT.Close()
                End If
                ERROR_MESSAGE("", "調剤売上一覧表_集計", ex.Message)
                ' Any failure, including a numeric field too large for Integer, reports the
                ' message and returns 1. Rows already written stay in PRT_PRTDATA, but
                ' PRT_PRTDATA_CNT is not updated.
                Return 1
            End Try
        End If

        調剤売上一覧表_集計 = 0
    End Function
    ''' <summary>
    ''' Draws one page: a title block, a header row built from PRT_RETSU, then up to
    ''' PRT_PRTDATA_GYOSU data rows from PRT_PRTDATA for page m_Page. Errors are reported and not
    ''' rethrown.
    ''' </summary>
    Public Sub 売掛金一覧表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try
            Dim strFormat As New StringFormat
            strFormat.Alignment = StringAlignment.Far

            ' Layout uses fixed coordinates. Text runs from a left edge of 50 to a right edge of
            ' 780, and the closing rule is drawn at a fixed Y of 1100.
            Dim Y As Integer = SYS_PRINT_TOP
            Dim MGN_L As Integer = 50
            Dim MGN_R As Integer = 780
            Dim MGN_T As Integer = 1100
            Dim X As Integer

            Dim FNC As String

            '見出し
            FNC = "■" & SYS_PRINT_MODE
            e.Graphics.DrawString(FNC, F(12), Brushes.Black, MGN_L, Y)
            FNC = SYS_PRINT_JYOKEN
            e.Graphics.DrawString(FNC, F(9), Brushes.Black, 225, Y + 3)

            ' The timestamp and the page number use Far alignment, so their right ends sit on the
            ' right margin.
            FNC = Format(Now, "yyyy/MM/dd HH:mm")
            e.Graphics.DrawString(FNC, F(6), Brushes.Black, MGN_R, Y, strFormat)

            Y += 22
            X = MGN_L
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, X, Y)
            Dim i As Integer
            ' The facility line appears only when a facility other than the one at index 0 is
            ' selected. That line pushes the page number down with it.
            If cmbSHISETSU.SelectedIndex > 0 Then
                Y += 18
                X = MGN_L
                FNC = "施設 ： " & cmbSHISETSU.Text
                e.Graphics.DrawString(FNC, F(9), Brushes.Black, X, Y)
            End If

            e.Graphics.DrawString("PAGE " & m_Page, F(7), Brushes.Black, MGN_R, Y, strFormat)

            Y += 18
            e.Graphics.DrawLine(P1B, MGN_L, Y, MGN_R, Y)
            Y += 3
            X = MGN_L + 10
            ' Column 0, the row number, is never printed, because both loops start at index 1.
            For clmc As Integer = 1 To PRT_RETSU_CNT - 1
                If PRT_RETSU(clmc).RNAME <> "" Then
                    ' For right-aligned columns X moves by the width first, the text ends at X,
                    ' and a 5-unit gap follows. For example, from X=110 a width of 50 puts the
                    ' text end at 160 and the next column at 165.
                    If PRT_RETSU(clmc).RALGN = "R" Then
                        X += PRT_RETSU(clmc).RHABA
                        e.Graphics.DrawString(PRT_RETSU(clmc).RNAME, F(8), Brushes.Black, X, Y - 1, strFormat)
                        X += 5
                    End If
                    If PRT_RETSU(clmc).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(clmc).RNAME, F(8), Brushes.Black, X, Y - 1)
                        X += PRT_RETSU(clmc).RHABA
                    End If
                End If
            Next clmc
            Y += 12
            e.Graphics.DrawLine(P1B, MGN_L, Y, MGN_R, Y)
            Y += 4

            OLDKEY = PRT_PRTDATA(m_Page, 0)
            For r As Integer = 0 To PRT_PRTDATA_GYOSU - 1
                ' m_Page counts from 1. For example, page 2 with 40 rows per page starts at data
                ' row 40.
                i = (m_Page - 1) * PRT_PRTDATA_GYOSU + r
                ' Reaching PRT_PRTDATA_CNT ends the page early, so the last page may be short.
                If i = PRT_PRTDATA_CNT Then
                    i = i - 1
                    Exit For
                End If
                'keyが変わったら罫線を引く
                If PRT_PRTLINE(i) = "U" Then
                    ' No separator is drawn on the first row of a page, because the header rule
                    ' already sits there.
                    If r > 0 Then
                        e.Graphics.DrawLine(P1B, MGN_L, Y, MGN_R, Y)
                    End If
                End If
                Y += 4
                X = MGN_L + 10
                For clmc As Integer = 1 To PRT_RETSU_CNT - 1
                    Dim prtON As Integer = 1
                    ' Patient number and name (columns 3 and 4) are left blank when the previous
                    ' row has the same patient number. The check needs r > 0, so each page still
                    ' shows them on its first row. X advances anyway, which keeps later columns
                    ' aligned.
                    If r > 0 Then
                        If (clmc >= 3 AndAlso clmc <= 4) AndAlso
                                PRT_PRTDATA(i - 1, 3) = PRT_PRTDATA(i, 3) Then prtON = 0
                    End If

                    If PRT_RETSU(clmc).RNAME <> "" Then
                        If PRT_RETSU(clmc).RALGN = "R" Then
                            X += PRT_RETSU(clmc).RHABA
                            If prtON = 1 Then
                                e.Graphics.DrawString(PRT_PRTDATA(i, clmc), F(8), Brushes.Black, X, Y, strFormat)
                            End If
                            X += 5
                        End If
                        If PRT_RETSU(clmc).RALGN = "L" Then
                            If prtON = 1 Then
                                e.Graphics.DrawString(PRT_PRTDATA(i, clmc), F(8), Brushes.Black, X, Y)
                            End If
                            X += PRT_RETSU(clmc).RHABA
                        End If
                    End If
                Next clmc
                Y += 14
            Next r
            ' The bottom rule is drawn at the fixed bottom position, whatever the number of rows
            ' printed.
            e.Graphics.DrawLine(P1B, MGN_L, MGN_T, MGN_R, MGN_T)

        Catch ex As Exception
            ' Drawing errors end this page's output, and the message carries the routine's name.
            ERROR_MESSAGE("", "売掛金一覧表_印刷", ex.Message)
        End Try
    End Sub

#End Region

End Class
