' Prepares, exports and prints a tabular report whose content lives in shared SYS_PRINT_* state,
' with SYS_PRINT_TITLE choosing the per-report setup. Load resets the paper defaults and row
' headings, then adjusts controls for the current title. Print and preview call PRINT_SYUKEI,
' compute the page count and set the paper before handing PrintDocument1 to the framework.
' BeginPrint asks for the printer and page range, and PrintPage draws each page through
' REPORT_PRINT from SYS_PRINT_KOUTB (column definitions), SYS_PRINT_GYOTB (cell text) and
' SYS_PRINT_SEIGYO (row rule codes). The CSV button writes the same table, or a fixed-width
' account transfer file for 口座振替データ作成, and the import button refills the table from a file.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Text

Public Class frm59帳票印刷

    Private Sub frm59PRINT_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' btnFOCUS is the control that print and preview move focus to before they start work.
        btnFOCUS.Top = 500

        lblTITLE.Text = SYS_PRINT_TITLE
        btnCSVIMP.Visible = False
        pnlDATE.Visible = False
        pnlPRINT.Visible = False

        ' Every load resets to A4 portrait, so a landscape setting from an earlier report never
        ' carries over; the titles below that need landscape switch it back.
        SYS_PRINT_PAPER_SIZE = "A4"
        SYS_PRINT_PAPER_MUKI = "縦"

        Select Case SYS_PRINT_TITLE

            Case "棚　卸　表"

            Case Else
                ReDim SYS_PRINT_BREKE(SYS_PRINT_GYOSU)
                For ii As Integer = 0 To SYS_PRINT_GYOSU - 1
                    SYS_PRINT_BREKE(ii) = ""
                Next
                SYS_PRINT_COMENT = ""

        End Select

        Select Case SYS_PRINT_TITLE

            Case "商品マスタ一覧表"
                pnlPRINT.Top = 65
                pnlPRINT.Visible = True
                ' picPRINT_ON_Click hides picPRINT_ON, so this report opens in the layout without
                ' barcodes until the user clicks picPRINT_OFF.
                picPRINT_ON_Click(sender, e)

            Case "日次報告書"

            Case "月次報告書"

            Case "商品発注書"

            Case "棚　卸　表"

            Case "在庫一覧表"
                ' A value of exactly "1" in M_SYSF_TB(81).PARA2 switches this report to landscape;
                ' any other value keeps portrait.
                If (M_SYSF_TB(81).PARA2 = "1") Then
                    SYS_PRINT_PAPER_MUKI = "横"
                End If

            Case "棚卸データ一覧", "棚卸集計表", "棚卸過不足一覧"
                ' The panel appears only when the lookup succeeds and returns at least one row.
                ' Because "全て" takes index 0, combo index i (i > 0) corresponds to M_BSKB_TB(i -
                ' 1).
                If M_BSKB_GETALL() Then
                    If (M_BSKB_CNT > 0) Then
                        lblSHISETSU.Text = "集計区分"
                        cmbSHISETSU.Items.Clear()
                        cmbSHISETSU.Items.Add("全て")
                        For ii As Integer = 0 To M_BSKB_CNT - 1
                            cmbSHISETSU.Items.Add(M_BSKB_TB(ii).D0020)
                        Next
                        cmbSHISETSU.SelectedIndex = 0
                        pnlSHISETSU.Top = 64
                        cmbSHISETSU.Top = lblSHISETSU.Top + 1
                        pnlSHISETSU.Visible = True
                    End If
                End If

            Case "仕入伝票チェックリスト"
                ' The combo is filled with fixed entries, and index 0 ("全て") is selected.
                lblSHISETSU.Text = "伝票区分"
                cmbSHISETSU.Items.Clear()
                cmbSHISETSU.Items.Add("全て")
                cmbSHISETSU.Items.Add("仕入")
                cmbSHISETSU.Items.Add("返品")
                cmbSHISETSU.Items.Add("値引")
                cmbSHISETSU.Items.Add("廃棄")
                cmbSHISETSU.SelectedIndex = 0
                pnlSHISETSU.Top = 64
                cmbSHISETSU.Top = lblSHISETSU.Top + 1
                pnlSHISETSU.Visible = True

            Case "口座振替データ作成"
                pnlDATE.Visible = True
                ' Setting MinDate to now blocks past dates. The chosen date is later written as
                ' MMdd in the header record of the transfer file.
                txtDATE.MinDate = Now()
                txtDATE.Value = Now()
                ' The image is copied before the magnify block below, so each button's image is
                ' scaled exactly once.
                btnCSVFILE.Image = btnKOUFURI.Image   'ボタン画像の設定
                btnCSVFILE.Visible = True

            Case "商品マスタ一覧"
                btnCSVIMP.Visible = True

            Case "レジジャーナル"
                ' F3 in KeyDown checks btnCSVFILE.Visible, so hiding the button here also disables
                ' its shortcut.
                btnCSVFILE.Visible = False

            Case "売上仕入月報 予算リスト"
                SYS_PRINT_PAPER_MUKI = "横"

            Case "患者売掛明細"
                SYS_PRINT_PAPER_MUKI = "横"

            Case "入出庫データ一覧"
                SYS_PRINT_PAPER_MUKI = "横"

            Case "インポートエラー一覧"
                SYS_PRINT_PAPER_MUKI = "横"

            Case "ＯＴＣ在庫商品　入出庫履歴"
                SYS_PRINT_PAPER_MUKI = "横"

        End Select

        ' Button images and the form are scaled only when SYS_BAI_RITSU differs from 1.
        If (SYS_BAI_RITSU <> 1) Then
            '----- 画面拡大用 -----
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnCSVFILE.Image = Magnify(btnCSVFILE.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnKOUFURI.Image = Magnify(btnKOUFURI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

    End Sub

    Private Sub frm59PRINT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes modifier keys, so Shift+F4 or Ctrl+Esc match none of these cases.
        Select Case e.KeyData
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
            Case Keys.F3
                If btnCSVFILE.Visible Then
                    Call btnCSVFILE_Click(sender, e)
                End If
            Case Keys.F4
                Call btnPRINT_Click(sender, e)
            Case Keys.F5
                Call btnPREVIEW_Click(sender, e)
        End Select
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        '取消
        Me.Close()
    End Sub

    Private Sub btnCSVFILE_Click(sender As Object, e As EventArgs) Handles btnCSVFILE.Click
        'CSV出力
        Dim dlg As New SaveFileDialog()
        ' 口座振替データ作成 writes a fixed-width text file. Every other title writes the print table as
        ' comma-separated text.
        Select Case SYS_PRINT_TITLE
            Case "口座振替データ作成"
                '最初に表示されるディレクトリを指定する
                dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                '「ファイルの種類」に表示される選択肢を指定する
                dlg.Filter = "テキストファイル(*.txt)|*.txt"
                'タイトルを設定する
                dlg.Title = "保存するファイルを指定してください"
                'デフォルトファイル名の指定
                If M_SYSF_TB(232).PARA3 = "" Then
                    ' With no saved path, the default name and C:\ replace the desktop folder set
                    ' above. Otherwise, the last saved full path is split into folder and file
                    ' name.
                    dlg.FileName = "口座振替データ.txt"
                    dlg.InitialDirectory = "C:\"
                Else
                    dlg.FileName = System.IO.Path.GetFileName(M_SYSF_TB(232).PARA3)
                    dlg.InitialDirectory = System.IO.Path.GetDirectoryName(M_SYSF_TB(232).PARA3)
                End If
                'すでに存在するファイルが指定されたとき警告する
                dlg.OverwritePrompt = True
                If dlg.ShowDialog() = DialogResult.OK Then
                    Try
                        ' The chosen path is saved through M_SYSF_UPD before the file is written,
                        ' so it is remembered even if the write below fails.
                        M_SYSF_TB(232).PARA3 = dlg.FileName
                        W_SYSF_TB(0) = M_SYSF_TB(232)
                        W_SYSF_CNT = 1
                        Call M_SYSF_UPD(0)
                        Dim Encording As Encoding = Encoding.GetEncoding("shift_jis")
                        Using objFl As New System.IO.StreamWriter(dlg.FileName, False, Encording)
                            Dim buffer As String = ""
                            ' Header record "1". Right("000…" & x, n) left-pads with zeros and
                            ' keeps the last n characters, so a code of "12345" becomes
                            ' "0000012345". Left(x & Space(n), n) right-pads with spaces or
                            ' truncates to n characters.
                            buffer &= "1"   'データ区分
                            buffer &= "91"  'コード区分(91:JIS)
                            buffer &= "0"   '依頼人コードの区分
                            buffer &= Microsoft.VisualBasic.Right("0000000000" & M_SYSF_TB(231).PARA1, 10)  '委託者コード
                            buffer &= Microsoft.VisualBasic.Left(M_SYSF_TB(231).PARA2 & Space(40), 40)      '委託者名
                            buffer &= txtDATE.Value.ToString("MMdd")                                  '振替日
                            buffer &= Microsoft.VisualBasic.Right("0000" & M_SYSF_TB(231).PARA3, 4) '取扱金融機関コード
                            ' The bank name is looked up by the code in M_SYSF_TB(231).PARA3. If
                            ' the lookup fails, 15 spaces keep the record at its fixed width.
                            M_BANK.D0010 = M_SYSF_TB(231).PARA3
                            If (M_BANK_GET()) Then
                                buffer &= Microsoft.VisualBasic.Left(M_BANK.D0020 & Space(15), 15)  '取扱金融機関名
                            Else
                                buffer &= Microsoft.VisualBasic.Space(15)  '取扱金融機関名
                            End If
                            buffer &= Microsoft.VisualBasic.Right("000" & M_SYSF_TB(231).PARA4, 3) '取扱支店コード
                            ' The branch lookup is keyed on both the bank code and the branch
                            ' code. A miss again writes 15 spaces.
                            M_BSTN.D0010 = M_SYSF_TB(231).PARA3
                            M_BSTN.D0020 = M_SYSF_TB(231).PARA4
                            If (M_BSTN_GET()) Then
                                buffer &= Microsoft.VisualBasic.Left(M_BSTN.D0030 & Space(15), 15) '取扱支店名
                            Else
                                buffer &= Microsoft.VisualBasic.Space(15) '取扱支店名
                            End If
                            ' Right("0" & x, 1) keeps only the last character: an empty value
                            ' gives "0" and "12" gives "2".
                            buffer &= Microsoft.VisualBasic.Right("0" & M_SYSF_TB(232).PARA1, 1)      '預金種目
                            buffer &= Microsoft.VisualBasic.Right("0000000" & M_SYSF_TB(232).PARA2, 7) '口座番号
                            '被委託者コード
                            buffer &= Space(17)
                            buffer &= vbCrLf

                            Dim KSU As Integer = 0
                            Dim KNG As Integer = 0
                            ' One data record "2" is written per row whose column 0 is non-empty.
                            ' Columns 3, 5 and 8 are appended without padding, so the table must
                            ' already hold them at their fixed widths.
                            For ii As Int16 = 0 To SYS_PRINT_GYOSU - 1
                                '２レコード目　口座振替データ
                                If (SYS_PRINT_GYOTB(ii, 0) <> "") Then
                                    buffer &= "2"   'データ区分
                                    buffer &= SYS_PRINT_GYOTB(ii, 3)       '銀行コード
                                    buffer &= Microsoft.VisualBasic.Left(SYS_PRINT_GYOTB(ii, 4) & Space(15), 15)  '銀行名
                                    buffer &= SYS_PRINT_GYOTB(ii, 5)       '支店コード
                                    buffer &= Microsoft.VisualBasic.Left(SYS_PRINT_GYOTB(ii, 6) & Space(15), 15) '支店名
                                    buffer &= Space(4) '手形交換所　枝番
                                    ' Only the exact text "当座預金" produces "2". Any other value,
                                    ' including an empty one, produces "1".
                                    If (SYS_PRINT_GYOTB(ii, 7) = "当座預金") Then
                                        buffer &= "2"  '預金種目　当座預金
                                    Else
                                        buffer &= "1"  '預金種目　普通預金
                                    End If
                                    buffer &= SYS_PRINT_GYOTB(ii, 8) '口座番号
                                    buffer &= Microsoft.VisualBasic.Left(SYS_PRINT_GYOTB(ii, 9) & Space(30), 30) '預金者名
                                    ' The amount is converted with CInt and written zero-padded to
                                    ' 10 digits, so "1500" becomes "0000001500". A non-numeric
                                    ' amount throws an exception, which the Catch below reports.
                                    ' Because the whole text is written only at the end, the file
                                    ' is then left created but empty.
                                    buffer &= CInt(SYS_PRINT_GYOTB(ii, 2)).ToString("D10") '引落額
                                    KSU += 1
                                    ' KSU and KNG accumulate the row count and the amount total
                                    ' for the trailer record.
                                    KNG += SYS_PRINT_GYOTB(ii, 2)
                                    buffer &= "1"   '新規コード
                                    buffer &= CInt(SYS_PRINT_GYOTB(ii, 0)).ToString("D10") '顧客コード
                                    buffer &= Microsoft.VisualBasic.Space(10) '振替結果コード
                                    buffer &= "0"   '引落額変更コード
                                    buffer &= Microsoft.VisualBasic.Space(8)  '予備
                                    buffer &= vbCrLf
                                End If
                            Next
                            '８レコード目
                            buffer &= "8"   'データ区分
                            ' Trailer record "8": for example, 3 rows totalling 45000 give
                            ' "000003" and "000000045000". The remaining count and amount fields
                            ' are written as zero-filled constants.
                            buffer &= KSU.ToString("D6")   '合計件数
                            buffer &= KNG.ToString("D12") '引き落とし額合計
                            buffer &= "000000"            '他行合計件数
                            buffer &= "000000000000"           '他行振替額合計
                            buffer &= "000000"            '当行合計件数
                            buffer &= "000000000000"           '当行振替額合計
                            buffer &= Microsoft.VisualBasic.Space(65)
                            buffer &= vbCrLf
                            '９レコード目
                            buffer &= "9"   'データ区分
                            buffer &= Microsoft.VisualBasic.Space(119)
                            ' The whole file is built in one string and written once with
                            ' WriteLine, so the end record "9" is also followed by a line break.
                            objFl.WriteLine(buffer)
                            objFl.Close()
                        End Using
                        ' frm91確認 reads its three message globals, so they are set before
                        ' ShowDialog.
                        frm91KAKUNIN_MSG1 = System.IO.Path.GetFileName(dlg.FileName) & " を出力しました。"
                        frm91KAKUNIN_MSG2 = ""
                        frm91KAKUNIN_MSG3 = ""
                        frm91確認.ShowDialog()
                    Catch ex As Exception
                        Call ERROR_MESSAGE(Me.Name, "btnCSVFILE_Click", ex.Message)
                    End Try
                End If

            Case Else
                ' The table is built before the save dialog opens, so PRINT_SYUKEI runs even if
                ' the user cancels.
                Call PRINT_SYUKEI()

                '最初に表示されるディレクトリを指定する
                dlg.FileName = SYS_PRINT_TITLE & ".csv"
                dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                '「ファイルの種類」に表示される選択肢を指定する
                dlg.Filter = "CSVファイル(*.csv)|*.csv"
                'タイトルを設定する
                dlg.Title = "保存するファイルを指定してください"
                'すでに存在するファイルが指定されたとき警告する
                dlg.OverwritePrompt = True
                If dlg.ShowDialog() = DialogResult.OK Then
                    Try
                        Dim Encording As Encoding = Encoding.GetEncoding("shift_jis")
                        Dim objFl As New System.IO.StreamWriter(dlg.FileName, False, Encording)
                        Dim buffer As String = ""
                        ' With SYS_PRINT_HEADER = 1, the first line lists each column's KNAME,
                        ' separated by commas.
                        If (SYS_PRINT_HEADER = 1) Then
                            For ii As Integer = 0 To SYS_PRINT_KOUSU - 1
                                If ii > 0 Then
                                    buffer &= ","
                                End If
                                buffer &= SYS_PRINT_KOUTB(ii).KNAME
                            Next
                            objFl.WriteLine(buffer)
                        End If
                        For ii As Int16 = 0 To SYS_PRINT_GYOSU - 1
                            buffer = ""
                            ' Cells are joined with commas without any quoting or escaping. Only
                            ' KTYPE 1 columns get the numeric clean-up below.
                            For jj As Integer = 0 To SYS_PRINT_KOUSU - 1
                                If jj > 0 Then
                                    buffer &= ","
                                End If
                                If SYS_PRINT_KOUTB(jj).KTYPE = 1 Then
                                    ' Numeric text shorter than 9 characters goes through CDec,
                                    ' which drops the thousands separators added by "#,0", so
                                    ' "1,234" is written as 1234. Longer values are written
                                    ' with their separators removed.
                                    If IsNumeric(SYS_PRINT_GYOTB(ii, jj)) Then
                                        If (SYS_PRINT_GYOTB(ii, jj).Length < 9) Then
                                            buffer &= CDec(SYS_PRINT_GYOTB(ii, jj)).ToString   '商品コードは－が消えてしまうので修正
                                        Else
                                            buffer &= SYS_PRINT_GYOTB(ii, jj).Replace(",", "")
                                        End If
                                    Else
                                        buffer &= SYS_PRINT_GYOTB(ii, jj)
                                    End If
                                Else
                                    buffer &= SYS_PRINT_GYOTB(ii, jj)
                                End If
                            Next
                            objFl.WriteLine(buffer)
                        Next
                        objFl.Close()
                        ' The confirmation always names SYS_PRINT_TITLE with ".csv", whatever file
                        ' name was chosen in the dialog.
                        frm91KAKUNIN_MSG1 = SYS_PRINT_TITLE & ".csv を出力しました。"
                        frm91KAKUNIN_MSG2 = ""
                        frm91KAKUNIN_MSG3 = ""
                        frm91確認.ShowDialog()
                    Catch ex As Exception
                        Call ERROR_MESSAGE(Me.Name, "btnCSVFILE_Click", ex.Message)
                    End Try
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Imports comma-separated lines into SYS_PRINT_GYOTB. The file is read with Encoding.Default,
    ''' and the button is shown only for 商品マスタ一覧.
    ''' </summary>
    Private Sub btnCSVIMP_Click(sender As Object, e As EventArgs) Handles btnCSVIMP.Click
        'CSV入力
        lblERRMSG.Text = ""

        Dim dlg As New OpenFileDialog
        '最初に表示されるファイル名を指定する
        dlg.FileName = SYS_PRINT_TITLE & ".csv"
        '最初に表示されるディレクトリを指定する
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        dlg.Filter = "ＣＳＶファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt"

        'タイトルを設定する
        dlg.Title = "インポートするファイルを選択してください"

        'ダイアログを表示する
        If dlg.ShowDialog() = DialogResult.OK Then
            'OKボタンがクリックされたとき
            Using sr As New System.IO.StreamReader(dlg.FileName, System.Text.Encoding.Default)
                Dim LNo As Integer = 0
                ' A line is kept only when it has exactly SYS_PRINT_KOUSU fields and its first
                ' field is numeric, so heading lines and malformed lines are skipped. Kept lines
                ' are stored from row 0 in file order, and SYS_PRINT_GYOTB must already have
                ' enough rows for them.
                While (sr.Peek() >= 0)
                    Dim line As String = sr.ReadLine()
                    'カンマ区切りで分割して配列に格納する
                    Dim values As String() = line.Split(CChar(","))
                    If (values.Length = SYS_PRINT_KOUSU) Then
                        If IsNumeric(values(0)) Then
                            For ii As Integer = 0 To SYS_PRINT_KOUSU - 1
                                SYS_PRINT_GYOTB(LNo, ii) = values(ii)
                            Next
                            LNo += 1
                        End If
                    End If
                End While
                ' SYS_PRINT_GYOSU becomes the number of accepted lines. A file with no acceptable
                ' lines sets it to 0, and cancelling the dialog leaves the table untouched.
                SYS_PRINT_GYOSU = LNo
                sr.Close()
            End Using

        Else
            'キャンセルされた
            Exit Sub

        End If

    End Sub

    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click

        ' DoEvents lets the "印刷中" label repaint before the table is built, since the work below
        ' runs on the UI thread.
        btnFOCUS.Focus()

        Try
            lblERRMSG.Text = "印刷中"
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            '一覧表作成
            PRINT_SYUKEI()

            'プリント
            m_Page = 1
            ' The page count is rounded up: for example, 45 rows at 20 per page give 3 pages, and
            ' 0 rows give 0 pages. BeginPrint recomputes the count and lets the user narrow the
            ' page range.
            m_Pmax = Math.Ceiling(SYS_PRINT_GYOSU / SYS_PRINT_GYOMAX)   'ページ数取得
            m_Page_From = m_Page
            m_Page_To = m_Pmax
            ' The printer name comes from M_SYSF_TB(71).PARA1. If no matching paper size is found,
            ' nothing is printed and the form stays open.
            If (Not SET_PAPER_SIZE(M_SYSF_TB(71).PARA1, SYS_PRINT_PAPER_SIZE, SYS_PRINT_PAPER_MUKI)) Then
                MessageBox.Show("指定の用紙サイズが設定できませんでした。")
                lblERRMSG.Text = ""
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Print raises BeginPrint and then PrintPage once per page. The form closes after it
            ' returns, including when the printer dialog was cancelled.
            PrintDocument1.Print()

            Me.Cursor = Cursors.Default
            '閉じる
            Me.Close()

        Catch ex As Exception
            Call ERROR_MESSAGE("frm59帳票印刷", "btnPRINT_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnPREVIEW_Click(sender As Object, e As EventArgs) Handles btnPREVIEW.Click
        'プレビュー
        btnFOCUS.Focus()

        Try
            'プレビュー
            lblERRMSG.Text = "プレビュー中"
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            ' The creation date is stamped here because BeginPrint stamps SYS_PRINT_DATE only for
            ' output sent to a printer.
            SYS_PRINT_DATE = Now().ToString("yyyy/MM/dd HH:mm")
            '一覧表作成
            PRINT_SYUKEI()

            'プリント
            m_Page = 1
            m_Pmax = Math.Ceiling(SYS_PRINT_GYOSU / SYS_PRINT_GYOMAX)
            m_Page_From = m_Page
            m_Page_To = m_Pmax
            If Not SET_PAPER_SIZE(M_SYSF_TB(71).PARA1, SYS_PRINT_PAPER_SIZE, SYS_PRINT_PAPER_MUKI) Then
                MessageBox.Show("指定の用紙サイズが設定できませんでした。")
                lblERRMSG.Text = ""
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            With PrintPreviewDialog1
                .Document = PrintDocument1
                .ShowIcon = True
                .UseAntiAlias = True
                .StartPosition = FormStartPosition.CenterParent
                ' The preview window is fixed at 1366×768 with a zoom of 1.2. Printing from it
                ' runs BeginPrint with PrintToPrinter, so the printer dialog and date stamp still
                ' apply.
                .SetBounds(0, 0, 1366, 768)
                .PrintPreviewControl.Zoom = 1.2
            End With
            PrintPreviewDialog1.ShowDialog(Me)

            lblERRMSG.Text = ""
            Me.Cursor = Cursors.Default
            Me.Close()

        Catch ex As Exception
            Call ERROR_MESSAGE("frm59帳票印刷", "btnPREVIEW_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a six-column item list from M_ITEM_TB. picPRINT_ON.Visible chooses the layout: the
    ''' barcode layout uses 20 rows per page with SYS_PRINT_GYOHABA 18, and the other layout uses 34
    ''' rows with 6. REPORT_PRINT advances each row by 15 + 2 × SYS_PRINT_GYOHABA, which gives 51
    ''' units per row (1020 per page) or 27 units per row (918 per page).
    ''' </summary>
    Private Sub SYOHIN_ICHIRAN_SAKUSEI()
        '商品マスタ作成
        Try
            SYS_PRINT_TITLE_ICHI = 0               'タイトル位置
            SYS_PRINT_HEADER = 1                   'ヘッダー 　0:なし  1:あり
            SYS_PRINT_KOUSU = 6

            If picPRINT_ON.Visible Then
                SYS_PRINT_GYOHABA = 18                  '行間
                SYS_PRINT_GYOMAX = 20
            Else
                SYS_PRINT_GYOHABA = 6                  '行間
                SYS_PRINT_GYOMAX = 34
            End If

            '項目定義
            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ' ReDim creates M_ITEM_CNT + 1 rows, indexes 0 to M_ITEM_CNT.
            ReDim SYS_PRINT_SEIGYO(M_ITEM_CNT)
            ReDim SYS_PRINT_GYOTB(M_ITEM_CNT, SYS_PRINT_KOUSU)

            SYS_PRINT_KOUTB(0).KNAME = "商品コード"
            SYS_PRINT_KOUTB(0).KSIZE = 85
            SYS_PRINT_KOUTB(0).KTYPE = 0

            SYS_PRINT_KOUTB(1).KNAME = "商品名"
            SYS_PRINT_KOUTB(1).KSIZE = 280
            SYS_PRINT_KOUTB(1).KTYPE = 0

            SYS_PRINT_KOUTB(2).KNAME = "売価"
            SYS_PRINT_KOUTB(2).KSIZE = 60
            SYS_PRINT_KOUTB(2).KTYPE = 1

            If (picPRINT_ON.Visible) Then
                SYS_PRINT_KOUTB(3).KNAME = ""
                SYS_PRINT_KOUTB(3).KSIZE = 30
                SYS_PRINT_KOUTB(3).KTYPE = 0

                SYS_PRINT_KOUTB(4).KNAME = "バーコード"
                SYS_PRINT_KOUTB(4).KSIZE = 80
                SYS_PRINT_KOUTB(4).KTYPE = 2

                SYS_PRINT_KOUTB(5).KNAME = ""
                SYS_PRINT_KOUTB(5).KSIZE = 5
                SYS_PRINT_KOUTB(5).KTYPE = 0

            Else
                SYS_PRINT_KOUTB(3).KNAME = "原価"
                SYS_PRINT_KOUTB(3).KSIZE = 60
                SYS_PRINT_KOUTB(3).KTYPE = 1

                SYS_PRINT_KOUTB(4).KNAME = "部門"
                SYS_PRINT_KOUTB(4).KSIZE = 30
                SYS_PRINT_KOUTB(4).KTYPE = 1

                SYS_PRINT_KOUTB(5).KNAME = "仕入先"
                SYS_PRINT_KOUTB(5).KSIZE = 50
                SYS_PRINT_KOUTB(5).KTYPE = 0

            End If

            Dim KSU As Integer = 0
            For ii As Integer = 0 To M_ITEM_CNT - 1

                ' Every row gets "L", so REPORT_PRINT draws a rule under each item.
                SYS_PRINT_SEIGYO(ii) = "L"
                SYS_PRINT_GYOTB(ii, 0) = M_ITEM_TB(ii).D0010
                SYS_PRINT_GYOTB(ii, 1) = M_ITEM_TB(ii).D0020
                ' "#,0" adds thousands separators, so 1234 becomes "1,234". The CSV export removes
                ' them again for KTYPE 1 columns.
                SYS_PRINT_GYOTB(ii, 2) = M_ITEM_TB(ii).D0050.ToString("#,0")
                If (picPRINT_ON.Visible) Then
                    ' In the barcode layout, column 3 is a blank spacer. Column 4 repeats the item
                    ' code, and REPORT_PRINT draws it as a barcode because its KTYPE is 2.
                    SYS_PRINT_GYOTB(ii, 3) = ""
                    SYS_PRINT_GYOTB(ii, 4) = M_ITEM_TB(ii).D0010
                Else
                    ' "F" formats the value with the culture's default number of decimals, for
                    ' example 120 becomes "120.00".
                    SYS_PRINT_GYOTB(ii, 3) = M_ITEM_TB(ii).D0060.ToString("F")
                    SYS_PRINT_GYOTB(ii, 4) = M_ITEM_TB(ii).D0070
                    If IsNumeric(M_ITEM_TB(ii).D0150) Then
                        Dim SireFLG As Integer = 0
                        ' M_SIRE_GET runs only when the code differs from the previous row.
                        ' Consecutive rows with the same code reuse the M_SIRE record left by the
                        ' last lookup, including the "未登録" set on a miss.
                        If (ii = 0) Then
                            SireFLG = 1
                        Else
                            If (M_ITEM_TB(ii).D0150 <> M_ITEM_TB(ii - 1).D0150) Then
                                SireFLG = 1
                            End If
                        End If
                        If SireFLG = 1 Then
                            If Not M_SIRE_GET(CInt(M_ITEM_TB(ii).D0150)) Then
                                M_SIRE.D0020 = "未登録"
                            End If
                        End If
                        ' The code is followed directly by the first 8 characters of the supplier
                        ' name, with no separator.
                        SYS_PRINT_GYOTB(ii, 5) = M_ITEM_TB(ii).D0150 & Mid(M_SIRE.D0020, 1, 8)
                    Else
                        SYS_PRINT_GYOTB(ii, 5) = ""
                    End If
                End If

                ' After the loop, KSU equals M_ITEM_CNT, or 0 when there are no items.
                KSU = ii + 1
            Next
            '行数の設定
            SYS_PRINT_GYOSU = KSU

        Catch ex As Exception
            Call ERROR_MESSAGE("", "", ex.Message)
        End Try
    End Sub

    '印刷開始時の処理
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resetting m_Page to 1 matters for preview, where m_Page_To keeps the value set by the
        ' button handler. The printer branch replaces both with the range chosen in the dialog.
        Try
            m_Page = 1
            m_Pmax = Math.Ceiling(SYS_PRINT_GYOSU / SYS_PRINT_GYOMAX)     'ページ数取得

            If (e.PrintAction = PrintAction.PrintToPrinter) Then
                TraceOut("プリンタダイアログを表示", 0)
                With PrintDialog1
                    .AllowCurrentPage = False
                    .AllowPrintToFile = False
                    .PrintToFile = False
                    .AllowSelection = False
                    ' The dialog's page range is limited to 1..m_Pmax. The chosen From/To pages
                    ' drive where PrintPage starts and stops.
                    .AllowSomePages = True
                    .Document = PrintDocument1
                    .PrinterSettings = PrintDocument1.PrinterSettings
                    .PrinterSettings.MinimumPage = 1
                    .PrinterSettings.MaximumPage = m_Pmax
                    .PrinterSettings.FromPage = 1
                    .PrinterSettings.ToPage = m_Pmax
                    .ShowHelp = False
                    .ShowNetwork = True
                    .UseEXDialog = True
                End With
                If (PrintDialog1.ShowDialog(Me) <> DialogResult.OK) Then
                    'キャンセル
                    e.Cancel = True
                    Exit Sub
                End If
                m_Page_From = PrintDialog1.PrinterSettings.FromPage
                m_Page_To = PrintDialog1.PrinterSettings.ToPage
                m_Page = m_Page_From

                SYS_PRINT_DATE = Now().ToString("yyyy/MM/dd HH:mm")
                Select Case SYS_PRINT_TITLE
                    Case "棚　卸　表"
                        '更新処理
                        M_SYSF_TB(92).PARA2 = SYS_PRINT_DATE
                        W_SYSF_TB(0) = M_SYSF_TB(92)
                        W_SYSF_CNT = 1
                        If (Not M_SYSF_UPD(0)) Then
                            Exit Sub
                        End If
                End Select
                Me.Refresh()

            End If

        Catch ex As Exception
            Call ERROR_MESSAGE("", "", ex.Message)
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' レジジャーナル is drawn at font size 6; every other report uses 8.
        Select Case SYS_PRINT_TITLE
            Case "レジジャーナル"
                Call REPORT_PRINT(e, 6)
            Case Else
                Call REPORT_PRINT(e, 8)
        End Select
        ' Pages are drawn from m_Page through m_Page_To. For example, a range of 2 to 3 draws page
        ' 2, then page 3, then stops.
        If (m_Page < m_Page_To) Then
            m_Page = m_Page + 1
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Draws one page for m_Page. nx is passed as the vertical coordinate and ny as the horizontal
    ''' one. The left margin is x = PrintY (60), the top is y = PrintX (40), and the right edge is
    ''' 60 + PrintW: 760 in portrait or 1090 in landscape.
    ''' </summary>
    Private Sub REPORT_PRINT(ByVal e As System.Drawing.Printing.PrintPageEventArgs, intFSIZE As Integer)
        Dim PrintX As Integer = 40              ' Ｘ座標
        Dim PrintY As Integer = 60              ' Ｙ座標
        Dim PrintW As Integer = 700             ' 印刷幅

        If (SYS_PRINT_PAPER_MUKI = "横") Then   ' 印刷幅
            PrintW = 1030
        End If

        Dim nx As Integer = 0
        Dim ny As Integer = 0

        Dim PrintFormat As New StringFormat
        PrintFormat.Alignment = StringAlignment.Far     '右詰め


        'タイトル部
        nx = PrintX
        ny = PrintY

        'ページング
        nx = PrintX
        ' The creation date is right-aligned at the right edge, on the top line.
        e.Graphics.DrawString("作成日時　" & SYS_PRINT_DATE, F(7, "", ""), Brushes.Black, PrintY + PrintW, nx, PrintFormat)

        ' With SYS_PRINT_TITLE_ICHI = 0, the title starts at x = 260 in portrait or x = 460 in
        ' landscape. Any other value is used as the x position itself.
        If (SYS_PRINT_TITLE_ICHI = 0) Then
            If (SYS_PRINT_PAPER_MUKI = "横") Then
                e.Graphics.DrawString(SYS_PRINT_TITLE, F(16, "P", ""), Brushes.Black, ny + 400, nx)
            Else
                e.Graphics.DrawString(SYS_PRINT_TITLE, F(16, "P", ""), Brushes.Black, ny + 200, nx)
            End If
        Else
            e.Graphics.DrawString(SYS_PRINT_TITLE, F(16, "P", ""), Brushes.Black, SYS_PRINT_TITLE_ICHI, nx)
        End If
        nx = nx + 30

        Dim LOOP1 As Integer
        ' LOOP1 is the first row of the page; for example, page 3 at 20 rows per page starts at
        ' row 40. That row's SYS_PRINT_BREKE entry becomes the page heading. If the index falls
        ' outside the array, the exception is ignored and the line is not drawn.
        LOOP1 = (m_Page - 1) * SYS_PRINT_GYOMAX
        Try
            e.Graphics.DrawString(SYS_PRINT_JOKEN & SYS_PRINT_BREKE(LOOP1) & SYS_PRINT_COMENT, F(9, "P", ""), Brushes.Black, ny, nx)
        Catch ex As Exception

        End Try

        e.Graphics.DrawString("Page " & m_Page & " / " & m_Pmax, F(7, "", ""), Brushes.Black, PrintY + PrintW, nx, PrintFormat)

        nx = nx + 15
        PrintFormat.Alignment = StringAlignment.Far     '右詰め

        If (SYS_PRINT_HEADER = 1) Then '見出しがある場合
            ' The header block is a rule, an optional SYS_PRINT_HEADER_A line, the column names,
            ' and then a rule. Together with the rule drawn just after the block, this gives a
            ' double line under the headings; without a header, there is only one rule.
            e.Graphics.DrawLine(P1B, ny, nx, ny + PrintW, nx)

            If SYS_PRINT_HEADER_A <> "" Then
                nx = nx + 4
                e.Graphics.DrawString(SYS_PRINT_HEADER_A, F(intFSIZE, "", ""), Brushes.Black, ny, nx)
                nx = nx + 10
            End If
            nx = nx + 3
            ny = PrintY
            For i As Integer = 0 To SYS_PRINT_KOUSU - 1
                ' KTYPE 0 and 2 headings are left-aligned at the column start, which then advances
                ' by KSIZE + 10. KTYPE 1 headings advance first and are right-aligned at the
                ' column's right end, with 5 more units added. For example, from x = 60, a KTYPE 0
                ' column of 85 puts the next column at 155.
                If SYS_PRINT_KOUTB(i).KTYPE = 0 Or SYS_PRINT_KOUTB(i).KTYPE = 2 Then
                    e.Graphics.DrawString(SYS_PRINT_KOUTB(i).KNAME, F(intFSIZE, "", ""), Brushes.Black, ny, nx)
                    ny += SYS_PRINT_KOUTB(i).KSIZE + 10
                Else
                    ny += SYS_PRINT_KOUTB(i).KSIZE + 10
                    e.Graphics.DrawString(SYS_PRINT_KOUTB(i).KNAME, F(intFSIZE, "", ""), Brushes.Black, ny, nx, PrintFormat)
                    ny = ny + 5
                End If
            Next '項目Loop
            nx += 14
            e.Graphics.DrawLine(P1B, PrintY, nx, PrintY + PrintW, nx)
            nx = nx + 2
        End If

        '見出し名下部分罫線印字
        e.Graphics.DrawLine(P1B, PrintY, nx, PrintY + PrintW, nx)
        nx = nx + 3

        Dim MAx As Int16 = 0

        ' MAx is the footer rule position for a full page. The footer therefore lands at the same
        ' height on every page, including a short last page. Its value must fit in Int16.
        MAx = nx + (15 + SYS_PRINT_GYOHABA * 2) * SYS_PRINT_GYOMAX

        For i As Int16 = 0 To SYS_PRINT_GYOMAX - 1
            LOOP1 = (m_Page - 1) * SYS_PRINT_GYOMAX + i
            ' The loop stops at the last row, so the final page may hold fewer than
            ' SYS_PRINT_GYOMAX rows.
            If LOOP1 > SYS_PRINT_GYOSU - 1 Then
                Exit For
            End If

            ' Row codes: "H" and "HL" draw a full-width rule above the row. "S" and "SL" draw a
            ' rule above the row starting 90 units in. "U" shifts only this row's text up by 10.
            ' "L", "HL" and "SL" draw a rule below the row.
            If SYS_PRINT_SEIGYO(LOOP1) = "H" Or SYS_PRINT_SEIGYO(LOOP1) = "HL" Then      '１行の上に罫線を印字
                e.Graphics.DrawLine(P1B, PrintY, nx, PrintY + PrintW, nx)
            End If
            If SYS_PRINT_SEIGYO(LOOP1) = "S" Or SYS_PRINT_SEIGYO(LOOP1) = "SL" Then      '１行の上に罫線を印字
                e.Graphics.DrawLine(P1B, PrintY + 90, nx, PrintY + PrintW, nx)
            End If
            If SYS_PRINT_SEIGYO(LOOP1) = "U" Then      '１行の上段に印字
                nx = nx - 10
            End If

            ' Each row advances by 2 + SYS_PRINT_GYOHABA before its text and by 13 +
            ' SYS_PRINT_GYOHABA after it, giving 15 + 2 × SYS_PRINT_GYOHABA per row.
            nx = nx + 2 + SYS_PRINT_GYOHABA
            ny = PrintY

            For j As Integer = 0 To SYS_PRINT_KOUSU - 1
                If SYS_PRINT_KOUTB(j).KTYPE = 0 Then
                    ' Cell alignment follows the same rules as the headings, so values line up
                    ' under their column names.
                    e.Graphics.DrawString(SYS_PRINT_GYOTB(LOOP1, j), F(intFSIZE, "", ""), Brushes.Black, ny, nx)
                    ny += SYS_PRINT_KOUTB(j).KSIZE + 10
                ElseIf SYS_PRINT_KOUTB(j).KTYPE = 2 Then
                    'バーコード作成
                    Call JAN_BARCODE_SAKUSEI(e, SYS_PRINT_GYOTB(LOOP1, j), ny, nx - 10, 24, 1)
                Else
                    ny += SYS_PRINT_KOUTB(j).KSIZE + 10
                    e.Graphics.DrawString(SYS_PRINT_GYOTB(LOOP1, j), F(intFSIZE, "", ""), Brushes.Black, ny, nx, PrintFormat)
                    ny = ny + 5
                End If
            Next '項目Loop

            ' This undoes the 10-unit raise of a "U" row, so the rows after it keep their normal
            ' spacing.
            If SYS_PRINT_SEIGYO(LOOP1) = "U" Then    '１行の下段に印字
                nx = nx + 10
            End If

            nx = nx + 13 + SYS_PRINT_GYOHABA

            If SYS_PRINT_SEIGYO(LOOP1) = "L" Or SYS_PRINT_SEIGYO(LOOP1) = "HL" Or SYS_PRINT_SEIGYO(LOOP1) = "SL" Then   '１行の下に罫線を印字
                e.Graphics.DrawLine(P1B, PrintY, nx, PrintY + PrintW, nx)
            End If
        Next '行Loop

        nx = MAx    'フッター

        e.Graphics.DrawLine(P1B, PrintY, nx, PrintY + PrintW, nx)

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        'HELP表示

        Select Case SYS_PRINT_TITLE
            Case "施設売掛一覧"
                Call HELP_GAMEN(lblTITLE.Text, "H05_01_01")
            Case "棚　卸　表"

        End Select
    End Sub


    'プリンタセッティング用関数
    Private Function SET_PAPER_SIZE(ByVal strPrinterName As String, ByVal strPaperSizes As String, ByVal strPaperMuki As String) As Boolean

        Dim ppKind As PaperKind
        Dim currentPageSettings As PaperSize
        Dim SizeObject As PaperSize
        Dim FindFlg As Boolean = False
        Try
            PrintDocument1.PrinterSettings.PrinterName = strPrinterName
            '用紙サイズを選択
            Select Case strPaperSizes
                Case "A4"
                    ppKind = PaperKind.A4
                Case "A5"
                    ppKind = PaperKind.A5
            End Select

            '縦、横指定
            If (SYS_PRINT_PAPER_MUKI = "縦") Then
                PrintDocument1.DefaultPageSettings.Landscape = False
            Else
                PrintDocument1.DefaultPageSettings.Landscape = True
            End If

            ' The loop does not stop at the first hit, so the last matching size in the printer's
            ' list is the one applied.
            For Each SizeObject In PrintDocument1.PrinterSettings.PaperSizes
                currentPageSettings = SizeObject
                If (currentPageSettings.Kind = ppKind) Or currentPageSettings.PaperName = strPaperSizes Then
                    PrintDocument1.DefaultPageSettings.PaperSize = SizeObject
                    FindFlg = True
                End If
            Next

        Catch ex As Exception

        End Try

        Return FindFlg
    End Function


    ''' <summary>
    ''' Showing picPRINT_ON selects the barcode layout that SYOHIN_ICHIRAN_SAKUSEI reads from
    ''' picPRINT_ON.Visible.
    ''' </summary>
    Private Sub picPRINT_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT_OFF.Click
        picPRINT_ON.Visible = True
        lblPRINT.Text = "する"
    End Sub

    Private Sub picPRINT_ON_Click(sender As Object, e As EventArgs) Handles picPRINT_ON.Click
        ' Hiding picPRINT_ON selects the plain layout with the cost, department and supplier
        ' columns.
        picPRINT_ON.Visible = False
        lblPRINT.Text = "しない"
    End Sub

End Class
