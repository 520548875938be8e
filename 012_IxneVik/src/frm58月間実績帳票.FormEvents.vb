' Drives a report-selection form whose controls adapt to the report chosen in SYS_PRINT_MODE, then
' previews or prints it through PrintDocument1. Picking a start month fills the end-month list
' and, for the cash book, looks up a carried-over amount; the condition radio buttons all route to
' JYOKEN_SENTAKU, which decides which date, period and filter panels show. Preview and print share
' one sequence: aggregate with PrintDataSyukei, set the page counters, select A4 on the printer
' named in M_SYSF_TB(71), then print or open the preview dialog. Handlers that react to selection
' changes do nothing while intSTART is 1.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills txtKURIKOSHI from D_KURI, keyed by the selected month as yyyyMM. The D0030 value of
    ''' that month's row is preferred; with no row, the D0060 value of the previous month's row is
    ''' used. With neither, or a null field, the box stays empty.
    ''' </summary>
    Private Sub KURIKOSHI_KINGAKU()
        Dim LW_DATE As Date
        ' Appending "1日" turns the combo text, a year-and-month string, into the first day of that
        ' month, so the yyyyMM key and the one-month step back are exact.
        LW_DATE = CDate(cmbYYMM1.Text & "1日")
        txtKURIKOSHI.Text = ""

        Dim LW_SQL As String
        LW_SQL = "Select * FROM D_KURI WHERE D0010 = '" & LW_DATE.ToString("yyyyMM") & "'"
        RS_D_KURI = MSTDB.Execute(LW_SQL)
        If RS_D_KURI.EOF = False Then
            If IsDBNull(RS_D_KURI.Fields("D0030").Value) = False Then
                txtKURIKOSHI.Text = RS_D_KURI.Fields("D0030").Value
            End If
        Else
            ' The first recordset must be closed before RS_D_KURI is reused for the previous-month
            ' query.
            RS_D_KURI.Close()
            LW_SQL = "SELECT * FROM D_KURI WHERE D0010 = '" & DateAdd(DateInterval.Month, -1, LW_DATE).ToString("yyyyMM") & "'"
            RS_D_KURI = MSTDB.Execute(LW_SQL)
            If RS_D_KURI.EOF = False Then
                If IsDBNull(RS_D_KURI.Fields("D0060").Value) = False Then
                    txtKURIKOSHI.Text = RS_D_KURI.Fields("D0060").Value
                End If
            End If
        End If

        ' Either branch leaves RS_D_KURI assigned, so closing here covers the last lookup.
        RS_D_KURI.Close() : RS_D_KURI = Nothing

    End Sub

    ''' <summary>
    ''' Restores the global form name that was saved in SYS_FORM_NAME_SAV2, so code reading
    ''' SYS_FORM_NAME sees the caller again once this form goes away.
    ''' </summary>
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm58月間実績帳票_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' KeyData includes modifier keys, so only the bare keys match (Shift+F4, for example, does
        ' nothing). Escape always closes. Each function key fires only when its button is visible,
        ' so a report mode that hides a button also disables its key.
        Select Case e.KeyData
            Case Keys.Escape    'ESCキーが押されたとき
                Call btnCANCEL_Click(sender, e)
            Case Keys.F3        'F3キーが押されたとき
                If btnEXPORT.Visible = True Then
                    Call btnEXPORT_Click(sender, e)
                End If
            Case Keys.F4        'F4キーが押されたとき
                If btnPRINT.Visible = True Then
                    Call btnPRINT_Click(sender, e)
                End If
            Case Keys.F5        'F5キーが押されたとき
                If btnPREVIEW.Visible = True Then
                    Call btnPREVIEW_Click(sender, e)
                End If
        End Select
    End Sub

    Private Sub cmbYYMM1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYYMM1.SelectedIndexChanged
        Dim LW_YM As String
        Dim LW_IDX As Integer

        ' Stops the end-month list from being rebuilt while intSTART is 1.
        If intSTART = 1 Then Exit Sub

        Select Case SYS_PRINT_MODE

            Case "ＯＴＣ月別売上"       '上段コンボと下段コンボ自動設定
            Case Else
                ' LW_YM is the chosen month plus 11 months, in the same "yyyy年MM月" form as the
                ' list entries. The zero-padded fixed format lets the plain string comparison
                ' below order them correctly.
                LW_YM = CDate(cmbYYMM1.Text & "1日").AddMonths(11).ToString("yyyy年MM月")
                cmbYYMM2.Items.Clear()
                ' Entries are copied up to and including the one equal to the start month, keeping
                ' those that sort below LW_YM. This caps the end-month choices at a twelve-month
                ' span.
                For LW_IDX = 0 To SYS_EIGYO_CNT - 1
                    If SYS_EIGYO_YM(LW_IDX) < LW_YM Then
                        cmbYYMM2.Items.Add(SYS_EIGYO_YM(LW_IDX))
                    End If
                    If cmbYYMM1.Text = SYS_EIGYO_YM(LW_IDX) Then
                        Exit For
                    End If
                Next

                ' The end month defaults to the start month, giving a one-month range until the
                ' user changes it.
                cmbYYMM2.Text = cmbYYMM1.Text

                Select Case SYS_PRINT_MODE

                    Case "現金出納帳"
                        Call KURIKOSHI_KINGAKU()
                End Select

        End Select

    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both the button being cleared and the one being set. The Checked
    ''' test makes JYOKEN_SENTAKU run once per switch, for the newly selected button.
    ''' </summary>
    Private Sub radTOUJITSU_CheckedChanged(sender As Object, e As EventArgs) Handles radTOUJITSU.CheckedChanged
        If radTOUJITSU.Checked Then
            Call JYOKEN_SENTAKU()
        End If
    End Sub
    Private Sub radHIDUKE_CheckedChanged(sender As Object, e As EventArgs) Handles radHIDUKE.CheckedChanged
        If radHIDUKE.Checked Then
            Call JYOKEN_SENTAKU()
        End If
    End Sub
    Private Sub radNENGETSU_CheckedChanged(sender As Object, e As EventArgs) Handles radNENGETSU.CheckedChanged
        If radNENGETSU.Checked Then
            Call JYOKEN_SENTAKU()
        End If
    End Sub
    Private Sub radALL_CheckedChanged(sender As Object, e As EventArgs) Handles radALL.CheckedChanged
        If radALL.Checked Then
            Call JYOKEN_SENTAKU()
        End If
    End Sub
    ''' <summary>
    ''' Shows the input panels that fit the current report and the checked condition. Both main
    ''' panels are hidden first, so any combination not handled below leaves them hidden. Panels
    ''' that are shown get placed 50 units below pnlKUBUN, so only one sits in that slot.
    ''' </summary>
    Private Sub JYOKEN_SENTAKU()

        pnlDATE.Visible = False
        pnlKIKAN.Visible = False

        Select Case SYS_PRINT_MODE
            Case "調剤売上一覧", "診療費売上一覧", "店舗会計明細", "レジ日計表（A4版）", "受付順患者一覧", "請求順患者一覧"
                If radTOUJITSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = False
                Else
                    pnlDATE.Visible = True
                    pnlDATE.Top = pnlKUBUN.Top + 50
                    pnlKIKAN.Visible = False

                End If
            Case "現金出納帳"
                If radTOUJITSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = False

                ElseIf radNENGETSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = True

                End If

            ' For this report the date panel is shown whatever radio button is checked, and its
            ' position is not changed.
            Case "ポイント実績表"
                pnlDATE.Visible = True

            ' Only this report also switches pnlJITEN, which takes the slot under pnlKUBUN when
            ' "all" is checked.
            Case "未収金一覧"
                If radTOUJITSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = False
                    pnlJITEN.Visible = False

                ElseIf radHIDUKE.Checked Then
                    pnlDATE.Visible = True
                    pnlDATE.Top = pnlKUBUN.Top + 50
                    pnlKIKAN.Visible = False
                    pnlJITEN.Visible = False

                ElseIf radNENGETSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = pnlKUBUN.Top + 50
                    pnlJITEN.Visible = False
                ElseIf radALL.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = False
                    pnlJITEN.Top = pnlKUBUN.Top + 50
                    pnlJITEN.Visible = True
                End If
            ' The period panel is always shown here; the radio button only changes the extra
            ' filter. "All" hides it, while the other two reload cmbSHISETSU with code-and-name
            ' items.
            Case "ＯＴＣ月別売上"
                pnlKIKAN.Visible = True
                If radALL.Checked Then
                    pnlSHISETSU.Visible = False
                ElseIf radNENGETSU.Checked Then
                    lblSHISETSU.Text = "部門"
                    cmbSHISETSU.Items.Clear()
                    If M_BUMN_GETALL("OTC") = True Then
                        For i = 0 To M_BUMN_CNT - 1
                            cmbSHISETSU.Items.Add(M_BUMN_TB(i).D0010 & " " & M_BUMN_TB(i).D0030)
                        Next
                    End If
                    ' Clearing the selection means no department or classification is chosen until
                    ' the user picks one.
                    cmbSHISETSU.SelectedIndex = -1
                    pnlSHISETSU.Visible = True
                ElseIf radHIDUKE.Checked Then
                    lblSHISETSU.Text = "分類"
                    cmbSHISETSU.Items.Clear()
                    If M_BRUI_GETALL(0) = True Then
                        For i = 0 To M_BRUI_CNT - 1
                            cmbSHISETSU.Items.Add(M_BRUI_TB(i).D0010 & " " & M_BRUI_TB(i).D0020)
                        Next
                    End If
                    cmbSHISETSU.SelectedIndex = -1
                    pnlSHISETSU.Visible = True
                End If
            Case Else
                If radTOUJITSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = False

                ElseIf radHIDUKE.Checked Then
                    pnlDATE.Visible = True
                    pnlDATE.Top = pnlKUBUN.Top + 50
                    pnlKIKAN.Visible = False

                ElseIf radNENGETSU.Checked Then
                    pnlDATE.Visible = False
                    pnlKIKAN.Visible = True
                    pnlKIKAN.Top = pnlKUBUN.Top + 50

                End If

        End Select

    End Sub

    Private Sub txtDATE1_ValueChanged(sender As Object, e As EventArgs) Handles txtDATE1.ValueChanged
        ' The range end follows the start date, so a single-day range needs one edit; the end can
        ' still be changed afterwards.
        txtDATE2.Value = txtDATE1.Value
    End Sub

    Private Sub cmbSHISETSU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSHISETSU.SelectedIndexChanged
        Dim i As Integer

        If intSTART = 1 Then Exit Sub

        Select Case SYS_PRINT_MODE

            Case "売掛金一覧"
                ' The index is shifted by one, so combo item 0 gives SEL_SHISETSU = -1 and item n
                ' gives table row n-1.
                SEL_SHISETSU = cmbSHISETSU.SelectedIndex - 1
            Case "患者売上一覧"
                SEL_SHISETSU = 0
            Case "ＯＴＣ仕入先別集計表"
                SEL_SHISETSU = cmbSHISETSU.SelectedIndex - 1
            Case "企画実績集計表"
                SEL_SHISETSU = cmbSHISETSU.SelectedIndex - 1

                ' At -1 the user enters dates. Otherwise the dates come from the selected
                ' M_KIK1_TB row and are shown as labels instead of editable pickers.
                If SEL_SHISETSU = -1 Then

                    txtDATE1.Visible = True
                    txtDATE2.Visible = True
                Else

                    txtDATE1.Visible = False
                    txtDATE2.Visible = False
                    i = SEL_SHISETSU
                    ' D0030 and D0040 are read as digit strings: characters 1-4 are the year, 5-6
                    ' the month and 7-8 the day. Mid returns shorter or empty pieces for a shorter
                    ' value rather than failing.
                    lblDATE1.Text = Mid(M_KIK1_TB(i).D0030, 1, 4) & "年" & Mid(M_KIK1_TB(i).D0030, 5, 2) & "月" & Mid(M_KIK1_TB(i).D0030, 7, 2) & "日"
                    lblDATE2.Text = Mid(M_KIK1_TB(i).D0040, 1, 4) & "年" & Mid(M_KIK1_TB(i).D0040, 5, 2) & "月" & Mid(M_KIK1_TB(i).D0040, 7, 2) & "日"
                End If

            Case Else

        End Select

    End Sub

    Private Sub btnPREVIEW_Click(sender As Object, e As EventArgs) Handles btnPREVIEW.Click
        My.Application.DoEvents()                                   ''Renewal v6.7.0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim rec As Rectangle
            PRT_MODE = "PREVIEW"
            lblERRMSG.Text = ""
            Call TraceOut("プレビュークリック", 0)

            ' データ集計
            If PrintDataSyukei() = False Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            ' ページ数設定
            m_Page = 1
            ' Pages are rounded up from rows over rows per page. For example, 45 rows at 20 per
            ' page gives 2.25, so 3 pages. Zero rows gives 0, so To is less than From.
            m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)
            m_Page_From = m_Page
            m_Page_To = m_Pmax

            ''Renewal 2019/12/02
            If SET_PAPER_SIZE(M_SYSF_TB(71).PARA1, "A4", SYS_PRINT_PAPER_MUKI) = False Then
                MessageBox.Show("指定の用紙サイズが設定できませんでした。")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            rec = Screen.PrimaryScreen.WorkingArea
            PRT_PAGE_COUNT = 1

            With PrintPreviewDialog1
                .Document = PrintDocument1
                .Top = -1 '-1を指定すると、アプリケーションメニューの高さを考慮
                .ShowIcon = True
                .UseAntiAlias = True
                .StartPosition = FormStartPosition.CenterParent
                ' Sizes the preview to the screen's working area, so it fills the screen without
                ' covering the taskbar.
                .SetBounds(0, 0, rec.Width, rec.Height)
                .PrintPreviewControl.Zoom = dblBAIRITSU
                .ShowDialog(Me)
            End With
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Call ERROR_MESSAGE("frm58月間実績帳票", "btnPREVIEW_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click
        My.Application.DoEvents()                                   ''Renewal v6.7.0
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            PRT_MODE = "PRINT"
            lblERRMSG.Text = ""
            Call TraceOut("印刷クリック", 0)
            ' The page counter is reset before aggregation, because Print starts straight away and
            ' has no dialog step in which to reset it.
            PRT_PAGE_COUNT = 1

            ' データ集計
            If PrintDataSyukei() = False Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' ページ数設定
            m_Page = 1
            m_Pmax = Math.Ceiling(PRT_PRTDATA_CNT / PRT_PRTDATA_GYOSU)
            m_Page_From = m_Page
            m_Page_To = m_Pmax

            ''Renewal 2019/12/02
            If SET_PAPER_SIZE(M_SYSF_TB(71).PARA1, "A4", SYS_PRINT_PAPER_MUKI) = True Then
                PrintDocument1.Print()
            Else
                MessageBox.Show("指定の用紙サイズが設定できませんでした。")
            End If

            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Call ERROR_MESSAGE("frm58月間実績帳票", "btnPRINT_Click", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the printer lists a paper of the requested kind (or, where the driver
    ''' reports every size as Custom, as CUPS under Mono does, of the requested name). Any exception, such
    ''' as an unknown printer name, yields False. A size other than "A4" or "A5" leaves pkKind at 0,
    ''' which is PaperKind.Custom.
    ''' </summary>
    Private Function SET_PAPER_SIZE(ByVal strPrinterName As String, ByVal strPaperSizes As String, ByVal strPaperMuki As String) As Boolean
        Dim bolFLG As Boolean = False
        Dim pkKind As PaperKind         '用紙サイズを指定
        Dim pkSize As PaperSize         'PaperSizeオブジェクトの変数

        Try
            'プリンタ名を指定
            PrintDocument1.PrinterSettings.PrinterName = strPrinterName

            Select Case strPaperSizes
                Case "A4"
                    pkKind = PaperKind.A4
                Case "A5"
                    pkKind = PaperKind.A5
            End Select

            ' Only "縦" gives portrait; any other value, including an empty one, gives landscape.
            ' Orientation is applied even when no paper matches and the function returns False.
            If strPaperMuki = "縦" Then
                PrintDocument1.DefaultPageSettings.Landscape = False
            Else
                PrintDocument1.DefaultPageSettings.Landscape = True
            End If

            ' Each available paper kind is traced. The first paper matching either kind or name is
            ' used, so the driver's listing order decides which of several matches is taken.
            For Each pkSize In PrintDocument1.PrinterSettings.PaperSizes
                TraceOut(pkSize.Kind.ToString, 0)
                If pkSize.Kind = pkKind Or pkSize.PaperName = strPaperSizes Then
                    '用紙サイズを指定  
                    PrintDocument1.DefaultPageSettings.PaperSize = pkSize
                    bolFLG = True
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        Return bolFLG

    End Function

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' Closing the form also runs ME_FormClosing, which restores the saved form name.
        Call TraceOut("印刷終了", 0)
        Me.Close()
    End Sub

End Class
