' Prints and previews the business slips that the wider program prepares in shared global state:
' delivery-note sheets, support renewal invoices and receipts, quotations, store transfer slips
' and cash slips. The buttons set the page-mode fields and call PRINT_SYORI, which picks the
' printer and A4 paper and then either calls Print or opens the preview window. The PrintDocument
' events take over from there. BeginPrint shows the printer dialog and resets the counters,
' PrintPage sends each page to a layout routine chosen by SYS_DEN_NAME and decides whether another
' page follows, and EndPrint marks a receipt as printed. Nearly every layout routine finishes by
' calling one of the shared table routines, which read m_currentPage to choose which detail rows
' to draw. The caller learns the outcome from frm64納品書印刷_RET after the form closes.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports ADODB
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms

''' <summary>
''' Every page-layout routine reads its data from module-level globals, not from parameters. The
''' fields below carry paging state between successive PrintPage events of a single print or preview
''' run, so their values must stay consistent across those events.
''' </summary>
Public Class frm64売掛_納品書
    ''' <summary>
    ''' One-based number of the detail page being drawn. PRINT_SYORI sets it to 0, and PrintPage
    ''' raises it before drawing. MEISAI_PRINT takes rows starting at (m_currentPage - 1) ×
    ''' rows-per-page and prints the totals only when this is 1.
    ''' </summary>
    Dim m_currentPage As Integer = 0
    ''' <summary>
    ''' Number of detail pages in the run. PRINT_SYORI sets it to Ceiling(row count / 5) for 納品書 and
    ''' to 1 for every other type, and the A4 page forces it to 1. It is compared with m_currentPage
    ''' to set HasMorePages, and a value above 1 adds "( n/m )" after the slip number.
    ''' </summary>
    Dim m_MaxPage As Integer = 0
    ''' <summary>
    ''' Table rows per copy. Each layout routine sets it before it calls a table routine, and
    ''' IDOU_MEISAI_PRINT also uses it to work out the row index.
    ''' </summary>
    Dim m_LineSuu As Integer = 0
    ''' <summary>
    ''' Toggle between 0 and 1 that makes PrintPage draw each detail page twice when KAKE_SSET.D0110
    ''' = "1": the 納品書 set first, then a receipt for the same page.
    ''' </summary>
    Dim m_Ryosyu As Integer = 0
    ''' <summary>
    ''' When 1, PrintPage draws only the single A4 invoice page. The buttons set it before each
    ''' PRINT_SYORI call: 0 for the normal run and 1 for the second run that happens when
    ''' KAKE_SSET.D0140 = "1".
    ''' </summary>
    Dim m_A4Den As Integer = 0
    ''' <summary>
    ''' Becomes 1 once the cover-letter page has been drawn in the current run, so that page appears
    ''' only at the start. The buttons and BeginPrint set it back to 0.
    ''' </summary>
    Dim m_Okuri As Integer = 0

    ''' <summary>
    ''' The layout routines share P1. Whenever one switches P1 to Dash or DashDot to draw a cut
    ''' line, it switches it back to Solid straight after, so that the next table rules come out
    ''' solid. P1G draws the light-grey envelope outline on the cover letter.
    ''' </summary>
    Dim P1 As New Pen(Color.Black, 1)
    Dim P1G As New Pen(Color.LightGray, 1)
    Dim P2 As New Pen(Color.Black, 2)

    ''' <summary>
    ''' Sets up the form before it is shown. It rescales the button images for the display factor,
    ''' sets the default result to "CANCEL", sets the title, and shows the copies box only for
    ''' delivery notes.
    ''' </summary>
    Private Sub frmREPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A factor of exactly 1 or 0.95 leaves the images and the form as they are. Any other
        ' SYS_BAI_RITSU passes all four button images to Magnify with bicubic interpolation, then
        ' calls resizeForm against frm00MAIN.
        If (SYS_BAI_RITSU <> 1) And (SYS_BAI_RITSU <> 0.95) Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnEND.Image = Magnify(btnEND.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        lblERRMSG.Text = ""
        ' The caller reads this after the form closes. It stays "CANCEL" unless btnPRINT_Click
        ' sets "OK", the preview confirmation sets "PRINT", or BeginPrint sets "PRINT" after the
        ' printer dialog is confirmed.
        frm64納品書印刷_RET = "CANCEL"

        ' The three listed kubun values are shown as the title exactly as written. Every other
        ' caller gets the document name followed by " 印刷".
        Select Case SYS_FORM_NAME_KUBUN
            Case "納品書再印刷", "ＯＮレジサポート契約更新請求書 印刷", "ＯＮレジサポート契約更新領収書 印刷"
                lblTITLE.Text = SYS_FORM_NAME_KUBUN
            Case Else
                lblTITLE.Text = SYS_DEN_NAME + " 印刷"
        End Select

        'btnFOCUS位置の初期化
        btnFOCUS.Top = 500

        '印刷部数
        pnlBUSU.Visible = False
        ' Only delivery notes let the user choose the number of copies. The box defaults to 1, and
        ' PRINT_SYORI reads txtBUSU only in its 納品書 branch.
        Select Case SYS_DEN_NAME
            Case "納品書"
                txtBUSU.Text = 1
                pnlBUSU.Visible = True
            Case Else
        End Select

        ' With SYS_CANCEL_KUBUN = 1 the cancel button shows the end button's picture. Its click
        ' behaviour does not change: it still only closes the form.
        If SYS_CANCEL_KUBUN = 1 Then
            btnCANCEL.Image = btnEND.Image
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Esc cancels, F4 prints and F5 previews. The key event args are passed on
    ''' as the EventArgs, and the handlers never read them.
    ''' </summary>
    Private Sub frm59PRINT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F4
                btnPRINT_Click(sender, e)
            Case Keys.F5
                btnPREVIEW_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Runs the print path for the current document. A quotation goes to preview instead. An
    ''' already printed receipt is refused. Any other document is printed on printer "2", and again
    ''' as an A4 page on printer "1" when KAKE_SSET.D0140 = "1".
    ''' </summary>
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        TraceOut(SYS_DEN_NAME + "印刷　クリック")
        btnFOCUS.Focus()

        m_Okuri = 0

        lblERRMSG.Text = ""

        ' Even from the Print button, a quotation opens the preview on printer "1" and returns at
        ' once, so the result stays as it was and the form stays open.
        If SYS_DEN_NAME = "見積書" Then
            m_A4Den = 0
            PRINT_SYORI("PREVIEW", "1")
            Exit Sub
        End If

        ' D_OSHI.D0110 is set to "1" by EndPrint after a receipt run, so a second print attempt in
        ' the same session stops here with the message "印刷済みです。".
        If SYS_DEN_NAME = "領収書" Then
            If D_OSHI.D0110 = "1" Then
                lblERRMSG.Text = "印刷済みです。"
                Exit Sub
            End If
        End If

        'プリンター1印刷
        m_A4Den = 0

        ' The first run always uses the printer in M_SYSF_TB(71).PARA3 and the normal layouts.
        ' Setting m_A4Den to 1 makes the second run (M_SYSF_TB(71).PARA1) produce just the A4
        ' invoice page.
        PRINT_SYORI("PRINT", "2")

        If KAKE_SSET.D0140 = "1" Then
            m_A4Den = 1
            PRINT_SYORI("PRINT", "1")
        End If

        ' This replaces the "PRINT" that BeginPrint may have set. Because PRINT_SYORI returns no
        ' status, the caller sees "OK" whenever this button gets this far.
        frm64納品書印刷_RET = "OK"
        Me.Close()

    End Sub

    ''' <summary>
    ''' Same routing as btnPRINT_Click, but both runs go to the preview window. Afterwards, delivery
    ''' notes ask the user to confirm before the form closes, and the listed slip types close only
    ''' if printing was confirmed from inside the preview.
    ''' </summary>
    Private Sub btnPREVIEW_Click(sender As Object, e As EventArgs) Handles btnPREVIEW.Click
        TraceOut(SYS_DEN_NAME + "プレビュー表示　クリック")
        btnFOCUS.Focus()

        ' Only the button clears the cover-letter flag for previews, because BeginPrint returns
        ' early when the print action is a preview. This reset lets the first preview start with
        ' the cover letter. The A4 preview that follows finds m_Okuri already at 1 and does not
        ' repeat it.
        m_Okuri = 0

        lblERRMSG.Text = ""

        If SYS_DEN_NAME = "見積書" Then
            m_A4Den = 0
            PRINT_SYORI("PREVIEW", "1")
            Exit Sub
        End If

        If SYS_DEN_NAME = "領収書" Then
            If D_OSHI.D0110 = "1" Then
                lblERRMSG.Text = "印刷済みです。"
                Exit Sub
            End If
        End If

        'プリンター1印刷
        m_A4Den = 0

        PRINT_SYORI("PREVIEW", "2")

        If KAKE_SSET.D0140 = "1" Then
            m_A4Den = 1
            PRINT_SYORI("PREVIEW", "1")
        End If

        ' Two confirmations, passed to frm92選択 through the frm92KAKUNIN_* globals. Those values
        ' must be set before ShowDialog, and frm92KAKUNIN_STS is read after it returns. "YES" to
        ' both sets the result to "PRINT" and closes the form. A "NO" at either step leaves the
        ' form open so the user can try again.
        Select Case SYS_DEN_NAME
            Case "納品書"
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "納品書を印刷しましたか？"
                frm92KAKUNIN_MSG2 = "　はい：印刷済　　いいえ：印刷画面に戻る"
                frm92KAKUNIN_MSG3 = ""

                Dim frm92 As New frm92選択
                frm92.ShowDialog()
                If frm92KAKUNIN_STS = "YES" Then
                    ' In reprint mode the second question about posting the sale is never asked.
                    ' The form closes and keeps whatever result it had, which is "CANCEL" unless
                    ' the user printed from inside the preview.
                    If SYS_FORM_NAME_KUBUN = "納品書再印刷" Then
                        Me.Close()
                        Exit Sub
                    End If
                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "売掛計上しますか？"
                    frm92KAKUNIN_MSG2 = "　はい：計上　　いいえ：戻る"
                    frm92KAKUNIN_MSG3 = ""

                    Dim frm92b As New frm92選択
                    frm92b.ShowDialog()
                    If frm92KAKUNIN_STS = "YES" Then
                        frm64納品書印刷_RET = "PRINT"
                        Me.Close()
                        Exit Sub
                    End If
                End If
            ' For these slips the preview itself does not close the form. It closes only when
            ' BeginPrint has set "PRINT", which happens after the user prints from the preview
            ' window and confirms the printer dialog.
            Case "店間移動伝票", "入金伝票", "入金伝票(取消)", "出金伝票", "出金伝票(取消)", "仮払金申請書"
                If frm64納品書印刷_RET = "PRINT" Then
                    Me.Close()
                End If
            Case Else
        End Select

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' strMODE is "PRINT" or "PREVIEW", and strPRKBN picks the printer: "1" uses
    ''' M_SYSF_TB(71).PARA1 and "2" uses PARA3. Any other printer code keeps the previous printer
    ''' name. Any other mode sets up the paper and then does nothing. Exceptions go to
    ''' ERROR_MESSAGE, and the Finally block always restores the cursor and clears the status label.
    ''' </summary>
    Private Sub PRINT_SYORI(strMODE As String, strPRKBN As String)
        btnFOCUS.Focus()

        Try

            lblERRMSG.Text = "印刷中"
            ' Lets the form repaint so that "印刷中" shows before the blocking print or preview work
            ' starts.
            Application.DoEvents() '処理を譲る

            Cursor = Cursors.WaitCursor
            ' Preview runs never reach the reset in BeginPrint, so this is where each run restarts
            ' at page 0.
            m_currentPage = 0

            Select Case SYS_DEN_NAME
                Case "納品書"
                    Dim intTAX1 As Integer
                    ' Appends "（name）" to the item text of rows whose D1020 is non-zero and whose
                    ' D0050 is 1, 2 or 3, provided DM_KNJA_GET finds the record. URIAGE_MEISAI is
                    ' changed in place, so the suffix check stops a repeated print or preview from
                    ' adding it twice. For example, "Item" with D0030 "A" becomes "Item（A）" once
                    ' and then stays that way.
                    For intTAX1 = 0 To URIAGE_MEISAI_CNT - 1
                        If URIAGE_MEISAI(intTAX1).D1020 <> 0 Then
                            If URIAGE_MEISAI(intTAX1).D0050 = 1 Or URIAGE_MEISAI(intTAX1).D0050 = 2 Or URIAGE_MEISAI(intTAX1).D0050 = 3 Then
                                If DM_KNJA_GET(URIAGE_MEISAI(intTAX1).D1020) Then
                                    Dim strNAME As String = "（" & DM_KNJA.D0030 & "）"
                                    If Strings.Right(URIAGE_MEISAI(intTAX1).D0070, strNAME.Length) <> strNAME Then
                                        URIAGE_MEISAI(intTAX1).D0070 += strNAME
                                    End If
                                End If
                            End If
                        End If
                    Next
                    ' Five rows fit in each copy of the three-copy sheet. The division here is
                    ' floating-point, so 12 rows gives Ceiling(2.4) = 3 pages, 10 rows gives 2,
                    ' and 0 rows gives 0. With 0, PrintPage still draws one page, because it ends
                    ' only when m_currentPage is no longer below m_MaxPage.
                    m_MaxPage = Math.Ceiling(URIAGE_MEISAI_CNT / 5)

                    '部数
                    If IsNumeric(txtBUSU.Text) Then
                        ' With Option Strict Off the text is converted to the Short copy count. If
                        ' the text is not numeric, the count set by any earlier run is kept.
                        PrintDocument1.PrinterSettings.Copies = txtBUSU.Text
                    End If
                Case Else
                    m_MaxPage = 1
            End Select

            'プリンタに印刷

            PrintDocument1.DefaultPageSettings.Landscape = False
            Select Case strPRKBN
                Case "1"
                    PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(71).PARA1
                Case "2"
                    PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(71).PARA3
            End Select

            ' Every paper size whose kind is A4 or whose name is "A4" is assigned, so the last
            ' match in the printer's list wins. If nothing matches, a message box is shown and
            ' nothing is printed or previewed.
            Dim kind As PaperKind = PaperKind.A4 'A4用紙を指定
            Dim s As PaperSize
            Dim paper_check As Boolean = False
            For Each s In PrintDocument1.PrinterSettings.PaperSizes
                If s.Kind = kind Or s.PaperName = "A4" Then
                    PrintDocument1.DefaultPageSettings.PaperSize = s
                    paper_check = True
                End If
            Next
            '用紙が選択出来る場合
            If paper_check = True Then
                Select Case strMODE
                    Case "PRINT"
                        ' Print raises BeginPrint, which can still cancel everything through the
                        ' printer dialog. PrintPage then runs once for each page until
                        ' HasMorePages is False.
                        PrintDocument1.Print()
                    Case "PREVIEW"

                        ' The preview window fills the primary screen's working area at 120 %
                        ' zoom. Any exception thrown while it is open is swallowed, so the Finally
                        ' block below still runs.
                        Dim rect As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
                        With PrintPreviewDialog1
                            .Document = PrintDocument1
                            .Top = -1
                            .ShowIcon = True
                            .UseAntiAlias = True
                            .StartPosition = FormStartPosition.CenterParent
                            .SetBounds(0, 0, rect.Width, rect.Height)
                            .PrintPreviewControl.Zoom = 1.2
                        End With

                        Try
                            PrintPreviewDialog1.ShowDialog(Me)
                        Catch ex As Exception
                        End Try

                End Select
            Else
                MessageBox.Show("指定の用紙サイズが設定できませんでした。")
            End If

        Catch ex As Exception

            ERROR_MESSAGE("frm64売掛_納品書", "btnPRINT_Click", ex.Message)

        Finally

            Cursor = Cursors.Default

            lblERRMSG.Text = ""

        End Try

    End Sub

    ''' <summary>
    ''' Handles only a real print, meaning Print() from PRINT_SYORI or the print button inside the
    ''' preview window. Preview rendering leaves at the Else branch, so the printer dialog, the
    ''' counter reset and the "PRINT" result happen only for paper output. Any exception is
    ''' swallowed, and the run then goes on.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Dim printDlg As PrintDialog
        Try
            If e.PrintAction = PrintAction.PrintToPrinter Then
                TraceOut("プリンタダイアログを表示")
                printDlg = Me.PrintDialog1
                '印刷する情報の一部をダイアログから取得できないようにする
                printDlg.AllowCurrentPage = False
                printDlg.AllowPrintToFile = False
                printDlg.PrintToFile = False
                printDlg.AllowSelection = False
                printDlg.AllowSomePages = False

                'プリンタダイアログの初期値指定
                printDlg.Document = Me.PrintDocument1
                ' Sharing the document's PrinterSettings makes the dialog open on the printer and
                ' copy count chosen in PRINT_SYORI, and any change the user makes flows back into
                ' the job.
                printDlg.PrinterSettings = PrintDocument1.PrinterSettings
                printDlg.ShowHelp = False
                printDlg.ShowNetwork = True

                'ダイアログを表示
                printDlg.UseEXDialog = True
                '[印刷]ボタンが押されなかったら、印刷をキャンセルする
                If (Me.PrintDialog1.ShowDialog(Me) <> DialogResult.OK) Then
                    e.Cancel = True
                    Exit Sub
                Else
                    TraceOut("印刷を選択")
                End If
            Else
                Exit Sub
            End If

            'ページ番号のクリア 
            m_currentPage = 0
            m_Ryosyu = 0
            m_Okuri = 0

            'キャンセルボタンが押されなかった時の処理
            frm64納品書印刷_RET = "PRINT"

            Me.Refresh()
        Catch ex As Exception  'エラー時処理

        End Try
    End Sub


    ''' <summary>
    ''' The checks run in a fixed order: the cover letter, then the single A4 page, then the
    ''' note/receipt toggle, then drawing by document type, and finally the more-pages decision.
    ''' Moving the cover-letter check lower would add a cover to every page. Moving the A4 check
    ''' lower would send the A4 run through the normal layouts.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        '送り状
        If KAKE_SSET.D0150 = "1" Then
            If m_Okuri = 0 Then
                m_Okuri = 1
                SEIKYU_SYO_KAGAMI(40, 80, e)
                e.HasMorePages = True
                Exit Sub
            End If
        End If

        ' The A4 run forces page 1 of 1. MEISAI_PRINT therefore takes rows 0 to 29 and prints the
        ' totals, and the run always ends after this single page.
        If KAKE_SSET.D0140 = "1" Then
            If m_A4Den = 1 Then
                m_currentPage = 1
                m_MaxPage = 1
                A4DENPYO(sender, e)
                e.HasMorePages = False
                Exit Sub
            End If
        End If
        '領収書事前印刷
        If m_Ryosyu = 0 Then
            m_currentPage += 1
            If KAKE_SSET.D0110 = "1" Then
                m_Ryosyu += 1
            End If
        Else
            m_Ryosyu = 0
        End If
        Select Case SYS_DEN_NAME
            Case "納品書"
                ' Forcing kubun 2 makes NOUHIN_SYO_PRINT put the invoice title on the middle copy.
                ' It also makes RYOSYU_SYO_PRINT go down its second path. The value stays in the
                ' global after printing.
                SYS_DEN_KUBUN = 2
                If KAKE_SSET.D0110 = "1" And m_Ryosyu = 0 Then
                    RYOSYU_SYO_PRINT(sender, e)
                Else
                    NOUHIN_SYO_PRINT(sender, e)
                End If
            Case "請求書"
                SEIKYU_SYO(sender, e)
            Case "領収書"
                SEIKYU_SYO(sender, e)
            Case "見積書"
                MITSUMORI_SYO(sender, e)
            Case "店間移動伝票"
                IDOU_DENPYOU_PRINT(sender, e)
            Case "入金伝票", "入金伝票(取消)", "出金伝票", "出金伝票(取消)", "仮払金申請書", "仮払経費精算書"
                NYUSYUKKIN_DENPYOU_PRINT(sender, e)
            Case Else
        End Select

        ' The run goes on while detail pages remain. After the last page it goes on only while the
        ' toggle is 1, because the receipt half of that page still needs its own sheet.
        If m_currentPage < m_MaxPage Then
            e.HasMorePages = True
        Else
            If m_Ryosyu = 0 Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' After a receipt run, the receipt row in D_OSHI is flagged as printed, and the in-memory copy
    ''' is updated too so the button guard works without reloading. The handler never looks at the
    ''' print action, so it applies to every run that raises EndPrint.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        Select Case SYS_DEN_NAME
            Case "領収書"
                Dim strSQL As String = ""

                strSQL = ""
                strSQL += "UPDATE D_OSHI"
                strSQL += "   SET D0110  = '1'"
                ' D0010 is placed into the SQL without quotes, so the statement relies on it being
                ' numeric.
                strSQL += " WHERE D0010  =  " & D_OSHI.D0010
                D_OSHI.D0110 = "1"

                MSTDB.Execute(strSQL)


            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Draws three copies on one sheet, with tops at 30, 410 and 800, and dashed cut lines at 380
    ''' and 765. When URIAGE_MAIN.FLAG2 = "1" the return titles are used, REPORT_WRITE is called
    ''' first, and the routine returns before the normal titles. Kubun 1 labels the middle copy as a
    ''' receipt and kubun 2 labels it as an invoice. Any other kubun draws nothing.
    ''' </summary>
    Private Sub NOUHIN_SYO_PRINT(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Select Case SYS_DEN_KUBUN
            Case 1
                If URIAGE_MAIN.FLAG2 = "1" Then
                    REPORT_WRITE("売掛返品伝票", 0, "WM", 0)
                    SYS_DENPYO_TITLE = "納品書[返品]"
                    NOUHIN_SYO(30, 80, e)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                    e.Graphics.DrawLine(P1, 5, 380, 990, 380)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                    SYS_DENPYO_TITLE = "請求書[返品]"
                    NOUHIN_SYO(410, 80, e)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                    e.Graphics.DrawLine(P1, 5, 765, 990, 765)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                    SYS_DENPYO_TITLE = "納品書[返品] (控)"
                    NOUHIN_SYO(800, 80, e)
                    Exit Sub

                End If


                SYS_DENPYO_TITLE = "納　品　書"
                NOUHIN_SYO(30, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 380, 990, 380)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                SYS_DENPYO_TITLE = "領　収　書"
                NOUHIN_SYO(410, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 765, 990, 765)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                SYS_DENPYO_TITLE = "納品書(控)"
                NOUHIN_SYO(800, 80, e)

            Case 2
                If URIAGE_MAIN.FLAG2 = "1" Then
                    REPORT_WRITE("売掛返品伝票", 0, "WM", 0)
                    SYS_DENPYO_TITLE = "納品書[返品]"
                    NOUHIN_SYO(30, 80, e)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                    e.Graphics.DrawLine(P1, 5, 380, 990, 380)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                    SYS_DENPYO_TITLE = "請求書[返品]"
                    NOUHIN_SYO(410, 80, e)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                    e.Graphics.DrawLine(P1, 5, 765, 990, 765)
                    P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                    SYS_DENPYO_TITLE = "納品書[返品] (控)"
                    NOUHIN_SYO(800, 80, e)
                    Exit Sub

                End If


                SYS_DENPYO_TITLE = "納　品　書"
                NOUHIN_SYO(30, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 380, 990, 380)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                SYS_DENPYO_TITLE = "請　求　書"
                NOUHIN_SYO(410, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 765, 990, 765)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid

                SYS_DENPYO_TITLE = "納品書(控)"
                NOUHIN_SYO(800, 80, e)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Draws the support-renewal invoice or receipt on one page. The issuer block is literal text,
    ''' and a six-row table holds the fee lines. Each line's tax is 10 % of its amount. For example,
    ''' 3 years gives 12,000 × 3 = 36,000, tax 3,600 and total 39,600. Adding the 1,200-per-year
    ''' loaner line gives 3,600 + 360, so the totals become 39,600, 3,960 and 43,560.
    ''' </summary>
    Private Sub SEIKYU_SYO(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        If SYS_DEN_NAME = "請求書" Then
            SYS_DENPYO_TITLE = "請　求　書"
        Else
            SYS_DENPYO_TITLE = "領　収　書"
        End If
        Dim intTOP As Integer = 50

        Dim intLEFT As Integer = 80

        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat
        m_LineSuu = 5

        ff.Alignment = StringAlignment.Far

        Dim intX As Integer
        Dim intY As Integer

        ' As in every layout routine in this class, intX carries the vertical position and intY
        ' the horizontal one, so DrawString always receives (intY, intX).
        intX = intTOP
        intY = intLEFT

        '契約年数
        Dim intNEN As Integer
        ' An invoice takes its year count from SYS_KEIYAKU_KIKAN. A receipt takes it from the
        ' stored D_OSHI.D0100 through CInt, so non-numeric data throws, and the exception surfaces
        ' through Print into PRINT_SYORI's handler.
        If SYS_DEN_NAME = "請求書" Then
            intNEN = SYS_KEIYAKU_KIKAN
        Else
            intNEN = CInt(D_OSHI.D0100)
        End If
        'タイトル
        e.Graphics.DrawString(SYS_DENPYO_TITLE, F(16), Brushes.Black, intY + 272, intX)
        intX += 5
        '
        e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(7), Brushes.Black, intY, intX)
        intX += 11
        e.Graphics.DrawString(M_SYSF_TB(290).PARA2, F(9), Brushes.Black, intY, intX)
        If M_SYSF_TB(290).PARA3 <> "" Then
            intX += 13
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(9), Brushes.Black, intY, intX)
        End If
        intX += 14
        ' When LenB of the addressee is under 45, it is drawn at size 10 and "御中" sits in a fixed
        ' column 330 to the right. Longer names drop to size 9 with "御中" appended, so the two
        ' cannot overlap.
        If LenB(M_SYSF_TB(290).PARA1) < 45 Then
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(10), Brushes.Black, intY, intX)
            e.Graphics.DrawString("御中", F(9), Brushes.Black, intY + 330, intX + 2)
        Else
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1 & " 御中", F(9), Brushes.Black, intY, intX)
        End If

        intX += 15
        e.Graphics.DrawLine(P1, intY, intX, intY + 360, intX)
        '日付
        intX = intTOP
        If SYS_DEN_NAME = "請求書" Then
            e.Graphics.DrawString(Now.ToString("yyyy年 MM月 dd日"), F(8), Brushes.Black, intY + 650, intX, ff)
        Else
            e.Graphics.DrawString(CDate(D_OSHI.D0040).ToString("yyyy年 MM月 dd日"), F(8), Brushes.Black, intY + 650, intX, ff)
        End If
        intX += 46
        ' The issuer's postcode, address, name, phone and contact on this page are literal
        ' strings, not values from M_SYSF_TB. The picture from picSYAIN is drawn at the absolute
        ' position (670, 90), 60 × 60, so it ignores intLEFT.
        e.Graphics.DrawString("〒" & "000-0000", F(6), Brushes.Black, intY + 450, intX)
        intX += 11
        e.Graphics.DrawString("架空県見本市中央町１丁目２－３", F(7), Brushes.Black, intY + 450, intX)
        intX += 12
        e.Graphics.DrawString("合同会社サンプルジムショ", F(9), Brushes.Black, intY + 450, intX)
        intX += 30
        e.Graphics.DrawString("TEL 000-0000-0000", F(7), Brushes.Black, intY + 460, intX)
        e.Graphics.DrawString("担当 山田", F(7), Brushes.Black, intY + 570, intX)

        e.Graphics.DrawImage(picSYAIN.Image, 670, 90, 60, 60)

        intX = intTOP + 73
        If SYS_DEN_NAME = "請求書" Then
            e.Graphics.DrawString("下記のとおりご請求申し上げます。", F(9), Brushes.Black, intY, intX)
        Else
            e.Graphics.DrawString("下記のとおり領収致しました。", F(9), Brushes.Black, intY, intX)
        End If

        intX += 18
        If SYS_DEN_NAME = "請求書" Then
            e.Graphics.DrawString("請求金額", F(9), Brushes.Black, intY, intX + 5)
        Else
            e.Graphics.DrawString("領収金額", F(9), Brushes.Black, intY, intX + 5)
        End If
        intX += 20
        e.Graphics.DrawLine(P1, intY, intX, intY + 339, intX)
        intX = intX + 6
        ' Six fixed rows of 22. YOUKEI = 22 × 7 = 154 covers the header and the rows, so the
        ' unit-price divider at 310 stops there. YOUKEI_ALL = 22 × 10 = 220 also covers the three
        ' total rows, so the other column lines run down through the totals.
        Dim DMCNT As Integer = 6
        intY = intLEFT
        ff.Alignment = StringAlignment.Far
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        Dim I As Integer
        Dim LINESU As Integer = 22
        Dim YOUKEI As Integer = LINESU * (DMCNT + 1)
        Dim YOUKEI_ALL As Integer = LINESU * (DMCNT + 4)

        e.Graphics.DrawLine(P1, intY, intX, intY, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 310, intX, intY + 310, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 370, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 430, intX, intY + 430, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 500, intX, intY + 500, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 650, intX, intY + 650, intX + YOUKEI_ALL)


        intX = intX + 5
        e.Graphics.DrawString("品　　　　番　・　品　　　　名", F(8), Brushes.Black, intY + 60, intX)
        e.Graphics.DrawString("単 価", F(8), Brushes.Black, intY + 325, intX)
        e.Graphics.DrawString("数 量", F(8), Brushes.Black, intY + 386, intX)
        e.Graphics.DrawString("金　額", F(8), Brushes.Black, intY + 448, intX)
        e.Graphics.DrawString("備　　考", F(8), Brushes.Black, intY + 550, intX)

        intX = intX + 16
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
        intX = intX + 2
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        Dim KYS As Integer = 0
        Dim ZYS As Integer = 0
        Dim GKE As Integer = 0

        ' Row 0 always holds the support fee. Row 1 holds the loaner service only when
        ' SYS_DAIGAEKI is True. Rows 2 to 5 stay empty. Every pass moves down 22 and rules a line,
        ' so the table height is the same whatever is filled in.
        For I = 0 To DMCNT - 1

            If I = 0 Then
                Dim SKY As Integer = 12000
                Dim SSU As Integer = SKY * intNEN
                ' The Double result is converted to Integer on assignment. Because every amount
                ' here is a multiple of 100, 10 % of it is always a whole number.
                Dim STGK As Integer = SSU * 0.1
                Dim SKGK As Integer = SSU + STGK

                KYS += SSU
                ZYS += STGK
                GKE += SKGK

                e.Graphics.DrawString("ＯＮレジサポート費用", F(9), Brushes.Black, intY + 7, intX + 6)

                e.Graphics.DrawString(SKY.ToString("#,0"), F(9), Brushes.Black, intY + 365, intX + 6, ff)
                e.Graphics.DrawString(intNEN.ToString("#,0"), F(9), Brushes.Black, intY + 425, intX + 6, ff)
                e.Graphics.DrawString(SSU.ToString("#,0"), F(9), Brushes.Black, intY + 495, intX + 6, ff)

                e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
            Else

                If I = 1 AndAlso SYS_DAIGAEKI = True Then

                    Dim STNK As Integer
                    Dim SIYM As String
                    ' SINJOHO1 = "1" doubles the yearly rate from 1,200 to 2,400 and uses the
                    ' parent-child wording for the line.
                    If M_ONPOSUSR.SINJOHO1 = "1" Then
                        STNK = 2400
                        SIYM = "代替機貸出サービス(親子構成)"
                    Else
                        STNK = 1200
                        SIYM = "代替機貸出サービス"
                    End If
                    Dim SSU As Integer = STNK * intNEN
                    Dim STGK As Integer = SSU * 0.1
                    Dim SKGK As Integer = SSU + STGK


                    KYS += SSU
                    ZYS += STGK
                    GKE += SKGK

                    e.Graphics.DrawString(SIYM, F(9), Brushes.Black, intY + 7, intX + 6)

                    e.Graphics.DrawString(STNK.ToString("#,0"), F(9), Brushes.Black, intY + 365, intX + 6, ff)
                    e.Graphics.DrawString(intNEN.ToString("#,0"), F(9), Brushes.Black, intY + 425, intX + 6, ff)
                    e.Graphics.DrawString(SSU.ToString("#,0"), F(9), Brushes.Black, intY + 495, intX + 6, ff)

                    e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

                End If
            End If
            intX += LINESU
            e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)



        Next I

        e.Graphics.DrawString("小 計 額", F(8), Brushes.Black, intY + 374, intX + 6)
        e.Graphics.DrawString(KYS.ToString("#,0"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
        intX += LINESU
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 650, intX)

        e.Graphics.DrawString("消 費 税", F(8), Brushes.Black, intY + 374, intX + 6)
        e.Graphics.DrawString(ZYS.ToString("#,0"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
        intX += LINESU
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 650, intX)

        e.Graphics.DrawString("合 計 額", F(8), Brushes.Black, intY + 374, intX + 6)
        e.Graphics.DrawString(GKE.ToString("#,0"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
        intX += LINESU
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        ' The grand total is drawn at the absolute vertical position 141, beside the amount label,
        ' and converted to full-width characters. For example, 43560 becomes "￥４３，５６０-".
        e.Graphics.DrawString("￥" & StrConv(GKE.ToString("#,0"), VbStrConv.Wide) & "-", F(14, "P"), Brushes.Black, intY + 300, 141, ff)

        If SYS_DEN_NAME = "請求書" Then
            ' 振込口座
            intX = intX + 6
            e.Graphics.DrawString("振込口座:", F(7), Brushes.Black, intY + 10, intX)
            e.Graphics.DrawString("サンプル銀行　中央支店", F(7), Brushes.Black, intY + 70, intX)

            e.Graphics.DrawString("普通預金　０００００００", F(7), Brushes.Black, intY + 240, intX)
            e.Graphics.DrawString("口座名義　サンプルジムショ　ヤマダタロウ", F(7), Brushes.Black, intY + 380, intX)
            intX = intX + 12
            e.Graphics.DrawString("見本信用金庫　本店", F(7), Brushes.Black, intY + 70, intX)
            e.Graphics.DrawString("普通預金　１１１１１１１", F(7), Brushes.Black, intY + 240, intX)
            e.Graphics.DrawString("口座名義　ド）サンプルジムショ", F(7), Brushes.Black, intY + 380, intX)
            intX = intX + 20
            ' The user ID is 10000 plus either SYS_MOTO_TENPO (when PARA2 is "1") or the numeric
            ' PARA2. In VB, + is evaluated before &, so a store value of 23 prints "10023" rather
            ' than "1000023".
            If M_SYSF_TB(1).PARA2 = "1" Then
                e.Graphics.DrawString("※お振込みいただく際は、必ずユーザーID「" & 10000 + SYS_MOTO_TENPO & "」を併記くださいますようお願いいたします。", F(9), Brushes.Black, intY + 10, intX)

            Else
                e.Graphics.DrawString("※お振込みいただく際は、必ずユーザーID「" & 10000 + CInt(M_SYSF_TB(1).PARA2) & "」を併記くださいますようお願いいたします。", F(9), Brushes.Black, intY + 10, intX)

            End If
        End If
        intX = intX + 30
        ' A dash-dot line across the whole width separates the bill from the contract-details
        ' section below. P1 goes back to Solid right after it.
        P1.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
        e.Graphics.DrawLine(P1, intY - 50, intX, intY + 700, intX)
        P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        intX = intX + 20
        e.Graphics.DrawString("ＯＮレジサポート契約　契約内容", F(11), Brushes.Black, intY, intX)
        intX = intX + 30

        e.Graphics.DrawString("契約店舗", F(9), Brushes.Black, intY + 10, intX)
        e.Graphics.DrawString("： " & M_SYSF_TB(2).PARA1, F(9), Brushes.Black, intY + 70, intX)
        intX = intX + 20
        ' With PARA2 = "1", an invoice fetches kigen through frm08MySQLServer. The query goes in
        ' through the MySQL_MODE and MySQL_SQL globals, and the rows come back in MySQL_REC as
        ' "<>"-separated fields. The period shown starts one day after kigen and ends
        ' SYS_KEIYAKU_KIKAN years after kigen. A receipt prints the stored D_OSHI.D0090 text
        ' together with the year count.
        If M_SYSF_TB(1).PARA2 = "1" Then
            e.Graphics.DrawString("契約期間", F(9), Brushes.Black, intY + 10, intX)
            If SYS_DEN_NAME = "請求書" Then
                MySQL_MODE = "select"
                MySQL_SQL = ""
                MySQL_SQL += "select kigen from m_onregiusr1"
                MySQL_SQL += " where userid  =  " & SYS_MOTO_TENPO
                frm08MySQLServer.ShowDialog()
                ' ONPHRDB_RET is cleared when MySQL_CNT is not 2 and the first field of
                ' MySQL_REC(0) is "userid". MySQL_REC(1) is then read in either case.
                If MySQL_CNT <> 2 Then
                    If Split(MySQL_REC(0), "<>")(0) = "userid" Then
                        ONPHRDB_RET = 0
                    End If
                End If
                M_ONPOSUSR.KIGEN = Split(MySQL_REC(1), "<>")(0)
                Dim _sdatestart As Date = M_ONPOSUSR.KIGEN
                Dim _sPreriod As String = DateAdd(DateInterval.Day, 1, _sdatestart).ToString("yyyy年MM月dd日")
                Dim _sdateend As String = DateAdd(DateInterval.Year, SYS_KEIYAKU_KIKAN, _sdatestart).ToString("yyyy年MM月dd日")

                e.Graphics.DrawString("： " & _sPreriod & " ～ " & _sdateend & "　　（ " & SYS_KEIYAKU_KIKAN & "年間 ）", F(9), Brushes.Black, intY + 70, intX)

            Else
                e.Graphics.DrawString("： " & D_OSHI.D0090 & "　　（ " & intNEN & "年間 ）", F(9), Brushes.Black, intY + 70, intX)
            End If
        Else
            ' This branch uses the KIGEN already held in M_ONPOSUSR without querying, and shows
            ' only the end date, SYS_KEIYAKU_KIKAN years after it.
            e.Graphics.DrawString("契約期限", F(9), Brushes.Black, intY + 10, intX)
            If SYS_DEN_NAME = "請求書" Then
                Dim _sdatestart As Date = M_ONPOSUSR.KIGEN
                Dim _sdateend As String = DateAdd(DateInterval.Year, SYS_KEIYAKU_KIKAN, _sdatestart).ToString("yyyy年MM月dd日")
                e.Graphics.DrawString("： " & _sdateend & "　　（ " & SYS_KEIYAKU_KIKAN & "年間 ）", F(9), Brushes.Black, intY + 70, intX)
            Else
                e.Graphics.DrawString("： " & D_OSHI.D0090 & "　　（ " & intNEN & "年間 ）", F(9), Brushes.Black, intY + 70, intX)
            End If
        End If

        intX = intX + 20
        ' Fixed list of the services covered by the renewal. Each line sits 20 below the one
        ' before, and no page-overflow check is made.
        e.Graphics.DrawString("提供する機能とサービス", F(9), Brushes.Black, intY + 10, intX)
        intX = intX + 20
        e.Graphics.DrawString("サポート契約更新により以下の機能とサービスを引き続きご利用頂けます。", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("⑴ 外部システムとの連携機能の使用", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　① レセコン NSIPS 連携機能", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　② 会計システム連携機能", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　③ チェーン店マスタ共有機能", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　④ チェーン店管理システム ONPHR", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("⑵ 運用サポートサービスの提供", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　① 電話及びリモート操作よる運用サポート", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　② データベース／電子ジャーナルのＯＮレジサーバへのバックアップ", F(9), Brushes.Black, intY + 90, intX)
        intX = intX + 20
        e.Graphics.DrawString("　　③ ＯＮレジアップデート（機能追加、不具合対応）", F(9), Brushes.Black, intY + 90, intX)
    End Sub

    ''' <summary>
    ''' Draws one receipt copy at the top of the sheet for the receipt half of a pair. Kubun 1 and 2
    ''' produce the same output. For a return (FLAG2 = "1"), or for any other kubun, nothing is
    ''' drawn, so that half comes out as a blank sheet.
    ''' </summary>
    Private Sub RYOSYU_SYO_PRINT(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Select Case SYS_DEN_KUBUN
            Case 1
                If URIAGE_MAIN.FLAG2 = "1" Then
                    Exit Sub
                End If
                SYS_DENPYO_TITLE = "領　収　書"
                NOUHIN_SYO(30, 80, e)
                Exit Sub
            Case 2
            Case Else
                Exit Sub
        End Select

        If URIAGE_MAIN.FLAG2 = "1" Then
        Else
            SYS_DENPYO_TITLE = "領　収　書"
            NOUHIN_SYO(30, 80, e)
        End If
    End Sub

    ''' <summary>
    ''' Draws one slip copy whose top-left corner is (intLEFT, intTOP). It places the customer
    ''' block, then the number and date, the issuer block, the bank details, the lead text and
    ''' amount, and then MEISAI_PRINT. The defaults (5 rows at 22) fit a third of a sheet. The A4
    ''' page passes 30 rows at 28.
    ''' </summary>
    Private Sub NOUHIN_SYO(ByVal intTOP As Integer, ByVal intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional intGYOSU As Integer = 5, Optional intGYOKAN As Integer = 22)
        m_LineSuu = intGYOSU

        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat

        ff.Alignment = StringAlignment.Far

        Dim intX As Integer
        Dim intY As Integer

        intX = intTOP
        intY = intLEFT
        'タイトル
        e.Graphics.DrawString(SYS_DENPYO_TITLE, F(16), Brushes.Black, intY + 272, intX)

        ' When KANJA has six characters starting with "999", the slip is addressed to the
        ' KAKE_SSET company with "御中", and "（D0020 様分）" is added when D0020 differs from D0030.
        ' Otherwise, D0010 = 999 addresses the KAKE_KNJA person with "様", and any other D0010
        ' prints the company address with the person's name on a separate line.
        If URIAGE_MAIN.KANJA.ToString().Length = 6 And Mid(URIAGE_MAIN.KANJA, 1, 3) = "999" Then
            '
            intX += 5
            e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(7), Brushes.Black, intY, intX)
            intX += 11
            e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, intY, intX)
            If KAKE_SSET.D0050 <> "" Then
                intX += 13
                e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, intY, intX)
            End If
            intX += 14
            If LenB(KAKE_SSET.D0030) < 45 Then
                e.Graphics.DrawString(KAKE_SSET.D0030, F(10), Brushes.Black, intY, intX)
                e.Graphics.DrawString("御中", F(9), Brushes.Black, intY + 330, intX + 2)
            Else
                e.Graphics.DrawString(KAKE_SSET.D0030 & " 御中", F(9), Brushes.Black, intY, intX)
            End If

            If KAKE_SSET.D0020 <> KAKE_SSET.D0030 Then
                e.Graphics.DrawString("（　" & KAKE_SSET.D0020 & " 様分　）", F(8), Brushes.Black, intY, intX + 17)
            End If
        Else
            If KAKE_SSET.D0010 = 999 Then
                '社名
                intX += 5
                e.Graphics.DrawString("〒" & KAKE_KNJA.D0070, F(7), Brushes.Black, intY, intX)
                intX += 11
                e.Graphics.DrawString(KAKE_KNJA.D0080, F(9), Brushes.Black, intY, intX)
                intX += 14
                If LenB(KAKE_KNJA.D0030) < 45 Then
                    e.Graphics.DrawString(KAKE_KNJA.D0030, F(10), Brushes.Black, intY, intX)
                    e.Graphics.DrawString("様", F(9), Brushes.Black, intY + 330, intX + 2)
                Else
                    e.Graphics.DrawString(KAKE_KNJA.D0030 & " 様", F(9), Brushes.Black, intY, intX)
                End If

            Else
                '
                intX += 5
                e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(7), Brushes.Black, intY, intX)
                intX += 11
                e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, intY, intX)
                If KAKE_SSET.D0050 <> "" Then
                    intX += 13
                    e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, intY, intX)
                End If
                intX += 14
                e.Graphics.DrawString(KAKE_SSET.D0030, F(9), Brushes.Black, intY, intX)
                intX += 17
                e.Graphics.DrawString(KAKE_KNJA.D0030 & " 様", F(10), Brushes.Black, intY, intX)
            End If
        End If

        intX += 15
        e.Graphics.DrawLine(P1, intY, intX, intY + 360, intX)
        '日付
        intX = intTOP
        ' RESNO is padded to four digits: 7 becomes "0007". A multi-page run appends the page,
        ' giving "0007( 2/3 )".
        Dim strNOHIN As String = URIAGE_MAIN.RESNO.ToString("D4")
        If m_MaxPage > 1 Then
            strNOHIN += "( " & m_currentPage & "/" & m_MaxPage & " )"
        End If

        e.Graphics.DrawString("No." & strNOHIN, F(8), Brushes.Black, intY + 650, intX, ff)
        intX += 16
        ' EDATE is read as yyyymmdd, and CInt drops the leading zeros, so a month of "03" prints
        ' as 3. A receipt always gets a blank "年 月 日" to be filled in by hand. The copy always
        ' shows the real date. Other titles are left blank when KAKE_SSET.D0080 = "1".
        Dim strSYOHIN As String = Mid(URIAGE_MAIN.EDATE, 1, 4) & "年 " & CInt(Mid(URIAGE_MAIN.EDATE, 5, 2)) & "月 " & CInt(Mid(URIAGE_MAIN.EDATE, 7, 2)) & "日"
        If SYS_DENPYO_TITLE = "領　収　書" Then
            strSYOHIN = "年   月   日"
        ElseIf SYS_DENPYO_TITLE = "納品書(控)" Then
            ' 何もしない
        ElseIf KAKE_SSET.D0080 = "1" Then
            strSYOHIN = "年   月   日"
        End If

        e.Graphics.DrawString(strSYOHIN, F(8), Brushes.Black, intY + 650, intX, ff)

        ''自社
        If KAKE_SSET.D0130 = "2" Then

            If M_SYSF_TB(287).PARA3 = "" Then
                'Y軸移動
                intX += 16
                e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3, F(6), Brushes.Black, intY + 400, intX)

                intX += 11
                e.Graphics.DrawString(M_SYSF_TB(287).PARA2, F(7), Brushes.Black, intY + 400, intX)
                If M_SYSF_TB(292).PARA4 <> "" Then
                    intX += 12
                    e.Graphics.DrawString(M_SYSF_TB(292).PARA4, F(7), Brushes.Black, intY + 400, intX)
                End If
                intX += 12

                ' When LenB of the issuer name is under 38, it prints at size 9. Longer names
                ' print at size 8 so they fit in the right-hand column.
                If LenB(M_SYSF_TB(287).PARA1) < 38 Then
                    e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(9), Brushes.Black, intY + 400, intX)
                Else

                    e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(8), Brushes.Black, intY + 400, intX)

                End If

            Else
                'Y軸移動
                intX += 5
                e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3, F(6), Brushes.Black, intY + 400, intX)

                intX += 11
                e.Graphics.DrawString(M_SYSF_TB(287).PARA2, F(7), Brushes.Black, intY + 400, intX)

                intX += 11
                e.Graphics.DrawString(M_SYSF_TB(287).PARA3, F(7), Brushes.Black, intY + 400, intX)
                If M_SYSF_TB(292).PARA4 <> "" Then
                    intX += 12
                    e.Graphics.DrawString(M_SYSF_TB(292).PARA4, F(7), Brushes.Black, intY + 400, intX)
                End If
                intX += 12

                If LenB(M_SYSF_TB(287).PARA1) < 38 Then
                    e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(9), Brushes.Black, intY + 400, intX)
                Else

                    e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(8), Brushes.Black, intY + 400, intX)

                End If

            End If
            intX += 14
            e.Graphics.DrawString("TEL " & M_SYSF_TB(287).PARA4, F(7), Brushes.Black, intY + 410, intX)
        Else
            If M_SYSF_TB(290).PARA3 = "" Then
                'Y軸移動
                intX += 16
                e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(6), Brushes.Black, intY + 400, intX)

                intX += 11
                e.Graphics.DrawString(M_SYSF_TB(290).PARA2, F(7), Brushes.Black, intY + 400, intX)
                If M_SYSF_TB(292).PARA3 <> "" Then
                    intX += 12
                    e.Graphics.DrawString(M_SYSF_TB(292).PARA3, F(7), Brushes.Black, intY + 400, intX)
                End If
                intX += 12

                If LenB(M_SYSF_TB(290).PARA1) < 38 Then
                    e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(9), Brushes.Black, intY + 400, intX)
                Else

                    e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(8), Brushes.Black, intY + 400, intX)

                End If

            Else
                'Y軸移動
                intX += 5
                e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(6), Brushes.Black, intY + 400, intX)

                intX += 11
                e.Graphics.DrawString(M_SYSF_TB(290).PARA2, F(7), Brushes.Black, intY + 400, intX)

                intX += 11
                e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(7), Brushes.Black, intY + 400, intX)
                If M_SYSF_TB(292).PARA3 <> "" Then
                    intX += 12
                    e.Graphics.DrawString(M_SYSF_TB(292).PARA3, F(7), Brushes.Black, intY + 400, intX)
                End If
                intX += 12

                If LenB(M_SYSF_TB(290).PARA1) < 38 Then
                    e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(9), Brushes.Black, intY + 400, intX)
                Else

                    e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(8), Brushes.Black, intY + 400, intX)

                End If

            End If
            intX += 14
            e.Graphics.DrawString("TEL " & M_SYSF_TB(290).PARA4, F(7), Brushes.Black, intY + 410, intX)
        End If

        e.Graphics.DrawString("担当 " & SYS_TANTOU.D0020, F(7), Brushes.Black, intY + 520, intX)

        '振込口座
        If M_SYSF_TB(294).PARA2 = "1" Then
            Select Case SYS_DENPYO_TITLE
                Case "請　求　書", "請求書[返品]"
                    If KAKE_SSET.D0130 = "2" Then
                        intX += 12
                        e.Graphics.DrawString("振込口座:", F(7), Brushes.Black, intY + 400, intX)
                        e.Graphics.DrawString(M_SYSF_TB(288).PARA1 & "  普通 " & M_SYSF_TB(288).PARA2, F(7), Brushes.Black, intY + 400 + 45, intX)
                        intX += 10
                        e.Graphics.DrawString("口座名義:" & M_SYSF_TB(288).PARA4, F(7), Brushes.Black, intY + 400, intX)
                    Else
                        intX += 12
                        e.Graphics.DrawString("振込口座:", F(7), Brushes.Black, intY + 400, intX)
                        e.Graphics.DrawString(M_SYSF_TB(291).PARA1 & "  普通 " & M_SYSF_TB(291).PARA2, F(7), Brushes.Black, intY + 400 + 45, intX)
                        intX += 10
                        e.Graphics.DrawString("口座名義:" & M_SYSF_TB(291).PARA4, F(7), Brushes.Black, intY + 400, intX)

                    End If

            End Select
        Else
            intX += 12 + 10
        End If
        ' The lead text and amount start 73 below the copy's top, whichever header branch ran.
        ' Invoice and receipt copies show the grand total only on page 1, so later pages of a
        ' multi-page slip leave the amount empty.
        intX = intTOP + 73
        Select Case SYS_DENPYO_TITLE
            Case "納　品　書", "納品書(控)"
                intX += 7
                e.Graphics.DrawString("下記のとおり納品いたしました", F(9), Brushes.Black, intY, intX)
                intX += 20
            Case "納品書[返品]", "納品書[返品] (控)"
                intX += 7
                e.Graphics.DrawString("下記のとおり返品処理いたしました", F(9), Brushes.Black, intY, intX)
                intX += 20
            Case "請　求　書", "請求書[返品]"
                intX = intTOP + 73
                If SYS_DENPYO_TITLE = "請　求　書" Then
                    e.Graphics.DrawString("下記のとおりご請求申し上げます。", F(9), Brushes.Black, intY, intX)

                    intX += 18
                    e.Graphics.DrawString("請求金額", F(9), Brushes.Black, intY, intX + 5)
                Else
                    e.Graphics.DrawString("下記のとおりご返金申し上げます。", F(9), Brushes.Black, intY, intX)

                    intX += 18
                    e.Graphics.DrawString("返金金額", F(9), Brushes.Black, intY, intX + 5)
                End If
                If m_currentPage = 1 Then
                    ' The "#,###,###" format turns 0 into an empty string, so a zero total prints
                    ' as "￥-". Other values are widened to full-width characters, as in
                    ' SEIKYU_SYO.
                    e.Graphics.DrawString("￥" & StrConv(Format(URIAGE_MAIN.URIA3.ToString("#,###,###"), ""), VbStrConv.Wide) & "-", F(14, "P"), Brushes.Black, intY + 300, intX, ff)

                End If
                intX += 20
                e.Graphics.DrawLine(P1, intY, intX, intY + 339, intX)
                intX = intX + 6
            Case "領　収　書"
                intX += 12
                intX += 12
                intX = intTOP + 73
                e.Graphics.DrawString("下記の金額を領収致しました。", F(9), Brushes.Black, intY, intX)

                intX += 18
                e.Graphics.DrawString("領収金額", F(9), Brushes.Black, intY, intX + 5)
                If m_currentPage = 1 Then
                    e.Graphics.DrawString("￥" & StrConv(Format(URIAGE_MAIN.URIA3.ToString("#,###,###"), ""), VbStrConv.Wide) & "-", F(14, "P"), Brushes.Black, intY + 300, intX, ff)
                End If

                intX += 20
                e.Graphics.DrawLine(P1, intY, intX, intY + 339, intX)
                intX = intX + 6

            Case Else
        End Select

        ' The table starts at intX, just below the lead text or amount line. It uses the row count
        ' stored in m_LineSuu and the row height passed in by the caller.
        MEISAI_PRINT(intLEFT, intX, e, m_LineSuu, intGYOKAN)

    End Sub

    ''' <summary>
    ''' Draws the ruled detail table. It has a header, intGYOSU item rows of height GYOKAN, then a
    ''' subtotal row, two tax rows and a total row. With the defaults, 5 rows at 22: YOUKEI = 22 +
    ''' 110 = 132, YOUKEI_ALL = 22 + 176 = 198 and YOUKEI_ALL2 = 22 + 198 = 220. The A4 call with 30
    ''' rows at 28 gives YOUKEI = 862 and YOUKEI_ALL2 = 974.
    ''' </summary>
    Private Sub MEISAI_PRINT(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs, intGYOSU As Integer, Optional ByVal GYOKAN As Integer = 22)
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat
        Dim intY As Integer = intLEFT
        Dim intX As Integer = intTOP
        ff.Alignment = StringAlignment.Far

        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        Dim LINESU As Integer = 22


        Dim YOUKEI As Integer = LINESU + GYOKAN * intGYOSU
        Dim YOUKEI_ALL As Integer = LINESU + GYOKAN * (intGYOSU + 3)
        Dim YOUKEI_ALL2 As Integer = LINESU + GYOKAN * (intGYOSU + 4)


        ' The item columns (310, 370, 430 and 525) stop at YOUKEI. The outer edges and the amount
        ' column at 500 run to YOUKEI_ALL2, the bottom of the total row.
        e.Graphics.DrawLine(P1, intY, intX, intY, intX + YOUKEI_ALL2)
        e.Graphics.DrawLine(P1, intY + 310, intX, intY + 310, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 370, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 430, intX, intY + 430, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 500, intX, intY + 500, intX + YOUKEI_ALL2)
        e.Graphics.DrawLine(P1, intY + 525, intX, intY + 525, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 650, intX, intY + 650, intX + YOUKEI_ALL2)

        ' These dividers are drawn only within the totals area, below the item rows. The short one
        ' at 408 splits the two tax rows into a rate cell and an amount cell.
        e.Graphics.DrawLine(P1, intY + 370, intX + YOUKEI, intY + 370, intX + YOUKEI_ALL2)

        e.Graphics.DrawLine(P1, intY + 408, intX + YOUKEI + GYOKAN, intY + 408, intX + YOUKEI_ALL) '外内税対象額用縦線
        e.Graphics.DrawLine(P1, intY + 430, intX + YOUKEI, intY + 430, intX + YOUKEI_ALL2)


        intX = intX + 5
        e.Graphics.DrawString("品　　　　番　・　品　　　　名", F(8), Brushes.Black, intY + 60, intX)
        e.Graphics.DrawString("単 価", F(8), Brushes.Black, intY + 325, intX)
        e.Graphics.DrawString("数 量", F(8), Brushes.Black, intY + 386, intX)
        e.Graphics.DrawString("金　額", F(8), Brushes.Black, intY + 448, intX)
        e.Graphics.DrawString("税率", F(8), Brushes.Black, intY + 500, intX)
        e.Graphics.DrawString("備　　考", F(8), Brushes.Black, intY + 560, intX)

        intX = intX + 16
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
        intX = intX + 2
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        Dim I As Integer
        Dim intKAZU As Integer = 1
        ' For returns (FLAG2 = "1") every quantity, amount, tax and total is multiplied by -1, so
        ' they all print as negative numbers.
        If URIAGE_MAIN.FLAG2 = "1" Then
            intKAZU = -1
        End If
        For I = 0 To intGYOSU - 1
            ' Page 2 with 5 rows per page covers indexes 5 to 9. Indexes past the last row still
            ' advance and rule an empty line, so every page keeps its full table height.
            Dim intId As Integer = (m_currentPage - 1) * intGYOSU + I
            If intId > URIAGE_MEISAI_CNT - 1 Then
                intX = intX + GYOKAN
                e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
            Else
                ' A row whose DELFG is not "0" still uses up its slot but draws nothing and does
                ' not advance. Later content on that page therefore moves up one row height, and
                ' the slot is not filled with the next row.
                If URIAGE_MEISAI(intId).DELFG = "0" Then
                    e.Graphics.DrawString(URIAGE_MEISAI(intId).D0060, F(6), Brushes.Black, intY + 7, intX + 2)
                    e.Graphics.DrawString(URIAGE_MEISAI(intId).D0070, F(9), Brushes.Black, intY + 7, intX + 10)
                    e.Graphics.DrawString((URIAGE_MEISAI(intId).D0090 - URIAGE_MEISAI(intId).NEBKN).ToString("###,###"), F(9), Brushes.Black, intY + 365, intX + 6, ff)
                    e.Graphics.DrawString((URIAGE_MEISAI(intId).D0080 * intKAZU).ToString("###,###"), F(9), Brushes.Black, intY + 425, intX + 6, ff)
                    e.Graphics.DrawString((URIAGE_MEISAI(intId).D0240 * intKAZU).ToString("###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
                    ' D0110 "0" marks tax added to the price and "1" marks tax included in it. The
                    ' rate in D0115 goes underneath. Any other code leaves the tax cell empty.
                    If URIAGE_MEISAI(intId).D0110 = "0" Then
                        e.Graphics.DrawString("外税", F(7), Brushes.Black, intY + 525, intX + 2, ff)
                        e.Graphics.DrawString(URIAGE_MEISAI(intId).D0115 & "%", F(8), Brushes.Black, intY + 525, intX + 11, ff)
                    ElseIf URIAGE_MEISAI(intId).D0110 = "1" Then
                        e.Graphics.DrawString("内税", F(7), Brushes.Black, intY + 525, intX + 2, ff)
                        e.Graphics.DrawString(URIAGE_MEISAI(intId).D0115 & "%", F(8), Brushes.Black, intY + 525, intX + 11, ff)
                    End If
                    If URIAGE_MEISAI(intId).NEBKN <> 0 Then
                        e.Graphics.DrawString("売価 " & URIAGE_MEISAI(intId).D0090.ToString("###,###") & "　値引-" & URIAGE_MEISAI(intId).NEBKN.ToString("###,###"), F(7), Brushes.Black, intY + 527, intX + 6)

                    End If
                    intX += GYOKAN
                    e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
                End If
            End If
        Next I
        ' The labels appear on every page, but the amounts only on page 1. A multi-page slip
        ' therefore shows its totals once.
        e.Graphics.DrawString("小 計 額", F(8), Brushes.Black, intY + 374, intX + 6)
        If m_currentPage = 1 Then
            e.Graphics.DrawString(Format(URIAGE_MAIN.URIA0 * intKAZU, "#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
        End If
        intX += GYOKAN
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 650, intX)

        e.Graphics.DrawString("消費税", F(8), Brushes.Black, intY + 370, intX + 18)

        ' When there is a 10 % base, the 10 % row comes first and the 8 % row follows it, if there
        ' is an 8 % base. Otherwise the 8 % row moves up into the first tax slot and the second
        ' slot stays empty. Both branches move down two rows, so the total row always lands in the
        ' same place.
        If URIAGE_MAIN.TTAI0B <> 0 Then

            If m_currentPage = 1 Then
                e.Graphics.DrawString("10%", F(8), Brushes.Black, intY + 430, intX + 6, ff)
                e.Graphics.DrawString((URIAGE_MAIN.TAXG0B * intKAZU).ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
                e.Graphics.DrawString("（対象額 " & (URIAGE_MAIN.TTAI0B * intKAZU).ToString("#,###,###") & " )", F(8), Brushes.Black, intY + 505, intX + 6)
            End If
            intX += GYOKAN
            e.Graphics.DrawLine(P1, intY + 408, intX, intY + 650, intX)

            If URIAGE_MAIN.TTAI0A <> 0 AndAlso m_currentPage = 1 Then
                e.Graphics.DrawString("8%", F(8), Brushes.Black, intY + 430, intX + 6, ff)
                e.Graphics.DrawString((URIAGE_MAIN.TAXG0A * intKAZU).ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
                e.Graphics.DrawString("（対象額 " & (URIAGE_MAIN.TTAI0A * intKAZU).ToString("#,###,###") & " )", F(8), Brushes.Black, intY + 505, intX + 6)
            End If
            intX += GYOKAN

        Else
            If URIAGE_MAIN.TTAI0A <> 0 AndAlso m_currentPage = 1 Then
                e.Graphics.DrawString("8%", F(8), Brushes.Black, intY + 430, intX + 6, ff)
                e.Graphics.DrawString((URIAGE_MAIN.TAXG0A * intKAZU).ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
                e.Graphics.DrawString("（対象額 " & (URIAGE_MAIN.TTAI0A * intKAZU).ToString("#,###,###") & " )", F(8), Brushes.Black, intY + 505, intX + 6)
            End If
            intX += GYOKAN
            e.Graphics.DrawLine(P1, intY + 408, intX, intY + 650, intX)

            intX += GYOKAN

        End If

        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 650, intX)
        '日付
        e.Graphics.DrawString(Mid(SYS_EDATE, 3), F(7), Brushes.Black, intY + 5, intX + 8)
        If M_SYSF_TB(26).PARA2 <> "" Then
            e.Graphics.DrawString("適格請求書　" & M_SYSF_TB(26).PARA1, F(6), Brushes.Black, intY + 50, intX - 1)
            e.Graphics.DrawString("発行事業者　登録番号：" & M_SYSF_TB(26).PARA2, F(6), Brushes.Black, intY + 50, intX + 8)
        End If

        e.Graphics.DrawString("合 計 額", F(8), Brushes.Black, intY + 374, intX + 6)
        If m_currentPage = 1 Then
            e.Graphics.DrawString((URIAGE_MAIN.URIA3 * intKAZU).ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
        End If
        intX += GYOKAN
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
    End Sub

    ''' <summary>
    ''' A one-copy receipt layout. The payer's address comes from KAKE_SSET, the issuer block from
    ''' the rows chosen by D0130 (drawn right-aligned at 650), and then a 6-row table starts 94
    ''' below the top.
    ''' </summary>
    Private Sub RYOSYU_SYO(intTOP As Integer, intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat

        ff.Alignment = StringAlignment.Far

        Dim intX As Integer
        Dim intY As Integer

        intX = intTOP
        intY = intLEFT
        'タイトル
        e.Graphics.DrawString("領　収　書", F(16), Brushes.Black, intY + 272, intX)

        intX += 16
        e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(9), Brushes.Black, intY + 20, intX)
        intX += 30
        e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, intY + 20, intX)
        intX += 30
        e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, intY + 20, intX)
        intX += 30
        e.Graphics.DrawString(KAKE_SSET.D0030 & " 御中", F(11), Brushes.Black, intY + 20, intX)
        intX += 20
        e.Graphics.DrawLine(P1, intY, intX, intY + 230, intX)
        intX += 15
        '
        e.Graphics.DrawString("下記金額、正に領収いたしました。", F(9), Brushes.Black, intY, intX)
        intX += 16

        e.Graphics.DrawString("領収金額", F(9), Brushes.Black, intY, intX + 5)
        intX += 21
        e.Graphics.DrawLine(P1, intY, intX, intY + 260, intX)
        '日付
        intX = intTOP
        ' Prints SYS_DEN_BANGO and today's date, not the sale date, right-aligned in the top
        ' corner.
        e.Graphics.DrawString(SYS_DEN_BANGO, F(8), Brushes.Black, intY + 650, intX, ff)
        intX += 16
        e.Graphics.DrawString(Format(Now, "yyyy/MM/dd"), F(8), Brushes.Black, intY + 650, intX, ff)
        If KAKE_SSET.D0130 = "2" Then
            intX += 16
            e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(11), Brushes.Black, intY + 650, intX, ff)
            intX += 20
            e.Graphics.DrawString(M_SYSF_TB(287).PARA2, F(9), Brushes.Black, intY + 650, intX, ff)
            If M_SYSF_TB(287).PARA3 = "" Then
                intX += 15
                e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3, F(9), Brushes.Black, intY + 650, intX, ff)
                intX += 13
                e.Graphics.DrawString("お問合せ先　TEL " & M_SYSF_TB(287).PARA4, F(9), Brushes.Black, intY + 650, intX, ff)
            Else
                intX += 15
                e.Graphics.DrawString(M_SYSF_TB(287).PARA3, F(9), Brushes.Black, intY + 650, intX, ff)
                intX += 15
                e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3, F(9), Brushes.Black, intY + 650, intX, ff)
                intX += 13
                e.Graphics.DrawString("お問合せ先　TEL " & M_SYSF_TB(287).PARA4, F(9), Brushes.Black, intY + 650, intX, ff)
            End If


        Else
            intX += 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11), Brushes.Black, intY + 650, intX, ff)
            intX += 20
            e.Graphics.DrawString(M_SYSF_TB(290).PARA2, F(9), Brushes.Black, intY + 650, intX, ff)
            If M_SYSF_TB(290).PARA3 = "" Then
                intX += 15
                e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(9), Brushes.Black, intY + 650, intX, ff)
                intX += 13
                e.Graphics.DrawString("お問合せ先　TEL " & M_SYSF_TB(290).PARA4, F(9), Brushes.Black, intY + 650, intX, ff)
            Else
                intX += 15
                e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(9), Brushes.Black, intY + 650, intX, ff)
                intX += 15
                e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(9), Brushes.Black, intY + 650, intX, ff)
                intX += 13
                e.Graphics.DrawString("お問合せ先　TEL " & M_SYSF_TB(290).PARA4, F(9), Brushes.Black, intY + 650, intX, ff)
            End If
        End If

        MEISAI_PRINT(intLEFT, intTOP + 94, e, 6)

    End Sub

    ''' <summary>
    ''' Draws the single A4 invoice at (40, 80), with 30 rows of height 28, for sales that are not
    ''' returns. Kubun 1 and 2 differ only in the title. A return sale produces an empty page.
    ''' </summary>
    Private Sub A4DENPYO(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Select Case SYS_DEN_KUBUN
            Case 1
                If URIAGE_MAIN.FLAG2 = "1" Then
                Else
                    SYS_DENPYO_TITLE = "請求書[返品]"
                    NOUHIN_SYO(40, 80, e, 30, 28)
                End If
            Case 2
                If URIAGE_MAIN.FLAG2 = "1" Then
                Else
                    SYS_DENPYO_TITLE = "請　求　書"
                    NOUHIN_SYO(40, 80, e, 30, 28)
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Draws a full-page quotation with a 30-row table. Unlike NOUHIN_SYO, only the first three
    ''' characters of KANJA are checked against "999". The issuer always comes from rows 290 and
    ''' 291, whatever D0130 is.
    ''' </summary>
    Private Sub MITSUMORI_SYO(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim intTOP As Integer = 50

        Dim intLEFT As Integer = 80
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat
        m_LineSuu = 30

        ff.Alignment = StringAlignment.Far

        Dim intX As Integer
        Dim intY As Integer

        intX = intTOP + 10
        intY = intLEFT
        'タイトル
        e.Graphics.DrawString("御　見　積　書", F(16), Brushes.Black, intY + 260, intX)
        If Mid(URIAGE_MAIN.KANJA, 1, 3) = "999" Then
            '
            intX += 20
            e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(8), Brushes.Black, intY, intX)
            intX += 15
            e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, intY, intX)
            If KAKE_SSET.D0050 <> "" Then
                intX += 13
                e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, intY, intX)
            End If
            intX += 20
            ' When LenB of the name is under 36, it prints at size 11 and "御中" sits in a fixed
            ' column 280 to the right. Longer names print at size 9 with "御中" appended.
            If LenB(KAKE_SSET.D0030) < 36 Then
                e.Graphics.DrawString(KAKE_SSET.D0030, F(11), Brushes.Black, intY, intX)
                e.Graphics.DrawString("御中", F(9), Brushes.Black, intY + 280, intX + 2)
            Else
                e.Graphics.DrawString(KAKE_SSET.D0030 & " 御中", F(9), Brushes.Black, intY, intX + 2)
            End If

            If KAKE_SSET.D0010 <> 999 Then
                If KAKE_SSET.D0020 <> KAKE_SSET.D0030 Then
                    e.Graphics.DrawString("（　" & KAKE_SSET.D0020 & " 様分　）", F(9), Brushes.Black, intY, intX + 20)
                End If

            End If


        Else
            If KAKE_SSET.D0010 = 999 Then
                '社名
                intX += 20
                e.Graphics.DrawString("〒" & KAKE_KNJA.D0070, F(8), Brushes.Black, intY, intX)
                intX += 15
                e.Graphics.DrawString(KAKE_KNJA.D0080, F(9), Brushes.Black, intY, intX)
                intX += 20
                e.Graphics.DrawString(KAKE_KNJA.D0030, F(11), Brushes.Black, intY, intX)
                e.Graphics.DrawString("様", F(9), Brushes.Black, intY + 280, intX + 2)

            Else
                '
                intX += 20
                e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(8), Brushes.Black, intY, intX)
                intX += 15
                e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, intY, intX)
                If KAKE_SSET.D0050 <> "" Then
                    intX += 13
                    e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, intY, intX)
                End If
                intX += 20
                e.Graphics.DrawString(KAKE_SSET.D0030, F(11), Brushes.Black, intY, intX)
                e.Graphics.DrawString("御中", F(9), Brushes.Black, intY + 280, intX + 2)

                If KAKE_SSET.D0020 <> KAKE_SSET.D0030 Then
                    e.Graphics.DrawString("（　" & KAKE_SSET.D0020 & "　" & KAKE_KNJA.D0030 & " 様分　）", F(9), Brushes.Black, intY, intX + 20)
                End If
            End If
        End If
        intX += 18
        e.Graphics.DrawLine(P1, intY, intX, intY + 310, intX)
        '日付
        intX = intTOP
        e.Graphics.DrawString("No." & URIAGE_MAIN.RESNO.ToString("D4"), F(8), Brushes.Black, intY + 650, intX, ff)
        intX += 16
        ' A quotation takes its date from SYS_EDATE (yyyymmdd), not from URIAGE_MAIN.EDATE.
        Dim strSYOHIN As String = Mid(SYS_EDATE, 1, 4) & "年 " & CInt(Mid(SYS_EDATE, 5, 2)) & "月 " & CInt(Mid(SYS_EDATE, 7, 2)) & "日"

        e.Graphics.DrawString(strSYOHIN, F(8), Brushes.Black, intY + 650, intX, ff)

        intX += 25
        If M_SYSF_TB(290).PARA3 = "" Then
            intX += 16
            e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(8), Brushes.Black, intY + 380, intX)

            intX += 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA2, F(8), Brushes.Black, intY + 380, intX)

            intX += 22
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11), Brushes.Black, intY + 380, intX)
        Else
            intX += 5
            e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3, F(8), Brushes.Black, intY + 380, intX)

            intX += 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA2, F(8), Brushes.Black, intY + 380, intX)

            intX += 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(8), Brushes.Black, intY + 380, intX)

            intX += 22
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11), Brushes.Black, intY + 380, intX)
        End If

        intX += 22
        e.Graphics.DrawString("TEL " & M_SYSF_TB(290).PARA4, F(8), Brushes.Black, intY + 400, intX)

        intX += 16
        e.Graphics.DrawString("担当 " & SYS_TANTOU.D0020, F(8), Brushes.Black, intY + 400, intX)

        intX += 20
        e.Graphics.DrawString("下記のとおり御見積書申し上げます。", F(10), Brushes.Black, intY, intX)

        intX += 25

        e.Graphics.DrawString("御見積金額", F(9), Brushes.Black, intY, intX + 5)
        e.Graphics.DrawString("￥" & StrConv(Format(URIAGE_MAIN.URIA3.ToString("#,###,###"), ""), VbStrConv.Wide) & "-", F(14, "P"), Brushes.Black, intY + 300, intX, ff)

        intX += 20
        e.Graphics.DrawLine(P1, intY, intX, intY + 310, intX)
        intX += 20
        MEISAI_PRINT(intLEFT, intX, e, m_LineSuu)

    End Sub

    Private Sub IDOU_DENPYOU_PRINT(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Chain "110" gets two copies per sheet with 12 rows each, tops at 50 and 630 and a cut
        ' line at 572. Every other chain gets three copies with 6 rows each, tops at 30, 420 and
        ' 810, and cut lines at 380 and 770. The row count goes through
        ' mod00MAIN.SYS_DENPYO_GYOSU, which IDOU_DENPYOU reads.
        Select Case M_ONPOSUSR.CHAIN
            Case "110"
                mod00MAIN.SYS_DENPYO_GYOSU = 12
                SYS_DENPYO_TITLE = "移動伝票（移動先用）"
                IDOU_DENPYOU(50, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 572, 990, 572)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                SYS_DENPYO_TITLE = "移動伝票（本社控）"
                IDOU_DENPYOU(630, 80, e)

            Case Else
                mod00MAIN.SYS_DENPYO_GYOSU = 6
                SYS_DENPYO_TITLE = "移動伝票（移動先用）"
                IDOU_DENPYOU(30, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 380, 990, 380)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                SYS_DENPYO_TITLE = "移動伝票（移動元控）"
                IDOU_DENPYOU(420, 80, e)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                e.Graphics.DrawLine(P1, 5, 770, 990, 770)
                P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                SYS_DENPYO_TITLE = "移動伝票（本社控）"
                IDOU_DENPYOU(810, 80, e)

        End Select

    End Sub

    ''' <summary>
    ''' Draws one transfer-slip copy: title, date, slip number, and the destination and source
    ''' stores, then the table 70 below the top.
    ''' </summary>
    Private Sub IDOU_DENPYOU(intTOP As Integer, intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        m_LineSuu = mod00MAIN.SYS_DENPYO_GYOSU
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat

        ff.Alignment = StringAlignment.Far

        Dim intX As Integer
        Dim intY As Integer

        intX = intTOP
        intY = intLEFT
        'タイトル
        e.Graphics.DrawString(SYS_DENPYO_TITLE, F(14), Brushes.Black, intY + 260, intX)


        '  日付、伝票番号
        Dim strNUMBER As String = D_IDOU_DENBAN.ToString("D4")
        If m_MaxPage > 1 Then
            strNUMBER += "( " & m_currentPage & "/" & m_MaxPage & " )"
        End If

        ' D_IDOU_IDODAT is read by position: characters 1 to 4, 6 to 7 and 9 to 10. This expects a
        ' ten-character date with separators at positions 5 and 8.
        e.Graphics.DrawString(Mid(D_IDOU_IDODAT, 1, 4) & "年" & Mid(D_IDOU_IDODAT, 6, 2) & "月" & Mid(D_IDOU_IDODAT, 9, 2) & "日", F(8), Brushes.Black, intY + 650, intX, ff)

        intX += 15
        e.Graphics.DrawString("No." & strNUMBER, F(8), Brushes.Black, intY + 650, intX, ff)
        intX += 25
        e.Graphics.DrawString("移動先店舗：" & D_IDOU_TENMEI, F(9), Brushes.Black, intY, intX)
        e.Graphics.DrawString("移動元店舗：" & M_SYSF_TB(2).PARA1, F(9), Brushes.Black, intY + 400, intX)

        intX = intTOP + 70
        IDOU_MEISAI_PRINT(intLEFT, intX, e, m_LineSuu)

    End Sub

    ''' <summary>
    ''' Transfer table. With n = 6: YOUKEI = 22 × 7 = 154 (header and rows), YOUKEI_ALL2 = 22 × 10 =
    ''' 220 and YOUKEI_ALL = 22 × 11 = 242. The item columns stop at YOUKEI, and the outer and
    ''' amount columns run through the three total rows and the final row.
    ''' </summary>
    Private Sub IDOU_MEISAI_PRINT(ByVal intLEFT As Integer, ByVal intTOP As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs, intGYOSU As Integer)
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat
        Dim intY As Integer = intLEFT
        Dim intX As Integer = intTOP
        ff.Alignment = StringAlignment.Far

        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        Dim LINESU As Integer = 22


        Dim YOUKEI As Integer = LINESU * (intGYOSU + 1)
        Dim YOUKEI_ALL2 As Integer = LINESU * (intGYOSU + 4)
        Dim YOUKEI_ALL As Integer = LINESU * (intGYOSU + 5)

        e.Graphics.DrawLine(P1, intY, intX, intY, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 310, intX, intY + 310, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 370, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 430, intX, intY + 430, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 500, intX, intY + 500, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 525, intX, intY + 525, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 585, intX, intY + 585, intX + YOUKEI)
        e.Graphics.DrawLine(P1, intY + 650, intX, intY + 650, intX + YOUKEI_ALL)

        e.Graphics.DrawLine(P1, intY + 370, intX + YOUKEI, intY + 370, intX + YOUKEI_ALL)
        e.Graphics.DrawLine(P1, intY + 408, intX + YOUKEI + LINESU, intY + 408, intX + YOUKEI_ALL2)
        e.Graphics.DrawLine(P1, intY + 430, intX + YOUKEI, intY + 430, intX + YOUKEI_ALL)

        intX = intX + 5
        e.Graphics.DrawString("品　　　　番　・　品　　　　名", F(8), Brushes.Black, intY + 60, intX)
        e.Graphics.DrawString("単 価", F(8), Brushes.Black, intY + 325, intX)
        e.Graphics.DrawString("数 量", F(8), Brushes.Black, intY + 386, intX)
        e.Graphics.DrawString("金　額", F(8), Brushes.Black, intY + 448, intX)
        e.Graphics.DrawString("税率", F(8), Brushes.Black, intY + 500, intX)
        e.Graphics.DrawString("売 価", F(8), Brushes.Black, intY + 540, intX)
        e.Graphics.DrawString("備 考", F(8), Brushes.Black, intY + 600, intX)

        intX = intX + 16
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
        intX = intX + 2
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

        Dim I As Integer

        For I = 0 To intGYOSU - 1
            ' Rows beyond D_IOSU_CNT print as empty ruled lines. The cell text for a slot comes
            ' from D_IOSU_TB(I).
            Dim intId As Integer = (m_currentPage - 1) * m_LineSuu + I
            If intId > D_IOSU_CNT - 1 Then
                intX = intX + LINESU
                e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)

            Else

                e.Graphics.DrawString(D_IOSU_TB(I).D0030, F(6), Brushes.Black, intY + 7, intX + 2)
                e.Graphics.DrawString(D_IOSU_TB(I).SNAME, F(9), Brushes.Black, intY + 7, intX + 10)
                e.Graphics.DrawString(D_IOSU_TB(I).D0120.ToString("###,###"), F(9), Brushes.Black, intY + 368, intX + 6, ff)
                e.Graphics.DrawString(D_IOSU_TB(I).D0050.ToString("###,###"), F(9), Brushes.Black, intY + 428, intX + 6, ff)
                ' The line amount is quantity × cost, D0050 × D0120, calculated here rather than
                ' read from stored data. For example, 3 × 250 gives 750.
                Dim GKIN As Integer = D_IOSU_TB(I).D0050 * D_IOSU_TB(I).D0120
                e.Graphics.DrawString(GKIN.ToString("###,###"), F(9), Brushes.Black, intY + 498, intX + 6, ff)
                e.Graphics.DrawString(D_IOSU_TB(I).ZEIRT & "%", F(8), Brushes.Black, intY + 525, intX + 6, ff)
                Dim BAIKA = D_IOSU_TB(I).BAIKA
                e.Graphics.DrawString(BAIKA.ToString("###,###"), F(9), Brushes.Black, intY + 583, intX + 6, ff)
                intX += LINESU
                e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
            End If
        Next I
        e.Graphics.DrawString("備　考", F(8), Brushes.Black, intY + 10, intX + 6)
        e.Graphics.DrawString(D_IDOU_BIKOTX, F(9), Brushes.Black, intY + 20, intX + 22)
        e.Graphics.DrawString("小 計 額", F(8), Brushes.Black, intY + 374, intX + 6)
        ' The subtotal prints only on page 1. The total and the tax amounts print on every copy.
        ' Both tax labels always appear, but each amount only when its base is non-zero.
        If m_currentPage = 1 Then
            e.Graphics.DrawString(IOSU_SYOKEI.ToString("###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
        End If
        intX += LINESU
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 650, intX)

        e.Graphics.DrawString("消費税", F(8), Brushes.Black, intY + 370, intX + 18)

        e.Graphics.DrawLine(P1, intY + 408, intX, intY + 650, intX)

        e.Graphics.DrawString("10%", F(8), Brushes.Black, intY + 430, intX + 6, ff)
        If IOSU_ZEIRT1 <> 0 Then
            e.Graphics.DrawString(IOSU_ZEIKN1.ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
            e.Graphics.DrawString("（対象額 " & IOSU_ZEIRT1.ToString("#,###,###") & " )", F(8), Brushes.Black, intY + 505, intX + 6)
        End If

        intX += LINESU
        e.Graphics.DrawLine(P1, intY + 408, intX, intY + 650, intX)
        e.Graphics.DrawString("8%", F(8), Brushes.Black, intY + 430, intX + 6, ff)
        If IOSU_ZEIRT2 <> 0 Then
            e.Graphics.DrawString(IOSU_ZEIKN2.ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)
            e.Graphics.DrawString("（対象額 " & IOSU_ZEIRT2.ToString("#,###,###") & " )", F(8), Brushes.Black, intY + 505, intX + 6)
        End If
        intX += LINESU
        e.Graphics.DrawLine(P1, intY + 370, intX, intY + 650, intX)

        e.Graphics.DrawString("合 計 額", F(8), Brushes.Black, intY + 374, intX + 6)
        e.Graphics.DrawString(IOSU_GOUKEI.ToString("#,###,###"), F(9), Brushes.Black, intY + 495, intX + 6, ff)

        intX += LINESU
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
        '日付
        e.Graphics.DrawString(Mid(SYS_EDATE, 3), F(7), Brushes.Black, intY + 5, intX + 8)

    End Sub

    ''' <summary>
    ''' Draws three copies of a cash slip for the store, the settler and head office, with tops at
    ''' 30, 420 and 810 and cut lines at 380 and 770. The three copies differ only in
    ''' SYS_DENPYO_KUBUN.
    ''' </summary>
    Private Sub NYUSYUKKIN_DENPYOU_PRINT(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        mod00MAIN.SYS_DENPYO_GYOSU = 6
        mod00MAIN.SYS_DENPYO_TITLE = SYS_DEN_NAME
        mod00MAIN.SYS_DENPYO_KUBUN = "(店舗控え)"
        NYUSYUKKIN_DENPYOU(30, 80, e)

        P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        e.Graphics.DrawLine(P1, 5, 380, 990, 380)
        P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        mod00MAIN.SYS_DENPYO_KUBUN = "(精算者控え)"
        NYUSYUKKIN_DENPYOU(420, 80, e)

        P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        e.Graphics.DrawLine(P1, 5, 770, 990, 770)
        P1.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        mod00MAIN.SYS_DENPYO_KUBUN = "(本社控え)"
        NYUSYUKKIN_DENPYOU(810, 80, e)

    End Sub

    ''' <summary>
    ''' Draws one cash-slip copy: a labelled grid on the left, a value column on the right and
    ''' approval boxes below. The values SYS_DEN_VAL1 to VALA are drawn exactly as they are held.
    ''' Only the labels depend on the title.
    ''' </summary>
    Private Sub NYUSYUKKIN_DENPYOU(intTOP As Integer, intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        m_LineSuu = mod00MAIN.SYS_DENPYO_GYOSU
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat

        ff.Alignment = StringAlignment.Far

        Dim intX As Integer
        Dim intY As Integer

        intX = intTOP
        intY = intLEFT
        ff.Alignment = StringAlignment.Far
        'タイトル
        e.Graphics.DrawString(SYS_DENPYO_TITLE, F(14), Brushes.Black, intY + 20, intX)
        e.Graphics.DrawString(SYS_DENPYO_KUBUN, F(11), Brushes.Black, intY + 200, intX + 4)
        e.Graphics.DrawString("伝票番号 " & URIAGE_MAIN.RESNO.ToString("D4"), F(9), Brushes.Black, intY + 550, intX + 6)
        intX += 20
        ' Titles that are not listed here, such as the cancellation variants, keep whatever labels
        ' the SYS_DEN_KOU globals were last given.
        Select Case SYS_DENPYO_TITLE
            Case "入金伝票"
                SYS_DEN_KOU1 = " 作　成　日"
                SYS_DEN_KOU2 = " 作成担当者"
                SYS_DEN_KOU3 = "  勘定科目"
                SYS_DEN_KOU4 = ""
                SYS_DEN_KOU5 = " 目的・内容"
                SYS_DEN_KOU6 = ""
                SYS_DEN_KOU7 = ""
                SYS_DEN_KOU8 = ""
                SYS_DEN_KOU9 = "  入金金額"
                SYS_DEN_KOUA = ""
            Case "出金伝票"
                SYS_DEN_KOU1 = " 作成担当者"
                SYS_DEN_KOU2 = "  勘定科目"
                SYS_DEN_KOU3 = ""
                SYS_DEN_KOU4 = ""
                SYS_DEN_KOU5 = " 目的・内容"
                SYS_DEN_KOU6 = ""
                SYS_DEN_KOU7 = " 作　成　日"
                SYS_DEN_KOU8 = "  出金金額"
                SYS_DEN_KOU9 = ""
                SYS_DEN_KOUA = ""
            Case "仮払金申請書"
                SYS_DEN_KOU1 = " 申　請　者"
                SYS_DEN_KOU2 = " 仮払い日付"
                SYS_DEN_KOU3 = " 精算予定日"
                SYS_DEN_KOU4 = " 勘定科目"
                SYS_DEN_KOU5 = " 仮払い目的"
                SYS_DEN_KOU6 = ""
                SYS_DEN_KOU7 = " 作　成　日"
                SYS_DEN_KOU8 = " 仮払い金額"
                SYS_DEN_KOU9 = ""
                SYS_DEN_KOUA = ""
            Case "仮払経費精算書"
                SYS_DEN_KOU1 = " 申　請　者"
                SYS_DEN_KOU2 = " 仮払い日付"
                SYS_DEN_KOU3 = " 精算日付"
                SYS_DEN_KOU4 = " 勘定科目"
                SYS_DEN_KOU5 = " 仮払い目的"
                SYS_DEN_KOU6 = " 目的・内容"
                SYS_DEN_KOU7 = " 作　成　日"
                SYS_DEN_KOU8 = " 仮払い金額"
                SYS_DEN_KOU9 = " 精　算　額"
                SYS_DEN_KOUA = " 差引き金額"
            Case Else

        End Select
        ' Left-hand labels sit at 30-pixel steps from 10, with their values at +100 in size 11.
        ' The right-hand labels sit at 340. Of the right-hand values, VAL7 is left-aligned at 430,
        ' and VAL8 to VALA are right-aligned at 600 as amounts.
        e.Graphics.DrawString(SYS_DEN_KOU1, F(8), Brushes.Black, intY + 10, intX + 10)
        e.Graphics.DrawString(SYS_DEN_KOU2, F(8), Brushes.Black, intY + 10, intX + 40)
        e.Graphics.DrawString(SYS_DEN_KOU3, F(8), Brushes.Black, intY + 10, intX + 70)
        e.Graphics.DrawString(SYS_DEN_KOU4, F(8), Brushes.Black, intY + 10, intX + 100)
        e.Graphics.DrawString(SYS_DEN_KOU5, F(8), Brushes.Black, intY + 10, intX + 130)
        e.Graphics.DrawString(SYS_DEN_KOU6, F(8), Brushes.Black, intY + 10, intX + 160)

        e.Graphics.DrawString(SYS_DEN_VAL1, F(11), Brushes.Black, intY + 100, intX + 8)
        e.Graphics.DrawString(SYS_DEN_VAL2, F(11), Brushes.Black, intY + 100, intX + 38)
        e.Graphics.DrawString(SYS_DEN_VAL3, F(11), Brushes.Black, intY + 100, intX + 68)
        e.Graphics.DrawString(SYS_DEN_VAL4, F(11), Brushes.Black, intY + 100, intX + 98)
        e.Graphics.DrawString(SYS_DEN_VAL5, F(11), Brushes.Black, intY + 100, intX + 128)
        e.Graphics.DrawString(SYS_DEN_VAL6, F(11), Brushes.Black, intY + 100, intX + 158)



        e.Graphics.DrawString(SYS_DEN_KOU7, F(8), Brushes.Black, intY + 340, intX + 10)
        e.Graphics.DrawString(SYS_DEN_KOU8, F(8), Brushes.Black, intY + 340, intX + 40)
        e.Graphics.DrawString(SYS_DEN_KOU9, F(8), Brushes.Black, intY + 340, intX + 70)
        e.Graphics.DrawString(SYS_DEN_KOUA, F(8), Brushes.Black, intY + 340, intX + 100)

        e.Graphics.DrawString(SYS_DEN_VAL7, F(11), Brushes.Black, intY + 430, intX + 8)
        e.Graphics.DrawString(SYS_DEN_VAL8, F(11), Brushes.Black, intY + 600, intX + 38, ff)
        e.Graphics.DrawString(SYS_DEN_VAL9, F(11), Brushes.Black, intY + 600, intX + 68, ff)
        e.Graphics.DrawString(SYS_DEN_VALA, F(11), Brushes.Black, intY + 600, intX + 98, ff)

        ' The grid is six rows of 30 (height 180). The middle dividers at 330 and 420 stop after
        ' four rows (120). The line at 150 is drawn only when a sixth label exists, so a five-item
        ' form shows one tall last row.
        e.Graphics.DrawLine(P1, intY, intX, intY, intX + 180)
        e.Graphics.DrawLine(P1, intY + 90, intX, intY + 90, intX + 180)
        e.Graphics.DrawLine(P1, intY + 650, intX, intY + 650, intX + 180)
        e.Graphics.DrawLine(P1, intY + 330, intX, intY + 330, intX + 120)
        e.Graphics.DrawLine(P1, intY + 420, intX, intY + 420, intX + 120)
        e.Graphics.DrawLine(P1, intY, intX, intY + 650, intX)
        e.Graphics.DrawLine(P1, intY, intX + 30, intY + 650, intX + 30)
        e.Graphics.DrawLine(P1, intY, intX + 60, intY + 650, intX + 60)
        e.Graphics.DrawLine(P1, intY, intX + 90, intY + 650, intX + 90)
        e.Graphics.DrawLine(P1, intY, intX + 120, intY + 650, intX + 120)
        If SYS_DEN_KOU6 <> "" Then
            e.Graphics.DrawLine(P1, intY, intX + 150, intY + 650, intX + 150)
        End If
        e.Graphics.DrawLine(P1, intY, intX + 180, intY + 650, intX + 180)

        ' Approval area: three cells 70 wide between 440 and 650, from +190 to +270, with a
        ' 20-pixel header row holding the three stamp labels.
        e.Graphics.DrawLine(P1, intY + 440, intX + 190, intY + 440, intX + 270)
        e.Graphics.DrawLine(P1, intY + 440 + 70, intX + 190, intY + 440 + 70, intX + 270)
        e.Graphics.DrawLine(P1, intY + 440 + 140, intX + 190, intY + 440 + 140, intX + 270)
        e.Graphics.DrawLine(P1, intY + 650, intX + 190, intY + 650, intX + 270)

        e.Graphics.DrawLine(P1, intY + 440, intX + 190, intY + 650, intX + 190)
        e.Graphics.DrawLine(P1, intY + 440, intX + 190 + 20, intY + 650, intX + 190 + 20)
        e.Graphics.DrawLine(P1, intY + 440, intX + 270, intY + 650, intX + 270)

        e.Graphics.DrawString(M_SYSF_TB(2).PARA1, F(8), Brushes.Black, intY, intX + 195)
        e.Graphics.DrawString("　検認", F(8), Brushes.Black, intY + 440 + 10, intX + 195)
        e.Graphics.DrawString("　照査", F(8), Brushes.Black, intY + 440 + 80, intX + 195)
        e.Graphics.DrawString("　受付", F(8), Brushes.Black, intY + 440 + 150, intX + 195)
    End Sub

    ''' <summary>
    ''' Draws the cover letter. The recipient block sits inside a grey 360 × 180 outline that
    ''' M_SYSF_TB(242) can shift. HAITI = (PARA1 - 4) × 4 and HAITJ = (PARA2 - 6) × 4, so PARA1 "6"
    ''' moves it 8 right and PARA2 "6" leaves it at the top. Values that are not numeric count as 0.
    ''' The title, issue date and sender block follow on the right.
    ''' </summary>
    Private Sub SEIKYU_SYO_KAGAMI(intTOP As Integer, intLEFT As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'セットすることで文字列の書式を変更できる
        Dim ff As New StringFormat
        ff.Alignment = StringAlignment.Far
        Dim intTOP1, intLEFT1 As Integer
        Dim HAITI As Integer = 0
        Dim HAITJ As Integer = 0
        If IsNumeric(M_SYSF_TB(242).PARA1) Then
            HAITI = (CInt(M_SYSF_TB(242).PARA1) - 4) * 4
        End If
        If IsNumeric(M_SYSF_TB(242).PARA2) Then
            HAITJ = (CInt(M_SYSF_TB(242).PARA2) - 6) * 4
        End If

        intTOP1 = HAITJ
        intLEFT1 = HAITI
        Dim intWIDTH As Integer = 360             '封筒幅
        Dim intHEIGHT As Integer = 180             '封筒高さ
        e.Graphics.DrawLine(P1G, intLEFT1, intTOP1, intLEFT1 + intWIDTH, intTOP1)
        e.Graphics.DrawLine(P1G, intLEFT1, intTOP1 + intHEIGHT, intLEFT1 + intWIDTH, intTOP1 + intHEIGHT)
        e.Graphics.DrawLine(P1G, intLEFT1, intTOP1, intLEFT1, intTOP1 + intHEIGHT)
        e.Graphics.DrawLine(P1G, intLEFT1 + intWIDTH, intTOP1, intLEFT1 + intWIDTH, intTOP1 + intHEIGHT)

        '切り取り部
        e.Graphics.DrawLine(P1B, intLEFT1 + 20, intTOP1 + intHEIGHT - 40 - 5, intLEFT1 + intWIDTH - 20, intTOP1 + intHEIGHT - 40 - 5)

        intTOP1 += 20

        e.Graphics.DrawString("〒" & KAKE_SSET.D0060, F(9), Brushes.Black, intLEFT1 + 20, intTOP1)
        intTOP1 += 30
        e.Graphics.DrawString(KAKE_SSET.D0040, F(9), Brushes.Black, intLEFT1 + 20, intTOP1)
        intTOP1 += 30
        e.Graphics.DrawString(KAKE_SSET.D0050, F(9), Brushes.Black, intLEFT1 + 20, intTOP1)
        intTOP1 += 30
        e.Graphics.DrawString(KAKE_SSET.D0030, F(11), Brushes.Black, intLEFT1 + 20, intTOP1)
        e.Graphics.DrawString("御中", F(9), Brushes.Black, intLEFT1 + intWIDTH - 50, intTOP1 + 2)

        ' With the 80 passed in, the title starts at 540, and the sender lines are right-aligned
        ' to 790.
        intLEFT += 60
        intTOP = intTOP + 0

        e.Graphics.DrawString("送　り　状", F(16, "P"), Brushes.Black, intLEFT + 400, intTOP)

        e.Graphics.DrawString("発行日 " & Now.ToString("yyyy/MM/dd"), F(8), Brushes.Black, intLEFT + 650, intTOP, ff)

        intTOP += 50
        ' KAKE_SSET.D0130 = "2" takes the sender from rows 287, 288, 289.PARA3 and 297. Any other
        ' value uses 290, 291 and 289.PARA2. The optional address line is skipped when empty, so
        ' the lines below move up by 16.
        If KAKE_SSET.D0130 = "2" Then
            intTOP += 30
            e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3 & " " & M_SYSF_TB(287).PARA2, F(8), Brushes.Black, intLEFT + 650, intTOP, ff)
            intTOP += 16
            e.Graphics.DrawString(M_SYSF_TB(287).PARA3, F(8), Brushes.Black, intLEFT + 650, intTOP, ff)
            If M_SYSF_TB(289).PARA3 <> "" Then
                intTOP += 16
                e.Graphics.DrawString(M_SYSF_TB(289).PARA3, F(8), Brushes.Black, intLEFT + 650, intTOP, ff)
            End If
            intTOP += 16 + 2
            e.Graphics.DrawString(M_SYSF_TB(297).PARA1, F(11), Brushes.Black, intLEFT + 650, intTOP, ff)
            intTOP += 22
            ' A phone text longer than 15 characters drops the "お問合せ先" prefix, so the
            ' right-aligned line does not run further left.
            If M_SYSF_TB(287).PARA4.Length > 15 Then
                e.Graphics.DrawString("TEL " & M_SYSF_TB(287).PARA4, F(9), Brushes.Black, intLEFT + 650, intTOP, ff)
            Else
                e.Graphics.DrawString("お問合せ先　TEL " & M_SYSF_TB(287).PARA4, F(9), Brushes.Black, intLEFT + 650, intTOP, ff)
            End If
        Else
            intTOP += 30
            e.Graphics.DrawString("〒" & M_SYSF_TB(291).PARA3 & " " & M_SYSF_TB(290).PARA2, F(8), Brushes.Black, intLEFT + 650, intTOP, ff)
            intTOP += 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(8), Brushes.Black, intLEFT + 650, intTOP, ff)
            If M_SYSF_TB(289).PARA2 <> "" Then
                intTOP += 16
                e.Graphics.DrawString(M_SYSF_TB(289).PARA2, F(8), Brushes.Black, intLEFT + 650, intTOP, ff)
            End If
            intTOP += 16 + 2
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11), Brushes.Black, intLEFT + 650, intTOP, ff)
            intTOP += 22
            If M_SYSF_TB(290).PARA4.Length > 15 Then
                e.Graphics.DrawString("TEL " & M_SYSF_TB(290).PARA4, F(9), Brushes.Black, intLEFT + 650, intTOP, ff)
            Else
                e.Graphics.DrawString("お問合せ先　TEL " & M_SYSF_TB(290).PARA4, F(9), Brushes.Black, intLEFT + 650, intTOP, ff)
            End If
        End If
    End Sub
End Class
