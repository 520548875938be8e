' Prints and previews receivables invoices from this form. The buttons and function keys set the
' printer, orientation and A4 paper on PrintDocument1. BeginPrint then picks a print mode and page
' counts from the settings rows and on-screen toggles, and PrintPage walks a small state machine
' one sheet per call. Form-level fields carry that state between calls: m_kubun selects the
' summary invoice (2) or per-customer sheets (3), m_Page and m_MaxPage count summary pages or
' customers, mk_Page and mk_MaxPage count pages within one customer, and m_Ryosyu marks the second
' copy of a sheet. BeginPrint must run before the first PrintPage because it resets all of these,
' and settings are saved by staging a row of M_SYSF_TB in W_SYSF_TB(0) with W_SYSF_CNT 1 before
' calling M_SYSF_UPD(0).
Imports System.Drawing.Printing

Partial Public Class frm66売掛_請求書
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Function keys mirror the buttons. F3 opens the CSV export in the two check modes of
    ''' SYS_SEIKYU_KBN and the settings screen otherwise, and any other key is ignored.
    ''' </summary>
    Private Sub frm66KAK_SEIKYU_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F3
                Select Case SYS_SEIKYU_KBN
                    Case "請求入金チェック", "売掛残高チェック"
                        btnCSVFILE_Click(sender, e)
                    Case Else
                        btnSETTEI_Click(sender, e)
                End Select
            Case Keys.F4
                btnPRINT_Click(sender, e)
            Case Keys.F5
                btnPREVIEW_Click(sender, e)

        End Select
    End Sub

    Private Sub frm66売掛_請求書_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        F_FONT = ""
    End Sub

    '---------------------------------------------------------------------------------------
    '   機能　：　キャンセルボタンクリック時の処理
    '　 入力　：　Sender  : ボタン情報
    '---------------------------------------------------------------------------------------

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' The visibility of picJYOKEN2_ON is the on state of the per-customer print option. It is
        ' saved as "1" or "0" in PARA2 of settings row 293 before closing, so the choice is kept
        ' for next time.
        If picJYOKEN2_ON.Visible = False Then
            M_SYSF_TB(293).PARA2 = "0"
        Else
            M_SYSF_TB(293).PARA2 = "1"
        End If

        ' Only row 293 is staged for the update, using the same single-row pattern as the issue
        ' counter further down.
        W_SYSF_TB(0) = M_SYSF_TB(293)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

        Me.Close()            '画面閉じる

    End Sub

    '--------------------------------------------------------------------------------
    '　機能：印刷ボタン 
    '--------------------------------------------------------------------------------
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        ' Row 293 PARA3 "1" means landscape. Per-customer sheets cannot be combined with it, so
        ' printing stops with a message before any printer setup.
        If M_SYSF_TB(293).PARA3 = "1" Then
            If picJYOKEN2_ON.Visible = True Then
                lblERRMSG.Text = "患者請求書の向きが横なので【患者毎の請求書の印刷】を選択できません。"
                Exit Sub
            End If
        End If
        ' DoEvents lets the cleared label and the focus change repaint before the wait cursor
        ' appears.
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        Try
            lblERRMSG.Text = ""
            TraceOut("印刷クリック", 0)
            ' The printer name comes from settings row 71 PARA1.
            With PrintDocument1.PrinterSettings
                ' プリンタ名の設定
                .PrinterName = M_SYSF_TB(71).PARA1
            End With
            ' Orientation here depends only on PARA3. Preview also checks the print mode before
            ' choosing landscape.
            If M_SYSF_TB(293).PARA3 = "1" Then
                PrintDocument1.DefaultPageSettings.Landscape = True '横印刷
            Else
                PrintDocument1.DefaultPageSettings.Landscape = False '縦印刷
            End If

            ' 用紙設定
            Dim pkind As System.Drawing.Printing.PaperKind
            Dim ps As System.Drawing.Printing.PaperSize
            Dim res As Boolean = False
            pkind = Printing.PaperKind.A4

            ' Every paper size is scanned without exiting early, so when several entries match A4
            ' by kind or by name, the last one wins. res only records whether any entry matched.
            For Each ps In PrintDocument1.PrinterSettings.PaperSizes
                If ps.Kind = pkind Or ps.PaperName = "A4" Then
                    PrintDocument1.DefaultPageSettings.PaperSize = ps
                    res = True
                End If
            Next
            If res Then
                lblERRMSG.Text = "印刷中"
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                ' Print raises BeginPrint, which may show the printer dialog and cancel. It then
                ' raises PrintPage repeatedly until a call leaves HasMorePages false.
                PrintDocument1.Print()
            Else '指定の用紙サイズがセット出来なかった時
                MessageBox.Show("指定の用紙サイズが設定できませんでした。")
            End If

            lblERRMSG.Text = ""
            Me.Cursor = Cursors.Default          'カーソルを元に戻す

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message) 'エラーメッセージ処理
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    '　機能：印刷プレビュー 
    '--------------------------------------------------------------------------------
    Private Sub btnPREVIEW_Click(sender As Object, e As EventArgs) Handles btnPREVIEW.Click
        btnFOCUS.Focus()
        lblERRMSG.Text = ""
        If M_SYSF_TB(293).PARA3 = "1" Then
            If picJYOKEN2_ON.Visible = True Then
                lblERRMSG.Text = "患者請求書の向きが横なので【患者毎の請求書の印刷】を選択できません。"
                Exit Sub
            End If
        End If

        lblERRMSG.Text = "印刷中"
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        ' The preview window is sized to the primary screen's working area and opens at 120% zoom.
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        With PrintDocument1.PrinterSettings
            ' プリンタ名の設定
            .PrinterName = M_SYSF_TB(71).PARA1
        End With

        ' The mode BeginPrint will choose is worked out here from the same settings, because
        ' BeginPrint sets m_kubun only after orientation is chosen.
        If (KAKE_SSET.D0120 = "1" Or KAKE_KNJA.D0010 <> 0) And M_SYSF_TB(293).PARA3 = "1" Then
            PrintDocument1.DefaultPageSettings.Landscape = True '横印刷
        Else
            PrintDocument1.DefaultPageSettings.Landscape = False '縦印刷
        End If
        With PrintPreviewDialog1

            .Document = PrintDocument1
            .Top = -1
            .ShowIcon = True
            .UseAntiAlias = True
            .StartPosition = FormStartPosition.CenterParent
            .SetBounds(0, 0, area.Width, area.Height)

            .PrintPreviewControl.Zoom = 1.2
        End With

        ' Errors from the preview dialog are reported and caught, so the status text and cursor
        ' are still reset.
        Try
            ' For preview, BeginPrint sees PrintToPreview, so no printer dialog is shown. No paper
            ' size is chosen on this path, so the preview uses whatever paper PrintDocument1
            ' already holds.
            PrintPreviewDialog1.ShowDialog(Me)
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnPREVIEW_Click", ex.Message) 'エラーメッセージ処理
        End Try


        lblERRMSG.Text = ""
        Me.Cursor = Cursors.Default          'カーソルを元に戻す


    End Sub

    ''' <summary>
    ''' Resets all per-job state before PrintPage runs, for both printing and preview. Any exception
    ''' here cancels the job.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint

        Try
            PRTKBN = ""
            ' P1_GYO is the number of rows on the first summary page. It is 20 only when row 297
            ' PARA3 is "1" and the per-customer option is off, and 30 otherwise.
            If M_SYSF_TB(297).PARA3 = "1" Then
                If picJYOKEN2_ON.Visible = False Then
                    P1_GYO = 20
                Else
                    P1_GYO = 30
                End If
            Else
                P1_GYO = 30
            End If
            ' D0120 equal to 1 selects the all-customers mode, printed as one per-customer block
            ' (m_MaxPage 1). CDbl throws on a non-numeric value, and the Catch turns that into a
            ' cancelled job.
            If CDbl(KAKE_SSET.D0120) = 1 Then  '総あたり
                m_kubun = 3
                m_Page = 1
                m_MaxPage = 1
            Else
                '代表者
                If KAKE_KNJA.D0010 = 0 Then
                    ' A zero customer key gives the summary mode. The first PrintPage call turns
                    ' m_kubun 1 into 2.
                    m_kubun = 1
                    m_Page = 1

                    If DM_KNJA_CNT <= P1_GYO Then
                        m_MaxPage = 1
                    Else
                        ' Later pages hold P2_GYO rows each. For example, with 75 customers,
                        ' P1_GYO 30 and a P2_GYO of 40, 1 + Ceiling(45 / 40) gives 3 pages.
                        m_MaxPage = 1 + Math.Ceiling((SEIKYU_KNJA_CNT - P1_GYO) / P2_GYO)
                    End If
                Else
                    ' A nonzero customer key prints only that customer's sheet.
                    m_kubun = 3
                    m_Page = 1
                    m_MaxPage = 1
                End If
            End If

            ' Pk1_GYO is the number of detail lines per per-customer page: 15 in landscape and 18
            ' in portrait.
            If M_SYSF_TB(293).PARA3 = "1" Then
                Pk1_GYO = 15
            Else
                Pk1_GYO = 18
            End If

            ' OLD_KEY -1 matches no customer key, so the first per-customer page always loads its
            ' detail lines.
            OLD_KEY = -1
            m_Ryosyu = 0
            ' PRTKBN collects one digit for each checked option among the three toggles under
            ' Panel4; for example, the first and third checked give "13". It is passed as the last
            ' argument when a customer's details are loaded, and stays empty when Panel4 is
            ' hidden.
            If Panel4.Visible Then
                If picJYOKEN12_ON.Visible Then
                    PRTKBN += "1"
                End If
                If picJYOKEN13_ON.Visible Then
                    PRTKBN += "2"
                End If
                If picJYOKEN14_ON.Visible Then
                    PRTKBN += "3"
                End If
            End If
            ' Only real printing shows the printer dialog, and declining it cancels the job before
            ' any page is drawn.
            If e.PrintAction = PrintAction.PrintToPrinter Then
                TraceOut("プリンタダイアログを表示", 0)
                With Me.PrintDialog1
                    .AllowCurrentPage = False 'オプションは[現在のページ]が有効、無効
                    .AllowPrintToFile = False 'オプションは[ファイルへ印刷する]が有効、無効
                    .PrintToFile = False 'オプションは[ファイルへ印刷する]のチェックボックスがオン、オフ
                    .AllowSelection = False 'オプションは[選択された部数のみ]が有効、無効
                    .AllowSomePages = False 'オプションは[範囲指定]が有効、無効
                    .Document = Me.PrintDocument1 'PrintDocumentオブジェクトを指定
                    .PrinterSettings = Me.PrintDocument1.PrinterSettings 'PrinterSettingsオブジェクトを指定
                    .ShowHelp = False 'ヘルプボタンを表示するかどうかを指定
                    .ShowNetwork = True 'ネットワークボタンを表示するかどうかを指定
                    .UseEXDialog = True 'Windows XPスタイルのダイアログボックスを使用するかを指定
                End With
                If Me.PrintDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If

                m_Page = 1
                Me.Refresh()
            End If
        Catch ex As Exception
            e.Cancel = True
            Call ERROR_MESSAGE(Me.Name, "PrintDocument1_BeginPrint", ex.Message) 'エラーメッセージ処理
        End Try

    End Sub
    ''' <summary>
    ''' Each call draws one sheet and decides through HasMorePages whether another follows. The
    ''' labels form a state machine keyed on m_kubun, and an unknown m_kubun ends the job without
    ''' drawing.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim bLOAD As Boolean = False
LOOP_SEIKYU_SYO:        '請求書印刷ループ
        Select Case m_kubun
            Case 1
            Case 2
                GoTo LOOP_SYUKEI_MEISAI
            Case 3
                GoTo LOOP_KANJA
            Case Else
                Exit Sub
        End Select
        ' Mode 1 becomes mode 2 and re-enters the Select, so the first call reaches the summary
        ' branch.
        m_kubun = 2
        GoTo LOOP_SEIKYU_SYO

LOOP_SYUKEI_MEISAI:     '請求明細集計明細印刷ループ
        ' The two check modes print their lists through the same paging. Otherwise page 1 uses the
        ' first-page layout and later pages use the continuation layout.
        If SYS_SEIKYU_KBN = "請求入金チェック" Then
            SEIKYU_SYO_CHECK(50, 80, e)
        ElseIf SYS_SEIKYU_KBN = "売掛残高チェック" Then
            URIKAKE_ZAN_CHECK(50, 80, e)
        Else
            If m_Page = 1 Then
                SEIKYU_SYO(40, 80, e)
            Else
                SEIKYU_SYO2(50, 80, e)
            End If

        End If

        ' After the last summary page, the job either ends or, with the per-customer option on,
        ' continues in mode 3. In mode 3, m_Page counts customers, one per entry of
        ' SEIKYU_KNJA_TB.
        If m_Page = m_MaxPage Then
            If picJYOKEN2_ON.Visible = False Then
                e.HasMorePages = False
                Exit Sub
            Else
                e.HasMorePages = True
                m_kubun = 3         '患者毎の請求書へ
                m_Page = 1
                m_MaxPage = SEIKYU_KNJA_CNT
            End If
        Else
            e.HasMorePages = True
            m_Page = m_Page + 1
        End If
        Exit Sub
LOOP_KANJA:     '患者請求書印刷ループ
        ' In all-customers mode, details are loaded once with key 0 and no PRTKBN filter.
        ' Otherwise they are reloaded whenever the customer at m_Page - 1 differs from OLD_KEY,
        ' which also resets mk_Page to that customer's first page.
        If KAKE_SSET.D0120 = "1" Then
            If OLD_KEY <> 0 Then
                Call D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, 0, SYS_KAKE_SIMEBI, "1", "1", "")
                OLD_KEY = 0
                mk_Page = 1
                bLOAD = True
                ' mk_MaxPage is the line count divided by Pk1_GYO, rounded up; for example, 40
                ' lines at 18 per page gives 3 pages. It is recomputed after the split below
                ' because the line count can grow.
                mk_MaxPage = Math.Ceiling(D_KMEI_CNT / Pk1_GYO)
            End If

        Else
            If OLD_KEY <> SEIKYU_KNJA_TB(m_Page - 1).D0010 Then
                Call D_UMEI_KAKE_MEISAI(KAKE_SSET.D0010, SEIKYU_KNJA_TB(m_Page - 1).D0010, SYS_KAKE_SIMEBI, "1", "1", PRTKBN)
                OLD_KEY = SEIKYU_KNJA_TB(m_Page - 1).D0010
                mk_Page = 1
                bLOAD = True
                mk_MaxPage = Math.Ceiling(D_KMEI_CNT / Pk1_GYO)
            End If
        End If

        ' Once, when a customer's lines have just been loaded, each detail line whose
        ' care-insurance amount is nonzero and differs from its receivable is split in two: the
        ' line keeps the remainder, and a new line named 介護保険負担金 carries the care amount. For
        ' example, 10000 with 3000 care becomes a 7000 line and a 3000 line. The split keeps the
        ' customer total unchanged.
        If bLOAD Then
            ' D_KMEI_WK holds a copy of the loaded lines so D_KMEI_TB can be rebuilt in place.
            ' D_KMEI_TB grows one slot at a time with ReDim Preserve, so its upper bound ends at K
            ' - 1.
            ReDim D_KMEI_WK(D_KMEI_CNT)
            For i As Integer = 0 To D_KMEI_CNT - 1
                D_KMEI_WK(i) = D_KMEI_TB(i)
            Next
            Dim K As Integer
            K = 0
            ' The receivable total is accumulated into SEIKYU_KNJA_TB(0) from the unsplit lines,
            ' whichever customer is printing.
            SEIKYU_KNJA_TB(0).売掛金額 = 0
            For i As Integer = 0 To D_KMEI_CNT - 1
                ReDim Preserve D_KMEI_TB(K)
                SEIKYU_KNJA_TB(0).売掛金額 = SEIKYU_KNJA_TB(0).売掛金額 + D_KMEI_WK(i).売掛金額

                If D_KMEI_WK(i).介護金額 = 0 Then
                    D_KMEI_TB(K) = D_KMEI_WK(i)
                    K = K + 1
                Else
                    ' A line made up wholly of the care amount is kept as it is, rather than split
                    ' into a zero line and a care line.
                    If D_KMEI_WK(i).売掛金額 = D_KMEI_WK(i).介護金額 Then
                        D_KMEI_TB(K) = D_KMEI_WK(i)
                        K = K + 1
                    Else
                        D_KMEI_TB(K) = D_KMEI_WK(i)
                        D_KMEI_TB(K).売掛金額 = D_KMEI_TB(K).売掛金額 - D_KMEI_TB(K).介護金額
                        K = K + 1
                        ReDim Preserve D_KMEI_TB(K)
                        D_KMEI_TB(K) = D_KMEI_WK(i)
                        D_KMEI_TB(K).明細名称 = "介護保険負担金"
                        D_KMEI_TB(K).売掛金額 = D_KMEI_TB(K).介護金額
                        K = K + 1
                    End If
                End If

            Next

            ' D_KMEI_CNT becomes the rebuilt count, so the drawing routine sees the split lines.
            D_KMEI_CNT = K
            mk_MaxPage = Math.Ceiling(D_KMEI_CNT / Pk1_GYO)

            ' In all-customers mode, the total is summed again over the rebuilt lines.
            If KAKE_SSET.D0120 = "1" Then
                SEIKYU_KNJA_TB(0).売掛金額 = 0
                For K = 0 To D_KMEI_CNT - 1
                    SEIKYU_KNJA_TB(0).売掛金額 = SEIKYU_KNJA_TB(0).売掛金額 + D_KMEI_TB(K).売掛金額
                Next
            End If
        End If

        ' Both states of m_Ryosyu call the same drawing routine with the same arguments.
        If m_Ryosyu = 0 Then
            KANJYA_SEIKYU_SYO(40, 80, e)
        Else

            KANJYA_SEIKYU_SYO(40, 80, e)
        End If
        ' With row 293 PARA4 "1", each sheet is drawn twice, first with m_Ryosyu 0 and then with
        ' 1, before the position moves on; otherwise m_Ryosyu stays 0. The position advances
        ' mk_Page within a customer, then m_Page to the next customer, and the job ends after the
        ' last sheet of the last customer. For example, two customers of one page each with PARA4
        ' "1" give four sheets.
        If m_Page = m_MaxPage Then
            If mk_Page = mk_MaxPage Then
                If M_SYSF_TB(293).PARA4 = "1" Then
                    If m_Ryosyu = 0 Then
                        m_Ryosyu = 1
                        e.HasMorePages = True
                    Else
                        m_Ryosyu = 0
                        m_Page = m_Page + 1
                        e.HasMorePages = False
                    End If
                Else
                    m_Ryosyu = 0
                    e.HasMorePages = False
                End If

            Else
                If M_SYSF_TB(293).PARA4 = "1" Then
                    If m_Ryosyu = 0 Then
                        m_Ryosyu = 1
                        e.HasMorePages = True
                    Else
                        mk_Page = mk_Page + 1
                        m_Ryosyu = 0
                        e.HasMorePages = True
                    End If
                Else
                    mk_Page = mk_Page + 1
                    m_Ryosyu = 0
                    e.HasMorePages = True
                End If
            End If
        Else
            If mk_Page = mk_MaxPage Then
                If M_SYSF_TB(293).PARA4 = "1" Then
                    If m_Ryosyu = 0 Then
                        m_Ryosyu = 1
                        e.HasMorePages = True
                    Else
                        m_Ryosyu = 0
                        ' mk_Page is not reset when m_Page moves on. The reload at the top of the
                        ' next call resets it when the next customer's key differs from OLD_KEY.
                        m_Page = m_Page + 1
                        e.HasMorePages = True
                    End If
                Else
                    m_Ryosyu = 0
                    m_Page = m_Page + 1
                    e.HasMorePages = True

                End If
            Else
                If M_SYSF_TB(293).PARA4 = "1" Then
                    If m_Ryosyu = 0 Then
                        m_Ryosyu = 1
                        e.HasMorePages = True
                    Else
                        e.HasMorePages = True
                        mk_Page = mk_Page + 1
                        m_Ryosyu = 0
                    End If
                Else
                    e.HasMorePages = True
                    mk_Page = mk_Page + 1
                    m_Ryosyu = 0
                End If
            End If
        End If


    End Sub


    ''' <summary>
    ''' Draws the cover section of an invoice: title, closing date, addressee box, amount due, issue
    ''' number, and a sender block right-aligned at DPY_LEFT + 650. Every coordinate is an offset
    ''' from intTOP and intLEFT.
    ''' </summary>
    Private Sub SEIKYU_SYO_KAGAMI(intTOP As Integer, intLEFT As Integer, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim S1 As New System.Drawing.StringFormat() '右よせ
        S1.Alignment = StringAlignment.Far      'もしくはS1.Alignment = 2で可

        Dim DPY_TOP As Integer
        Dim DPY_LEFT As Integer

        DPY_TOP = intTOP
        DPY_LEFT = intLEFT

        '   発行
        DPY_TOP = intTOP
        e.Graphics.DrawString("請　求　書", F(16, "P", ""), Brushes.Black, DPY_LEFT + 400, DPY_TOP)

        Dim SEIKYU_SIMEBI As Date
        ' SYS_KAKE_SIME_SELECT is read as a year and month. Appending "/01", adding one month and
        ' subtracting one day gives that month's last day; for example, a February value gives the
        ' 28th or 29th.
        SEIKYU_SIMEBI = CDate(SYS_KAKE_SIME_SELECT & "/01").AddMonths(1).AddDays(-1)
        e.Graphics.DrawString(SEIKYU_SIMEBI.ToString("yyyy年MM月dd日") & " 締切分", F(9, "", ""), Brushes.Black, DPY_LEFT + 440, DPY_TOP + 30)
        ' These four lines frame a 350 by 160 box for the addressee.
        e.Graphics.DrawLine(P1B, DPY_LEFT, DPY_TOP, DPY_LEFT + 350, DPY_TOP)                    '枠
        e.Graphics.DrawLine(P1B, DPY_LEFT, DPY_TOP + 160, DPY_LEFT + 350, DPY_TOP + 160)                    '枠
        e.Graphics.DrawLine(P1B, DPY_LEFT, DPY_TOP, DPY_LEFT, DPY_TOP + 160)                    '枠
        e.Graphics.DrawLine(P1B, DPY_LEFT + 350, DPY_TOP, DPY_LEFT + 350, DPY_TOP + 160)                    '枠

        DPY_TOP += 20
        e.Graphics.DrawString("〒" + KAKE_SSET.D0060, F(9, "", ""), Brushes.Black, DPY_LEFT + 20, DPY_TOP)  'ヘッダー郵便番号
        DPY_TOP += 30
        e.Graphics.DrawString(KAKE_SSET.D0040, F(9, "", ""), Brushes.Black, DPY_LEFT + 20, DPY_TOP)    'ヘッダー住所１
        DPY_TOP += 30
        e.Graphics.DrawString(KAKE_SSET.D0050, F(9, "", ""), Brushes.Black, DPY_LEFT + 20, DPY_TOP)
        DPY_TOP += 30
        e.Graphics.DrawString(KAKE_SSET.D0030 & " 御中", F(11, "", ""), Brushes.Black, DPY_LEFT + 20, DPY_TOP)
        DPY_TOP += 77
        e.Graphics.DrawString("いつもご利用ありがとうございます。下記の通り御請求申し上げます。", F(9, "", ""), Brushes.Black, DPY_LEFT, DPY_TOP)
        DPY_TOP += 20
        e.Graphics.DrawLine(P1B, DPY_LEFT + 550, DPY_TOP, DPY_LEFT + 650, DPY_TOP)
        e.Graphics.DrawLine(P1B, DPY_LEFT + 550, DPY_TOP, DPY_LEFT + 550, DPY_TOP + 40)
        e.Graphics.DrawLine(P1B, DPY_LEFT + 600, DPY_TOP, DPY_LEFT + 600, DPY_TOP + 40)
        e.Graphics.DrawLine(P1B, DPY_LEFT + 650, DPY_TOP, DPY_LEFT + 650, DPY_TOP + 40)
        e.Graphics.DrawLine(P1B, DPY_LEFT + 550, DPY_TOP + 40, DPY_LEFT + 650, DPY_TOP + 40)
        DPY_TOP += 9
        ' The amount due is drawn right-aligned, ending at DPY_LEFT + 340, in currency format with
        ' a trailing hyphen.
        e.Graphics.DrawString(KAKE_SSET.S1010.ToString("C") & "-", F(20, "", ""), Brushes.Black, DPY_LEFT + 340, DPY_TOP, S1)
        DPY_TOP += 12
        e.Graphics.DrawString("御請求額", F(11, "", ""), Brushes.Black, DPY_LEFT + 90, DPY_TOP, S1)
        DPY_TOP += 19
        e.Graphics.DrawLine(P1B, DPY_LEFT, DPY_TOP, DPY_LEFT + 350, DPY_TOP)

        DPY_TOP = intTOP
        e.Graphics.DrawString("発行日 " & Now().ToString("yyyy年M月d日"), F(7, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
        ' The issue number in row 292 PARA1 is incremented and saved each time this section is
        ' drawn, then printed with four digits; for example, 7 prints as No.0007.
        M_SYSF_TB(292).PARA1 = CInt(M_SYSF_TB(292).PARA1) + 1
        W_SYSF_TB(0) = M_SYSF_TB(292)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)

        DPY_TOP += 16
        e.Graphics.DrawString("No." + CInt(M_SYSF_TB(292).PARA1).ToString("D4"), F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
        ' D0130 "2" takes the sender details from rows 287 to 289 and the fax from row 245. Any
        ' other value uses rows 290 to 292 and the fax from row 246; in that branch, row 292
        ' supplies an address line in PARA3 alongside the counter in PARA1.
        If KAKE_SSET.D0130 = "2" Then
            DPY_TOP += 30
            e.Graphics.DrawString("〒" + M_SYSF_TB(288).PARA3 + " " + M_SYSF_TB(287).PARA2, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            DPY_TOP += 16
            e.Graphics.DrawString(M_SYSF_TB(287).PARA3, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            If M_SYSF_TB(289).PARA3 <> "" Then
                DPY_TOP += 16
                e.Graphics.DrawString(M_SYSF_TB(289).PARA3, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            End If
            DPY_TOP += 18
            e.Graphics.DrawString(M_SYSF_TB(297).PARA1, F(11, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            DPY_TOP += 22
            ' A phone entry over 15 characters drops the inquiry label. A fax is appended, at 8
            ' point, only when its entry is longer than one character.
            If M_SYSF_TB(287).PARA4.Length > 15 Then
                If M_SYSF_TB(245).PARA1.Length > 1 Then
                    e.Graphics.DrawString("TEL " + M_SYSF_TB(287).PARA4 + "  FAX " + M_SYSF_TB(245).PARA1, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
                Else
                    e.Graphics.DrawString("TEL " + M_SYSF_TB(287).PARA4, F(9, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
                End If
            Else
                e.Graphics.DrawString("お問合せ先　TEL " + M_SYSF_TB(287).PARA4, F(9, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            End If

            '口座情報
            If M_SYSF_TB(294).PARA2 = "1" Then
                DPY_TOP += 30
                e.Graphics.DrawString("取引銀行　" + M_SYSF_TB(288).PARA1 + " " + M_SYSF_TB(288).PARA2, F(7, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
                DPY_TOP += 16
                e.Graphics.DrawString("口座名義　" + M_SYSF_TB(288).PARA4, F(7, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            Else
                DPY_TOP += 46
            End If
        Else
            DPY_TOP += 30
            e.Graphics.DrawString("〒" + M_SYSF_TB(291).PARA3 + " " + M_SYSF_TB(290).PARA2, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            DPY_TOP += 16
            e.Graphics.DrawString(M_SYSF_TB(290).PARA3, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            If M_SYSF_TB(292).PARA3 <> "" Then
                DPY_TOP += 16
                e.Graphics.DrawString(M_SYSF_TB(292).PARA3, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            End If
            DPY_TOP += 18
            e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            DPY_TOP += 22
            If M_SYSF_TB(290).PARA4.Length > 15 Then
                If M_SYSF_TB(246).PARA1.Length > 1 Then
                    e.Graphics.DrawString("TEL " + M_SYSF_TB(290).PARA4 + "  FAX " + M_SYSF_TB(246).PARA1, F(8, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
                Else
                    e.Graphics.DrawString("TEL " + M_SYSF_TB(290).PARA4, F(9, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
                End If
            Else
                e.Graphics.DrawString("お問合せ先　TEL " + M_SYSF_TB(290).PARA4, F(9, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            End If

            '口座情報
            If M_SYSF_TB(294).PARA2 = "1" Then
                DPY_TOP += 30
                e.Graphics.DrawString("取引銀行　" + M_SYSF_TB(291).PARA1 + " " + M_SYSF_TB(291).PARA2, F(7, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
                DPY_TOP += 16
                e.Graphics.DrawString("口座名義　" + M_SYSF_TB(291).PARA4, F(7, "", ""), Brushes.Black, DPY_LEFT + 650, DPY_TOP, S1)
            Else
                DPY_TOP += 46
            End If
        End If
    End Sub


End Class
