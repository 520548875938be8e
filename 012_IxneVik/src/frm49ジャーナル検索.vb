' Searches the register's electronic journal for a date range and POS, shows the lines in a list,
' and prints them on the receipt printer or as an A4 report. Load sizes the list for the
' configured print width, sets the date pickers and runs KENSAKU_JIKKOU once. That search checks
' the receipt-number range and reads journal data again only when the user, dates or POS differ
' from the cached O_ values, then calls D_JRNL_GETALL and JRNL_HYOJI to fill the list. Criteria
' are kept in the shared K_ variables and results in D_JRNL and D_JRNL_COUNT, which the display,
' mouse-selection and print handlers all read. KOMOKU_ENABLED locks the inputs while a search runs
' and unlocks them afterwards.
Imports System.Drawing.Printing

Friend Class frm49ジャーナル検索
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True when the print button is clicked while its caption reads 中止, instead of starting
    ''' another print.
    ''' </summary>
    Dim pCancelFlag As Boolean
    Dim pSKIP As Integer

    Private Sub frm49ジャーナル検索_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try
            ' The caller's form name is saved here and put back in ME_FormClosing, so
            ' SYS_FORM_NAME names this form only while it is open.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name
            If M_SYSF_TB(15).PARA1 = "1" Then
                TopMost = True
            End If
            Call TraceOut("電子ジャーナル検索　開始", 0)

            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            If M_SYSF_TB(9).PARA1 = "TEST" Then
                Me.txtPOSNO.Visible = True
                Me.txtPOSNO.Text = SYS_POS_NO
            End If
            ' The POS selector starts hidden. A parent register shows it only when SVR_FUKUSU_POS
            ' is above 1, any other register shows it only in server mode, and POS number 99 later
            ' forces it on.
            pnlPOSSEL.Visible = False
            If SVR_OYAKO_MODE Then
                If SYS_POS_OYA = 1 Then
                    If SVR_FUKUSU_POS > 1 Then
                        pnlPOSSEL.Visible = True
                    End If
                Else
                    If SYS_SERVER_MODE Then
                        pnlPOSSEL.Visible = True
                    End If

                End If
            End If
            If SYS_KAIHATSU_MODE = True Then
                Me.pnlUSERID.Visible = True
            Else
                Me.pnlUSERID.Visible = False
            End If
            ' The default user ID is 10000 plus the store number, e.g. SYS_MOTO_TENPO 25 gives
            ' "10025". KENSAKU_JIKKOU reads this box only in development mode.
            Me.txtUSERID.Text = 10000 + SYS_MOTO_TENPO
            Call TraceOut(Me.txtUSERID.Text, 0)
            radPOS1.Checked = True
            ' Column 0 is always given width 0 so it stays hidden. Column 2 holds the journal text
            ' and is widest for an 80-column printer, and the panel, help icon and form width are
            ' moved to match each list width.
            If SYS_PRINT_WIDTH = 80 Then
                lvwJNLDSP.Width = 486
                lvwJNLDSP.Columns(0).Width = 0
                lvwJNLDSP.Columns(1).Width = 50
                lvwJNLDSP.Columns(2).Width = 380
                lvwJNLDSP.Columns(3).Width = 40
                Me.Panel1.Left = 508
                Me.picHELP.Left = 930
                Me.Width = 980

            ElseIf SYS_PRINT_WIDTH = 58 Then
                lvwJNLDSP.Width = 396
                lvwJNLDSP.Columns(0).Width = 0
                lvwJNLDSP.Columns(1).Width = 50
                lvwJNLDSP.Columns(2).Width = 300
                lvwJNLDSP.Columns(3).Width = 20
                Me.Panel1.Left = 418
                Me.picHELP.Left = 840
                Me.Width = 890
            Else
                lvwJNLDSP.Width = 396
                lvwJNLDSP.Columns(0).Width = 0
                lvwJNLDSP.Columns(1).Width = 50
                lvwJNLDSP.Columns(2).Width = 280
                lvwJNLDSP.Columns(3).Width = 40
                Me.Panel1.Left = 418
                Me.picHELP.Left = 840
                Me.Width = 890
            End If

            If M_SYSF_TB(61).PARA1 = "0" Then
                btnPrint.Enabled = False
            End If

            lblKensuu.Text = "0"
            txtRES1.Text = ""
            txtRES2.Text = ""
            ' Emptying the cached dates makes them differ from any non-empty K_EDATE1/K_EDATE2, so
            ' the first search after opening reads the journal again.
            O_EDATE1 = ""
            O_EDATE2 = ""

            cmbJYOKEN.Items.Clear()
            cmbJYOKEN.Items.Add("全て")
            cmbJYOKEN.Items.Add("釣銭・在高")
            cmbJYOKEN.Items.Add("売上")
            cmbJYOKEN.Items.Add("返品")
            cmbJYOKEN.Items.Add("中止")
            cmbJYOKEN.Items.Add("レシート取消")
            cmbJYOKEN.Items.Add("領収書")
            cmbJYOKEN.Items.Add("入金・出金")
            cmbJYOKEN.Items.Add("点検・精算")
            cmbJYOKEN.Items.Add("その他")

            cmbJYOKEN.SelectedIndex = 0
            lvwJNLDSP.Items.Clear()
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            GenerateKeyFromPassword() '---暗号のキー作成

            ' An empty ContextMenu replaces the standard edit menu, so right-clicking the
            ' receipt-number boxes shows no items.
            Me.txtRES1.ContextMenu = New ContextMenu
            Me.txtRES2.ContextMenu = New ContextMenu

            Me.ActiveControl = dtpEIGYOU1

            Me.btnFOCUS.Top = 1000

            pSKIP = 1

            Dim wSDATE As String
            ' The default business date comes from SYS_YDATE while SYS_EDATE_JYOTAI is "900" and
            ' from SYS_EDATE otherwise. An 8-digit yyyyMMdd string is split into yyyy/MM/dd for
            ' the pickers.
            If SYS_EDATE_JYOTAI = "900" Then     'データ入れ替え中
                wSDATE = Mid(SYS_YDATE, 1, 4) & "/" & Mid(SYS_YDATE, 5, 2) & "/" & Mid(SYS_YDATE, 7, 2)
            Else
                wSDATE = Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2)
            End If
            If SYS_EDATE2 = "" Then
                SYS_EDATE2 = wSDATE
            End If
            ' The end picker's MaxDate is set before its Value, so the default date is accepted.
            ' Setting dtpEIGYOU1 afterwards fires dtpSDATE1_ValueChanged, which fills
            ' K_EDATE1/K_EDATE2 and ties the end picker to the start date.
            dtpEIGYOU2.MaxDate = SYS_EDATE2

            Me.dtpEIGYOU2.Value = wSDATE

            dtpEIGYOU1.MaxDate = wSDATE

            Me.dtpEIGYOU1.Value = wSDATE

            If SYS_POS_NO = 99 Then
                Me.pnlPOSSEL.Visible = True
                Me.radPOS1.Checked = True
            End If

            ' Runs the first search right away, so the list shows the default day's journal when
            ' the form opens.
            Call KENSAKU_JIKKOU()

            '---印刷はＡ４サイズにする
            If M_SYSF_TB(147).PARA2 = "1" Then
                Me.picPRINT1_ON.Visible = False
                Me.picPRINT2_ON.Visible = True
            Else
                Me.picPRINT1_ON.Visible = True
                Me.picPRINT2_ON.Visible = False
            End If

            If SYS_BAI_RITSU <> 1 Then
                Me.btnPrint.Image = Magnify(Me.btnPrint.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnEnd.Image = Magnify(Me.btnEnd.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm00MAIN_Load", ex.Message)
        End Try
    End Sub
    Private Sub ME_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frm49ジャーナル検索_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, F4 prints only while printing is enabled, and F12 or the
        ' numeric-keypad + key runs a search.
        Select Case e.KeyData

            Case Keys.Escape
                Call btnEnd_Click(sender, e)
            Case Keys.F4
                If btnPrint.Enabled Then
                    Call cmdPrint_Click(sender, e)
                End If
            Case Keys.F12, Keys.Add
                Call btnKENSAKU_Click(sender, e)
        End Select
    End Sub

    Private Sub txtRES1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRES1.Click
        txtRES1.SelectAll()
    End Sub
    Private Sub txtRES2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRES2.Click
        txtRES2.SelectAll()
    End Sub

    Private Sub txtMOJI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMOJI.Click
        txtMOJI.SelectAll()
    End Sub
    Private Sub frm49ジャーナル検索_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus along a fixed chain: start date, end date, load button, and receipt
        ' start, receipt end, condition, text, search button. Date and receipt-number fields
        ' accept only digits and backspace.
        If dtpEIGYOU1.Focused Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                dtpEIGYOU2.Focus()
            ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack Then
                '0～9と、バックスペースとリターン以外の時は、イベントをキャンセル
                e.Handled = True
            End If
        ElseIf dtpEIGYOU2.Focused Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                btnDATALOAD.Focus()
            ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack Then
                '0～9と、バックスペースとリターン以外の時は、イベントをキャンセル
                e.Handled = True
            End If
        ElseIf txtRES1.Focused Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                txtRES2.Focus()
            ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack Then
                '0～9と、バックスペースとリターン以外の時は、イベントをキャンセル
                e.Handled = True
            End If
        ElseIf txtRES2.Focused Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                cmbJYOKEN.Focus()
            ElseIf (e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> vbBack Then
                '0～9と、バックスペースとリターン以外の時は、イベントをキャンセル
                e.Handled = True
            End If
        ElseIf cmbJYOKEN.Focused Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                txtMOJI.Focus()
            End If
        ElseIf txtMOJI.Focused Then
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                btnKENSAKU.Focus()
            End If
        End If
    End Sub

    Private Sub dtpSDATE1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEIGYOU1.ValueChanged
        ' Choosing a start date sets the end date to the same day and makes it the minimum, so the
        ' range can never end before it starts. Example: picking a new start date sets K_EDATE1
        ' and K_EDATE2 to the same yyyyMMdd value.
        K_EDATE1 = dtpEIGYOU1.Value.ToString("yyyyMMdd")
        K_EDATE2 = K_EDATE1
        dtpEIGYOU2.MinDate = dtpEIGYOU1.Value
        dtpEIGYOU2.Value = dtpEIGYOU1.Value
    End Sub

    Private Sub dtpSDATE2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEIGYOU2.ValueChanged
        K_EDATE2 = dtpEIGYOU2.Value.ToString("yyyyMMdd")
    End Sub

    Private Sub btnDATALOAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDATALOAD.Click
        Call KENSAKU_JIKKOU()
    End Sub

    Private Sub btnKENSAKU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKENSAKU.Click
        Call KENSAKU_JIKKOU()
    End Sub
    '---検索条件を選択のみの時　使用
    Private Sub KENSAKU_JIKKOU()

        Try
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            If txtRES1.Text = "" Then
                K_RESNO1 = ""
            Else
                ' A value that is numeric but outside the Short range makes CShort throw. The
                ' Catch below reports it and unlocks the inputs.
                If Not IsNumeric(txtRES1.Text) Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシートNo（開始）が不正です。", True)
                    txtRES1.Focus()
                    Exit Sub
                End If
                If CInt(txtRES1.Text) = 0 Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシートNo 0 は検索できません。", True)
                    txtRES1.Focus()
                    Exit Sub
                End If
                ' Numbers are padded to four digits, so the string comparison below orders them by
                ' number: "12" becomes "0012", which sorts before "0100".
                K_RESNO1 = Format(CShort(Me.txtRES1.Text), "0000")
                Me.txtRES1.Text = K_RESNO1
            End If
            If txtRES2.Text = "" Then
                ' A single start number searches one receipt. Start "12" with an empty end gives
                ' K_RESNO1 = K_RESNO2 = "0012".
                If txtRES1.Text <> "" Then
                    K_RESNO2 = K_RESNO1
                    txtRES2.Text = K_RESNO1
                Else
                    K_RESNO2 = ""
                End If
            Else
                If Not IsNumeric(txtRES2.Text) Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシートNo（終了）が不正です。", True)
                    txtRES2.Focus()
                    Exit Sub
                End If
                If CInt(txtRES2.Text) = 0 Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシートNo 0 は検索できません。", True)
                    txtRES2.Focus()
                    Exit Sub
                End If
                K_RESNO2 = Format(CShort(Me.txtRES2.Text), "0000")
                Me.txtRES2.Text = K_RESNO2
                ' When only the end box is filled, K_RESNO1 is "" here. "" never sorts after a
                ' padded number, so the check passes and the start is then copied from the end.
                If K_RESNO1 > K_RESNO2 Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レシートNo(開始)がレシートNo(終了)より大きいため検索できません。", True)
                    txtRES2.Focus()
                    Exit Sub
                End If
                If Me.txtRES1.Text = "" Then
                    K_RESNO1 = K_RESNO2
                    Me.txtRES1.Text = K_RESNO2
                End If
            End If

            ' K_JOUKEN holds the index of the condition list entry, so the order of items added in
            ' Load matters to the search.
            K_JOUKEN = cmbJYOKEN.SelectedIndex
            K_MOJI = txtMOJI.Text

            Me.Cursor = Cursors.WaitCursor

            Call KOMOKU_ENABLED(False)
            ' Refresh repaints the disabled inputs and wait cursor before the possibly long
            ' journal read starts.
            Me.Refresh()

            lvwJNLDSP.Items.Clear()
            lblKensuu.Text = ""

            ''---POSNO
            If M_SYSF_TB(9).PARA1 = "TEST" Then
                ' In TEST mode the POS number is typed into txtPOSNO. A non-numeric entry makes
                ' CInt throw into the Catch.
                K_POSNO = CInt(txtPOSNO.Text)
            Else
                K_POSNO = SYS_POS_NO
            End If

            ' When the selector is visible, the chosen radio button replaces the POS number from
            ' above. If no radio button is checked, the earlier value stays.
            If pnlPOSSEL.Visible = True Then
                If radPOS1.Checked = True Then
                    K_POSNO = 1
                ElseIf radPOS2.Checked = True Then
                    K_POSNO = 2
                ElseIf radPOS3.Checked = True Then
                    K_POSNO = 3
                End If
            End If
            '---USERID
            K_USERID = Mid(SYS_USERID, 1, 5)
            Call TraceOut("USERID:" & K_USERID, 0)
            If SYS_KAIHATSU_MODE Then
                K_USERID = Me.txtUSERID.Text
            End If

            ' D_JRNL_SELECT_REPORT runs only when user, start date, end date or POS changed since
            ' the last successful read. A search that changes only the receipt range, condition or
            ' text skips the read and goes straight to D_JRNL_GETALL.
            If O_USERID <> K_USERID Or O_EDATE1 <> K_EDATE1 Or O_EDATE2 <> K_EDATE2 Or O_POSNO <> K_POSNO Then
                Call TraceOut("◆◆◆ジャーナル検索◆◆◆" & K_EDATE1 & "," & K_EDATE2 & "," & K_POSNO & "," & K_USERID, 0)

                SYS_JRNL_KENSU = 0
                ' For POS 1, a read with POS number 0 runs first. Whether it left SYS_JRNL_KENSU
                ' non-zero decides if the POS read below passes 0 or 1 as its last argument. Only
                ' that second read's result is checked for failure.
                If K_POSNO = 1 Then
                    Call D_JRNL_SELECT_REPORT(K_EDATE1, K_EDATE2, 0, K_USERID, 0)
                End If
                If SYS_JRNL_KENSU = 0 Then
                    If Not D_JRNL_SELECT_REPORT(K_EDATE1, K_EDATE2, K_POSNO, K_USERID, 0) Then
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ジャーナルの読込みに失敗しました。", True)
                        Call KOMOKU_ENABLED(True)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    If Not D_JRNL_SELECT_REPORT(K_EDATE1, K_EDATE2, K_POSNO, K_USERID, 1) Then
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "ジャーナルの読込みに失敗しました。", True)
                        Call KOMOKU_ENABLED(True)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

                ' The O_ cache is updated only after a successful read, so a failed read makes the
                ' next search try again.
                O_USERID = K_USERID
                O_EDATE1 = K_EDATE1
                O_EDATE2 = K_EDATE2
                O_POSNO = K_POSNO
            End If

            Call D_JRNL_GETALL()

            If D_JRNL_COUNT > 0 Then
                lblKensuu.Text = D_JRNL_COUNT
                Call JRNL_HYOJI()
            Else
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "該当するジャーナルがありません。", True)
            End If

            Call KOMOKU_ENABLED(True)

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnKENSAKU_Click", ex.Message)
            Call KOMOKU_ENABLED(True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the receipt range, condition and text. Dates, POS and the O_ cache stay, so the
    ''' already-read journal is filtered again with D_JRNL_GETALL and nothing is re-read.
    ''' </summary>
    Private Sub btnCLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCLEAR.Click
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        txtRES1.Text = ""
        txtRES2.Text = ""
        cmbJYOKEN.SelectedIndex = 0
        txtMOJI.Text = ""
        lvwJNLDSP.Items.Clear()
        lblKensuu.Text = "0"

        K_RESNO1 = ""
        K_RESNO2 = ""
        K_JOUKEN = "0"
        K_MOJI = ""


        Call D_JRNL_GETALL()

        If D_JRNL_COUNT > 0 Then
            lblKensuu.Text = D_JRNL_COUNT
            Call JRNL_HYOJI()
        Else
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "該当するジャーナルがありません。", True)
        End If

        Call KOMOKU_ENABLED(True)


    End Sub
    ''' <summary>
    ''' Rebuilds the list from D_JRNL. Rows whose CTRL is "P" are skipped, so each item's Tag keeps
    ''' its D_JRNL index for lstJNLDSP_MouseUp, because list positions and array positions can
    ''' differ.
    ''' </summary>
    Private Sub JRNL_HYOJI()
        Dim I As Integer
        Dim fs As System.Drawing.FontStyle

        'Fontオブジェクトの作成
        fs = lvwJNLDSP.Font.Style

        ' One font copied from the list is shared by every sub-item. UseItemStyleForSubItems is
        ' turned off so each cell can have its own colors.
        Dim f As New System.Drawing.Font( _
                          lvwJNLDSP.Font.Name, lvwJNLDSP.Font.Size, fs)

        '----- 表示する
        lvwJNLDSP.Items.Clear()
        lvwJNLDSP.FullRowSelect = True

        For I = 0 To D_JRNL_COUNT - 1
            If D_JRNL(I).CTRL <> "P" Then

                '----- リストビュー１行目の表示
                Dim lvi As ListViewItem = New ListViewItem("")
                lvi.Tag = I

                'サブアイテムごとに書式を設定する
                lvi.UseItemStyleForSubItems = False
                ' Receipt number "0000" is shown blank, so lines without a real receipt show no
                ' number.
                If D_JRNL(I).RSNO = "0000" Then
                    lvi.SubItems.Add("", Me.ForeColor, Me.BackColor, f)
                Else
                    lvi.SubItems.Add(D_JRNL(I).RSNO, Me.ForeColor, Me.BackColor, f)
                End If
                If I <> 0 Then
                    ' Only the first line of each receipt shows its number, white on black. Lines
                    ' repeating the previous array entry's number, or having an empty or "0000"
                    ' number, are painted gainsboro on gainsboro, which hides the text. The
                    ' previous entry is compared even if it was a skipped "P" row.
                    If D_JRNL(I).RSNO = D_JRNL(I - 1).RSNO Or D_JRNL(I).RSNO = "" Or D_JRNL(I).RSNO = "0000" Then
                        lvi.SubItems(1).BackColor = Color.Gainsboro
                        lvi.SubItems(1).ForeColor = Color.Gainsboro
                    Else
                        lvi.SubItems(1).BackColor = Color.Black
                        lvi.SubItems(1).ForeColor = Color.White
                    End If

                Else
                    lvi.SubItems(1).BackColor = Color.Black
                    lvi.SubItems(1).ForeColor = Color.White

                End If

                lvi.SubItems.Add(RTrim(D_JRNL(I).DATA), Me.ForeColor, Me.BackColor, f)
                lvi.SubItems(2).BackColor = Color.White
                lvi.SubItems(2).ForeColor = Color.Black

                ' Column 3 is an empty gray filler cell next to the journal text.
                lvi.SubItems.Add("", Me.ForeColor, Me.BackColor, f)
                lvi.SubItems(3).BackColor = Color.Gainsboro
                lvi.SubItems(3).ForeColor = Color.Gainsboro

                lvwJNLDSP.Items.Add(lvi)
            End If
        Next
    End Sub

    Private Sub lstJNLDSP_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwJNLDSP.MouseUp
        ' Focus goes to btnFOCUS, which Load moves to Top 1000, so the list does not keep the
        ' focus.
        btnFOCUS.Focus()

        If lvwJNLDSP.SelectedItems.Count = 0 Then Exit Sub
        Dim idx As Short = CShort(lvwJNLDSP.SelectedItems(0).Tag)
        ' Clicking a line with a real receipt number fills the range without running a search. A
        ' left click sets the start and widens the end, and a right click sets the end and widens
        ' the start. Example: with the end at "0010", left-clicking "0015" makes both "0015",
        ' while left-clicking "0005" gives start "0005" and end "0010".
        If D_JRNL(idx).RSNO <> "" And D_JRNL(idx).RSNO <> "0000" Then
            If e.Button = MouseButtons.Left Then
                txtRES1.Text = D_JRNL(idx).RSNO
                If txtRES2.Text = "" Then
                    txtRES2.Text = D_JRNL(idx).RSNO
                Else
                    If CInt(D_JRNL(idx).RSNO) > CInt(txtRES2.Text) Then

                        txtRES2.Text = D_JRNL(idx).RSNO
                    End If
                End If
                ' The condition is reset to 全て and the text cleared, so only the picked receipt
                ' range filters the next search.
                cmbJYOKEN.SelectedIndex = 0
                txtMOJI.Text = ""
            ElseIf e.Button = MouseButtons.Right Then
                txtRES2.Text = D_JRNL(idx).RSNO
                If txtRES1.Text = "" Then
                    txtRES1.Text = D_JRNL(idx).RSNO
                Else
                    If CInt(D_JRNL(idx).RSNO) < CInt(txtRES1.Text) Then
                        txtRES1.Text = D_JRNL(idx).RSNO
                    End If
                End If
                cmbJYOKEN.SelectedIndex = 0
                txtMOJI.Text = ""
            End If
        End If
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try

            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            ' Printing is refused while the count label shows zero or is empty, which covers a
            ' failed or cleared search.
            If lblKensuu.Text = "0" Or lblKensuu.Text = "" Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "検索結果が０件なので印刷できません", True)
                Exit Sub
            End If

            If btnPrint.Text = "中止" Then
                pCancelFlag = True
                Exit Sub
            End If

            ' In receipt mode every D_JRNL line is copied to PRT_DATA, including "P" rows that the
            ' list hides. ReDim with D_JRNL_COUNT as the upper bound leaves one spare slot past
            ' the last line.
            If Me.picPRINT1_ON.Visible = True Then
                Call KOMOKU_ENABLED(False)

                Dim PSYORI As Boolean

                Dim I As Integer
                PRT_DATA_COUNT = D_JRNL_COUNT

                ReDim PRT_DATA(PRT_DATA_COUNT)

                For I = 0 To D_JRNL_COUNT - 1
                    PRT_DATA(I).CNTROL = ""
                    PRT_DATA(I).PRTTXT = D_JRNL(I).DATA
                Next

                PSYORI = PRINTER_PRINT("1", "9", 0)
                If PSYORI = False Then
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "印刷に失敗しました。", True)

                End If


                Call KOMOKU_ENABLED(True)
            Else
                ' The A4 report header shows only the start date, in yyyy/MM/dd form, and the
                ' store name from SYS_PRINT_TENMEI.
                SYS_PRINT_TITLE = "レジジャーナル"          'タイトル
                SYS_PRINT_JOKEN = SYS_PRINT_TENMEI & "印刷日付：" & Mid(K_EDATE1, 1, 4) & "/" & Mid(K_EDATE1, 5, 2) & "/" & Mid(K_EDATE1, 7, 2)
                SYS_PRINT_PAPER_SIZE = "A4"
                SYS_PRINT_PAPER_MUKI = "縦"
                SYS_PRINT_TITLE_ICHI = 0                      '１：センター、２：右詰め
                SYS_PRINT_HEADER = 1                           '１：印刷項目あり
                SYS_PRINT_GYOHABA = -3              '行間隔
                SYS_PRINT_GYOMAX = 110                        '１頁の行数
                ' Each A4 page holds four side-by-side columns of 110 lines, and every column uses
                ' the same heading and width.
                SYS_PRINT_KOUSU = 4


                ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)

                SYS_PRINT_KOUTB(0).KNAME = "ジャーナル"
                SYS_PRINT_KOUTB(0).KSIZE = 170
                SYS_PRINT_KOUTB(0).KTYPE = 0
                SYS_PRINT_KOUTB(1).KNAME = "ジャーナル"
                SYS_PRINT_KOUTB(1).KSIZE = 170
                SYS_PRINT_KOUTB(1).KTYPE = 0
                SYS_PRINT_KOUTB(2).KNAME = "ジャーナル"
                SYS_PRINT_KOUTB(2).KSIZE = 170
                SYS_PRINT_KOUTB(2).KTYPE = 0
                SYS_PRINT_KOUTB(3).KNAME = "ジャーナル"
                SYS_PRINT_KOUTB(3).KSIZE = 170
                SYS_PRINT_KOUTB(3).KTYPE = 0
                ' Pages = ceiling(ceiling(lines / 110) / 4). Example: 500 lines fill 5 columns of
                ' 110, which need 2 pages, so 220 table rows are allocated.
                Dim W_PAGEMAX As Integer = CInt(Math.Ceiling(CInt(Math.Ceiling(D_JRNL_COUNT / SYS_PRINT_GYOMAX)) / SYS_PRINT_KOUSU))
                ReDim SYS_PRINT_SEIGYO(SYS_PRINT_GYOMAX * W_PAGEMAX)
                ReDim SYS_PRINT_GYOTB(SYS_PRINT_GYOMAX * W_PAGEMAX, SYS_PRINT_KOUSU)
                Dim W_PAGECNT As Integer
                Dim W_CNT As Integer = 0
                For W_PAGECNT = 0 To W_PAGEMAX - 1
                    Dim J As Integer
                    For J = 0 To SYS_PRINT_KOUSU - 1
                        Dim K1 As Integer
                        For K1 = 0 To SYS_PRINT_GYOMAX - 1
                            Dim GNO As Integer = SYS_PRINT_GYOMAX * W_PAGECNT + K1
                            SYS_PRINT_SEIGYO(GNO) = ""
                            SYS_PRINT_GYOTB(GNO, J) = D_JRNL(W_CNT).DATA
                            W_CNT += 1
                            If W_CNT = D_JRNL_COUNT Then
                                Exit For
                            End If
                        Next
                        If W_CNT = D_JRNL_COUNT Then
                            Exit For
                        End If
                    Next
                Next
                ' The printed row count is the whole allocated height, so rows after the last line
                ' stay blank.
                SYS_PRINT_GYOSU = SYS_PRINT_GYOMAX * W_PAGEMAX           '印刷行数

                ' The report form is named through SYS_BLACKBACK_FORM before the modal
                ' frm01BACKFORM opens, so all SYS_PRINT_ settings and tables must be set before
                ' ShowDialog.
                SYS_BLACKBACK_FORM = "frm59帳票印刷"
                Dim cFRM As New frm01BACKFORM
                cFRM.ShowDialog()
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "cmdPrint_Click", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Turns the search inputs and buttons on or off together. dtpEIGYOU2 and btnDATALOAD are not
    ''' changed, and the print button follows its own rule below.
    ''' </summary>
    Private Sub KOMOKU_ENABLED(ByVal KUBUN As Boolean)

        dtpEIGYOU1.Enabled = KUBUN
        txtRES1.Enabled = KUBUN
        txtRES2.Enabled = KUBUN
        cmbJYOKEN.Enabled = KUBUN
        txtMOJI.Enabled = KUBUN
        btnCLEAR.Enabled = KUBUN
        btnKENSAKU.Enabled = KUBUN
        ' The print button can be enabled only when the journal holds lines and printing is allowed.
        If D_JRNL_COUNT > 0 And M_SYSF_TB(61).PARA1 <> "0" Then
            btnPrint.Enabled = KUBUN
        Else
            btnPrint.Enabled = False
        End If
        btnEnd.Enabled = KUBUN
    End Sub
    Private Sub btnEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub lstJNLDSP_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles lvwJNLDSP.ColumnWidthChanging
        ' Every column resize is cancelled, so the widths set in Load stay, and hidden column 0
        ' cannot be dragged open.
        e.NewWidth = lvwJNLDSP.Columns(e.ColumnIndex).Width
        e.Cancel = True
    End Sub

    Private Sub picPRINT1_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT1_OFF.Click
        picPRINT1_ON.Visible = True
        picPRINT2_ON.Visible = False
        '---印刷はレシートにする

        M_SYSF_TB(147).PARA2 = "0"
        W_SYSF_TB(0) = M_SYSF_TB(147)
        W_SYSF_CNT = 1
        Call M_SYSF_UPD(0)
    End Sub

    Private Sub picPRINT2_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT2_OFF.Click
        picPRINT1_ON.Visible = False
        picPRINT2_ON.Visible = True
        '---印刷はＡ4サイズ
        M_SYSF_TB(147).PARA2 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(147)
        W_SYSF_CNT = 1
        Call M_SYSF_UPD(0)
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H02_13.pdf")
    End Sub

    Private Sub radPOS1_CheckedChanged(sender As Object, e As EventArgs) Handles radPOS1.CheckedChanged

    End Sub

    Private Sub radPOS2_CheckedChanged(sender As Object, e As EventArgs) Handles radPOS2.CheckedChanged

    End Sub

    Private Sub radPOS3_CheckedChanged(sender As Object, e As EventArgs) Handles radPOS3.CheckedChanged

    End Sub
End Class
