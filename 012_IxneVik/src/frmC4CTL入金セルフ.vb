''' <summary>
''' A deposit screen for an OPOS cash changer. On load it lays out its controls from configuration
''' and from the mode in CCHEN_MODE. A one-shot timer then opens the device and starts deposit
''' counting. Each device DataEvent stores the running deposit in SCN_KINGAKU and refreshes the
''' balances, and completion ends the deposit with CurrentTotal; in mode "3" it then hands the same
''' amount to a payout form. Cancel repays the deposit, and the form may close only after a handler
''' sets CASH_FORM_END to 1, at which point it releases the device, writes the changer file and
''' restores SYS_FORM_NAME.
''' </summary>
Public Class frmC4CTL入金セルフ

    Private ERROR_KUBUN As Int16
    ''' <summary>
    ''' Close gate: while it is 0, FormClosing cancels every close attempt, so each path that means
    ''' to close sets it to 1 before calling Me.Close.
    ''' </summary>
    Private CASH_FORM_END As Integer
    ''' <summary>
    ''' Set on load from M_SYSF_TB(64).PARA1: 1 for "100%-100%" and 0.67 for "150%-100%"; any other
    ''' value leaves it 0.
    ''' </summary>
    Private KAKUDAI_RITSU As Double
    ''' <summary>
    ''' The caller's form name is saved in SYS_FORM_NAME_SAV2 so FormClosing can put it back. The
    ''' handler ends by enabling the timer, so the device is opened on the first tick after load
    ''' rather than inside Load.
    ''' </summary>
    Private Sub frmC4入金セルフ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        Call TraceOut("■■■■■　自動釣銭機　入金セルフ処理　開始　■■■■■", 0)

        lblTITLE.Text = "セルフ入金機　入金処理"
        lblMSG.Text = "現金を投入してください"
        lblERRMSG.Text = ""

        'SCN_KANRYO_JIKKOU
        ' 0=完了（釣銭機）ボタン以外の処理の場合
        ' 1=完了（釣銭機）DEPOSIT　RMEPAY処理中
        ' 2＝返金中のFORM CLOSEの状態
        SCN_KANRYO_JIKKOU = 0

        Dim LEFT_START As Integer
        Dim BTN_WID As Integer

        ' When M_SYSF_TB(57).PARA1 is "1", a compact layout stacks the buttons at the left edge,
        ' 80 wide, with shorter texts and fonts copied from lblMINI and lblMINI2; for example
        ' btnKANRYO lands at Top 500, which is 420 plus 80.
        If M_SYSF_TB(57).PARA1 = "1" Then

            '<小フォント設定>　・・・旧フォント　MSPゴシック・小さ目

            LEFT_START = 0
            BTN_WID = 80

            lblTITLE.Text = "入金処理"
            lblTITLE.Left = LEFT_START
            lblTITLE.Font = lblMINI2.Font


            lblMSG.Text = "現金投入"
            lblMSG.Left = LEFT_START
            lblMSG.Font = lblMINI2.Font

            Panel1.Left = BTN_WID

            Panel5.Left = LEFT_START
            btnCANCEL.Top = 420
            btnCANCEL.Left = LEFT_START
            btnCANCEL.Width = BTN_WID

            btnKANRYO.Top = btnCANCEL.Top + BTN_WID
            btnKANRYO.Left = LEFT_START
            btnKANRYO.Width = BTN_WID

            lblURIMEI.Text = "請求額"
            lblURIMEI.Font = lblMINI2.Font
            lblNYUMEI.Text = "入金額"
            lblNYUMEI.Font = lblMINI2.Font
            lblZANMEI.Text = "残　額"
            lblZANMEI.Font = lblMINI2.Font


            lblURIAGE.Font = lblMINI.Font
            lblNYUKIN.Font = lblMINI.Font
            lblZANKIN.Font = lblMINI.Font

            lblURIMEI.Width = BTN_WID
            lblNYUMEI.Width = BTN_WID
            lblZANMEI.Width = BTN_WID


            lblURIAGE.Width = BTN_WID + 3
            lblNYUKIN.Width = BTN_WID + 3
            lblZANKIN.Width = BTN_WID + 3

            Panel5.Width = BTN_WID - 2

        End If

        ' Panel2 is laid over Panel1, so whichever panel the scale setting shows sits in the same
        ' place.
        Panel2.Top = Panel1.Top
        Panel2.Left = Panel1.Left

        ' The first character of M_SYSF_TB(65).PARA2 picks the display: "0" is 800x600 and "1" is
        ' 1280x800, while any other character leaves DSP_WIDTH and DSP_HEIGHT unchanged. Left is
        ' SYS_TSURISEN_WIDTH minus Panel1.Left, so Panel1 starts at that screen x.
        Select Case Mid(M_SYSF_TB(65).PARA2, 1, 1)

            Case "0"
                DSP_WIDTH = 800
                DSP_HEIGHT = 600

                Me.Top = 0
                Me.Left = SYS_TSURISEN_WIDTH - Panel1.Left
                Me.Height = frm00MAIN.Height
                Me.Width = DSP_WIDTH + Panel1.Left

                lblMSG1.Width = 775

                pnlKINGAKU.Top = 170
                pnlKINGAKU.Left = 70

                ' The completion picture goes 30 pixels below the amount panel, right-aligned with
                ' it.
                picKANRYO2.Top = pnlKINGAKU.Top + pnlKINGAKU.Height + 30
                picKANRYO2.Left = pnlKINGAKU.Left + pnlKINGAKU.Width - picKANRYO2.Width

                Select Case M_SYSF_TB(64).PARA1
                    Case "150%-100%"
                        lblMSG1_2.Width = lblMSG1.Width * 0.67
                        pnlKINGAKU2.Top = pnlKINGAKU.Top * 0.67
                        pnlKINGAKU2.Left = pnlKINGAKU.Left * 0.67
                        picKANRYO2_2.Top = pnlKINGAKU2.Top + pnlKINGAKU2.Height + 20
                        picKANRYO2_2.Left = pnlKINGAKU2.Left + pnlKINGAKU2.Width - picKANRYO2_2.Width
                End Select

            Case "1"
                DSP_WIDTH = 1280     '表示ピクセル
                DSP_HEIGHT = 800
                If SYS_KAIHATSU_MODE = True Then
                    ' In development mode the form is 100 pixels shorter than the display, 700
                    ' instead of 800.
                    Me.Height = DSP_HEIGHT - 100
                Else
                    Me.Height = DSP_HEIGHT
                End If
                Me.Width = DSP_WIDTH + 368     '368=HELPボタン

                Me.Top = 0
                Me.Left = SYS_TSURISEN_WIDTH - Panel1.Left

                lblMSG1.Width = 1200

                pnlKINGAKU.Top = 270
                pnlKINGAKU.Left = 312

                picKANRYO2.Top = pnlKINGAKU.Top + pnlKINGAKU.Height + 30
                picKANRYO2.Left = pnlKINGAKU.Left + pnlKINGAKU.Width - picKANRYO2.Width

                Select Case M_SYSF_TB(64).PARA1
                    Case "150%-100%"
                        lblMSG1_2.Width = lblMSG1.Width * 0.67
                        ' The scaled panel's positions are 0.67 of the full-size ones; at
                        ' 1280x800, pnlKINGAKU at (312, 270) puts pnlKINGAKU2 at about (209, 181)
                        ' after Integer rounding.
                        pnlKINGAKU2.Top = pnlKINGAKU.Top * 0.67
                        pnlKINGAKU2.Left = pnlKINGAKU.Left * 0.67
                        picKANRYO2_2.Top = pnlKINGAKU2.Top + pnlKINGAKU2.Height + 20
                        picKANRYO2_2.Left = pnlKINGAKU2.Left + pnlKINGAKU2.Width - picKANRYO2_2.Width
                End Select

        End Select

        ' Only one of the two panels is made visible, and it is sized to the chosen display.
        Select Case M_SYSF_TB(64).PARA1

            Case "100%-100%"
                KAKUDAI_RITSU = 1
                Panel1.Visible = True
                Panel2.Visible = False

                Panel1.Width = DSP_WIDTH
                Panel1.Height = DSP_HEIGHT

            Case "150%-100%"   '500*375ピクセル

                KAKUDAI_RITSU = 0.67
                Panel1.Visible = False
                Panel2.Visible = True

                Panel2.Width = DSP_WIDTH
                Panel2.Height = DSP_HEIGHT

        End Select

        ' Completion stays disabled until DataEvent reports a deposit, or until manual entry in
        ' development mode.
        btnKANRYO.Enabled = False
        lblERRMSG.Top = 738

        ' CCHEN_URIAGE is the base figure. In mode "1" the deposit must reach it, in mode "2" the
        ' deposit is added to it, and mode "3" hides it.
        CCHEN_URIAGE = SYS_CTLTRM_KIN

        lblMSG1.Text = "入金機に現金を投入してください"

        picKANRYO2.Visible = False
        picKANRYO2_2.Visible = False
        ' Every mode starts the deposited figure at 0. Modes "1" and "2" start the third figure
        ' equal to CCHEN_URIAGE. Mode "3" blanks the outer figures and shows the completion
        ' picture at once; its completion path makes no amount check.
        Select Case CCHEN_MODE

            Case "1"
                'レジから自動つり銭機を操作する（手動釣銭機からの連動）場合・現計処理をする

                lblMSG.ForeColor = Color.Black

                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")

                ' The labels with suffix 2 are the second-monitor copies, and they carry a leading
                ' backslash before each amount.
                lblURIAGE2.Text = "\" & CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN2.Text = "\0"
                lblZANKIN2.Text = "\" & CCHEN_URIAGE.ToString("#,0")

                lblZANMEI.Text = "残　額"
                lblZANMEI.BackColor = Color.SteelBlue

                btnKANRYO.Enabled = False
                picKANRYO2.Visible = False
                picKANRYO2_2.Visible = False
                btnCANCEL.Enabled = True

            Case "2"
                '入金機単体の場合
                'OPOS上限入金額を超えた場合の追加入金処理

                lblURIMEI.Text = "現在の在高"
                lblNYUMEI.Text = "現金補充額"
                lblZANMEI.Text = "補充後在高"

                lblURIMEI2.Text = "現在の在高"
                lblNYUMEI2.Text = "現金補充額"
                lblZANMEI2.Text = "補充後在高"

                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")

                lblURIAGE2.Text = "\" & CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN2.Text = "\0"
                lblZANKIN2.Text = "\" & CCHEN_URIAGE.ToString("#,0")

            Case "3"
                '両替処理
                'レジから自動つり銭機を操作する（両替の場合）

                If Panel1.Visible Then Panel2.Visible = False

                lblTITLE.Text = "自動つり銭機　両替処理"

                lblURIMEI.Text = ""
                lblNYUMEI.Text = "両替金額"
                lblNYUMEI2.Text = "両替金額"
                lblZANMEI.Text = ""


                lblURIAGE2.Text = ""
                lblNYUKIN2.Text = 0
                lblZANKIN2.Text = ""


                lblURIAGE2_2.Text = ""
                lblNYUKIN2_2.Text = 0
                lblZANKIN2_2.Text = ""

                btnKANRYO.Image = btnRYOGAE.Image

                'サブモニタ向けに、両替の場合は減らさない
                lblURIMEI2.Visible = False
                lblZANMEI2.Visible = False
                lblURIAGE2.Visible = False
                lblZANKIN2.Visible = False

                Panel3.Top = 14
                Panel3.Left = 42
                Panel3.Visible = True

                Panel4.Top = 14 + 109
                Panel4.Left = 42
                Panel4.Visible = True

                picKANRYO2.Visible = True
                picKANRYO2_2.Visible = True

        End Select


        ' The _2_2 labels mirror the 2 labels so both panels show the same figures.
        lblURIAGE2_2.Text = lblURIAGE2.Text
        lblNYUKIN2_2.Text = lblNYUKIN2.Text
        lblZANKIN2_2.Text = lblZANKIN2.Text

        '返金処理用レジ操作のセーブ

        CCHEN_NYUKIN_BACK = CCHEN_NYUKIN


        ' The result defaults to "CANCEL", so a close that sets nothing else, such as a failed
        ' device open, reports a cancel.
        SYS_CTLTRM_RET = "CANCEL"

        ' SCN_KINGAKU is the deposit total that completion reads, so it must start at 0 before any
        ' DataEvent arrives.
        SYS_CASH_NYUKIN = 0
        SYS_CASH_URIAGE = 0
        SCN_KINGAKU = 0

        timCashChanger.Enabled = True

    End Sub

    ''' <summary>
    ''' The timer disables itself first so the open runs only once. If the open fails, the error
    ''' dialog appears and the form closes. If only the deposit start fails, the dialog appears but
    ''' the form stays open with the device marked open, so cancel will go through DepositRepay.
    ''' </summary>
    Private Sub timCashChanger_Tick(sender As Object, e As EventArgs) Handles timCashChanger.Tick

        timCashChanger.Enabled = False


        If CashChanger_Open(AxOPOSCashChanger1) = False Then
            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "オープンに失敗しました。"
            frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
            frm91KAKUNIN_MSG3 = "外れていないか確認して下さい。"
            ' SYS_BLACKBACK_FORM names the dialog that frm01BACKFORM hosts; the three frm91KAKUNIN
            ' variables carry its title and message lines.
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim objForm = New frm01BACKFORM
            objForm.ShowDialog()

            CASH_FORM_END = 1
            Me.Close()
            Exit Sub
        End If

        SYS_CASHCAENGER_OPEN = True

        If CashChanger_DepositCounting(AxOPOSCashChanger1) = False Then
            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
            frm91KAKUNIN_MSG1 = "現金投入指示が失敗しました。"
            frm91KAKUNIN_MSG2 = GRY_EMSG
            frm91KAKUNIN_MSG3 = GRY_EMS2
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim objForm = New frm01BACKFORM
            objForm.ShowDialog()
        End If

        ' Development mode shows pnlNYUKIN so a deposit can be typed and applied through
        ' btnNYUKIN.
        If SYS_KAIHATSU_MODE = True Then
            pnlNYUKIN.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' When CASH_FORM_END is 0 the close is refused. Otherwise the device is closed if still open,
    ''' and the open flag is cleared only if Closure succeeds. The changer file is written on every
    ''' allowed close.
    ''' </summary>
    Private Sub frm62CashNyukin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If CASH_FORM_END = 0 Then
            e.Cancel = True
        Else
            If SYS_CASHCAENGER_OPEN Then
                If CashChanger_Closure(AxOPOSCashChanger1) Then
                    SYS_CASHCAENGER_OPEN = False
                End If
            End If
            '入金機の外部ファイルを書き込む
            Call CashChanger_RSVFILE_WRITE()

            SYS_FORM_NAME = SYS_FORM_NAME_SAV2
        End If
    End Sub


    ''' <summary>
    ''' SCN_KANRYO_JIKKOU is set to 1 on entry, so a second tap, including one from either
    ''' completion picture, is ignored. Every path that keeps the form open resets it to 0.
    ''' </summary>
    Private Sub btnKANRYO_Click(sender As Object, e As EventArgs) Handles btnKANRYO.Click
        If SCN_KANRYO_JIKKOU = 1 Then
            TraceOut("入金完了ボタン２度タッチ回避", 0)
            Exit Sub
        Else
            SCN_KANRYO_JIKKOU = 1

        End If

        Try

            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            TraceOut("■■CashChanger:入金完了ボタン押下　CCHEN_MODE=" & CCHEN_MODE, 0)

            ' The deposit is copied before the mode checks, so even the shortfall path leaves
            ' CCHEN_NYUKIN updated.
            CCHEN_NYUKIN = SCN_KINGAKU

            Select Case CCHEN_MODE

                Case "1"         'CASE "1"はレジ操作より入金機起動

                    ' Mode "1" needs the deposit to cover CCHEN_URIAGE. With 1,500 owed and 1,000
                    ' deposited it beeps, shows the shortfall and re-enables the buttons; with
                    ' 2,000 deposited it goes on.
                    If CCHEN_URIAGE > SCN_KINGAKU Then
                        TraceOut("■■CashChanger:　売　上=" & CCHEN_URIAGE, 0)
                        TraceOut("■■CashChanger:　入　金=" & CCHEN_NYUKIN, 0)
                        Call SPKBEEP(4)
                        lblERRMSG.Text = "入金額が不足しています"

                        btnKANRYO.Enabled = True
                        picKANRYO2.Visible = False
                        picKANRYO2_2.Visible = False
                        btnCANCEL.Enabled = True
                        SCN_KANRYO_JIKKOU = 0
                        Exit Sub
                    End If


                    TraceOut("■■CashChanger:現計処理（CurrentTotal）", 0)

                    ' Mode "1" passes 0 to CurrentTotal, while modes "2" and "3" pass 1. On
                    ' failure in mode "1" two dialogs run in turn, the result becomes "ERROR" and
                    ' the form closes.
                    If CashChanger_CurrentTotal(AxOPOSCashChanger1, 0) = False Then

                        TraceOut("■■CashChanger:現計処理　失敗", 0)
                        TraceOut("■■" & GRY_EMSG, 0)
                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "現計処理に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim objForm = New frm01BACKFORM
                        objForm.ShowDialog()


                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "お預かりした現金を返金します。"
                        frm91KAKUNIN_MSG2 = "返金が終了したら、この処理を中止して"
                        frm91KAKUNIN_MSG3 = "不足した釣銭を補充後に、再操作してください。"
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim objForm2 = New frm01BACKFORM
                        objForm2.ShowDialog()


                        SYS_CTLTRM_RET = "ERROR"
                        CASH_FORM_END = 1
                        Me.Close()
                        Exit Sub


                    End If

                    TraceOut("■■CashChanger:現計処理　成功", 0)
                    SYS_CTLTRM_RET = "OK"

                    ' Change is the deposit minus the amount; for example 2,000 minus 1,500 gives
                    ' 500, left in CCHEN_OTSURI for the caller.
                    CCHEN_OTSURI = CCHEN_NYUKIN - CCHEN_URIAGE

                    TraceOut("■■CashChanger:　売　上=" & CCHEN_URIAGE, 0)
                    TraceOut("■■CashChanger:　入　金=" & CCHEN_NYUKIN, 0)
                    TraceOut("■■CashChanger:　お釣り=" & CCHEN_OTSURI, 0)
                    TraceOut("■■■■■　自動釣銭機　入金処理　完了　■■■■■|", 0)
                    CASH_FORM_END = 1
                    Me.Close()
                    '入金完了

                Case "2", "3"            '単体入金機・両替の場合

                    ' In modes "2" and "3" a CurrentTotal failure keeps the form open with both
                    ' buttons working again, instead of closing as mode "1" does.
                    If CashChanger_CurrentTotal(AxOPOSCashChanger1, 1) = False Then

                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "現計処理に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim objForm = New frm01BACKFORM
                        objForm.ShowDialog()

                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                        SCN_KANRYO_JIKKOU = 0
                        Exit Sub

                    End If


                    ' Mode "2" ends here with "OK", and only mode "3" goes on to the payout.
                    If CCHEN_MODE = "2" Then
                        SYS_CTLTRM_RET = "OK"
                        TraceOut("入金終了 " & "|NYUKIN=" & CCHEN_NYUKIN, 0)
                        TraceOut("----------", 0)
                        CASH_FORM_END = 1
                        Me.Close()
                        Exit Sub
                    End If


                    ' The device is closed before the payout form is shown. If Closure succeeds
                    ' the flag is false, so FormClosing skips closing it again.
                    If SYS_CASHCAENGER_OPEN Then
                        If CashChanger_Closure(AxOPOSCashChanger1) Then
                            SYS_CASHCAENGER_OPEN = False
                        End If
                    End If


                    '入金処理が終わったら、出金処理を開始する。

                    If M_SYSF_TB(67).PARA2 = "1" Then
                        SYS_BLACKBACK_FORM = "frmD3LBM出金"
                    Else
                        SYS_BLACKBACK_FORM = "frmC3CTL出金"
                    End If


                    SYS_CTL_SYUKIN = "両替"
                    SYS_SYUKIN_KUBUN = 0
                    SYS_SYUKIN_MODE = "0"
                    SYS_SYUKIN_HENKIN = CCHEN_NYUKIN


                    Dim objForm3 = New frm01BACKFORM
                    objForm3.ShowDialog()

                    CASH_FORM_END = 1
                    Me.Close()

            End Select

        Catch ex As Exception
            ERROR_MESSAGE("", "btnKANRYO_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The picture hides itself and then runs the same completion handler, so the double-tap guard
    ''' applies here too.
    ''' </summary>
    Private Sub picKANRYO2_Click(sender As Object, e As EventArgs) Handles picKANRYO2.Click
        picKANRYO2.Visible = False
        TraceOut("■■CashChanger:サブモニタ／入金完了ボタン押下", 0)
        btnKANRYO_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Second-panel copy of the picture button; it hides itself and shares the same guard.
    ''' </summary>
    Private Sub picKANRYO2_2_Click(sender As Object, e As EventArgs) Handles picKANRYO2_2.Click
        picKANRYO2_2.Visible = False
        TraceOut("■■CashChanger:サブモニタ／入金完了ボタン押下", 0)
        btnKANRYO_Click(sender, e)
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Try
            ' The completion button's state is saved so a failed repay can restore it exactly as
            ' it was.
            Dim blnKANRYO As Boolean = btnKANRYO.Enabled
            btnKANRYO.Enabled = False
            picKANRYO2.Visible = False
            picKANRYO2_2.Visible = False
            btnCANCEL.Enabled = False

            ' Cash goes back through DepositRepay only when the device was opened. The form closes
            ' only if the repay succeeds; otherwise it stays open and both buttons work again.
            If SYS_CASHCAENGER_OPEN Then
                TraceOut("入金処理　中止　DepositRepay", 0)
                If CashChanger_DepositRepay(AxOPOSCashChanger1) Then
                    TraceOut("入金中止 " & "|", 0)
                    TraceOut("----------", 0)
                    SYS_CTLTRM_RET = "CANCEL"
                    CASH_FORM_END = 1
                    Me.Close()
                    Exit Sub
                Else
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "入金処理の中止に失敗しました。"
                    frm91KAKUNIN_MSG2 = GRY_EMSG
                    frm91KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim objForm = New frm01BACKFORM
                    objForm.ShowDialog()
                    btnKANRYO.Enabled = blnKANRYO
                    btnCANCEL.Enabled = True
                    Exit Sub
                End If

            Else
                TraceOut("入金処理　中止", 0)
                CASH_FORM_END = 1
                SYS_CTLTRM_RET = "CANCEL"
                Me.Close()
                Exit Sub
            End If

        Catch ex As Exception
            ERROR_MESSAGE("", "btnCANCEL_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The cancel button turns pink while it has focus, and LostFocus turns it back.
    ''' </summary>
    Private Sub btnCANCEL_GotFocus(sender As Object, e As EventArgs) Handles btnCANCEL.GotFocus
        btnCANCEL.BackColor = Color.Pink
    End Sub

    Private Sub btnCANCEL_LostFocus(sender As Object, e As EventArgs) Handles btnCANCEL.LostFocus
        btnCANCEL.BackColor = System.Drawing.SystemColors.Control
    End Sub


    ''' <summary>
    ''' DepositAmount is the running total, so each event replaces SCN_KINGAKU instead of adding to
    ''' it, and the same value is sent to the sub display through SYS_SUBDSP_AZUKN.
    ''' </summary>
    Private Sub AxOPOSCashChanger1_DataEvent(sender As Object, e As AxOposCashChanger_CCO._IOPOSCashChangerEvents_DataEventEvent) Handles AxOPOSCashChanger1.DataEvent

        TraceOut("■■CashChanger:預かり金額の通知", 0)
        Dim iTmp As Integer
        iTmp = AxOPOSCashChanger1.DepositAmount

        TraceOut("■■CashChanger:DepositAmount=" & iTmp, 0)

        SCN_KINGAKU = iTmp
        btnKANRYO.Enabled = True
        lblNYUKIN.Text = iTmp.ToString("#,0")
        lblNYUKIN2.Text = "\" & iTmp.ToString("#,0")
        lblNYUKIN2_2.Text = lblNYUKIN2.Text


        SYS_SUBDSP_AZUKN = iTmp     'SUBDSPへ送る

        '残額表示
        lblZANKIN2.Text = "\" & CCHEN_URIAGE.ToString("#,0")
        Select Case CCHEN_MODE

            Case "1"            '単に入金機を起動・ログをとる
                ' With 1,500 owed and 2,000 deposited the label switches to change in red and
                ' shows 500. With 1,000 deposited it shows 500 still owed.
                If CCHEN_URIAGE <= iTmp Then
                    btnKANRYO.Enabled = True

                    ' M_SYSF_TB(68).PARA3 "1" shows the completion pictures and asks the customer
                    ' to press them. Otherwise the message only asks them to say when they are
                    ' done.
                    If M_SYSF_TB(68).PARA3 = "1" Then
                        lblMSG1.Text = "入金が終わったら 【入金完了】 ボタンを押してください"
                        lblMSG1_2.Text = lblMSG1.Text
                        picKANRYO2.Visible = True
                        picKANRYO2_2.Visible = True

                    Else
                        lblMSG1.Text = "入金が終わりましたらお伝えください"
                        lblMSG1_2.Text = lblMSG1.Text

                    End If

                    btnKANRYO.Focus()

                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red

                    lblZANMEI2.Text = "おつり"
                    lblZANMEI2.BackColor = Color.Red
                    lblZANMEI2_2.Text = "おつり"
                    lblZANMEI2_2.BackColor = Color.Red

                    lblZANKIN.Text = (iTmp - CCHEN_URIAGE).ToString("#,0")
                    lblZANKIN2.Text = "\" & lblZANKIN.Text
                    lblZANKIN2_2.Text = lblZANKIN2.Text

                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - iTmp).ToString("#,0")
                    lblZANKIN2.Text = "\" & lblZANKIN.Text
                    lblZANKIN2_2.Text = lblZANKIN2.Text
                End If

            Case "2"

                ' In mode "2" the third figure is the current amount plus the deposit; for example
                ' 50,000 plus 10,000 shows 60,000.
                lblZANKIN.Text = (CCHEN_URIAGE + iTmp).ToString("#,0")
                lblZANKIN2.Text = "\" & lblZANKIN.Text
                lblZANKIN2_2.Text = lblZANKIN2.Text

        End Select


    End Sub


    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click
        Dim StX As Integer
        StX = txtNYUKIN.Text
        lblNYUKIN.Text = StX.ToString("#,0")
        SYS_SUBDSP_AZUKN = StX
        SCN_KINGAKU = StX

        Select Case CCHEN_MODE

            Case "1"            '単に入金機を起動・ログをとる
                If CCHEN_URIAGE <= StX Then
                    btnKANRYO.Enabled = True
                    btnKANRYO.Focus()

                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red

                    lblZANKIN.Text = (StX - CCHEN_URIAGE).ToString("#,0")
                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - StX).ToString("#,0")
                End If
            Case "2", "3"
                lblZANKIN.Text = (CCHEN_URIAGE + StX).ToString("#,0")
                btnKANRYO.Enabled = True
        End Select


    End Sub

    ''' <summary>
    ''' Shows picERROR_ON and sets SYS_CASH_TEST_ERROR; clicking picERROR_ON hides it and clears the
    ''' flag again.
    ''' </summary>
    Private Sub picERROR_OFF_Click(sender As Object, e As EventArgs) Handles picERROR_OFF.Click
        picERROR_ON.Visible = True
        SYS_CASH_TEST_ERROR = True

    End Sub

    Private Sub picERROR_ON_Click(sender As Object, e As EventArgs) Handles picERROR_ON.Click
        picERROR_ON.Visible = False
        SYS_CASH_TEST_ERROR = False

    End Sub
End Class
