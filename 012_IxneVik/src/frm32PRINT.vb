''' <summary>
''' Prints an OTC receipt through PrintDocument1, either straight to the printer or through a
''' full-screen preview, and the setting M_SYSF_TB(70).PARA2 picks the path when the form loads.
''' Both paths call JAN_BARCODE_SETUP first and use the printer named in M_SYSF_TB(70).PARA1.
''' BeginPrint resets the shared page counters from PRT_DATA_COUNT. PrintPage then passes each page
''' to OTC_RYOSYUSYO_PRINT. The form stays open with its buttons hidden only when PARA2 is "2" and
''' SYS_TENKEN_KAKUNIN is 0; in every other case it closes right after the automatic output.
''' </summary>
Public Class frm32PRINT
    Dim intSTART As Integer
    Dim bc1 As New System.DotNetBarcode

    Private Sub frm32PRINT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '解像度ごとのサイズ調整
            If SYS_BAI_RITSU <> 1 Then
                btnYES.Image = Magnify(btnYES.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnNO.Image = Magnify(btnNO.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                ' Resizes this form's layout in proportion to frm00MAIN, using the current height
                ' and width as the base.
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            Panel1.Top = 0

            ' "1" previews, and "2" with SYS_TENKEN_KAKUNIN at 0 waits for the user. Any other
            ' value, including "2" with a nonzero SYS_TENKEN_KAKUNIN, prints directly.
            If M_SYSF_TB(70).PARA2 = "1" Then
                Call btnPREVIEW_Click(sender, e)      '自動出力
                Me.Close()
            ElseIf M_SYSF_TB(70).PARA2 = "2" And SYS_TENKEN_KAKUNIN = 0 Then
                Panel1.Visible = False
            Else
                Call btnPRINT_Click(sender, e)        '確認する場合
                Me.Close()
            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm10PRINT1_Load", ex.Message)
        End Try
    End Sub

    Private Sub frm32PRINT_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' KeyData includes modifier keys, so Shift+F12 matches no case and is ignored.
        Select Case e.KeyData
            Case Keys.F12, Keys.Add
                btnYES_Click(sender, e)
            Case Keys.Escape
                btnNO_Click(sender, e)
                Exit Sub
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub btnPREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Call JAN_BARCODE_SETUP() 'JANコードセット 20210418
        Me.PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(70).PARA1

        Dim pdKIND As Drawing.Printing.PaperKind
        Dim oPS As Drawing.Printing.PaperSize
        Dim oRECT As System.Drawing.Rectangle

        Dim dblRATIO As Double
        Try
            pdKIND = Drawing.Printing.PaperKind.A4
            ' Only the Executive kind is searched for, because it overwrites the A4 value. If the
            ' printer lists several sizes of that kind, the last one wins; if it lists none, the
            ' default paper size stays.
            pdKIND = Drawing.Printing.PaperKind.Executive
            '２４０ｍｍ幅の用意があるかを調べる－－－－－－－－－－－－－－
            For Each oPS In Me.PrintDocument1.PrinterSettings.PaperSizes
                If oPS.Kind = pdKIND Then
                    Me.PrintDocument1.DefaultPageSettings.PaperSize = oPS  '    として使用する
                End If
            Next
            'ディスプレイサイズの幅から必要な縮少率を算出－－－－－－－－－－－－－－－－
            oRECT = Screen.PrimaryScreen.WorkingArea
            ' The zoom scales with the screen width, so a 1920-pixel working area gives 1920 /
            ' 1200 = 1.6.
            dblRATIO = oRECT.Width / 1200
            Me.PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(70).PARA1
            With PrintPreviewDialog1
                .Document = PrintDocument1           ' 元のPrnDocumentと紐付ける
                .ShowIcon = True                     ' アイコン表示
                .UseAntiAlias = True                  ' アンチエイリアス有効
                .StartPosition = FormStartPosition.CenterParent
                .SetBounds(0, 0, oRECT.Width, oRECT.Height)  '（フォームが）起動時の幅を拡大
                .PrintPreviewControl.Zoom = dblRATIO '(画面上の）表示倍率を拡大
            End With

            Me.PrintPreviewDialog1.ShowDialog(Me)                       ' プレビュー画像を表示
            Me.Close()
        Catch oEX As Exception
            ERROR_MESSAGE(Me.Name, "btnPREVIEW_Click", oEX.Message)
            frm91KAKUNIN_TITLE = "確認"
            ' LenB counts bytes, so a message of up to 50 bytes fits on the first line of the
            ' confirmation dialog.
            If LenB(oEX.Message) <= 50 Then
                frm91KAKUNIN_MSG1 = oEX.Message
                frm91KAKUNIN_MSG2 = ""
            Else
                frm91KAKUNIN_MSG1 = MidB(oEX.Message, 1, 50)
                frm91KAKUNIN_MSG2 = MidB(oEX.Message, 51, 0)
            End If
            frm91KAKUNIN_MSG3 = ""
            frm91確認.ShowDialog()
        End Try
        Exit Sub

    End Sub

    Private Sub btnPRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        Call JAN_BARCODE_SETUP() 'JANコードセット 20210418

        Try
            ' Only the OTC receipt mode sends anything to the printer; in any other mode the form
            ' just closes.
            Select Case SYS_PRINT_MODE
                Case "ＯＴＣ領収書"
                    'Canon　2021.06.09
                    Me.PrintDocument1.PrinterSettings.PrinterName = M_SYSF_TB(70).PARA1 'レシートプリンタ名称
                    Me.PrintDocument1.DefaultPageSettings.Landscape = False  '印刷の向き　上が綴じしろ
                    Me.PrintDocument1.Print()
            End Select
            Me.Close()
        Catch oEX As Exception
            ERROR_MESSAGE(Me.Name, "btnPRINT_Click", oEX.Message)
        End Try
        Exit Sub
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        '印刷開始　07-02
        If M_SYSF_TB(71).PARA4 = "1" Then '一行20文字
            PRT_PAGE_GYOSU = 90 '1ページあたりの行数(20文字 / 行
            PRT_PAGE_COUNT = 1 '印刷済　現在のページ数 / 印刷カウント
            PRT_PAGE_MAX = CShort(Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)) '最大ページ
        Else
            PRT_PAGE_GYOSU = 100 '1ページあたりの行数(18文字 / 行
            PRT_PAGE_COUNT = 1 '印刷済　現在のページ数 / 印刷カウント
            PRT_PAGE_MAX = CShort(Math.Ceiling(PRT_DATA_COUNT / PRT_PAGE_GYOSU)) '最大ページ
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try

            Select Case SYS_PRINT_MODE
                Case "ＯＴＣ領収書" 'レシートタイプ  07-02
                    ' Every branch calls the same routine with zero offsets. With the inkjet type,
                    ' though, a SYS_PRINT_WIDTH other than 58 or 80 draws nothing on the page.
                    If M_SYSF_TB(74).PARA1 = "1" Then  'レシートタイプ1:インクジェットタイプ　0:熱転写タイプ

                        Select Case SYS_PRINT_WIDTH
                            Case 58 'レシート幅58mmの場合
                                Call OTC_RYOSYUSYO_PRINT(e, 0, 0)

                            Case 80 'レシート幅80mmの場合
                                Call OTC_RYOSYUSYO_PRINT(e, 0, 0)

                        End Select
                    Else
                        Call OTC_RYOSYUSYO_PRINT(e, 0, 0)
                    End If
            End Select
        Catch oEX As Exception
            ERROR_MESSAGE(Me.Name, "PrintDocument1_PrintPage", oEX.Message)
        End Try
        Exit Sub

    End Sub

    Private Sub btnYES_Click(sender As Object, e As EventArgs) Handles btnYES.Click
        ' In development mode YES opens the preview instead of printing, so output can be checked
        ' on screen.
        If SYS_KAIHATSU_MODE = True Then
            Call btnPREVIEW_Click(sender, e)    '開発中(印刷を確認する場合）
        Else
            Call btnPRINT_Click(sender, e)
        End If
        Me.Close()
    End Sub

    Private Sub btnNO_Click(sender As Object, e As EventArgs) Handles btnNO.Click
        Me.Close()
    End Sub


End Class
