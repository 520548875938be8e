' Builds and prints two row-and-column lists on the form from the shared tables PRT_RETSU (column
' name, width, alignment and sample text), PRT_PRTDATA (cell text by row and column), PRT_PRTLINE
' (per-row rule markers) and their counts. ＱＲコード決済一覧表_集計 fills the column table, loads rows from
' the joined D_QRPY/D_URIF tables (or sample rows in test mode) and computes the page total
' m_Pmax. Each print routine takes one PrintPageEventArgs and draws a title, a header row and up
' to 53 data rows. ＱＲコード決済一覧表_印刷 reads m_Page as a 1-based page number and never changes it, so
' the caller must set it before each page. キャッシュレス一覧表_印刷 instead treats m_Page as the first row to
' draw and moves it past the rows it printed.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

#Region "ＱＲコード決済一覧表"
    '------------------------------------------------------------------------------------------------
    'ＱＲコード決済一覧表
    '------------------------------------------------------------------------------------------------
    Public Function ＱＲコード決済一覧表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer
        ' Return code: stays 0 on success and becomes 1 only when reading the data throws.
        Dim rtn As Integer = 0
        Dim IX As Integer
        Dim sSQL As String
        Dim NO As String            'No.
        Dim EIGYOBI As String       '営業日
        Dim REC_NO As String        'レシートNo.
        Dim PAY_TYPE As String      '決済種別
        Dim MCH_TORI As String      'Mch取引番号
        Dim TORI_NO As String       '取引番号
        Dim OUT_DATE As String      '支払完了時間
        Dim KBN As String           '区分
        Dim KIN As String           '支払金額
        Dim HENPIN_EIGYOBI As String    'ＱＲコード決済返品営業日
        Dim HENPIN_REC_NO As String     'ＱＲコード決済返品レシートNo.
        Dim HENPIN_TORI_NO As String    'ＱＲコード決済返品取引番号

        PRT_GYOU_FONT = F(8, "", "")
        IX = 0

        ' These strings become the header texts. HENPIN_TORI_NO is empty, so column 13 has no
        ' name, and both print loops skip it in the header and in every row.
        NO = "No."
        EIGYOBI = "営業日"
        REC_NO = "ﾚｼｰﾄNo"
        PAY_TYPE = "決済種別"
        MCH_TORI = "Mch取引番号"
        TORI_NO = "取引番号"
        OUT_DATE = "支払完了時間"
        KBN = "区分"
        KIN = "支払金額"
        HENPIN_EIGYOBI = "返品営業日"
        HENPIN_REC_NO = "返品ﾚｼｰﾄNo"
        HENPIN_TORI_NO = ""

        '------------------------------------------------------------------------------------------------
        'No.
        PRT_RETSU(IX).RNAME = NO
        ' Each entry's index T is the column index used in PRT_PRTDATA(row, T). RHABA is the width
        ' in drawing units, RALGN "R" or "L" chooses the alignment, and RTEST is the sample text
        ' used to fill test rows.
        PRT_RETSU(IX).RHABA = 20
        PRT_RETSU(IX).RALGN = "R"
        PRT_RETSU(IX).RTEST = "999"
        IX = IX + 1

        '営業日
        PRT_RETSU(IX).RNAME = EIGYOBI
        PRT_RETSU(IX).RHABA = 70
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "9999/99/99"
        IX = IX + 1

        ' This column has a single-space name, which is not empty, so it is still drawn; in real
        ' data it holds field D0020.
        PRT_RETSU(IX).RNAME = " "
        PRT_RETSU(IX).RHABA = 10
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "9"
        IX = IX + 1

        'レシートNo
        PRT_RETSU(IX).RNAME = REC_NO
        PRT_RETSU(IX).RHABA = 30
        PRT_RETSU(IX).RALGN = "R"
        PRT_RETSU(IX).RTEST = "9999"
        IX = IX + 1

        '決済
        PRT_RETSU(IX).RNAME = PAY_TYPE
        PRT_RETSU(IX).RHABA = 100
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "WeChat Pay"
        IX = IX + 1

        'Mch取引番号
        PRT_RETSU(IX).RNAME = MCH_TORI
        PRT_RETSU(IX).RHABA = 160
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "TESTLCON00012719032610763"
        IX = IX + 1

        '取引番号
        PRT_RETSU(IX).RNAME = TORI_NO
        PRT_RETSU(IX).RHABA = 130
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "99"  ' 取引番号
        IX = IX + 1

        '支払完了時間
        PRT_RETSU(IX).RNAME = OUT_DATE
        PRT_RETSU(IX).RHABA = 130
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "2020/01/01 10:20:30"
        IX = IX + 1

        '区分
        PRT_RETSU(IX).RNAME = KBN
        PRT_RETSU(IX).RHABA = 50
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "支払"
        IX = IX + 1

        '支払金額
        PRT_RETSU(IX).RNAME = KIN
        PRT_RETSU(IX).RHABA = 70
        PRT_RETSU(IX).RALGN = "R"
        PRT_RETSU(IX).RTEST = "9999999"
        IX = IX + 1

        '端末ＩＤ
        PRT_RETSU(IX).RNAME = "端末ＩＤ"
        PRT_RETSU(IX).RHABA = 70
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "Master"
        IX = IX + 1

        '返品営業日
        PRT_RETSU(IX).RNAME = HENPIN_EIGYOBI
        PRT_RETSU(IX).RHABA = 70
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "9999/99/99"
        IX = IX + 1

        '返品レシートNo.
        PRT_RETSU(IX).RNAME = HENPIN_REC_NO
        PRT_RETSU(IX).RHABA = 10
        PRT_RETSU(IX).RALGN = "L"
        PRT_RETSU(IX).RTEST = "9"
        IX = IX + 1

        '返品取引番号
        PRT_RETSU(IX).RNAME = HENPIN_TORI_NO
        PRT_RETSU(IX).RHABA = 30
        PRT_RETSU(IX).RALGN = "R"
        PRT_RETSU(IX).RTEST = "9999"
        IX = IX + 1

        ' 14 columns are defined (indexes 0 to 13), and both the test and print loops are bounded
        ' by this count.
        PRT_RETSU_CNT = IX
        '----------------------------------------------------------------------------
        '//　テストデータを作る
        '----------------------------------------------------------------------------
        If chkTEST.Checked = True Then
            ' Test mode fills 50 rows with the row number in column 0 and each column's RTEST
            ' sample everywhere else.
            PRT_PRTDATA_CNT = 50
            For L As Integer = 0 To PRT_PRTDATA_CNT - 1
                For T As Integer = 0 To PRT_RETSU_CNT - 1
                    If T = 0 Then
                        PRT_PRTDATA(L, T) = CStr(L + 1)
                    Else
                        PRT_PRTDATA(L, T) = PRT_RETSU(T).RTEST
                    End If
                Next
            Next
            '最終行は合計データ
            '決済ごとに作成する事
            For T As Integer = 0 To PRT_RETSU_CNT - 1
                ' Only two cells of the extra row at index 50 are written: column 7 (the
                ' payment-time column) gets the label and column 9 (the amount column) gets the
                ' total text. Its other cells keep whatever they held before.
                If T = 7 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, T) = "QRコード決済合計"
                ElseIf T = 9 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, T) = "9,999,999"
                End If
            Next
            ' The count now includes the total row (51). The jump skips the database read, but the
            ' page count below is still computed.
            PRT_PRTDATA_CNT = PRT_PRTDATA_CNT + 1
            GoTo TEST_JUMP

        End If
        '----------------------------------------------------------------------------
        '//　実データ読み込み
        '----------------------------------------------------------------------------
        Try
            Dim L As Short

            sSQL = ""
            sSQL = sSQL & "SELECT D_QRPY.*"
            ' The inner join keeps only QR rows that have a D_URIF row with the same D0010, D0020
            ' and D0030.
            sSQL = sSQL & "  FROM(D_QRPY INNER JOIN D_URIF On (D_QRPY.D0030 = D_URIF.D0030) And (D_QRPY.D0020 = D_URIF.D0020) And (D_QRPY.D0010 = D_URIF.D0010))"

            ' The dates are compared as strings. Equal start and end dates use one equality test;
            ' otherwise an inclusive range is used. Single quotes are doubled so they stay inside
            ' the SQL literal.
            If SYS_PRINT_SDATE = SYS_PRINT_EDATE Then
                sSQL = sSQL & " WHERE D_QRPY.D0010 =  '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
            Else
                sSQL = sSQL & " WHERE D_QRPY.D0010 >= '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                sSQL = sSQL & "   AND D_QRPY.D0010 <= '" & Replace(SYS_PRINT_EDATE, "'", "''") & "'"
            End If

            RS_DM_RZPT = MSTDB.Execute(sSQL)

            ' ReDim without Preserve clears any earlier rows. The grid holds row indexes 0 to 2000
            ' and column indexes 0 to 50.
            ReDim PRT_PRTDATA(2000, 50)
            ReDim PRT_PRTLINE(2000)

            With RS_DM_RZPT
                L = 0
                Do Until .EOF
                    ' An empty marker means no rule is drawn above this row when it is printed.
                    PRT_PRTLINE(L) = ""
                    ' Column 0 holds the 1-based row number, for example "1" for the first record.
                    PRT_PRTDATA(L, 0) = CStr(L + 1)
                    '営業日
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        PRT_PRTDATA(L, 1) = ""
                    Else
                        PRT_PRTDATA(L, 1) = TEXT_TO_DATE(.Fields("D0010").Value)
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        PRT_PRTDATA(L, 2) = ""
                    Else
                        PRT_PRTDATA(L, 2) = .Fields("D0020").Value
                    End If
                    'レシートＮｏ
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        PRT_PRTDATA(L, 3) = ""
                    Else
                        ' CInt turns the receipt number into a plain integer, so a stored "0012"
                        ' is shown as "12".
                        PRT_PRTDATA(L, 3) = CInt(.Fields("D0030").Value)
                    End If
                    '決済種別
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        PRT_PRTDATA(L, 4) = ""
                    Else
                        PRT_PRTDATA(L, 4) = .Fields("D0040").Value
                    End If
                    'Mch取引番号
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        PRT_PRTDATA(L, 5) = ""
                    Else
                        PRT_PRTDATA(L, 5) = .Fields("D0050").Value
                    End If
                    '取引番号
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        PRT_PRTDATA(L, 6) = ""
                    Else
                        PRT_PRTDATA(L, 6) = .Fields("D0060").Value
                    End If
                    '支払完了時間
                    If IsDBNull(.Fields("D0070").Value) = True Then
                        PRT_PRTDATA(L, 7) = ""
                    Else
                        PRT_PRTDATA(L, 7) = TEXT_TO_DATE(.Fields("D0070").Value)
                    End If
                    ' A null amount counts as 0 and is then treated as a refund below.
                    Dim KINGAKU As Integer = 0
                    If IsDBNull(.Fields("D0090").Value) = True Then
                        KINGAKU = 0
                    Else
                        KINGAKU = CInt(.Fields("D0090").Value)
                    End If
                    '支払区分
                    If KINGAKU > 0 Then
                        PRT_PRTDATA(L, 8) = "支払"
                    Else
                        PRT_PRTDATA(L, 8) = "返金"
                    End If
                    '支払金額
                    PRT_PRTDATA(L, 9) = KINGAKU.ToString("#,0")
                    '端末ID
                    If IsDBNull(.Fields("D0100").Value) = True Then
                        PRT_PRTDATA(L, 10) = ""
                    Else
                        PRT_PRTDATA(L, 10) = .Fields("D0100").Value
                    End If
                    '返品営業日
                    If IsDBNull(.Fields("D0110").Value) = True Then
                        PRT_PRTDATA(L, 11) = ""
                    Else
                        PRT_PRTDATA(L, 11) = TEXT_TO_DATE(.Fields("D0110").Value)
                    End If
                    '返品レシートＮｏ
                    If PRT_PRTDATA(L, 11) <> "" Then
                        If IsDBNull(.Fields("D0120").Value) = True Then
                            PRT_PRTDATA(L, 12) = ""
                        Else
                            PRT_PRTDATA(L, 12) = .Fields("D0120").Value
                        End If
                        '返品取引番号
                        If IsDBNull(.Fields("D0130").Value) = True Then
                            PRT_PRTDATA(L, 13) = ""
                        Else
                            PRT_PRTDATA(L, 13) = .Fields("D0130").Value
                        End If
                    Else
                        PRT_PRTDATA(L, 12) = ""
                        PRT_PRTDATA(L, 13) = ""
                    End If

                    ' The cursor is advanced before L is incremented, so L ends equal to the
                    ' number of rows read.
                    .MoveNext()
                    L = L + 1
                Loop
                ' Set only after the loop finishes. After an exception the Catch sets the count
                ' to 0.
                PRT_PRTDATA_CNT = L

                .Close()
            End With
        Catch ex As Exception
            ' On failure no rows are printed, and the error text is shown together with this
            ' routine's name.
            PRT_PRTDATA_CNT = 0
            rtn = 1
            ERROR_MESSAGE("", "ＱＲコード決済一覧表_集計", ex.Message)
        Finally
            ' The recordset is closed here if the read failed while it was still open. After the
            ' normal Close it is no longer open, so this check skips it.
            If RS_DM_RZPT IsNot Nothing AndAlso RS_DM_RZPT.State = ObjectStateEnum.adStateOpen Then RS_DM_RZPT.Close()
        End Try
TEST_JUMP:
        ' OLDKEY is reset so later routines start with a cleared group key.
        OLDKEY = 0
        '----------------------------------------------------------------------------
        '//　1ページ最大印字行数を求める
        '----------------------------------------------------------------------------
        PRT_PRTDATA_GYOSU = 53
        m_Page = 1
        ' Worked example: 120 rows gives 120 / 53 = 2.26, which rounds up to 3 pages. Zero rows
        ' gives 0 pages.
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)

        ' Printing sets m_Page to its first page again.
        m_Page = 0

        ＱＲコード決済一覧表_集計 = rtn
    End Function

    ''' <summary>
    ''' Draws one page of the QR list: the title, the condition lines, the print time, "PAGE m_Page
    ''' / m_Pmax", the header row between two rules, and then the rows of page m_Page.
    ''' </summary>
    Public Sub ＱＲコード決済一覧表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim sft As StringFormat
        Dim i As Integer            '印刷行
        Dim X As Integer
        Dim E_X As Integer 'Long
        Dim Y As Integer       '印刷Ｙ座標
        Dim ED As Integer
        Dim ED_Y As Integer    '罫線Ｙ座標
        '----------------------------------------------------------------------------
        '//　印刷
        '----------------------------------------------------------------------------
        Try
            ' Right ("Far") alignment makes a string end at the given x. The "R" columns use this
            ' so their numbers line up on the right edge.
            sft = New StringFormat()
            sft.Alignment = StringAlignment.Far

            ' ED is the right edge of the rules and of the right-aligned title texts. ED_Y is the
            ' fixed y position of the bottom rule.
            Y = SYS_PRINT_TOP
            X = 50
            ED = 1100
            ED_Y = 1100
            '項目見出し-----------------------------------------------------------------------
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, X, Y)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, Y + 3)  'SYS_PRINT_JYOKEN
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, ED, Y, sft)

            Y = Y + 22
            E_X = X
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9, "", ""), Brushes.Black, E_X, Y)  'SYS_PRINT_JYOKEN
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, ED, Y, sft)
            '罫線-----------------------------------------------------------------------------
            Y = Y + 18
            e.Graphics.DrawLine(P1B, X, Y, ED, Y)
            Y = Y + 3
            E_X = X + 10
            ' Worked example: the header starts at x = 60. "No." is an "R" column of width 20, so
            ' it ends at x = 80 and the next column starts at x = 85. 営業日 is an "L" column and is
            ' drawn from x = 85, so the following column starts at x = 155.
            For T As Integer = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(T).RNAME <> "" Then
                    If PRT_RETSU(T).RALGN = "R" Then
                        E_X = E_X + PRT_RETSU(T).RHABA
                        e.Graphics.DrawString(PRT_RETSU(T).RNAME, F(8, "", ""), Brushes.Black, E_X, Y - 1, sft)
                        E_X = E_X + 5
                    End If
                    If PRT_RETSU(T).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(T).RNAME, F(8, "", ""), Brushes.Black, E_X, Y - 1)
                        E_X = E_X + PRT_RETSU(T).RHABA
                    End If
                End If
            Next
            Y = Y + 12
            e.Graphics.DrawLine(P1B, X, Y, ED, Y)
            '項目見出し-----------------------------------------------------------------------
            Y = Y + 4
            ' Rows for page n start at (n - 1) * 53; for example, page 3 covers rows 106 to 158.
            For L As Integer = 0 To PRT_PRTDATA_GYOSU - 1
                i = (m_Page - 1) * PRT_PRTDATA_GYOSU + L
                ' m_Page counts pages from 1, so page 2 starts at row 53. At the end of the data,
                ' i is stepped back to the last row.
                If i = PRT_PRTDATA_CNT Then
                    i = i - 1
                    Exit For
                End If
                ' "U" draws a rule above the row. The real-data path leaves this marker blank for
                ' every row.
                If PRT_PRTLINE(i) = "U" Then
                    e.Graphics.DrawLine(P1B, X, Y, ED, Y)
                End If
                Y = Y + 4
                E_X = X + 10

                For T As Integer = 0 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(T).RNAME <> "" Then
                        If PRT_RETSU(T).RALGN = "R" Then
                            E_X = E_X + PRT_RETSU(T).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(i, T), F(8, "", ""), Brushes.Black, E_X, Y, sft)
                            E_X = E_X + 5
                        End If
                        If PRT_RETSU(T).RALGN = "L" Then
                            e.Graphics.DrawString(PRT_PRTDATA(i, T), F(8, "", ""), Brushes.Black, E_X, Y)
                            E_X = E_X + PRT_RETSU(T).RHABA
                        End If
                    End If
                Next
                ' Each row uses 4 + 14 = 18 units, so 53 rows take 954 units below the header.
                Y = Y + 14
            Next
            '罫線-----------------------------------------------------------------------------
            e.Graphics.DrawLine(P1B, X, ED_Y, ED, ED_Y)

        Catch ex As Exception
            ' Any drawing error is reported by message, and the routine then returns normally.
            ERROR_MESSAGE("", "ＱＲ決済一覧表_印刷", ex.Message)
        End Try

    End Sub

#End Region

#Region "キャッシュレス一覧表"
    '------------------------------------------------------------------------------------------------
    'キャッシュレス一覧表
    '------------------------------------------------------------------------------------------------
    Public Sub キャッシュレス一覧表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim sft As StringFormat
        Dim i As Integer            '印刷行
        Dim X As Integer
        Dim E_X As Integer 'Long
        Dim Y As Integer       '印刷Ｙ座標
        Dim ED As Integer
        Dim ED_Y As Integer    '罫線Ｙ座標
        '----------------------------------------------------------------------------
        '//　印刷
        '----------------------------------------------------------------------------
        Try
            sft = New StringFormat()
            sft.Alignment = StringAlignment.Far

            Y = SYS_PRINT_TOP
            X = 50
            ' The rule width comes from PRT_PRTDATA_WIDTH instead of the fixed 1100 used by the QR
            ' list.
            ED = PRT_PRTDATA_WIDTH
            ED_Y = 1100
            ' The 53-row page size is set here as well, so this routine does not depend on another
            ' routine having set it.
            PRT_PRTDATA_GYOSU = 53
            '項目見出し-----------------------------------------------------------------------
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, X, Y)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, Y + 3)  'SYS_PRINT_JYOKEN
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, ED, Y, sft)

            Y = Y + 22
            E_X = X
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9, "", ""), Brushes.Black, E_X, Y)  'SYS_PRINT_JYOKEN
            ' The page text shows the current m_Page and m_Pmax values.
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, ED, Y, sft)
            '罫線-----------------------------------------------------------------------------
            Y = Y + 18
            e.Graphics.DrawLine(P1B, X, Y, ED, Y)
            Y = Y + 3
            E_X = X + 10
            For T As Integer = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(T).RNAME <> "" Then
                    If PRT_RETSU(T).RALGN = "R" Then
                        E_X = E_X + PRT_RETSU(T).RHABA
                        e.Graphics.DrawString(PRT_RETSU(T).RNAME, F(8, "", ""), Brushes.Black, E_X, Y - 1, sft)
                        E_X = E_X + 5
                    End If
                    If PRT_RETSU(T).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(T).RNAME, F(8, "", ""), Brushes.Black, E_X, Y - 1)
                        E_X = E_X + PRT_RETSU(T).RHABA
                    End If
                End If
            Next
            Y = Y + 12
            e.Graphics.DrawLine(P1B, X, Y, ED, Y)
            '項目見出し-----------------------------------------------------------------------
            Y = Y + 4
            ' The key of the first row on this page decides which group the page prints.
            OLDKEY = CInt(PRT_PRTDATA(m_Page, 0))
            For L As Integer = 0 To PRT_PRTDATA_GYOSU - 1
                ' Rows are read from the start row m_Page onward, one per loop pass.
                i = m_Page + L
                If i = PRT_PRTDATA_CNT Then
                    i = i - 1
                    Exit For
                End If

                '項目はグループ内は出力無し
                If OLDKEY <> CDbl(PRT_PRTDATA(i, 0)) Then
                    i = i - 1
                    Exit For
                End If
                If PRT_PRTLINE(i) = "U" Then
                    e.Graphics.DrawLine(P1B, X, Y, ED, Y)
                End If
                Y = Y + 4
                E_X = X + 10
                ' Row cells start at column 2, so columns 0 and 1 (the key and the next column)
                ' appear only in the header.
                For T As Integer = 2 To PRT_RETSU_CNT - 1
                    ' Columns 3 and 4 are always drawn left-aligned at their width, whatever their
                    ' RALGN or RNAME.
                    If T = 3 Then
                        '取引番号はグループ内は出力無し
                        If L = 0 Or PRT_PRTLINE(i) = "U" Then
                            e.Graphics.DrawString(PRT_PRTDATA(i, T), F(8, "", ""), Brushes.Black, E_X, Y)
                        End If
                        E_X = E_X + PRT_RETSU(T).RHABA
                    ElseIf T = 4 Then
                        '営業日はグループ内は出力無し
                        If L = 0 Or PRT_PRTLINE(i) = "U" Then
                            e.Graphics.DrawString(PRT_PRTDATA(i, T), F(8, "", ""), Brushes.Black, E_X, Y)
                        End If
                        E_X = E_X + PRT_RETSU(T).RHABA
                    Else
                        If PRT_RETSU(T).RNAME <> "" Then
                            If PRT_RETSU(T).RALGN = "R" Then
                                E_X = E_X + PRT_RETSU(T).RHABA
                                e.Graphics.DrawString(PRT_PRTDATA(i, T), F(8, "", ""), Brushes.Black, E_X, Y, sft)
                                E_X = E_X + 5
                            End If
                            If PRT_RETSU(T).RALGN = "L" Then
                                e.Graphics.DrawString(PRT_PRTDATA(i, T), F(8, "", ""), Brushes.Black, E_X, Y)
                                E_X = E_X + PRT_RETSU(T).RHABA
                            End If
                        End If
                    End If
                Next
                Y = Y + 14
            Next
            ' The next call starts after the last drawn row. Worked example: with rows 0 to 4
            ' under key 1 and row 5 under key 2, a call with m_Page = 0 draws rows 0 to 4, and
            ' m_Page becomes 5.
            m_Page = i + 1
            '罫線-----------------------------------------------------------------------------
            e.Graphics.DrawLine(P1B, X, ED_Y, ED, ED_Y)

        Catch ex As Exception
            ' Drawing errors are reported by message, and the routine then returns normally.
            ERROR_MESSAGE("", "クレジット一覧表_印刷", ex.Message)
        End Try

    End Sub

#End Region

End Class
