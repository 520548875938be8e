' Prints JAN barcode seal sheets for login or point-service use, or price cards for the item
' master, depending on the mode in frm83バーコードシール_KUBUN. Load reads the saved sheet layout and
' printed counter from M_SYSF_TB into the text boxes. The print and preview buttons copy the typed
' counter back into the table first, because PrintPage reads the counter from the table rather
' than from the text box. BeginPrint resets the per-job state, and PrintPage lays out a grid of
' labels. On the last page, PrintPage saves the layout and, for a real print only, advances and
' saves the counter.
Option Strict Off
Option Explicit On
Public Class frm83バーコードシール

    ''' <summary>
    ''' Set by the print and preview buttons and again at the start of each print job. PrintPage
    ''' uses it to decide whether to advance the counter.
    ''' </summary>
    Dim PREVIEW_KUBUN As Boolean
    ''' <summary>
    ''' For login and point mode, PrintPage reloads this from the stored counter on each page. For
    ''' price cards it is the index of the last item drawn: BeginPrint sets it to -1, and it then
    ''' runs on across pages.
    ''' </summary>
    Dim intCCNT As Integer

    ''' <summary>
    ''' Uses row 131 for the login/point layout and row 135 for the price-card layout. Row 132 holds
    ''' the login counter and row 133 the point counter.
    ''' </summary>
    Private Sub frm83バーコードシール_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim AryNum() As String

        ' At a scale of 1 the images and form size are left as designed; any other ratio enlarges
        ' the three button images and resizes the form against the main form.
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' Keeps the caller's form name so FormClosing can put it back.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        'JANバーコードセットアップ(文字ピッチ)
        JAN_BARCODE_SETUP()

        Select Case frm83バーコードシール_KUBUN
            Case "ポイント"
                lblTITLE.Text = "ポイントサービス用バーコードシール印刷"
                txtCOUNT.Text = M_SYSF_TB(133).PARA1
                AryNum = M_SYSF_TB(131).PARA1.Split(","c)
            Case "ログイン"
                lblTITLE.Text = "ログイン用バーコードシール印刷"
                txtCOUNT.Text = M_SYSF_TB(132).PARA1
                AryNum = M_SYSF_TB(131).PARA1.Split(","c)
            Case "プライスカード"
                lblTITLE.Text = "プライスカード印刷"
                pnlCOUNTER.Visible = False
                ' Price cards always start from this fixed layout, so any layout saved in row 135
                ' earlier is overwritten before it is read.
                M_SYSF_TB(135).PARA1 = "0,15,158,5,100,11"
                AryNum = M_SYSF_TB(135).PARA1.Split(","c)
        End Select
        ' The layout string must split into exactly six fields (top, left, cell width, columns,
        ' cell height, rows); otherwise the boxes keep their designer values. Cell width and
        ' height are locked, and PrintPage draws price cards at a fixed 158 by 100 anyway.
        If AryNum.Length = 6 Then
            txtTOP.Text = AryNum(0)
            txtLEFT.Text = AryNum(1)
            txtYOKO.Text = AryNum(2)
            txtYOKOSU.Text = AryNum(3)
            txtTATE.Text = AryNum(4)
            txtTATESU.Text = AryNum(5)
            txtYOKO.ReadOnly = True
            txtTATE.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the form name saved in Load.
    ''' </summary>
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    ''' <summary>
    ''' Prints directly without preview. The counter is stored before printing so that PrintPage
    ''' numbers labels from it.
    ''' </summary>
    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click

        PREVIEW_KUBUN = False

        My.Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Try

            lblERRMSG.Text = ""

            TraceOut("印刷クリック", 0)

            PRINTED_COUNTER_SET()

            'PrintDialog設定
            With PrintDialog1

                'PrintDialogに出力するドキュメントを関連付け
                .Document = PrintDocument1

                'PrintDialogの初期値を設定
                .PrinterSettings = PrintDocument1.PrinterSettings

                '何も設定しないとPrintDialogRadioボタンは選択できないみたい
                .AllowCurrentPage = False   'カレントページ指定不可
                .AllowPrintToFile = False   'ファイル出力不可
                .PrintToFile = False        'ファイル出力しない
                .AllowSelection = False     'ページ範囲選択不可
                .AllowSomePages = False     'ページ指定不可
                .ShowHelp = False           'Help非表示
                .ShowNetwork = True
                .UseEXDialog = True         'ダイアログの形式指定（必ず設定してください）

                'プリンタ指定
                PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(71).PARA1

                'A4Ｌ横が選択可能である為コードで用紙切替を行う
                Dim spType As Drawing.Printing.PaperKind = Drawing.Printing.PaperKind.A4
                ' Picks the printer's A4 entry. If the printer lists no A4 size, the default paper
                ' size is left unchanged.
                For Each paperSize As Drawing.Printing.PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                    If paperSize.Kind = spType Then
                        PrintDocument1.DefaultPageSettings.PaperSize = paperSize
                    End If
                Next

            End With

            'PrintDialogに出力するドキュメントを印刷
            PrintDocument1.Print()

            Cursor = Cursors.Default

        Catch ex As Exception

            ERROR_MESSAGE("frm83バーコードシール", "btnPRINT_Click", ex.Message)

        End Try

    End Sub

    Private Sub btnPREVIEW_Click(sender As Object, e As EventArgs) Handles btnPREVIEW.Click

        PREVIEW_KUBUN = True

        My.Application.DoEvents()
        Cursor = Cursors.WaitCursor

        Try

            lblERRMSG.Text = ""

            TraceOut("プレビュークリック", 0)

            ' The counter must be present and numeric because PrintPage converts it with CInt.
            If txtCOUNT.Text = "" Then
                lblERRMSG.Text = "印刷済カウンタをセットしてください"
                Cursor = Cursors.Default
                Exit Sub
            End If

            If Not IsNumeric(txtCOUNT.Text) Then
                lblERRMSG.Text = "印刷済カウンタが不正です"
                Cursor = Cursors.Default
                Exit Sub
            End If

            PRINTED_COUNTER_SET()

            Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea

            ' Zoom scales with screen width against 1600 pixels, e.g. a 1920-wide working area
            ' gives a zoom of 1.2.
            Dim mag As Double = workingRectangle.Width / 1600

            With PrintPreviewDialog1
                .Document = PrintDocument1                    '印刷対象ドキュメントの指定
                .Top = -1
                .ShowIcon = True
                .UseAntiAlias = True
                .StartPosition = FormStartPosition.CenterParent
                .SetBounds(0, 0, workingRectangle.Width, workingRectangle.Height)
                .PrintPreviewControl.Zoom = mag
            End With
            PrintPreviewDialog1.ShowDialog(Me)

            Cursor = Cursors.Default

        Catch ex As Exception

            ERROR_MESSAGE("frm83バーコードシール", "btnPREVIEW_Click", ex.Message)

        End Try

    End Sub


    ''' <summary>Sets the typed printed counter (txtCOUNT) as the last number of the label kind.</summary>
    Private Sub PRINTED_COUNTER_SET()
        ' Price-card mode has no counter, so nothing is written for it.
        Select Case frm83バーコードシール_KUBUN
            Case "ログイン"
                M_SYSF_TB(132).PARA1 = txtCOUNT.Text
            Case "ポイント"
                'ＡＳＫ印刷済カウンタの最後のナンバーをセット
                M_SYSF_TB(133).PARA1 = txtCOUNT.Text
        End Select
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once per job, for preview and for print alike.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Taken from the print controller, so the flag describes the job actually running,
        ' whichever button started it.
        PREVIEW_KUBUN = PrintDocument1.PrintController.IsPreview
        Try

            Select Case frm83バーコードシール_KUBUN
                Case "プライスカード"   'プライスカード
                    'ページ番号セット
                    m_Page = 1

                    'ページ数セット
                    m_Pmax = Math.Ceiling(M_ITEM_CNT / (CInt(txtTATESU.Text) * CInt(txtYOKOSU.Text)))
                    ' The page count is the item count divided by labels per sheet, rounded up.
                    ' For example, 56 items at 5 by 11 per sheet gives 2 pages. Starting the index
                    ' at -1 makes the first increment in PrintPage land on item 0.
                    intCCNT = -1
            End Select

            ' The dialog appears only for a real print; a preview render goes straight to
            ' PrintPage.
            If e.PrintAction = Drawing.Printing.PrintAction.PrintToPrinter Then
                TraceOut("プリンタダイアログを表示", 0)

                'PrintDialog設定
                With PrintDialog1

                    '何も設定しないとPrintDialogRadioボタンは選択できないみたい
                    .AllowCurrentPage = False   'カレントページ指定不可
                    .AllowPrintToFile = False   'ファイル出力不可
                    .PrintToFile = False        'ファイル出力しない
                    .AllowSelection = False     'ページ範囲選択不可
                    .AllowSomePages = False     'ページ指定不可

                    'PrintDialogに出力するドキュメントを関連付け
                    .Document = PrintDocument1

                    'PrintDialogの初期値を設定
                    .PrinterSettings = PrintDocument1.PrinterSettings
                    .ShowHelp = False           'Help非表示
                    .ShowNetwork = True
                    .UseEXDialog = True         'ダイアログの形式指定（必ず設定してください）

                End With
                '印刷ダイアログ 表示
                If PrintDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                    ' OK 以外はキャンセル
                    e.Cancel = True
                End If
                '再描画
                Refresh()
            End If

        Catch ex As Exception

            ERROR_MESSAGE("frm83バーコードシール", "PrintDocument1_BeginPrint", ex.Message)
            ' Any failure here, such as a non-numeric row or column count, cancels the job.
            e.Cancel = True

        End Try
    End Sub


    ''' <summary>
    ''' Draws one sheet of labels in rows and columns from the layout boxes. After the last page, it
    ''' saves the layout and the advanced counter.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim intTOP As Integer
        Dim intLEFT As Integer
        Dim intTATE As Integer
        Dim intTATESU As Integer
        Dim intYOKO As Integer
        Dim intYOKOSU As Integer

        lblERRMSG.Text = ""

        Dim sf As New Drawing.StringFormat
        sf.Alignment = Drawing.StringAlignment.Far

        intTOP = 0
        intLEFT = 0
        intTATE = 0
        intTATESU = 0
        intYOKO = 0
        intYOKOSU = 0

        ' Each invalid field ends the page with a message. HasMorePages keeps its default of
        ' False, so the job stops and nothing is saved.
        If IsNumeric(txtTOP.Text) Then
            intTOP = CInt(txtTOP.Text)
        Else
            lblERRMSG.Text = "上余白の値が不正です。"
            Exit Sub
        End If

        If IsNumeric(txtLEFT.Text) Then
            intLEFT = CInt(txtLEFT.Text)
        Else
            lblERRMSG.Text = "左余白の値が不正です。"
            Exit Sub
        End If
        If IsNumeric(txtYOKO.Text) Then
            intYOKO = CInt(txtYOKO.Text)
        Else
            lblERRMSG.Text = "横幅の値が不正です。"
            Exit Sub
        End If
        If IsNumeric(txtYOKOSU.Text) Then
            intYOKOSU = CInt(txtYOKOSU.Text)
        Else
            lblERRMSG.Text = "横繰返しの値が不正です。"
            Exit Sub
        End If
        If IsNumeric(txtTATE.Text) Then
            intTATE = CInt(txtTATE.Text)
        Else
            lblERRMSG.Text = "縦幅の値が不正です。"
            Exit Sub
        End If
        If IsNumeric(txtTATESU.Text) Then
            intTATESU = CInt(txtTATESU.Text)
        Else
            lblERRMSG.Text = "縦繰返しの値が不正です。"
            Exit Sub
        End If

        Dim VL_JAN_HEAD As String = ""
        Select Case frm83バーコードシール_KUBUN
            Case "ログイン"

                lblTITLE.Text = "ログイン用バーコードシール印刷"

                ' Counting resumes from the stored last-printed number.
                intCCNT = CInt(M_SYSF_TB(132).PARA1)
                ' The head is PARA2 followed by the store number padded to five digits, e.g. store
                ' "12" gives PARA2 & "00012".
                VL_JAN_HEAD = M_SYSF_TB(132).PARA2 + Strings.Right("00000" & M_SYSF_TB(1).PARA1, 5)
                ' Shows the number range on the sheet. For example, a counter of 40 with 5 by 11
                ' labels prints "41～95".
                e.Graphics.DrawString("【ログインバーコード】　バーコード番号　" & CStr(intCCNT + 1) & "～" & CStr(intCCNT + intTATESU * intYOKOSU), F(6, "", ""), Brushes.Black, 0, 0)

                'ページ番号セット
                m_Page = 1

                'ページ数セット
                m_Pmax = 0

                pnlPCARD.Visible = False


            Case "ポイント"

                lblTITLE.Text = "ポイントサービス用バーコードシール印刷"

                intCCNT = CInt(M_SYSF_TB(133).PARA1)
                VL_JAN_HEAD = M_SYSF_TB(133).PARA2 + Strings.Right("00000" & M_SYSF_TB(1).PARA1, 5)
                e.Graphics.DrawString("【ポイント会員バーコード】　バーコード番号　" & CStr(intCCNT + 1) & "～" & CStr(intCCNT + intTATESU * intYOKOSU), F(6, "", ""), Brushes.Black, 0, 0)

                'ページ番号セット
                m_Page = 1

                'ページ数セット
                m_Pmax = 0

                pnlPCARD.Visible = False

            Case "プライスカード"   'プライスカード

                lblTITLE.Text = "プライスカード印刷"

                VL_JAN_HEAD = M_SYSF_TB(133).PARA2 + Strings.Right("00000" & M_SYSF_TB(1).PARA1, 5)
                e.Graphics.DrawString("【プライスカード】", F(8, "", ""), Brushes.Black, 0, 0)

                pnlPCARD.Visible = True

            Case Else

        End Select

        ' Labels start 20 units below the top margin, leaving room for the heading line drawn at
        ' 0,0.
        Dim intBTOP As Integer = intTOP + 20    'JANバーコードは縦の長さが固定なので上余白と裏表の余白を採用する
        Dim intBLEFT As Integer = intLEFT

        Dim ctct_Loop As Integer = 0
        Dim ctyk_Loop As Integer = 0
        ' Fills row by row, left to right within each row.
        For ctct_Loop = 0 To intTATESU - 1
            For ctyk_Loop = 0 To intYOKOSU - 1
                Select Case frm83バーコードシール_KUBUN
                    Case "ログイン", "ポイント"
                        intCCNT = intCCNT + 1
                        ' The sequence number is zero-padded to five digits, e.g. 41 becomes
                        ' "00041".
                        Dim VL_JANCODE As String = VL_JAN_HEAD + intCCNT.ToString("D5")
                        ' A "0" placeholder is appended for the check-digit calculation, and the
                        ' result then replaces it at the end of the code.
                        VL_JANCODE += CALC_CHECK_DIGIT(VL_JANCODE & "0")
                        ' Each cell is offset by the cell width per column and the cell height per
                        ' row; the barcode height is 20.
                        JAN_BARCODE_SAKUSEI(e, VL_JANCODE, intBLEFT + ctyk_Loop * intYOKO, intBTOP + ctct_Loop * intTATE, 20, 1)
                    Case "プライスカード"
                        ' The index keeps rising across pages, so page 2 continues from the item
                        ' after the last one on page 1.
                        intCCNT = intCCNT + 1

                        'マスタより大きいか？
                        If intCCNT > M_ITEM_CNT - 1 Then
                            ' When the items run out, the rest of the grid is skipped.
                            GoTo Breakoff
                        End If

                        Dim intSTOP, intSLEFT, intW, intH As Integer
                        ' Price cards use a fixed 158 by 100 cell, not the width and height boxes.
                        intSLEFT = intBLEFT + 158 * ctyk_Loop
                        intSTOP = intBTOP + 100 * ctct_Loop
                        intW = intSLEFT + 158
                        intH = intSTOP + 100

                        Dim topTIKN As Integer = 0

                        ' Sale mode draws a red frame with a white inside and "SALE" at the top.
                        ' It shifts the contents down by 10, and the barcode is 10 shorter to fit.
                        If picSALE_ON.Visible = True Then
                            topTIKN = 10
                            e.Graphics.FillRectangle(Brushes.Red, intSLEFT, intSTOP, 158, 100)
                            e.Graphics.FillRectangle(Brushes.White, intSLEFT + 3, intSTOP + 15, 152, 80)
                            e.Graphics.DrawString("SALE", F(12, "", ""), Brushes.White, intSLEFT + 58, intSTOP)
                        End If
                        e.Graphics.DrawLine(P1D, intSLEFT, intSTOP, intW, intSTOP)
                        e.Graphics.DrawLine(P1D, intSLEFT, intH, intW, intH)
                        e.Graphics.DrawLine(P1D, intSLEFT, intSTOP, intSLEFT, intH)
                        e.Graphics.DrawLine(P1D, intW, intSTOP, intW, intH)

                        If LenB(M_ITEM_TB(intCCNT).D0020) > 22 Then
                            e.Graphics.DrawString(MidB(M_ITEM_TB(intCCNT).D0020, 1, 22), F(8, "", ""), Brushes.Black, intSLEFT + 10, intSTOP + 10 + topTIKN)
                            e.Graphics.DrawString(MidB(M_ITEM_TB(intCCNT).D0020, 23, 0), F(8, "", ""), Brushes.Black, intSLEFT + 10, intSTOP + 22 + topTIKN)
                        Else
                            e.Graphics.DrawString(M_ITEM_TB(intCCNT).D0020, F(8, "", ""), Brushes.Black, intSLEFT + 10, intSTOP + 10 + topTIKN)
                        End If

                        Select Case M_ITEM_TB(intCCNT).ZEIKB
                            Case "0"
                                e.Graphics.DrawString("（税抜き）", F(6, "", ""), Brushes.Black, intSLEFT + 5, intSTOP + 45 + topTIKN)
                            Case "1"
                                e.Graphics.DrawString("（税込み）", F(6, "", ""), Brushes.Black, intSLEFT + 5, intSTOP + 45 + topTIKN)
                            Case "2"
                                e.Graphics.DrawString("（非課税）", F(6, "", ""), Brushes.Black, intSLEFT + 5, intSTOP + 45 + topTIKN)
                        End Select

                        ' The Far alignment right-aligns the price at x+150, e.g. 1500 prints as
                        ' "\1,500-".
                        e.Graphics.DrawString("\" + M_ITEM_TB(intCCNT).D0050.ToString("#,0") + "-", F(14, "", ""), Brushes.Black, intSLEFT + 150, intSTOP + 35 + topTIKN, sf)

                        ' Price cards encode the item's own code from D0010, not a generated
                        ' number.
                        JAN_BARCODE_SAKUSEI(e, M_ITEM_TB(intCCNT).D0010, intSLEFT + 30, intSTOP + 60 + topTIKN, 25 - topTIKN, 1)

                    Case Else

                End Select
            Next
        Next

' Reached after the grid is filled or when the items run out.
Breakoff:

        Select Case frm83バーコードシール_KUBUN
            Case "ログイン", "ポイント"
                e.HasMorePages = False
            Case "プライスカード"
                ' More pages follow while items remain. With 56 items and 55 per sheet, page 1
                ' ends at index 54 < 55, so page 2 prints index 55. Exiting here skips the saving
                ' below until the final page.
                If intCCNT < M_ITEM_CNT - 1 Then
                    e.HasMorePages = True
                    Exit Sub
                Else
                    e.HasMorePages = False
                End If
        End Select

        ' The layout is rebuilt in the same six-field order that Load splits. It is saved after a
        ' preview as well as after a print.
        Dim VL_TEMP1 As String = ""
        VL_TEMP1 = VL_TEMP1 + txtTOP.Text & ","
        VL_TEMP1 = VL_TEMP1 + txtLEFT.Text & ","
        VL_TEMP1 = VL_TEMP1 + txtYOKO.Text & ","
        VL_TEMP1 = VL_TEMP1 + txtYOKOSU.Text & ","
        VL_TEMP1 = VL_TEMP1 + txtTATE.Text & ","
        VL_TEMP1 = VL_TEMP1 + txtTATESU.Text

        Select Case frm83バーコードシール_KUBUN
            Case "ログイン", "ポイント"
                M_SYSF_TB(131).PARA1 = VL_TEMP1
                W_SYSF_TB(0) = M_SYSF_TB(131)
            Case "プライスカード"
                M_SYSF_TB(135).PARA1 = VL_TEMP1
                W_SYSF_TB(0) = M_SYSF_TB(135)
        End Select

        ' M_SYSF_UPD writes W_SYSF_TB(0) using the count set here.
        W_SYSF_CNT = 1
        '店ＮＯ＝0を更新
        M_SYSF_UPD(0)

        ' A preview never advances the counter, so previewing leaves the numbering unchanged.
        If PREVIEW_KUBUN = False Then

            Select Case frm83バーコードシール_KUBUN
                Case "ログイン"
                    ' The counter advances by the labels on one sheet, e.g. 40 + 5 × 11 = 95.
                    M_SYSF_TB(132).PARA1 = CInt(M_SYSF_TB(132).PARA1) + (CInt(txtYOKOSU.Text) * CInt(txtTATESU.Text))
                    W_SYSF_TB(0) = M_SYSF_TB(132)
                    W_SYSF_CNT = 1
                Case "ポイント"
                    'ＡＳＫ印刷済カウンタの最後のナンバーをセット
                    M_SYSF_TB(133).PARA1 = CInt(M_SYSF_TB(133).PARA1) + (CInt(txtYOKOSU.Text) * CInt(txtTATESU.Text))
                    W_SYSF_TB(0) = M_SYSF_TB(133)
                    W_SYSF_CNT = 1
                Case "プライスカード"
                    ' A count of 0 skips the second update, since price cards keep no counter.
                    W_SYSF_CNT = 0
            End Select

            If W_SYSF_CNT > 0 Then
                ' The text box shows the new counter only after the update succeeds.
                If M_SYSF_UPD(0) = True Then

                    Select Case frm83バーコードシール_KUBUN
                        Case "ログイン"
                            txtCOUNT.Text = M_SYSF_TB(132).PARA1
                        Case "ポイント"
                            txtCOUNT.Text = M_SYSF_TB(133).PARA1
                        Case Else
                    End Select

                End If
            End If

        End If


    End Sub


    ''' <summary>
    ''' The visibility of picSALE_ON is the sale flag that PrintPage reads. These two handlers
    ''' switch it on and off.
    ''' </summary>
    Private Sub picSALE_OFF_Click(sender As Object, e As EventArgs) Handles picSALE_OFF.Click
        picSALE_ON.Visible = True
    End Sub

    Private Sub picSALE_ON_Click(sender As Object, e As EventArgs) Handles picSALE_ON.Click
        picSALE_ON.Visible = False
    End Sub

End Class
