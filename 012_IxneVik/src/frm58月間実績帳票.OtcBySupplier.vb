' Builds and prints a per-supplier summary of sales and purchases for each item over a date range.
' The aggregation function sets up seven printed columns and runs the query built by the SQL
' function. It then fills the shared PRT_PRTDATA and PRT_PRTLINE arrays and the paging state
' (PRT_PRTDATA_CNT, PRT_PRTDATA_START, m_Page, OLD_SHISETSU). The print routine runs once per
' PrintPage event, reads rows from PRT_PRTDATA_START + 1 onward, and starts a new page whenever
' the supplier code changes. Aggregation must run before printing, because it resets the start
' index to -1 and the page number to 1.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    'プログラムＮａｍｅ：ＯＴＣ仕入先別集計表
    '処理機能：ＯＴＣ仕入先別集計表
    '返  送：int 0=成功
    '************************************************************************************************
    Function ＯＴＣ仕入先別集計表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer
        ' rtn stays 0 unless the data fetch fails, in which case the Catch sets it to -1.
        Dim rtn As Integer
        ' RET is the next free column slot; after the seven definitions it equals 7 and becomes
        ' PRT_RETSU_CNT.
        Dim RET As Integer
        '------------------------------------------------------------------------------------
        '   初期値セット
        '------------------------------------------------------------------------------------
        PRT_GYOU_FONT = F(8, "", "")
        rtn = 0
        '------------------------------------------------------------------------------------
        '   ヘッド
        '------------------------------------------------------------------------------------
        RET = 0
        ' RHABA is the width the print routine adds to its X position, RALGN chooses left or right
        ' alignment there, and RTEST is the sample text used by test printing.
        PRT_RETSU(RET).RNAME = "商品名" : PRT_RETSU(RET).RHABA = 270 : PRT_RETSU(RET).RALGN = "L" : PRT_RETSU(RET).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"
        RET += 1
        PRT_RETSU(RET).RNAME = "商品コード" : PRT_RETSU(RET).RHABA = 120 : PRT_RETSU(RET).RALGN = "L" : PRT_RETSU(RET).RTEST = "9999999999999999"
        RET += 1
        PRT_RETSU(RET).RNAME = "売価" : PRT_RETSU(RET).RHABA = 50 : PRT_RETSU(RET).RALGN = "R" : PRT_RETSU(RET).RTEST = "999,999"
        RET += 1
        PRT_RETSU(RET).RNAME = "売上数" : PRT_RETSU(RET).RHABA = 55 : PRT_RETSU(RET).RALGN = "R" : PRT_RETSU(RET).RTEST = "999,999"
        RET += 1
        PRT_RETSU(RET).RNAME = "売上額" : PRT_RETSU(RET).RHABA = 65 : PRT_RETSU(RET).RALGN = "R" : PRT_RETSU(RET).RTEST = "999,999"
        RET += 1
        PRT_RETSU(RET).RNAME = "仕入数" : PRT_RETSU(RET).RHABA = 55 : PRT_RETSU(RET).RALGN = "R" : PRT_RETSU(RET).RTEST = "999,999"
        RET += 1
        PRT_RETSU(RET).RNAME = "仕入額" : PRT_RETSU(RET).RHABA = 65 : PRT_RETSU(RET).RALGN = "R" : PRT_RETSU(RET).RTEST = "999,999"
        RET += 1
        ' Only columns 0 to 6 are printed; data column 7 and the supplier code in column 8 lie
        ' past this count and are never drawn.
        PRT_RETSU_CNT = RET
        '------------------------------------------------------------------------------------
        '   データ検索
        '------------------------------------------------------------------------------------
        If chkTEST.Checked = True Then
            '-----------------------------------------------------------------------
            'テスト印字
            '-----------------------------------------------------------------------
            PRT_PRTDATA_CNT = 50
            ' Test mode fills 50 rows with each column's RTEST sample so the layout can be checked
            ' without querying the database; it writes into PRT_PRTDATA at its current size,
            ' without the ReDim done in the real branch.
            For i As Integer = 0 To PRT_PRTDATA_CNT - 1
                For j As Integer = 0 To (PRT_RETSU_CNT - 1)
                    PRT_PRTDATA(i, j) = PRT_RETSU(j).RTEST
                Next
            Next
            For j As Integer = 0 To (PRT_RETSU_CNT - 1)
                Select Case j
                    Case 7 : PRT_PRTDATA(PRT_PRTDATA_CNT, j) = "未収金合計"
                    Case 9 : PRT_PRTDATA(PRT_PRTDATA_CNT, j) = "9,999,999"
                End Select
            Next
            PRT_PRTDATA_CNT += 1
        Else
            '-----------------------------------------------------------------------
            '本印字
            '-----------------------------------------------------------------------
            Try
                ' Combo entry 0 means every supplier, and the other entries map to M_SIRE_TB
                ' shifted by one, so index 3 reads M_SIRE_TB(2).D0010; SIRCD 0 makes the SQL
                ' function add no supplier filter.
                If (cmbSHISETSU.SelectedIndex = 0) Then
                    SIRCD = 0
                Else
                    SIRCD = M_SIRE_TB(cmbSHISETSU.SelectedIndex - 1).D0010
                End If
                Dim sSQL As String = ＯＴＣ仕入先別集計表_集計_SQL(SIRCD, iSDay, iEDay)
                RS_DM_RZPT = MSTDB.Execute(sSQL)
                '-----------------------------------------------------------------------
                '   データレコード数確定
                '-----------------------------------------------------------------------
                ReDim PRT_PRTDATA(8000, 10)
                ReDim PRT_PRTLINE(8000)
                With RS_DM_RZPT
                    Dim I As Integer = 0
                    Do Until .EOF
                        If (IsDBNull(.Fields("M0100").Value) = False) AndAlso (Mid(.Fields("M0100").Value, 4, 1) <> "1") Then
                            PRT_PRTLINE(I) = ""
                            Dim D As Integer = 0
                            Dim D1 As Integer = 0
                            Dim D2 As Integer = 0
                            Dim D3 As Integer = 0
                            Dim D4 As Integer = 0
                            ' Column 8 holds the supplier code (M_ITEM.D0150); the print routine
                            ' compares it from row to row to start a new page for each supplier.
                            If (IsDBNull(.Fields("M0040").Value) = True) Then
                                PRT_PRTDATA(I, 8) = ""
                            Else
                                PRT_PRTDATA(I, 8) = .Fields("M0040").Value
                            End If
                            If (IsDBNull(.Fields("M0020").Value) = True) Then
                                PRT_PRTDATA(I, 0) = ""
                            Else
                                ' The item name is cut by MidB to a length of 44 so that it fits
                                ' the 270-wide name column.
                                PRT_PRTDATA(I, 0) = MidB(.Fields("M0020").Value, 1, 44)
                            End If
                            If (IsDBNull(.Fields("M0010").Value) = True) Then
                                PRT_PRTDATA(I, 1) = ""
                            Else
                                PRT_PRTDATA(I, 1) = .Fields("M0010").Value
                            End If
                            If (IsDBNull(.Fields("M0030").Value) = True) Then
                                D = 0
                            Else
                                D = .Fields("M0030").Value
                            End If
                            If (IsDBNull(.Fields("M0080").Value) = True) Then
                                D1 = 0
                            Else
                                D1 = .Fields("M0080").Value
                            End If
                            ' The sales amount is recomputed as selling price times quantity sold
                            ' rather than taken from the summed M0090, so price 1,200 and 5 sold
                            ' give 6,000. Both operands are Integer, so a product beyond Integer
                            ' range raises OverflowException and the whole fetch fails through the
                            ' Catch.
                            D2 = (D * D1)
                            If (IsDBNull(.Fields("M0110").Value) = True) Then
                                D3 = 0
                            Else
                                D3 = .Fields("M0110").Value
                            End If
                            If (IsDBNull(.Fields("M0120").Value) = True) Then
                                D4 = 0
                            Else
                                D4 = .Fields("M0120").Value
                            End If
                            ' Purchases net out the second purchase type: M0110/M0120 come from
                            ' D_SIRE.D0030 = 10 and M0130/M0140 from D0030 = 20, so 12 bought and
                            ' 2 of the other type print as 10; a null on either side leaves the
                            ' other value unchanged.
                            If (IsDBNull(.Fields("M0130").Value) = False) Then
                                D3 = D3 - .Fields("M0130").Value
                            End If
                            If (IsDBNull(.Fields("M0140").Value) = False) Then
                                D4 = D4 - .Fields("M0140").Value
                            End If
                            ' "#,0" inserts group separators and prints zero as "0", so 6000
                            ' becomes "6,000".
                            PRT_PRTDATA(I, 2) = D.ToString("#,0")
                            PRT_PRTDATA(I, 3) = D1.ToString("#,0")
                            PRT_PRTDATA(I, 4) = D2.ToString("#,0")
                            PRT_PRTDATA(I, 5) = D3.ToString("#,0")
                            PRT_PRTDATA(I, 6) = D4.ToString("#,0")
                            ' Column 7 always gets "0" in the real branch and is never printed.
                            PRT_PRTDATA(I, 7) = "0"
                            I += 1
                        End If
                        ' MoveNext also runs for skipped records, so the loop always advances
                        ' toward EOF.
                        .MoveNext()
                    Loop
                    PRT_PRTDATA_CNT = I
                    .Close()
                End With
            Catch ex As Exception
                ' A failure is reported, and the function returns -1 with no rows.
                rtn = -1
                PRT_PRTDATA_CNT = 0
                ' The recordset is closed only if it exists and is still open (State non-zero), so
                ' an error raised inside Execute does not cause a second failure here.
                If (RS_DM_RZPT IsNot Nothing) AndAlso (RS_DM_RZPT.State <> 0) Then RS_DM_RZPT.Close()
                Call ERROR_MESSAGE("", "ＯＴＣ仕入先別集計表_集計", ex.Message)
            End Try
        End If
        m_Page = 1
        ' m_Pmax counts pages from the row count alone, so 45 rows at 40 per page give 2.
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)
        ' A start of -1 makes the first page begin at row 0, because printing reads from START +
        ' 1.
        PRT_PRTDATA_START = -1
        ' OLD_SHISETSU is seeded with the first row's supplier so that the first printed row is
        ' not treated as a supplier change.
        OLD_SHISETSU = PRT_PRTDATA(0, 8)
        Return (rtn)
    End Function
    ''' <summary>
    ''' Builds one SQL string that lists every M_ITEM row with its sales totals and two kinds of
    ''' purchase totals for the period, optionally limited to one supplier.
    ''' </summary>
    Function ＯＴＣ仕入先別集計表_集計_SQL(ByRef SIRCD As Integer, ByRef iSDay As String, ByRef iEDay As String) As String
        Dim sWHERE As String
        Dim sSIR As String
        Dim sSQL As String
        ' Single quotes are doubled because both dates are pasted into the SQL text as quoted
        ' literals.
        Dim sSDay As String = Replace(iSDay, "'", "''")
        Dim sEDay As String = Replace(iEDay, "'", "''")
        ' The dates are expected as 8 characters in yyyyMMdd form; sWHERE and sSIR hold them as
        ' yyyy/MM/dd for comparison with D_SIRE.D0020, while D_UMEI.D0010 is compared with the
        ' unslashed form.
        sWHERE = Mid(sSDay, 1, 4) & "/" & Mid(sSDay, 5, 2) & "/" & Mid(sSDay, 7, 2)
        sSIR = Mid(sEDay, 1, 4) & "/" & Mid(sEDay, 5, 2) & "/" & Mid(sEDay, 7, 2)
        Dim sUMEI As String
        sUMEI = ""
        ' The sales subquery sums D0080 and D0240 per D_UMEI.D0060 over detail rows matched to
        ' headers on three keys, keeping headers with D_URIF.D0080 = '0' and D0090 = 0; HAVING
        ' drops rows with an empty D0060.
        sUMEI = sUMEI & "SELECT D_UMEI.D0060 AS T0060, SUM(D_UMEI.D0080) As T0080, SUM(D_UMEI.D0240) As T0270"
        sUMEI = sUMEI & "  FROM D_UMEI INNER JOIN D_URIF ON (D_UMEI.D0030 = D_URIF.D0030) AND (D_UMEI.D0020 = D_URIF.D0020) AND (D_UMEI.D0010 = D_URIF.D0010)"
        sUMEI = sUMEI & " WHERE D_UMEI.D0010 >= '" & sSDay & "'"
        sUMEI = sUMEI & "   AND D_UMEI.D0010 <= '" & sEDay & "'"
        sUMEI = sUMEI & "   AND D_URIF.D0080 = '0'"
        sUMEI = sUMEI & "   AND D_URIF.D0090 =  0"
        sUMEI = sUMEI & " GROUP BY D_UMEI.D0060"
        sUMEI = sUMEI & " HAVING D_UMEI.D0060 <> ''"

        Dim sSMEI1 As String
        sSMEI1 = ""
        ' The two purchase subqueries differ only in D_SIRE.D0030 (10 here, 20 in the next), and
        ' each sums D0050 and D0050*D0060 per D_SMEI.D0030.
        sSMEI1 = sSMEI1 & "SELECT D_SMEI.D0030, SUM(D_SMEI.D0050) As TENSU, SUM(D_SMEI.D0050*D_SMEI.D0060) AS KINGA"
        sSMEI1 = sSMEI1 & "  FROM D_SIRE INNER JOIN D_SMEI ON D_SIRE.D0010 = D_SMEI.D0010"
        sSMEI1 = sSMEI1 & " WHERE D_SIRE.D0020 >= '" & sWHERE & "'"
        sSMEI1 = sSMEI1 & "   AND D_SIRE.D0020 <= '" & sSIR & "'"
        sSMEI1 = sSMEI1 & "   AND D_SIRE.D0030 = 10"
        sSMEI1 = sSMEI1 & " GROUP BY D_SMEI.D0030"

        Dim sSMEI2 As String
        sSMEI2 = ""
        sSMEI2 = sSMEI2 & "SELECT D_SMEI.D0030, SUM(D_SMEI.D0050) As TENSU, SUM(D_SMEI.D0050*D_SMEI.D0060) AS KINGA"
        sSMEI2 = sSMEI2 & "  FROM D_SIRE INNER JOIN D_SMEI ON D_SIRE.D0010 = D_SMEI.D0010"
        sSMEI2 = sSMEI2 & " WHERE D_SIRE.D0020 >= '" & sWHERE & "'"
        sSMEI2 = sSMEI2 & "   AND D_SIRE.D0020 <= '" & sSIR & "'"
        sSMEI2 = sSMEI2 & "   AND D_SIRE.D0030 = 20"
        sSMEI2 = sSMEI2 & " GROUP BY D_SMEI.D0030"
        sSQL = ""
        sSQL = sSQL & "SELECT"
        sSQL = sSQL & "  M_ITEM.D0010 AS M0010"
        sSQL = sSQL & ", M_ITEM.D0020 AS M0020"
        sSQL = sSQL & ", M_ITEM.D0050 AS M0030"
        sSQL = sSQL & ", M_ITEM.D0150 AS M0040"
        sSQL = sSQL & ", M_ITEM.D0090 AS M0100"
        sSQL = sSQL & ", C_UMEI.T0080 AS M0080"
        sSQL = sSQL & ", C_UMEI.T0270 AS M0090"
        sSQL = sSQL & ", C_SMEI1.TENSU AS M0110"
        sSQL = sSQL & ", C_SMEI1.KINGA AS M0120"
        sSQL = sSQL & ", C_SMEI2.TENSU AS M0130"
        sSQL = sSQL & ", C_SMEI2.KINGA AS M0140"
        ' LEFT JOINs keep every M_ITEM row even when it has no sales or purchases; those columns
        ' come back null and the fetch loop turns them into 0.
        sSQL = sSQL & "  FROM (((M_ITEM LEFT JOIN (" & sUMEI & ") C_UMEI  On M_ITEM.D0010 = C_UMEI.T0060)"
        sSQL = sSQL & "                 LEFT JOIN (" & sSMEI1 & ") C_SMEI1 On M_ITEM.D0010 = C_SMEI1.D0030)"
        sSQL = sSQL & "                 LEFT JOIN (" & sSMEI2 & ") C_SMEI2 On M_ITEM.D0010 = C_SMEI2.D0030)"
        ' The supplier code is compared with D0150 as a quoted string; an SIRCD of 0 or less lists
        ' all items.
        If (SIRCD > 0) Then
            sSQL = sSQL & " WHERE M_ITEM.D0150 = '" & SIRCD & "'"
        End If
        ' Sorting by supplier first keeps each supplier's items together, which the page break in
        ' the print routine depends on.
        sSQL = sSQL & " ORDER BY M_ITEM.D0150, M_ITEM.D0040"
        ＯＴＣ仕入先別集計表_集計_SQL = sSQL
    End Function
    ''' <summary>
    ''' Draws one page per PrintPage call, continuing from PRT_PRTDATA_START, and sets HasMorePages
    ''' so the printing framework calls it again for the remaining rows.
    ''' </summary>
    Sub ＯＴＣ仕入先別集計表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try

            Dim RPOSr As Integer
            Dim AGPOS As Integer

            'オブジェクト設定
            Dim sf As New StringFormat()
            ' Far alignment makes the X passed to DrawString the right edge of the text; it is
            ' used for the timestamp, the page number and the right-aligned columns.
            sf.Alignment = StringAlignment.Far


            '//先頭行の設定
            Dim [sTOP] As Integer = SYS_PRINT_TOP
            '//印刷開始左横位置の設定
            Dim pLeft As Integer = 50
            Dim pRight As Integer = 785
            Dim pBOTM As Integer = 1100
            Dim pPOSI As Integer
            '現在ページを印刷
            '//印刷開始行
            pPOSI = [sTOP]
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, pLeft, pPOSI)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, pPOSI + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, pRight, pPOSI, sf)

            pPOSI = pPOSI + 22
            '検索条件等
            Dim wTitle As String = SYS_PRINT_JYOKEN2
            Dim WTITLE2 As String = ""
            ' The heading shows the supplier of the first row this page prints.
            If (PRT_PRTDATA_START + 1 < PRT_PRTDATA_CNT) Then OLD_SHISETSU = PRT_PRTDATA(PRT_PRTDATA_START + 1, 8)
            ' An empty supplier code prints a "no supplier set" heading; a code that M_SIRE_GET
            ' finds prints its name from M_SIRE.D0020, and any other code gets a "code not
            ' registered" note.
            If (OLD_SHISETSU = "") Then
                WTITLE2 = "仕入先：※仕入先設定無し"
            ElseIf (M_SIRE_GET(OLD_SHISETSU) = True) Then
                WTITLE2 = "仕入先：" & OLD_SHISETSU & " " & M_SIRE.D0020
            Else
                WTITLE2 = "仕入先：" & OLD_SHISETSU & "  仕入先コード未登録"
            End If
            e.Graphics.DrawString(wTitle, F(9, "", ""), Brushes.Black, pLeft, pPOSI)
            pPOSI = pPOSI + 18
            e.Graphics.DrawString(WTITLE2, F(9, "", ""), Brushes.Black, pLeft, pPOSI)
            e.Graphics.DrawString("PAGE " & m_Page, F(7, "", ""), Brushes.Black, pRight, pPOSI, sf)
            '罫線 
            RPOSr = 0
            pPOSI = pPOSI + 18
            e.Graphics.DrawLine(P1B, pLeft, pPOSI, pRight, pPOSI)
            pPOSI = pPOSI + 3
            Dim wFont As Font = PRT_GYOU_FONT
            ' The header walks X from 60: the two left columns draw at 60 and 330, then each right
            ' column adds its width, draws right-aligned at that point and adds a gap of 5. So 売価
            ' ends at 500 and 仕入額 at 760, inside pRight 785.
            AGPOS = pLeft + 10
            For AG As Integer = 0 To PRT_RETSU_CNT - 1
                If (PRT_RETSU(AG).RNAME <> "") Then
                    If (PRT_RETSU(AG).RALGN = "R") Then
                        AGPOS = AGPOS + PRT_RETSU(AG).RHABA
                        e.Graphics.DrawString(PRT_RETSU(AG).RNAME, wFont, Brushes.Black, AGPOS, pPOSI - 1, sf)
                        AGPOS = AGPOS + 5
                    End If
                    If (PRT_RETSU(AG).RALGN = "L") Then
                        e.Graphics.DrawString(PRT_RETSU(AG).RNAME, wFont, Brushes.Black, AGPOS, pPOSI - 1)
                        AGPOS = AGPOS + PRT_RETSU(AG).RHABA
                    End If
                End If
            Next
            pPOSI = pPOSI + 12
            e.Graphics.DrawLine(P1B, pLeft, pPOSI, pRight, pPOSI)
            pPOSI = pPOSI + 4

            For r As Integer = 0 To PRT_PRTDATA_GYOSU - 1
                RPOSr = PRT_PRTDATA_START + 1
                ' Stops once every row has been printed.
                If (RPOSr = PRT_PRTDATA_CNT) Then Exit For
                ' A supplier change ends the page unless it falls on the page's first row, so each
                ' page holds one supplier; at r = 0 the heading has already set OLD_SHISETSU to
                ' this row's code.
                If (PRT_PRTDATA(RPOSr, 8) = OLD_SHISETSU) Then
                Else
                    OLD_SHISETSU = PRT_PRTDATA(RPOSr, 8)
                    If (r > 0) Then Exit For
                End If
                pPOSI = pPOSI + 4
                AGPOS = pLeft + 10
                For AG As Integer = 0 To PRT_RETSU_CNT - 1
                    If (PRT_RETSU(AG).RNAME <> "") Then
                        If (PRT_RETSU(AG).RALGN = "R") Then
                            AGPOS = AGPOS + PRT_RETSU(AG).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(RPOSr, AG), wFont, Brushes.Black, AGPOS, pPOSI, sf)
                            AGPOS = AGPOS + 5
                        End If
                        If (PRT_RETSU(AG).RALGN = "L") Then
                            e.Graphics.DrawString(PRT_PRTDATA(RPOSr, AG), wFont, Brushes.Black, AGPOS, pPOSI)
                            AGPOS = AGPOS + PRT_RETSU(AG).RHABA
                        End If
                    End If
                Next
                ' A row marked "S" in PRT_PRTLINE gets a rule across its top; the fetch marks
                ' every row "".
                If (PRT_PRTLINE(RPOSr) = "S") Then
                    e.Graphics.DrawLine(P1B, pLeft, pPOSI, pRight, pPOSI)
                End If
                pPOSI = pPOSI + 14
                ' The start index advances to the last drawn row so that the next call resumes
                ' after it.
                PRT_PRTDATA_START = RPOSr
            Next
            ' The bottom rule sits at the fixed pBOTM, however many rows were printed.
            e.Graphics.DrawLine(P1B, pLeft, pBOTM, pRight, pBOTM)
            ' Pages go on while rows are left, however many the line count alone would give.
            If (PRT_PRTDATA_START + 1 < PRT_PRTDATA_CNT) Then
                m_Page = m_Page + 1
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

        Catch ex As Exception
            '//エラーログ出力
            Call ERROR_MESSAGE("", "ＯＴＣ仕入先別集計表 印刷", ex.Message)
        End Try
    End Sub
End Class
