' Aggregates receipt rows from DM_RZPT by the D1050 key over a year-month range and lays them out
' as a paged printed table. 医療機関別実績_集計 fills the shared HOUSYU_SYUKEI array with one entry per
' non-null key, ordered by row count. It appends a total row and sets HOUSYU_SYUKEI_CNT,
' PRT_PRTDATA_CNT and the first column header in PRT_RETSU(0). 調剤報酬レポート_印刷 then reads those shared
' values once per page, so aggregation must finish before printing starts. The print routine also
' branches on SYS_PRINT_MODE, changing the percent column and name width for other report names
' that use the same array.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 on success and 1 when nothing matches or an exception occurs. Both arguments are
    ''' expected in a shape where characters 1–4 and 6–7 form yyyyMM, so "AAAA/BB" becomes "AAAABB".
    ''' </summary>
    Public Function 医療機関別実績_集計(ByRef strSELYM1 As String, ByRef strSELYM2 As String) As Integer

        Dim strSQL As String
        Dim rs As ADODB.Recordset
        Dim cnt As Integer

        Try
            '初期処理
            PRT_RETSU(0).RNAME = "医 療 機 関 名"
            ' Column 0 is the left-aligned name column, and the print routine adds this width
            ' before drawing the next column.
            PRT_RETSU(0).RHABA = 180

            '領収計データを作成
            strSQL = ""
            ' One row per D1050 value, with the row count as G0030 and per-column sums aliased
            ' G0xxx; only some aliases are read below.
            strSQL = strSQL & "SELECT"
            strSQL = strSQL & "  D1050        AS G0010"
            strSQL = strSQL & ", COUNT(D1050) As G0030"
            strSQL = strSQL & ", SUM(D0080)   As G0080"
            strSQL = strSQL & ", Sum(D0090)   As G0090"
            strSQL = strSQL & ", Sum(D0100)   As G0100"
            strSQL = strSQL & ", Sum(D0110)   As G0110"
            strSQL = strSQL & ", Sum(D0120)   As G0120"
            strSQL = strSQL & ", Sum(D0121)   As G0121"
            strSQL = strSQL & ", Sum(D0122)   As G0122"
            strSQL = strSQL & ", Sum(D0130)   As G0130"
            strSQL = strSQL & ", Sum(D0140)   As G0140"
            strSQL = strSQL & ", Sum(D0150)   As G0150"
            strSQL = strSQL & ", Sum(D0160)   As G0160"
            strSQL = strSQL & ", Sum(D0170)   As G0170"
            strSQL = strSQL & ", Sum(D0180)   As G0180"
            strSQL = strSQL & ", Sum(D0185)   As G0185"
            strSQL = strSQL & " FROM  DM_RZPT"
            ' D0060's first six characters are compared as text with the yyyyMM key, so the range
            ' test depends on D0060 starting with a zero-padded year and month.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                ' An equal start and end uses a single equality test instead of an inclusive
                ' range.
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
            strSQL = strSQL & " GROUP BY D1050"
            ' Descending count order puts the busiest keys first, and rows print in this same
            ' order.
            strSQL = strSQL & " ORDER BY COUNT(D1050) DESC"

            ' RS_HOUSYU_SYUKEI and rs refer to the same recordset, so closing rs later also leaves
            ' RS_HOUSYU_SYUKEI closed.
            RS_HOUSYU_SYUKEI = MSTDB.Execute(strSQL)
            rs = RS_HOUSYU_SYUKEI

            ' With no rows the method reports through SYS_PRINT_ERROR and returns 1; Finally still
            ' closes the open recordset.
            If rs.EOF Then
                SYS_PRINT_ERROR = "該当データは存在しません"
                Return 1
            End If

            'データの格納
            cnt = 0
            ' cnt counts only kept rows, so HOUSYU_SYUKEI stays dense even when null keys are
            ' skipped.
            Do Until rs.EOF
                '医療機関名が空白のデータは除外する
                If IsDBNull(rs.Fields("G0010").Value) = False Then
                    ' The array grows by one slot per kept row, keeping values already stored.
                    ReDim Preserve HOUSYU_SYUKEI(cnt)

                    ' The raw key, indented by four spaces, is the fallback label; the print
                    ' routine trims it before drawing.
                    HOUSYU_SYUKEI(cnt).M0030 = "    " & rs.Fields("G0010").Value
                    ' One extra query per kept row looks up a registered name in M_IKKN where
                    ' D0010 equals the key.
                    strSQL = "SELECT * FROM M_IKKN WHERE D0010 = '" & Replace(rs.Fields("G0010").Value, "'", "''") & "'"
                    Dim rsIN As ADODB.Recordset
                    rsIN = MSTDB.Execute(strSQL)
                    '正式な名称が登録されていれば取得する
                    If rsIN.EOF = False Then
                        ' A matching master row with a null D0020 keeps the fallback label.
                        If IsDBNull(rsIN.Fields("D0020").Value) = False Then
                            HOUSYU_SYUKEI(cnt).M0030 = rsIN.Fields("D0020").Value
                        End If
                    End If
                    ' Closed inside the loop so only one lookup recordset is open at a time.
                    rsIN.Close()
                    rsIN = Nothing

                    ' Null aggregates are stored as zero so the total and percentage arithmetic
                    ' below never meets DBNull.
                    If IsDBNull(rs.Fields("G0030").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0050 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0050 = rs.Fields("G0030").Value
                    End If

                    ' M0060 is filled from the same G0030 row count as M0050.
                    If IsDBNull(rs.Fields("G0030").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0060 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0060 = rs.Fields("G0030").Value
                    End If

                    If IsDBNull(rs.Fields("G0080").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0070 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0070 = rs.Fields("G0080").Value
                    End If

                    If IsDBNull(rs.Fields("G0090").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0080 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0080 = rs.Fields("G0090").Value
                    End If

                    If IsDBNull(rs.Fields("G0100").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0090 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0090 = rs.Fields("G0100").Value
                    End If

                    If IsDBNull(rs.Fields("G0110").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0100 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0100 = rs.Fields("G0110").Value
                    End If

                    ' The assignments from here do not follow column order: M0120 takes G0140,
                    ' M0130 takes G0130, and M0140 and M0150 take G0121 and G0122.
                    If IsDBNull(rs.Fields("G0140").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0120 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0120 = rs.Fields("G0140").Value
                    End If

                    If IsDBNull(rs.Fields("G0130").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0130 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0130 = rs.Fields("G0130").Value
                    End If

                    If IsDBNull(rs.Fields("G0121").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0140 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0140 = rs.Fields("G0121").Value
                    End If

                    If IsDBNull(rs.Fields("G0122").Value) = True Then
                        HOUSYU_SYUKEI(cnt).M0150 = 0
                    Else
                        HOUSYU_SYUKEI(cnt).M0150 = rs.Fields("G0122").Value
                    End If

                    ' M0110 is the sum of the four values just read, e.g. 100 + 20 + 300 + 5 =
                    ' 425.
                    HOUSYU_SYUKEI(cnt).M0110 = HOUSYU_SYUKEI(cnt).M0070 _
                                       + HOUSYU_SYUKEI(cnt).M0080 _
                                       + HOUSYU_SYUKEI(cnt).M0090 _
                                       + HOUSYU_SYUKEI(cnt).M0100

                    ' M0130 must be read before M0120 is subtracted from it: G0130 = 1000 and
                    ' G0140 = 300 give M0130 = 700.
                    HOUSYU_SYUKEI(cnt).M0130 = HOUSYU_SYUKEI(cnt).M0130 - HOUSYU_SYUKEI(cnt).M0120
                    cnt = cnt + 1
                End If
                rs.MoveNext()
            Loop

            ' Adds one slot at index cnt for the total row; if every key was null, cnt is 0 and
            ' the array holds only that row.
            ReDim Preserve HOUSYU_SYUKEI(cnt)
            ' At this point the count excludes the total row.
            HOUSYU_SYUKEI_CNT = cnt

            '合計行を作成
            HOUSYU_SYUKEI(cnt).M0030 = "　 店舗合計"
            ' The total starts from whatever HOUSYU_TENKEI already holds, and the loop below adds
            ' every kept row on top of it.
            HOUSYU_SYUKEI(cnt).M0050 = HOUSYU_TENKEI.M0050
            HOUSYU_SYUKEI(cnt).M0060 = HOUSYU_TENKEI.M0060
            HOUSYU_SYUKEI(cnt).M0070 = HOUSYU_TENKEI.M0070
            HOUSYU_SYUKEI(cnt).M0080 = HOUSYU_TENKEI.M0080
            HOUSYU_SYUKEI(cnt).M0090 = HOUSYU_TENKEI.M0090
            HOUSYU_SYUKEI(cnt).M0100 = HOUSYU_TENKEI.M0100
            HOUSYU_SYUKEI(cnt).M0110 = HOUSYU_TENKEI.M0110
            HOUSYU_SYUKEI(cnt).M0120 = HOUSYU_TENKEI.M0120
            HOUSYU_SYUKEI(cnt).M0130 = HOUSYU_TENKEI.M0130
            HOUSYU_SYUKEI(cnt).M0140 = HOUSYU_TENKEI.M0140
            HOUSYU_SYUKEI(cnt).M0150 = HOUSYU_TENKEI.M0150
            ' Runs over indexes 0 to cnt-1 only, so the total row is never added to itself.
            For i As Integer = 0 To HOUSYU_SYUKEI_CNT - 1
                HOUSYU_SYUKEI(cnt).M0050 += HOUSYU_SYUKEI(i).M0050
                HOUSYU_SYUKEI(cnt).M0060 += HOUSYU_SYUKEI(i).M0060
                HOUSYU_SYUKEI(cnt).M0070 += HOUSYU_SYUKEI(i).M0070
                HOUSYU_SYUKEI(cnt).M0080 += HOUSYU_SYUKEI(i).M0080
                HOUSYU_SYUKEI(cnt).M0090 += HOUSYU_SYUKEI(i).M0090
                HOUSYU_SYUKEI(cnt).M0100 += HOUSYU_SYUKEI(i).M0100
                HOUSYU_SYUKEI(cnt).M0110 += HOUSYU_SYUKEI(i).M0110
                HOUSYU_SYUKEI(cnt).M0120 += HOUSYU_SYUKEI(i).M0120
                HOUSYU_SYUKEI(cnt).M0130 += HOUSYU_SYUKEI(i).M0130
                HOUSYU_SYUKEI(cnt).M0140 += HOUSYU_SYUKEI(i).M0140
                HOUSYU_SYUKEI(cnt).M0150 += HOUSYU_SYUKEI(i).M0150
            Next
            ' From here on the count includes the total row, which is always last.
            HOUSYU_SYUKEI_CNT = HOUSYU_SYUKEI_CNT + 1

            For i As Integer = 0 To HOUSYU_SYUKEI_CNT - 1
                ' Each row's share is its M0050 divided by the total row's M0050; 30 of 120 gives
                ' 25, and the total row itself gets 100.
                HOUSYU_SYUKEI(i).M0040 = HOUSYU_SYUKEI(i).M0050 / HOUSYU_SYUKEI(HOUSYU_SYUKEI_CNT - 1).M0050 * 100
            Next

            ' After this close and the Nothing assignment, the Finally check finds nothing to
            ' close on the success path.
            rs.Close()
            rs = Nothing

            ' The print loop reads HOUSYU_SYUKEI_CNT, and this copy carries the same count
            ' including the total row.
            PRT_PRTDATA_CNT = HOUSYU_SYUKEI_CNT
            Return 0

        Catch ex As Exception
            ' Any failure, including a failed lookup query, is reported under this method's name
            ' and returns 1.
            ERROR_MESSAGE("", "医療機関別実績_集計", ex.Message)
            Return 1
        Finally
            ' rs may still be Nothing if Execute threw, so it is tested before State is read.
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                rs.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Draws one page of HOUSYU_SYUKEI. m_Page is 1-based and picks which slice of rows is printed.
    ''' </summary>
    Public Sub 調剤報酬レポート_印刷(e As System.Drawing.Printing.PrintPageEventArgs)

        Dim i As Integer
        Dim i_idx As Integer
        Dim w_Top As Integer
        Dim w_Left As Integer
        Dim w_Col As Integer
        ' Rows per page; page n shows array indexes 35*(n-1) to 35*(n-1)+34.
        Dim w_Space As Integer = 35
        ' Right edge for rules and right-aligned header text.
        Dim w_Max_Wide As Integer = 1120

        Try
            Dim oFormat = New StringFormat()
            ' Far alignment makes each x coordinate the right edge of the text, which is why
            ' columns add their width before drawing.
            oFormat.Alignment = StringAlignment.Far

            w_Top = SYS_PRINT_TOP
            w_Left = 50

            ' Page count for the header: 71 rows gives 71/35 ≈ 2.03, rounded up to 3.
            m_Pmax = Math.Ceiling(HOUSYU_SYUKEI_CNT / w_Space)

            '項目行
            '----------------------------------------------------------------------------
            i_idx = 1
            ' An empty column 1 name suppresses both the percent header and the percent cell on
            ' every row.
            If SYS_PRINT_MODE = "日別調剤報酬" Then
                PRT_RETSU(i_idx).RNAME = ""
            Else
                PRT_RETSU(i_idx).RNAME = "構成比率"
            End If
            PRT_RETSU(i_idx).RHABA = 50
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "受付回数"
            PRT_RETSU(i_idx).RHABA = 50
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "レセ件数"
            PRT_RETSU(i_idx).RHABA = 50
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　調剤技術料"
            PRT_RETSU(i_idx).RHABA = 80
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　薬学管理料"
            PRT_RETSU(i_idx).RHABA = 80
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　薬　剤　料"
            PRT_RETSU(i_idx).RHABA = 80
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "特保医療材料"
            PRT_RETSU(i_idx).RHABA = 80
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　 合計点数"
            PRT_RETSU(i_idx).RHABA = 80
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　 患者負担金"
            PRT_RETSU(i_idx).RHABA = 90
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　　請 求 額"
            PRT_RETSU(i_idx).RHABA = 90
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　 容 器 代"
            PRT_RETSU(i_idx).RHABA = 70
            i_idx = i_idx + 1
            PRT_RETSU(i_idx).RNAME = "　 そ の 他"
            PRT_RETSU(i_idx).RHABA = 70
            i_idx = i_idx + 1
            '----------------------------------------------------------------------------

            PRT_RETSU_CNT = i_idx

            ' The title, conditions text and timestamp share one baseline; the timestamp is
            ' right-aligned to the page edge.
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, w_Left, w_Top)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, w_Top + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, w_Max_Wide, w_Top, oFormat)

            w_Top = w_Top + 22

            Dim strJYOKEN As String
            strJYOKEN = "店舗 ： "
            ' The first store value is prefixed only when it is not "00000".
            If M_SYSF_TB(1).PARA1 <> "00000" Then
                strJYOKEN = strJYOKEN & M_SYSF_TB(1).PARA1 & " "
            End If
            strJYOKEN = strJYOKEN & M_SYSF_TB(2).PARA1
            strJYOKEN = strJYOKEN & Space(20)
            ' The period text comes from the two month combo boxes, not from the strings passed to
            ' the aggregation.
            If cmbYYMM1.Text = cmbYYMM2.Text Then
                strJYOKEN = strJYOKEN & "集計期間 ： " & cmbYYMM1.Text
            Else
                strJYOKEN = strJYOKEN & "集計期間 ： " & cmbYYMM1.Text & " ～ " & cmbYYMM2.Text
            End If
            e.Graphics.DrawString(strJYOKEN, F(9, "", ""), Brushes.Black, w_Left, w_Top)
            ' Reads the page count computed just above for this page.
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, w_Max_Wide, w_Top, oFormat)
            w_Top = w_Top + 18

            '罫線（太線）
            e.Graphics.DrawLine(P1B, w_Left, w_Top, w_Max_Wide, w_Top)

            w_Top = w_Top + 3
            ' Column x positions begin 10 units inside the left margin.
            w_Col = w_Left + 10
            e.Graphics.DrawString(PRT_RETSU(0).RNAME, F(8, "", ""), Brushes.Black, w_Col, w_Top - 1)

            ' Column 0 is left-aligned, so its width is added after drawing; the first
            ' right-aligned header then ends at 60 + 180 + 50 = 290.
            w_Col = w_Col + PRT_RETSU(0).RHABA
            For i_idx = 1 To PRT_RETSU_CNT - 1
                ' Skipping an empty header also skips its width, matching the row loop so the
                ' remaining columns stay aligned.
                If PRT_RETSU(i_idx).RNAME <> "" Then
                    w_Col = w_Col + PRT_RETSU(i_idx).RHABA
                    e.Graphics.DrawString(PRT_RETSU(i_idx).RNAME, F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                End If
            Next

            w_Top = w_Top + 12
            '罫線（太線）
            e.Graphics.DrawLine(P1B, w_Left, w_Top, w_Max_Wide, w_Top)

            w_Top = w_Top + 2

            ' Runs up to 35 slots and stops early on the last, partial page.
            For i = 0 To w_Space - 1
                i_idx = w_Space * (m_Page - 1) + i
                ' Indexes past the last row, including the total row, end the page.
                If i_idx > HOUSYU_SYUKEI_CNT - 1 Then
                    Exit For
                End If
                w_Top = w_Top + 4
                w_Col = w_Left + 10
                ' This report name gets a smaller font with up to 18 characters; other modes use
                ' 16 characters at size 8.
                If SYS_PRINT_MODE = "医療機関別実績" Then
                    e.Graphics.DrawString(Strings.Left(HOUSYU_SYUKEI(i_idx).M0030.Trim(), 18), F(7, "", ""), Brushes.Black, w_Col, w_Top - 1)
                Else
                    e.Graphics.DrawString(Strings.Left(HOUSYU_SYUKEI(i_idx).M0030.Trim(), 16), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1)
                End If
                w_Col = w_Col + PRT_RETSU(0).RHABA
                ' Tested with the same condition as the header loop, so cells and headings advance
                ' identically.
                If PRT_RETSU(1).RNAME <> "" Then
                    w_Col = w_Col + PRT_RETSU(1).RHABA
                    e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0040.ToString("0.0") & "%", F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                End If
                ' Columns 2 to 12 are right-aligned integers with thousands separators, each
                ' placed at the running sum of widths.
                w_Col = w_Col + PRT_RETSU(2).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0050.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(3).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0060.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(4).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0070.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(5).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0080.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(6).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0090.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(7).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0100.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(8).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0110.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(9).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0120.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(10).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0130.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(11).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0140.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                w_Col = w_Col + PRT_RETSU(12).RHABA : e.Graphics.DrawString(HOUSYU_SYUKEI(i_idx).M0150.ToString("#,0"), F(8, "", ""), Brushes.Black, w_Col, w_Top - 1, oFormat)
                ' Each row takes 4 + 14 = 18 units, so a full page of 35 rows spans 630 units
                ' below the header.
                w_Top = w_Top + 14
                ' Thin gray rules separate rows, and a thick rule follows the 35th slot of a full
                ' page.
                If i < w_Space - 1 Then
                    '罫線（細線）
                    e.Graphics.DrawLine(P1G, w_Left, w_Top, w_Max_Wide, w_Top)
                Else
                    '罫線（太線）
                    e.Graphics.DrawLine(P1B, w_Left, w_Top, w_Max_Wide, w_Top)
                End If
            Next

            '罫線（太線）
            e.Graphics.DrawLine(P1B, w_Left, w_Top, w_Max_Wide, w_Top)

        Catch ex As Exception
            ERROR_MESSAGE("", "調剤報酬レポート", ex.Message)
        End Try

    End Sub

End Class
