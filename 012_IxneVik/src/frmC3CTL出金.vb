''' <summary>
''' Runs a cash-changer payout screen. Load picks one of four layouts from SYS_CTL_SYUKIN: bank
''' deposit, exchange, error refund or plain payout. Each layout sets SYS_SYUKIN_MODE, which chooses
''' between paying a fixed amount and paying per-denomination counts, and Load then starts
''' timCashChanger, whose first tick opens the device. btnHENKIN_Click, also reached by Enter,
''' dispenses either KINGAKU or a denomination string built from the count boxes, sets
''' SYS_CTLTRM_RET to OK or ERROR and closes, while btnCANCEL_Click closes with CANCEL. The count
''' boxes are reached through parallel arrays built by HAIRETSU_SETTEI, and edits to them recompute
''' the row amounts and lblGOUKEI through KINSYU_GOUKEI. FormClosing refuses to close until
''' CASH_FORM_END is 1, then closes the device if it was opened and saves its denomination file.
''' </summary>
Public Class frmC3CTL出金

    Private TSURISEN_FUSOKU As Short
    ''' <summary>
    ''' Amount paid in amount mode, copied from SYS_SYUKIN_HENKIN in Load.
    ''' </summary>
    Private KINGAKU As Integer
    ''' <summary>
    ''' Re-entry guard for btnHENKIN_Click: it holds 1 while a payout is running, so a second Enter
    ''' or click returns at once.
    ''' </summary>
    Private JYUFUKU_CHECK As Short
    ''' <summary>
    ''' Close gate read by FormClosing: 0 keeps the form open, and each exit path sets it to 1 just
    ''' before Me.Close.
    ''' </summary>
    Private CASH_FORM_END As Integer
    Private intGOUKEI As Integer = 0         '金種別金額の合計
    ''' <summary>
    ''' Parallel arrays filled by HAIRETSU_SETTEI: for one index they hold the denomination label,
    ''' the amount label and the count box, from index 0 for 10,000 yen down to 9 for 1 yen, the
    ''' same order as SYS_SYUKIN_KINSYU.
    ''' </summary>
    Private lblKINSYU1() As Label
    Private lblKIN1() As Label
    Private txtMAI1() As TextBox
    ''' <summary>
    ''' Starts at 1 so that KINSYU_GOUKEI does nothing while the arrays are still empty; Load sets
    ''' it to 0 right after HAIRETSU_SETTEI.
    ''' </summary>
    Private START_KUBUN As Integer = 1

    Private Sub frmC3CTL出金_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'システム制御
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME                                                  'ｼｽﾃﾑ制御項目(FORMNAME退避)
        SYS_FORM_NAME = Me.Name

        TraceOut("■■■■■　出　金　処　理　■■■■■", 0)

        '開発モード時にはエラーテスト用のボタンを表示
        If SYS_KAIHATSU_MODE = True Then
            pnlERROR.Visible = True
        Else
            pnlERROR.Visible = False
        End If

        Try
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' 縦型・横型切替
            '"SELF_MODE  = "1" の場合に、通常処理(横型)画面を縦型画面とする
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If SYS_SELF_MODE = True Then                                                    'セルフモード時
                ' In self mode the form is pinned to the top-left corner at a fixed 1366 × 768.
                Me.Top = 0
                Me.Left = 0
                Me.Width = 1366
                Me.Height = 768
            End If

            If (SYS_BAI_RITSU <> 1) Then
                ' Scale the button images and then the whole form by SYS_BAI_RITSU; at a ratio of
                ' 1 nothing is resized.
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnHENKIN.Image = Magnify(btnHENKIN.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            '常に最前面に表示する
            If (M_SYSF_TB(15).PARA1 = "1") Then
                Me.TopMost = True
            End If

            lblERRMSG.Text = ""
            ' Amount to pay, shown with thousands grouping.
            lblHENKIN.Text = SYS_SYUKIN_HENKIN.ToString("#,0")
            Call HAIRETSU_SETTEI()
            START_KUBUN = 0
            picKINSYU_ON.Visible = False

            ' Each case sets the title, the prompt and SYS_SYUKIN_MODE ("1" pays by denomination
            ' counts, "0" pays KINGAKU). Only the bank and exchange cases set SYS_SYUKIN_KUBUN; in
            ' the other two cases it keeps its earlier value.
            Select Case SYS_CTL_SYUKIN
                Case "出金（銀行）"
                    SYS_SYUKIN_MODE = SYS_SYUKIN_MODE2
                    ' A SYS_SYUKIN_KUBUN of 1 later fills the boxes from SYS_SYUKIN_KINSYU and
                    ' keeps the panel on in picKINSYU_ON_Click.
                    If SYS_SYUKIN_MODE2 = "0" Then
                        pnlKINSYU.Visible = False
                        SYS_SYUKIN_KUBUN = 0
                    Else
                        pnlKINSYU.Visible = True
                        SYS_SYUKIN_KUBUN = 1
                    End If

                    lblTITLE.Text = "銀行口座入金額　出金処理"
                    lblMSG.Text = "以下の金額を銀行口座入金額として出金しますか。"
                    Panel2.Visible = False
                    ' The boxes are read-only here, so the counts shown are the ones
                    ' SYS_SYUKIN_KINSYU already holds; txtMAI103 is not among them.
                    txtMAI101.ReadOnly = True                                           '枚数入力１
                    txtMAI102.ReadOnly = True                                           '枚数入力２
                    txtMAI104.ReadOnly = True                                              '枚数入力４
                    txtMAI105.ReadOnly = True                                              '枚数入力５
                    txtMAI106.ReadOnly = True                                              '枚数入力６
                    txtMAI107.ReadOnly = True                                              '枚数入力７
                    txtMAI108.ReadOnly = True                                              '枚数入力８
                    txtMAI109.ReadOnly = True                                              '枚数入力９
                    txtMAI110.ReadOnly = True                                              '枚数入力１０

                Case "両替"                                                             'ONED-239
                    ' Overwritten with "1" a few lines below, so exchange always pays by
                    ' denomination counts.
                    SYS_SYUKIN_MODE = "0"
                    lblTITLE.Text = "自動つり銭機　両替処理（出金）"
                    lblMSG.Text = "投入した金額を以下の金種数で両替しますか。"
                    Panel2.Visible = False
                    '金種指定モードON
                    SYS_SYUKIN_MODE = "1"
                    pnlKINSYU.Visible = True
                    txtMAI101.Focus()
                    '画面表示は1枚づつ
                    SYS_SYUKIN_KUBUN = 1

                    '指定金種枚数クリア及び指定金額から枚数設定
                    Dim i As Integer
                    ' Clear all ten counts, then preset counts that add up to the inserted amount:
                    ' 1000 gives 1 × 500 + 5 × 100 = 1000, and 10000 gives 1 × 5000 + 5 × 1000.
                    ' Any amount not listed leaves every count at 0, so lblGOUKEI shows 0 and the
                    ' payout is refused until counts are entered.
                    For i = 0 To 9
                        SYS_SYUKIN_KINSYU(i) = 0
                    Next
                    Select Case SYS_SYUKIN_HENKIN
                        Case 100
                            SYS_SYUKIN_KINSYU(6) = 1                                    '50円
                            SYS_SYUKIN_KINSYU(7) = 5                                    '10円
                        Case 500
                            SYS_SYUKIN_KINSYU(5) = 5                                    '100円
                        Case 1000
                            SYS_SYUKIN_KINSYU(4) = 1                                    '500円
                            SYS_SYUKIN_KINSYU(5) = 5                                    '100円
                        Case 5000
                            SYS_SYUKIN_KINSYU(3) = 5                                    '1000円
                        Case 10000
                            SYS_SYUKIN_KINSYU(1) = 1                                    '5000円
                            SYS_SYUKIN_KINSYU(3) = 5                                    '1000円
                        Case 50
                            SYS_SYUKIN_KINSYU(7) = 5                                    '10円
                    End Select
                    ' Hiding the cancel button also disables the "/" shortcut, which checks
                    ' Visible.
                    btnCANCEL.Visible = False
                Case "出金（エラー）"
                    SYS_SYUKIN_MODE = "0"
                    pnlKINSYU.Visible = False
                    lblTITLE.Text = "自動つり銭機　返金処理"
                    lblMSG.Text = "自動つり銭機から以下の金額を出金します。"
                    Panel2.Visible = False
                    btnCANCEL.Visible = False
                Case Else
                    SYS_SYUKIN_MODE = "0"
                    pnlKINSYU.Visible = False
                    lblTITLE.Text = "自動つり銭機　出金処理"
                    lblMSG.Text = "自動つり銭機から以下の金額を出金しますか。"
            End Select

            ' Hides the panel in every case; it is shown again below only when SYS_SYUKIN_KUBUN is
            ' 1, or later by picKINSYU_Off_Click.
            pnlKINSYU.Visible = False
            ' Clearing the boxes fires TextChanged; START_KUBUN is already 0, so the total is
            ' recalculated to 0.
            txtMAI101.Text = ""
            txtMAI102.Text = ""
            txtMAI104.Text = ""
            txtMAI105.Text = ""
            txtMAI106.Text = ""
            txtMAI107.Text = ""
            txtMAI108.Text = ""
            txtMAI109.Text = ""
            txtMAI110.Text = ""

            btnHENKIN.Enabled = True
            btnHENKIN.Focus()
            btnCANCEL.Enabled = True
            TSURISEN_FUSOKU = 0
            lblERRMSG.Text = ""
            ' Amount-mode payout value; btnHENKIN_Click pays it only when it is 0 or more.
            KINGAKU = SYS_SYUKIN_HENKIN
            Me.ActiveControl = btnHENKIN
            ' Re-arm the close gate so the form cannot be closed except through a path that sets
            ' it to 1.
            CASH_FORM_END = 0

            ' Filling the boxes fires TextChanged, which recalculates lblGOUKEI. The last line of
            ' this block then recalculates the total from the counts. Slot 2 (2,000 yen) is not
            ' shown.
            If SYS_SYUKIN_KUBUN = 1 Then
                picKINSYU_ON.Visible = True
                pnlKINSYU.Visible = True
                txtMAI101.Text = SYS_SYUKIN_KINSYU(0)
                txtMAI102.Text = SYS_SYUKIN_KINSYU(1)
                txtMAI104.Text = SYS_SYUKIN_KINSYU(3)
                txtMAI105.Text = SYS_SYUKIN_KINSYU(4)
                txtMAI106.Text = SYS_SYUKIN_KINSYU(5)
                txtMAI107.Text = SYS_SYUKIN_KINSYU(6)
                txtMAI108.Text = SYS_SYUKIN_KINSYU(7)
                txtMAI109.Text = SYS_SYUKIN_KINSYU(8)
                txtMAI110.Text = SYS_SYUKIN_KINSYU(9)
                Call KINSYU_GOUKEI()
            End If

            '釣銭機処理【准備】
            timCashChanger.Enabled = True

        Catch ex As Exception
            Call ERROR_MESSAGE("frmC3CTL出金", "Load", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disables itself first, so the device is opened only on the first tick after Load.
    ''' </summary>
    Private Sub timCashChanger_Tick(sender As Object, e As EventArgs) Handles timCashChanger.Tick

        timCashChanger.Enabled = False
        '釣銭機使用済
        SYS_CASHCAENGER_OPEN = False
        '釣銭機オープン
        If (CashChanger_Open(AxOPOSCashChanger1) = False) Then
            '画面遷移【処理エラー】
            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            ' On open failure the message is shown through frm01BACKFORM and the result becomes
            ' ERROR. The form then closes with SYS_CASHCAENGER_OPEN still False, so FormClosing
            ' skips the device close.
            frm91KAKUNIN_MSG1 = "オープンに失敗しました。"
            frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
            frm91KAKUNIN_MSG3 = "外れていないか確認して下さい。"
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim f As New frm01BACKFORM
            f.ShowDialog()
            SYS_CTLTRM_RET = "ERROR"                                        '終了区分(異常終了)
            CASH_FORM_END = 1
            Me.Close()
            Exit Sub
        End If
        '釣銭機使用中
        SYS_CASHCAENGER_OPEN = True
    End Sub


    ''' <summary>
    ''' The device close depends on SYS_CASHCAENGER_OPEN, which the Tick sets True only after a
    ''' successful open; the denomination file is written on every allowed close, including cancel
    ''' and error.
    ''' </summary>
    Private Sub frmC3CTL出金_FormClosing(sender As Object, _
                ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Cancelling keeps the form open. The device close, the RSVFILE write and the
        ' form-name restore below run only when the close is not cancelled.
        If CASH_FORM_END = 0 Then
            e.Cancel = True
            Exit Sub
        End If

        '釣銭機状態(使用済でなく、且つ、使用中の場合)
        If SYS_CASHCAENGER_OPEN = True Then
            '釣銭機クローズ
            CashChanger_Closure(AxOPOSCashChanger1)
        End If
        '釣銭機の金種情報保存
        CashChanger_RSVFILE_WRITE()


        'システム制御
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2                                                  'ｼｽﾃﾑ制御項目(FORMNAME復元)

    End Sub


    ''' <summary>
    ''' Builds the three parallel arrays from the designer controls. ReDim with a bound of 10 gives
    ''' eleven slots, 0 to 10; only 0 to 9 are filled, and every loop in the form stops at 9. Slot 2
    ''' holds the 2,000 yen controls, even though Load neither fills nor locks txtMAI103.
    ''' </summary>
    Private Sub HAIRETSU_SETTEI()
        Try
            ReDim lblKINSYU1(10)
            lblKINSYU1(0) = lblKINSYU101
            lblKINSYU1(1) = lblKINSYU102
            lblKINSYU1(2) = lblKINSYU103
            lblKINSYU1(3) = lblKINSYU104
            lblKINSYU1(4) = lblKINSYU105
            lblKINSYU1(5) = lblKINSYU106
            lblKINSYU1(6) = lblKINSYU107
            lblKINSYU1(7) = lblKINSYU108
            lblKINSYU1(8) = lblKINSYU109
            lblKINSYU1(9) = lblKINSYU110
            ReDim txtMAI1(10)
            txtMAI1(0) = txtMAI101
            txtMAI1(1) = txtMAI102
            txtMAI1(2) = txtMAI103
            txtMAI1(3) = txtMAI104
            txtMAI1(4) = txtMAI105
            txtMAI1(5) = txtMAI106
            txtMAI1(6) = txtMAI107
            txtMAI1(7) = txtMAI108
            txtMAI1(8) = txtMAI109
            txtMAI1(9) = txtMAI110
            Dim i As Integer
            For i = 0 To 9
            Next
            ReDim lblKIN1(10)
            lblKIN1(0) = lblKIN101
            lblKIN1(1) = lblKIN102
            lblKIN1(2) = lblKIN103
            lblKIN1(3) = lblKIN104
            lblKIN1(4) = lblKIN105
            lblKIN1(5) = lblKIN106
            lblKIN1(6) = lblKIN107
            lblKIN1(7) = lblKIN108
            lblKIN1(8) = lblKIN109
            lblKIN1(9) = lblKIN110
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try
    End Sub


    'キーイベント
    Private Sub frmC3CTL出金_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Any key clears the error line. Enter runs the payout and "/" runs the cancel, each
        ' marking the key handled so it goes no further; other keys pass through.
        Try
            lblERRMSG.Text = ""

            Select Case e.KeyChar
                Case ChrW(Keys.Return)
                    btnHENKIN_Click(sender, e)
                    e.Handled = True
                Case "/"c
                    If btnCANCEL.Visible = True Then btnCANCEL_Click(sender, e) ' 中止ボタン
                    e.Handled = True
            End Select


        Catch ex As Exception
            Call ERROR_MESSAGE("", "frm66CashHenkin_KeyPress", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Pays out in one of two ways, chosen by SYS_SYUKIN_MODE, and closes the form with
    ''' SYS_CTLTRM_RET set to OK or ERROR whether or not the device call succeeds. Only the
    ''' total-mismatch check keeps the form open for another try.
    ''' </summary>
    Private Sub btnHENKIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHENKIN.Click

        Try
            If JYUFUKU_CHECK = 1 Then Exit Sub
            JYUFUKU_CHECK = 1
            lblERRMSG.Text = ""
            ' The buttons stay disabled during the device call; the mismatch path, the failure
            ' paths and the Catch turn them back on.
            btnHENKIN.Enabled = False
            btnCANCEL.Enabled = False

            '金種指定として出金
            If SYS_SYUKIN_MODE = "1" Then
                ' The displayed total must equal the requested amount exactly; for a 1000 request,
                ' counts of 1 × 500 and 5 × 100 pass.
                If CInt(lblGOUKEI.Text) <> SYS_SYUKIN_HENKIN Then
                    '画面遷移【処理エラー】
                    lblERRMSG.Text = "金種別の合計金額が出金額と異なります。"
                    btnHENKIN.Enabled = True
                    btnCANCEL.Enabled = True
                    JYUFUKU_CHECK = 0
                    Exit Sub
                End If
                Dim KINSYU As String
                Dim i As Integer
                ' Read the counts from the boxes; empty or non-numeric text counts as 0.
                For i = 0 To 9
                    If IsNumeric(txtMAI1(i).Text) = True Then
                        SYS_SYUKIN_KINSYU(i) = CInt(txtMAI1(i).Text)
                    Else
                        SYS_SYUKIN_KINSYU(i) = 0
                    End If

                Next
                ' Builds the device's denomination string: coins from 1 to 500 joined by commas,
                ' then a semicolon, then notes from 1000 to 10000. The 1-yen and 1000-yen entries
                ' are always written, and the others only when non-zero. Counts of 1 × 500 and 5 ×
                ' 100 give "1:0,100:5,500:1;1000:0".
                KINSYU = ""
                KINSYU = KINSYU & "1:" & SYS_SYUKIN_KINSYU(9).ToString
                If SYS_SYUKIN_KINSYU(8) <> 0 Then KINSYU = KINSYU & ",5:" & SYS_SYUKIN_KINSYU(8).ToString
                If SYS_SYUKIN_KINSYU(7) <> 0 Then KINSYU = KINSYU & ",10:" & SYS_SYUKIN_KINSYU(7).ToString
                If SYS_SYUKIN_KINSYU(6) <> 0 Then KINSYU = KINSYU & ",50:" & SYS_SYUKIN_KINSYU(6).ToString
                If SYS_SYUKIN_KINSYU(5) <> 0 Then KINSYU = KINSYU & ",100:" & SYS_SYUKIN_KINSYU(5).ToString
                If SYS_SYUKIN_KINSYU(4) <> 0 Then KINSYU = KINSYU & ",500:" & SYS_SYUKIN_KINSYU(4).ToString
                KINSYU = KINSYU & ";1000:" & SYS_SYUKIN_KINSYU(3).ToString
                If SYS_SYUKIN_KINSYU(2) <> 0 Then KINSYU = KINSYU & ",2000:" & SYS_SYUKIN_KINSYU(2).ToString
                If SYS_SYUKIN_KINSYU(1) <> 0 Then KINSYU = KINSYU & ",5000:" & SYS_SYUKIN_KINSYU(1).ToString
                If SYS_SYUKIN_KINSYU(0) <> 0 Then KINSYU = KINSYU & ",10000:" & SYS_SYUKIN_KINSYU(0).ToString

                '釣銭機出金【准備】
                If KINSYU <> "" Then
                    '釣銭機出金
                    If CashChanger_DispenseCash(AxOPOSCashChanger1, KINSYU) = False Then
                        '画面遷移【処理エラー】
                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        ' The exact shortage message chooses the refill wording; any other failure
                        ' shows GRY_EMSG as the second line.
                        If GRY_EMSG = "釣銭が不足しているため出金できません" Then
                            frm91KAKUNIN_MSG1 = GRY_EMSG
                            frm91KAKUNIN_MSG2 = "この操作を中止しますので、不足した釣銭を補充後に"
                            frm91KAKUNIN_MSG3 = "再操作してください。"
                        Else
                            frm91KAKUNIN_MSG1 = "出金処理に失敗しました。"
                            frm91KAKUNIN_MSG2 = GRY_EMSG
                            frm91KAKUNIN_MSG3 = ""
                        End If

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim f As New frm01BACKFORM
                        f.ShowDialog()
                        btnHENKIN.Enabled = True
                        btnCANCEL.Enabled = True
                        SYS_CTLTRM_RET = "ERROR"                                        '終了区分(異常終了)
                        CASH_FORM_END = 1
                        Me.Close()
                    Else
                        SYS_CTLTRM_RET = "OK"                                        '終了区分(正常終了)
                        CASH_FORM_END = 1
                        Me.Close()
                    End If
                End If

                '指定金額として出金 
            ElseIf KINGAKU >= 0 Then
                '釣銭機出金
                If CashChanger_DispensingMoney(AxOPOSCashChanger1, KINGAKU) = False Then
                    '画面遷移【処理エラー】
                    If GRY_EMSG = "釣銭が不足しているため出金できません" Then
                        frm91KAKUNIN_MSG1 = GRY_EMSG
                        frm91KAKUNIN_MSG2 = "この操作を中止しますので、不足した釣銭を"
                        frm91KAKUNIN_MSG3 = "補充後に再操作してください。"
                    Else
                        frm91KAKUNIN_MSG1 = "出金処理に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""
                    End If
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim f As New frm01BACKFORM
                    f.ShowDialog()
                    btnHENKIN.Enabled = True
                    btnCANCEL.Enabled = True
                    SYS_CTLTRM_RET = "ERROR"                                        '終了区分(異常終了)
                    CASH_FORM_END = 1
                    Me.Close()
                Else
                    SYS_CTLTRM_RET = "OK"                                        '終了区分(正常終了)
                    CASH_FORM_END = 1
                    Me.Close()
                End If
            End If


            ' Reached after each close, since FormClosing runs inside Me.Close, and after any
            ' branch that does not close. When KINGAKU is negative in amount mode no branch runs,
            ' so the form stays open with both buttons disabled.
            JYUFUKU_CHECK = 0

        Catch ex As Exception
            ' Any exception re-arms the guard and the buttons so the operator can try again.
            JYUFUKU_CHECK = 0
            btnHENKIN.Enabled = True
            btnCANCEL.Enabled = True

            Call ERROR_MESSAGE("", "btnHENKIN_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Leaves without paying; FormClosing still closes the device and writes the denomination file.
    ''' </summary>
    Private Sub btnCANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        lblERRMSG.Text = ""
        btnHENKIN.Focus()

        'F.0.返金中止処理
        TraceOut("返金中止 |", 0)
        TraceOut("----------", 0)
        SYS_CTLTRM_RET = "CANCEL"
        CASH_FORM_END = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pink marks whichever of the two buttons has focus.
    ''' </summary>
    Private Sub btnCANCEL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.GotFocus
        btnCANCEL.BackColor = Color.Pink
    End Sub

    Private Sub btnCANCEL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCANCEL.LostFocus
        btnCANCEL.BackColor = SystemColors.Control
    End Sub

    Private Sub btnHENKIN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHENKIN.GotFocus
        btnHENKIN.BackColor = Color.Pink
    End Sub

    Private Sub btnHENKIN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHENKIN.LostFocus
        btnHENKIN.BackColor = SystemColors.Control
    End Sub


    ''' <summary>
    ''' Switches to denomination mode. When M_SYSF_TB(17).PARA1 is "1", the ten-key dialogs open at
    ''' once for each count. Otherwise timCashChanger is stopped, so if it has not ticked yet, the
    ''' device open in its Tick does not run.
    ''' </summary>
    Private Sub picKINSYU_Off_Click(sender As Object, e As EventArgs) Handles picKINSYU_OFF.Click
        picKINSYU_ON.Visible = True
        SYS_SYUKIN_MODE = "1"
        pnlKINSYU.Visible = True
        txtMAI101.Focus()
        '枚数指定はテンキーボード対応
        If M_SYSF_TB(17).PARA1 = "1" Then
            picTENKEY.Visible = True
            Call picTENKEY_Click(sender, e)
        Else
            picTENKEY.Visible = False
            timCashChanger.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stops the device timer and opens the ten-key sequence.
    ''' </summary>
    Private Sub timSTART_Tick(sender As Object, e As EventArgs)
        timCashChanger.Enabled = False
        Call picTENKEY_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns to amount mode, except when SYS_SYUKIN_KUBUN is 1, where the denomination panel
    ''' stays on.
    ''' </summary>
    Private Sub picKINSYU_ON_Click(sender As Object, e As EventArgs) Handles picKINSYU_ON.Click
        If SYS_SYUKIN_KUBUN <> 1 Then
            picKINSYU_ON.Visible = False
            SYS_SYUKIN_MODE = "0"
            pnlKINSYU.Visible = False
        End If
    End Sub

    '１万円枚数入力イベント
    Private Sub txtKIN10000_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI101.KeyPress

        ' Enter moves to the next count box; only digits and Backspace can be typed. Text set by
        ' code, such as the ten-key dialog's result, is not filtered, which KINSYU_GOUKEI and
        ' btnHENKIN_Click meet by treating non-numeric text as 0.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI102.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then

            e.Handled = True
        End If
    End Sub

    '５千円枚数入力イベント
    Private Sub txtKIN5000_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI102.KeyPress

        ' Same filter; Enter goes on to txtMAI104, skipping the 2,000 yen box.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI104.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '１千円枚数入力イベント
    Private Sub txtKIN1000_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI104.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI105.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '５百円枚数入力イベント
    Private Sub txtKIN500_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI105.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI106.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '１百円枚数入力イベント
    Private Sub txtKIN100_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI106.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI107.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '５拾円枚数入力イベント
    Private Sub txtKIN50_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI107.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI108.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '１拾円枚数入力イベント
    Private Sub txtKIN10_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI108.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI109.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '５円枚数入力イベント
    Private Sub txtKIN5_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI109.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            txtMAI110.Focus()

        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '１円枚数入力イベント
    Private Sub txtKIN1_KeyPress(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMAI110.KeyPress
        ' Last box: with no Enter case, Enter falls into the filter, is swallowed, and focus stays
        ' here.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> vbBack Then
            e.Handled = True

        End If
    End Sub

    '１万円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN10000_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI101.TextChanged

        ' Each visible count box recalculates the totals on every change; txtMAI103 has no such
        ' handler.
        Call KINSYU_GOUKEI()
    End Sub

    '５千円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN5000_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI102.TextChanged
        Call KINSYU_GOUKEI()
    End Sub

    '１千円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN1000_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI104.TextChanged
        Call KINSYU_GOUKEI()
    End Sub
    '５百円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN500_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI105.TextChanged
        Call KINSYU_GOUKEI()
    End Sub
    '１百円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN100_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI106.TextChanged
        Call KINSYU_GOUKEI()
    End Sub
    '５拾円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN50_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI107.TextChanged
        Call KINSYU_GOUKEI()
    End Sub
    '１拾円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN10_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI108.TextChanged
        Call KINSYU_GOUKEI()
    End Sub
    '５円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN5_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI109.TextChanged
        Call KINSYU_GOUKEI()
    End Sub
    '１円枚数入力欄変更に伴う連動処理
    Private Sub txtKIN1_TextChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles txtMAI110.TextChanged
        Call KINSYU_GOUKEI()
    End Sub


    ''' <summary>
    ''' Recomputes each row as the denomination label's value times its count, then sums the rows
    ''' into lblGOUKEI; for example, counts of 2 for 5000 and 3 for 10 give 10000 + 30 = 10030. A
    ''' non-numeric count gives 0. A count too large for Integer makes CInt throw, and nothing in
    ''' this method catches it.
    ''' </summary>
    Private Sub KINSYU_GOUKEI()
        If START_KUBUN = 1 Then Exit Sub
        ' The sum is held in this local, not in the field of the same name, so the field stays 0.
        Dim intGOUKEI As Integer = 0                                                'チェック関数内
        Dim i As Integer
        For i = 0 To 9
            If IsNumeric(txtMAI1(i).Text) = True Then
                lblKIN1(i).Text = CInt(lblKINSYU1(i).Text) * CInt(txtMAI1(i).Text)
            Else
                lblKIN1(i).Text = "0"
            End If
            intGOUKEI = intGOUKEI + CInt(lblKIN1(i).Text)
        Next
        ' The "#,0" format groups thousands, so 10500 shows as "10,500", and zero shows as "0".
        lblGOUKEI.Text = intGOUKEI.ToString("#,0")
    End Sub

    'テンキーボード
    Private Sub picTENKEY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTENKEY.Click
        ' Opens the ten-key dialog for each count box from 10,000 yen down, skipping slot 2. Enter
        ' writes the value back, which fires TextChanged and updates the total. Any other result
        ' stops the remaining prompts and keeps the boxes already set.
        SYS_TENKEY_KBN = ""
        Dim item As Integer
        Dim i As Integer
        For i = 0 To 9
            item = i
            If item = 2 Then Continue For
            SYS_TENKEY_MSG = lblKINSYU1(item).Text & "の枚数"
            SYS_TENKEY_VAL = txtMAI1(item).Text
            SYS_BLACKBACK_FORM = "frm96テンキーボード"
            Dim f As New frm01BACKFORM
            f.ShowDialog()
            If SYS_TENKEY_RET = "Enter" Then
                txtMAI1(item).Text = SYS_TENKEY_VAL
            Else
                Exit For
            End If
        Next
    End Sub

    '釣銭機エラー設定(OFF)
    Private Sub picERROR_OFF_Click(sender As Object, e As EventArgs) Handles picERROR_OFF.Click
        ' Development-mode test switch: the visibility of the ON picture follows
        ' SYS_CASH_TEST_ERROR.
        picERROR_ON.Visible = True
        SYS_CASH_TEST_ERROR = True
    End Sub
    '釣銭機エラー設定(ON)
    Private Sub picERROR_ON_Click(sender As Object, e As EventArgs) Handles picERROR_ON.Click
        picERROR_ON.Visible = False
        SYS_CASH_TEST_ERROR = False
    End Sub

End Class
