' Builds and prints a credit-card transaction list for this report form. The aggregation function
' fills the shared column definitions (PRT_RETSU) and a row-by-column string grid (PRT_PRTDATA).
' The grid comes from a joined database query over the selected date range, or from fixed sample
' values when the test checkbox is ticked. The print routine then takes one page's
' PrintPageEventArgs and draws a header and up to 53 rows from that grid. The two share form-level
' fields: PRT_RETSU_CNT, PRT_PRTDATA_CNT, PRT_PRTLINE, OLDKEY and m_Page, which the print routine
' treats as the index of the page's first row and advances after each page. The aggregation
' therefore has to run before the first page is drawn.
Option Strict Off
Option Explicit On

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 once the grid is filled and 1 when the query or the fill throws. The date range is
    ''' taken from SYS_PRINT_SDATE and SYS_PRINT_EDATE.
    ''' </summary>
    Function クレジット一覧表_集計(ByRef iSDay As String, ByRef iEDay As String) As Integer

        Dim sSQL As String
        Dim wGYOU As Integer
        Dim WRETU As Integer

        PRT_GYOU_FONT = F(8)


        'COLUMN情報設定
        WRETU = 0 : PRT_RETSU(WRETU).RNAME = "No" : PRT_RETSU(WRETU).RHABA = 30 : PRT_RETSU(WRETU).RALGN = "R" : PRT_RETSU(WRETU).RTEST = "999"
        ' Each entry holds the header text (RNAME), the width (RHABA), the alignment R or L
        ' (RALGN) and a sample value (RTEST) that only test mode uses. A column's position here is
        ' its column index in PRT_PRTDATA. Reordering means changing the fill loop below and the
        ' print routine too, because the print routine special-cases indexes 3 and 4, and test
        ' mode writes to 7 and 9.
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "処理日時" : PRT_RETSU(WRETU).RHABA = 100 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "2018/10/07 12:27:10"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "レシート番号" : PRT_RETSU(WRETU).RHABA = 60 : PRT_RETSU(WRETU).RALGN = "R" : PRT_RETSU(WRETU).RTEST = "9999"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "支払金額" : PRT_RETSU(WRETU).RHABA = 70 : PRT_RETSU(WRETU).RALGN = "R" : PRT_RETSU(WRETU).RTEST = "999,999,999"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "処理区分" : PRT_RETSU(WRETU).RHABA = 55 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "売上"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "支払方法" : PRT_RETSU(WRETU).RHABA = 30 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "一括"
        ' The name is a single space, not empty, so the print routine still lays out this column
        ' and advances past its width. The column carries the D0070 value.
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = " " : PRT_RETSU(WRETU).RHABA = 30 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "99"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "取消PCATﾚｼｰﾄNo" : PRT_RETSU(WRETU).RHABA = 90 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "18100700000127"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "PCATﾚｼｰﾄNo" : PRT_RETSU(WRETU).RHABA = 90 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "18100700000127"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "承認番号" : PRT_RETSU(WRETU).RHABA = 70 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "9999999"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "プランド" : PRT_RETSU(WRETU).RHABA = 60 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "Master"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "仕向先名" : PRT_RETSU(WRETU).RHABA = 100 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "(TOYOTA)"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "カード番号" : PRT_RETSU(WRETU).RHABA = 70 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "**1708(IC)"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "患者ID" : PRT_RETSU(WRETU).RHABA = 70 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "9999999999"
        WRETU = WRETU + 1 : PRT_RETSU(WRETU).RNAME = "患者名" : PRT_RETSU(WRETU).RHABA = 120 : PRT_RETSU(WRETU).RALGN = "L" : PRT_RETSU(WRETU).RTEST = "漢漢漢漢漢漢漢漢漢漢"
        ' The last increment turns WRETU from the last index (14) into the column count (15).
        WRETU = WRETU + 1

        '列数
        PRT_RETSU_CNT = WRETU

        'テスト
        If chkTEST.Checked = True Then

            ' Sample mode makes 50 rows, numbered 1 to 50 in column 0, with each other cell set to
            ' its column's RTEST. One extra row at index 50 follows, so the final count is 51.
            PRT_PRTDATA_CNT = 50
            For WGYOU = 0 To PRT_PRTDATA_CNT - 1
                For WRETU = 0 To PRT_RETSU_CNT - 1
                    If WRETU = 0 Then
                        PRT_PRTDATA(WGYOU, WRETU) = CStr(WGYOU + 1)
                    Else
                        PRT_PRTDATA(WGYOU, WRETU) = PRT_RETSU(WRETU).RTEST
                    End If
                Next
            Next

            ' The closing sample row writes only columns 7 and 9. Its other cells keep whatever
            ' the grid already held.
            For WRETU = 0 To PRT_RETSU_CNT - 1
                If WRETU = 7 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, WRETU) = "クレジット合計"
                ElseIf WRETU = 9 Then
                    PRT_PRTDATA(PRT_PRTDATA_CNT, WRETU) = "9,999,999"
                End If
            Next

            PRT_PRTDATA_CNT = PRT_PRTDATA_CNT + 1

        Else
            Try
                '問合せSQL文編集
                sSQL = ""
                ' D_DRANONOR.* already carries its own D0030, the receipt number read below, so the
                ' patient name from DM_KNJA.D0030 is aliased KNAME to keep the two apart.
                sSQL = sSQL & "SELECT D_DRANONOR.*, D_URIF.D1020, DM_KNJA.D0030 AS KNAME"  '2009/08/10変更(得意先コードの追加)
                ' The inner join on D0010, D0020 and D0030 lists only transactions that have a
                ' matching D_URIF row. The left join to DM_KNJA keeps rows whose D1020 has no
                ' master entry, and KNAME is then null.
                sSQL = sSQL & "  FROM(D_DRANONOR INNER JOIN D_URIF On (D_DRANONOR.D0030 = D_URIF.D0030) And (D_DRANONOR.D0020 = D_URIF.D0020) And (D_DRANONOR.D0010 = D_URIF.D0010)) LEFT JOIN DM_KNJA On D_URIF.D1020 = DM_KNJA.D0010"  '2009/08/10変更(LEFT OUTER JOINをS INNER JOIN D_URIF→LEFT JOIN DM_KNJAに変更)
                ' Equal start and end values give an equality test, otherwise an inclusive range.
                ' The values are compared as text, and single quotes are doubled so each value
                ' stays inside its literal.
                If SYS_PRINT_SDATE = SYS_PRINT_EDATE Then
                    sSQL = sSQL & " WHERE D_DRANONOR.D0010 =  '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                Else
                    sSQL = sSQL & " WHERE D_DRANONOR.D0010 >= '" & Replace(SYS_PRINT_SDATE, "'", "''") & "'"
                    sSQL = sSQL & "   AND D_DRANONOR.D0010 <= '" & Replace(SYS_PRINT_EDATE, "'", "''") & "'"
                End If

                RS_DM_RZPT = MSTDB.Execute(sSQL)

                ' ReDim discards the previous contents. Upper bounds of 2000 and 50 allow 2001
                ' rows. A 2002nd record raises an index error, which the Catch below turns into a
                ' return value of 1.
                ReDim PRT_PRTDATA(2000, 50)
                ReDim PRT_PRTLINE(2000)

                With RS_DM_RZPT
                    Dim iCNT As Short = 0
                    Do Until .EOF

                        ' An empty marker means no separator rule is drawn above this row. Its
                        ' amount and processing type are then printed only when it is the first
                        ' row of a page.
                        PRT_PRTLINE(iCNT) = ""

                        PRT_PRTDATA(iCNT, 0) = CStr(iCNT + 1)                                                                                                             'No
                        If IsDBNull(.Fields("D0160").Value) Then               '処理日時
                            PRT_PRTDATA(iCNT, 1) = ""
                        Else
                            PRT_PRTDATA(iCNT, 1) = .Fields("D0160").Value
                            '01／12 2019消費税対応 ↓
                        End If
                        If IsDBNull(.Fields("D0030").Value) Then               'レシート番号
                            PRT_PRTDATA(iCNT, 2) = ""
                        Else
                            PRT_PRTDATA(iCNT, 2) = .Fields("D0030").Value
                            '01／12 2019消費税対応 ↑
                        End If
                        If IsDBNull(.Fields("D0040").Value) Then               '支払金額
                            PRT_PRTDATA(iCNT, 3) = ""
                        Else
                            ' The value is converted to Integer and grouped. For example, 1234567
                            ' becomes "1,234,567" and 0 becomes "0".
                            PRT_PRTDATA(iCNT, 3) = CType(.Fields("D0040").Value, Integer).ToString("#,0") '2019/11/26
                        End If
                        If IsDBNull(.Fields("D0050").Value) Then               '処理区分
                            PRT_PRTDATA(iCNT, 4) = ""
                        Else
                            PRT_PRTDATA(iCNT, 4) = .Fields("D0050").Value
                        End If
                        '支払区分
                        Dim K0060 As String = ""
                        If IsDBNull(.Fields("D0060").Value) Then
                            K0060 = ""
                        Else
                            K0060 = .Fields("D0060").Value
                        End If
                        ' Only codes 10, 61 and 80 get a label. Any other code, or a null, leaves
                        ' column 5 as ReDim left it.
                        Select Case K0060
                            Case "10" : PRT_PRTDATA(iCNT, 5) = "一括"
                            Case "61" : PRT_PRTDATA(iCNT, 5) = "分割"
                            Case "80" : PRT_PRTDATA(iCNT, 5) = "リボ"
                        End Select
                        If IsDBNull(.Fields("D0070").Value) Then
                            PRT_PRTDATA(iCNT, 6) = ""
                        Else
                            ' The "#,#" format prints 1200 as "1,200" but turns 0 into an empty
                            ' string, unlike the "#,0" format used for the amount.
                            PRT_PRTDATA(iCNT, 6) = CType(.Fields("D0070").Value, Integer).ToString("#,#") '2019/12/24
                        End If
                        If IsDBNull(.Fields("D0080").Value) Then               '取消PCATﾚｼｰﾄNo
                            PRT_PRTDATA(iCNT, 7) = ""
                        Else
                            PRT_PRTDATA(iCNT, 7) = .Fields("D0080").Value
                        End If
                        If IsDBNull(.Fields("D0090").Value) Then               'PCATﾚｼｰﾄNo
                            PRT_PRTDATA(iCNT, 8) = ""
                        Else
                            PRT_PRTDATA(iCNT, 8) = .Fields("D0090").Value
                            '01／12 2019消費税対応 ↓
                        End If
                        If IsDBNull(.Fields("D0100").Value) Then               '承認番号
                            PRT_PRTDATA(iCNT, 9) = ""
                        Else
                            PRT_PRTDATA(iCNT, 9) = .Fields("D0100").Value
                            '01／12 2019消費税対応 ↑
                        End If
                        If IsDBNull(.Fields("D0150").Value) Then               'プランド
                            PRT_PRTDATA(iCNT, 10) = ""
                        Else
                            PRT_PRTDATA(iCNT, 10) = .Fields("D0150").Value
                        End If
                        If IsDBNull(.Fields("D0120").Value) Then               '仕向先名
                            PRT_PRTDATA(iCNT, 11) = ""
                        Else
                            PRT_PRTDATA(iCNT, 11) = .Fields("D0120").Value
                        End If
                        If IsDBNull(.Fields("D0130").Value) Then               'カード番号
                            PRT_PRTDATA(iCNT, 12) = ""
                        Else
                            PRT_PRTDATA(iCNT, 12) = .Fields("D0130").Value
                        End If
                        If IsDBNull(.Fields("D1020").Value) Then               '患者ID
                            PRT_PRTDATA(iCNT, 13) = ""
                        Else
                            ' Column 13 shows D1020 from D_URIF. Column 14 shows the DM_KNJA name
                            ' read through the KNAME alias.
                            PRT_PRTDATA(iCNT, 13) = .Fields("D1020").Value   '2009/08/10変更(「 .Fields("KNAME").Value → .Fields("D1020").Value」に変更)
                        End If
                        If IsDBNull(.Fields("KNAME").Value) Then               '患者名
                            PRT_PRTDATA(iCNT, 14) = ""
                        Else
                            PRT_PRTDATA(iCNT, 14) = .Fields("KNAME").Value
                        End If

                        ' The cursor moves first and iCNT is incremented afterwards, so iCNT ends
                        ' equal to the number of records copied.
                        .MoveNext()
                        iCNT = iCNT + 1

                    Loop
                    ' The print routine stops at this count, so it must exactly match the rows
                    ' filled.
                    PRT_PRTDATA_CNT = iCNT
                    .Close()
                End With


            Catch ex As Exception
                ' The error is reported, the recordset closed, and the function returns 1.
                ERROR_MESSAGE("", "D_DRANONOR_GET", ex.Message)
                ' The recordset is closed only when it exists and is still open, because the
                ' failure may have happened before or after Execute.
                If RS_DM_RZPT IsNot Nothing AndAlso RS_DM_RZPT.State = ADODB.ObjectStateEnum.adStateOpen Then RS_DM_RZPT.Close()
                Return 1
            End Try


        End If

        ' OLDKEY is cleared here. The print routine reloads it from the grid at the start of each
        ' page.
        OLDKEY = 0
        クレジット一覧表_集計 = 0

    End Function

    ''' <summary>
    ''' Draws one page, beginning at grid row m_Page. It stops after 53 rows, at the end of the
    ''' data, or at the first row whose column 0 differs from the page's first row. It then sets
    ''' m_Page to the next row to print.
    ''' </summary>
    Public Sub クレジット一覧表_印刷(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim GYOU As Integer
        Dim LEFT_ As Integer
        Dim RIGTH_ As Integer
        Dim BOTTOM_ As Integer
        Dim GRYOU As Integer
        Dim WTOP As Integer
        Dim WLINE As Integer
        Dim WCNT As Integer
        Dim TAITLE As Integer
        Dim SFORMAT As StringFormat '印字するデータのフォーマットを設定

        '2012/09/27
        Try
            ' Far alignment makes the x coordinate given to DrawString the right edge of the text.
            ' That is how right-aligned columns and the date and page texts are placed.
            SFORMAT = New StringFormat '印字するデータのフォーマットを設定
            SFORMAT.Alignment = StringAlignment.Far '印字データは右寄せ

            WTOP = SYS_PRINT_TOP   'プリンタ設定Ｙ先頭位置
            LEFT_ = 50          'プリンタ設定×左位置
            RIGTH_ = 780        'プリンタ設定×右位置
            BOTTOM_ = 1100      'ボトム位置（最下部）

            '＝＝＝＝＝印字可能な行数セット　ここから＝＝＝＝＝
            PRT_PRTDATA_GYOSU = 53
            '＝＝＝＝＝印字可能な行数セット　ここまで＝＝＝＝＝

            '======タイトル項目セットここから======
            WLINE = WTOP

            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12), Brushes.Black, LEFT_, WLINE)                               'タイトル
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9), Brushes.Black, 225, WLINE + 3)                                  '検索条件
            ' The timestamp is right-aligned against the right margin (780) on the title line.
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6), Brushes.Black, RIGTH_, WLINE, SFORMAT) '日付出力
            WLINE = WLINE + 22
            WCNT = LEFT_
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9), Brushes.Black, WCNT, WLINE)

            ' The value printed after PAGE is the same m_Page field that the body uses as its
            ' starting row index.
            e.Graphics.DrawString("PAGE " & CStr(m_Page) & " / " & CStr(m_Pmax), F(7), Brushes.Black, RIGTH_, WLINE, SFORMAT) 'ページ出力
            WLINE = WLINE + 18
            e.Graphics.DrawLine(P1B, LEFT_, WLINE, RIGTH_, WLINE)                                               '行線出力
            WLINE = WLINE + 3
            '列名称
            WCNT = LEFT_ + 10
            ' Worked example: WCNT starts at 60. "No" (R, width 30) moves WCNT to 90, is drawn
            ' ending at 90, and then a 5-unit gap gives 95. "処理日時" (L, 100) is drawn at 95 and
            ' moves WCNT to 195. "レシート番号" (R, 60) ends at 255 and leaves WCNT at 260. A column
            ' with an empty name is skipped without advancing.
            For GYOU = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(GYOU).RNAME <> "" Then
                    If PRT_RETSU(GYOU).RALGN = "R" Then
                        WCNT = WCNT + PRT_RETSU(GYOU).RHABA
                        e.Graphics.DrawString(PRT_RETSU(GYOU).RNAME, F(8), Brushes.Black, WCNT, WLINE - 1, SFORMAT)
                        WCNT = WCNT + 5
                    End If

                    If PRT_RETSU(GYOU).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(GYOU).RNAME, F(8), Brushes.Black, WCNT, WLINE - 1)
                        WCNT = WCNT + PRT_RETSU(GYOU).RHABA
                    End If
                End If
            Next

            WLINE = WLINE + 12
            e.Graphics.DrawLine(P1B, LEFT_, WLINE, RIGTH_, WLINE)       '行線出力

            '======タイトル項目セットここまで======

            '======ボディセットここから======
            WLINE = WLINE + 4
            ' The column 0 value of the page's first row becomes the key. Every later row on this
            ' page is compared against it.
            OLDKEY = CInt(PRT_PRTDATA(m_Page, 0))   'KEY退避

            For GYOU = 0 To PRT_PRTDATA_GYOSU - 1

                TAITLE = m_Page + GYOU

                '最後の頁だったら
                If TAITLE = PRT_PRTDATA_CNT Then
                    ' At the end of the data, TAITLE is stepped back to the last valid row, so
                    ' m_Page becomes PRT_PRTDATA_CNT after the loop.
                    TAITLE = TAITLE - 1
                    Exit For
                End If

                'キーブレイク処理
                If OLDKEY <> CDbl(PRT_PRTDATA(TAITLE, 0)) Then
                    ' A row whose column 0 differs from the key ends the page without being drawn.
                    ' Stepping back makes that row the first row of the next page.
                    TAITLE = TAITLE - 1
                    Exit For
                End If

                '2019／10 2019消費税対応 ↓
                If PRT_PRTLINE(TAITLE) = "U" Then
                    ' A row marked "U" gets a full-width rule above it.
                    e.Graphics.DrawLine(P1B, LEFT_, WLINE, RIGTH_, WLINE)
                End If
                '2019／10 2019消費税対応 ↑


                WLINE = WLINE + 4
                WCNT = LEFT_ + 10

                For GRYOU = 0 To PRT_RETSU_CNT - 1

                    ' The amount (column 3) and processing type (column 4) are drawn only on a
                    ' page's first row or a "U" row. They are drawn left-aligned at WCNT and
                    ' advance only by their width, with none of the 5-unit gap that right-aligned
                    ' columns add.
                    If GRYOU = 3 Then
                        If GYOU = 0 Or PRT_PRTLINE(TAITLE) = "U" Then
                            e.Graphics.DrawString(PRT_PRTDATA(TAITLE, GRYOU), F(8), Brushes.Black, WCNT, WLINE)
                        End If
                        WCNT = WCNT + PRT_RETSU(GRYOU).RHABA
                    ElseIf GRYOU = 4 Then
                        If GYOU = 0 Or PRT_PRTLINE(TAITLE) = "U" Then
                            e.Graphics.DrawString(PRT_PRTDATA(TAITLE, GRYOU), F(8), Brushes.Black, WCNT, WLINE)
                        End If
                        WCNT = WCNT + PRT_RETSU(GRYOU).RHABA
                    Else
                        If PRT_RETSU(GRYOU).RNAME <> "" Then
                            If PRT_RETSU(GRYOU).RALGN = "R" Then
                                WCNT = WCNT + PRT_RETSU(GRYOU).RHABA
                                e.Graphics.DrawString(PRT_PRTDATA(TAITLE, GRYOU), F(8), Brushes.Black, WCNT, WLINE, SFORMAT)
                                WCNT = WCNT + 5
                            End If
                            If PRT_RETSU(GRYOU).RALGN = "L" Then
                                e.Graphics.DrawString(PRT_PRTDATA(TAITLE, GRYOU), F(8), Brushes.Black, WCNT, WLINE)
                                WCNT = WCNT + PRT_RETSU(GRYOU).RHABA
                            End If
                        End If
                    End If
                Next

                ' Each row takes 18 units (4 before and 14 after), so 53 rows take 954 units below
                ' the header.
                WLINE = WLINE + 14
            Next

            ' Example: a page starting at row 0 that draws all 53 rows leaves TAITLE at 52, so the
            ' next page starts at 53.
            m_Page = TAITLE + 1
            ' The closing rule is always drawn at the fixed bottom position of 1100, however many
            ' rows were printed.
            e.Graphics.DrawLine(P1B, LEFT_, BOTTOM_, RIGTH_, BOTTOM_)       '最下部行線出力

            '======ボディセットここまで======

            '======データ項目セットここまで======

            Exit Sub
        Catch ex As Exception
            ' A drawing error is reported and the page ends early. m_Page keeps whatever value it
            ' had reached before the error.
            ERROR_MESSAGE("", "クレジット一覧表_印刷", ex.Message)  '2013/01/09
        End Try

    End Sub
End Class
