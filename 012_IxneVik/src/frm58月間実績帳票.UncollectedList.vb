' Builds and prints an uncollected-payment list in two stages that share form-level fields. The
' preparation function fills the column definitions (PRT_RETSU, PRT_RETSU_CNT), the row text
' (PRT_PRTDATA), the per-row rule markers (PRT_PRTLINE) and the row count (PRT_PRTDATA_CNT). It
' takes its rows from records loaded by D_KAIN_GETALL, or from sample strings when the test
' checkbox is set. The print routine reads those fields on each PrintPage event and draws the
' header, the column titles and the rows belonging to page m_Page, so preparation must run before
' printing starts.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

#Region "FONT,PEN,BRUSH定義"
    'PRINT&PREVIEW&連結追加対応↑
#End Region
#Region "グリッド項目定義"
    '未収金一覧表用
#End Region

    '↓未収金一覧表用
    Public Function 未収金一覧表_集計_ALL(ByRef iSDay As String, ByRef iEDay As String, Optional ByRef iALL As String = "", Optional ByRef iJITEN As String = "") As Integer
        ' The print routine uses this 8-point font for both the column titles and the data rows.
        PRT_GYOU_FONT = F(8, "", "")
        Dim ret As Integer = 0
        Dim i_ret As Integer = 0

        ' Each entry holds a title, a width, an alignment ("L" or "R") and a sample string that
        ' test mode prints. i_ret counts entries, reaching 13 (indices 0 to 12).
        PRT_RETSU(i_ret).RNAME = "調剤日付" : PRT_RETSU(i_ret).RHABA = 60 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "9999/99/99" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "患者番号" : PRT_RETSU(i_ret).RHABA = 50 : PRT_RETSU(i_ret).RALGN = "R" : PRT_RETSU(i_ret).RTEST = "999999" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "患者氏名" : PRT_RETSU(i_ret).RHABA = 150 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "漢漢漢漢漢漢漢漢漢漢" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "生年月日" : PRT_RETSU(i_ret).RHABA = 60 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "H99/99/99" : i_ret += 1
        ' For any other SYS_GYOTAI value, this column's title is not assigned here. The printer
        ' skips columns whose title is empty, and such a column also takes no width.
        Select Case SYS_GYOTAI
            Case "薬局" : PRT_RETSU(i_ret).RNAME = "調剤日"
            Case "医事" : PRT_RETSU(i_ret).RNAME = "発行日"
        End Select
        PRT_RETSU(i_ret).RHABA = 70 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "9999年99月99日" : i_ret += 1
        Select Case SYS_GYOTAI
            Case "薬局" : PRT_RETSU(i_ret).RNAME = "受付番号"
            Case "医事" : PRT_RETSU(i_ret).RNAME = "伝票番号"
        End Select
        PRT_RETSU(i_ret).RHABA = 30 : PRT_RETSU(i_ret).RALGN = "R" : PRT_RETSU(i_ret).RTEST = "9999" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "保険種別" : PRT_RETSU(i_ret).RHABA = 70 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "後期高齢者" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "本人家族" : PRT_RETSU(i_ret).RHABA = 50 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "本人" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "負担金額" : PRT_RETSU(i_ret).RHABA = 60 : PRT_RETSU(i_ret).RALGN = "R" : PRT_RETSU(i_ret).RTEST = "9,999,999" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "未収金額" : PRT_RETSU(i_ret).RHABA = 60 : PRT_RETSU(i_ret).RALGN = "R" : PRT_RETSU(i_ret).RTEST = "9,999,999" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "未収理由" : PRT_RETSU(i_ret).RHABA = 230 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢漢" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "入金予定日" : PRT_RETSU(i_ret).RHABA = 70 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "9999/99/99" : i_ret += 1
        PRT_RETSU(i_ret).RNAME = "入金完了日" : PRT_RETSU(i_ret).RHABA = 65 : PRT_RETSU(i_ret).RALGN = "L" : PRT_RETSU(i_ret).RTEST = "9999/99/99" : i_ret += 1

        PRT_RETSU_CNT = i_ret

        ' Test mode builds 50 rows, with the row number in column 0 and sample text in the others.
        ' A totals row follows at index 50, with its label in column 7 and an amount in column 9,
        ' so PRT_PRTDATA_CNT ends at 51.
        If chkTEST.Checked = True Then
            PRT_PRTDATA_CNT = 50
            For gi As Integer = 0 To PRT_PRTDATA_CNT - 1
                For i As Integer = 0 To PRT_RETSU_CNT - 1
                    If i = 0 Then PRT_PRTDATA(gi, i) = gi + 1 Else PRT_PRTDATA(gi, i) = PRT_RETSU(i).RTEST
                Next
            Next
            For i As Integer = 0 To PRT_RETSU_CNT - 1
                If i = 7 Then PRT_PRTDATA(PRT_PRTDATA_CNT, i) = "未収金合計"
                If i = 9 Then PRT_PRTDATA(PRT_PRTDATA_CNT, i) = "9,999,999"
            Next
            PRT_PRTDATA_CNT += 1


        Else
            Try
                If D_KAIN_GETALL(cmbYYMM_MATSU.Text) = True Then
                    ' With no records, PRT_PRTDATA_CNT is set to 0 and both arrays keep whatever
                    ' they held before.
                    If D_KAIN_CNT > 0 Then

                        ' PRT_PRTLINE gets D_KAIN_CNT+1 slots. PRT_PRTDATA gets column indices 0
                        ' to 13, which covers all 13 defined columns.
                        ReDim PRT_PRTLINE(D_KAIN_CNT)
                        ReDim PRT_PRTDATA(D_KAIN_CNT, 13)
                        Dim gi As Integer
                        For gi = 0 To D_KAIN_CNT - 1
                            ' An empty marker draws no rule. In the print routine, "U" draws a
                            ' line above the row and "S" draws one through its top edge after the
                            ' text.
                            PRT_PRTLINE(gi) = ""   '明細用２行設定用-----ここに設定
                            ' Drops the first two characters of D0050 and joins characters 3–4,
                            ' 5–6 and 7–8 with slashes.
                            PRT_PRTDATA(gi, 0) = Mid(D_KAIN_TB(gi).D0050, 3, 2) & "/" & Mid(D_KAIN_TB(gi).D0050, 5, 2) & "/" & Mid(D_KAIN_TB(gi).D0050, 7, 2) '調剤日付
                            PRT_PRTDATA(gi, 1) = D_KAIN_TB(gi).D0030     '患者番号
                            PRT_PRTDATA(gi, 2) = D_KAIN_TB(gi).K0030     '氏名
                            PRT_PRTDATA(gi, 3) = BIRTHDAY(D_KAIN_TB(gi).K0060, D_KAIN_TB(gi).K0061, "/") '生年月日
                            PRT_PRTDATA(gi, 4) = D_KAIN_TB(gi).D0050     '発行日又は調剤日
                            PRT_PRTDATA(gi, 5) = D_KAIN_TB(gi).D0060 '伝票番号又は受付番号
                            PRT_PRTDATA(gi, 6) = HOKEN_SYUBETSU(D_KAIN_TB(gi).D0070) '保険種別
                            ' Codes "1" and "2" map to labels that begin with a full-width space.
                            ' Any other code leaves the cell blank.
                            Select Case D_KAIN_TB(gi).D0040   '本人、家族
                                Case Is = "1" : PRT_PRTDATA(gi, 7) = "　本人"
                                Case Is = "2" : PRT_PRTDATA(gi, 7) = "　家族"
                                Case Else : PRT_PRTDATA(gi, 7) = ""
                            End Select
                            PRT_PRTDATA(gi, 8) = D_KAIN_TB(gi).D0080   '負担金額
                            PRT_PRTDATA(gi, 9) = D_KAIN_TB(gi).D0100               '未収金額
                            PRT_PRTDATA(gi, 10) = D_KAIN_TB(gi).D0110               '未収理由
                            PRT_PRTDATA(gi, 12) = ""               '入金完了日
                        Next gi
                        ' When the For loop ends, gi equals D_KAIN_CNT, so the count matches the
                        ' number of records copied.
                        PRT_PRTDATA_CNT = gi
                    Else
                        PRT_PRTDATA_CNT = 0
                    End If
                End If

            Catch ex As Exception
                ' Errors are only reported. The function returns 0 on every path, including this
                ' one.
                ERROR_MESSAGE("", "未収金一覧表_集計_ALL", ex.Message)
            End Try
        End If

        Return ret
    End Function

    'PRINT&PREVIEW&連結追加対応↓
    Public Sub 未収金一覧表_印刷(e As System.Drawing.Printing.PrintPageEventArgs, Optional ByVal strMUKI As String = "横")
        'PRINT&PREVIEW&連結追加対応↑
        Try
            ' Far alignment makes DrawString treat x as the right edge of the text. It is used for
            ' right-aligned columns, the timestamp and the page number.
            Dim SF As New StringFormat
            SF.Alignment = StringAlignment.Far

            Dim g_gyou As Integer '1行目Y
            Dim PX As Integer = SYS_PRINT_TOP '行基準
            Dim gx As Integer = 50 '行ボックス基点
            Dim gd As Integer
            Dim mx As Integer
            ' gd is the right end of every horizontal rule and the x position of right-aligned
            ' header text. mx is the y position of the closing rule: "横" gives the landscape
            ' values, and anything else gives portrait.
            If strMUKI = "横" Then
                '↓A4横
                gd = 1120
                mx = 755
            Else
                gd = 780
                mx = 1100
            End If
            Dim gi As Integer
            Dim gCOL As Integer

            'ヘッダー部印刷
            gi = PX
            e.Graphics.DrawString("■" & SYS_PRINT_MODE, F(12, "", ""), Brushes.Black, gx, gi)
            e.Graphics.DrawString(SYS_PRINT_JYOKEN, F(9, "", ""), Brushes.Black, 225, gi + 3)
            e.Graphics.DrawString(Format(Now, "yyyy/MM/dd HH:mm"), F(6, "", ""), Brushes.Black, gd, PX, SF)
            gi += 22
            e.Graphics.DrawString(SYS_PRINT_JYOKEN2, F(9, "", ""), Brushes.Black, gx, gi)
            ' m_Page and m_Pmax are read here, not computed. m_Page also selects which rows are
            ' drawn below.
            e.Graphics.DrawString("PAGE " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, gd, gi, SF)
            gi += 18
            e.Graphics.DrawLine(P1B, gx, gi, gd, gi)
            '項目タイトル行
            gi += 3  'ROWまでに微調整
            Dim GYOU_FONT As System.Drawing.Font
            GYOU_FONT = PRT_GYOU_FONT
            gCOL = gx + 12

            ' Column x positions accumulate from left to right. A right-aligned column advances by
            ' its width first, draws so the text ends at that edge, and then adds a gap of 5. A
            ' left-aligned column draws first and then advances. For example, starting at 62,
            ' column 0 (L, 60) draws at 62 and moves to 122. Column 1 (R, 50) then ends its text
            ' at 172 and moves to 177.
            For c1 As Integer = 0 To PRT_RETSU_CNT - 1
                If PRT_RETSU(c1).RNAME <> "" Then
                    If PRT_RETSU(c1).RALGN = "R" Then
                        gCOL += PRT_RETSU(c1).RHABA
                        e.Graphics.DrawString(PRT_RETSU(c1).RNAME, GYOU_FONT, Brushes.Black, gCOL, gi - 1, SF)
                        gCOL += 5
                    End If
                    If PRT_RETSU(c1).RALGN = "L" Then
                        e.Graphics.DrawString(PRT_RETSU(c1).RNAME, GYOU_FONT, Brushes.Black, gCOL, gi - 1)
                        gCOL += PRT_RETSU(c1).RHABA
                    End If
                End If
            Next c1
            gi += 12
            e.Graphics.DrawLine(P1B, gx, gi, gd, gi)
            '印刷行
            gi += 4
            ' Each page shows the rows from (m_Page-1)*PRT_PRTDATA_GYOSU onward. For example, with
            ' 40 rows per page, page 2 shows rows 40 to 79. The loop exits once iREC reaches
            ' PRT_PRTDATA_CNT, so the last page stops at the final row.
            For c2 As Integer = 0 To PRT_PRTDATA_GYOSU - 1 '１行目:クラスレベル配列座標,２行目データ配列座標
                '改行時のループ行数='PRT_PRTDATA_GYOSUページの行数ではない
                Dim iREC As Integer = (m_Page - 1) * PRT_PRTDATA_GYOSU + c2
                If iREC = PRT_PRTDATA_CNT Then Exit For

                If PRT_PRTLINE(iREC) = "U" Then
                    e.Graphics.DrawLine(P1B, gx, gi, gd, gi)
                End If
                gi += 4
                ' Data rows start 2 units left of the title row, which begins at gx+12.
                gCOL = gx + 10 'ここが列位置基点
                For cX As Integer = 0 To PRT_RETSU_CNT - 1
                    If PRT_RETSU(cX).RNAME <> "" Then
                        If PRT_RETSU(cX).RALGN = "R" Then
                            gCOL += PRT_RETSU(cX).RHABA
                            e.Graphics.DrawString(PRT_PRTDATA(iREC, cX), GYOU_FONT, Brushes.Black, gCOL, gi, SF)
                            gCOL += 5
                        End If
                        If PRT_RETSU(cX).RALGN = "L" Then
                            e.Graphics.DrawString(PRT_PRTDATA(iREC, cX), GYOU_FONT, Brushes.Black, gCOL, gi)
                            gCOL += PRT_RETSU(cX).RHABA
                        End If
                    End If
                Next cX
                If PRT_PRTLINE(iREC) = "S" Then
                    e.Graphics.DrawLine(P1B, gx, gi, gd, gi)
                End If
                ' Each row advances 18 units in total, 4 before the text and 14 after it.
                gi += 14
            Next c2
            ' The closing rule is drawn at the fixed height mx, however many rows the page holds.
            e.Graphics.DrawLine(P1B, gx, mx, gd, mx)

        Catch ex As Exception
            ERROR_MESSAGE("", "未収金一覧表_印刷", ex.Message)
        End Try

    End Sub
End Class
