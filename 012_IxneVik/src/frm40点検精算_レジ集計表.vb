' Shows, re-aggregates and prints the inspection/settlement report whose number is in
' SYS_TENKEN_REPORT_NO, working mostly through module-level globals that it shares with the
' aggregation and print modules. Load lays out the form, sets the aggregation period to SYS_EDATE
' and shows only the option panels that report number uses, then enables timSTART so the first
' aggregation runs once the form is up. Every aggregation path (the timer, the today and
' previous-settlement buttons, the period search and the tax-mode toggles) first writes
' TENKEN_KIKAN_FROM/TO and then calls REPORT_DATA_SAKUSEI, which runs the report's aggregation and
' layout routines and copies PRT_DATA lines into lstPRTDSP. Printing builds print data from the
' current period and sends it to PRINTER_PRINT, or for report 20 with the second print choice to
' an A4 two-column form. The caller's SYS_FORM_NAME is saved at load and restored on closing.
Imports IxneVik.mod00MAIN
Imports IxneVik.mod20COMMON
Imports IxneVik.mod30OTCレシート印刷
Imports IxneVik.mod21点検精算_レポート集計
Imports IxneVik.mod32点検精算_レポート印刷
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod81PRTDATA

Public Class frm40点検精算_レジ集計表

    ''' <summary>
    ''' Every step runs inside one Try, so an exception part-way through skips all later settings,
    ''' including enabling timSTART, and only reports the error.
    ''' </summary>
    Private Sub frm52TENKEN_REPORT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' イメージサイズの設定
            Select Case SYS_PRINT_WIDTH
                ' The list width follows SYS_PRINT_WIDTH; any value other than 48, 58 or 80 leaves
                ' the designer width unchanged.
                Case 48
                    lstPRTDSP.Width = 300
                Case 58
                    lstPRTDSP.Width = 320
                Case 80
                    lstPRTDSP.Width = 400
            End Select

            '倍率サイズの設定
            If SYS_BAI_RITSU <> 1.0# Then
                ' Button images are scaled, and the form resized against frm00MAIN, only when the
                ' magnification differs from 1.0.
                btnToujitsu.Image = Magnify(btnToujitsu.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnZenSeisanbi.Image = Magnify(btnZenSeisanbi.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnSYUKEI.Image = Magnify(btnSYUKEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnPrint.Image = Magnify(btnPrint.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnEnd.Image = Magnify(btnEnd.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
            End If

            lblRECOVER.Text = M_ONPOSUSR.RECOVER1            '現金在高リカバリ

            SYS_REGCHK_MODE = False

            ' The previous form name is kept in SYS_FORM_NAME_SAV2 so that ME_FormClosing can put
            ' it back.
            SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
            SYS_FORM_NAME = Me.Name

            TraceOut("■■レポート印刷処理<開始>■■", 0)

            ' SYS_PRINT_SEISAN stays "1" while this form is open and is set back to "0" only in
            ' btnEnd_Click, not in FormClosing.
            SYS_PRINT_SEISAN = "1"

            '印字エリアのクリア処理
            REPORT_CLEAR()

            'タイトルバー文字の表示
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' Dates are held as yyyyMMdd strings; an empty SYS_YDATE means no previous settlement
            ' date, which btnZenSeisanbi_Click checks again.
            lblHONJITSU.Text = HIDUKE_HENSYU(SYS_EDATE)
            If SYS_YDATE = "" Then
                lblZENJISTU.Text = ""
            Else
                lblZENJISTU.Text = HIDUKE_HENSYU(SYS_YDATE)
            End If

            ' Both ends of the period start at SYS_EDATE, and SYS_TENKEN_KUBUN 1 selects the
            ' single-day title branch in REPORT_DATA_SAKUSEI.
            SYS_TENKEN_PRINT = 0
            SYS_TENKEN_KUBUN = 1
            TENKEN_KIKAN_FROM = SYS_EDATE                ' 点検精算集計条件年月日(開始)
            TENKEN_KIKAN_TO = SYS_EDATE                ' 点検精算集計条件年月日(終了)

            ' SYS_EDATE is cut by position, characters 1-4, 5-6 and 7-8, into a yyyy/MM/dd string
            ' for CDate, so no start date after it can be picked.
            dtpSDATE.MaxDate = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2))

            ' The end picker starts pinned to that same day; dtpSDATE_ValueChanged later moves its
            ' lower bound to whatever start is chosen.
            dtpEDATE.MinDate = dtpSDATE.MaxDate
            dtpEDATE.MaxDate = dtpSDATE.MaxDate

            ' The list holds one blank line until the first aggregation from timSTART replaces its
            ' contents.
            lstPRTDSP.Items.Clear()
            lstPRTDSP.Items.Add("")

            ' When PARA1 of system entry 15 is "1", the form is kept above other windows.
            If M_SYSF_TB(15).PARA1 = "1" Then
                Me.TopMost = True
            End If

            ' All optional panels are hidden first, and the report number then turns on only the
            ' ones it uses.
            pnlZEIKBN.Visible = False
            picKOMI_ON.Visible = False
            pnlPRTKBN.Visible = False
            Select Case SYS_TENKEN_REPORT_NO
                Case 10  ' レジ会計レポート
                    pnlPRTKBN.Visible = True
                    ' On POS number 99 a register-number field is shown and TENKEN_RCV_POSNO
                    ' starts at 1; REPORT_DATA_SAKUSEI then aggregates that register instead of
                    ' SYS_POS_NO, and the period search reads it back from txtREGNO.
                    If SYS_POS_NO = 99 Then
                        txtREGNO.Text = 1
                        TENKEN_RCV_POSNO = 1
                        pnlREGNO.Visible = True

                        ' The recovery button appears only when the POS number is 99 and PARA1 of
                        ' system entry 9 is "TEST".
                        If M_SYSF_TB(9).PARA1 = "TEST" Then

                            btnRECOV.Visible = True

                        End If

                    End If
                Case 20  ' 店舗会計レポート
                    pnlPRTKBN.Visible = True
                Case 21  ' 部門別売上分析 
                    pnlZEIKBN.Visible = True
                    ' The tax-inclusion setting is read from PARA2 of a per-report system entry
                    ' (142 here); the aggregation receives lblMODE.Text, 含む or 含まない, not the
                    ' picture's visibility.
                    If M_SYSF_TB(142).PARA2 = "1" Then
                        picKOMI_ON.Visible = True
                        lblMODE.Text = "含む"
                    Else
                        picKOMI_ON.Visible = False
                        lblMODE.Text = "含まない"
                    End If
                Case 22  ' PLU別売上分析 
                    ' Item 0 is 全て and item i+1 is M_BUMN_TB(i), so SelectedIndex - 1 maps a
                    ' choice back to the table row; if M_BUMN_GETALL returns False only 全て
                    ' remains.
                    cmbBUMON.Items.Clear()
                    cmbBUMON.Items.Add("全て")
                    If M_BUMN_GETALL("OTC") Then
                        For i As Integer = 0 To M_BUMN_CNT - 1
                            cmbBUMON.Items.Add(M_BUMN_TB(i).D0010 & " " & M_BUMN_TB(i).D0030)
                        Next
                    End If
                    cmbBUMON.SelectedIndex = 0
                    pnlBUMON.Visible = True
                    pnlZEIKBN.Visible = True
                    If M_SYSF_TB(143).PARA2 = "1" Then
                        picKOMI_ON.Visible = True
                        lblMODE.Text = "含む"
                    Else
                        picKOMI_ON.Visible = False
                        lblMODE.Text = "含まない"
                    End If
                Case 31  ' 担当者別売上分析 
                    pnlZEIKBN.Visible = True
                    If M_SYSF_TB(162).PARA2 = "1" Then
                        picKOMI_ON.Visible = True
                        lblMODE.Text = "含む"
                    Else
                        picKOMI_ON.Visible = False
                        lblMODE.Text = "含まない"
                    End If
                Case 32  ' 分類別売上分析 
                    ' Here the same combo is refilled with M_BRUI_TB codes and names, keeping the
                    ' same offset of one between combo index and table row.
                    lblBUMON.Text = "分類"
                    cmbBUMON.Items.Clear()
                    cmbBUMON.Items.Add("全て")
                    If M_BRUI_GETALL(0) Then
                        For i As Integer = 0 To M_BRUI_CNT - 1
                            cmbBUMON.Items.Add(M_BRUI_TB(i).D0010 & " " & M_BRUI_TB(i).D0020)
                        Next
                    End If
                    cmbBUMON.SelectedIndex = 0
                    pnlBUMON.Visible = True
                    pnlZEIKBN.Visible = True
                    If M_SYSF_TB(163).PARA2 = "1" Then
                        picKOMI_ON.Visible = True
                        lblMODE.Text = "含む"
                    Else
                        picKOMI_ON.Visible = False
                        lblMODE.Text = "含まない"
                    End If
                ' These report numbers turn on no option panels.
                Case 23  ' 時間帯売上分析
                Case 24  ' 値引割引分析
                Case 25  ' ポイント状況分析 
                Case 26  ' バーコード状況分析 
                Case 27  ' 税率別集計レポート 
                Case 28  ' 項目別集計レポート 
                Case 29  ' 日時別集計レポート 
                Case 30  ' 不明金額レポート 
            End Select

            '起動時にキーを自動発行
            timSTART.Enabled = True

            ' Focus is given to btnFOCUS before the button is moved down to Top 1000, so it keeps
            ' focus after leaving its laid-out position.
            btnFOCUS.Focus()
            btnFOCUS.Top = 1000

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm42TENKENReport_A_Load", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the form name that Load saved, whichever way the form is closed.
    ''' </summary>
    Private Sub ME_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        SYS_FORM_NAME = SYS_FORM_NAME_SAV2

    End Sub
    ''' <summary>
    ''' The timer turns itself off first, so each enabling (at load or from a tax toggle) gives
    ''' exactly one REPORT_DATA_SAKUSEI run with the controls locked.
    ''' </summary>
    Private Sub timSTART_Tick(sender As Object, e As EventArgs) Handles timSTART.Tick
        Try
            timSTART.Enabled = False
            AllEnabled(False)

            '一覧表示作成
            REPORT_DATA_SAKUSEI()

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm40TENKEN_A_timSTART_Tick", ex.Message)
        Finally

            ' Finally re-enables the controls and resets the cursor even when the aggregation
            ' throws.
            AllEnabled(True)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Stores lblMODE.Text itself (含む or 含まない) as PARA2, while the picture handlers store "1" or
    ''' "0"; the entry is copied to W_SYSF_TB(0) with a count of 1 for M_SYSF_UPD(0) to write.
    ''' </summary>
    Private Sub ZEIMODE_SETTEI(intKEYNO As Integer)
        M_SYSF_TB(intKEYNO).PARA2 = lblMODE.Text
        W_SYSF_TB(0) = M_SYSF_TB(intKEYNO)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
    End Sub
    ''' <summary>
    ''' Central aggregation path: callers set TENKEN_KIKAN_FROM/TO first, and this method shows them
    ''' in the pickers and title, runs the report's aggregation (SYUKEI) routine and then its layout
    ''' routine, beeps on failure and lists the resulting PRT_DATA lines.
    ''' </summary>
    Private Sub REPORT_DATA_SAKUSEI()
        Dim buf As String = ""
        Try

            ' The pickers follow the stored strings, not the reverse; setting dtpSDATE fires
            ' dtpSDATE_ValueChanged, which moves dtpEDATE to the start day, so the end must be set
            ' afterwards or a range would collapse to one day.
            dtpSDATE.Value = CDate(Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2))
            dtpEDATE.Value = CDate(Mid(TENKEN_KIKAN_TO, 1, 4) & "/" & Mid(TENKEN_KIKAN_TO, 5, 2) & "/" & Mid(TENKEN_KIKAN_TO, 7, 2))
            ' A one-day period gives 集計日付 with one date; otherwise the label reads 集計期間 with the
            ' from and to dates joined by ～.
            If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                lblKikanStart.Text = "集計日付　"
                lblKikanStart.Text &= Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2)
            Else
                lblKikanStart.Text = "集計期間　"
                lblKikanStart.Text &= Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2)
                lblKikanStart.Text &= "～"
                lblKikanStart.Text &= Mid(TENKEN_KIKAN_TO, 1, 4) & "/" & Mid(TENKEN_KIKAN_TO, 5, 2) & "/" & Mid(TENKEN_KIKAN_TO, 7, 2)
            End If

            ' Only kind 1 (single day) sets the report title and the header slip type "6"; any
            ' other SYS_TENKEN_KUBUN would leave the previous title in place.
            Select Case SYS_TENKEN_KUBUN
                Case 1      ' 単日
                    lblREPORT_NAME.Text = SYS_TENKEN_REPORT_NAME & "レポート"
                    PRTHeaderData.DenpyouType = "6"                               ' 伝票種別
            End Select

            '処理中メッセージの表示　on
            SYOUKAI_CHU_HYOUJI(1)

            ' wBOOL stays False for report numbers that have no aggregation branch (26 to 29 and
            ' 5), so those also end in the failure beep.
            Dim wBOOL As Boolean = False
            Select Case SYS_TENKEN_REPORT_NO
                Case 10  ' レジ会計レポート
                    ' On POS 99 the register chosen in txtREGNO is aggregated instead of this
                    ' terminal's own number.
                    If SYS_POS_NO = 99 Then
                        wBOOL = TENKEN_REPORT_SYUKEI_KAIKEI(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, TENKEN_RCV_POSNO, "")

                    Else
                        wBOOL = TENKEN_REPORT_SYUKEI_KAIKEI(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, SYS_POS_NO, "")

                    End If

                    Call TENKEN_REPORT_KAIKEI()
                Case 20  ' 店舗会計レポート
                    ' The store-wide report passes an empty register argument in place of a POS
                    ' number.
                    wBOOL = TENKEN_REPORT_SYUKEI_KAIKEI(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, "", "")
                    Call TENKEN_REPORT_KAIKEI()
                Case 21  ' 部門別売上分析 
                    wBOOL = TENKEN_REPORT_SYUKEI_BUMON(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text)
                    Call TENKEN_REPORT_BUMON()
                Case 22  ' PLU別売上分析 
                    ' SelectedIndex 0 (全て) gives code 0, and index n gives M_BUMN_TB(n - 1).D0010;
                    ' for example, index 3 reads table row 2.
                    Dim BUMON_CODE As Integer
                    If cmbBUMON.SelectedIndex = 0 Then
                        BUMON_CODE = 0
                    Else
                        BUMON_CODE = M_BUMN_TB(cmbBUMON.SelectedIndex - 1).D0010
                    End If
                    ' Stock detail data is rebuilt first only when a single day other than
                    ' SYS_EDATE is chosen, never for the current day or a multi-day range.
                    If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO AndAlso
                       TENKEN_KIKAN_FROM <> SYS_EDATE Then
                        ' 在庫データ作成
                        TraceOut("在庫データ作成 " & TENKEN_KIKAN_FROM, 0)
                        Call ZAIKO_MEISAI_SAKUSEI(TENKEN_KIKAN_FROM)
                    End If
                    ' The last argument 0 is the first pass; when PARA1 of system entry 165 is
                    ' "1", a second aggregation and layout pass with 1 follows.
                    wBOOL = TENKEN_REPORT_SYUKEI_PLU(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text, BUMON_CODE, 0)
                    Call TENKEN_REPORT_PLU(BUMON_CODE, 0)
                    If M_SYSF_TB(165).PARA1 = "1" Then
                        wBOOL = TENKEN_REPORT_SYUKEI_PLU(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text, BUMON_CODE, 1)
                        Call TENKEN_REPORT_PLU(BUMON_CODE, 1)
                    End If
                Case 23  ' 時間帯売上分析 
                    wBOOL = TENKEN_REPORT_SYUKEI_JIKAN(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO)
                    Call TENKEN_REPORT_JIKAN()
                Case 24  ' 値引割引分析
                    wBOOL = TENKEN_REPORT_SYUKEI_NEBIKI(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO)
                    Call TENKEN_REPORT_NEBIKI()
                Case 25  ' ポイント状況分析 
                    wBOOL = TENKEN_REPORT_SYUKEI_POINT(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO)
                    Call TENKEN_REPORT_POINT()
                Case 26  ' バーコード状況分析 
                Case 27  ' 税率別集計レポート 
                Case 28  ' 項目別集計レポート 
                Case 29  ' 日時別集計レポート 
                Case 30  ' 担当者別売上分析 
                    ' The staff, classification and medium-classification branches all pass
                    ' lblMODE.Text as the tax mode; only the medium-classification one also takes
                    ' the combo code.
                    wBOOL = TENKEN_REPORT_SYUKEI_TANTOU(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text)
                    Call TENKEN_REPORT_TANTOU()
                Case 31  ' 分類別売上分析 
                    wBOOL = TENKEN_REPORT_SYUKEI_BUNRUI(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text)
                    Call TENKEN_REPORT_BUNRUI()
                Case 32  ' 中分類別売上分析 
                    Dim BUMON_CODE As Integer
                    If cmbBUMON.SelectedIndex = 0 Then
                        BUMON_CODE = 0
                    Else
                        ' Uses the same index offset of one as the PLU branch, but against
                        ' M_BRUI_TB.
                        BUMON_CODE = M_BRUI_TB(cmbBUMON.SelectedIndex - 1).D0010
                    End If
                    wBOOL = TENKEN_REPORT_SYUKEI_CHUBUN(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text, BUMON_CODE, 0)
                    Call TENKEN_REPORT_CHUBUN(BUMON_CODE, 0)
                Case 5
            End Select

            ' A failed or missing aggregation only beeps; the list below is still rebuilt from
            ' whatever PRT_DATA holds.
            If wBOOL = False Then
                'ビープ音1秒
                SPKBEEP(4)
            End If

            '処理中メッセージの表示　off
            SYOUKAI_CHU_HYOUJI(0)

            lstPRTDSP.Items.Clear()
            ' The loop runs to PRT_DATA_COUNT - 2, so the final PRT_DATA entry is never listed,
            ' and a count of 1 or less leaves the list empty; lines whose CNTROL is "L" are
            ' skipped.
            For i As Integer = 0 To PRT_DATA_COUNT - 2

                If PRT_DATA(i).CNTROL = "L" Then
                    '罫線は表示しない。
                Else
                    ' 印字内容の表示
                    lstPRTDSP.Items.Add(PRT_DATA(i).PRTTXT)
                End If

            Next i

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "REPORT_DATA_SAKUSEI", ex.Message)
        End Try
    End Sub
    Private Sub frm40点検精算_レジ集計表_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Shortcuts call the button handlers directly, so F4, F9, F10, Esc and + or F12 run even
        ' while AllEnabled(False) has the buttons disabled; F11 is caught and does nothing.
        Select Case e.KeyData
            Case Keys.F4    ' 印刷
                btnPrint_Click(sender, e)
            Case Keys.F9    ' 当日
                btnToujitsu_Click(sender, e)
            Case Keys.F10   ' 前回
                btnZenSeisanbi_Click(sender, e)
            Case Keys.Escape ' 終了
                btnEnd_Click(sender, e)
            Case Keys.Add, Keys.F12
                btnKENSAKU_Click(sender, e)
            Case Keys.F11
        End Select

    End Sub
    ''' <summary>
    ''' Locks or unlocks the date pickers and buttons together, while the combo, register field and
    ''' toggles stay as they are; DoEvents lets the change repaint before long work, and unlocking
    ''' returns focus to the start picker. Any exception here is ignored.
    ''' </summary>
    Private Sub AllEnabled(iMode As Boolean)
        Try

            dtpSDATE.Enabled = iMode
            dtpEDATE.Enabled = iMode
            btnToujitsu.Enabled = iMode
            btnZenSeisanbi.Enabled = iMode
            btnSYUKEI.Enabled = iMode
            btnPrint.Enabled = iMode
            btnEnd.Enabled = iMode

            My.Application.DoEvents()
            If iMode = True Then
                dtpSDATE.Focus()
            End If

        Catch ex As Exception
        End Try

    End Sub
    Private Sub dtpSDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpSDATE.KeyPress
        Try
            ' タイトルバー文字の表示
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' Digits and Backspace pass through to the picker; Enter is consumed with focus kept
            ' on the picker, and every other key is marked handled and dropped.
            Select Case e.KeyChar
                Case "0"c To "9"c
                Case ControlChars.Back
                Case ControlChars.Cr
                    '数値の入力が終わったら
                    e.Handled = True
                    dtpSDATE.Focus()
                Case Else
                    e.Handled = True
            End Select
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "dtpSDATE_KeyPress", ex.Message)
        End Try
    End Sub
    Private Sub dtpEDATE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpEDATE.KeyPress
        Try
            ' タイトルバー文字の表示
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' Same key filter as the start picker, applied to the end picker.
            Select Case e.KeyChar
                Case "0"c To "9"c
                Case ControlChars.Back
                Case ControlChars.Cr
                    '数値の入力が終わったら
                    e.Handled = True
                    dtpEDATE.Focus()
                Case Else
                    e.Handled = True
            End Select
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "txtEDATEY_KeyPress", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the list and print area, then aggregates SYS_EDATE as a single day, with the controls
    ''' locked throughout.
    ''' </summary>
    Private Sub btnToujitsu_Click(sender As Object, e As EventArgs) Handles btnToujitsu.Click
        Me.Cursor = Cursors.WaitCursor
        AllEnabled(False)
        ' タイトルバー文字の表示
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        ' 印字内容の表示
        lstPRTDSP.Items.Clear()
        lstPRTDSP.Items.Add("")
        '印字エリアのクリア処理
        REPORT_CLEAR()

        Try
            TOUJITSU_ZENJITSU_HYOUJI(SYS_EDATE)
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "cmdToujitsu_Click", ex.Message)
        Finally
            AllEnabled(True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Works like the today button but for SYS_YDATE; an empty SYS_YDATE beeps and shows an error
    ''' without aggregating, leaving the list cleared.
    ''' </summary>
    Private Sub btnZenSeisanbi_Click(sender As Object, e As EventArgs) Handles btnZenSeisanbi.Click
        Me.Cursor = Cursors.WaitCursor
        AllEnabled(False)
        ' タイトルバー文字の表示
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        Try

            ' 印字内容の表示
            lstPRTDSP.Items.Clear()
            lstPRTDSP.Items.Add("")
            '印字エリアのクリア処理
            REPORT_CLEAR()

            If SYS_YDATE = "" Then
                'ビープ音1秒
                SPKBEEP(4)
                ' タイトルバー文字の表示
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "前回精算日が存在しません。", True)
            Else
                TOUJITSU_ZENJITSU_HYOUJI(SYS_YDATE)
            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "cmdZenSeisanbi_Click", ex.Message)
        Finally
            AllEnabled(True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shared by both date buttons: sets a one-day period on the given yyyyMMdd date, resets the
    ''' print and kind flags, and runs REPORT_DATA_SAKUSEI.
    ''' </summary>
    Private Sub TOUJITSU_ZENJITSU_HYOUJI(instrDate As String)
        Try

            SYS_TENKEN_PRINT = 0
            SYS_TENKEN_KUBUN = 1
            TENKEN_KIKAN_FROM = instrDate                ' 点検精算集計条件年月日(開始)
            TENKEN_KIKAN_TO = instrDate                ' 点検精算集計条件年月日(終了)

            REPORT_DATA_SAKUSEI()

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "TOUJITSU_ZENJITSU_HYOUJI", ex.Message)
        Finally
        End Try
    End Sub
    Private Sub SYOUKAI_CHU_HYOUJI(iniType1 As Integer)
        Try
            ' A nonzero argument counts as True, showing 照会中！ and the wait cursor, while zero
            ' clears both; DoEvents makes the change visible before the aggregation holds the UI
            ' thread.
            If iniType1 Then
                ' タイトルバー文字の表示
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "照会中！", False)
                Me.Cursor = Cursors.WaitCursor
            Else
                ' タイトルバー文字の表示
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", False)
                Me.Cursor = Cursors.Default
            End If

            Application.DoEvents()

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "SYOUKAI_CHU_HYOUJI", ex.Message)
        End Try
    End Sub
    Private Sub Dsp_inji42(iniType As Integer)
        Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Period search wired to btnSYUKEI and reached from + or F12; it checks the range before
    ''' locking anything, converts the picker dates to yyyyMMdd strings, and takes the register for
    ''' POS 99 from txtREGNO.
    ''' </summary>
    Private Sub btnKENSAKU_Click(sender As Object, e As EventArgs) Handles btnSYUKEI.Click

        ' タイトルバー文字の表示
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Try
            ' タイトルバー文字の表示
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
            ' 印字内容の表示
            lstPRTDSP.Items.Clear()
            lstPRTDSP.Items.Add("")
            '印字エリアのクリア処理
            REPORT_CLEAR()

            If dtpSDATE.Value > dtpEDATE.Value Then
                'ビープ音1秒
                SPKBEEP(4)

                ' タイトルバー文字の表示
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "集計期間の開始年月日が終了年月日を超えています。", True)

                dtpEDATE.Focus()
                ' Exit Sub inside the Try still runs Finally, which re-enables the controls and
                ' resets the cursor.
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            AllEnabled(False)

            SYS_TENKEN_PRINT = 0
            SYS_TENKEN_KUBUN = 1                        ' 照会種別
            TENKEN_KIKAN_FROM = dtpSDATE.Value.ToString("yyyyMMdd")                ' 点検精算集計条件年月日（開始）
            TENKEN_KIKAN_TO = dtpEDATE.Value.ToString("yyyyMMdd")                ' 点検精算集計条件年月日（終了）
            ' txtREGNO.Text is copied even when its panel is hidden; the value is used only on the
            ' POS 99 path in REPORT_DATA_SAKUSEI.
            TENKEN_RCV_POSNO = txtREGNO.Text            ' 点検精算集計BACKUPレジNo指定

            REPORT_DATA_SAKUSEI()

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "cmdKikanSitei_Click", ex.Message)

        Finally

            AllEnabled(True)

            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Puts SYS_PRINT_SEISAN back to "0" and traces the end before closing; FormClosing then
    ''' restores the form name.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Try
            SYS_PRINT_SEISAN = "0"
            TraceOut("■■レポート印刷処理<終了>■■", 0)

            Me.Close()
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "cmdEnd_Click", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds print data for the current report and period without aggregating again, except for
    ''' report 22, which re-aggregates with the combo code. Report 20 with the second print choice
    ''' goes to an A4 table form; every other case goes to PRINTER_PRINT.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim buf As String = ""

        ' タイトルバー文字の表示
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        Try
            Me.Cursor = Cursors.WaitCursor
            AllEnabled(False)

            Dsp_inji42(1)               ' 印刷中メッセージの表示　on

            ' The receipt number is taken before printing, and WRITE_RECEIPT_NO runs only after
            ' PRINTER_PRINT returns True.
            SYS_RESNO = GET_RECEIPT_NO(1, False)  ' レシートＮｏ入手

            ' SYS_TENKEN_PRINT 1 selects table output; it is set only for report 20 when the first
            ' print choice is not showing as on, and is reset to 0 after printing.
            If SYS_TENKEN_REPORT_NO <> 20 Then
                SYS_TENKEN_PRINT = 0
            Else
                If picPRINT1_ON.Visible = True Then
                    SYS_TENKEN_PRINT = 0
                Else
                    SYS_TENKEN_PRINT = 1
                    SYS_PRINT_TITLE = SYS_TENKEN_REPORT_NAME
                    SYS_PRINT_JOKEN = ""
                    ' The title suffix and condition line follow the period: one day gives 精算レポート
                    ' with 印刷日付, and a range gives 集計レポート with 印刷期間 from ～ to.
                    If TENKEN_KIKAN_FROM = TENKEN_KIKAN_TO Then
                        SYS_PRINT_TITLE &= "精算レポート"
                        SYS_PRINT_JOKEN &= SYS_PRINT_TENMEI & "　印刷日付："
                        SYS_PRINT_JOKEN &= Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2)
                    Else
                        SYS_PRINT_TITLE &= "集計レポート"
                        SYS_PRINT_JOKEN &= SYS_PRINT_TENMEI & "　印刷期間："
                        SYS_PRINT_JOKEN &= Mid(TENKEN_KIKAN_FROM, 1, 4) & "/" & Mid(TENKEN_KIKAN_FROM, 5, 2) & "/" & Mid(TENKEN_KIKAN_FROM, 7, 2)
                        SYS_PRINT_JOKEN &= "～"
                        SYS_PRINT_JOKEN &= Mid(TENKEN_KIKAN_TO, 1, 4) & "/" & Mid(TENKEN_KIKAN_TO, 5, 2) & "/" & Mid(TENKEN_KIKAN_TO, 7, 2)
                    End If
                    SYS_PRINT_PAPER_SIZE = "A4"         ' 用紙サイズ(A3,A4)
                    SYS_PRINT_PAPER_MUKI = "縦"         ' 用紙向き(縦,横)
                    SYS_PRINT_TITLE_ICHI = 0            ' タイトル位置（0:左、1:中央、2:右）
                    SYS_PRINT_HEADER = 1                ' ヘッダー（0:なし、1:あり)
                    SYS_PRINT_GYOHABA = 0               ' 行間(0～3)
                    SYS_PRINT_GYOMAX = 70               ' 印字可能行数
                    SYS_PRINT_KOUSU = 10                ' 項目数
                    ' ReDim with upper bound SYS_PRINT_KOUSU makes 11 slots (0 to 10) for 10
                    ' columns; columns 0-4 and 5-9 are two identical groups of item, blank, count,
                    ' amount and spacer, which later serve as the left and right halves of a page.
                    ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
                    SYS_PRINT_KOUTB(0).KNAME = "項目"
                    SYS_PRINT_KOUTB(0).KSIZE = 100
                    SYS_PRINT_KOUTB(0).KTYPE = 0
                    SYS_PRINT_KOUTB(1).KNAME = ""
                    SYS_PRINT_KOUTB(1).KSIZE = 50
                    SYS_PRINT_KOUTB(1).KTYPE = 0
                    SYS_PRINT_KOUTB(2).KNAME = "回数"
                    SYS_PRINT_KOUTB(2).KSIZE = 50
                    SYS_PRINT_KOUTB(2).KTYPE = 1
                    SYS_PRINT_KOUTB(3).KNAME = "金額"
                    SYS_PRINT_KOUTB(3).KSIZE = 50
                    SYS_PRINT_KOUTB(3).KTYPE = 1
                    SYS_PRINT_KOUTB(4).KNAME = ""
                    SYS_PRINT_KOUTB(4).KSIZE = 40
                    SYS_PRINT_KOUTB(4).KTYPE = 0
                    SYS_PRINT_KOUTB(5).KNAME = "項目"
                    SYS_PRINT_KOUTB(5).KSIZE = 100
                    SYS_PRINT_KOUTB(5).KTYPE = 0
                    SYS_PRINT_KOUTB(6).KNAME = ""
                    SYS_PRINT_KOUTB(6).KSIZE = 50
                    SYS_PRINT_KOUTB(6).KTYPE = 0
                    SYS_PRINT_KOUTB(7).KNAME = "回数"
                    SYS_PRINT_KOUTB(7).KSIZE = 50
                    SYS_PRINT_KOUTB(7).KTYPE = 1
                    SYS_PRINT_KOUTB(8).KNAME = "金額"
                    SYS_PRINT_KOUTB(8).KSIZE = 50
                    SYS_PRINT_KOUTB(8).KTYPE = 1
                    SYS_PRINT_KOUTB(9).KNAME = ""
                    SYS_PRINT_KOUTB(9).KSIZE = 40
                    SYS_PRINT_KOUTB(9).KTYPE = 0
                    SYS_PRINT_GYOSU = 0                 ' 印字行数
                    ' Room is kept for 501 rows (0 to 500), and SYS_PRINT_GYOSU starts at 0 before
                    ' the layout routine fills them.
                    ReDim SYS_PRINT_SEIGYO(500)
                    ReDim SYS_PRINT_GYOTB(500, SYS_PRINT_KOUSU)
                End If
            End If

            '各レポートの作成(印字データの作成)
            Select Case SYS_TENKEN_REPORT_NO
                Case 10  ' レジ会計
                    ' レポート印刷処理  
                    TENKEN_REPORT_KAIKEI()
                Case 20  ' 店舗会計
                    ' レポート印刷処理  
                    TENKEN_REPORT_KAIKEI()
                Case 21  ' 部門別売上分析 
                    ' レポート印刷処理
                    TENKEN_REPORT_BUMON()
                Case 22  ' PLU別売上分析 
                    ' レポート印刷処理
                    Dim BUMON_CODE As Integer
                    If cmbBUMON.SelectedIndex = 0 Then
                        BUMON_CODE = 0
                    Else
                        BUMON_CODE = M_BUMN_TB(cmbBUMON.SelectedIndex - 1).D0010
                    End If
                    ' Report 22 aggregates again before layout, with the same combo code and the
                    ' same optional second pass from system entry 165 as in REPORT_DATA_SAKUSEI.
                    Call TENKEN_REPORT_SYUKEI_PLU(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text, BUMON_CODE, 0)
                    Call TENKEN_REPORT_PLU(BUMON_CODE, 0)
                    If M_SYSF_TB(165).PARA1 = "1" Then
                        Call TENKEN_REPORT_SYUKEI_PLU(buf, TENKEN_KIKAN_FROM, TENKEN_KIKAN_TO, lblMODE.Text, BUMON_CODE, 1)
                        Call TENKEN_REPORT_PLU(BUMON_CODE, 1)
                    End If
                Case 23  ' 時間帯売上分析 
                    Call TENKEN_REPORT_JIKAN()
                Case 24  ' 値引割引分析
                    Call TENKEN_REPORT_NEBIKI()
                Case 25  ' ポイント状況分析 
                    Call TENKEN_REPORT_POINT()
                ' Report numbers 26 to 32 add no print data here, so printing uses whatever the
                ' print buffers already hold.
                Case 26  ' バーコード状況分析 
                Case 27  ' 税率別集計レポート 
                Case 28  ' 項目別集計レポート 
                Case 29  ' 日時別集計レポート 
                Case 30  ' 担当者別売上分析 
                Case 31  ' 分類別売上分析 
                Case 32  ' 中分類別売上分析 
            End Select

            If SYS_TENKEN_REPORT_NO <> 20 Then
                '領収書の印刷
                If PRINTER_PRINT("8", "9", 0) Then
                    Call WRITE_RECEIPT_NO(1, "SAKUSEIPRT")
                End If
            Else
                '領収書の印刷
                If picPRINT1_ON.Visible = True Then
                    If PRINTER_PRINT("8", "9", 0) Then
                        Call WRITE_RECEIPT_NO(1, "SAKUSEIPRT")
                    End If
                Else
                    '縦横制御
                    SYS_PRINT_GYOSU_RETSU = 68
                    ' With more than 68 rows, rows 68-135 are folded into columns 5-9 of rows 0-67
                    ' to make a two-column page, and missing rows are blanked. For example, 100
                    ' rows put rows 68-99 beside rows 0-31 and blank the right side of rows 32-67.
                    ' The count then becomes 68, so rows past 135 are not printed.
                    If SYS_PRINT_GYOSU > SYS_PRINT_GYOSU_RETSU Then
                        For i As Integer = 0 To SYS_PRINT_GYOSU_RETSU - 1
                            ' Control flag "L" is set on each of the first 68 rows whenever the
                            ' fold happens.
                            SYS_PRINT_SEIGYO(i) = "L"
                        Next
                        For i As Integer = SYS_PRINT_GYOSU_RETSU To SYS_PRINT_GYOSU_RETSU * 2 - 1
                            If i > SYS_PRINT_GYOSU - 1 Then
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 5) = ""
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 6) = ""
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 7) = ""
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 8) = ""
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 9) = ""
                            Else
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 5) = SYS_PRINT_GYOTB(i, 0)
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 6) = SYS_PRINT_GYOTB(i, 1)
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 7) = SYS_PRINT_GYOTB(i, 2)
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 8) = SYS_PRINT_GYOTB(i, 3)
                                SYS_PRINT_GYOTB(i - SYS_PRINT_GYOSU_RETSU, 9) = SYS_PRINT_GYOTB(i, 4)
                            End If
                        Next
                        SYS_PRINT_GYOSU = SYS_PRINT_GYOSU_RETSU
                    End If
                    ' Table printing runs inside a modal frm01BACKFORM, chosen through
                    ' SYS_BLACKBACK_FORM; Using disposes of it once the dialog closes.
                    SYS_BLACKBACK_FORM = "frm59帳票印刷"
                    Using frm As New frm01BACKFORM
                        frm.ShowDialog()
                    End Using

                End If
            End If

            Dsp_inji42(0)               ' 印刷中メッセージの表示　off

            ' This reset runs only on the success path, since an exception jumps past it to Catch.
            SYS_TENKEN_PRINT = 0

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "cmdPrint_Click", ex.Message)
        Finally
            AllEnabled(True)
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Turns tax inclusion on: shows the ON picture, sets lblMODE to 含む, stores PARA2 "1" in the
    ''' report's system entry (142, 143, 162 or 163), writes it with W_SYSF_TB(0) and M_SYSF_UPD(0),
    ''' and re-aggregates through timSTART.
    ''' </summary>
    Private Sub picKOMI_OFF_Click(sender As Object, e As EventArgs) Handles picKOMI_OFF.Click
        picKOMI_ON.Visible = True
        lblMODE.Text = "含む"
        Select Case SYS_TENKEN_REPORT_NO
            Case 21  ' 部門別売上分析 
                M_SYSF_TB(142).PARA2 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(142)
            Case 22  ' PLU別売上分析 
                M_SYSF_TB(143).PARA2 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(143)
            Case 31  ' 担当者別売上分析 
                M_SYSF_TB(162).PARA2 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(162)
            Case 32  ' 中分類別売上分析 
                M_SYSF_TB(163).PARA2 = "1"
                W_SYSF_TB(0) = M_SYSF_TB(163)
        End Select
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        timSTART.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirror of picKOMI_OFF_Click: hides the ON picture, sets 含まない, stores PARA2 "0" and
    ''' re-aggregates through timSTART.
    ''' </summary>
    Private Sub picKOMI_ON_Click(sender As Object, e As EventArgs) Handles picKOMI_ON.Click
        picKOMI_ON.Visible = False
        lblMODE.Text = "含まない"
        Select Case SYS_TENKEN_REPORT_NO
            Case 21  ' 部門別売上分析 
                M_SYSF_TB(142).PARA2 = "0"
                W_SYSF_TB(0) = M_SYSF_TB(142)
            Case 22  ' PLU別売上分析 
                M_SYSF_TB(143).PARA2 = "0"
                W_SYSF_TB(0) = M_SYSF_TB(143)
            Case 31  ' 担当者別売上分析 
                M_SYSF_TB(162).PARA2 = "0"
                W_SYSF_TB(0) = M_SYSF_TB(162)
            Case 32  ' 中分類別売上分析 
                M_SYSF_TB(163).PARA2 = "0"
                W_SYSF_TB(0) = M_SYSF_TB(163)
        End Select
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
        timSTART.Enabled = True
    End Sub

    ''' <summary>
    ''' Each change of start date moves the end's minimum and value to that day, so a range is built
    ''' by picking the start first and then the end.
    ''' </summary>
    Private Sub dtpSDATE_ValueChanged(sender As Object, e As EventArgs) Handles dtpSDATE.ValueChanged

        dtpEDATE.MinDate = dtpSDATE.Value
        dtpEDATE.Value = dtpSDATE.Value

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click

        ' The help file is chosen by the displayed report title, which REPORT_DATA_SAKUSEI builds
        ' from SYS_TENKEN_REPORT_NAME plus レポート; titles not listed open nothing.
        Select Case lblREPORT_NAME.Text
            Case "レジ会計レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_01.pdf")
            Case "店舗会計レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_01.pdf")
            Case "部門売上レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_02.pdf")
            Case "ＯＴＣ商品売上レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_03.pdf")
            Case "時間帯売上レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_04.pdf")
            Case "値引・割引レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_05.pdf")
            Case "ポイント状況レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_06.pdf")
            Case "担当者別売上レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_08.pdf")
            Case "分類別売上レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_09.pdf")
            Case "中分類別売上レポート"
                HELP_GAMEN(lblREPORT_NAME.Text, "H02_01_10.pdf")
        End Select
    End Sub

    ''' <summary>
    ''' The two print choices act as a radio pair: each OFF picture shows its own ON picture and
    ''' hides the other, and btnPrint_Click reads only picPRINT1_ON.
    ''' </summary>
    Private Sub picPRINT1_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT1_OFF.Click
        picPRINT1_ON.Visible = True
        picPRINT2_ON.Visible = False
    End Sub

    Private Sub picPRINT2_OFF_Click(sender As Object, e As EventArgs) Handles picPRINT2_OFF.Click
        picPRINT1_ON.Visible = False
        picPRINT2_ON.Visible = True
    End Sub

    ''' <summary>
    ''' Builds an UPDATE of D_UREG for the day in TENKEN_KIKAN_FROM and the register
    ''' Val(TENKEN_RCV_POSNO). D0100 gets TENKEN_RCV_TSURI + TENKEN_RCV_URI, which is evaluated
    ''' before the &amp; joins, D0110 gets the URI value and D0120 the TSURI value.
    ''' </summary>
    Private Sub btnRECOV_Click(sender As Object, e As EventArgs) Handles btnRECOV.Click
        Dim SQLtxt As String = ""

        SQLtxt &= "UPDATE D_UREG SET "
        SQLtxt &= "   D_UREG.D0100 = " & TENKEN_RCV_TSURI + TENKEN_RCV_URI
        SQLtxt &= " , D_UREG.D0110 = " & TENKEN_RCV_URI
        SQLtxt &= " , D_UREG.D0120 = " & TENKEN_RCV_TSURI
        SQLtxt &= " WHERE D0010 = '" & TENKEN_KIKAN_FROM & "'"
        SQLtxt &= "   AND D0020 =  " & Val(TENKEN_RCV_POSNO)

        ' The statement text itself is shown in a Yes/No box, and MSTDB executes it only when Yes
        ' is chosen.
        If MsgBox(SQLtxt, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            MSTDB.Execute(SQLtxt)
        End If

    End Sub

End Class
