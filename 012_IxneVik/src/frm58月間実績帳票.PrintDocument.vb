' Prints a form's reports through PrintDocument1, where SYS_PRINT_MODE picks which report is
' drawn. BeginPrint runs first: it sets the page count from the number of data rows, and when
' printing to a printer it adjusts the data for some modes and shows a print dialog to choose a
' page range. PrintPage then runs once per page, passes the page to that mode's drawing routine,
' and advances m_Page until it reaches m_Page_To. Both handlers share the module-level page
' counters and the PRT_PRTDATA rows.
Imports System.Drawing.Printing
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Try
            ' ページ番号の設定 '
            m_Page = 1
            ' 印刷する総ページ数を設定 '
            m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)

            ' 印刷ダイアログ（プレビュー表示の場合は表示しない）
            If e.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter = True Then
                Select Case SYS_PRINT_MODE
                    Case "レジ日計表（A4版）", "店舗会計明細"
                        ' Automatic printing leaves the handler before the dialog, so the page
                        ' range is not read from it.
                        If SYS_PRINT_AUTO = True Then
                            '印刷ダイアログを表示しない
                            Exit Sub
                        End If
                    Case "ＯＴＣ管理表"
                        ' Column 0 is rewritten in place: the no-supplier marker becomes blank, a
                        ' blank copies the row above, and anything else is cut to three
                        ' characters, so "ABC商事", "" becomes "ABC", "ABC", and a blank below the
                        ' marker stays blank.
                        For li_cnt = 0 To PRT_PRTDATA_CNT - 1
                            If PRT_PRTDATA(li_cnt, 0) = "※仕入先設定無し" Then
                                PRT_PRTDATA(li_cnt, 0) = ""
                            ElseIf PRT_PRTDATA(li_cnt, 0) = "" Then
                                PRT_PRTDATA(li_cnt, 0) = PRT_PRTDATA(li_cnt - 1, 0)
                            Else
                                PRT_PRTDATA(li_cnt, 0) = Mid(PRT_PRTDATA(li_cnt, 0), 1, 3)
                            End If
                        Next li_cnt
                    Case "ＯＴＣ仕入先別集計表"
                        ' ページ番号の設定 '
                        m_Page = 1
                        ' Before any page prints, the start index is reset to -1 and OLD_SHISETSU
                        ' is seeded from column 8 of the first row.
                        PRT_PRTDATA_START = -1
                        OLD_SHISETSU = PRT_PRTDATA(0, 8)
                        For li_cnt = 0 To PRT_PRTDATA_CNT - 1
                            If PRT_PRTDATA(li_cnt, 0) = "※仕入先設定無し" Then
                                PRT_PRTDATA(li_cnt, 0) = ""
                            ElseIf PRT_PRTDATA(li_cnt, 0) = "" Then
                                PRT_PRTDATA(li_cnt, 0) = PRT_PRTDATA(li_cnt - 1, 0)
                            Else
                                PRT_PRTDATA(li_cnt, 0) = Mid(PRT_PRTDATA(li_cnt, 0), 1, 3)
                            End If
                        Next li_cnt
                    Case "売掛金一覧", "患者売上一覧"
                        ' The running total is zeroed at the start of each printer job.
                        PRT_SSET_GOUKEI = 0
                    Case Else
                End Select
                TraceOut("プリンタダイアログを表示", 0)

                With PrintDialog1 '印刷ダイアログ
                    .AllowCurrentPage = False
                    .AllowPrintToFile = False
                    .PrintToFile = False
                    .AllowSelection = False
                    .AllowSomePages = True
                    .Document = PrintDocument1
                    .PrinterSettings = PrintDocument1.PrinterSettings
                    ' The dialog's page range is limited to 1..m_Pmax and starts out as all pages.
                    .PrinterSettings.MinimumPage = 1
                    .PrinterSettings.MaximumPage = m_Pmax
                    .PrinterSettings.FromPage = 1
                    .PrinterSettings.ToPage = m_Pmax
                    .ShowHelp = False
                    .ShowNetwork = True
                    .UseEXDialog = True
                    ' A cancelled dialog sets e.Cancel, but the range is still read back below.
                    If PrintDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then
                        e.Cancel = True
                    End If
                    m_Page_From = PrintDialog1.PrinterSettings.FromPage
                    m_Page_To = PrintDialog1.PrinterSettings.ToPage
                    ' The chosen range drives PrintPage: choosing 2–3 starts at page 2 and stops
                    ' after page 3.
                    m_Page = m_Page_From
                    Refresh()
                End With
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Select Case SYS_PRINT_MODE
            Case "レジ日計表（A4版）"
                ' This mode fixes its own layout (width 205, A4 portrait, 84 lines per page)
                ' before drawing each page.
                Call SET_RECEIPT_SIZE(48)
                '印字幅の設定'
                SYS_TENKEN_WIDTH = 205  'A4縦'
                SYS_TENKEN_KUBUN = 1    '1=A4縦'
                PRT_PAGE_GYOSU = 84     '印字行数'
                Call レジ日計表_印刷(e, 0)
                ' A range still at 1 is recomputed from PRT_DATA_COUNT after the first page: 200
                ' rows at 84 lines per page is 2.38, so 3 pages.
                If m_Page_To = 1 Then
                    ' 印刷する総ページ数を設定 '
                    m_Page_To = Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)
                End If
            Case "未収金一覧", "調剤売上一覧", "診療費売上一覧", "店舗会計明細", "クレジット一覧"
                Call 未収金一覧表_印刷(e, "")
            Case "キャッシュレス一覧"
                If M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                    Call 未収金一覧表_印刷(e, "")
                Else
                    Call 未収金一覧表_印刷(e, "")
                End If
            Case "受付順患者一覧", "請求順患者一覧"
                Call 未収金一覧表_印刷(e, "")
            Case "ＯＴＣ月別売上"
                Call ＯＴＣ月別売上_印刷(e)
            Case "ＯＴＣ管理表", "ＯＴＣ値引管理表"
                Call ＯＴＣ管理表_印刷(e)
            Case "ＯＴＣ仕入先別集計表"
                Call ＯＴＣ仕入先別集計表_印刷(e)
                ' ＯＴＣ仕入先別集計表_印刷 starts a page for each supplier and turns the page itself.
                Exit Sub
            Case "売上入金管理表"
                Call 売上入金管理表_印刷(e)
            Case "売掛金一覧", "患者売上一覧"
                Call 売掛金一覧表_印刷(e)
            Case "ＱＲコード決済一覧"
                Call ＱＲコード決済一覧表_印刷(e)
            Case "現金出納帳"
                Call 現金出納帳_印刷(e)
            Case "入金一覧"
                Call 入金一覧表_印刷(e)
            Case "仕入月報"
                Call 仕入月報_印刷(e)
                ' 仕入月報_印刷 turns the page (and prints its second half) itself.
                Exit Sub
            Case "月間実績集計"
                Call 月次実績集計_印刷(e)
            Case "売上仕入月報"
                Call 売上仕入月報_印刷(e)
            Case "日別調剤報酬", "保険種別別実績", "薬剤師別実績", "医療機関別実績"
                Call 調剤報酬レポート_印刷(e)
            Case "時間帯別実績"
                Call 時間帯別受付状況_印刷(e)
            Case "年齢・性別実績"
                Call 年齢別性別受付状況_印刷(e)
            Case "企画実績集計表"
                Call 企画実績集計表_印刷(e)
                ' 企画実績集計表_印刷 starts a page for each campaign and turns the page itself.
                Exit Sub
            Case "ポイント実績表"
                Call ポイント実績表_印刷(e)
            Case "入出庫一覧表"
                Call 入出庫一覧表_印刷(e)
            Case Else
        End Select
        ' The page is turned here for every mode that does not exit above: with m_Page 2 and
        ' m_Page_To 3, page 3 follows, and then 3 < 3 is false, so printing ends.
        If m_Page < m_Page_To Then
            m_Page = m_Page + 1
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
End Class
