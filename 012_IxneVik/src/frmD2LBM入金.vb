' Drives a cash-changer deposit screen by exchanging short text commands over UDP on the local
' machine. Load sets up the labels for one of three modes held in CCHEN_MODE (sale payment, change
' refill, exchange deposit) and then sends a start command. Each send recreates the socket that
' listens on loopback port 2001 and sends to port 2002. Replies arrive on a worker thread, are
' handed to ShowReceivedString, and are dispatched on their four-character prefix: amount updates
' refresh the labels, while completion, cancel or error replies end the form. Buttons only send
' requests, and results go back through shared globals such as SYS_CTLTRM_RET and CCHEN_NYUKIN.
Imports System.Net.Sockets
Imports System.Text

Public Class frmD2LBM入金

    Private ERROR_KUBUN As Short

    '終了処理完了チェック
    Private CASH_FORM_END As Integer

    ''' <summary>
    ''' Owned by the form: it is replaced on every send and closed when the form finally closes.
    ''' </summary>
    Dim udpClient As UdpClient = Nothing

    Private Sub frmD2LBM入金_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The previous form name is saved here and restored in FormClosing once the close is
        ' allowed.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        TraceOut("■■■■■　自動釣銭機　入金処理　開始　■■■■■")

        If SYS_SELF_MODE = True Then
            '@@@---< 画面サイズは呼び出し元と同一とする>---20101214
            Me.Top = 0
            Me.Left = 0
            Me.Width = 1366
            Me.Height = 768
            '@@@>---20101214
        End If

        If M_SYSF_TB(15).PARA1 = "1" Then
            Me.TopMost = True
        End If

        lblMSG.Text = "現金を投入してください。"
        btnKANRYO.Enabled = False
        ' The amount the deposit is measured against: the sale total in mode 1 and the current
        ' stock in mode 2.
        CCHEN_URIAGE = SYS_CTLTRM_KIN
        lblERRMSG.Text = ""
        SCN_KANRYO_JIKKOU = 0

        Select Case CCHEN_MODE
            Case "1"
                lblTITLE.Text = "自動つり銭機　入金処理"
                lblMSG.ForeColor = Color.Black
                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")
                lblZANMEI.Text = "残　額"
                lblZANMEI.BackColor = Color.SteelBlue
                btnKANRYO.Enabled = False
                btnCANCEL.Enabled = True
            Case "2"
                lblTITLE.Text = "自動つり銭機　つり銭補充処理"
                lblURIMEI.Text = "現在の在高"
                lblNYUMEI.Text = "現金補充額"
                lblZANMEI.Text = "補充後在高"
                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")
            Case "3"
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

        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnKANRYO.Image = Magnify(btnKANRYO.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        ' The earlier deposit is kept before this session, because completion overwrites
        ' CCHEN_NYUKIN.
        CCHEN_NYUKIN_BACK = CCHEN_NYUKIN

        ' Defaults to cancel, so any close other than a successful completion reports cancel to
        ' the caller.
        SYS_CTLTRM_RET = "CANCEL"

        ' SCN_KINGAKU holds the running deposit; completion copies it into CCHEN_NYUKIN, so it
        ' must start at zero.
        SCN_KINGAKU = 0
        SYS_CASH_NYUKIN = 0
        SYS_CASH_URIAGE = 0

        Call LAUREL_EXE_START_CHECK()

        'TDI　釣銭機処理開始通知
        Call TSURISENKI_SEND_DATA("(10)入金")

    End Sub

    ''' <summary>
    ''' Cancels every close attempt until a reply handler has set CASH_FORM_END, including the
    ''' window's own close box.
    ''' </summary>
    Private Sub frm62CashNyukin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If CASH_FORM_END = 0 Then
            e.Cancel = True
        Else
            ' コネクションを閉じる
            If udpClient IsNot Nothing Then
                udpClient.Close()
            End If
            SYS_FORM_NAME = SYS_FORM_NAME_SAV2
        End If
    End Sub

    ''' <summary>
    ''' Only requests completion; the form acts when the matching "(12)" reply arrives in
    ''' ShowReceivedString.
    ''' </summary>
    Private Sub btnKANRYO_Click(sender As Object, e As EventArgs) Handles btnKANRYO.Click
        If SCN_KANRYO_JIKKOU = 1 Then
            TraceOut("入金完了ボタン２度タッチ回避")
            Exit Sub
        End If
        ' Set before any work so a second tap while the completion request is outstanding is
        ' ignored. Load or a failed completion reply sets it back to 0.
        SCN_KANRYO_JIKKOU = 1

        TraceOut("入金完了ボタンタッチ")

        Try
            lblERRMSG.Text = ""
            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            TraceOut("入金完了ボタン押下　CCHEN_MODE=" & CCHEN_MODE)
            ' Takes the latest amount reported by the changer or typed in by hand.
            CCHEN_NYUKIN = SCN_KINGAKU
            Select Case CCHEN_MODE
                Case "1" '＜現釣機＞
                    TraceOut("入金完了ボタン押下　売上=" & CCHEN_URIAGE & " 入金=" & SCN_KINGAKU)


                    ' Example: sale 1,280 with 1,000 deposited is refused with a beep, and both
                    ' buttons are enabled again.
                    If CCHEN_URIAGE > CCHEN_NYUKIN Then
                        SPKBEEP(4)
                        lblERRMSG.Text = "入金額が不足しています"
                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                        Exit Sub
                    End If
                    'TDI　完了通知
                    Call TSURISENKI_SEND_DATA("(12)完了," & CCHEN_URIAGE)
                Case "2", "3" 'つり銭補充
                    'TDI 完了通知
                    Call TSURISENKI_SEND_DATA("(12)完了," & CCHEN_NYUKIN)
            End Select
        Catch ex As Exception
            ERROR_MESSAGE("", "btnKANRYO_Click", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs on a "(12)...OK" reply: it sets the result for the caller and closes the form, or for
    ''' mode 3 first runs the dispense screen. Exceptions are swallowed, which leaves the form open.
    ''' </summary>
    Private Sub HOJYU_KANRYO_SYORI()

        Try

            Select Case CCHEN_MODE
                Case "1"
                    TraceOut("■■CashChanger:現計処理　成功")
                    SYS_CTLTRM_RET = "OK"
                    ' Example: deposit 2,000 against sale 1,280 gives change of 720.
                    CCHEN_OTSURI = CCHEN_NYUKIN - CCHEN_URIAGE

                    TraceOut("■■CashChanger:　売　上=" & CCHEN_URIAGE)
                    TraceOut("■■CashChanger:　入　金=" & CCHEN_NYUKIN)
                    TraceOut("■■CashChanger:　お釣り=" & CCHEN_OTSURI)
                    TraceOut("■■■■■　自動釣銭機　入金処理　完了　■■■■■|")

                    SYS_CTLTRM_RET = "OK"
                    CASH_FORM_END = 1
                    Me.Close()
                Case "2" 'つり銭補充
                    SYS_CTLTRM_RET = "OK"
                    TraceOut("入金終了 |NYUKIN=" & CCHEN_NYUKIN)
                    TraceOut("----------")
                    CASH_FORM_END = 1
                    Me.Close()
                Case "3"
                    '------ 20100115 STA
                    If M_SYSF_TB(67).PARA2 = "1" Then   'D2Sタイプ
                        'D2Sタイプの出金選択画面を指定
                        SYS_BLACKBACK_FORM = "frmD3LBM出金"
                    Else    'C3タイプ
                        SYS_BLACKBACK_FORM = "frmC3CTL出金"
                    End If
                    '------ 20100115 END

                    SYS_CTL_SYUKIN = "両替"
                    SYS_SYUKIN_KUBUN = 0 '制御端末からの呼出
                    SYS_SYUKIN_MODE = "0" ' 出力なし
                    ' The exchange pays out exactly the amount that was deposited.
                    SYS_SYUKIN_HENKIN = CCHEN_NYUKIN '出金設定額

                    '出金指示
                    Dim wfrm01 As New IxneVik.frm01BACKFORM
                    ' Modal, so the form closes only after the dispense screen returns.
                    wfrm01.ShowDialog()

                    CASH_FORM_END = 1
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Only sends the cancel request; the form closes when the "(13)" reply arrives, or the reply's
    ''' text is shown if it is not OK.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Try
            TraceOut("入金中止ボタンタッチ")
            btnKANRYO.Enabled = False
            btnCANCEL.Enabled = False

            'TDI 中止通知
            Call TSURISENKI_SEND_DATA("(13)中止")

        Catch ex As Exception
            ERROR_MESSAGE("", "btnCANCEL_Click", ex.Message)

        End Try


    End Sub

    Private Sub btnCANCEL_GotFocus(sender As Object, e As EventArgs) Handles btnCANCEL.GotFocus
        btnCANCEL.BackColor = Color.Pink
    End Sub
    Private Sub btnCANCEL_LostFocus(sender As Object, e As EventArgs) Handles btnCANCEL.LostFocus
        btnCANCEL.BackColor = System.Drawing.SystemColors.Control
    End Sub

    ''' <summary>
    ''' Handles a "(11)" deposit notice: the amount is the total so far, and it is written to the
    ''' labels and to SCN_KINGAKU for completion to use.
    ''' </summary>
    Private Sub AZUKARIKIN_TSUCHI(ByVal lngAmount As Integer)

        TraceOut("DepositAmount:" & lngAmount)
        lblNYUKIN.Text = lngAmount.ToString("#,0")
        SYS_SUBDSP_AZUKN = lngAmount
        SCN_KINGAKU = lngAmount

        Select Case CCHEN_MODE
            Case "1" '＜現金釣銭機＞
                '＜売上額＞と投入金額を比較して残額を画面に表示する
                If CCHEN_URIAGE <= lngAmount Then
                    TraceOut("売上高 ≦ 投入金額")
                    TraceOut("完了ボタンを有効にする")
                    btnKANRYO.Enabled = True
                    btnKANRYO.Focus()
                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red
                    lblZANKIN.Text = (lngAmount - CCHEN_URIAGE).ToString("#,0")
                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - lngAmount).ToString("#,0")
                End If
            Case "2", "3" 'つり銭補充＜ご請求額＞に現在在庫、＜補充額＞に今投入している金額、＜残額＞に補充後の在高を表示する
                ' Example: stock 50,000 plus 10,000 deposited shows 60,000 after refill.
                lblZANKIN.Text = (CCHEN_URIAGE + lngAmount).ToString("#,0")
                btnKANRYO.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Enters the amount by hand with the same display logic as AZUKARIKIN_TSUCHI; CInt throws if
    ''' the text is not numeric.
    ''' </summary>
    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click
        Dim Amount As Integer

        Amount = CInt(txtNYUKIN.Text)
        lblNYUKIN.Text = Amount.ToString("#,0")
        SYS_SUBDSP_AZUKN = Amount
        SCN_KINGAKU = Amount

        Select Case CCHEN_MODE
            Case "1" '＜現金釣銭機＞
                '＜売上額＞と投入金額を比較して残額を画面に表示する
                If CCHEN_URIAGE <= Amount Then
                    btnKANRYO.Enabled = True
                    btnKANRYO.Focus()
                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red
                    lblZANKIN.Text = (Amount - CCHEN_URIAGE).ToString("#,0")
                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - Amount).ToString("#,0")
                End If
            Case "2", "3" 'つり銭補充＜ご請求額＞に現在在庫、＜補充額＞に今投入している金額、＜残額＞に補充後の在高を表示する
                lblZANKIN.Text = (CCHEN_URIAGE + Amount).ToString("#,0")
                btnKANRYO.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' The two pictures toggle SYS_CASH_TEST_ERROR, and the "on" picture's visibility tracks the
    ''' flag.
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
    ''' Every message gets a fresh socket bound to loopback port 2001. The old one is closed first
    ''' because it holds that port, and closing it ends its pending receive with
    ''' ObjectDisposedException.
    ''' </summary>
    Private Sub TSURISENKI_SEND_DATA(ByVal txtSENDMSG As String)

        ' コネクションを閉じる
        If udpClient IsNot Nothing Then
            udpClient.Close()
            TraceOut("udpClient.Close")
        End If


        Dim localEndPoint As System.Net.IPEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Loopback, 2001)
        udpClient = New UdpClient(localEndPoint)
        ' Listening starts before the send, so a quick reply reaches a socket that is already
        ' waiting.
        udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)

        Dim sendBytes As Byte() = Encoding.UTF8.GetBytes(txtSENDMSG)
        If udpClient Is Nothing Then
            udpClient = New UdpClient()
        End If
        ' The send completes in SendCallback; the reply is handled through ReceiveCallback.
        udpClient.BeginSend(sendBytes, sendBytes.Length, "localhost", 2002, New AsyncCallback(AddressOf SendCallback), udpClient)

    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so the text is handed to the UI thread with BeginInvoke. Listening
    ''' is re-armed after a receive and after a receive error; only a closed socket stops it.
    ''' </summary>
    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)
        Try
            ' 関数プロシージャ ReceiveCallback が呼び出されました。
            Dim udpClient = CType(ar.AsyncState, UdpClient)

            Dim remoteEndPoint As System.Net.IPEndPoint = Nothing
            Dim receiveBytes As Byte()
            Dim receiveString As String

            Try
                receiveBytes = udpClient.[EndReceive](ar, remoteEndPoint)
            Catch e As SocketException
                Console.WriteLine("受信エラー({0}/{1})", e.Message, e.ErrorCode)
                udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)
                Return
            Catch e As ObjectDisposedException
                ' すでに Close メソッドが呼ばれていた場合
                ' Socketを閉じている場合
                Console.WriteLine("Socketは閉じられています。")
                Return
            End Try

            'データを文字列に変換する
            receiveString = Encoding.UTF8.GetString(receiveBytes)

            ' BeginInvoke on a control moves the parsing onto the UI thread, where labels and
            ' Close may be used.
            txtINDATA.BeginInvoke(New Action(Of String)(AddressOf ShowReceivedString), receiveString)

            '再びRecv待ちへ戻る
            udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)
        Catch ex As Exception
        End Try
        ' 関数プロシージャ ReceiveCallback が終了しました。

    End Sub

    ''' <summary>
    ''' Replies look like a prefix, a two-character status and a payload: "(11)OK1500" gives prefix
    ''' "(11)", status "OK" and amount 1500. Mid is 1-based.
    ''' </summary>
    Private Sub ShowReceivedString(ByVal str As String)
        ' 関数プロシージャ ShowReceivedString が呼び出されました。

        '釣銭機からのメッセージを受信した場合、ここから始まる。
        Dim indata As String
        '
        If Mid(str, 5, 2) = "OK" Then
            '読み込み成功は、以下が来る。
            '処理区分文字配列にデータの処理区分を返す。
            indata = Mid(str, 1, 4)

            Select Case indata
                Case "(01)" '釣銭機が起動完了している。
                    Call Mid(str, 7)
                    Exit Select
                Case "(10)"
                    Call Mid(str, 7)
                    Exit Select
                Case "(11)"
                    TraceOut("預かり金額の通知")
                    ' The payload text is converted to Integer implicitly.
                    Dim in_kin As Integer = Mid(str, 7)
                    Call AZUKARIKIN_TSUCHI(in_kin)
                    Exit Select
                Case "(12)"   '入金の完了
                    ' Completion confirmed, so the result is applied and the form closes.
                    Call HOJYU_KANRYO_SYORI()
                    Exit Select
                Case "(13)"   '入金の中止
                    CASH_FORM_END = 1
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
                    Exit Select
                Case "(21)" '出金せず、入金のみの場合
                    CASH_FORM_END = 1
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
                    Exit Select
                Case Else
                    Exit Select
            End Select
        Else

            ' Without "OK" in positions 5 and 6, the reply is an error for the request named by
            ' its prefix.
            Select Case Mid(str, 1, 4)
                Case "(12)"
                    ' For code 114 a modal message is shown, then "(21)" with the current amount
                    ' is sent; the form closes when "(21)...OK" comes back.
                    If Mid(str, 7, 3) = "114" Then
                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "在高不足でおつりを出金することができません。"
                        frm91KAKUNIN_MSG2 = "投入した金額を返金しますので釣銭を補充後に"
                        frm91KAKUNIN_MSG3 = "再度、操作してください。"
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim wfrm01 As New IxneVik.frm01BACKFORM
                        wfrm01.ShowDialog()
                        Call TSURISENKI_SEND_DATA("(21)" & SCN_KINGAKU)
                    Else
                        lblERRMSG.Text = Mid(str, 7)
                        ' Clears the double-tap guard so completion can be tried again after the
                        ' error text is shown.
                        SCN_KANRYO_JIKKOU = 0
                        btnKANRYO.Enabled = True
                        btnCANCEL.Enabled = True
                    End If

                ' "(99)" shows a connection-failure message modally and then closes the form as
                ' cancelled.
                Case "(99)"   '空振り
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "自動釣銭機との接続に失敗しました。"
                    frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
                    frm91KAKUNIN_MSG3 = "外れていないかを確認して下さい。"
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim wfrm01 As New IxneVik.frm01BACKFORM
                    wfrm01.ShowDialog()
                    CASH_FORM_END = 1
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
                Case Else
                    ' Any other error shows its text and allows cancel only; completion stays as
                    ' it was.
                    lblERRMSG.Text = Mid(str, 7)
                    btnCANCEL.Enabled = True
            End Select


        End If    '読み込み成功なら
        ' 関数プロシージャ ShowReceivedString が終了しました。

    End Sub

    ''' <summary>
    ''' Ends the asynchronous send. Send errors are only written to the console and are not retried,
    ''' so a lost command just means no reply arrives.
    ''' </summary>
    Private Sub SendCallback(ByVal ar As IAsyncResult)
        ' 関数プロシージャ SendCallback が呼び出されました。
        Dim udpClient = CType(ar.AsyncState, UdpClient)

        Try
            udpClient.EndSend(ar)

        Catch e As SocketException
            Console.WriteLine("送信エラー({0}/{1})", e.Message, e.ErrorCode)
            Return

        Catch e As ObjectDisposedException
            ' すでに Close メソッドが呼ばれていた場合
            ' Socketを閉じている場合
            Console.WriteLine("Socketは閉じられています。")
            Return
        End Try
        ' 関数プロシージャ SendCallback が終了しました。

    End Sub

End Class
