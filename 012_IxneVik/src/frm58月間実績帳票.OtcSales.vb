' Aggregates OTC item sales month by month from D_UMEI and prints them, with a separate one-page
' printer for a row-label report and three labels that pick a multiplier. ＯＴＣ月別売上_集計 must run
' before ＯＴＣ月別売上_印刷: it sets the column layout in PRT_RETSU and PRT_RETSU_CNT, fills PRT_PRTDATA
' as (row, column), marks rules in PRT_PRTLINE, and sets PRT_PRTDATA_CNT, PRT_GYOU_FONT and the
' condition text SYS_PRINT_JYOKEN2. The print routine is called once per page and uses m_Page and
' PRT_PRTDATA_GYOSU to choose which stored rows to draw. 月次実績集計_印刷 reads the same PRT_RETSU
' columns but takes row labels from KOMOKU and indexes PRT_PRTDATA as (column, row).
Option Strict Off
Option Explicit On

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

#Region " 印刷処理 "
    ''' <summary>
    ''' Draws the whole report on one page: title, conditions, page counter, column titles, then one
    ''' line per KOMOKU entry; column 0 shows the KOMOKU text and each later column iCol reads
    ''' PRT_PRTDATA(iCol - 1, row).
    ''' </summary>
    Public Sub 月次実績集計_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim sf As StringFormat
        Dim LEF1 As Integer
        Dim LEF2 As Integer
        Dim LNEF As Integer
        Dim pPosX As Integer
        Dim pPosY As Integer
        Dim iPage As Integer

        Try
            sf = New StringFormat()
            ' With Far alignment, the x passed to DrawString is the right edge of the text, which
            ' is how the "R" columns and the timestamp are right-aligned.
            sf.Alignment = StringAlignment.Far      '文字列を右端に揃えて描画

            'Offset位置設定
            Dim TOPY As Integer = SYS_PRINT_TOP    'Print Y
            ' LEF1 to LEF2 is the horizontal span of every rule; LNEF is the y of the closing rule
            ' at the foot of the page.
            LEF1 = 50               'Print X
            LEF2 = 780              'Print X
            LNEF = 1100

            pPosY = TOPY

            'TEITLE
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, LEF1, pPosY)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, pPosY + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, LEF2, pPosY, sf)    '現在の日時

            'CONDITION
            pPosY = pPosY + 22
            pPosX = LEF1
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9, "", ""), Brushes.Black, pPosX, pPosY)
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, LEF2, pPosY, sf)

            pPosY = pPosY + 18
            e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
            pPosY = pPosY + 3

            'ROW TITLE
            pPosX = LEF1 + 10
            Dim iCol As Integer
            ' "R" columns advance x by their width first and draw right-aligned there, then add a
            ' 5-point gap; "L" columns draw at x and then advance by their width. Columns with an
            ' empty name take no space.
            For iCol = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(iCol).RNAME <> "" Then
                    If PRT_RETSU(iCol).RALGN = "R" Then
                        pPosX = pPosX + PRT_RETSU(iCol).RHABA
                        e.Graphics.DrawString(PRT_RETSU(iCol).RNAME, F(8, "", ""), Brushes.Black, pPosX, pPosY - 1, sf)     '科目名
                        pPosX = pPosX + 5
                    End If

                    If PRT_RETSU(iCol).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(iCol).RNAME, F(8, "", ""), Brushes.Black, pPosX, pPosY - 1)     '科目名
                        pPosX = pPosX + PRT_RETSU(iCol).RHABA
                    End If
                End If
            Next
            pPosY = pPosY + 12

            e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
            pPosY = pPosY + 4

            Dim iGYO As Integer
            For iGYO = 0 To KOMOKU_CNT - 1

                '上罫線
                If Mid(KOMOKU(iGYO), 1, 1) <> "　" Then
                    e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
                ElseIf Mid(KOMOKU(iGYO), 1, 1) = "　" And Mid(KOMOKU(iGYO), 2, 1) <> "　" Then
                    e.Graphics.DrawLine(P1B, LEF1 + 20, pPosY, LEF2, pPosY)
                End If

                pPosY = pPosY + 4

                pPosX = LEF1 + 10
                e.Graphics.DrawString(KOMOKU(iGYO), F(8, "", ""), Brushes.Black, pPosX, pPosY)     '科目名
                ' Column 0 is taken by the KOMOKU label, so the data loop starts at 1 and shifts
                ' the index down by one when reading PRT_PRTDATA.
                pPosX = pPosX + PRT_RETSU(0).RHABA

                For iCol = 1 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(iCol).RNAME <> "" Then
                        If PRT_RETSU(iCol).RALGN = "R" Then
                            pPosX = pPosX + PRT_RETSU(iCol).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(iCol - 1, iGYO), F(8, "", ""), Brushes.Black, pPosX, pPosY - 1, sf)     'データ
                            pPosX = pPosX + 5
                        End If

                        If PRT_RETSU(iCol).RALGN = "L" Then
                            e.Graphics.DrawString(PRT_PRTDATA(iCol - 1, iGYO), F(8, "", ""), Brushes.Black, pPosX, pPosY - 1)     'データ
                            pPosX = pPosX + PRT_RETSU(iCol).RHABA
                        End If
                    End If
                Next

                ' Each row takes 18 points in total: 4 before the text and 14 after it.
                pPosY = pPosY + 14
            Next

            e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)

            ' iPage is never assigned, so this computes 1; after the next two assignments m_Page
            ' ends at 1, so the next print starts its page counter from 1.
            m_Page = iPage + 1
            e.Graphics.DrawLine(P1B, LEF1, LNEF, LEF2, LNEF)
            ' Every row is drawn on this single page; rows that pass LNEF are not carried to
            ' another page.
            e.HasMorePages = False
            m_Page = 0
            m_Page = 1

        Catch ex As Exception
            ' Any drawing failure is reported through ERROR_MESSAGE and the page is left as drawn
            ' so far.
            ERROR_MESSAGE("", "売上仕入月報_印刷", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The three labels behave as one exclusive choice: the clicked label turns LightPink, the
    ''' other two turn SteelBlue, and dblBAIRITSU becomes 1, 1.5 or 2.
    ''' </summary>
    Private Sub lblBAI1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBAI1.Click
        lblBAI1.BackColor = System.Drawing.Color.LightPink
        lblBAI2.BackColor = System.Drawing.Color.SteelBlue
        lblBAI3.BackColor = System.Drawing.Color.SteelBlue
        dblBAIRITSU = 1
    End Sub
    Private Sub lblBAI2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBAI2.Click
        lblBAI1.BackColor = System.Drawing.Color.SteelBlue
        lblBAI2.BackColor = System.Drawing.Color.LightPink
        lblBAI3.BackColor = System.Drawing.Color.SteelBlue
        dblBAIRITSU = 1.5
    End Sub


    Private Sub lblBAI3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblBAI3.Click
        lblBAI1.BackColor = System.Drawing.Color.SteelBlue
        lblBAI2.BackColor = System.Drawing.Color.SteelBlue
        lblBAI3.BackColor = System.Drawing.Color.LightPink
        dblBAIRITSU = 2
    End Sub

#Region " 集計処理 "

    '　項目      ： ＯＴＣ管理表_集計

    Public Function ＯＴＣ月別売上_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer

        ' Picks the filter mode from the radio buttons: radALL gives "0" (no filter), radNENGETSU
        ' gives "1" (department from M_BUMN_TB) and radHIDUKE gives "2" (category from M_BRUI_TB).
        ' Returns 0 on success and 1 on a missing selection, with the message in SYS_PRINT_ERROR,
        ' or on any exception.
        Dim sFLG As String
        Dim sCODE As String
        Dim sNAME As String

        If radALL.Checked = True Then
            sFLG = "0"
        ElseIf radNENGETSU.Checked = True Then
            sFLG = "1"
            ' The combo's SelectedIndex is used directly as a row index into the master table for
            ' the chosen mode, so the combo items must be in the same order as that table.
            If cmbSHISETSU.SelectedIndex < 0 Then
                SYS_PRINT_ERROR = "部門を選んでください"
                Return 1
            End If
            sCODE = M_BUMN_TB(cmbSHISETSU.SelectedIndex).D0010
            sNAME = M_BUMN_TB(cmbSHISETSU.SelectedIndex).D0030
        ElseIf radHIDUKE.Checked = True Then
            sFLG = "2"
            If cmbSHISETSU.SelectedIndex < 0 Then
                SYS_PRINT_ERROR = "分類を選んでください"
                Return 1
            End If
            sCODE = M_BRUI_TB(cmbSHISETSU.SelectedIndex).D0010
            sNAME = M_BRUI_TB(cmbSHISETSU.SelectedIndex).D0020
        End If

        ' Appends the end month to whatever condition text is already there; for example, iEDay
        ' "20250331" adds "～2025年03月".
        SYS_PRINT_JYOKEN2 = SYS_PRINT_JYOKEN2 & "～" & Mid(iEDay, 1, 4) & "年" & Mid(iEDay, 5, 2) & "月"

        Select Case sFLG
            Case "1"
                SYS_PRINT_JYOKEN2 = SYS_PRINT_JYOKEN2 & Space(10) & "部門:" & sCODE & " " & sNAME
            Case "2"
                SYS_PRINT_JYOKEN2 = SYS_PRINT_JYOKEN2 & Space(10) & "分類:" & sCODE & " " & sNAME
        End Select

        Dim i As Integer
        Dim k As Integer
        Dim sRec As String
        Dim iTotal As Integer

        'DECLARE
        Dim iMonth(12) As Date

        ' Stored for ＯＴＣ月別売上_印刷, which draws its header and every cell with this font.
        PRT_GYOU_FONT = F(8, "", "")


        '印刷列設定
        k = 0
        ' Column layout: 0 is JAN code and product name (left, width 240), 1 is the price and 2
        ' the 12-month total (right-aligned), then 12 month columns. RTEST holds sample text sized
        ' for each column.
        PRT_RETSU(k).RNAME = "JANコード ／ 商品名"
        PRT_RETSU(k).RHABA = 240
        PRT_RETSU(k).RALGN = "L"
        PRT_RETSU(k).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢"

        k = k + 1
        PRT_RETSU(k).RNAME = "売　価"
        PRT_RETSU(k).RHABA = 50
        PRT_RETSU(k).RALGN = "R"
        PRT_RETSU(k).RTEST = "999,999"

        k = k + 1
        PRT_RETSU(k).RNAME = "合　計"
        PRT_RETSU(k).RHABA = 70
        PRT_RETSU(k).RALGN = "R"
        PRT_RETSU(k).RTEST = "999,999"

        k = k + 1

        For i = 0 To 11

            ' iSDay must be yyyyMMdd. Month i is the start date plus i months, so "20240401" gives
            ' headings 2024/04 through 2025/03, and iMonth keeps those dates for matching rows
            ' below.
            iMonth(i) = DateAdd(DateInterval.Month, i, CDate(Mid(iSDay, 1, 4) & "/" & Mid(iSDay, 5, 2) & "/" & Mid(iSDay, 7, 2)))

            PRT_RETSU(k).RNAME = iMonth(i).ToString("yyyy/MM")
            PRT_RETSU(k).RHABA = 50
            PRT_RETSU(k).RALGN = "R"
            PRT_RETSU(k).RTEST = "999,999"
            k = k + 1
        Next i

        ' 3 fixed columns plus 12 months makes PRT_RETSU_CNT 15.
        PRT_RETSU_CNT = k

        '商品別集計
        Dim sFxw As String
        sFxw = ""
        ' If the OTC department row's D0050 is "0", sFxw becomes "1" and the amount columns use
        ' the sums of D0240 instead of D0270.
        If M_BUMN_GETALL("OTC") = True Then
            If M_BUMN_TB(0).D0050 = "0" Then
                sFxw = "1"
            End If
        End If

        Try

            Dim strSQL As String
            strSQL = ""
            ' The inner query groups D_UMEI by year-month (the first six characters of D0010) and
            ' JAN code (D0060), summing D0080 as quantity plus D0240 and D0270 as amounts. Only
            ' the substring function differs between SQL Server and the other engine. No date
            ' filter is applied here; months are matched against the 12-month window later.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                strSQL = strSQL & "SELECT "
                strSQL = strSQL & "  SUBSTRING(D0010, 1, 6) AS G0010"
                strSQL = strSQL & ", D0060                  AS G0060"
                strSQL = strSQL & ", SUM(D0080)             AS G0080"
                strSQL = strSQL & ", SUM(D0240)             AS G0240"
                strSQL = strSQL & ", SUM(D0270)             AS G0270"
                Select Case sFLG
                    Case "0"
                        strSQL = strSQL & "  FROM D_UMEI WHERE D0060 <> ''"
                    Case "1"
                        ' Mode "1" restricts rows to the chosen department code; modes "0" and "2"
                        ' only drop rows with an empty JAN code.
                        strSQL = strSQL & "  FROM D_UMEI WHERE D0050 = " & sCODE
                    Case "2"
                        strSQL = strSQL & "  FROM D_UMEI WHERE D0060 <> ''"
                End Select
                strSQL = strSQL & " GROUP BY SUBSTRING(D0010, 1, 6), D0060"
            Else
                strSQL = strSQL & "SELECT "
                strSQL = strSQL & "  MID(D0010,1,6) AS G0010"
                strSQL = strSQL & ", D0060          AS G0060"
                strSQL = strSQL & ", SUM(D0080)     AS G0080"
                strSQL = strSQL & ", SUM(D0240)     AS G0240"
                strSQL = strSQL & ", SUM(D0270)     AS G0270"
                Select Case sFLG
                    Case "0"
                        strSQL = strSQL & "  FROM D_UMEI WHERE D0060 <> ''"
                    Case "1"
                        strSQL = strSQL & "  FROM D_UMEI WHERE D0050 = " & sCODE
                    Case "2"
                        strSQL = strSQL & "  FROM D_UMEI WHERE D0060 <> ''"
                End Select
                strSQL = strSQL & " GROUP BY MID(D0010, 1, 6), D0060"
            End If

            Dim strSQLM As String
            strSQLM = ""
            strSQLM = strSQLM & "SELECT "
            strSQLM = strSQLM & "  B.D0020 AS S0070"
            strSQLM = strSQLM & ", B.D0070 AS S0050"
            strSQLM = strSQLM & ", B.D0050 AS S0090"
            strSQLM = strSQLM & ", A.G0010 AS S0010"
            strSQLM = strSQLM & ", A.G0060 AS S0060"
            strSQLM = strSQLM & ", A.G0080 AS S0080"
            strSQLM = strSQLM & ", A.G0240 AS S0240"
            strSQLM = strSQLM & ", A.G0270 AS S0270"
            ' The inner join keeps only JAN codes present in M_ITEM and adds its D0020 (read as
            ' the product name), D0070 and D0050 (printed as the price) to each grouped row.
            strSQLM = strSQLM & "  FROM (" & strSQL & ") A INNER Join M_ITEM B On A.G0060 = B.D0010"

            If sFLG = "2" Then
                ' Mode "2" filters on the chosen category code in the item master.
                strSQLM = strSQLM & " WHERE D0075 = " & sCODE
            End If

            ' Ordering by product name then JAN keeps a JAN's monthly rows next to each other,
            ' which the JAN-change check in the loop relies on.
            strSQLM = strSQLM & "  ORDER BY B.D0020, A.G0060"

            RS_D_UMEI = MSTDB.Execute(strSQLM)       'レコードセットオブジェクトを返す。



            ' Rows 0 to 2000 are available; each product takes two rows and the total row comes
            ' after them, so up to 1000 products fit.
            ReDim PRT_PRTDATA(2000, PRT_RETSU_CNT)
            ' iTOTAL2 collects the amount total for each month column across all products and
            ' becomes the 合計 row.
            Dim iTOTAL2(PRT_RETSU_CNT) As Integer


            With RS_D_UMEI
                For k = 0 To PRT_RETSU_CNT - 1
                    iTOTAL2(k) = 0
                Next k

                Dim iClm As Integer
                Dim iClb As Integer
                Dim iSuu As Integer

                iClm = 0
                sRec = ""
                iSuu = 0
                iClb = 0
                ' Each grouped row is copied into D_UMEI, with NULL text becoming "" and NULL
                ' numbers becoming 0, before it is placed in the grid.
                Do Until .EOF = True

                    'Field Set
                    If IsDBNull(.Fields("S0010").Value) Then
                        D_UMEI.D0010 = ""
                    Else
                        D_UMEI.D0010 = .Fields("S0010").Value
                    End If

                    If IsDBNull(.Fields("S0050").Value) Then
                        D_UMEI.D0050 = 0
                    Else
                        D_UMEI.D0050 = CStr(.Fields("S0050").Value)
                    End If

                    If IsDBNull(.Fields("S0060").Value) Then
                        D_UMEI.D0060 = ""
                    Else
                        D_UMEI.D0060 = .Fields("S0060").Value
                    End If

                    If IsDBNull(.Fields("S0070").Value) Then
                        D_UMEI.D0070 = ""        '商品名
                    Else
                        D_UMEI.D0070 = .Fields("S0070").Value
                    End If

                    If IsDBNull(.Fields("S0080").Value) Then
                        D_UMEI.D0080 = 0
                    Else
                        D_UMEI.D0080 = .Fields("S0080").Value
                    End If

                    If IsDBNull(.Fields("S0090").Value) Then
                        D_UMEI.D0090 = 0
                    Else
                        D_UMEI.D0090 = .Fields("S0090").Value
                    End If

                    If IsDBNull(.Fields("S0240").Value) Then
                        D_UMEI.D0240 = 0
                    Else
                        D_UMEI.D0240 = .Fields("S0240").Value
                    End If

                    If IsDBNull(.Fields("S0270").Value) Then
                        D_UMEI.D0270 = 0
                    Else
                        D_UMEI.D0270 = .Fields("S0270").Value
                    End If

                    ' A new JAN code moves to the next pair of rows and restarts that product's
                    ' running amount (iClb) and quantity (iSuu).
                    If sRec <> "" Then
                        If sRec <> D_UMEI.D0060 Then    'JANCD
                            iClm = iClm + 2
                            iSuu = 0
                            iClb = 0
                        End If
                    End If


                    sRec = D_UMEI.D0060    'JANCD

                    ' Each product uses two rows: the first holds the JAN code, the price and the
                    ' amounts, and the second holds the product name, a blank price cell and the
                    ' quantities.
                    PRT_PRTDATA(iClm, 0) = D_UMEI.D0060             'JANCD 
                    PRT_PRTDATA(iClm + 1, 0) = D_UMEI.D0070         '商品名

                    PRT_PRTDATA(iClm, 1) = D_UMEI.D0090.ToString("#,0")                   '単価 
                    PRT_PRTDATA(iClm + 1, 1) = ""

                    For i = 0 To 11
                        ' The group's yyyyMM is compared with each window month; a match fills
                        ' column i + 3. A month outside the window adds nothing, yet the product's
                        ' JAN, name and price cells are still written.
                        If iMonth(i).ToString("yyyyMM") = D_UMEI.D0010 Then

                            ' Column 2 holds the running sum, so amounts of 100 in 2024/04 and 250
                            ' in 2024/05 leave "350" there after the second row.
                            If sFxw = "1" Then
                                iClb = iClb + D_UMEI.D0240
                                PRT_PRTDATA(iClm, 2) = iClb.ToString("#,0")
                                PRT_PRTDATA(iClm, i + 3) = D_UMEI.D0240.ToString("#,0")
                                iTOTAL2(i + 3) += D_UMEI.D0240
                            Else
                                iClb = iClb + D_UMEI.D0270
                                PRT_PRTDATA(iClm, 2) = iClb.ToString("#,0")
                                PRT_PRTDATA(iClm, i + 3) = D_UMEI.D0270.ToString("#,0")
                                iTOTAL2(i + 3) += D_UMEI.D0270
                            End If

                            ' Quantities follow the same pattern on the second row: a running
                            ' total in column 2 and the month value in column i + 3.
                            iSuu = iSuu + D_UMEI.D0080
                            PRT_PRTDATA(iClm + 1, 2) = iSuu.ToString("#,0")
                            PRT_PRTDATA(iClm + 1, i + 3) = D_UMEI.D0080.ToString("#,0")
                            Exit For
                        End If
                    Next

                    ' "S" makes the print routine draw a rule under a product's second row, so
                    ' each two-row product is closed off.
                    PRT_PRTLINE(iClm) = ""
                    PRT_PRTLINE(iClm + 1) = "S"
                    .MoveNext()
                Loop

                ' The total row goes after the last product pair; with no records the loop never
                ' runs and the total lands on row 2, after two empty rows.
                iClm = iClm + 2

                PRT_PRTDATA(iClm, 0) = "合計"
                PRT_PRTDATA(iClm, 1) = ""
                iTotal = 0
                ' Month columns 3 to 14 are copied from iTOTAL2 and summed, and that sum is the
                ' grand total shown in column 2.
                For i = 3 To 14
                    PRT_PRTDATA(iClm, i) = iTOTAL2(i).ToString("#,0")
                    iTotal = iTotal + iTOTAL2(i)
                Next

                PRT_PRTDATA(iClm, 2) = iTotal.ToString("#,0")

                iClm = iClm + 1

                ' With one product, for example, rows 0 and 1 are the product, row 2 is the total,
                ' iClm becomes 3 and PRT_PRTDATA_CNT becomes 5.
                PRT_PRTDATA_CNT = iClm + 2

                .Close()
            End With

            Return 0

        Catch ex As Exception
            ERROR_MESSAGE("", "ＯＴＣ管理表_集計", ex.Message)
            ' An ADO State of 0 means the recordset is closed, so only an open one is closed here.
            If Not RS_D_UMEI Is Nothing Then
                If RS_D_UMEI.State <> 0 Then RS_D_UMEI.Close()
            End If
        End Try

        ' Reached only after an exception, because the success path returns 0 inside the Try.
        Return 1

    End Function
#End Region

#End Region

#Region " 印刷ルーチン(コピー用) "
    ''' <summary>
    ''' Draws one page of the grid built by ＯＴＣ月別売上_集計: the header, then up to PRT_PRTDATA_GYOSU
    ''' stored rows starting at the offset given by m_Page.
    ''' </summary>
    Public Sub ＯＴＣ月別売上_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            Dim sf As StringFormat
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Far      '文字列を右端に揃えて描画

            'Offset位置設定
            Dim TOPY As Integer = SYS_PRINT_TOP    'Print Y
            Dim LEF1 As Integer = 50               'Print X
            ' The wider span (to 1120) and the footer rule at 767 fit a landscape page for the 15
            ' columns.
            Dim LEF2 As Integer = 1120             'Print X
            Dim LNEF As Integer = 767

            Dim i As Integer
            Dim iRow As Integer
            Dim pPosY As Integer
            Dim pPosX As Integer
            pPosY = TOPY

            'TEITLE
            e.Graphics.DrawString("■ＯＴＣ月別売上集計表", F(12, "", ""), Brushes.Black, LEF1, pPosY)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, pPosY + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, LEF2, pPosY, sf)    '現在の日時

            'CONDITION
            pPosY = pPosY + 22
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9, "", ""), Brushes.Black, LEF1, pPosY)
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, LEF2, pPosY, sf)

            pPosY = pPosY + 18
            e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
            pPosY = pPosY + 3

            'ROW TITLE
            Dim fp As Font
            fp = PRT_GYOU_FONT

            pPosX = LEF1 + 10
            ' With the OTC layout, x starts at 60: column 0 draws at 60 and moves x to 300; price
            ' ends at 350 and total at 425, then x is 430; each month adds 55, so the last month
            ' ends at 1085, inside LEF2.
            For i = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(i).RNAME <> "" Then
                    If PRT_RETSU(i).RALGN = "R" Then
                        pPosX = pPosX + PRT_RETSU(i).RHABA
                        e.Graphics.DrawString(PRT_RETSU(i).RNAME, fp, Brushes.Black, pPosX, pPosY - 1, sf)     '科目名
                        pPosX = pPosX + 5
                    End If

                    If PRT_RETSU(i).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(i).RNAME, fp, Brushes.Black, pPosX, pPosY - 1)     '科目名
                        pPosX = pPosX + PRT_RETSU(i).RHABA
                    End If

                End If
            Next
            pPosY = pPosY + 12

            e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
            pPosY = pPosY + 4        'DiscoP('+10')YOU

            '2015/05/28  合計行追加
            Dim iGYO As Integer
            ' Page p shows stored rows (p - 1) * PRT_PRTDATA_GYOSU onward; with 40 rows per page,
            ' page 2 shows rows 40 to 79, and drawing stops early at PRT_PRTDATA_CNT.
            For iGYO = 0 To PRT_PRTDATA_GYOSU - 1

                '1ページに収まる行数を超えた場合
                iRow = (m_Page - 1) * PRT_PRTDATA_GYOSU + iGYO
                If iRow = PRT_PRTDATA_CNT Then Exit For

                '上罫線
                If PRT_PRTLINE(iRow) = "U" Then
                    e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
                End If

                pPosY = pPosY + 4        'DiscoP('+10')YOU

                pPosX = LEF1 + 10

                For i = 0 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(i).RNAME <> "" Then
                        If PRT_RETSU(i).RALGN = "R" Then
                            pPosX = pPosX + PRT_RETSU(i).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(iRow, i), fp, Brushes.Black, pPosX, pPosY, sf)     'データ
                            pPosX = pPosX + 5
                        End If

                        If PRT_RETSU(i).RALGN = "L" Then
                            If i = 0 Then
                                ' Column 0 text is passed through MidB with start 1 and length 40
                                ' before drawing, so long JAN or name text is limited to fit its
                                ' 240-wide column.
                                e.Graphics.DrawString(MidB(PRT_PRTDATA(iRow, i), 1, 40), fp, Brushes.Black, pPosX, pPosY)     'データ  
                            Else
                                e.Graphics.DrawString(PRT_PRTDATA(iRow, i), fp, Brushes.Black, pPosX, pPosY)     'データ
                            End If
                            pPosX = pPosX + PRT_RETSU(i).RHABA
                        End If

                    End If

                Next

                pPosY = pPosY + 14   'DiscoP('+10')YOU
                ' Drawn after the row advance, so the rule sits under the row just printed.
                If PRT_PRTLINE(iRow) = "S" Then
                    e.Graphics.DrawLine(P1B, LEF1, pPosY, LEF2, pPosY)
                End If
            Next

            ' The closing rule is drawn at the fixed y LNEF on every page, however many rows were
            ' printed.
            e.Graphics.DrawLine(P1B, LEF1, LNEF, LEF2, LNEF)

        Catch ex As Exception
            ERROR_MESSAGE("", "ＯＴＣ月別売上 印刷", ex.Message)
        End Try

    End Sub

#End Region

End Class
