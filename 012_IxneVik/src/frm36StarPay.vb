''' <summary>
''' Runs a QR-code payment or refund against a remote payment service from a modal form, returning
''' "OK" or "CANCEL" through frm36StarPay_RET. On load it signs in when no secret key is held and
''' then closes, whether or not the sign-in worked; otherwise it shows the amount and lays out the
''' enabled brand icons. A scan typed into txtCARD and ended by Enter lands in lblBARCODE; for a
''' payment that Enter starts btnSEND_Click at once, while a refund waits for btnSEND, F12 or
''' numeric plus. Each *_SYORI method fills a shared global request structure and calls
''' SendJsonPost, which posts it and parses the reply into the matching global result structure that
''' btnSEND_Click then branches on.
''' </summary>
Public Class frm36StarPay
    ''' <summary>
    ''' Source icons, one per brand, indexed in the same order as the flag characters of
    ''' M_SYSF_TB(76).PARA1; filled by HAIRETSU_SETTEI.
    ''' </summary>
    Private picBRAND() As PictureBox
    ''' <summary>
    ''' Display slots that receive the enabled brand images packed from slot 0 upward, so unused
    ''' slots keep their designer image.
    ''' </summary>
    Private picYUKOU() As PictureBox

    Private Sub frm36StarPay_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' SYS_BAI_RITSU is a scale factor; at exactly 1 the button images and layout are left as
        ' designed.
        If SYS_BAI_RITSU <> 1 Then
            '-------------------------------------------------------------------------------
            '   拡大率変更
            '-------------------------------------------------------------------------------
            btnSEND.Image = Magnify(btnSEND.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

        End If

        txtCARD.Top = 1000

        ' PAY_SYORI reads the auth code from this label, so a code from an earlier scan must not
        ' survive into a new payment.
        lblBARCODE.Text = ""

        lblERRMSG2.Text = ""
        ' An empty SecretKey means no sign-in yet. Both outcomes of the sign-in below close the
        ' form, so the operator has to open it again before paying.
        If STARPAY_SIGNIN_RESULT.SecretKey = "" Then
            Call SIGNIN_SYORI()

            If STARPAY_SIGNIN_RESULT.Result <> STARPAY_RESULT_SUCCESS Then
                frm91KAKUNIN_TITLE = "警告"
                frm91KAKUNIN_MSG1 = "ＱＲコード決済へのサインインに失敗しました。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                Me.Close()
            Else
                'サインイン成功のときサービス確認要求

                STARPAY_SERVICEDETECT_REQUEST.Nonce = GeneratePassword(32)
                STARPAY_SERVICEDETECT_REQUEST.DeviceId = STARPAY_SIGNIN_REQUEST.DeviceId

                Me.Close()
            End If
        Else
            ' In refund mode the amount and target come from D_QRPY and btnSEND is shown because
            ' nothing else confirms a refund; in pay mode btnSEND stays hidden since the scanner's
            ' Enter sends the payment.
            If frm36StarPay_KUBUN = "返金" Then
                lblHOHOU.Text = "返金"
                lblMSG.Text = D_QRPY.D0040 & "に返金を行います。確定を押してください。"
                lblHOHOU.BackColor = Color.LightPink
                ' "#,0" groups thousands with no decimals, so 12345 shows as "12,345".
                lblKINGAKU.Text = D_QRPY.D0090.ToString("#,0")
                txtCARD.Text = ""

                btnSEND.Visible = True
            Else
                lblKINGAKU.Text = STARPAY_PAY_REQUEST.OrderAmount.ToString("#,0")
                btnSEND.Visible = False
            End If
        End If


        ' Must run before the loop below, which reads both arrays and would fail on them while
        ' they are still unassigned.
        Call HAIRETSU_SETTEI()


        Dim idx2 As Integer = 0
        ' Character i+1 of PARA1 set to "1" enables brand i. With PARA1 "1010", brand 0 goes to
        ' slot 0 and brand 2 to slot 1. Mid returns "" past the end of the string, so a short
        ' string leaves the remaining brands off.
        For i As Integer = 0 To picBRAND.Length - 1
            If Mid(M_SYSF_TB(76).PARA1, i + 1, 1) = "1" Then
                picYUKOU(idx2).Image = picBRAND(i).Image
                idx2 += 1
            End If
        Next
    End Sub
    '******************************************************************************
    '*
    '******************************************************************************
    Private Sub HAIRETSU_SETTEI()
        ' Any exception while building the arrays is swallowed, leaving whatever was assigned
        ' before it.
        Try
            ' VB ReDim takes the upper bound, so 15 - 1 gives elements 0 through 14.
            ReDim picBRAND(15 - 1)
            picBRAND(0) = picStarPay01
            picBRAND(1) = picStarPay02
            picBRAND(2) = picStarPay03
            picBRAND(3) = picStarPay04
            picBRAND(4) = picStarPay05
            picBRAND(5) = picStarPay06
            picBRAND(6) = picStarPay07
            picBRAND(7) = picStarPay08
            picBRAND(8) = picStarPay09
            picBRAND(9) = picStarPay10
            picBRAND(10) = picStarPay11
            picBRAND(11) = picStarPay12
            picBRAND(12) = picStarPay13
            picBRAND(13) = picStarPay14


            ReDim picYUKOU(26 - 1)
            picYUKOU(0) = picBRAND00
            picYUKOU(1) = picBRAND01
            picYUKOU(2) = picBRAND02
            picYUKOU(3) = picBRAND03
            picYUKOU(4) = picBRAND04
            picYUKOU(5) = picBRAND05
            picYUKOU(6) = picBRAND06
            picYUKOU(7) = picBRAND07
            picYUKOU(8) = picBRAND08
            picYUKOU(9) = picBRAND09
            picYUKOU(10) = picBRAND10
            picYUKOU(11) = picBRAND11
            picYUKOU(12) = picBRAND12
            picYUKOU(13) = picBRAND13
            picYUKOU(14) = picBRAND14
            picYUKOU(15) = picBRAND15
            picYUKOU(16) = picBRAND16
            picYUKOU(17) = picBRAND17
            picYUKOU(18) = picBRAND18
            picYUKOU(19) = picBRAND19
            picYUKOU(20) = picBRAND20
            picYUKOU(21) = picBRAND21
            picYUKOU(22) = picBRAND22
            picYUKOU(23) = picBRAND23
            picYUKOU(24) = picBRAND24
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frm36StarPay_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape always cancels. F12 or numeric plus confirms only in refund mode, because
        ' payments are sent by the scanner's Enter.
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F12, Keys.Add
                If frm36StarPay_KUBUN = "返金" Then
                    btnSEND_Click(sender, e)
                End If
        End Select
    End Sub


    Private Sub SIGNIN_SYORI()
        ' Builds the sign-in request from the application version, the terminal number in
        ' M_SYSF_TB(1).PARA2 and the licence value in M_SYSF_TB(77).PARA3; the reply goes to
        ' STARPAY_SIGNIN_RESULT.
        STARPAY_SIGNIN_REQUEST.AppVersion = SYS_AP_VERSION
        ' Terminal numbers below 10000 get 10000 added, so 5 gives "IxneVik10005" and 12345 stays
        ' "IxneVik12345". CInt throws if PARA2 is not numeric.
        If CInt(M_SYSF_TB(1).PARA2) < 10000 Then
            STARPAY_SIGNIN_REQUEST.DeviceId = "IxneVik" & CStr(10000 + CInt(M_SYSF_TB(1).PARA2))
        Else
            STARPAY_SIGNIN_REQUEST.DeviceId = "IxneVik" & M_SYSF_TB(1).PARA2
        End If
        STARPAY_SIGNIN_REQUEST.DeviceModel = "IxneVik"

        ' "D4" left-pads with zeros to at least four digits: 5 gives "0005", and 12345 stays
        ' "12345".
        STARPAY_SIGNIN_REQUEST.DeviceNo = CInt(M_SYSF_TB(1).PARA2).ToString("D4")
        STARPAY_SIGNIN_REQUEST.LicenseNo = M_SYSF_TB(77).PARA3
        ' Every request in this form gets a fresh 32-character nonce from GeneratePassword.
        STARPAY_SIGNIN_REQUEST.Nonce = GeneratePassword(32)

        Call SendJsonPost("signin")
    End Sub
    Private Sub PAY_SYORI()
        ' A new receipt number is taken on every call, so each retry after a re-sign-in is sent
        ' under a different TradeNo.
        URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
        ' Every "^" in the scanned code is sent as "=".
        STARPAY_PAY_REQUEST.AuthCode = lblBARCODE.Text.Replace("^", "=")

        STARPAY_PAY_REQUEST.DeviceId = STARPAY_SIGNIN_REQUEST.DeviceId
        ' TradeNo is "27", then SYS_EDATE from its third character, the POS number and the
        ' four-digit receipt: SYS_EDATE "ABCDEFGH", POS "01" and receipt 7 give "27CDEFGH010007".
        STARPAY_PAY_REQUEST.TradeNo = "27" & Mid(SYS_EDATE, 3) & SYS_POS_NO & URIAGE_MAIN.RESNO.ToString("D4")
        STARPAY_PAY_REQUEST.Detail = "調剤負担金・ＯＴＣ商品"
        STARPAY_PAY_REQUEST.Nonce = GeneratePassword(32)
        ' Clearing the result keeps a Result from an earlier attempt from being read when this
        ' send fails.
        STARPAY_PAY_RESULT = New STARPAY_PAY_RESULT_PARA


        Call SendJsonPost("pay")

    End Sub
    Private Sub PAYQUERY_SYORI()
        STARPAY_PAYQUERY_REQUEST.DeviceId = STARPAY_SIGNIN_REQUEST.DeviceId
        ' Query and revoke identify the trade by the TradeNo of the last pay request, so they are
        ' only meaningful after PAY_SYORI.
        STARPAY_PAYQUERY_REQUEST.TradeNo = STARPAY_PAY_REQUEST.TradeNo
        STARPAY_PAYQUERY_REQUEST.Nonce = GeneratePassword(32)

        Call SendJsonPost("payQuery")

    End Sub
    Private Sub REVOKE_SYORI()
        STARPAY_REVOKE_REQUEST.DeviceId = STARPAY_SIGNIN_REQUEST.DeviceId
        STARPAY_REVOKE_REQUEST.TradeNo = STARPAY_PAY_REQUEST.TradeNo
        STARPAY_REVOKE_REQUEST.Nonce = GeneratePassword(32)

        Call SendJsonPost("revoke")
    End Sub
    Private Sub REFUND_SYORI()
        ' The refund names the original trade with D_QRPY values and gets its own RefundNo, built
        ' like a TradeNo from a new receipt number.
        URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
        STARPAY_REFUND_REQUEST.DeviceId = STARPAY_SIGNIN_REQUEST.DeviceId
        STARPAY_REFUND_REQUEST.PayDeviceId = D_QRPY.D0100
        STARPAY_REFUND_REQUEST.TradeNo = D_QRPY.D0060
        STARPAY_REFUND_REQUEST.OutTradeNo = D_QRPY.D0050
        STARPAY_REFUND_REQUEST.RefundNo = "27" & Mid(SYS_EDATE, 3) & SYS_POS_NO & URIAGE_MAIN.RESNO.ToString("D4")
        STARPAY_REFUND_REQUEST.RefundFee = CStr(D_QRPY.D0090)
        STARPAY_REFUND_REQUEST.Nonce = GeneratePassword(32)
        STARPAY_REFUND_RESULT = New STARPAY_REFUND_RESULT_PARA

        Call SendJsonPost("refund")
    End Sub

    Private Sub SERVICEDETECT_SYORI()
        STARPAY_PAY_REQUEST.DeviceId = STARPAY_SIGNIN_REQUEST.DeviceId
        STARPAY_PAY_REQUEST.Nonce = GeneratePassword(32)

        Call SendJsonPost("serviceDetect")

    End Sub

    Private Sub btnSEND_Click(sender As Object, e As EventArgs) Handles btnSEND.Click
        ' The timer is started before the first request and stopped as soon as each first request
        ' returns; its Tick revokes the last trade number.
        timTIMEOUT.Enabled = True

        Dim idx As Integer = 0

        ' The refund loop repeats only when the service answers POS_NEED_SIGNIN and the new
        ' sign-in succeeds; each pass takes a new receipt number in REFUND_SYORI.
        If frm36StarPay_KUBUN = "返金" Then
            lblERRMSG2.Text = "返金処理　実施中"
            btnCANCEL.Visible = False
            ' SendJsonPost blocks the UI thread, so DoEvents lets the status text and the hidden
            ' cancel button repaint before the call.
            Application.DoEvents()
            Do
                Call REFUND_SYORI()
                timTIMEOUT.Enabled = False
                TraceOut("★StarPay 返金処理要求 RESULT=" & STARPAY_REFUND_RESULT.Result, 0)

                Select Case STARPAY_REFUND_RESULT.Result
                    Case STARPAY_RESULT_SUCCESS
                        TraceOut("★StarPay 返金処理要求成功", 0)
                        TraceOut("│TradeType   :" & STARPAY_REFUND_RESULT.TradeType, 0)
                        TraceOut("│OutTradeNo  :" & STARPAY_REFUND_RESULT.OutTradeNo, 0)
                        TraceOut("│TradeNo     :" & STARPAY_REFUND_RESULT.TradeNo, 0)
                        TraceOut("│RefundNo    :" & STARPAY_REFUND_RESULT.RefundNo, 0)
                        TraceOut("│OrderAmount :" & STARPAY_REFUND_RESULT.OrderAmount, 0)
                        TraceOut("│RefundAmount:" & STARPAY_REFUND_RESULT.RefundAmount, 0)
                        TraceOut("│RefundTime  :" & STARPAY_REFUND_RESULT.RefundTime, 0)

                        ' The refund reply is copied into STARPAY_PAY_RESULT so the caller reads
                        ' one structure for both modes; TradeNo takes the RefundNo, the amount
                        ' takes RefundAmount and BankType is blanked.
                        STARPAY_PAY_RESULT.TradeType = STARPAY_REFUND_RESULT.TradeType
                        STARPAY_PAY_RESULT.OutTradeNo = STARPAY_REFUND_RESULT.OutTradeNo
                        STARPAY_PAY_RESULT.TradeNo = STARPAY_REFUND_RESULT.RefundNo
                        STARPAY_PAY_RESULT.TradeTime = STARPAY_REFUND_RESULT.RefundTime
                        STARPAY_PAY_RESULT.BankType = ""
                        STARPAY_PAY_RESULT.OrderAmount = STARPAY_REFUND_RESULT.RefundAmount

                        frm36StarPay_RET = "OK"
                        Me.Close()
                        Exit Sub
                    Case "POS_NEED_SIGNIN"
                        Call SIGNIN_SYORI()
                        If STARPAY_SIGNIN_RESULT.Result <> STARPAY_RESULT_SUCCESS Then
                            lblERRMSG2.Text = "サインインに失敗しました"
                            Exit Sub
                        End If

                    Case Else
                        TraceOut("★StarPay 返金処理要求 失敗", 0)
                        lblERRMSG2.Text = STARPAY_REFUND_RESULT.Result & " " & STARPAY_REFUND_RESULT.ResultDesc

                        btnCANCEL.Visible = True
                        Exit Sub
                End Select
            Loop
        End If



        lblERRMSG2.Text = "支払処理　実施中"
        btnCANCEL.Visible = False
        Application.DoEvents()
        ' Repeats the payment only after a successful re-sign-in; success closes the form,
        ' USERPAYING polls, and any other result drops to the message mapping below.
        Do
            Call PAY_SYORI()
            timTIMEOUT.Enabled = False
            TraceOut("★StarPay 支払処理 RESULT=" & STARPAY_PAY_RESULT.Result, 0)

            Select Case STARPAY_PAY_RESULT.Result

                Case STARPAY_RESULT_SUCCESS
                    TraceOut("★StarPay 支払処理成功", 0)
                    TraceOut("│TradeType  :" & STARPAY_PAY_RESULT.TradeType, 0)
                    TraceOut("│OutTradeNo :" & STARPAY_PAY_RESULT.OutTradeNo, 0)
                    TraceOut("│TradeNo    :" & STARPAY_PAY_RESULT.TradeNo, 0)
                    TraceOut("│TradeTime  :" & STARPAY_PAY_RESULT.TradeTime, 0)
                    TraceOut("│BankType   :" & STARPAY_PAY_RESULT.BankType, 0)
                    TraceOut("│OrderAmount:" & STARPAY_PAY_RESULT.OrderAmount, 0)
                    TraceOut("│Currency   :" & STARPAY_PAY_RESULT.Currency, 0)

                    frm36StarPay_RET = "OK"
                    Me.Close()
                    Exit Sub
                Case "POS_NEED_SIGNIN"
                    Call SIGNIN_SYORI()
                    If STARPAY_SIGNIN_RESULT.Result <> STARPAY_RESULT_SUCCESS Then
                        lblERRMSG2.Text = "サインインに失敗しました"
                        btnCANCEL.Visible = True
                        Exit Sub
                    End If

                ' USERPAYING means the customer has not finished confirming. idx is raised before
                ' each query and checked before the next, so at most 7 queries run, about 35
                ' seconds of sleeping, before the trade is revoked.
                Case "USERPAYING"
                    Do
                        If idx > 6 Then
                            TraceOut("★StarPay 支払処理失敗", 0)
                            lblERRMSG2.Text = "支払処理失敗／取消要求　実施中"
                            Application.DoEvents()
                            Call REVOKE_SYORI()
                            lblERRMSG2.Text = "支払処理失敗"
                            btnCANCEL.Visible = True
                            Exit Sub
                        End If

                        lblERRMSG2.Text = "支払処理　実施中／" & STARPAY_PAY_RESULT.ResultDesc
                        Application.DoEvents()

                        ' Sleep holds the UI thread for 5 seconds, so the DoEvents above is what
                        ' makes the updated status visible.
                        Threading.Thread.Sleep(5000)

                        idx += 1
                        Call PAYQUERY_SYORI()
                        Select Case STARPAY_PAYQUERY_RESULT.Result
                            Case STARPAY_RESULT_SUCCESS
                                ' A successful query is copied into STARPAY_PAY_RESULT so the
                                ' caller sees the same fields as after a direct payment success.
                                STARPAY_PAY_RESULT.TradeType = STARPAY_PAYQUERY_RESULT.TradeType
                                STARPAY_PAY_RESULT.OutTradeNo = STARPAY_PAYQUERY_RESULT.OutTradeNo
                                STARPAY_PAY_RESULT.TradeNo = STARPAY_PAYQUERY_RESULT.TradeNo
                                STARPAY_PAY_RESULT.TradeTime = STARPAY_PAYQUERY_RESULT.TradeTime
                                STARPAY_PAY_RESULT.BankType = STARPAY_PAYQUERY_RESULT.BankType
                                STARPAY_PAY_RESULT.OrderAmount = STARPAY_PAYQUERY_RESULT.OrderAmount
                                STARPAY_PAY_RESULT.Currency = STARPAY_PAYQUERY_RESULT.Currency
                                TraceOut("★StarPay 支払状況確認成功", 0)
                                TraceOut("│TradeType  :" & STARPAY_PAY_RESULT.TradeType, 0)
                                TraceOut("│OutTradeNo :" & STARPAY_PAY_RESULT.OutTradeNo, 0)
                                TraceOut("│TradeNo    :" & STARPAY_PAY_RESULT.TradeNo, 0)
                                TraceOut("│TradeTime  :" & STARPAY_PAY_RESULT.TradeTime, 0)
                                TraceOut("│BankType   :" & STARPAY_PAY_RESULT.BankType, 0)
                                TraceOut("│OrderAmount:" & STARPAY_PAY_RESULT.OrderAmount, 0)
                                TraceOut("│Currency   :" & STARPAY_PAY_RESULT.Currency, 0)
                                TraceOut("│", 0)
                                TraceOut("│TradeState :" & STARPAY_PAYQUERY_RESULT.TradeState, 0)

                                frm36StarPay_RET = "OK"
                                Me.Close()
                                Exit Sub
                            Case "POS_NEED_SIGNIN"
                                ' A successful re-sign-in just continues polling with the same
                                ' TradeNo; a failed one revokes the pending trade first.
                                Call SIGNIN_SYORI()
                                If STARPAY_SIGNIN_RESULT.Result <> STARPAY_RESULT_SUCCESS Then
                                    Call REVOKE_SYORI()
                                    lblERRMSG2.Text = "サインインに失敗しました"
                                    btnCANCEL.Visible = True
                                    Exit Sub
                                End If

                            ' Still waiting: falls through to the next pass of the polling loop.
                            Case "USERPAYING"
                            Case Else
                                TraceOut("★StarPay 支払状況確認 失敗", 0)
                                lblERRMSG2.Text = STARPAY_PAYQUERY_RESULT.Result & " " & STARPAY_PAYQUERY_RESULT.ResultDesc
                                Exit Sub
                        End Select

                    Loop

                ' Leaves the pay loop with STARPAY_PAY_RESULT.Result holding the failure code
                ' mapped below.
                Case Else
                    Exit Do
            End Select
        Loop


        Do
            Select Case STARPAY_PAY_RESULT.Result
                Case "AUTH_CODE_ERROR", "AUTHCODEEXPIRE"
                    frm91KAKUNIN_MSG1 = "お客様が提示されたバーコードが正しいか、お客様に"
                    frm91KAKUNIN_MSG2 = "確認してください。　正しければスマホでバーコードを"
                    frm91KAKUNIN_MSG3 = "更新して頂き、もう一度決済処理を行ってください。"
                    Exit Do

                Case "AUTH_CODE_INVALID"
                    frm91KAKUNIN_MSG1 = "お取扱いできないバーコードです。"
                    frm91KAKUNIN_MSG2 = "別の決済方法でお支払頂くか取引を中止してください。"
                    frm91KAKUNIN_MSG3 = ""
                    Exit Do

                Case "EXCEED_MAX_LIMIT"
                    frm91KAKUNIN_MSG1 = "部分返金の最大回数を超えました。"
                    frm91KAKUNIN_MSG2 = "現金にてご返金ください。"
                    frm91KAKUNIN_MSG3 = ""
                    Exit Do

                Case "NOTENOUGH"
                    frm91KAKUNIN_MSG1 = "口座残高不足などのためお取引できません。"
                    frm91KAKUNIN_MSG2 = "別の決済方法でお支払頂くか取引を中止してください。"
                    frm91KAKUNIN_MSG3 = ""
                    Exit Do

                Case "NOTSUPORTCARD"
                    frm91KAKUNIN_MSG1 = "口座残高不足などのためお取引できません。"
                    frm91KAKUNIN_MSG2 = "別の決済方法でお支払頂くか取引を中止してください。"
                    frm91KAKUNIN_MSG3 = "（この支払に対応していない銀行カードです）"
                    Exit Do
                Case Else

            End Select
            Select Case STARPAY_PAY_RESULT.Result
                Case "OTHER_ERROR"
                    frm91KAKUNIN_MSG1 = "モバイル決済センター側でエラーが発生しました。"
                Case "OUT_TRADE_NO_INVALID"
                    frm91KAKUNIN_MSG1 = "元取引が存在しませんでした。"

                Case "PARAM_ERROR"
                    frm91KAKUNIN_MSG1 = "通信設定に誤りがあります。"
                Case "PAY_LIMIT"
                    frm91KAKUNIN_MSG1 = "加盟店支払い限度額オーバー。"

                ' An empty Result arises when the pay send threw, since PAY_SYORI cleared the
                ' result before sending.
                Case ""
                    frm91KAKUNIN_MSG1 = "モバイル決済センター側でエラーが発生しました。"
                Case Else
                    TraceOut("★StarPay 支払処理 失敗", 0)
                    lblERRMSG2.Text = STARPAY_PAY_RESULT.Result & " " & STARPAY_PAY_RESULT.ResultDesc
                    Exit Sub
            End Select
            frm91KAKUNIN_MSG2 = "別の決済方法でお支払頂くか取引を中止してください。"
            frm91KAKUNIN_MSG3 = ""
            Exit Do
        Loop

        ' The message lines set above are shown by frm91KAKUNIN through frm03BACKFRM2; the cancel
        ' button then returns so the operator can leave or scan again.
        SYS_BLACK1100_FORM = "frm91KAKUNIN"
        Dim frm03 As New frm03BACKFRM2
        frm03.ShowDialog()

        btnCANCEL.Visible = True
    End Sub

    Private Sub timTIMEOUT_Tick(sender As Object, e As EventArgs) Handles timTIMEOUT.Tick
        ' Disabling first makes the timeout one-shot, so the revoke is sent once per armed timer.
        timTIMEOUT.Enabled = False

        TraceOut("★StarPay 支払処理失敗（取引タイムアウト）", 0)
        lblERRMSG2.Text = "支払処理失敗（取引タイムアウト）／取消要求　実施中"

        Application.DoEvents()

        Call REVOKE_SYORI()

        lblERRMSG2.Text = "支払処理　失敗（取引タイムアウト）"
        btnCANCEL.Visible = True

    End Sub

    Private Sub txtCARD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCARD.KeyPress

        ' Enter ends a scan. Setting Handled stops the Enter from reaching the box, and clearing
        ' the box readies it for the next scan.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True

            lblBARCODE.Text = txtCARD.Text
            txtCARD.Text = ""
            If frm36StarPay_KUBUN <> "返金" Then
                btnSEND_Click(sender, e)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Picks the request body by strKUBUN, posts it as UTF-8 JSON to M_SYSF_TB(77).PARA4 &amp;
    ''' "mchpos/" &amp; strKUBUN, waits synchronously for the reply, then parses it into the
    ''' matching result structure. Sign-in bodies and replies are left out of the trace. An unknown
    ''' strKUBUN posts an empty body, and "recordQuery2" builds a body but has no parse case.
    ''' </summary>
    Sub SendJsonPost(strKUBUN As String)

        Try
            Dim sendcontent As String = ""
            Select Case strKUBUN
                Case "signin"
                    TraceOut("★StarPay サインイン　開始", 0)
                    sendcontent = STARPAY_SIGNIN_REQUEST_PARA_SET()
                Case "pay"
                    TraceOut("★StarPay 支払処理　開始", 0)
                    sendcontent = STARPAY_PAY_REQUEST_PARA_SET()
                Case "payQuery"
                    TraceOut("★StarPay 支払状況確認　開始", 0)
                    sendcontent = STARPAY_PAYQUERY_REQUEST_PARA_SET()
                Case "revoke"
                    TraceOut("★StarPay 支払処理取消要求　開始", 0)
                    sendcontent = STARPAY_REVOKE_REQUEST_PARA_SET()
                Case "refund"
                    TraceOut("★StarPay 返金処理要求", 0)
                    sendcontent = STARPAY_REFUND_REQUEST_PARA_SET()
                Case "recordQuery2"
                    TraceOut("★StarPay 返金処理要求", 0)
                    sendcontent = STARPAY_RECORDQUERY2_REQUEST_PARA_SET()
                Case "serviceDetect"
                    TraceOut("★StarPay サービス確認", 0)
                    sendcontent = STARPAY_SERVICEDETECT_REQUEST_PARA_SET()
            End Select
            If strKUBUN <> "signin" Then
                TraceOut(sendcontent, 0)
            End If

            ' ServicePointManager.SecurityProtocol is process-wide, so this also sets TLS 1.2 for
            ' every later connection in the application.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            ' The base URL is joined directly to "mchpos/", so PARA4 needs its trailing slash or
            ' the path segments run together.
            Dim uri As New Uri(M_SYSF_TB(77).PARA4 & "mchpos/" & strKUBUN)

            ' A new HttpClient is created and disposed by Using on every request.
            Using client As New System.Net.Http.HttpClient
                client.DefaultRequestHeaders.Accept.Add(
                    New System.Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json"))
                client.DefaultRequestHeaders.Host = uri.Host
                Dim content = New System.Net.Http.StringContent(sendcontent, System.Text.Encoding.UTF8, "application/json")

                ' Waiting on the task blocks the UI thread until the reply arrives. A non-success
                ' HTTP status does not throw here, so its body is still read and parsed.
                Dim result0 = client.PostAsync(uri, content)

                result0.Wait()

                Dim result1 = result0.Result.Content.ReadAsStringAsync()

                result1.Wait()

                '戻り値
                Dim result As String = result1.Result
                ' The response is disposed only after its body has been read into the string.
                result0.Result.Dispose()
                If strKUBUN <> "signin" Then
                    TraceOut(result, 0)
                End If
                ' Only these endpoints update a result structure. When the POST or the read throws,
                ' the catch below shows the message and nothing is parsed (pay and refund clear their
                ' result before sending, so a failure leaves an empty Result).
                Select Case strKUBUN
                    Case "signin"
                        Call STARPAY_SIGNIN_RESULT_PARA_SET(result)
                    Case "pay"
                        Call STARPAY_PAY_RESULT_PARA_SET(result)
                    Case "payQuery"
                        Call STARPAY_PAYQUERY_RESULT_PARA_SET(result)
                    Case "revoke"
                        Call STARPAY_REVOKE_RESULT_PARA_SET(result)
                    Case "refund"
                        Call STARPAY_REFUND_RESULT_PARA_SET(result)
                    Case "serviceDetect"
                        Call STARPAY_SERVICEDETECT_RESULT_PARA_SET(result)
                End Select
            End Using

        Catch ex As Exception
            ' Task.Wait wraps network and timeout failures in AggregateException, so the box
            ' usually shows that exception's general message rather than the inner cause.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        ' "CANCEL" tells the caller that no payment or refund was confirmed through this form.
        frm36StarPay_RET = "CANCEL"
        Me.Close()
    End Sub

#Region "添付設定アーキ"
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "ONR36.pdf")
    End Sub


#End Region

End Class
