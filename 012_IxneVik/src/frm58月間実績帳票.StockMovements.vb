' A form's partial class that builds an in/out stock list as a grid of strings and then draws it
' one page at a time. 入出庫一覧表_集計 loads the records for the chosen period and facility. It sets the
' column layout in PRT_RETSU and fills PRT_PRTDATA with one row per nonzero record, followed by a
' totals row. It also sets the counters m_Page, m_Pmax and PRT_PRTDATA_START. 入出庫一覧表_印刷 reads only
' those shared variables, so the aggregation must run before any page is printed. Tax flag
' M_SYSF_TB(85).PARA2 = "1" chooses between a layout with tax columns and one with an out-reason
' column.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------
    '　機能：入出庫一覧表 集計
    '----------------------------------------------------------------------------
    Public Function 入出庫一覧表_集計(ByRef iSDay As String, ByRef iEDay As String, ByRef iKUBUN As Integer) As Integer
        PRT_GYOU_FONT = F(8)        '明細フォント(行高さ=11)
        Dim rtn As Integer = 0
        '
        'タイトル文字列=見出し１に設定
        SYS_PRINT_TITLE = "入出庫データ一覧"
        SYS_PRINT_JOKEN = SYS_PRINT_TENMEI + "入出庫日：" + lblDATE.Text
        '
        '対象データの読み込み
        D_IOSU_GETALL(1, iSDay, iEDay, cmbSHISETSU.SelectedIndex)
        '
        '印刷幅設定（? x 11）
        SYS_PRINT_HEADER = 1              '見出し行数
        '消費税項目(ﾏｽﾀｰ保守参照）
        If M_SYSF_TB(85).PARA2 = "1" Then
            ' SYS_PRINT_KOUSU must match the columns built below. Nine fixed columns plus three
            ' tax columns give 12. Nine plus a spacer and a reason column give 11. It also sizes
            ' the second dimension of each grid ReDim.
            SYS_PRINT_KOUSU = 12              '消費税有
        Else
            SYS_PRINT_KOUSU = 11              '消費税無
        End If
        SYS_PRINT_GYOHABA = 5             '行間隔
        SYS_PRINT_GYOMAX = 35             '１頁明細行数
        ' ReDim takes an upper bound, so each array gets one slot more than its count; KOUSU 12
        ' gives indexes 0 to 12.
        ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)      '項目=?
        '
        'ワーク保存エリアの再初期化
        ReDim SYS_PRINT_SEIGYO(D_IOSU_CNT)      '制御
        ReDim SYS_PRINT_GYOTB(D_IOSU_CNT, SYS_PRINT_KOUSU)   '行数=対象データ数
        '
        '見出し行作成
        Dim iX1 As Integer = 0
        ' Each entry sets a title, a width and an alignment. The print routine steps across the
        ' page by these widths, so the order here is the order of the printed columns and of the
        ' PRT_PRTDATA indexes.
        PRT_RETSU(iX1).RNAME = "連番" : PRT_RETSU(iX1).RHABA = 25 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "日付" : PRT_RETSU(iX1).RHABA = 30 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "ＪＡＮコード" : PRT_RETSU(iX1).RHABA = 90 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "商品名" : PRT_RETSU(iX1).RHABA = 280 : PRT_RETSU(iX1).RALGN = "L" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "部門" : PRT_RETSU(iX1).RHABA = 25 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "原価" : PRT_RETSU(iX1).RHABA = 40 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "区分" : PRT_RETSU(iX1).RHABA = 35 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "数量" : PRT_RETSU(iX1).RHABA = 35 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        PRT_RETSU(iX1).RNAME = "金額" : PRT_RETSU(iX1).RHABA = 50 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        '消費税項目(ﾏｽﾀｰ保守参照）
        If M_SYSF_TB(85).PARA2 = "1" Then
            PRT_RETSU(iX1).RNAME = "税率" : PRT_RETSU(iX1).RHABA = 25 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
            PRT_RETSU(iX1).RNAME = "税額" : PRT_RETSU(iX1).RHABA = 50 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
            PRT_RETSU(iX1).RNAME = "税込金額" : PRT_RETSU(iX1).RHABA = 60 : PRT_RETSU(iX1).RALGN = "R" : iX1 += 1
        Else
            ' A single space is not an empty name, so this spacer still takes 10 units. An empty
            ' RNAME would make both print loops skip the column without moving the x position.
            PRT_RETSU(iX1).RNAME = " " : PRT_RETSU(iX1).RHABA = 10 : PRT_RETSU(iX1).RALGN = "L" : iX1 += 1
            PRT_RETSU(iX1).RNAME = "出庫理由" : PRT_RETSU(iX1).RHABA = 280 : PRT_RETSU(iX1).RALGN = "L" : iX1 += 1
        End If
        ' Both print loops stop at this count, so any grid column at or past it is never drawn.
        PRT_RETSU_CNT = iX1
        '
        Try
            ' Holds rows 0 to 3000, including the total line. More than 3000 printed detail rows
            ' make an index fail into the Catch, so PRT_PRTDATA_CNT is set to 0 by this call.
            ReDim PRT_PRTDATA(3000, SYS_PRINT_KOUSU)    '明細行
            ReDim PRT_PRTLINE(3000)                     '明細行
            '
            'メモリに読み込まれた入出庫データ数分繰り返し
            Dim P_SYOKEI As Integer = 0  '消費税計
            Dim P_KINGAKU As Integer = 0  '金額計
            Dim iY As Integer = 0
            For I As Integer = 0 To D_IOSU_CNT - 1
                ' Records with zero quantity are skipped. The serial number below uses I + 1
                ' rather than iY, so printed numbers jump where records were skipped.
                If D_IOSU_TB(I).D0050 <> 0 Then
                    SYS_PRINT_SEIGYO(I) = "L"
                    ' M_ITEM is one shared record overwritten by each lookup. On a failed lookup
                    ' the placeholders keep a previous item's name, cost and department from
                    ' leaking into this row.
                    If M_ITEM_GET(D_IOSU_TB(I).D0030) = False Then
                        M_ITEM.D0020 = "???"
                        M_ITEM.D0060 = 0
                        M_ITEM.D0070 = 0
                    End If
                    PRT_PRTDATA(iY, 0) = (I + 1).ToString                                           '連番
                    ' Characters 5–8 of the date string become month/day; for example, characters
                    ' "0315" print as "03/15".
                    PRT_PRTDATA(iY, 1) = Mid(D_IOSU_TB(I).D0020, 5, 2) + "/" & Mid(D_IOSU_TB(I).D0020, 7, 2)              '日
                    PRT_PRTDATA(iY, 2) = D_IOSU_TB(I).D0030                                         'ＪＡＮコード
                    PRT_PRTDATA(iY, 3) = M_ITEM.D0020                                               '商品名
                    PRT_PRTDATA(iY, 4) = M_ITEM.D0070.ToString                                       '部門
                    PRT_PRTDATA(iY, 5) = M_ITEM.D0060.ToString("#,0")                               '原価
                    If D_IOSU_TB(I).D0050 > 0 Then
                        PRT_PRTDATA(iY, 6) = "入庫"                                                 '区分
                    Else
                        PRT_PRTDATA(iY, 6) = "出庫"                                                 '区分
                        ' The quantity is negated in the shared table itself. After this loop
                        ' D_IOSU_TB holds only positive quantities, and the direction survives
                        ' only in the 区分 text.
                        D_IOSU_TB(I).D0050 = D_IOSU_TB(I).D0050 * -1
                    End If
                    PRT_PRTDATA(iY, 7) = D_IOSU_TB(I).D0050.ToString("#,0")                         '数量
                    ' Because the quantity is now positive, the amount is cost × quantity for both
                    ' directions, so the totals add outgoing value instead of subtracting it.
                    Dim iKINGAKU As Integer = CInt(M_ITEM.D0060 * D_IOSU_TB(I).D0050)
                    PRT_PRTDATA(iY, 8) = iKINGAKU.ToString("#,0")                                   '金額
                    '
                    Dim iSYOKEI As Integer = 0
                    If M_SYSF_TB(85).PARA2 = "1" Then
                        PRT_PRTDATA(iY, 9) = M_ITEM.TAXRT & "%"                                     '税率
                        ' Integer division truncates the tax; an amount of 1,234 at rate 8 gives
                        ' 9,872 \ 100 = 98, and a tax-included amount of 1,332.
                        iSYOKEI = iKINGAKU * M_ITEM.TAXRT \ 100
                        PRT_PRTDATA(iY, 10) = iSYOKEI.ToString("#,0")                               '税額
                        PRT_PRTDATA(iY, 11) = (iKINGAKU + iSYOKEI).ToString("#,0")                  '税込金額
                    Else
                        PRT_PRTDATA(iY, 9) = ""                                                     '税率
                        ' Without tax, column 9 fills the spacer column and column 10 holds the
                        ' out reason. Column 11 is never written here, and it lies past
                        ' PRT_RETSU_CNT of 11.
                        PRT_PRTDATA(iY, 10) = D_IOSU_TB(I).D0140                                    '出庫理由
                    End If
                    P_KINGAKU += iKINGAKU
                    ' Without tax, iSYOKEI stays 0, so P_SYOKEI stays 0.
                    P_SYOKEI += iSYOKEI
                    '
                    iY += 1
                End If
            Next
            '
            '合計行
            PRT_PRTDATA(iY, 0) = ""                                                                 '連番
            ' The totals row is added even when no record qualified, so a run with no errors
            ' always leaves a count of at least 1.
            PRT_PRTDATA(iY, 1) = ""                                                                 '日
            PRT_PRTDATA(iY, 2) = ""                                                                 'ＪＡＮコード
            PRT_PRTDATA(iY, 3) = ""                                                                 '商品名
            PRT_PRTDATA(iY, 4) = ""                                                                 '部門
            PRT_PRTDATA(iY, 5) = ""                                                                 '原価
            PRT_PRTDATA(iY, 6) = "** 合計 **"                                                       '区分
            PRT_PRTDATA(iY, 7) = ""                                                                 '数量
            PRT_PRTDATA(iY, 8) = P_KINGAKU.ToString("#,0")                                          '金額
            '消費税項目(ﾏｽﾀｰ保守参照）
            If M_SYSF_TB(85).PARA2 = "1" Then
                PRT_PRTDATA(iY, 9) = ""
                PRT_PRTDATA(iY, 10) = P_SYOKEI.ToString("#,0")
                PRT_PRTDATA(iY, 11) = (P_KINGAKU + P_SYOKEI).ToString("#,0")
            Else
                PRT_PRTDATA(iY, 9) = ""
                PRT_PRTDATA(iY, 10) = ""
            End If
            iY += 1
            '
            '一覧明細行数を退避
            PRT_PRTDATA_CNT = iY

        Catch ex As Exception
            ERROR_MESSAGE("", "入出庫一覧表_集計", ex.Message)
            ' A count of 0 makes m_Pmax 0, and the print loop exits on its first row, so only the
            ' page headings are drawn.
            PRT_PRTDATA_CNT = 0
            rtn = 1
        End Try
        '
        '印刷ページ情報退避
        m_Page = 1                                                  '頁#
        ' Integer / gives a Double and Ceiling rounds up; 71 rows at 35 rows a page give 3 pages.
        m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)    '＃頁
        ' -1 marks that no row has been printed yet; the print routine overwrites it with the last
        ' row index it draws.
        PRT_PRTDATA_START = -1                                      '先頭行

        ' Returns 0, or 1 after a caught error.
        Return rtn
    End Function
    '----------------------------------------------------------------------------
    '　機能：入出庫一覧表 印刷
    '----------------------------------------------------------------------------
    Public Sub 入出庫一覧表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' One call draws the page that m_Page names. The routine reads m_Page but changes neither
        ' it nor e.HasMorePages.
        Try
            ' Far alignment makes text end at the x coordinate given, which is how right-aligned
            ' cells and the top-right items are placed.
            Dim S1 As New System.Drawing.StringFormat
            S1.Alignment = StringAlignment.Far
            '
            Dim 高さ As Integer
            Dim 左位置 As Integer
            Dim y1 As Integer = SYS_PRINT_TOP
            Dim x2 As Integer = 50
            Dim x3 As Integer = 1120
            Dim y2 As Integer = 755

            '見出し行‐出力
            高さ = y1
            ' The mode title starts at x2, and the condition text sits at a fixed x of 225. The
            ' print timestamp is right-aligned to x3.
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12), Brushes.Black, x2, 高さ)
            '条件
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, 高さ + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, x3, 高さ, S1)

            高さ += 22
            左位置 = x2
            '見出し行２
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, 左位置, 高さ)
            '頁
            e.Graphics.DrawString("PAGE " + CStr(m_Page) + "/" + CStr(m_Pmax), F(7), Brushes.Black, x3, 高さ, S1)
            高さ += 18

            e.Graphics.DrawLine(P1B, x2, 高さ, x3, 高さ)
            高さ += 3

            '見出し行‐出力
            左位置 = x2 + 10                                                       'LEFT
            ' The header loop uses the same stepping as the row loop so titles line up over their
            ' data. For a right-aligned cell, x first moves by the width and the text ends there,
            ' then a 5-unit gap is added. For a left-aligned cell, the text starts at x and x then
            ' moves by the width. Starting at 60, 連番 ends at 85 and 日付 starts its width from 90.
            For col_num As Integer = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(col_num).RNAME = "" Then
                ElseIf PRT_RETSU(col_num).RALGN = "R" Then
                    左位置 += PRT_RETSU(col_num).RHABA
                    e.Graphics.DrawString(PRT_RETSU(col_num).RNAME, F(8), Brushes.Black, 左位置, 高さ - 1, S1)
                    左位置 += 5
                ElseIf PRT_RETSU(col_num).RALGN = "L" Then
                    e.Graphics.DrawString(PRT_RETSU(col_num).RNAME, F(8), Brushes.Black, 左位置, 高さ - 1)
                    左位置 += PRT_RETSU(col_num).RHABA
                End If
            Next
            高さ += 12

            e.Graphics.DrawLine(P1B, x2, 高さ, x3, 高さ)
            高さ += 4

            Dim I As Integer
            Dim iGYO As Integer
            For iGYO = 0 To PRT_PRTDATA_GYOSU - 1
                I = (m_Page - 1) * PRT_PRTDATA_GYOSU + iGYO
                If I = PRT_PRTDATA_CNT Then
                    Exit For
                End If
                '
                高さ += 4
                左位置 = x2 + 10                                                           'LEFT
                For col_num As Integer = 0 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(col_num).RNAME = "" Then
                    ElseIf PRT_RETSU(col_num).RALGN = "R" Then
                        左位置 += PRT_RETSU(col_num).RHABA
                        e.Graphics.DrawString(PRT_PRTDATA(I, col_num), F(8), Brushes.Black, 左位置, 高さ, S1)
                        左位置 += 5
                    ElseIf PRT_RETSU(col_num).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_PRTDATA(I, col_num), F(8), Brushes.Black, 左位置, 高さ)
                        左位置 += PRT_RETSU(col_num).RHABA
                    End If
                Next
                '計
                If PRT_PRTLINE(I) = "S" Then
                    ' The rule is drawn at the row's text top, after the 4-unit gap, so it sits
                    ' just above the marked row.
                    e.Graphics.DrawLine(P1B, x2, 高さ, x3, 高さ)
                End If
                '
                高さ += 14
                ' When the loop ends, PRT_PRTDATA_START holds the last row index drawn on this
                ' page.
                PRT_PRTDATA_START = I
            Next
            '
            e.Graphics.DrawLine(P1B, x2, y2, x3, y2)
            '
        Catch ex As Exception
            ERROR_MESSAGE("", "入出庫一覧表_印刷", ex.Message)
        End Try
    End Sub

End Class
