' Bridges a cash changer, driven through an OPOS control, and another local program that talks to
' it by UDP on the loopback interface. Requests arrive on port 2002 and are handled in
' ReceiveCallback on the UI thread. The first four characters pick an operation such as deposit,
' cancel, dispense, stock query or full collection. Each reply goes to port 2001 as "(NN)OK" plus
' a payload, "(NN)NG" plus a shortage message, or "(99)NG", which also closes the device so the
' next request reopens it. The worker functions leave their payload or error text in the shared
' strERRMSG field for the caller to append. In development mode no device is touched and canned
' replies are returned, with chkERROR and TextBoxKeep shaping them.
Imports System
Imports System.IO
Imports System.Text
Imports AxOposCashChanger_CCO
Imports System.Net.Sockets
Imports System.Net

''' <summary>
''' One form owns the device handle, the UDP socket and the shutdown timer, so the socket, OPOS and
''' timer callbacks all run against the same shared state.
''' </summary>
Public Class frm00MAIN

    '================================================================================
    ' Define
    '================================================================================
    Dim udpClient As System.Net.Sockets.UdpClient = Nothing
    Dim strRETERN As String
    ''' <summary>
    ''' Shared scratch value between the worker functions and ReceiveCallback: it holds either the
    ''' success payload (counts string, cassette status digits, DirectIO text) or an error or
    ''' shortage message. Each worker overwrites it, so it must be read right after the call that
    ''' filled it.
    ''' </summary>
    Dim strERRMSG As String
    ''' <summary>
    ''' Startup order matters: read the config, open the device unless in development mode, start
    ''' listening on UDP, then clear any stale end-flag file before starting the poll timer.
    ''' </summary>
    Private Sub frm00MAIN_Load(sender As Object, e As EventArgs) Handles Me.Load
        SYS_CompanyName = My.Application.Info.CompanyName
        SYS_ProductName = "ＯＮレジ"     ' 012's TraceOut writes the log only for this product (as 012's Load sets it)
        SYS_FORM_NAME = "釣銭機連動"

        ' Every path here, including the config and end-flag files, is fixed under C:\Laurel
        ' rather than read from the config.
        SYS_SYS_PATH = "C:\Laurel"
        PROGRAM_NAME = "LAUREL"

        ' A missing or unreadable config file ends the process at once with a message box, before
        ' any socket is bound.
        If File.Exists("C:\Laurel\BIN\LAUREL.txt") Then
            If Not SETTEI_FILE_READ("C:\Laurel\BIN\LAUREL.txt") = True Then
                MsgBox("構成ファイルの内容が正しくありません。")
                End
            End If
            Me.Top = 0
            Me.Left = -5

            ' Development mode shows a normal captioned window and reports the device as open
            ' without calling OPOS, so no hardware is needed.
            If SYS_KAIHATSU_MODE = True Then
                Text = "開発モード"
                ControlBox = True
                SYS_LBM_OPEN = True
            Else
                ' In normal mode the window shrinks to a small strip, and the title label turns
                ' red when the device cannot be opened at startup; ReceiveCallback retries the
                ' open on each request.
                Width = 140
                Height = 39
                '釣銭機接続
                SYS_LBM_OPEN = TSURISENKI_OPEN()
                If SYS_LBM_OPEN = False Then
                    lblTITLE.BackColor = Color.Red
                End If
            End If
            'UDP Open
            Dim remoteEP As New System.Net.IPEndPoint( _
                System.Net.IPAddress.Loopback, _
                2002)

            ' Binding to loopback:2002 means only local processes can reach the listener, and this
            ' same client is reused for sending replies.
            udpClient = New System.Net.Sockets.UdpClient(remoteEP)
            ' Only one receive is outstanding at a time; ReceiveCallback re-arms it after each
            ' message is handled.
            udpClient.BeginReceive( _
                New AsyncCallback(AddressOf ReceiveCallback), udpClient)
        Else
            MsgBox("構成ファイルの内容が正しくありません。")
            End
        End If
        ' Deleting a leftover end-flag here keeps timEND from closing the form on its first tick
        ' because of a file from an earlier run.
        If File.Exists("C:\Laurel\BIN\LAUREL.end") Then File.Delete("C:\Laurel\BIN\LAUREL.end")
        timEND.Enabled = True
        TraceOut("■■　連動開始", 0)
    End Sub
    ''' <summary>
    ''' Reads one comma-separated Shift-JIS line of at least three fields, for example "1,C:\Log,2":
    ''' dev-mode flag, log path and full-collection mode. Returns False on any exception, such as
    ''' too few fields or a non-numeric third field.
    ''' </summary>
    Private Function SETTEI_FILE_READ(strFILENAME As String) As Boolean
        Dim retBOOL As Boolean = False

        Try
            Dim sr As New IO.StreamReader(strFILENAME, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim strCONFIG_DATA As String = sr.ReadToEnd
            sr.Close()

            Dim strSETTEI_LINE As String() = strCONFIG_DATA.Split(","c)

            '----------------------------------------------------
            '開発モードフラグ
            '----------------------------------------------------
            If strSETTEI_LINE(0) = "1" Then
                ' Only the exact text "1" turns development mode on; anything else, including "
                ' 1", leaves it off.
                SYS_KAIHATSU_MODE = True
            Else
                SYS_KAIHATSU_MODE = False
            End If
            '----------------------------------------------------
            'ログパス
            '----------------------------------------------------
            SYS_LOG_PATH = strSETTEI_LINE(1)
            '----------------------------------------------------
            '全回収区分
            '----------------------------------------------------
            SYS_LBM_KAISYU = CInt(strSETTEI_LINE(2))
            ' Reached only when all three fields were parsed; the globals assigned before a
            ' failing step keep their new values.
            retBOOL = True
        Catch ex As Exception
        End Try

        Return retBOOL
    End Function
    ''' <summary>
    ''' Releases the device and closes the control, then closes the socket, which makes any pending
    ''' receive end with ObjectDisposedException in ReceiveCallback.
    ''' </summary>
    Private Sub frm00MAIN_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        TSURISENKI_CLOSE()
        ' A CtlState of 1 is the OPOS closed state, so Close is only called when the control is
        ' still open.
        If Opos.CtlState <> 1 Then
            Opos.Close()
        End If
        If Not udpClient Is Nothing Then
            '閉じる
            udpClient.Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs first on a thread-pool thread, then marshals itself onto the UI thread with Invoke, so
    ''' all OPOS calls and control updates below run on the form's thread, one message at a time.
    ''' </summary>
    Private Sub ReceiveCallback(ByVal ar As System.IAsyncResult)
        ' If the form is already disposed or closing, Invoke throws and the message is dropped
        ' without re-arming the receive.
        If Me.InvokeRequired Then
            Try
                Me.Invoke(New AsyncCallback(AddressOf ReceiveCallback), ar)
            Catch ex As System.ObjectDisposedException
            Catch ex As System.InvalidOperationException
            End Try
            Return
        End If
        ' The socket comes back through AsyncState, which is the same udpClient passed to
        ' BeginReceive.
        Dim udp As System.Net.Sockets.UdpClient = _
            CType(ar.AsyncState, System.Net.Sockets.UdpClient)

        '受信したデータと送信者の情報とを取得する
        Dim remoteEP As System.Net.IPEndPoint = Nothing
        Dim rcvBytes As Byte()
        Try
            ' A socket error re-arms the receive and skips this message; a disposed socket stops
            ' the receive loop for good.
            rcvBytes = udp.EndReceive(ar, remoteEP)
        Catch ex As System.Net.Sockets.SocketException
            System.Console.WriteLine( _
                "受信エラー({0}/{1})", ex.Message, ex.ErrorCode)
            udp.BeginReceive( _
                New AsyncCallback(AddressOf ReceiveCallback), udp)
            Return
        Catch ex As System.ObjectDisposedException
            '既に閉じている時は終了
            System.Console.WriteLine("Socketは閉じられています。")
            Return
        End Try

        '受信したデータを文字列に変換
        Dim rcvMsg As String = System.Text.Encoding.UTF8.GetString(rcvBytes)

        ' The raw text is decoded as UTF-8, so the sender must encode its requests the same way.
        TraceOut("■■CashChanger:【 Soket Message Receive 】" & rcvMsg, 0)

        '受信した文字列を表示
        Dim msg As String = String.Format("[{0} ({1})] > {2}", _
                remoteEP.Address, remoteEP.Port, rcvMsg)
        ' BeginInvoke queues the display update without waiting, so showing the text never delays
        ' the device work below.
        Me.RichTextBox1.BeginInvoke( _
            New Action(Of String)(AddressOf ShowReceivedString), _
            msg)

        ' An empty result means no case matched (an unknown code) or, in theory, the device stayed
        ' closed; an empty string is still sent as the reply.
        Dim strRESULT As String = ""

        '釣銭機が未接続の場合はオープンする
        If SYS_LBM_OPEN = False Then
            ' A failed reopen gives "(99)NG" and skips the Select, so the request is not attempted
            ' on a closed device.
            If TSURISENKI_OPEN() = False Then
                strRESULT = "(99)NG"
            Else
                SYS_LBM_OPEN = True
            End If
        End If

        If SYS_LBM_OPEN = True Then
            ' Command codes are the first four characters, parentheses included; the parameter,
            ' when there is one, comes from fixed positions after them.
            Select Case Mid(rcvMsg, 1, 4)
                Case "(01)" '現在在高の取得
                    If SYS_KAIHATSU_MODE = True Then
                        TraceOut("□□CashChanger:【 CashChanger_ReadCashCounts 】（現在在高の取得)", 0)
                        TraceOut("□□CashChanger:ReadCashCounts RET=0", 0)
                        ' The text after the code selects between two canned stock strings,
                        ' letting a tester simulate an empty changer.
                        If Mid(rcvMsg, 5) = "在高２" Then '開発モードテスト用釣銭返し
                            strRESULT = "(01)OK1:0,5:0,10:0,50:0,100:0,500:0;1000:0,2000:0,5000:0,10000:0"
                        Else
                            strRESULT = "(01)OK1:10,5:22,10:18,50:28,100:48,500:7;1000:40,2000:0,5000:8,10000:0"
                        End If
                    Else
                        ' On success strERRMSG holds the counts string read from the device, for
                        ' example "1:10,5:22,...;1000:40,...", which becomes the reply payload.
                        If KANRYUKO_ARIDAKA_SYUTOKU() = True Then
                            strRESULT = "(01)OK" & strERRMSG
                        Else
                            strRESULT = "(99)NG"
                        End If
                    End If
                Case "(05)" '残量在高の取得
                    If SYS_KAIHATSU_MODE = True Then
                        ' The ten digits mimic the real status string: one digit per cassette, as
                        ' built in KANRYUKO_FULL_ENPTY_SYUTOKU.
                        strERRMSG = "2221221222"
                        TraceOut("□□フルエンプティ情報＝" & strERRMSG, 0)
                        strRESULT = "(05)OK" & strERRMSG
                    Else
                        ' On success strERRMSG holds that ten-digit cassette status string.
                        If KANRYUKO_FULL_ENPTY_SYUTOKU() = True Then
                            strRESULT = "(05)OK" & strERRMSG
                        Else
                            strRESULT = "(99)NG"
                        End If
                    End If
                Case "(10)" '入金開始
                    If SYS_KAIHATSU_MODE = True Then
                        TraceOut("□□CashChanger:【 CashChanger_BeginDeposit 】（入金開始)", 0)
                        TraceOut("□□CashChanger: CashChanger_BeginDeposit resuit=0", 0)
                        strRESULT = "(10)OK"
                    Else
                        ' Only starts accepting cash; each amount inserted is then reported
                        ' separately as "(11)OK<amount>" from Opos_DataEvent.
                        If NYUKIN_SYORI() = True Then
                            strRESULT = "(10)OK" & strERRMSG
                        Else
                            strRESULT = "(99)NG"
                        End If
                    End If
                Case "(12)" '入金終了
                    ' The amount starts at character 8, so characters 5 to 7 are skipped; the rest
                    ' must be numeric text for CInt, and a value of 0 selects the no-adjustment
                    ' path.
                    Dim tsurisenKING As Integer = CInt(Mid(rcvMsg, 8))
                    If SYS_KAIHATSU_MODE = True Then
                        TraceOut("□□CashChanger:【 CashChanger_PauseDeposit 】（入金一時停止)", 0)
                        TraceOut("□□CashChanger: CashChanger_PauseDeposit result=0", 0)
                        TraceOut("□□CashChanger:【 CashChanger_FixDeposit 】（入金停止)", 0)
                        TraceOut("□□CashChanger: CashChanger_FixDeposit result=0", 0)
                        TraceOut("□□CashChanger:【 CashChanger_EndDeposit 】（入金終了)", 0)
                        TraceOut("□□CashChanger: CashChanger_EndDeposit result=0", 0)
                        ' In development mode a zero amount with chkERROR ticked gives the generic
                        ' "(99)NG", while a non-zero amount with it ticked gives the shortage
                        ' reply.
                        If tsurisenKING = 0 Then
                            TraceOut("□□CashChanger: つり銭なし", 0)
                            If chkERROR.Checked = False Then
                                strRESULT = "(12)OK"
                            Else
                                strRESULT = "(99)NG"
                            End If
                        Else
                            ' TextBoxKeep stands in for the deposited total, so, for example, 2000
                            ' kept against 1500 traces 500 as change.
                            Dim adjustKING As Integer = CInt(TextBoxKeep.Text) - tsurisenKING
                            TraceOut("□□CashChanger: つり銭あり　　" & adjustKING, 0)

                            If chkERROR.Checked = False Then
                                strRESULT = "(12)OK"
                            Else
                                strRESULT = "(12)NG114 釣銭が不足しています"
                            End If
                        End If
                    Else
                        If tsurisenKING = 0 Then
                            '金額の補正が無い場合は合計で取消処理を行う
                            TraceOut("■■CashChanger: つり銭チェックなし", 0)
                            ' With flgTotal False, TotalCancel fixes the deposit and hands back
                            ' the same denominations that were inserted.
                            If TotalCancel("合計", False, tsurisenKING) = True Then
                                strRESULT = "(12)OK" & strERRMSG
                            Else
                                strRESULT = "(99)NG"
                            End If
                        Else
                            '金額の補正がある場合
                            TraceOut("■■CashChanger: つり銭チェックあり", 0)
                            ' With flgTotal True, TotalCancel dispenses deposited total minus this
                            ' amount, for example 2000 − 1500 = 500, and fails if the deposit is
                            ' below it.
                            If TotalCancel("合計", True, tsurisenKING) = True Then
                                strRESULT = "(12)OK" & strERRMSG
                            Else
                                ' Only a failure whose message starts with "114" (change shortage)
                                ' is passed back as "(12)NG"; other failures, including an
                                ' underpaid deposit, become "(99)NG".
                                If Mid(strERRMSG, 1, 3) = "114" Then
                                    strRESULT = "(12)NG" & strERRMSG
                                Else
                                    strRESULT = "(99)NG"
                                End If
                            End If
                        End If
                    End If
                Case "(13)" '入金キャンセル
                    If SYS_KAIHATSU_MODE = True Then
                        TraceOut("□□CashChanger:【 CashChanger_PauseDeposit 】（入金一時停止)", 0)
                        TraceOut("□□CashChanger: CashChanger_PauseDeposit result=0", 0)
                        TraceOut("□□CashChanger:【 CashChanger_FixDeposit 】（入金停止)", 0)
                        TraceOut("□□CashChanger: CashChanger_FixDeposit result=0", 0)
                        TraceOut("□□CashChanger:【 CashChanger_EndDeposit 】（入金終了)", 0)
                        TraceOut("□□CashChanger: CashChanger_EndDeposit result=0", 0)
                        If chkERROR.Checked = False Then
                            strRESULT = "(13)OK"
                        Else
                            strRESULT = "(99)NG"
                        End If
                    Else
                        ' A cancel returns the full deposit by denomination, the same path as
                        ' "(12)" with an amount of 0.
                        If TotalCancel("キャンセル", False, 0) = True Then
                            strRESULT = "(13)OK" & strERRMSG
                        Else
                            strRESULT = "(99)NG"
                        End If
                    End If
                Case "(20)" '袋詰め金額出金
                    ' The denomination string starts at character 6 and goes to the device
                    ' unchanged, so it must already be in the DispenseCash format, for example
                    ' "1:0,5:0,10:2,...;1000:1,...".
                    Dim strKINSYU As String = Mid(rcvMsg, 6)
                    If SYS_KAIHATSU_MODE = True Then
                        strRESULT = "(20)OK"
                    Else
                        ' A "114" shortage message is passed back as "(20)NG"; any other failure
                        ' becomes "(99)NG" and closes the device below.
                        If KINSYU_SYUKIN_SYORI(strKINSYU) = True Then
                            strRESULT = "(20)OK" & strERRMSG
                        Else
                            If Mid(strERRMSG, 1, 3) = "114" Then
                                strRESULT = "(20)NG" & strERRMSG
                            Else
                                strRESULT = "(99)NG"
                            End If
                        End If
                    End If
                Case "(21)" '合計額出金
                    ' Unlike "(20)", the amount starts right after the code at character 5 and
                    ' must parse with CInt.
                    Dim strKINGAKU As String = Mid(rcvMsg, 5)
                    If SYS_KAIHATSU_MODE = True Then
                        strRESULT = "(21)OK"
                    Else
                        ' SYUKIN_SYORI dispenses this yen amount and lets the device choose the
                        ' denominations.
                        If SYUKIN_SYORI(strKINGAKU) = True Then
                            strRESULT = "(21)OK" & strERRMSG
                        Else
                            If Mid(strERRMSG, 1, 3) = "114" Then
                                strRESULT = "(21)NG" & strERRMSG
                            Else
                                strRESULT = "(99)NG"
                            End If
                        End If
                    End If
                Case "(80)" '全回収
                    If SYS_KAIHATSU_MODE = True Then
                        strRESULT = "(80)OK"
                    Else
                        ' The collection mode comes from the third config field read at startup.
                        If ZEN_KAISYU() = True Then
                            strRESULT = "(80)OK" & strERRMSG
                        Else
                            strRESULT = "(99)NG"
                        End If
                    End If
            End Select
        End If

        'エラー時は釣銭機をクローズする
        If Mid(strRESULT, 1, 4) = "(99)" Then
            ' Any generic failure closes the device, without releasing it first, and marks it
            ' closed, so the next request goes through TSURISENKI_OPEN again.
            Opos.Close()
            SYS_LBM_OPEN = False
        End If

        TraceOut("■■CashChanger:【 Soket Message Send 】" & strRESULT, 0)
        ' The reply is sent before the next receive is armed, so a request that arrives meanwhile
        ' waits in the socket buffer.
        TSURISENKI_SEND_DATA(strRESULT)

        '次の受信に備える
        udp.BeginReceive( _
            New AsyncCallback(AddressOf ReceiveCallback), udp)
    End Sub
    ''' <summary>
    ''' Target of the BeginInvoke above; replaces the box content, so only the latest message is
    ''' shown.
    ''' </summary>
    Private Sub ShowReceivedString(ByVal str As String)
        RichTextBox1.Text = str
    End Sub
    ''' <summary>
    ''' Sends are fire-and-forget to localhost:2001; the reply goes out from the socket bound to
    ''' port 2002.
    ''' </summary>
    Private Sub TSURISENKI_SEND_DATA(txtSENDMSG As String)
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(txtSENDMSG)

        ' A fresh unbound client is only created when the shared one does not exist yet.
        If udpClient Is Nothing Then
            udpClient = New System.Net.Sockets.UdpClient()
        End If
        udpClient.BeginSend(data, data.Length, "localhost", 2001, _
            New AsyncCallback(AddressOf SendCallback), udpClient)
    End Sub
    ''' <summary>
    ''' Completes a send started by TSURISENKI_SEND_DATA; errors are only written to the console, so
    ''' the caller never learns of a lost reply.
    ''' </summary>
    Private Sub SendCallback(ByVal ar As System.IAsyncResult)
        Dim udp As System.Net.Sockets.UdpClient = _
            CType(ar.AsyncState, System.Net.Sockets.UdpClient)
        Try
            udp.EndSend(ar)
        Catch ex As System.Net.Sockets.SocketException
            System.Console.WriteLine( _
                "送信エラー({0}/{1})", ex.Message, ex.ErrorCode)
        Catch ex As System.ObjectDisposedException
            System.Console.WriteLine("Socketは閉じられています。")
        End Try
    End Sub

    '=========================================================
    '概要：釣銭機オープン
    '
    '戻値：True ： 成功　False ： 失敗
    '=========================================================
    Private Function TSURISENKI_OPEN() As Boolean
        '戻り値の初期化
        Dim TSURISENKI_OPEN_RET As Boolean = False
        ' Clearing here means a later failure step leaves only its own "<step> : <code>" text in
        ' strERRMSG.
        strERRMSG = ""

        Try
            Dim iRet As Integer = 0

            'Open
            iRet = Opos.Open("ACE-100A")
            If iRet = 0 Then
                '成功
            Else
                '失敗
                strERRMSG = "Open : " & iRet
                ' Each GoTo jumps to LBM_OPEN_END with the return value still False, skipping the
                ' remaining setup steps.
                GoTo LBM_OPEN_END
            End If

            'ClaimDevice
            iRet = Opos.ClaimDevice(0)
            ' Claiming takes exclusive access to the device and must follow a successful Open.
            If iRet = 0 Then
                '成功
            Else
                '失敗
                strERRMSG = "ClaimDevice : " & iRet
                GoTo LBM_OPEN_END
            End If

            'PowerNotify(待機モードにする)
            Opos.PowerNotify = OPOS_PN_ENABLED
            ' PowerNotify has to be set before DeviceEnabled; the code checks ResultCode after
            ' each property set because setters return nothing.
            If Opos.ResultCode = 0 Then
                '成功
            Else
                '失敗
                strERRMSG = "PowerNotify : " & Opos.ResultCode
                GoTo LBM_OPEN_END
            End If

            'DeviceEnabled
            Opos.DeviceEnabled = True

            If Opos.ResultCode = 0 Then
                '成功
            Else
                '失敗
                strERRMSG = "DeviceEnabled : " & Opos.ResultCode
                GoTo LBM_OPEN_END
            End If

            ' Set only after all four steps returned 0.
            TSURISENKI_OPEN_RET = True

' Label inside the Try, so both the GoTo paths and normal completion fall through to the cleanup
' check below.
LBM_OPEN_END:

        Catch ex As Exception
            Exit Try
        End Try

        ' A partial open (opened or claimed but not enabled) is undone so the next attempt starts
        ' from the closed state.
        If TSURISENKI_OPEN_RET = False AndAlso Opos.CtlState <> 1 Then
            TSURISENKI_CLOSE()
        End If

        '戻り値
        TSURISENKI_OPEN = TSURISENKI_OPEN_RET

    End Function
    '=========================================================
    '概要：釣銭機クローズ
    '=========================================================
    Private Sub TSURISENKI_CLOSE()
        ' Each teardown step is attempted in order; an exception in one step skips the steps after
        ' it.
        Try
            Opos.DeviceEnabled = False
            Opos.ReleaseDevice()
            Opos.Close()
            Exit Try
        Catch ex As Exception
            Exit Try
        End Try
    End Sub
    ''' <summary>
    ''' Clears leftover input and enables data events before BeginDeposit, so the first deposit
    ''' amount reaches Opos_DataEvent.
    ''' </summary>
    Private Function NYUKIN_SYORI() As Boolean
        Dim retBOOL As Boolean = False
        Try
            Opos.ClearInput()
            Opos.DataEventEnabled = True
            TraceOut("■■CashChanger:【 CashChanger_BeginDeposit 】（入金開始)", 0)
            Dim result As Integer = Opos.BeginDeposit()
            TraceOut("■■CashChanger: CashChanger_BeginDeposit resuit=" & result, 0)

            ' A non-zero OPOS result returns False; strERRMSG is left as the previous operation
            ' set it.
            If result <> 0 Then
                GoTo HANDLE_ERROR
            End If
            retBOOL = True
        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
    ''' <summary>
    ''' Forwards the running deposit total to the client as an unsolicited "(11)OK&lt;amount&gt;"
    ''' message each time the device raises a data event.
    ''' </summary>
    Private Sub Opos_DataEvent(sender As Object, e As _IOPOSCashChangerEvents_DataEventEvent) Handles Opos.DataEvent
        TraceOut("■■CashChanger:【 Send DataEvent 】" & Opos.DepositAmount.ToString, 0)

        TSURISENKI_SEND_DATA("(11)OK" & Opos.DepositAmount.ToString)

        ' OPOS turns DataEventEnabled off after delivering an event, so it is turned back on here
        ' to receive the next amount.
        Opos.DataEventEnabled = True
    End Sub
    Private Sub btnNYUKIN_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click
        TraceOut("□□CashChanger:【 Send DataEvent 】" & TextBoxKeep.Text, 0)
        TSURISENKI_SEND_DATA("(11)OK" & TextBoxKeep.Text)
    End Sub
    ''' <summary>
    ''' Ends the current deposit in the order pause, fix, end, and then returns cash: with flgTotal
    ''' the change (deposit minus intURIAGE), without it the inserted denominations. name only
    ''' labels error text in TextBoxResult.
    ''' </summary>
    Private Function TotalCancel(name As String, flgTotal As Boolean, intURIAGE As Integer) As Boolean
        Dim retBOOL As Boolean = False
        Try
            Dim result As Integer = 0
            Dim counts As Dictionary(Of Integer, Integer)
            Dim intDIFF As Integer = 0

            TraceOut("■■CashChanger:【 CashChanger_PauseDeposit 】（入金一時停止)", 0)
            '投入停止
            result = Opos.PauseDeposit(ChanDepositPause)
            TraceOut("■■CashChanger: CashChanger_PauseDeposit result=" & result, 0)
            If result <> 0 Then
                strERRMSG = "PauseDeposit（CHAN_DEPOSIT_PAUSE）" & result & "-" & Opos.ResultCodeExtended
                GoTo HANDLE_ERROR
            End If
            ' The total and per-denomination counts are read while deposit is paused, so they
            ' cannot change before FixDeposit.
            Dim intGOUKEI As Integer = Opos.DepositAmount
            ' DepositCounts is parsed into a table with every denomination present, so the lookups
            ' further down never miss a key.
            counts = ChangeCounts(Opos.DepositCounts)
            If flgTotal = True Then
                '金額の補正がある場合
                intDIFF = intGOUKEI - intURIAGE
                ' Underpaid case: deposit is restarted so the customer can insert more, for
                ' example 1000 inserted for 1200 gives "預り金額不足 ： 200円" and False.
                If intDIFF < 0 Then
                    '投入停止解除
                    result = Opos.PauseDeposit(ChanDepositRestart)
                    If result <> 0 Then
                        strERRMSG = "PauseDeposit（CHAN_DEPOSIT_RESTART）" & result & "-" & Opos.ResultCodeExtended
                        GoTo HANDLE_ERROR
                    End If
                    strERRMSG = "預り金額不足 ： " & Math.Abs(intDIFF).ToString & "円"    '預り金額不足
                    GoTo HANDLE_ERROR
                End If
            Else
                ' Without adjustment the whole deposit counts as the amount to give back.
                intDIFF = intGOUKEI
            End If

            '入金停止
            TraceOut("■■CashChanger:【 CashChanger_FixDeposit 】（入金停止)", 0)
            result = Opos.FixDeposit()
            TraceOut("■■CashChanger: CashChanger_FixDeposit result=" & result, 0)
            ' On a FixDeposit failure the deposit is resumed, so the cash stays accepted and the
            ' caller may retry.
            If result <> 0 Then
                ErrorDisp(name, "FixDeposit", result, Opos.ResultCodeExtended)
                result = Opos.PauseDeposit(ChanDepositRestart)
                If result <> 0 Then
                    strERRMSG = "PauseDeposit（CHAN_DEPOSIT_RESTART）" & result & "-" & Opos.ResultCodeExtended
                    GoTo HANDLE_ERROR
                End If
                strERRMSG = "装置を確認してください"
                GoTo HANDLE_ERROR
            End If

            '入金終了
            TraceOut("■■CashChanger:【 CashChanger_EndDeposit 】（入金終了)", 0)
            ' Ends the deposit keeping the cash (CHAN_DEPOSIT_CHANGE) before anything is
            ' dispensed.
            result = Opos.EndDeposit(ChanDepositChange)
            TraceOut("■■CashChanger: CashChanger_EndDeposit result=" & result, 0)
            If result <> 0 Then
                strERRMSG = "EndDeposit（CHAN_DEPOSIT_CHANGE）" & result & "-" & Opos.ResultCodeExtended
                GoTo HANDLE_ERROR
            End If

            ' Nothing to pay out (exact payment, or an empty cancel): success with strERRMSG left
            ' as it was.
            If intDIFF = 0 Then
                TraceOut("■■CashChanger: 出金なし", 0)
                retBOOL = True
                GoTo HANDLE_ERROR
            Else
                TraceOut("■■CashChanger: 出金あり", 0)
            End If

            '釣銭ケース出金
            Opos.AsyncMode = False
            ' Synchronous mode is set above, so DispenseChange or DispenseCash returns only once
            ' the cash is out.
            If flgTotal = True Then
                TraceOut("■■CashChanger:【CashChanger_DispenseChange(" & intDIFF & ")】（金額指定出金）", 0)
                result = Opos.DispenseChange(intDIFF)
            Else
                ' Inserted 2000 notes are given back as two 1000 notes each, and 2000 is left out
                ' of the string; for example 2000:1 and 1000:1 become 1000:3.
                counts(1000) = counts(1000) + counts(2000) * 2
                counts(2000) = 0
                TraceOut("■■CashChanger:【CashChanger_DispenseCash(" & _
                         counts(1) & "," & counts(5) & "," & counts(10) & "," & counts(50) & "," & counts(100) & "," & counts(500) & "," & counts(1000) & "," & counts(5000) & "," & _
                         counts(10000) & ")】（金種指定出金）", 0)
                ' Builds the DispenseCash string with coins before ";" and notes after it,
                ' matching the format the counts were read in.
                result = Opos.DispenseCash(String.Format("1:{0},5:{1},10:{2},50:{3},100:{4},500:{5};1000:{6},5000:{7},10000:{8}", _
                                                         counts(1), counts(5), counts(10), counts(50), counts(100), counts(500), counts(1000), counts(5000), counts(10000)))
            End If
            TraceOut("■■CashChanger: CashChanger_DispenseChange result=" & result, 0)
            ' Only result 114 with extended code OposEchanOverdispense produces the "114 ..."
            ' shortage text that ReceiveCallback passes back; any other failure clears strERRMSG.
            If result <> 0 Then
                If result = 114 Then
                    If Opos.ResultCodeExtended = OposEchanOverdispense Then
                        strERRMSG = "114 釣銭が不足しています"
                    Else
                        strERRMSG = ""
                    End If
                Else
                    strERRMSG = ""
                End If
                GoTo HANDLE_ERROR
            End If
            ' Success is fixed before the DirectIO read, so a failure there still returns True
            ' with strERRMSG "出金正常".
            retBOOL = True
            strERRMSG = "出金正常"
            If Opos.AsyncMode = True Then GoTo HANDLE_ERROR
            TraceOut("■■CashChanger:【CashChanger_DirectIO 1008】", 0)
            Dim pString As String = ""
            result = Opos.DirectIO(1008, 0, pString)
            TraceOut("■■CashChanger:CashChanger_DirectIO 1008 result=" & result, 0)
            If result <> 0 Then GoTo HANDLE_ERROR
            TraceOut("■■CashChanger:CashChanger_DirectIO 1008 String=" & pString, 0)
            ' The DirectIO text is appended to "出金正常" and travels to the client as part of the
            ' "(12)" or "(13)" payload.
            strERRMSG += pString

        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
    ''' <summary>
    ''' Shows or clears the exit and reject-slot labels: pData 1 sets a label and 0 clears it;
    ''' 203/205 share TextBoxCheck1 and 204/206 share TextBoxCheck2, so the latest event wins.
    ''' </summary>
    Private Sub Opos_DirectIOEvent(sender As Object, e As _IOPOSCashChangerEvents_DirectIOEventEvent) Handles Opos.DirectIOEvent
        Select Case e.eventNumber
            Case 203  '出金口紙幣フル
                If e.pData = 1 Then TextBoxCheck1.Text = "紙幣出金口"
                If e.pData = 0 Then
                    TextBoxCheck1.Text = ""
                End If
            Case 204  '出金口硬貨フル
                If e.pData = 1 Then TextBoxCheck2.Text = "硬貨出金口"
                If e.pData = 0 Then TextBoxCheck2.Text = ""

            Case 205  '入金口紙幣リジェクトUPDATE
                If e.pData = 1 Then TextBoxCheck1.Text = "紙幣入金ＲＪ口"
                If e.pData = 0 Then TextBoxCheck1.Text = ""
            Case 206  '入金口硬貨リジェクトUPDATE
                If e.pData = 1 Then TextBoxCheck2.Text = "硬貨入金ＲＪ口"
                If e.pData = 0 Then TextBoxCheck2.Text = ""
        End Select
    End Sub
    ''' <summary>
    ''' Every status update refreshes the power label and re-reads cassette status; an async failure
    ''' only shows a message box and is not reported over UDP.
    ''' </summary>
    Private Sub Opos_StatusUpdateEvent(sender As Object, e As _IOPOSCashChangerEvents_StatusUpdateEventEvent) Handles Opos.StatusUpdateEvent
        TraceOut("■■Opos_StatusUpdateEvent■■", 0)
        '電源状態の変化
        TextBoxPower.Text = CodePower(Opos.PowerState)
        TraceOut("■■Opos.PowerState 　■■：" & TextBoxPower.Text, 0)
        '釣銭庫情報の取得
        Dim strSAVE As String = strERRMSG
        Call KANRYUKO_FULL_ENPTY_SYUTOKU()
        strERRMSG = strSAVE

        ' 非同期処理の結果を通知
        If e.data = ChanStatusAsync Then
            ' Checked only for CHAN_STATUS_ASYNC updates, with the same 114/overdispense split as
            ' the synchronous dispense paths.
            If Opos.AsyncResultCode <> 0 Then
                ErrorDisp("StatusUpdateEvent", "CHAN_STATUS_ASYNC（91）", Opos.AsyncResultCode, Opos.AsyncResultCodeExtended)
                If Opos.AsyncResultCode = 114 Then
                    If Opos.AsyncResultCodeExtended = OposEchanOverdispense Then
                        MsgBox("装置在高が不足しています")
                    Else
                        MsgBox("異常終了")
                    End If
                Else
                    MsgBox("異常終了")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the recycler's per-denomination counts; on success strERRMSG holds the raw counts
    ''' string, for example "1:10,5:22,...;1000:40,...".
    ''' </summary>
    Private Function KANRYUKO_ARIDAKA_SYUTOKU() As Boolean
        Dim retBOOL As Boolean = False

        Try
            '還流庫在高の取得
            TraceOut("■■CashChanger:【 CashChanger_ReadCashCounts 】（現在在高の取得)", 0)
            Dim counts As String = ""
            Dim isDiscrepancy As Boolean = False
            ' ReadCashCounts fills counts and isDiscrepancy through ByRef arguments.
            Dim result As Integer = Opos.ReadCashCounts(counts, isDiscrepancy)
            TraceOut("■■CashChanger:ReadCashCounts RET=" & result, 0)
            If result <> 0 Then
                strERRMSG = "還流庫在高(ReadCashCounts)" & result
                GoTo HANDLE_ERROR
            End If

            ' A count discrepancy is treated as failure, with the counts embedded in the error
            ' text.
            If isDiscrepancy = True Then
                strERRMSG = "還流庫在高（" & counts & "）在高不一致"
                GoTo HANDLE_ERROR
            End If
            strERRMSG = counts
            retBOOL = True
        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
    ''' <summary>
    ''' Combines four DirectIO status bitmaps into one digit per cassette in strERRMSG, ten digits
    ''' in all: 2 default, 4 full, 3 near-full, 0 empty, 1 near-empty.
    ''' </summary>
    Private Function KANRYUKO_FULL_ENPTY_SYUTOKU() As Boolean
        Dim retBOOL As Boolean = False

        Try
            Dim result As Integer = 0
            Dim pdata As Integer = 0
            Dim poutput As String = ""
            Dim dataSt As String = ""
            ' Only indices 0 to 9 are filled and joined into the result.
            Dim CASSETTE_STATU As Integer() = New Integer(10) {}
            For i As Integer = 0 To 9
                CASSETTE_STATU(i) = 2
            Next


            'フル情報の取得
            If SYS_KAIHATSU_MODE = True Then TraceOut("■■CashChanger:【 CashChanger_DirectIO 501】（フル情報の取得)", 0)
            ' The four queries run in a fixed order, and each later one overwrites the earlier
            ' ones, so near-full beats full, empty beats both, and near-empty beats all. A query
            ' with a non-zero result leaves the earlier values in place.
            result = Opos.DirectIO(501, pdata, poutput)
            ' The bitmap is checked at bit positions 5–8 (cassettes 0–3) and 11–16 (cassettes
            ' 4–9); for example pdata &H8001 gives "1000000000000001", and only position 16 is
            ' set, so cassette 9 is marked.
            If result = 0 Then
                dataSt = HEX_HENKAN(pdata)
                TraceOut("■■フル情報＝" & dataSt, 0)
                If Mid(dataSt, 5, 1) = "1" Then CASSETTE_STATU(0) = 4
                If Mid(dataSt, 6, 1) = "1" Then CASSETTE_STATU(1) = 4
                If Mid(dataSt, 7, 1) = "1" Then CASSETTE_STATU(2) = 4
                If Mid(dataSt, 8, 1) = "1" Then CASSETTE_STATU(3) = 4

                If Mid(dataSt, 11, 1) = "1" Then CASSETTE_STATU(4) = 4
                If Mid(dataSt, 12, 1) = "1" Then CASSETTE_STATU(5) = 4
                If Mid(dataSt, 13, 1) = "1" Then CASSETTE_STATU(6) = 4
                If Mid(dataSt, 14, 1) = "1" Then CASSETTE_STATU(7) = 4
                If Mid(dataSt, 15, 1) = "1" Then CASSETTE_STATU(8) = 4
                If Mid(dataSt, 16, 1) = "1" Then CASSETTE_STATU(9) = 4
            End If
            'ニアフル情報の取得
            If SYS_KAIHATSU_MODE = True Then TraceOut("■■CashChanger:【 CashChanger_DirectIO 504】（ニアフル情報の取得)", 0)
            ' pdata is passed again after the previous call wrote into it; each successful call
            ' replaces it.
            result = Opos.DirectIO(504, pdata, poutput)
            If result = 0 Then
                dataSt = HEX_HENKAN(pdata)
                TraceOut("■■ニアフル情報＝" & dataSt, 0)
                If Mid(dataSt, 5, 1) = "1" Then CASSETTE_STATU(0) = 3
                If Mid(dataSt, 6, 1) = "1" Then CASSETTE_STATU(1) = 3
                If Mid(dataSt, 7, 1) = "1" Then CASSETTE_STATU(2) = 3
                If Mid(dataSt, 8, 1) = "1" Then CASSETTE_STATU(3) = 3

                If Mid(dataSt, 11, 1) = "1" Then CASSETTE_STATU(4) = 3
                If Mid(dataSt, 12, 1) = "1" Then CASSETTE_STATU(5) = 3
                If Mid(dataSt, 13, 1) = "1" Then CASSETTE_STATU(6) = 3
                If Mid(dataSt, 14, 1) = "1" Then CASSETTE_STATU(7) = 3
                If Mid(dataSt, 15, 1) = "1" Then CASSETTE_STATU(8) = 3
                If Mid(dataSt, 16, 1) = "1" Then CASSETTE_STATU(9) = 3
            End If
            'エンプティ情報の取得
            If SYS_KAIHATSU_MODE = True Then TraceOut("■■CashChanger:【 CashChanger_DirectIO 502】（エンプティ情報の取得)", 0)
            result = Opos.DirectIO(502, pdata, poutput)
            If result = 0 Then
                dataSt = HEX_HENKAN(pdata)
                TraceOut("■■エンプティ情報＝" & dataSt, 0)
                If Mid(dataSt, 5, 1) = "1" Then CASSETTE_STATU(0) = 0
                If Mid(dataSt, 6, 1) = "1" Then CASSETTE_STATU(1) = 0
                If Mid(dataSt, 7, 1) = "1" Then CASSETTE_STATU(2) = 0
                If Mid(dataSt, 8, 1) = "1" Then CASSETTE_STATU(3) = 0

                If Mid(dataSt, 11, 1) = "1" Then CASSETTE_STATU(4) = 0
                If Mid(dataSt, 12, 1) = "1" Then CASSETTE_STATU(5) = 0
                If Mid(dataSt, 13, 1) = "1" Then CASSETTE_STATU(6) = 0
                If Mid(dataSt, 14, 1) = "1" Then CASSETTE_STATU(7) = 0
                If Mid(dataSt, 15, 1) = "1" Then CASSETTE_STATU(8) = 0
                If Mid(dataSt, 16, 1) = "1" Then CASSETTE_STATU(9) = 0
            End If
            'ニアエンプティ情報の取得
            If SYS_KAIHATSU_MODE = True Then TraceOut("■■CashChanger:【 CashChanger_DirectIO 503】（ニアエンプティ情報の取得)", 0)
            result = Opos.DirectIO(503, pdata, poutput)
            If result = 0 Then
                dataSt = HEX_HENKAN(pdata)
                TraceOut("■■ニアエンプティ情報＝" & dataSt, 0)
                If Mid(dataSt, 5, 1) = "1" Then CASSETTE_STATU(0) = 1
                If Mid(dataSt, 6, 1) = "1" Then CASSETTE_STATU(1) = 1
                If Mid(dataSt, 7, 1) = "1" Then CASSETTE_STATU(2) = 1
                If Mid(dataSt, 8, 1) = "1" Then CASSETTE_STATU(3) = 1

                If Mid(dataSt, 11, 1) = "1" Then CASSETTE_STATU(4) = 1
                If Mid(dataSt, 12, 1) = "1" Then CASSETTE_STATU(5) = 1
                If Mid(dataSt, 13, 1) = "1" Then CASSETTE_STATU(6) = 1
                If Mid(dataSt, 14, 1) = "1" Then CASSETTE_STATU(7) = 1
                If Mid(dataSt, 15, 1) = "1" Then CASSETTE_STATU(8) = 1
                If Mid(dataSt, 16, 1) = "1" Then CASSETTE_STATU(9) = 1
            End If
            ' The same digits are appended in cassette order, so a default-only result is
            ' "2222222222".
            strERRMSG = ""
            For i As Integer = 0 To 9
                strERRMSG += CASSETTE_STATU(i).ToString
            Next
            TraceOut("■■フルエンプティ情報＝" & strERRMSG, 0)
            retBOOL = True
        Catch ex As Exception
        End Try
        Return retBOOL
    End Function
    ''' <summary>
    ''' Turns an integer into a 16-character string of bits, most significant first, one hex digit
    ''' at a time; for example &amp;H1A3 gives "0000000110100011".
    ''' </summary>
    Private Function HEX_HENKAN(MOTO As Integer) As String
        ' Padding and then keeping the rightmost four hex digits means only the low 16 bits are
        ' used.
        Dim k As String = Strings.Right("0000" & Hex(MOTO), 4)
        Dim KEKKA As String = ""
        For i As Integer = 1 To 4
            Select Case Mid(k, i, 1)
                Case "0"
                    KEKKA += "0000"
                Case "1"
                    KEKKA += "0001"
                Case "2"
                    KEKKA += "0010"
                Case "3"
                    KEKKA += "0011"
                Case "4"
                    KEKKA += "0100"
                Case "5"
                    KEKKA += "0101"
                Case "6"
                    KEKKA += "0110"
                Case "7"
                    KEKKA += "0111"
                Case "8"
                    KEKKA += "1000"
                Case "9"
                    KEKKA += "1001"
                Case "A"
                    KEKKA += "1010"
                Case "B"
                    KEKKA += "1011"
                Case "C"
                    KEKKA += "1100"
                Case "D"
                    KEKKA += "1101"
                Case "E"
                    KEKKA += "1110"
                Case "F"
                    KEKKA += "1111"
            End Select
        Next
        Return KEKKA
    End Function
    ''' <summary>
    ''' Reads the collection-box counts through DirectIO(304) into strERRMSG, or puts the failing
    ''' result code there.
    ''' </summary>
    Private Function KINKO_ARIDAKA_SYUTOKU() As Boolean
        Dim retBOOL As Boolean = False

        Try
            '回収庫在高の取得
            Dim counts As String = ""
            Dim result As Integer = Opos.DirectIO(304, 0, counts)
            If result <> 0 Then
                strERRMSG = "DirectIO(304):" & result
                GoTo HANDLE_ERROR
            End If
            strERRMSG = counts
            retBOOL = True
        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
    ''' <summary>
    ''' Runs the full collection chosen by SYS_LBM_KAISYU (0, 1 or 2) as one synchronous DirectIO
    ''' call, then shows the counted amounts in TextBoxResult.
    ''' </summary>
    Private Function ZEN_KAISYU() As Boolean
        Dim retBOOL As Boolean = False
        Dim result As Integer = 0
        Dim intSCODE As Integer = 0
        Dim strCAPTION As String = ""
        Try
            ' Synchronous mode makes the DirectIO call return only after the collection finishes.
            Opos.AsyncMode = False
            '全回収
            Select Case SYS_LBM_KAISYU
                Case 0 '全回収（紙幣、硬貨を出金口へ搬送）
                    intSCODE = 901
                    strCAPTION = "全回収（紙幣、硬貨を出金口へ搬送）"
                Case 1 '全回収（硬貨を出金口へ搬送）
                    intSCODE = 1043
                    strCAPTION = "全回収（硬貨を出金口へ搬送）"
                Case 2 '全回収（硬貨を金庫へ搬送）
                    intSCODE = 902
                    strCAPTION = "全回収（硬貨を金庫へ搬送）"
            End Select
            ' A value of SYS_LBM_KAISYU outside 0 to 2 leaves intSCODE at 0, and that code is what
            ' gets sent here.
            result = Opos.DirectIO(intSCODE, 3, "")
            If result <> 0 Then
                ErrorDisp("全回収", "DirectIO(" & intSCODE.ToString & ",3)", result, Opos.ResultCodeExtended)

                ' For these four result codes the operator is also told to check the device,
                ' besides the error text.
                If result = 107 Or result = 108 Or result = 111 Or result = 114 Then
                    MsgBox("装置を確認してください")
                End If

                GoTo HANDLE_ERROR
            End If
            ' The collection counts as done once this point is reached, even if reading the counts
            ' below fails.
            retBOOL = True
            Dim COUNTS As String = ""
            result = Opos.DirectIO(1008, 0, COUNTS)
            If result <> 0 Then
                ErrorDisp("StatusUpdateEvent", "DirectIO(1008)", result)
                GoTo HANDLE_ERROR
            End If
            ' Operator-facing summary of the collection mode and the counts string from the
            ' device.
            TextBoxResult.Text = strCAPTION & " ＆ 計数枚数" & vbNewLine & COUNTS & vbNewLine & "計数終了後に「金庫」と【紙幣リジェクト部】を確認してください"
        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
#Region "出金処理"
    ''' <summary>
    ''' Dispenses a yen amount through the first exit, leaving denomination choice to the device; a
    ''' non-numeric amount throws inside the Try and returns False.
    ''' </summary>
    Private Function SYUKIN_SYORI(strKingaku As String) As Boolean
        Dim retBOOL As Boolean = False

        Try
            ' The exit is selected before each dispense.
            Opos.CurrentExit = 1
            Dim result As Integer = Opos.DispenseChange(CInt(strKingaku))
            If result <> 0 Then
                If result = 114 Then
                    If Opos.ResultCodeExtended = OposEchanOverdispense Then
                        strERRMSG = "114 釣銭が不足しています"
                    Else
                        strERRMSG = ""
                    End If
                Else
                    strERRMSG = ""
                End If
                GoTo HANDLE_ERROR
            End If

            retBOOL = True
        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
    ''' <summary>
    ''' Like SYUKIN_SYORI, but the caller picks the exact denominations with a DispenseCash string.
    ''' </summary>
    Private Function KINSYU_SYUKIN_SYORI(strKinsyu As String) As Boolean
        Dim retBOOL As Boolean = False

        Try
            Opos.CurrentExit = 1
            ' The string is handed on without checking, and the device decides whether it is
            ' valid.
            Dim result As Integer = Opos.DispenseCash(strKinsyu)
            If result <> 0 Then
                If result = 114 Then
                    If Opos.ResultCodeExtended = OposEchanOverdispense Then
                        strERRMSG = "114 釣銭が不足しています"
                    Else
                        strERRMSG = ""
                    End If
                Else
                    strERRMSG = ""
                End If
                GoTo HANDLE_ERROR
            End If

            retBOOL = True
        Catch ex As Exception
        End Try
HANDLE_ERROR:
        Return retBOOL
    End Function
#End Region
    ''' <summary>
    ''' Writes a readable OPOS result, and the extended code when there is one, to TextBoxResult for
    ''' the operator; it does not touch strERRMSG.
    ''' </summary>
    Private Sub ErrorDisp(name As String, code As String, result As Integer, Optional extended As Integer = 0)
        TextBoxResult.Text = name & vbNewLine & code & " ： " & OPOSCash_ResultCode(result) & "（" & result.ToString & "）"
        ' For an Integer, comparing with Nothing means comparing with 0, so an extended code of 0
        ' is not shown.
        If extended <> Nothing Then
            TextBoxResult.Text &= "＆ " & OPOSCash_ResultCodeExtended(extended) & "（" & extended.ToString & "）"
        End If
    End Sub
    ''' <summary>
    ''' Parses a counts string such as "1:3,5:0;1000:2" into denomination → count, for example {1:3,
    ''' 5:0, 1000:2}, and then adds every missing denomination with count 0.
    ''' </summary>
    Private Function ChangeCounts(counts As String) As Dictionary(Of Integer, Integer)
        Dim result As New Dictionary(Of Integer, Integer)


        '文字列変換
        Dim countss As String() = counts.Replace(";"c, ","c).Split(","c)
        ' Coin and note sections are joined first by turning ";" into ",", so both are parsed the
        ' same way.
        For i As Integer = 0 To countss.Length - 1
            ' A piece without exactly one ":" (including the single empty piece from an empty
            ' string) shows a message box and is skipped.
            Dim countIDVALUE As String() = countss(i).Split(":"c)
            If countIDVALUE.Length = 2 Then
                ' The key and value strings are converted to Integer when stored; a later
                ' duplicate denomination overwrites the earlier one.
                result(countIDVALUE(0)) = countIDVALUE(1)
            Else
                MsgBox("文字列変換失敗")
            End If
        Next


        ' After this loop all ten denominations, 2000 included, are present, which TotalCancel
        ' relies on when it reads counts(2000).
        For Each num As Integer In {1, 5, 10, 50, 100, 500, 1000, 2000, 5000, 10000}
            If Not result.ContainsKey(num) Then result(num) = 0
        Next

        Return result
    End Function

    '	timEND_Tick
    '
    '	連動プログラム終了用
    '
    Private Sub timEND_Tick(sender As Object, e As EventArgs) Handles timEND.Tick
        ' Another program asks for shutdown by creating this flag file; it is deleted before
        ' closing so the next start is not stopped by it.
        If File.Exists("C:\Laurel\BIN\LAUREL.end") Then
            TraceOut("■■　連動終了", 0)
            timEND.Enabled = False
            ' The timer is stopped first so a second tick cannot act on the same flag while the
            ' form closes.
            File.Delete("C:\Laurel\BIN\LAUREL.end")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' A manual exit for the operator, which goes through FormClosed to release the device and
    ''' socket.
    ''' </summary>
    Private Sub lblTITLE_DoubleClick(sender As Object, e As EventArgs) Handles lblTITLE.DoubleClick
        TraceOut("■■　連動終了", 0)
        Me.Close()
    End Sub

End Class
