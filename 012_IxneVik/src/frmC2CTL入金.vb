' Runs a cash-changer deposit through an OPOS control in three modes held in CCHEN_MODE: paying a
' sale ("1"), refilling the float ("2") and the deposit half of a money exchange ("3"). Load sets
' up the labels and shared totals and starts a timer. Its tick opens the device and starts deposit
' counting, after which DataEvent, or the manual btnNYUKIN entry, keeps SCN_KINGAKU and the shown
' amounts current. The complete button settles the deposit with CurrentTotal and the cancel button
' returns the cash with DepositRepay; both report to the caller through SYS_CTLTRM_RET. The form
' refuses to close until CASH_FORM_END is 1, and closing releases the device and writes the
' balance file.
Imports System.Drawing.Drawing2D
Imports AxOposCashChanger_CCO

Public Class frmC2CTL入金
    Private ERROR_KUBUN As Short

    ''' <summary>
    ''' Stays 0 while the form must stay open; each path that ends the process sets it to 1 just
    ''' before Me.Close, so FormClosing lets the close go ahead and does its cleanup.
    ''' </summary>
    Private CASH_FORM_END As Integer

    Private Sub frmC2CTL入金_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps the previous form name so FormClosing can put it back into SYS_FORM_NAME when this
        ' form ends.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        TraceOut("■■■■■　自動釣銭機　入金処理　開始　■■■■■", 0)

        ' When SYS_SELF_MODE is True, the form is pinned to the top-left corner at a fixed 1366 by
        ' 768 size.
        If SYS_SELF_MODE = True Then
            Me.Top = 0
            Me.Left = 0
            Me.Width = 1366
            Me.Height = 768
        End If

        '表面前面化
        If M_SYSF_TB(15).PARA1 = "1" Then
            Me.TopMost = True
        End If

        lblMSG.Text = "現金を投入してください。"
        btnKANRYO.Enabled = False

        '釣銭額は在高相当額を設定
        CCHEN_URIAGE = SYS_CTLTRM_KIN

        lblERRMSG.Text = ""
        SCN_KANRYO_JIKKOU = 0

        ' In mode 1, CCHEN_URIAGE is the amount due, and the remaining-amount label starts at the
        ' full amount. In mode 2, it is the current balance, and the third label shows the balance
        ' after the refill. Mode 3 hides both panels, blanks the sale fields and puts the exchange
        ' button's image on the complete button.
        Select Case CCHEN_MODE
            Case "1"    'レジ釣り処理
                lblTITLE.Text = "自動つり銭機　入金処理"
                lblMSG.ForeColor = Color.Black
                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")
                lblZANMEI.Text = "残　額"
                lblZANMEI.BackColor = Color.SteelBlue
                btnKANRYO.Enabled = False '入金額及び残額一致に設定
                btnCANCEL.Enabled = True
            Case "2"    'つり銭機のみメニュー　補充処理
                lblTITLE.Text = "自動つり銭機　つり銭補充処理"
                lblURIMEI.Text = "現在の在高"
                lblNYUMEI.Text = "現金補充額"
                lblZANMEI.Text = "補充後在高"
                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")
            Case "3"    '両替処理

                Panel2.Visible = False
                Panel3.Visible = False

                lblTITLE.Text = "自動つり銭機　両替処理（入金）"
                lblURIMEI.Text = ""
                lblNYUMEI.Text = "両替金額"
                lblZANMEI.Text = ""

                lblURIAGE.Text = ""
                lblNYUKIN.Text = 0
                lblZANKIN.Text = ""
                btnKANRYO.Image = btnRYOGAE.Image

        End Select

        '拡大率１以外ならタッチボタン画像を拡大
        If SYS_BAI_RITSU <> 1 Then
            ' For a factor such as 1.5, both touch-button images are enlarged by that factor with
            ' bicubic interpolation before resizeForm scales this form against frm00MAIN.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnKANRYO.Image = Magnify(btnKANRYO.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        CCHEN_NYUKIN_BACK = CCHEN_NYUKIN

        ' The result defaults to "CANCEL", so any close that never reaches an explicit "OK" or
        ' "ERROR" reports a cancellation. The amounts are zeroed so an earlier deposit figure is
        ' not carried into this one.
        SYS_CTLTRM_RET = "CANCEL"

        SCN_KINGAKU = 0

        SYS_CASH_NYUKIN = 0

        SYS_CASH_URIAGE = 0

        ' Opening the device is left to the timer, so Load finishes and the form is on screen
        ' before the device is opened.
        timCashChanger.Enabled = True


    End Sub

    Private Sub timCashChanger_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timCashChanger.Tick

        ' Stopped first so the open-and-start sequence runs only once per form.
        timCashChanger.Enabled = False

        ' Cleared until the open succeeds, so FormClosing and the cancel button skip Closure and
        ' DepositRepay when the device was never opened.
        SYS_CASHCAENGER_OPEN = False

        If CashChanger_Open(Me.AxOPOSCashChanger1) = False Then

            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "オープンに失敗しました。"
            frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
            frm91KAKUNIN_MSG3 = "外れていないか確認して下さい。"

            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim frmBACK As New frm01BACKFORM
            frmBACK.ShowDialog()         '親COMMONフォームモーダル起動

            ' After a failed open, the error is shown modally through frm01BACKFORM and the form
            ' closes with SYS_CTLTRM_RET still "CANCEL".
            CASH_FORM_END = 1
            Me.Close()
            Exit Sub

        End If

        SYS_CASHCAENGER_OPEN = True

        ' A failed deposit start shows the error but leaves the form open with the device open, so
        ' the operator can still cancel.
        If CashChanger_DepositCounting(Me.AxOPOSCashChanger1) = False Then

            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "現金投入指示が失敗しました。"
            frm91KAKUNIN_MSG2 = GRY_EMSG
            frm91KAKUNIN_MSG3 = GRY_EMS2

            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim frmBACK As New frm01BACKFORM
            frmBACK.ShowDialog()         '親COMMONフォームモーダル起動

        End If

        '開発モード起動時
        If SYS_KAIHATSU_MODE = True Then
            ' In development mode, the manual entry panel is shown so amounts can be fed through
            ' btnNYUKIN_Click without inserting cash.
            pnlNYUKIN.Visible = True
        End If

    End Sub

    Private Sub frm62CashNyukin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If CASH_FORM_END = 0 Then
            'Alt-F4でのダイレクト終了をキャンセル
            e.Cancel = True
        Else

            ' Closure is tried only while the device is open, and the flag is cleared only when
            ' Closure reports success.
            If SYS_CASHCAENGER_OPEN = True Then
                If CashChanger_Closure(AxOPOSCashChanger1) = True Then
                    SYS_CASHCAENGER_OPEN = False
                End If
            End If

            '釣銭在高ファイル書き込み
            CashChanger_RSVFILE_WRITE()

            SYS_FORM_NAME = SYS_FORM_NAME_SAV2

        End If

    End Sub

    Private Sub btnKANRYO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKANRYO.Click

        ' Set on the first touch and cleared in Load or after a failed total, so later touches
        ' return here until then.
        If SCN_KANRYO_JIKKOU = 1 Then
            Call TraceOut("入金完了ボタン２度タッチ回避", 0)
            Exit Sub
        Else
            SCN_KANRYO_JIKKOU = 1    '押下した時に設定： ２度押し防止フラグ
        End If

        Call TraceOut("入金完了ボタンタッチ", 0)

        Try

            lblERRMSG.Text = ""

            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            TraceOut("入金完了ボタン押下　CCHEN_MODE=" & CCHEN_MODE, 0)

            ' SCN_KINGAKU holds the last total reported by DataEvent or btnNYUKIN. Copying it
            ' freezes the deposit used by the checks below.
            CCHEN_NYUKIN = SCN_KINGAKU     '入金額

            Select Case CCHEN_MODE
                Case "1"    'レジつり銭

                    TraceOut("入金完了ボタン押下　売上=" & CCHEN_URIAGE & " 入金=" & SCN_KINGAKU, 0)

                    '入金額不足チェック
                    If CCHEN_URIAGE > CCHEN_NYUKIN Then
                        ' For example, with 1,200 due and 1,000 inserted, the terminal beeps,
                        ' shows the shortage and re-enables both buttons while the deposit stays
                        ' open.
                        SPKBEEP(4)
                        lblERRMSG.Text = "入金額が不足しています"
                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                        Exit Sub
                    End If

                    TraceOut("■■CashChanger:現計処理（CurrentTotal）", 0)

                    ' If the total fails, the operator sees two dialogs, the second saying the
                    ' cash will be returned. The form then closes with "ERROR".
                    If CashChanger_CurrentTotal(AxOPOSCashChanger1, 0) = False Then

                        TraceOut("■■CashChanger:現計処理　失敗", 0)
                        TraceOut("■■" & GRY_EMSG, 0)

                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "現計処理に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmBACK As New frm01BACKFORM
                        frmBACK.ShowDialog()         '親COMMONフォームモーダル起動

                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "お預かりした現金を返金します。"
                        frm91KAKUNIN_MSG2 = "返金が終了したら、この処理を中止して"
                        frm91KAKUNIN_MSG3 = "不足した釣銭を補充後に、再操作してください。"

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmBACK2 As New frm01BACKFORM
                        frmBACK2.ShowDialog()         '親COMMONフォームモーダル起動

                        SYS_CTLTRM_RET = "ERROR"

                        CASH_FORM_END = 1

                        Me.Close()

                    Else
                        TraceOut("■■CashChanger:現計処理　成功", 0)

                        SYS_CTLTRM_RET = "OK"

                        ' Change is the deposit minus the amount due, e.g. 2,000 − 1,200 = 800.
                        ' This method only records it in CCHEN_OTSURI for the caller.
                        CCHEN_OTSURI = CCHEN_NYUKIN - CCHEN_URIAGE

                        TraceOut("■■CashChanger:　売　上=" & CCHEN_URIAGE, 0)
                        TraceOut("■■CashChanger:　入　金=" & CCHEN_NYUKIN, 0)
                        TraceOut("■■CashChanger:　お釣り=" & CCHEN_OTSURI, 0)

                        TraceOut("■■■■■　自動釣銭機　入金処理　完了　■■■■■|", 0)

                        SYS_CTLTRM_RET = "OK"

                        CASH_FORM_END = 1

                        Me.Close()

                    End If

                Case "2", "3"    'つり銭補充、両替

                    ' In modes 2 and 3, a failed total re-enables both buttons and clears the
                    ' double-touch flag, so the operator can retry or cancel.
                    If CashChanger_CurrentTotal(AxOPOSCashChanger1, 1) = False Then

                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "現計処理に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmBACK As New frm01BACKFORM
                        frmBACK.ShowDialog()         '親COMMONフォームモーダル起動

                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                        SCN_KANRYO_JIKKOU = 0

                    Else
                        If CCHEN_MODE = "2" Then
                            SYS_CTLTRM_RET = "OK"

                            TraceOut("入金終了 |NYUKIN=" & CCHEN_NYUKIN, 0)
                            TraceOut("----------", 0)

                            CASH_FORM_END = 1

                            Me.Close()
                        Else    '両替

                            ' For an exchange, the device is closed here before the payout form
                            ' runs, so the later FormClosing sees the flag cleared and does not
                            ' call Closure again.
                            If SYS_CASHCAENGER_OPEN = True Then
                                If CashChanger_Closure(AxOPOSCashChanger1) = True Then
                                    SYS_CASHCAENGER_OPEN = False
                                End If
                            End If

                            ' PARA2 of the 67th system-table entry picks which payout form
                            ' frm01BACKFORM opens.
                            If M_SYSF_TB(67).PARA2 = "1" Then
                                SYS_BLACKBACK_FORM = "frmD3LBM出金"
                            Else
                                SYS_BLACKBACK_FORM = "frmC3CTL出金"
                            End If

                            SYS_CTL_SYUKIN = "両替"

                            SYS_SYUKIN_KUBUN = 0
                            SYS_SYUKIN_MODE = "0"
                            ' The deposited amount becomes the amount the payout form pays back
                            ' out as the exchange.
                            SYS_SYUKIN_HENKIN = CCHEN_NYUKIN
                            Dim frmBACK As New frm01BACKFORM
                            frmBACK.ShowDialog()          '前フォームに戻る

                            CASH_FORM_END = 1
                            Me.Close()
                        End If

                    End If

            End Select

        Catch ex As Exception
            ERROR_MESSAGE("", "btnKANRYO_Click", ex.Message)
        End Try
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click

        Try

            TraceOut("入金中止ボタンクリック", 0)
            ' Remembers whether the complete button was enabled, so a failed cancel can restore it
            ' exactly as it was.
            Dim blnKANRYO As Boolean = btnKANRYO.Enabled
            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            ' With the device open, the form closes only after DepositRepay succeeds. Without an
            ' open device, there is nothing to return, so it closes at once.
            If SYS_CASHCAENGER_OPEN = True Then

                If CashChanger_DepositRepay(AxOPOSCashChanger1) = True Then

                    CASH_FORM_END = 1

                    SYS_CTLTRM_RET = "CANCEL"

                    Me.Close()

                Else

                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "入金処理の中止に失敗しました。"
                    frm91KAKUNIN_MSG2 = GRY_EMSG
                    frm91KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()         '親COMMONフォームモーダル起動

                    btnKANRYO.Enabled = blnKANRYO
                    btnCANCEL.Enabled = True

                End If

            Else

                CASH_FORM_END = 1

                SYS_CTLTRM_RET = "CANCEL"

                Me.Close()

            End If

        Catch ex As Exception
            ERROR_MESSAGE("", "btnCANCEL_Click", ex.Message)
        End Try

    End Sub

    Private Sub btnCANCEL_GotFocus(sender As Object, e As EventArgs) Handles btnCANCEL.GotFocus
        btnCANCEL.BackColor = Color.Pink
    End Sub

    Private Sub btnCANCEL_LostFocus(sender As Object, e As EventArgs) Handles btnCANCEL.LostFocus
        btnCANCEL.BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' Forwards to the main handler, so the same double-touch guard and checks apply.
    ''' </summary>
    Private Sub btnKANRYO2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        btnKANRYO_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Forwards to the main cancel handler, so cash return and closing follow the same path.
    ''' </summary>
    Private Sub btnCANCEL2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        btnCANCEL_Click(sender, e)

    End Sub

    Private Sub timKANRYO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim HENKIN_FILE_NAME As String

        ' A SUBKAN.txt file under the FIL folder acts as a completion request. It is deleted
        ' before the complete logic runs, so one file triggers one completion.
        HENKIN_FILE_NAME = SYS_SYS_PATH & "\FIL\SUBKAN.txt"

        ' ファイルが存在しない場合は終了
        If System.IO.File.Exists(HENKIN_FILE_NAME) = False Then

        Else
            System.IO.File.Delete(HENKIN_FILE_NAME)

            btnKANRYO_Click(sender, e)

        End If

    End Sub

    Private Sub AxOPOSCashChanger1_DataEvent(sender As Object, e As _IOPOSCashChangerEvents_DataEventEvent) Handles AxOPOSCashChanger1.DataEvent

        Dim INL_KINGAKU As Integer

        TraceOut("預かり金額の通知", 0)

        ' DepositAmount is the running total inserted so far, not the last coin or note. Each
        ' event therefore replaces the shown amount rather than adding to it.
        INL_KINGAKU = AxOPOSCashChanger1.DepositAmount

        TraceOut("DepositAmount:" & INL_KINGAKU, 0)
        '預かり金額表示
        lblNYUKIN.Text = INL_KINGAKU.ToString("#,0")
        'SUBDSP連携用
        SYS_SUBDSP_AZUKN = INL_KINGAKU

        'スキャナ読込金額
        SCN_KINGAKU = INL_KINGAKU

        Select Case CCHEN_MODE
            Case "1"    'レジつり銭処理

                ' For example, with 1,200 due and 1,500 inserted, completion is enabled and
                ' focused, and the label switches to change showing 300. With 1,000 inserted, the
                ' remaining 200 is shown instead.
                If CCHEN_URIAGE <= INL_KINGAKU Then
                    btnKANRYO.Enabled = True
                    btnKANRYO.Focus()
                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red
                    lblZANKIN.Text = (INL_KINGAKU - CCHEN_URIAGE).ToString("#,0")
                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - INL_KINGAKU).ToString("#,0")
                End If

            Case "2", "3"    'つり銭補充処理、両替処理

                ' Refill and exchange show the balance plus the deposit, e.g. 50,000 + 10,000 =
                ' 60,000. Any amount, even zero, enables completion.
                lblZANKIN.Text = (CCHEN_URIAGE + INL_KINGAKU).ToString("#,0")
                btnKANRYO.Enabled = True

        End Select

    End Sub

    Private Sub btnNYUKIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNYUKIN.Click

        Dim INL_KINGAKU As Integer

        ' The text is converted to Integer implicitly, so it must hold a whole number. The display
        ' logic after it is the same as in DataEvent.
        INL_KINGAKU = txtNYUKIN.Text
        '預かり金額表示
        lblNYUKIN.Text = INL_KINGAKU.ToString("#,0")
        'SUBDSP連携用
        SYS_SUBDSP_AZUKN = INL_KINGAKU

        'スキャナ読込金額
        SCN_KINGAKU = INL_KINGAKU

        Select Case CCHEN_MODE
            Case "1"    'レジつり銭処理

                If CCHEN_URIAGE <= INL_KINGAKU Then
                    btnKANRYO.Enabled = True
                    btnKANRYO.Focus()
                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red
                    lblZANKIN.Text = (INL_KINGAKU - CCHEN_URIAGE).ToString("#,0")
                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - INL_KINGAKU).ToString("#,0")
                End If

            Case "2", "3"    'つり銭補充処理、両替処理

                lblZANKIN.Text = (CCHEN_URIAGE + INL_KINGAKU).ToString("#,0")
                btnKANRYO.Enabled = True

        End Select


    End Sub

    Private Sub picERROR_OFF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picERROR_OFF.Click
        ' The two pictures toggle SYS_CASH_TEST_ERROR. picERROR_ON is visible exactly while the
        ' flag is set.
        picERROR_ON.Visible = True

        SYS_CASH_TEST_ERROR = True

    End Sub

    Private Sub picERROR_ON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picERROR_ON.Click
        picERROR_ON.Visible = False

        SYS_CASH_TEST_ERROR = False

    End Sub
End Class
