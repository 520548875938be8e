' Shows how much cash an automatic change machine holds, per denomination and in total, and lets
' the operator confirm, cancel, replenish or collect all cash depending on the mode in
' SYS_NYUKIN_KBN. The form talks to a local helper over UDP: each command is a UTF-8 string sent
' from loopback port 2001 to port 2002, and replies arrive on that same socket. ReceiveCallback
' runs off the UI thread and hands each reply to ShowReceivedString through BeginInvoke, which
' dispatches on the command prefix and the OK flag. A balance reply is drawn by ZAIDAKA_HYOUJI and
' then chains a status request whose reply sets the empty and full marks. Results pass out through
' shared globals such as SYS_CTLTRM_RET.
Option Explicit On

Imports System.Text
Imports System.Net
Imports System.Net.Sockets
Public Class frmD1LBM在高照会
    Dim lblKINSYU() As Label
    Dim lblMAISU() As Label
    Dim lblKINGAKU() As Label
    Dim lblCHECK() As Label
    Dim strCHECK(10) As String

    Dim intNYUKIN_SUMI As Integer

    Dim CASH_FORM_END As Integer

    Dim START_KUBUN As Integer

    ''' <summary>
    ''' One socket exists at a time: every send closes it and binds a fresh one, and closing it is
    ''' what ends its pending receive loop.
    ''' </summary>
    Private udpClient As UdpClient = Nothing
    ' 画面LOAD時
    Private Sub frmD1LBM在高照会_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller's form name is kept so FormClosing can restore it when this form goes away.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        Try
            TraceOut("■■■■■　自動釣銭機　在高照会　開始　■■■■■", 0)

            '倍率設定  2016/07/04
            If SYS_BAI_RITSU <> 1 Then
                ' Button images are scaled only when the display magnification differs from 1, and
                ' the form is then resized against the main form.
                Me.btnCANCEL.Image = Magnify(Me.btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnOK.Image = Magnify(Me.btnOK.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnKAKUTEI.Image = Magnify(Me.btnKAKUTEI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnZENKAISYU.Image = Magnify(Me.btnZENKAISYU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnHOJYU.Image = Magnify(Me.btnHOJYU.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            '**項目表示
            Dim i As Integer

            '編集文字クリア
            If M_SYSF_TB(15).PARA1 = "1" Then
                TopMost = True
            End If
            ' The label arrays must be built before the clearing loop below, otherwise lblCHECK
            ' and the others are still Nothing.
            Call HAIRETSU_SETTEI()
            For i = 0 To 9
                lblCHECK(i).Text = ""
                lblMAISU(i).Text = ""
                lblKINGAKU(i).Text = ""
            Next
            lblKINSYUKEI.Text = ""

            '金種
            frm60_KINSYU(0) = "10000"
            ' This order fixes the row order everywhere: index 0 is 10000 and index 9 is 1,
            ' matching the label arrays and the status digits of a (05) reply.
            frm60_KINSYU(1) = "5000"
            frm60_KINSYU(2) = "2000"
            frm60_KINSYU(3) = "1000"
            frm60_KINSYU(4) = "500"
            frm60_KINSYU(5) = "100"
            frm60_KINSYU(6) = "50"
            frm60_KINSYU(7) = "10"
            frm60_KINSYU(8) = "5"
            frm60_KINSYU(9) = "1"

            pnlRejectAlert.Visible = False

            TraceOut("■■入金区分　" & SYS_NYUKIN_KBN, 0)

            Panel1.BackColor = Color.DarkSlateGray
            Me.BackColor = Color.DarkSeaGreen
            picHELP.Visible = True

            ' Mode 1 offers replenishment and confirm, 2 only confirm and cancel, 3 moves the
            ' full-collection button into the replenishment slot and hides confirm, 4 is a red
            ' warning screen with only confirm, and any other value leaves just cancel.
            Select Case SYS_NYUKIN_KBN
                Case 1
                    '現金在高
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = True
                    btnOK.Image = btnKAKUTEI.Image
                Case 2
                    '現金入出金
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = False
                    btnOK.Image = btnKAKUTEI.Image
                Case 3
                    '現金全回収
                    lblTITLE.Text = "自動つり銭機　現金全回収"
                    lblMSG.Text = "自動つり銭機の中の現金を全て出金します。"

                    btnZENKAISYU.Left = btnHOJYU.Left
                    btnZENKAISYU.Visible = True
                    btnHOJYU.Visible = False
                    btnCANCEL.Left = btnOK.Left
                    btnOK.Visible = False

                Case 4
                    '警告番号4
                    Panel1.BackColor = Color.Red
                    Me.BackColor = Color.White
                    picHELP.Visible = False
                    lblTITLE.Text = "【警告】まもなく釣銭が 空又は満タンになります！"
                    lblMSG.Text = "全ての金種が適量になるよう釣銭の調整を行ってください。"

                    btnZENKAISYU.Left = btnHOJYU.Left
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = False
                    btnCANCEL.Visible = False
                    btnOK.Visible = True

                Case Else
                    btnZENKAISYU.Visible = False
                    btnHOJYU.Visible = False
                    btnCANCEL.Left = btnOK.Left
                    btnOK.Visible = False
            End Select

            '2014.09.03
            'レジコンが立ち上がっていないので、一度立ち上げる
            SYS_CTLTRM_RET = ""
            ' The result must be empty here, because btnOK and btnCANCEL do nothing unless
            ' SYS_CTLTRM_RET is empty.
            SYS_CASHCAENGER_OPEN = False


            Call LAUREL_EXE_START_CHECK()

            ' First balance request; its reply starts the chain in ShowReceivedString.
            Call TSURISENKI_SEND_DATA("(01)在高")

            btnHOJYU.Enabled = True
            btnOK.Enabled = True
        Catch ex As Exception
            Call ERROR_MESSAGE("", "frmC1CTL在高照会", ex.Message)
        End Try

    End Sub

    'ソケット送信
    Private Sub TSURISENKI_SEND_DATA(txtSENDMSG As String)
        TraceOut("■■【 Soket Message Send    】自動釣銭機へコマンド送信　開始", 0)
        '既存のポートを開放しておく
        If udpClient IsNot Nothing Then
            ' Closing the previous socket makes its pending BeginReceive end with
            ' ObjectDisposedException, so the old receive loop stops before port 2001 is bound
            ' again.
            udpClient.Close()
        End If

        'ポート番号を指定してインスタンスを作成する
        Dim localEP As New IPEndPoint(IPAddress.Loopback, 2001)
        ' A bind failure on port 2001 is not caught here and goes to the caller.
        udpClient = New UdpClient(localEP)

        '非同期受信を開始する
        udpClient.BeginReceive(
            New System.AsyncCallback(AddressOf ReceiveCallback), udpClient)
        ' Receive is armed before sending, so a quick reply already has a pending receive to land
        ' in.
        Dim sendBytes As Byte() =
            Encoding.UTF8.GetBytes(txtSENDMSG)

        If udpClient Is Nothing Then
            udpClient = New UdpClient
        End If

        ' The send is asynchronous; SendCallback only completes it, and the reply is handled by
        ' ReceiveCallback.
        udpClient.BeginSend(sendBytes, sendBytes.Length, "localhost", 2002,
            New System.AsyncCallback(AddressOf SendCallback), udpClient)


    End Sub

    'ソケット受信完了 2014.09.10
    Private Sub ReceiveCallback(ByVal ar As IAsyncResult)
        ' Runs on a thread-pool thread, so controls are never touched directly; every path that
        ' continues re-arms BeginReceive, giving one receive loop per socket.
        Try

            'UdpClientを取得する
            Dim udp As UdpClient = CType(ar.AsyncState, UdpClient)

            '受信したデータと送信者の情報を取得する
            Dim remoteEP As IPEndPoint = Nothing
            Dim rcvBytes As Byte()
            Try
                rcvBytes = udp.EndReceive(ar, remoteEP)
            Catch ex As SocketException
                Console.WriteLine("受信エラー({0}/{1})",
                ex.Message, ex.ErrorCode)
                ' A socket error skips this datagram but keeps listening.
                udp.BeginReceive(
                    New System.AsyncCallback(AddressOf ReceiveCallback),
                    udp)
                Return
            Catch ex As ObjectDisposedException
                '既に閉じられている場合は終了
                Console.WriteLine("Socketは閉じられています。")
                ' Reached after the socket was closed by a new send, by replenishment or by
                ' FormClosing; returning without re-arming ends this loop.
                Return
            End Try

            'ローカル以外からのデータは読み捨てて受信を続ける
            If remoteEP Is Nothing OrElse Not IPAddress.IsLoopback(remoteEP.Address) Then
                udp.BeginReceive(
                    New System.AsyncCallback(AddressOf ReceiveCallback),
                    udp)
                Return
            End If

            '受信したデータを文字列に変換
            Dim rcvMsg As String =
                Encoding.UTF8.GetString(rcvBytes)

            '受信したデータを表示する
            txtINDATA.BeginInvoke(
                New Action(Of String)(AddressOf ShowReceivedString),
                New Object() {rcvMsg})

            '再びデータを受信する
            udp.BeginReceive(
                New System.AsyncCallback(AddressOf ReceiveCallback),
                udp)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A reply is a four-character command echo such as (01), a two-character result where OK means
    ''' success, and a payload from character 7 on, with Mid counting from 1. For
    ''' (01)OK10000:3;1000:5 the command is (01), the result OK and the payload 10000:3;1000:5.
    ''' Commands not listed below are ignored.
    ''' </summary>
    Private Sub ShowReceivedString(ByVal str As String)
        Select Case Mid(str, 5, 2)
            Case "OK"
                Select Case Mid(str, 1, 4)
                    Case "(01)"
                        '現金在高照会
                        Dim strDATA As String
                        strDATA = Mid(str, 7)
                        ' Colons and semicolons both become commas, so the payload turns into a
                        ' flat denomination,count list: 10000,3,1000,5 in the example above.
                        strDATA = strDATA.Replace(":", ",")
                        strDATA = strDATA.Replace(";", ",")

                        For i = 0 To 9
                            ' All marks are reset to blank before drawing; the real marks come
                            ' from the (05) reply requested next.
                            SYS_CASH_CHECK(i) = "2"
                        Next
                        ZAIDAKA_HYOUJI(strDATA)

                        ' The status request is sent only after a successful balance reply.
                        TSURISENKI_SEND_DATA("(05)不足")

                    Case "(05)"
                        Dim strCASH_CHECK As String
                        Dim intCNT As Integer

                        strCASH_CHECK = Mid(str, 7)

                        ' Each of the first ten payload characters is the status digit for the
                        ' denomination at the same index; a short payload gives empty Mid results
                        ' and so blank marks. For payload 2202 only the 2000 row gets ▼.
                        For i = 0 To 9
                            Select Case Mid(strCASH_CHECK, i + 1, 1)
                                Case "0"
                                    lblCHECK(i).Text = "▼"
                                Case "1"
                                    lblCHECK(i).Text = "▽"
                                Case "2"
                                    lblCHECK(i).Text = ""
                                Case "3"
                                    lblCHECK(i).Text = "△"
                                Case "4"
                                    lblCHECK(i).Text = "▲"
                                Case Else
                                    lblCHECK(i).Text = ""
                            End Select
                        Next i

                    Case "(80)"
                        '全回収
                        frm91KAKUNIN_TITLE = "自動釣銭機【結果】"
                        frm91KAKUNIN_MSG1 = "全回収が完了しました。"
                        frm91KAKUNIN_MSG2 = ""
                        frm91KAKUNIN_MSG3 = ""

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frm As New frm01BACKFORM
                        frm.ShowDialog()

                        ' After collection the balance is requested again so the screen shows the
                        ' emptied stock; the modal dialog above blocks until the operator closes
                        ' it.
                        Call TSURISENKI_SEND_DATA("(01)在高２")
                        lblERRMSG.Text = "全回収完了"

                End Select
            Case Else
                Select Case Mid(str, 1, 4)
                    Case "(01)"
                        ' A failed balance reply shows its payload as the error text and sends no
                        ' status request.
                        lblERRMSG.Text = Mid(str, 7)
                    Case "(80)"
                        '全回収エラー
                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "全回収に失敗しました。"
                        frm91KAKUNIN_MSG2 = GRY_EMSG
                        frm91KAKUNIN_MSG3 = ""

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frm As New frm01BACKFORM
                        frm.ShowDialog()
                        ' After a failed collection the balance is reloaded so the operator sees
                        ' what remains.
                        Call TSURISENKI_SEND_DATA("(01)在高")
                        lblERRMSG.Text = "全回収エラー"
                    Case "(99)"
                        ' Connection failure sets the shared error flag, shows the dialog and
                        ' closes the form without setting SYS_CTLTRM_RET.
                        SYS_CASHCAENGER_CONNECT_ERROR = True
                        '接続失敗

                        frm91KAKUNIN_TITLE = "自動釣銭機【エラー】"
                        frm91KAKUNIN_MSG1 = "自動釣銭機との接続に失敗しました。"
                        frm91KAKUNIN_MSG2 = "電源が入っているか、パソコンとの接続ケーブルが"
                        frm91KAKUNIN_MSG3 = "外れていないかを確認して下さい。"

                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frm As New frm01BACKFORM
                        frm.ShowDialog()
                        Me.Close()
                End Select
        End Select
    End Sub

    'ソケット送信完了 2014.09.10
    Private Sub SendCallback(ByVal ar As IAsyncResult)
        'UdpClientを取得する
        Dim udp As UdpClient = CType(ar.AsyncState, UdpClient)

        '送信する
        Try
            ' EndSend finishes the asynchronous send; errors are only written to the console and
            ' the form is not told.
            udp.EndSend(ar)
        Catch ex As SocketException
            Console.WriteLine("送信エラー({0}/{1})",
             ex.Message, ex.ErrorCode)
            Return
        Catch ex As ObjectDisposedException
            '既に閉じられている場合は終了
            Console.WriteLine("Socketは閉じられています。")
            Return
        End Try

    End Sub


    Private Sub frmD1LBM在高照会_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the socket ends the pending receive loop before the form goes away.
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If
        TraceOut("■■■■■　自動釣銭機　在高照会　終了　■■■■■", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub

    Private Sub frmD1LBM在高照会_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Shortcuts mirror the buttons and fire only when the matching button is visible and
        ' enabled, so a mode that hides a button also disables its key.
        Select Case e.KeyData
            Case Keys.Escape
                If btnCANCEL.Visible = True AndAlso btnCANCEL.Enabled = True Then
                    Call btnCANCEL_Click(sender, e)
                End If
            Case Keys.F4
                If btnZENKAISYU.Visible = True AndAlso btnZENKAISYU.Enabled = True Then
                    Call btnZENKAISYU_Click(sender, e)
                End If
            Case Keys.F8
                If btnHOJYU.Visible = True AndAlso btnHOJYU.Enabled = True Then
                    Call btnHOJYU_Click(sender, e)
                End If
            Case Keys.Add, Keys.F12
                '+キーとF12キーで確定できる　2016/07/25
                If btnOK.Visible = True AndAlso btnOK.Enabled = True Then
                    Call btnOK_Click(sender, e)
                End If
        End Select
    End Sub

    ' 配列設定
    Private Sub HAIRETSU_SETTEI()
        Try
            ' ** 金種 **
            ReDim lblKINSYU(10)
            lblKINSYU(0) = lblKINSYU_0
            lblKINSYU(1) = lblKINSYU_1
            lblKINSYU(2) = lblKINSYU_2
            lblKINSYU(3) = lblKINSYU_3
            lblKINSYU(4) = lblKINSYU_4
            lblKINSYU(5) = lblKINSYU_5
            lblKINSYU(6) = lblKINSYU_6
            lblKINSYU(7) = lblKINSYU_7
            lblKINSYU(8) = lblKINSYU_8
            lblKINSYU(9) = lblKINSYU_9

            ' ** 枚数 **
            ReDim lblMAISU(10)
            lblMAISU(0) = lblCash0
            lblMAISU(1) = lblCash1
            lblMAISU(2) = lblCash2
            lblMAISU(3) = lblCash3
            lblMAISU(4) = lblCash4
            lblMAISU(5) = lblCash5
            lblMAISU(6) = lblCash6
            lblMAISU(7) = lblCash7
            lblMAISU(8) = lblCash8
            lblMAISU(9) = lblCash9

            ' ** 金額 **
            ReDim lblKINGAKU(10)
            lblKINGAKU(0) = lblKINGAKU2_0
            lblKINGAKU(1) = lblKINGAKU2_1
            lblKINGAKU(2) = lblKINGAKU2_2
            lblKINGAKU(3) = lblKINGAKU2_3
            lblKINGAKU(4) = lblKINGAKU2_4
            lblKINGAKU(5) = lblKINGAKU2_5
            lblKINGAKU(6) = lblKINGAKU2_6
            lblKINGAKU(7) = lblKINGAKU2_7
            lblKINGAKU(8) = lblKINGAKU2_8
            lblKINGAKU(9) = lblKINGAKU2_9

            ' ** 金種チェック **
            ReDim lblCHECK(10)
            lblCHECK(0) = lblCHECK_0
            lblCHECK(1) = lblCHECK_1
            lblCHECK(2) = lblCHECK_2
            lblCHECK(3) = lblCHECK_3
            lblCHECK(4) = lblCHECK_4
            lblCHECK(5) = lblCHECK_5
            lblCHECK(6) = lblCHECK_6
            lblCHECK(7) = lblCHECK_7
            lblCHECK(8) = lblCHECK_8
            lblCHECK(9) = lblCHECK_9

            '2011.09.15
            lblKINSYUKEI.ContextMenu = (New System.Windows.Forms.ContextMenu)

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "HAIRETSU_SETTEI", ex.Message)
        End Try

    End Sub
    ' 補充ボタンクリック
    Private Sub btnHOJYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHOJYU.Click
        '自販機 在高照会
        '入金・入金取消
        If lblKINSYUKEI.Text = "" Then Exit Sub
        If udpClient IsNot Nothing Then
            ' The socket stays closed while the deposit form is open and is reopened only by the
            ' balance request sent when that form returns OK.
            udpClient.Close()
        End If
        CCHEN_MODE = "2"
        ' The formatted total, with thousands separators, is put in shared globals before the
        ' deposit form opens.
        CCHEN_URIAGE = lblKINSYUKEI.Text
        SYS_CTLTRM_KIN = CCHEN_URIAGE
        SYS_CTLTRM_RET = ""

        Dim frm As New frmD2LBM入金
        frm.ShowDialog()
        If SYS_CTLTRM_RET = "OK" Then
            ' On OK the deposited amount is copied to SYS_CASH_URIAGE and the balance is reloaded.
            SYS_CASH_URIAGE = CCHEN_NYUKIN
            Call TSURISENKI_SEND_DATA("(01)在高")
        End If

        ' Clearing the result again is needed because btnOK and btnCANCEL act only while
        ' SYS_CTLTRM_RET is empty.
        SYS_CTLTRM_RET = ""
    End Sub

    ' 全回収ボタンクリック
    Private Sub btnZENKAISYU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZENKAISYU.Click
        Try
            ' The confirmation defaults to NO, and only a YES answer in frm92KAKUNIN_STS starts
            ' collection.
            frm92KAKUNIN_DEFAULT = "NO"
            frm92KAKUNIN_TITLE = "自動釣銭機【確認】"
            frm92KAKUNIN_MSG1 = "釣銭機の全ての現金を回収しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()

            ' The form name is set back to this form after the modal dialog returns.
            SYS_FORM_NAME = Me.Name
            'SYS_BLACKBACK_FORMはここで変わる

            If frm92KAKUNIN_STS = "YES" Then
                ' Disabling the button blocks a second collection request, including through F4,
                ' whose handler checks Enabled.
                btnZENKAISYU.Enabled = False
                lblERRMSG.Text = "全ての現金を回収しています"
                Call TSURISENKI_SEND_DATA("(80)回収")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pairs are read at even indexes of the split list: for 10000,3,1000,5, index 0 gives 3 notes
    ''' of 10000 and index 2 gives 5 of 1000, so the rows show 30,000 and 5,000 and the total
    ''' 35,000. A trailing odd token and any unknown denomination are skipped.
    ''' </summary>
    Private Sub ZAIDAKA_HYOUJI(strDATA As String)
        ' Errors, such as a count that fails to convert, are swallowed and leave the rows drawn
        ' before the failure.
        Try
            Dim [char]() As Char = {","c}
            Dim word() As String = strDATA.Split([char])
            Dim i As Integer
            Dim intCNT As Integer
            Dim wkKINGAKU As Long
            Dim KINGAKU_GOUKEI As Long

            For i = 0 To 9
                ' Counts are cleared first so denominations absent from the reply show 0 rather
                ' than an older count.
                frm60_MAISU1(i) = 0
            Next i

            For i = 0 To word.Length - 2 Step 2

                For intCNT = 0 To 9
                    If frm60_KINSYU(intCNT) = word(i) Then
                        frm60_MAISU1(intCNT) = word(i + 1)
                        Exit For
                    End If
                Next intCNT
            Next i

            '残高表示処理部
            KINGAKU_GOUKEI = 0
            For i = 0 To 9
                ' The marks follow SYS_CASH_CHECK, which ShowReceivedString has just set to 2, so
                ' here they all end blank.
                Select Case SYS_CASH_CHECK(i)                              '釣銭ロジック用のフラグをＳＥＴ
                    Case "0"    '金種チェック 0:空
                        lblCHECK(i).Text = "▼"
                    Case "1"    '金種チェック 1:ニア空
                        lblCHECK(i).Text = "▽"
                    Case "2"    '金種チェック 2:非表示
                        lblCHECK(i).Text = ""
                    Case "3"    '金種チェック 3:ニアフル
                        lblCHECK(i).Text = "△"
                    Case "4"    '金種チェック 4:フル
                        lblCHECK(i).Text = "▲"
                    Case Else
                        lblCHECK(i).Text = ""
                End Select

                lblMAISU(i).Text = frm60_MAISU1(i)

                ' Each row's amount is face value times count, summed in a Long; the format prints
                ' zero as 0 and adds thousands separators.
                wkKINGAKU = CInt(frm60_KINSYU(i)) * frm60_MAISU1(i)
                lblKINGAKU(i).Text = Format(wkKINGAKU, "###,###,##0")

                KINGAKU_GOUKEI = KINGAKU_GOUKEI + wkKINGAKU
            Next i

            lblKINSYUKEI.Text = Format(KINGAKU_GOUKEI, "###,###,##0")

            ' When the shared reject flag is set, the beep and the reject panel repeat on every
            ' balance redraw.
            If SYS_CASH_REJECT = True Then
                Call SPKBEEP(4)
                pnlRejectAlert.Visible = True
            Else
                pnlRejectAlert.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        ' The empty-result check stops a second press, or Escape after a press, from closing twice
        ' or overwriting the result; CASH_FORM_END records that a button ended the form.
        If SYS_CTLTRM_RET = "" Then
            TraceOut("■■【 戻る 】ボタン押下", 0)
            CASH_FORM_END = 1
            SYS_CTLTRM_RET = "CANCEL"
            Me.Close()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Returns OK through SYS_CTLTRM_RET under the same guard as cancel.
        If SYS_CTLTRM_RET = "" Then
            TraceOut("■■【 確定 】ボタン押下", 0)
            CASH_FORM_END = 1
            SYS_CTLTRM_RET = "OK"
            Me.Close()
        End If
    End Sub

End Class
