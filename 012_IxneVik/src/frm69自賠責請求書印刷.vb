''' <summary>
''' Prints one letter page per row of D_JBAI_PRINT_TB, either to the printer or to a preview dialog.
''' Each page carries the addressee, the sender's details, a short letter, a table of the claim
''' amounts and the bank account. Load sets the paper and the page range. The print and preview
''' buttons pick the printer and paper through SET_PAPER_SIZE, then start PrintDocument1. BeginPrint
''' resets the shared page counter m_Page, and each PrintPage call draws the row for m_Page - 1 and
''' then advances the counter. On a real print, not a preview, the claim rows in D_JBAI_TB that
''' match each printed page get today's date and are written back.
''' </summary>
Public Class frm69自賠責請求書印刷

  Private Sub frm69自賠責請求書_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    Me.btnFOCUS.Top = 500


    ' SET_PAPER_SIZE reads these two globals when either button is pressed, so the output is
    ' always A4 portrait.
    SYS_PRINT_PAPER_SIZE = "A4"
    SYS_PRINT_PAPER_MUKI = "縦"

    'ページセット
    '-------------------------------------
    m_Page = 1
    '-------------------------------------
    m_Pmax = D_JBAI_PRINT_CNT
    '-------------------------------------
    m_Page_From = m_Page
    ' The page range is set only on load. m_Page goes back to m_Page_From at the start of every
    ' print run.
    m_Page_To = m_Pmax

    'Resize
    If SYS_BAI_RITSU <> 1.0 Then
      ' The button icons are scaled by the same factor that resizeForm applies to the rest of the
      ' form, so they keep their size relative to the controls.
      btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
      btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
      btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
      resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
    End If

  End Sub

  Private Sub frm59PRINT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    ' The shortcuts call the button handlers directly, so Esc, F4 and F5 go through the same paths
    ' as the clicks, including the Close at the end.
    Select Case e.KeyData
      Case Keys.Escape
        Call btnCANCEL_Click(sender, e)
      Case Keys.F4
        Call btnPRINT_Click(sender, e)
      Case Keys.F5
        Call btnPREVIEW_Click(sender, e)
    End Select

  End Sub

  Private Sub btnCANCEL_Click(sender As System.Object, e As System.EventArgs) Handles btnCANCEL.Click
    Me.Close()
  End Sub

  Private Sub btnPRINT_Click(sender As System.Object, e As System.EventArgs) Handles btnPRINT.Click

    ' btnFOCUS is given focus before the run starts. It is the same button that Load repositions.
    btnFOCUS.Focus()

    Try
      lblERRMSG.Text = "印刷中"
      ' DoEvents lets the status label repaint before Print() blocks the UI thread.
      My.Application.DoEvents()

      Me.Cursor = Cursors.WaitCursor

      SYS_PRINT_DATE = Now.ToString("yyyy年MM月dd日")

      ' The printer name comes from M_SYSF_TB(71).PARA1. If that printer has no matching paper
      ' size, the run stops before anything is printed or any date is stamped.
      If SET_PAPER_SIZE(M_SYSF_TB(71).PARA1, SYS_PRINT_PAPER_SIZE, SYS_PRINT_PAPER_MUKI) = False Then
        MessageBox.Show("指定の用紙サイズが設定できませんでした。")
        Me.Cursor = Cursors.Default
        Exit Sub
      End If

      ' Print() raises BeginPrint once and then PrintPage repeatedly on this thread, so any
      ' exception from REPORT_PRINT reaches the Catch below.
      PrintDocument1.Print()

      Me.Cursor = Cursors.Default
      Me.Close()

    Catch ex As Exception
      Me.Cursor = Cursors.Default
      Call ERROR_MESSAGE("frm59帳票印刷", "btnPRINT_Click", ex.Message)
    End Try

  End Sub

  Private Sub btnPREVIEW_Click(sender As System.Object, e As System.EventArgs) Handles btnPREVIEW.Click

    btnFOCUS.Focus()

    Try
      lblERRMSG.Text = "プレビュー中"
      My.Application.DoEvents()

      Me.Cursor = Cursors.WaitCursor

      ' Both the preview and print paths set the date drawn at the top of the letter.
      SYS_PRINT_DATE = Now.ToString("yyyy年MM月dd日")

      If SET_PAPER_SIZE(M_SYSF_TB(71).PARA1, SYS_PRINT_PAPER_SIZE, SYS_PRINT_PAPER_MUKI) = False Then
        MessageBox.Show("指定の用紙サイズが設定できませんでした。")
        Me.Cursor = Cursors.Default
        Exit Sub
      End If

      'プレビュー設定
      With PrintPreviewDialog1
        ' Printing from inside this dialog calls Print on the same PrintDocument1, so that output
        ' goes through the non-preview path and does stamp the claims.
        .Document = PrintDocument1 'PrintDocumentの設定を読み込み
        .ShowIcon = True '（オプション）タイトルバーにアイコン表示
        .UseAntiAlias = True '（オプション）アンチエイリアスを使用すると文字が奇麗に表示される
        .StartPosition = FormStartPosition.CenterParent '（オプション）親ウィンドウの中央に配置
        .SetBounds(0, 0, 1366, 768) '（オプション）プレビューダイアログのサイズを指定
        .PrintPreviewControl.Zoom = 1.2 '（オプション）プレビューの表示倍率を１２０％で表示
      End With

      'プレビュー
      PrintPreviewDialog1.ShowDialog(Me)

      lblERRMSG.Text = ""
      Me.Cursor = Cursors.Default
      ' The form closes after the dialog returns, whether or not the user printed from it.
      Me.Close()

    Catch ex As Exception
      Me.Cursor = Cursors.Default
      Call ERROR_MESSAGE("frm59帳票印刷", "btnPREVIEW_Click", ex.Message)
    End Try

  End Sub

  Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

    '印刷時のエラー処理は必ず上位で処理する事！！

    '印刷処理（必要な印刷処理を記述する）
    '----------------------------------------------------
    Call REPORT_PRINT(e)
    '----------------------------------------------------
    If m_Page < m_Page_To Then
      m_Page = m_Page + 1

      e.HasMorePages = True  '印刷ページ継続 TRUE:印刷継続  FALSE:印刷終了
    Else
      e.HasMorePages = False  '印刷ページ継続 TRUE:印刷継続  FALSE:印刷終了
    End If

  End Sub

  Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
    ' Without this reset, a preview would leave m_Page at the last page, and a following print
    ' would start from there.
    m_Page = m_Page_From
  End Sub

  Private Sub REPORT_PRINT(e As System.Drawing.Printing.PrintPageEventArgs)

    ' In the draw calls below, LeftY (60) and py (60) are used as x offsets, and px is used as the
    ' y offset.
    Dim LeftX As Integer = 40
    Dim LeftY As Integer = 60
    Dim Wsisu As Integer = 700

    Dim Sf As New System.Drawing.StringFormat()
    Sf.Alignment = StringAlignment.Far

    Dim px As Integer = LeftX
    Dim py As Integer = LeftY

    '日付
    px = LeftX
    ' The date is right-aligned so that it ends at x = 60 + 700 = 760, at y = 40 + 50 = 90. After
    ' this line px becomes 70 and stays there.
    e.Graphics.DrawString(SYS_PRINT_DATE, F(10, "", ""), Brushes.Black, LeftY + Wsisu, px + 50, Sf)
    px = px + 30

    '枠線
    Sf.Alignment = StringAlignment.Far
    ' These four lines draw the address box from x 60 to 460 and y 70 to 220.
    e.Graphics.DrawLine(P1B, LeftY, px, LeftY + 400, px)
    e.Graphics.DrawLine(P1B, LeftY, px + 150, LeftY + 400, px + 150)
    e.Graphics.DrawLine(P1B, LeftY, px, LeftY, px + 150)
    e.Graphics.DrawLine(P1B, LeftY + 400, px, LeftY + 400, px + 150)

    '郵便番号
    e.Graphics.DrawString("〒" & D_JBAI_PRINT_TB(m_Page - 1).YUBIN, F(10, "", ""), Brushes.Black, LeftY + 10, px + 20)

    '住所
    e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).ADDRS, F(9, "", ""), Brushes.Black, LeftY + 10, px + 40)

    '請求先
    If LenB(D_JBAI_PRINT_TB(m_Page - 1).SEIKY) > 50 Then
      e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).SEIKY & " 御中", F(9, "", ""), Brushes.Black, LeftY + 10, px + 80)
    Else
      e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).SEIKY & " 御中", F(10, "", ""), Brushes.Black, LeftY + 10, px + 80)
    End If
    e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).TANTO & " 様", F(10, "", ""), Brushes.Black, LeftY + 380, px + 100, Sf)


    ' M_SYSF_TB(284).PARA3 = "2" picks which set of sender fields to print. The postal code
    ' (288.PARA3), the TEL (287.PARA4) and the FAX (246.PARA1) are the same in both branches. The
    ' second name line is skipped when it is empty.
    If M_SYSF_TB(284).PARA3 = "2" Then
      '薬局名
      e.Graphics.DrawString(M_SYSF_TB(287).PARA1, F(11, "", ""), Brushes.Black, py + 700, px + 60, Sf)
      If M_SYSF_TB(289).PARA3 <> "" Then
        e.Graphics.DrawString(M_SYSF_TB(289).PARA3, F(11, "", ""), Brushes.Black, py + 700, px + 80, Sf)
      End If
      e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3 & " " & M_SYSF_TB(287).PARA2, F(9, "", ""), Brushes.Black, LeftY + 700, px + 110, Sf)
      e.Graphics.DrawString("TEL " & M_SYSF_TB(287).PARA4 & " FAX " & M_SYSF_TB(246).PARA1, F(9, "", ""), Brushes.Black, LeftY + 700, px + 130, Sf)
    Else
      '薬局名
      e.Graphics.DrawString(M_SYSF_TB(290).PARA1, F(11, "", ""), Brushes.Black, py + 700, px + 60, Sf)
      If M_SYSF_TB(289).PARA2 <> "" Then
        e.Graphics.DrawString(M_SYSF_TB(289).PARA2, F(11, "", ""), Brushes.Black, py + 700, px + 80, Sf)
      End If
      e.Graphics.DrawString("〒" & M_SYSF_TB(288).PARA3 & " " & M_SYSF_TB(290).PARA2, F(9, "", ""), Brushes.Black, LeftY + 700, px + 110, Sf)
      e.Graphics.DrawString("TEL " & M_SYSF_TB(287).PARA4 & " FAX " & M_SYSF_TB(246).PARA1, F(9, "", ""), Brushes.Black, LeftY + 700, px + 130, Sf)
    End If
    '文章
    e.Graphics.DrawString("拝啓", F(10, "", ""), Brushes.Black, py, px + 220)
    e.Graphics.DrawString("　貴社ますますのご清栄のこととお慶び申し上げます。　平素は格別のご愛顧を賜りまして深く御礼申し", F(10, "", ""), Brushes.Black, py, px + 245)
    e.Graphics.DrawString("上げます。", F(10, "", ""), Brushes.Black, py, px + 270)
    e.Graphics.DrawString("　さて下記の通りご請求させていただきますので、ご査収の上ご手配を賜りますようお願い申し上げます。", F(10, "", ""), Brushes.Black, py, px + 295)
    e.Graphics.DrawString("　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　　敬具", F(10, "", ""), Brushes.Black, py, px + 320)

    '点線
    P1D.DashStyle = Drawing2D.DashStyle.Dash
    ' The dashed rule at y 490 separates the letter from the claim section. P1D's dash style is
    ' set just before the line so the pen is dashed whenever it is used here.
    e.Graphics.DrawLine(P1D, LeftY, px + 420, LeftY + Wsisu, px + 420)
    'タイトル
    e.Graphics.DrawString(SYS_JBAI_SIMEBI & "調剤報酬請求書", F(20, "", ""), Brushes.Black, LeftY + 160, px + 473)
    e.Graphics.DrawLine(P1B, LeftY + 150, px + 500, LeftY + 550, px + 500)

    '社名
    e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).KNAME, F(18, "", ""), Brushes.Black, LeftY + 30, px + 545)
    e.Graphics.DrawString("様分", F(16, "", ""), Brushes.Black, LeftY + 320, px + 547)
    e.Graphics.DrawLine(P1B, LeftY + 30, px + 570, LeftY + 370, px + 570)

    e.Graphics.DrawLine(P1B, LeftY + 30, px + 580, LeftY + Wsisu - 20, px + 580)
    Dim Tenty As Integer = 10
    ' The yen-per-point figure defaults to 10 when M_SYSF_TB(285).PARA2 is not numeric. A value of
    ' " 12 " becomes 12 after the trim. The figure only appears in the label and is not used to
    ' compute any amount.
    If IsNumeric(M_SYSF_TB(285).PARA2.Trim) Then
      Tenty = CInt(M_SYSF_TB(285).PARA2.Trim)
    End If
    e.Graphics.DrawString("調剤報酬請求額(1点 " & Tenty & "円)", F(16, "", ""), Brushes.Black, LeftY + 40, px + 595)
    ' The amounts are right-aligned to end at x 690, where the yen sign starts. The "#,0" format
    ' turns 12345 into "12,345".
    e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).D0040.ToString("#,0"), F(18, "", ""), Brushes.Black, LeftY + 630, px + 595, Sf)
    e.Graphics.DrawString("円", F(16, "", ""), Brushes.Black, LeftY + 630, px + 595)
    e.Graphics.DrawLine(P1B, LeftY + 30, px + 630, LeftY + Wsisu - 20, px + 630)
    e.Graphics.DrawString("　　　 文　書　代", F(16, "", ""), Brushes.Black, LeftY + 40, px + 645)
    e.Graphics.DrawString(D_JBAI_PRINT_TB(m_Page - 1).D0050.ToString("#,0"), F(18, "", ""), Brushes.Black, LeftY + 630, px + 645, Sf)
    e.Graphics.DrawString("円", F(16, "", ""), Brushes.Black, LeftY + 630, px + 645)

    ' The total is the sum of the two rows above. For example, 12,000 + 3,000 gives 15,000, which
    ' is shown both in the table and in the sentence below it.
    Dim GokeiSeikyu As Integer = D_JBAI_PRINT_TB(m_Page - 1).D0040 + D_JBAI_PRINT_TB(m_Page - 1).D0050
    e.Graphics.DrawLine(P1B, LeftY + 30, px + 680, LeftY + Wsisu - 20, px + 680)
    e.Graphics.DrawString("　　　 合　　　計", F(16, "", ""), Brushes.Black, LeftY + 40, px + 695)
    e.Graphics.DrawString(GokeiSeikyu.ToString("#,0"), F(18, "", ""), Brushes.Black, LeftY + 630, px + 695, Sf)
    e.Graphics.DrawString("円", F(16, "", ""), Brushes.Black, LeftY + 630, px + 695)


    ' The table grid runs from y 650 to 800, with vertical lines at x 90, 390 and 740.
    e.Graphics.DrawLine(P1B, LeftY + 30, px + 730, LeftY + Wsisu - 20, px + 730)
    e.Graphics.DrawLine(P1B, LeftY + 30, px + 580, LeftY + 30, px + 730)
    e.Graphics.DrawLine(P1B, LeftY + 330, px + 580, LeftY + 330, px + 730)
    e.Graphics.DrawLine(P1B, LeftY + Wsisu - 20, px + 580, LeftY + Wsisu - 20, px + 730)

    '上記
    e.Graphics.DrawString("上記金額 " & GokeiSeikyu.ToString("#,0") & "円をご請求いたします。", F(18, "", ""), Brushes.Black, LeftY + 120, px + 775)
    e.Graphics.DrawLine(P1B, LeftY + 120, px + 800, LeftY + Wsisu - 120, px + 800)

    '下記
    e.Graphics.DrawString("下記の口座までご入金願います。", F(10, "", ""), Brushes.Black, LeftY + 300, px + 860)
    e.Graphics.DrawString("ご不明な点がございましたら上記までお問い合わせください。", F(10, "", ""), Brushes.Black, LeftY + 300, px + 880)
    ' The same flag as in the sender block picks between the account fields in M_SYSF_TB(288) and
    ' M_SYSF_TB(291).
    If M_SYSF_TB(284).PARA3 = "2" Then
      '口座情報
      e.Graphics.DrawString("振込先口座：" & M_SYSF_TB(288).PARA1 & M_SYSF_TB(288).PARA2, F(12, "", ""), Brushes.Black, LeftY + 700, px + 910, Sf)
      e.Graphics.DrawString(M_SYSF_TB(288).PARA4, F(12, "", ""), Brushes.Black, LeftY + 700, px + 930, Sf)
    Else
      e.Graphics.DrawString("振込先口座：" & M_SYSF_TB(291).PARA1 & M_SYSF_TB(291).PARA2, F(12, "", ""), Brushes.Black, LeftY + 700, px + 910, Sf)
      e.Graphics.DrawString(M_SYSF_TB(291).PARA4, F(12, "", ""), Brushes.Black, LeftY + 700, px + 930, Sf)
    End If

    ' The date update is done here, inside page drawing, so each claim is stamped only when its
    ' insurer's page is actually printed.
    For i As Integer = 0 To D_JBAI_CNT - 1
      ' Claims belonging to this page's insurer are matched on both D0020 and D0025, stamped with
      ' today's date in D0060, and written through D_JBAI_DATE_UPD. A preview render skips this.
      If PrintDocument1.PrintController.IsPreview Then Exit For
      ' Every row in D_JBAI_TB is scanned for each page, so several claims with the same pair of
      ' keys are all stamped. The stored date uses a yyyy/MM/dd format, which differs from the
      ' printed date.
      If D_JBAI_TB(i).D0020 = D_JBAI_PRINT_TB(m_Page - 1).D0020 And D_JBAI_TB(i).D0025 = D_JBAI_PRINT_TB(m_Page - 1).D0025 Then
        D_JBAI_TB(i).D0060 = Now.ToString("yyyy/MM/dd")
        ' The row is copied into D_JBAI before the call, because D_JBAI_DATE_UPD takes no
        ' arguments.
        D_JBAI = D_JBAI_TB(i)
        Call D_JBAI_DATE_UPD()
      End If
    Next

  End Sub

  Private Sub picHELP_Click(sender As System.Object, e As System.EventArgs) Handles picHELP.Click
    Call HELP_GAMEN(lblTITLE.Text, "H06_01")
  End Sub

  Private Function SET_PAPER_SIZE(ByVal strPrinterName As String, ByVal strPaperSizes As String, ByVal strPaperMuki As String) As Boolean

    Dim mPaperKind As System.Drawing.Printing.PaperKind
    Dim dps As Drawing.Printing.PaperSize

    SET_PAPER_SIZE = False

    Try

      ' The printer is switched before its PaperSizes list is read, so the sizes below belong to
      ' the chosen printer.
      PrintDocument1.PrinterSettings.PrinterName = strPrinterName

      '用紙サイズの選択

      Select Case strPaperSizes
        ' Any string other than "A4" or "A5" leaves mPaperKind at its default enum value, so only
        ' the name test below can match on purpose.
        Case "A4"
          mPaperKind = Drawing.Printing.PaperKind.A4
        Case "A5"
          mPaperKind = Drawing.Printing.PaperKind.A5
      End Select

      ' The orientation is read from SYS_PRINT_PAPER_MUKI, not from strPaperMuki. Both callers
      ' pass that same variable.
      If SYS_PRINT_PAPER_MUKI = "縦" Then
        PrintDocument1.DefaultPageSettings.Landscape = False
      Else
        PrintDocument1.DefaultPageSettings.Landscape = True
      End If

      'プリンタの設定変更をプログラム中に行う方法
      For Each dps In PrintDocument1.PrinterSettings.PaperSizes
        If (dps.Kind = mPaperKind) Or dps.PaperName = strPaperSizes Then
          PrintDocument1.DefaultPageSettings.PaperSize = dps
          SET_PAPER_SIZE = True
        End If
      Next dps

    Catch ex As Exception

    End Try

  End Function

End Class
