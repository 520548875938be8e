' Runs a cash deposit on an automatic change machine by exchanging short UTF-8 text commands over
' UDP on the loopback address with another local process. Load lays out the screen from system
' settings, fills the amount labels for the current CCHEN_MODE and sends "(10)入金". Each reply
' arrives in ReceiveCallback on a background thread and is passed to the UI thread, where
' ShowReceivedString dispatches on its four-character code: "(11)" updates the running deposit,
' and an OK reply to "(12)" finishes the deposit. A failed "(12)" or a "(99)" reply shows an error
' instead. The form refuses to close until CASH_FORM_END is 1, which is set just before each
' Me.Close here.
Imports System.Net.Sockets
Imports System.Net
Imports System.Text

Public Class frmD4LBM入金セルフ
    Dim ERROR_KUBUN As Short
    ''' <summary>
    ''' Close gate read by FormClosing. It is 0 while the deposit is in progress and is set to 1
    ''' just before each Me.Close in this form.
    ''' </summary>
    Dim CASH_FORM_END As Integer
    ''' <summary>
    ''' Scale chosen in Load from setting entry 64: 1 for "100%-100%" and 0.67 for "150%-100%".
    ''' </summary>
    Dim KAKUDAI_RITSU As Double

    Private Sub frmC4入金セルフ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Saves the previous form name, which FormClosing restores.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        TraceOut("■■■■■　自動釣銭機　入金セルフ処理　開始　■■■■■", 0)

        lblTITLE.Text = "セルフ入金機　入金処理"
        lblMSG.Text = "現金を投入してください"

        lblERRMSG.Text = ""
        ' Clears the double-tap guard that btnKANRYO_Click sets.
        SCN_KANRYO_JIKKOU = 0

        Dim sw_width As Integer
        Dim sw_left As Integer

        '  ▼小文字のサブモニター設定
        If M_SYSF_TB(57).PARA1 = "1" Then
            ' Compact sub-monitor layout: labels and buttons move to x=0, Panel1 shifts right to
            ' x=80, and the buttons become 80 wide. Cancel sits at top 420 and complete at 500.
            sw_width = 0
            sw_left = 80
            lblTITLE.Text = "入金処理"
            lblTITLE.Left = sw_width
            lblTITLE.Font = lblMINI2.Font
            lblMSG.Text = "現金投入"
            lblMSG.Left = sw_width
            lblMSG.Font = lblMINI2.Font
            Panel1.Left = sw_left
            Panel5.Left = sw_width

            btnCANCEL.Top = 420
            btnCANCEL.Left = sw_width
            btnCANCEL.Width = sw_left
            btnKANRYO.Top = btnCANCEL.Top + sw_left
            btnKANRYO.Left = sw_width
            btnKANRYO.Width = sw_left

            lblURIMEI.Text = "請求額"
            lblURIMEI.Font = lblMINI2.Font
            lblNYUMEI.Text = "入金額"
            lblNYUMEI.Font = lblMINI2.Font
            lblZANMEI.Text = "残　額"
            lblZANMEI.Font = lblMINI2.Font
            lblURIAGE.Font = lblMINI.Font
            lblNYUKIN.Font = lblMINI.Font
            lblZANKIN.Font = lblMINI.Font

            lblURIMEI.Width = sw_left
            lblNYUMEI.Width = sw_left
            lblZANMEI.Width = sw_left
            lblURIAGE.Width = sw_left + 3
            lblNYUKIN.Width = sw_left + 3
            lblZANKIN.Width = sw_left + 3
            Panel5.Width = sw_left - 2
        End If

        ' Panel2 is laid over Panel1, so whichever one the scale setting shows sits in the same
        ' place.
        Panel2.Top = Panel1.Top
        Panel2.Left = Panel1.Left

        '全面積面の場合          ▼メニュー部分
        Select Case Mid(M_SYSF_TB(65).PARA2, 1, 1)
            Case "0"
                '画面サイズの変更
                DSP_WIDTH = 800
                DSP_HEIGHT = 600
                Me.Top = 0
                ' The form starts at SYS_TSURISEN_WIDTH minus Panel1's offset, so Panel1 itself
                ' lands at SYS_TSURISEN_WIDTH.
                Me.Left = SYS_TSURISEN_WIDTH - Panel1.Left
                Me.Height = frm00MAIN.Height
                Me.Width = DSP_WIDTH + Panel1.Left
                lblMSG1.Width = 775
                pnlKINGAKU.Top = 170
                pnlKINGAKU.Left = 70
                ' Puts the completion picture 30 below the amount panel, right-aligned with it.
                picKANRYO2.Top = pnlKINGAKU.Top + pnlKINGAKU.Height + 30
                picKANRYO2.Left = pnlKINGAKU.Left + pnlKINGAKU.Width - picKANRYO2.Width

                Select Case M_SYSF_TB(64).PARA1
                    Case "150%-100%"
                        ' The Panel2 copies are scaled by 0.67 and rounded by CInt. For example,
                        ' 775 becomes 519, top 170 becomes 114 and left 70 becomes 47.
                        lblMSG1_2.Width = CInt(lblMSG1.Width * 0.67)
                        pnlKINGAKU2.Top = CInt(pnlKINGAKU.Top * 0.67)
                        pnlKINGAKU2.Left = CInt(pnlKINGAKU.Left * 0.67)
                        picKANRYO2_2.Top = pnlKINGAKU2.Top + pnlKINGAKU2.Height + 20
                        picKANRYO2_2.Left = pnlKINGAKU2.Left + pnlKINGAKU2.Width - picKANRYO2_2.Width
                End Select


            Case "1"

                '画面サイズの変更
                DSP_WIDTH = 1280
                DSP_HEIGHT = 800

                If SYS_KAIHATSU_MODE = True Then
                    ' Development mode makes the form 100 shorter than the design height.
                    Me.Height = DSP_HEIGHT - 100
                Else
                    Me.Height = DSP_HEIGHT
                End If

                Me.Width = DSP_WIDTH + 368
                Me.Top = 0
                Me.Left = SYS_TSURISEN_WIDTH - Panel1.Left

                lblMSG1.Width = 1200
                pnlKINGAKU.Top = 270
                pnlKINGAKU.Left = 312
                picKANRYO2.Top = pnlKINGAKU.Top + pnlKINGAKU.Height + 30
                picKANRYO2.Left = pnlKINGAKU.Left + pnlKINGAKU.Width - picKANRYO2.Width

                Select Case M_SYSF_TB(64).PARA1
                    Case "150%-100%"
                        ' At this size, 1200 becomes 804, top 270 becomes 181 and left 312 becomes
                        ' 209.
                        lblMSG1_2.Width = CInt(lblMSG1.Width * 0.67)
                        pnlKINGAKU2.Top = CInt(pnlKINGAKU.Top * 0.67)
                        pnlKINGAKU2.Left = CInt(pnlKINGAKU.Left * 0.67)
                        picKANRYO2_2.Top = pnlKINGAKU2.Top + pnlKINGAKU2.Height + 20
                        picKANRYO2_2.Left = pnlKINGAKU2.Left + pnlKINGAKU2.Width - picKANRYO2_2.Width
                End Select
        End Select

        ' Chooses which panel is visible. Any other setting value leaves both panels as designed
        ' and KAKUDAI_RITSU at 0.
        Select Case M_SYSF_TB(64).PARA1
            Case "100%-100%"

                KAKUDAI_RITSU = 1

                Panel1.Visible = True
                Panel2.Visible = False

                Panel1.Width = DSP_WIDTH
                Panel1.Height = DSP_HEIGHT

            Case "150%-100%"

                KAKUDAI_RITSU = 0.67

                Panel1.Visible = False
                Panel2.Visible = True

                Panel2.Width = DSP_WIDTH
                Panel2.Height = DSP_HEIGHT
        End Select

        ' Completion stays disabled until the first deposit amount is reported.
        btnKANRYO.Enabled = False
        lblERRMSG.Top = 738

        ' In mode 1 this starting amount is the amount due; in mode 2 it is labelled as the
        ' current holdings.
        CCHEN_URIAGE = SYS_CTLTRM_KIN

        lblMSG1.Text = "入金機に現金を投入してください"

        picKANRYO2.Visible = False
        picKANRYO2_2.Visible = False

        Select Case CCHEN_MODE
            Case "1"
                lblMSG.ForeColor = Color.Black
                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                ' The integer 0 is converted to the text "0".
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")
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

                ' Exchange mode hides Panel2 even when the scale setting chose it. It also shows
                ' Panel3 and Panel4 and the completion picture from the start.
                Panel2.Visible = False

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

                lblURIMEI2.Visible = False
                lblZANMEI2.Visible = False
                lblURIAGE2.Visible = False
                lblZANKIN2.Visible = False

                Panel3.Top = 14
                Panel3.Left = 42
                Panel3.Visible = True

                Panel4.Top = 68 + 55
                Panel4.Left = 42
                Panel4.Visible = True

                picKANRYO2.Visible = True
                picKANRYO2_2.Visible = True
        End Select

        ' Mirrors the amount texts onto the Panel2 copies after the mode-specific setup has filled
        ' them.
        lblURIAGE2_2.Text = lblURIAGE2.Text
        lblNYUKIN2_2.Text = lblNYUKIN2.Text
        lblZANKIN2_2.Text = lblZANKIN2.Text
        CCHEN_NYUKIN_BACK = CCHEN_NYUKIN
        ' The default result is CANCEL; only HOJYU_KANRYO_SYORI sets "OK" in modes 1 and 2.
        SYS_CTLTRM_RET = "CANCEL"

        SYS_CASH_NYUKIN = 0
        SYS_CASH_URIAGE = 0
        SCN_KINGAKU = 0

        Call LAUREL_EXE_START_CHECK()
        ' TSURISENKI_SEND_DATA opens the receive port before sending, so the machine's reply to
        ' this start command is not missed.
        TSURISENKI_SEND_DATA("(10)入金")

    End Sub

    ''' <summary>
    ''' Cancels every close attempt, including the window's own close box, while CASH_FORM_END is 0.
    ''' On a real close it closes the socket, which ends the pending receive, and restores the saved
    ''' form name.
    ''' </summary>
    Private Sub frm62CashNyukin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If CASH_FORM_END = 0 Then
            e.Cancel = True
        Else
            If udpClient IsNot Nothing Then
                udpClient.Close()
            End If
            SYS_FORM_NAME = SYS_FORM_NAME_SAV2
        End If
    End Sub

    Private Sub btnKANRYO_Click(sender As Object, e As EventArgs) Handles btnKANRYO.Click
        ' Guards against a double tap. The flag is cleared in Load and when the buttons are enabled again.
        If SCN_KANRYO_JIKKOU = 1 Then
            TraceOut("入金完了ボタン２度タッチ回避", 0)
            Exit Sub
        End If

        SCN_KANRYO_JIKKOU = 1

        Try
            lblERRMSG.Text = ""

            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            TraceOut("入金完了ボタン押下　CCHEN_MODE=" & CCHEN_MODE, 0)
            ' Takes the last amount reported by the machine (or entered by hand) as the deposit to
            ' confirm.
            CCHEN_NYUKIN = SCN_KINGAKU

            Select Case CCHEN_MODE
                Case "1"
                    TraceOut("入金完了ボタン押下　売上=" & CCHEN_URIAGE & " 入金=" & SCN_KINGAKU, 0)

                    ' With 1,500 due and 1,000 deposited, it beeps, shows the shortfall and
                    ' re-enables both buttons. With 2,000 deposited, it sends "(12)完了,1500", which
                    ' carries the amount due rather than the deposit.
                    If CCHEN_URIAGE > CCHEN_NYUKIN Then
                        Call SPKBEEP(4)
                        lblERRMSG.Text = "入金額が不足しています"
                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                        SCN_KANRYO_JIKKOU = 0
                        Exit Sub
                    Else
                        TSURISENKI_SEND_DATA("(12)完了," & CCHEN_URIAGE)
                    End If
                Case "2", "3"
                    ' Modes 2 and 3 confirm the full deposit. The guard stays set until a reply
                    ' clears it or closes the form.
                    TSURISENKI_SEND_DATA("(12)完了," & CCHEN_NYUKIN)
            End Select

        Catch ex As Exception

            ERROR_MESSAGE("", "btnKANRYO_Click", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs only on an OK reply to "(12)". Each mode sets CASH_FORM_END before closing; a mode
    ''' value other than 1 to 3 leaves the form open.
    ''' </summary>
    Private Sub HOJYU_KANRYO_SYORI()

        Try
            Select Case CCHEN_MODE

                Case "1"

                    TraceOut("■■CashChanger:現計処理　成功", 0)
                    SYS_CTLTRM_RET = "OK"
                    ' The change is the deposit minus the amount due, so 2,000 - 1,500 = 500.
                    CCHEN_OTSURI = CCHEN_NYUKIN - CCHEN_URIAGE
                    TraceOut("■■CashChanger:　売　上=" & CCHEN_URIAGE, 0)
                    TraceOut("■■CashChanger:　入　金=" & CCHEN_NYUKIN, 0)
                    TraceOut("■■CashChanger:　お釣り=" & CCHEN_OTSURI, 0)
                    TraceOut("■■■■■　自動釣銭機　入金処理　完了　■■■■■|", 0)
                    SYS_CTLTRM_RET = "OK"

                    CASH_FORM_END = 1
                    Me.Close()

                Case "2"
                    SYS_CTLTRM_RET = "OK"
                    TraceOut("入金終了 |NYUKIN=" & CCHEN_NYUKIN, 0)
                    TraceOut("----------", 0)

                    CASH_FORM_END = 1
                    Me.Close()

                Case "3"
                    ' Setting entry 67 picks which payout form the backdrop form opens. The
                    ' deposited amount becomes the amount to pay out, and this form closes only
                    ' after that modal dialog returns.
                    If M_SYSF_TB(67).PARA2 = "1" Then
                        SYS_BLACKBACK_FORM = "frmD3LBM出金"
                    Else
                        SYS_BLACKBACK_FORM = "frmC3CTL出金"
                    End If
                    SYS_CTL_SYUKIN = "両替"
                    SYS_SYUKIN_KUBUN = 0        '出金管理(種類)指定
                    SYS_SYUKIN_MODE = "0"        '出金モード(手動/自動)
                    SYS_SYUKIN_HENKIN = CCHEN_NYUKIN        '出金額設定

                    Dim frm01 As New frm01BACKFORM   '先にインスタンス変数を作る
                    frm01.ShowDialog() 'ダイアログ表示
                    CASH_FORM_END = 1
                    Me.Close()

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hides the picture and then follows the same path as the button, so the double-tap guard also
    ''' covers it.
    ''' </summary>
    Private Sub picKANRYO2_Click(sender As Object, e As EventArgs) Handles picKANRYO2.Click
        picKANRYO2.Visible = False
        TraceOut("■■CashChanger:サブモニタ／入金完了ボタン押下", 0)
        Call btnKANRYO_Click(sender, e)
    End Sub

    Private Sub picKANRYO2_2_Click(sender As Object, e As EventArgs) Handles picKANRYO2_2.Click
        picKANRYO2_2.Visible = False
        TraceOut("■■CashChanger:サブモニタ／入金完了ボタン押下", 0)
        Call btnKANRYO_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only asks the machine to stop. The form closes when the OK reply to "(13)" arrives, and the
    ''' buttons stay disabled until some reply re-enables them.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        Try

            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            Call TSURISENKI_SEND_DATA("(13)中止")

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
    ''' Called for each OK "(11)" reply with the running total. It enables completion even below the
    ''' amount due, because btnKANRYO_Click checks for a shortfall itself.
    ''' </summary>
    Private Sub AZUKARIKIN_TSUCHI(lngAmount As Integer)

        TraceOut("■■CashChanger:DepositAmount=" & lngAmount, 0)

        SCN_KINGAKU = lngAmount
        btnKANRYO.Enabled = True
        lblNYUKIN.Text = lngAmount.ToString("#,0")
        lblNYUKIN2.Text = "\" & lngAmount.ToString("#,0")
        lblNYUKIN2_2.Text = lblNYUKIN2.Text

        SYS_SUBDSP_AZUKN = lngAmount

        ' Resets the remaining text to the full amount due before the mode branch recomputes it.
        ' Mode 3 keeps this value.
        lblZANKIN2.Text = "\" & CCHEN_URIAGE.ToString("#,0")

        Select Case CCHEN_MODE
            Case "1"
                ' With 1,500 due and 2,000 inserted, the remaining label turns into a red "おつり"
                ' showing 500. With 1,000 inserted, it shows 500 still owed.
                If CCHEN_URIAGE <= lngAmount Then
                    TraceOut("売上高 ≦ 投入金額", 0)
                    TraceOut("完了ボタンを有効にする", 0)

                    btnKANRYO.Enabled = True

                    ' Setting entry 68 decides whether the customer presses a completion button
                    ' (the pictures are shown) or tells the staff.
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

                    lblZANKIN.Text = (lngAmount - CCHEN_URIAGE).ToString("#,0")
                    lblZANKIN2.Text = "\" & lblZANKIN.Text
                    lblZANKIN2_2.Text = lblZANKIN2.Text

                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - lngAmount).ToString("#,0")
                    lblZANKIN2.Text = "\" & lblZANKIN.Text
                    lblZANKIN2_2.Text = lblZANKIN2.Text
                End If

            Case "2"
                ' Mode 2 shows the amount after adding the deposit, for example 10,000 + 5,000 =
                ' 15,000.
                lblZANKIN.Text = (CCHEN_URIAGE + lngAmount).ToString("#,0")
                lblZANKIN2.Text = "\" & lblZANKIN.Text
                lblZANKIN2_2.Text = lblZANKIN2.Text
            Case "3"

        End Select

    End Sub

    ''' <summary>
    ''' Manual entry that applies the txtNYUKIN value the way a machine report would, but only to
    ''' the first set of labels. The text must be something CInt can convert.
    ''' </summary>
    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click

        Dim nyukinvalue As Integer

        nyukinvalue = CInt(txtNYUKIN.Text)

        lblNYUKIN.Text = nyukinvalue.ToString("#,0")
        SYS_SUBDSP_AZUKN = nyukinvalue

        SCN_KINGAKU = nyukinvalue

        Select Case CCHEN_MODE
            Case "1"
                If CCHEN_URIAGE <= nyukinvalue Then
                    btnKANRYO.Enabled = True
                    btnKANRYO.Focus()
                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red
                    lblZANKIN.Text = (nyukinvalue - CCHEN_URIAGE).ToString("#,0")
                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - nyukinvalue).ToString("#,0")
                End If
            Case "2", "3"
                lblZANKIN.Text = (CCHEN_URIAGE + nyukinvalue).ToString("#,0")
                btnKANRYO.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' picERROR_ON is laid over picERROR_OFF, so each click toggles the test error flag and the
    ''' picture shown.
    ''' </summary>
    Private Sub picERROR_OFF_Click(sender As Object, e As EventArgs) Handles picERROR_OFF.Click
        picERROR_ON.Visible = True
        SYS_CASH_TEST_ERROR = True
    End Sub

    Private Sub picERROR_ON_Click(sender As Object, e As EventArgs) Handles picERROR_ON.Click
        picERROR_ON.Visible = False
        SYS_CASH_TEST_ERROR = False
    End Sub

    ''' <summary>
    ''' A single client both receives replies and sends commands, and each send replaces it.
    ''' </summary>
    Private udpClient As UdpClient = Nothing

    ''' <summary>
    ''' Each send closes the old client so port 2001 can be bound again. It starts listening before
    ''' sending so the reply is caught, then sends the UTF-8 text to port 2002.
    ''' </summary>
    Private Sub TSURISENKI_SEND_DATA(txtSENDMSG As String)

        Dim ipep As IPEndPoint


        'すでにポートが開かれている場合は閉じる
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If

        '受信用のポートを開く
        ipep = New IPEndPoint(IPAddress.Loopback, 2001)

        udpClient = New UdpClient(ipep)
        udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)

        'バイト配列を文字列に変換し送信する
        Dim sendBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(txtSENDMSG)

        If (udpClient Is Nothing) Then
            udpClient = New UdpClient()
        End If

        udpClient.BeginSend(sendBytes, sendBytes.Length, "localhost", 2002, AddressOf SendCallback, udpClient)
    End Sub

    ''' <summary>
    ''' Runs on a background thread. The state is the client that started this receive, so once that
    ''' client is closed, EndReceive raises ObjectDisposedException and this receive loop ends.
    ''' </summary>
    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)

        Try

            Dim udpClient As UdpClient = CType(ar.AsyncState, UdpClient)

            'データを受信する
            Dim remoteEP As System.Net.IPEndPoint = Nothing
            Dim rcvBytes As Byte()
            Try
                rcvBytes = udpClient.EndReceive(ar, remoteEP)
            Catch ex As System.Net.Sockets.SocketException
                Console.WriteLine("受信エラー({0}/{1})", ex.Message, ex.ErrorCode)
                ' A socket error re-arms the receive and drops that datagram.
                udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)
                Return
            Catch ex As System.ObjectDisposedException
                Console.WriteLine("Socketは閉じられています。")
                Return
            End Try

            'バイト配列を文字列に変換
            Dim rcvMsg As String = System.Text.Encoding.UTF8.GetString(rcvBytes)

            '受信したデータを表示する
            txtINDATA.BeginInvoke(New Action(Of String)(AddressOf ShowReceivedString), rcvMsg)

            '再びデータ受信を開始する
            udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A reply is a four-character code such as "(11)", then "OK" at positions 5-6, then data from
    ''' position 7; Mid is 1-based. For example, "(11)OK1200" reports a deposit of 1200, and
    ''' "(12)xx114" is a failed completion with code 114.
    ''' </summary>
    Private Sub ShowReceivedString(ByVal str As String)

        Dim TSURI_KOUMOKU As String
        Dim TSURI_KINGAKU As Integer

        If Mid(str, 5, 2) = "OK" Then

            TSURI_KOUMOKU = Mid(str, 1, 4)

            Select Case TSURI_KOUMOKU
                Case "(01)"
                    ' Acknowledgements for "(01)" and "(10)" need no action; the Mid result is
                    ' discarded.
                    Call Mid(str, 7)

                Case "(10)"
                    Call Mid(str, 7)

                Case "(11)"
                    '■■預かり金額の通知
                    TraceOut("預かり金額の通知", 0)
                    ' The text after "OK" is converted implicitly to an Integer amount.
                    TSURI_KINGAKU = Mid(str, 7)
                    Call AZUKARIKIN_TSUCHI(TSURI_KINGAKU)

                Case "(12)"
                    '■■補充完了の処理
                    Call HOJYU_KANRYO_SYORI()


                Case "(13)"
                    '■■入出金中止の処理
                    CASH_FORM_END = 1
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()

                Case "(21)"
                    '■■入出金中止の処理
                    CASH_FORM_END = 1
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()

            End Select

        Else
            Select Case Mid(str, 1, 4)
                Case "(12)"
                    ' Failure 114 shows the change-shortage dialog, then sends "(21)" with the
                    ' deposit, for example "(21)2000". The OK reply to that closes the form with
                    ' CANCEL.
                    If Mid(str, 7, 3) = "114" Then
                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "在高不足でおつりを出金することができません。"
                        frm91KAKUNIN_MSG2 = "投入した金額を返金しますので釣銭を補充後に"
                        frm91KAKUNIN_MSG3 = "再度、操作してください。"
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                        Dim frm01 As New frm01BACKFORM   '先にインスタンス変数を作る
                        frm01.ShowDialog() 'ダイアログ表示

                        Call TSURISENKI_SEND_DATA("(21)" & SCN_KINGAKU)
                    Else

                        ' Any other completion failure shows the machine's text and re-enables
                        ' both buttons and the guard, so the user can retry.
                        lblERRMSG.Text = Mid(str, 7)
                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                        SCN_KANRYO_JIKKOU = 0
                    End If

                Case "(99)"
                    '■■電源OFFの場合
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "自動釣銭機との接続に失敗しました。"
                    frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
                    frm91KAKUNIN_MSG3 = "外れていないかを確認して下さい。"
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"



                    Dim frm01 As New frm01BACKFORM   '先にインスタンス変数を作る
                    frm01.ShowDialog() 'ダイアログ表示

                    CASH_FORM_END = 1
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
                    Exit Sub
                Case Else
                    ' Other failures show the text but re-enable only cancel.
                    lblERRMSG.Text = Mid(str, 7)
                    btnCANCEL.Enabled = True
            End Select
        End If



    End Sub

    ''' <summary>
    ''' Finishes the send started in TSURISENKI_SEND_DATA. Errors are written to the console only,
    ''' so a lost command produces no reply and no screen message.
    ''' </summary>
    Private Sub SendCallback(ByVal ar As IAsyncResult)
        Dim udpClient As UdpClient = CType(ar.AsyncState, UdpClient)

        Try
            udpClient.EndSend(ar)
        Catch ex As System.Net.Sockets.SocketException
            Console.WriteLine("送信エラー({0}/{1})", ex.Message, ex.ErrorCode)
            Return
        Catch ex As System.ObjectDisposedException
            Console.WriteLine("Socketは閉じられています。")
            Return
        End Try

    End Sub

End Class
