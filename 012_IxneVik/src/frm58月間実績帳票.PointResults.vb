' Builds a paginated point-results report and draws report pages onto a print page, with a second
' page printer for a sales and payment table that uses the same layout. ポイント実績表_集計 fills the
' shared column definitions (PRT_RETSU), the string grid of rows and columns (PRT_PRTDATA), the
' per-row rule markers (PRT_PRTLINE) and the page counters, so it must run before either print
' routine. The print routines are called once per page with a PrintPageEventArgs and use m_Page to
' pick the slice of rows to draw. 売上入金管理表_印刷 advances m_Page and sets HasMorePages itself, while
' ポイント実績表_印刷 changes neither and instead records the last row it drew in PRT_PRTDATA_START.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    Public Sub 売上入金管理表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try

            Dim sf As New System.Drawing.StringFormat
            ' Far alignment makes the X given to DrawString the right edge of the text; it is used
            ' for the timestamp, the page label and every "R" column.
            sf.Alignment = StringAlignment.Far

            Dim NOW_Y As Integer = SYS_PRINT_TOP
            Dim NOW_X As Integer = 50
            ' Content spans X 50 to 1120, and LINE_E is the fixed Y of the bottom rule, which is
            ' drawn however many rows the page holds.
            Dim END_X As Integer = 1120
            Dim LINE_E As Integer = 755

            Dim POS As Integer
            Dim POS_GYO As Integer = NOW_Y

            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12), Brushes.Black, NOW_X, POS_GYO)

            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, POS_GYO + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, END_X, POS_GYO, sf)

            POS_GYO = POS_GYO + 22

            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, NOW_X, POS_GYO)
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7), Brushes.Black, END_X, POS_GYO, sf)


            POS_GYO = POS_GYO + 18
            e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
            POS_GYO = POS_GYO + 3

            Dim Prt_font0 As Font
            Prt_font0 = PRT_GYOU_FONT

            POS = NOW_X + 10

            Dim GX As Integer

            ' POS is a running cursor. An "R" column advances by its width, draws right-aligned at
            ' the new cursor, then adds a 5 px gap. An "L" column draws at the cursor and then
            ' advances by its width. For example, from 60 an L column of width 110 draws at 60 and
            ' moves to 170, and a following R column of width 70 ends its text at 240 and moves to
            ' 245. A column with an empty RNAME takes no width, and the same rules are reused for
            ' data rows so headers and values line up.
            For GX = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(GX).RNAME <> "" Then
                    If PRT_RETSU(GX).RALGN = "R" Then
                        POS = POS + PRT_RETSU(GX).RHABA
                        e.Graphics.DrawString(PRT_RETSU(GX).RNAME, F(7), Brushes.Black, POS, POS_GYO - 1, sf)
                        POS = POS + 5
                    End If

                    If PRT_RETSU(GX).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(GX).RNAME, F(7), Brushes.Black, POS, POS_GYO - 1)
                        POS = POS + PRT_RETSU(GX).RHABA
                    End If
                End If
            Next GX

            POS_GYO = POS_GYO + 22
            e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
            POS_GYO = POS_GYO + 4

            Dim GY As Integer
            Dim DN As Integer
            For GY = 0 To PRT_PRTDATA_GYOSU - 1
                ' DN is the global row index; with 40 rows per page, page 3 starts at DN 80. DN
                ' rises by one per row, so the equality test stops the last page exactly at the
                ' final row.
                DN = (m_Page - 1) * PRT_PRTDATA_GYOSU + GY
                If DN = PRT_PRTDATA_CNT Then
                    Exit For
                End If

                ' A "U" marker rules above the row before the 4 px offset, while an "S" marker
                ' rules at the row's text top after it; each row takes 18 px in all.
                If PRT_PRTLINE(DN) = "U" Then
                    e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
                End If

                POS_GYO = POS_GYO + 4

                POS = NOW_X + 10

                For GX = 0 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(GX).RNAME <> "" Then
                        If PRT_RETSU(GX).RALGN = "R" Then
                            POS = POS + PRT_RETSU(GX).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(DN, GX), Prt_font0, Brushes.Black, POS, POS_GYO, sf)
                            POS = POS + 5
                        End If

                        If PRT_RETSU(GX).RALGN = "L" Then
                            e.Graphics.DrawString(PRT_PRTDATA(DN, GX), Prt_font0, Brushes.Black, POS, POS_GYO)
                            POS = POS + PRT_RETSU(GX).RHABA
                        End If
                    End If
                Next GX

                If PRT_PRTLINE(DN) = "S" Then
                    e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
                End If

                POS_GYO = POS_GYO + 14
            Next GY

            e.Graphics.DrawLine(P1B, NOW_X, LINE_E, END_X, LINE_E)

            ' With 85 rows at 40 per page, page 1 (85 > 40) and page 2 (85 > 80) request another
            ' page, and page 3 (85 > 120 is false) ends the job and resets m_Page to 1 for the
            ' next print.
            If PRT_PRTDATA_CNT > PRT_PRTDATA_GYOSU * m_Page Then
                m_Page = m_Page + 1
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                m_Page = 1
            End If

        Catch Ex As Exception

            ' On a drawing error the message is shown and m_Page is left unchanged.
            ERROR_MESSAGE("", "売上入金管理表_印刷", Ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The 集計 routine defines seven columns, queries the master table joined with period totals,
    ''' converts each record into display strings and sets up the page counters; it returns 0 on
    ''' every path.
    ''' </summary>
    Public Function ポイント実績表_集計(ByRef iSDay As String, ByRef iEDay As String, ByRef iJISSEKI As Boolean) As Integer

        PRT_GYOU_FONT = F(8)

        ポイント実績表_集計 = 0


        '表ヘッダー
        Dim rc = 0
        ' Column index rc matches the PRT_PRTDATA column filled below (0 to 6). The widths sum to
        ' 970, plus two 5 px gaps for the R columns, so rows starting at 60 end at 1040, inside
        ' END_X 1120.
        PRT_RETSU(rc).RNAME = "会員ＩＤ"
        PRT_RETSU(rc).RHABA = 110
        PRT_RETSU(rc).RALGN = "L"
        PRT_RETSU(rc).RTEST = "00000000000000000000"
        rc = rc + 1
        PRT_RETSU(rc).RNAME = "患者漢字名"
        PRT_RETSU(rc).RHABA = 220
        PRT_RETSU(rc).RALGN = "L"
        PRT_RETSU(rc).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        rc = rc + 1
        PRT_RETSU(rc).RNAME = "郵便番号"
        PRT_RETSU(rc).RHABA = 60
        PRT_RETSU(rc).RALGN = "L"
        PRT_RETSU(rc).RTEST = "999-9999"
        rc = rc + 1
        PRT_RETSU(rc).RNAME = "住所１"
        PRT_RETSU(rc).RHABA = 220
        PRT_RETSU(rc).RALGN = "L"
        PRT_RETSU(rc).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        rc = rc + 1
        PRT_RETSU(rc).RNAME = "住所２"
        PRT_RETSU(rc).RHABA = 220
        PRT_RETSU(rc).RALGN = "L"
        PRT_RETSU(rc).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        rc = rc + 1
        PRT_RETSU(rc).RNAME = "現在ポイント"
        PRT_RETSU(rc).RHABA = 70
        PRT_RETSU(rc).RALGN = "R"
        PRT_RETSU(rc).RTEST = "999,999"
        rc = rc + 1
        PRT_RETSU(rc).RNAME = "期間ポイント"
        PRT_RETSU(rc).RHABA = 70
        PRT_RETSU(rc).RALGN = "R"
        PRT_RETSU(rc).RTEST = "999,999"
        rc = rc + 1

        PRT_RETSU_CNT = rc

        Try

            Dim SDAY As String
            Dim EDay As String
            ' In yyyyMMdd form, string comparison orders the same as dates; both ends of the range
            ' are inclusive.
            SDAY = txtDATE1.Value.ToString("yyyyMMdd")
            EDay = txtDATE2.Value.ToString("yyyyMMdd")

            ' D_UPNT集計
            Dim iSQL1 As String = ""
            ' The inner query sums D0060 per D0070 within the range. The LEFT JOIN keeps master
            ' rows that have no records in the range, and those rows get a NULL T0060, which is
            ' read as 0 below.
            iSQL1 &= "SELECT SUM(D0060) As T0060, D0070 FROM D_UPNT"
            iSQL1 &= " WHERE D0010 >= '" & SDAY & "'"
            iSQL1 &= "   AND D0010 <= '" & EDay & "'"
            iSQL1 &= " GROUP BY D0070"
            Dim iSQL2 As String = ""
            iSQL2 &= "SELECT M_PMST.*, C_UPNT.T0060"
            iSQL2 &= "  FROM M_PMST LEFT JOIN (" & iSQL1 & ") C_UPNT On M_PMST.D0010 = C_UPNT.D0070"
            iSQL2 &= " WHERE (M_PMST.D0160 = '' OR M_PMST.D0160 IS NULL)"
            If iJISSEKI = True Then
                ' Because a comparison with NULL is not true in SQL, a row with no period records
                ' passes this filter only when D0120 is nonzero.
                iSQL2 &= "   AND (M_PMST.D0120 <> 0 OR C_UPNT.T0060 <> 0)"
            End If
            iSQL2 &= " ORDER BY M_PMST.D0030"

            ' The count is reset before the query and is set again only after the whole loop, so
            ' an error mid-read leaves 0 rows to print.
            PRT_PRTDATA_CNT = 0
            RS_M_PMST = MSTDB.Execute(iSQL2)

            ' Holds rows 0 to 3000 and columns 0 to 10 at first.
            ReDim PRT_PRTDATA(3000, 10)
            ReDim PRT_PRTLINE(3000)

            ' RSCNT is a Short, so a result beyond 32,767 rows overflows it and the Catch reports
            ' the error.
            Dim RSCNT As Short = 0
            With RS_M_PMST

                Do Until .EOF

                    ' A full list gets 3000 rows more. The columns stay, so the rows read so far
                    ' copy over in place.
                    If RSCNT > UBound(PRT_PRTDATA, 1) Then
                        Dim wPRTDATA As Array = PRT_PRTDATA
                        ReDim PRT_PRTDATA(RSCNT + 3000, 10)
                        Array.Copy(wPRTDATA, PRT_PRTDATA, wPRTDATA.Length)
                        ' PRT_PRTLINE is one-dimensional, so ReDim Preserve keeps its contents.
                        ReDim Preserve PRT_PRTLINE(RSCNT + 3000)
                    End If

                    ' Every row gets an empty marker, so this report draws no per-row rules.
                    PRT_PRTLINE(RSCNT) = ""

                    Dim dP0120 As Integer = 0
                    Dim dT0060 As Integer = 0

                    ' DBNull becomes "" so the Length check and DrawString always receive strings;
                    ' columns 0 to 4 hold D0010, D0020, D0070, D0080 and D0090.
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        PRT_PRTDATA(RSCNT, 0) = ""
                    Else
                        PRT_PRTDATA(RSCNT, 0) = .Fields("D0010").Value
                    End If

                    If IsDBNull(.Fields("D0020").Value) = True Then
                        PRT_PRTDATA(RSCNT, 1) = ""
                    Else
                        PRT_PRTDATA(RSCNT, 1) = .Fields("D0020").Value
                    End If

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        PRT_PRTDATA(RSCNT, 2) = ""
                    Else
                        PRT_PRTDATA(RSCNT, 2) = .Fields("D0070").Value
                    End If

                    If IsDBNull(.Fields("D0080").Value) = True Then
                        PRT_PRTDATA(RSCNT, 3) = ""
                    Else
                        PRT_PRTDATA(RSCNT, 3) = .Fields("D0080").Value
                    End If

                    If IsDBNull(.Fields("D0090").Value) = True Then
                        PRT_PRTDATA(RSCNT, 4) = ""
                    Else
                        PRT_PRTDATA(RSCNT, 4) = .Fields("D0090").Value
                    End If

                    ' A 7-character postal code gains a hyphen, so "1234567" becomes "123-4567";
                    ' other lengths are kept as they are.
                    If PRT_PRTDATA(RSCNT, 2).Length = 7 Then
                        PRT_PRTDATA(RSCNT, 2) = Mid(PRT_PRTDATA(RSCNT, 2), 1, 3) & "-" & Mid(PRT_PRTDATA(RSCNT, 2), 4, 4)
                    End If


                    If IsDBNull(.Fields("D0120").Value) = True Then
                        dP0120 = 0
                    Else
                        ' The value goes through CStr and then CInt; text that is not an integer
                        ' throws, and the Catch ends the read.
                        dP0120 = CInt(CStr(.Fields("D0120").Value))
                    End If

                    If IsDBNull(.Fields("T0060").Value) = True Then
                        dT0060 = 0
                    Else
                        dT0060 = CInt(CStr(.Fields("T0060").Value))
                    End If

                    ' The "#,0" format groups thousands, so 12345 prints as "12,345" and 0 prints
                    ' as "0".
                    PRT_PRTDATA(RSCNT, 5) = dP0120.ToString("#,0")
                    PRT_PRTDATA(RSCNT, 6) = dT0060.ToString("#,0")

                    RSCNT = RSCNT + 1
                    .MoveNext()
                Loop
                PRT_PRTDATA_CNT = RSCNT
                .Close()
            End With

        Catch ex As Exception

            ' The recordset is closed only if it exists and is not already closed (State 0), so a
            ' failure inside Execute does not call Close on Nothing.
            If RS_M_PMST IsNot Nothing AndAlso RS_M_PMST.State <> 0 Then
                RS_M_PMST.Close()
            End If
            ERROR_MESSAGE("", "ポイント実績表_集計", ex.Message)

        End Try


        m_Page = 1
        ' Ceiling rounds partial pages up, so 85 rows at 40 per page gives 3, and 0 rows gives 0.
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)

        ' -1 means no row has been drawn yet; ポイント実績表_印刷 overwrites it with each row it draws.
        PRT_PRTDATA_START = -1

        ポイント実績表_集計 = 0

    End Function


    ''' <summary>
    ''' ポイント実績表_印刷 draws one page in the same layout as 売上入金管理表_印刷, with F(8) headers, a 12 px
    ''' header band and no "U" rules. It reads m_Page but neither advances it nor sets HasMorePages.
    ''' </summary>
    Public Sub ポイント実績表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try

            Dim sf As New System.Drawing.StringFormat
            sf.Alignment = StringAlignment.Far

            Dim NOW_Y As Integer = SYS_PRINT_TOP
            Dim NOW_X As Integer = 50
            Dim END_X As Integer = 1120
            Dim LINE_E As Integer = 755

            Dim POS As Integer
            Dim POS_GYO As Integer = NOW_Y

            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12), Brushes.Black, NOW_X, POS_GYO)

            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, POS_GYO + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, END_X, POS_GYO, sf)

            POS_GYO = POS_GYO + 22

            POS = NOW_X

            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, POS, POS_GYO)
            e.Graphics.DrawString("PAGE " & m_Page & "/" & m_Pmax, F(7), Brushes.Black, END_X, POS_GYO, sf)

            POS_GYO = POS_GYO + 18
            e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
            POS_GYO = POS_GYO + 3

            POS = NOW_X + 10

            Dim GX As Integer
            For GX = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(GX).RNAME <> "" Then
                    If PRT_RETSU(GX).RALGN = "R" Then
                        POS = POS + PRT_RETSU(GX).RHABA
                        e.Graphics.DrawString(PRT_RETSU(GX).RNAME, F(8), Brushes.Black, POS, POS_GYO - 1, sf)
                        POS = POS + 5
                    End If

                    If PRT_RETSU(GX).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(GX).RNAME, F(8), Brushes.Black, POS, POS_GYO - 1)
                        POS = POS + PRT_RETSU(GX).RHABA
                    End If
                End If
            Next GX

            POS_GYO = POS_GYO + 12
            e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
            POS_GYO = POS_GYO + 4

            Dim GY As Integer
            Dim DN As Integer
            For GY = 0 To PRT_PRTDATA_GYOSU - 1
                ' The row slice is the same as in 売上入金管理表_印刷: page 2 at 40 rows per page starts at
                ' DN 40.
                DN = (m_Page - 1) * PRT_PRTDATA_GYOSU + GY
                If DN = PRT_PRTDATA_CNT Then
                    Exit For
                End If

                POS_GYO = POS_GYO + 4

                POS = NOW_X + 10

                For GX = 0 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(GX).RNAME <> "" Then
                        If PRT_RETSU(GX).RALGN = "R" Then
                            POS = POS + PRT_RETSU(GX).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(DN, GX), F(8), Brushes.Black, POS, POS_GYO, sf)
                            POS = POS + 5
                        End If

                        If PRT_RETSU(GX).RALGN = "L" Then
                            e.Graphics.DrawString(PRT_PRTDATA(DN, GX), F(8), Brushes.Black, POS, POS_GYO)
                            POS = POS + PRT_RETSU(GX).RHABA
                        End If
                    End If
                Next GX


                If PRT_PRTLINE(DN) = "S" Then
                    e.Graphics.DrawLine(P1B, NOW_X, POS_GYO, END_X, POS_GYO)
                End If

                POS_GYO = POS_GYO + 14
                ' After the loop this holds the index of the last row drawn on the page, or stays
                ' unchanged if the page drew none.
                PRT_PRTDATA_START = DN
            Next GY

            ' The bottom rule sits at the fixed LINE_E however many rows were drawn.
            e.Graphics.DrawLine(P1B, NOW_X, LINE_E, END_X, LINE_E)


        Catch Ex As Exception

            ERROR_MESSAGE("", "ポイント実績表_印刷", Ex.Message)

        End Try

    End Sub

End Class
