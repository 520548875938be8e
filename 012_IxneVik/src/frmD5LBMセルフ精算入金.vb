' Runs a cash payment through an automatic change machine by exchanging short text commands over
' UDP on the loopback interface, binding local port 2001 and sending to port 2002. Load sets up
' the display and shared amounts, then sends the "(10)" deposit command. Replies arrive on a
' background receive loop and are passed to the UI thread, where a four-character code and an "OK"
' flag pick the action. "(11)" updates the paid and remaining amounts, "(12)OK" computes change
' and closes with "OK", and "(13)", "(21)" and "(99)" close with "CANCEL". CASH_FORM_END keeps the
' form open until one of those replies sets it.
Imports System.Net.Sockets
Imports System.Net
Imports System.Text

Public Class frmD5LBMセルフ精算入金
    Private ERROR_KUBUN As Short
    ''' <summary>
    ''' Zero makes FormClosing refuse to close; only the reply handlers that end the transaction set
    ''' it to 1.
    ''' </summary>
    Private CASH_FORM_END As Integer
    ''' <summary>
    ''' Recreated on every send, so each command gets a fresh socket bound to port 2001.
    ''' </summary>
    Dim udpClient As UdpClient = Nothing


    Private Sub frmD5LBMセルフ精算入金_Load(sender As Object, e As EventArgs) Handles Me.Load

        'フォーム名称
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME      '画面:強制終了ボタン/マウスクリックで活用

        ' The previous name saved above is restored in FormClosing.
        SYS_FORM_NAME = Me.Name                 '表示画面名称(フォーム名)

        TraceOut("■■■■■　自動釣銭機　入金処理　開始　■■■■■", 0)

        'スケールサイズを設定
        Select Case M_SYSF_TB(7).PARA3
            ' Position depends on the screen width held in PARA3; any other value keeps the
            ' designer position.
            Case "1024"
                Me.Left = 12
                Me.Top = 44
            Case "1280", "1366"
                Me.Left = 184
                Me.Top = 44
        End Select

        If M_SYSF_TB(15).PARA1 = "1" Then
            Me.TopMost = True '手前表示
        End If

        lblMSG.Text = "入金機に現金を入れてください。"
        picKANRYO.Visible = False

        ' The sale amount is copied once here; every later comparison and the change calculation
        ' use CCHEN_URIAGE.
        CCHEN_URIAGE = SYS_CTLTRM_KIN

        lblERRMSG.Text = ""                         'BUGNO-AC-002 ADD 20230904

        ' Clears the double-touch guard used by the completion button.
        SCN_KANRYO_JIKKOU = 0


        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Select Case CCHEN_MODE
            ' Only mode "1" sets up labels and colours; other modes keep the designer defaults.
            Case "1" '現金周辺機器 在り

                'タイトル色
                If SYS_POS_MODE = "S" Then
                    lblTITLE.Text = "現金決済"                '現金入金確認(タイトル)
                    Me.BackColor = Color.Gainsboro
                Else
                    lblTITLE.Text = "自動つり銭機　入金処理"        '現金入金確認(タイトル)
                    Me.BackColor = Color.DarkSeaGreen
                End If

                lblMSG.ForeColor = Color.Black
                lblURIAGE.Text = CCHEN_URIAGE.ToString("#,0")
                lblNYUKIN.Text = 0
                lblZANKIN.Text = CCHEN_URIAGE.ToString("#,0")
                lblZANMEI.Text = "残　額"
                lblZANMEI.BackColor = Color.SteelBlue
                ' PictureBox3's image marks "remaining amount"; AZUKARIKIN_TSUCHI switches to
                ' PictureBox5's image once change is due.
                PictureBox4.Image = PictureBox3.Image
                picKANRYO.Visible = False
                picCANCEL.Enabled = True
        End Select

        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'MDIの大きさを参照（サイズ）
        If SYS_BAI_RITSU <> 1 Then
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)    'フォーム
        End If

        '部分現計用:初期化
        CCHEN_NYUKIN_BACK = CCHEN_NYUKIN    '入金バックアップに現在の金額を格納

        'ボタン判定(正常終了)
        SYS_CTLTRM_RET = "CANCEL"           '制御端末_返却(OK / CANCEL)

        '入金金額/収入額 初期化
        SCN_KINGAKU = 0                     '画面表示:入金額 
        SYS_CASH_NYUKIN = 0                 '実入金額(返却額)
        SYS_CASH_URIAGE = 0                 '実売上額

        'ローレル を起動(エクセルファイルを予め開いておく)
        LAUREL_EXE_START_CHECK()

        ' Sending also starts the receive loop, so no reply can be handled before this call.
        ' SYS_CTLTRM_RET was preset to CANCEL above, so it becomes OK only on the "(12)OK"
        ' completion reply.
        TSURISENKI_SEND_DATA("(10)入金")


    End Sub


    Private Sub frm62CashNyukin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is allowed only after a reply handler sets CASH_FORM_END; a user close before
        ' that is cancelled while the machine still holds the cash.
        If CASH_FORM_END <> 0 Then
            If udpClient IsNot Nothing Then
                udpClient.Close() ' UDPクライアントを閉じる
            End If
            SYS_FORM_NAME = SYS_FORM_NAME_SAV2 '画面:強制終了ボタン/マウスクリックで活用
        Else
            e.Cancel = True
        End If
    End Sub

    'OKボタン押下　完了処理
    Private Sub picKANRYO_Click(sender As Object, e As EventArgs) Handles picKANRYO.Click

        '完了処理中
        If SCN_KANRYO_JIKKOU = 1 Then
            ' The flag is set on the first touch and cleared only at load or by a non-114 "(12)"
            ' error reply.
            TraceOut("入金完了ボタン２度タッチ回避", 0)
            Exit Sub
        Else
            '完了処理実行
            SCN_KANRYO_JIKKOU = 1
        End If

        TraceOut("入金完了ボタンタッチ", 0)

        Try

            lblERRMSG.Text = "" 'BUGNO-AC-002 ADD 20230904

            picKANRYO.Visible = False
            picCANCEL.Enabled = False

            TraceOut("入金完了ボタン押下　CCHEN_MODE=" & CCHEN_MODE, 0)

            ' SCN_KINGAKU holds the latest amount reported by a "(11)" notification.
            CCHEN_NYUKIN = SCN_KINGAKU

            Select Case CCHEN_MODE
                Case "1" '現金周辺機器 在り
                    TraceOut("入金完了ボタン押下　売上=" & CCHEN_URIAGE & " 入金=" & SCN_KINGAKU, 0)
                    ' Example: sale 1,500 and deposit 1,000 gives a beep, a shortage message and
                    ' buttons enabled again. With a deposit of 2,000, "(12)完了,1500" is sent.
                    If CCHEN_URIAGE > CCHEN_NYUKIN Then
                        Call SPKBEEP(4)
                        lblERRMSG.Text = "入金額が不足しています"   'BUGNO-AC-002 ADD 20230904
                        picKANRYO.Visible = True                    'BUGNO-AC-002 ADD 20230904
                        picCANCEL.Enabled = True                    'BUGNO-AC-002 ADD 20230904
                        Exit Sub
                    Else
                        ' The form stays open; completion runs when the machine answers "(12)OK".
                        TSURISENKI_SEND_DATA("(12)完了," & CCHEN_URIAGE)
                        Exit Sub
                    End If
            End Select

        Catch ex As Exception
            Call ERROR_MESSAGE("", "btnKANRYO_Click", ex.Message)
        End Try

    End Sub

    '保留　完了処理
    Private Sub HOJYU_KANRYO_SYORI()

        Try

            Select Case CCHEN_MODE
                Case "1" '現金周辺機器 在り
                    TraceOut("■■CashChanger:現計処理　成功", 0)
                    SYS_CTLTRM_RET = "OK"
                    ' Example: deposit 2,000 minus sale 1,500 gives change of 500.
                    CCHEN_OTSURI = CCHEN_NYUKIN - CCHEN_URIAGE
                    TraceOut("■■CashChanger:　売　上=" & CCHEN_URIAGE, 0)
                    TraceOut("■■CashChanger:　入　金=" & CCHEN_NYUKIN, 0)
                    TraceOut("■■CashChanger:　お釣り=" & CCHEN_OTSURI, 0)
                    TraceOut("■■■■■　自動釣銭機　入金処理　完了　■■■■■|", 0)
                    SYS_CTLTRM_RET = "OK"
                    ' Must be set before Close so FormClosing does not cancel it.
                    CASH_FORM_END = 1
                    Me.Close()
            End Select

        Catch ex As Exception

        End Try

    End Sub

    'キャンセルボタン押下(入金処理中止)
    Private Sub picCANCEL_Click(sender As Object, e As EventArgs) Handles picCANCEL.Click
        Try
            TraceOut("入金中止ボタンタッチ", 0)
            picKANRYO.Visible = False
            picCANCEL.Enabled = False

            ' The form does not close here; it waits for the "(13)OK" reply.
            TSURISENKI_SEND_DATA("(13)中止")


        Catch ex As Exception
            Call ERROR_MESSAGE("", "btnCANCEL_Click", ex.Message)

        End Try
    End Sub

    '入金通知(自動釣銭機)
    Private Sub AZUKARIKIN_TSUCHI(lngAmount As Integer)

        TraceOut("DepositAmount:" & lngAmount, 0)
        lblNYUKIN.Text = lngAmount.ToString("#,0")
        ' Each notification replaces the shown amount rather than adding to it.
        SYS_SUBDSP_AZUKN = lngAmount
        SCN_KINGAKU = lngAmount

        Select Case CCHEN_MODE
            Case "1" '現金周辺機器 在り
                ' Example: sale 1,500 and amount 2,000 shows "おつり" 500 in red. An amount of 1,000
                ' shows a remaining 500.
                If CCHEN_URIAGE <= lngAmount Then
                    TraceOut("売上高 ≦ 投入金額", 0)
                    TraceOut("完了ボタンを有効にする", 0)
                    picKANRYO.Visible = True

                    lblZANKIN.Text = "0"
                    lblZANMEI.Text = "おつり"
                    lblZANMEI.BackColor = Color.Red
                    PictureBox4.Image = PictureBox5.Image

                    lblZANKIN.Text = (lngAmount - CCHEN_URIAGE).ToString("#,0")

                Else
                    lblZANKIN.Text = (CCHEN_URIAGE - lngAmount).ToString("#,0")
                End If

        End Select

    End Sub

    '';''''''''''自動釣銭機　通信''''''''''

    Private Sub TSURISENKI_SEND_DATA(txtSENDMSG As String)

        ' The old socket must be closed before port 2001 can be bound again; its pending receive
        ' then ends with ObjectDisposedException in ReceiveCallback.
        If udpClient IsNot Nothing Then
            udpClient.Close() ' UDPクライアントを閉じる
            TraceOut("udpClient.Close", 0)
        End If
        ' 送信元IPアドレスとポート番号を指定する場合は、以下のように変更する
        Dim senderEndPoint As New IPEndPoint(IPAddress.Loopback, 2001) ' ループバックアドレスとポート番号
        udpClient = New UdpClient(senderEndPoint) ' UDPクライアントをバインドして初期化

        ' 受信開始
        udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)

        ' 送信バッファをエンコードする
        Dim data() As Byte = Encoding.UTF8.GetBytes(txtSENDMSG)

        If udpClient Is Nothing Then
            udpClient = New UdpClient()
        End If

        ' The result is completed in SendCallback, which only logs failures.
        udpClient.BeginSend(data, data.Length, "localhost", 2002, New AsyncCallback(AddressOf SendCallback), udpClient)

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread, so it must not touch controls directly.
    ''' </summary>
    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)

        Try

            ' 受信処理
            Dim udpClient As UdpClient = CType(ar.AsyncState, UdpClient)
            Dim sender As IPEndPoint = Nothing

            Dim receivedBytes As Byte()
            Try
                ' EndReceive fills sender with the remote endpoint.
                receivedBytes = udpClient.EndReceive(ar, sender)
            Catch ex As SocketException
                Console.WriteLine("受信エラー({0}/{1})", ex.Message, ex.ErrorCode)
                ' 次の受信を開始
                udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)
                ' The receive loop is re-armed after a socket error so later replies are still
                ' heard.
                Return
            Catch ex As ObjectDisposedException
                Console.WriteLine("Socketは閉じられています。")
                ' The loop is not re-armed because this socket has been closed, usually by the
                ' next send replacing it.
                Return
            End Try

            Dim receivedString As String = Encoding.UTF8.GetString(receivedBytes)

            ' BeginInvoke moves handling to the UI thread, since the handlers update labels and
            ' close the form.
            txtINDATA.BeginInvoke(New Action(Of String)(AddressOf ShowReceivedString), receivedString)

            ' 次の受信を開始
            udpClient.BeginReceive(AddressOf ReceiveCallback, udpClient)

        Catch ex As Exception
        End Try
    End Sub


    Private Sub ShowReceivedString(str As String)

        ' Reply layout: characters 1–4 hold the command code, 5–6 hold "OK" on success, and the
        ' payload starts at 7. Example: "(11)OK2000" calls AZUKARIKIN_TSUCHI(2000).
        If Mid(str, 5, 2) = "OK" Then
            '正常
            Select Case Mid(str, 1, 4)
                ' Acknowledgements of "(01)" and "(10)" need no action.
                Case "(01)"
                Case "(10)"
                Case "(11)" '預かり金額の通知
                    Dim lngINT As Integer
                    TraceOut("預かり金額の通知", 0)
                    lngINT = CInt(Mid(str, 7))
                    AZUKARIKIN_TSUCHI(lngINT)
                Case "(12)" '完了
                    HOJYU_KANRYO_SYORI()
                Case "(13)" '中止
                    CASH_FORM_END = 1      '正常終了OK:自動釣銭機側の動きをNGに変更
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
                Case "(21)" '在高不足対策後 続行
                    ' Continuing after the low-float handling still ends the transaction as a
                    ' cancel.
                    CASH_FORM_END = 1      '正常終了OK:自動釣銭機側の動きをNGに変更
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
            End Select
        Else
            '異常
            Select Case Mid(str, 1, 4)
                Case "(12)"
                    ' Characters 7–9 carry the error number; "114" means the machine cannot pay
                    ' out the change.
                    Select Case Mid(str, 7, 3)
                        Case "114" '在高不足対策へ
                            frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                            frm91KAKUNIN_MSG1 = "在高不足でおつりを出金することができません。"
                            frm91KAKUNIN_MSG2 = "投入した金額を返金しますので釣銭を補充後に"
                            frm91KAKUNIN_MSG3 = "再度、操作してください。"
                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                            Dim frm As New frm01BACKFORM
                            ' frm01BACKFORM shows the message in the frm91KAKUNIN_* globals. After
                            ' it closes, "(21)" is sent with the deposit amount, and the "(21)OK"
                            ' reply closes the form as a cancel.
                            frm.ShowDialog()
                            '自動釣銭機側に　在高不足時の処理を行うよう送信
                            TSURISENKI_SEND_DATA("(21)" & SCN_KINGAKU)
                            Exit Sub
                        Case Else
                            ' Other completion errors show the payload and re-enable both buttons.
                            ' They also clear the double-touch guard so completion can be retried.
                            lblERRMSG.Text = Mid(str, 7) '通信エラー最後は-01がくる
                            picKANRYO.Visible = True
                            picCANCEL.Enabled = True
                            SCN_KANRYO_JIKKOU = 0
                    End Select
                ' A connection failure shows the dialog and then closes the form as a cancel.
                Case "(99)"
                    frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                    frm91KAKUNIN_MSG1 = "自動釣銭機との接続に失敗しました。"
                    frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
                    frm91KAKUNIN_MSG3 = "外れていないかを確認して下さい。"
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim frm As New frm01BACKFORM
                    frm.ShowDialog()
                    CASH_FORM_END = 1      '正常終了OK:自動釣銭機側の動きをNGに変更
                    SYS_CTLTRM_RET = "CANCEL"
                    Me.Close()
                Case Else
                    ' Any other error only shows the payload and allows cancel; the completion
                    ' button is left as it was.
                    lblERRMSG.Text = Mid(str, 7) '通信エラー最後は-01がくる
                    picCANCEL.Enabled = True
            End Select
        End If

    End Sub

    Private Sub SendCallback(ByVal ar As IAsyncResult)
        ' 送信処理
        Dim udpClient As UdpClient = CType(ar.AsyncState, UdpClient)
        Try
            udpClient.EndSend(ar)
        Catch ex As SocketException
            Console.WriteLine("送信エラー({0}/{1})", ex.Message, ex.ErrorCode)
        Catch ex As ObjectDisposedException
            Console.WriteLine("Socketは閉じられています。")
        End Try
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
