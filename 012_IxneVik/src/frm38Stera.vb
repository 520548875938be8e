' Runs one card, electronic-money or QR-code payment or refund on an external payment terminal
' through the OPOS CAT ActiveX control AxOP, driven by shared globals that hold the mode,
' function, amount and brand. Load sets the prompts and the refund-details panel from those
' globals. The start button, or a brand button through SELECT_BRAND, clears frm37Fenrador_RET and
' arms two timers. timKESSAI fires once to open and claim the device in async mode and send the
' request, while timERROR polls frm37Fenrador_RET until the control's OutputCompleteEvent sets it
' to KANRYO or its ErrorEvent sets it to ERROR, each after copying the terminal's result into
' D_VCAT. A nonzero synchronous return from the request is handled in timKESSAI's Finally block
' instead, because no event follows it.
Imports AxOposCAT_CCO
Public Class frm38Stera
    Private Sub frm38Stera_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' SYS_BAI_RITSU is a scale factor, and at 1 nothing is resized. At any other value
            ' both button images go through Magnify with bicubic interpolation, and the form is
            ' resized against frm00MAIN.
            If SYS_BAI_RITSU <> 1 Then
                btnKAISHI.Image = Magnify(btnKAISHI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If

            TraceForm("START", Me)

            lblERRMSG.Text = ""
            ' These are reset on every showing. With FENRADOR_OPEN_CLAIM at 0 the first
            ' DEVICE_OPEN calls Open and ClaimDevice instead of reusing an earlier claim. Clearing
            ' frm37Fenrador_UNMACH means only a mismatch reported by AxOP_ErrorEvent during this
            ' showing leaves it set.
            FENRADOR_OPEN_CLAIM = 0
            frm37Fenrador_UNMACH = ""

            ' The title is the mode followed by 決済, with 取消 appended for refunds. For a credit
            ' refund it reads クレジット決済取消. picHELP_Click passes this same text to HELP_GAMEN.
            lblTITLE.Text = FENRADOR_KESSAI_MODE & "決済"
            If FENRADOR_KESSAI_KINOU = "取消" Then lblTITLE.Text &= "取消"

            ' The format "#,0" groups thousands and shows no decimals, so 12345 becomes "12,345"
            ' and 0 becomes "0".
            lblAMOUNT.Text = FENRADOR_KESSAI_AMOUNT.ToString("#,0")

            ' Only these three mode strings set up prompts and panels. Any other mode leaves the
            ' labels and panels as the designer set them.
            Select Case FENRADOR_KESSAI_MODE
                Case "クレジット"
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        lblMSG1.Text = "【開始】ボタンを押してください。"
                        lblMSG2.Text = "Stera端末 の店舗側画面で下記の伝票番号を入力して確定を"
                        lblMSG3.Text = "押し、お客様側でカードの読取り操作を行ってください。"

                        pnlTORIKESHI.Visible = True
                        lblKUBUN1.Text = "取消/返品対象："
                        lblVALUE1.Text = "売上"
                        lblKUBUN2.Text = "カード番号："
                        ' The card number is masked as twelve asterisks followed by D_VCAT.D0080,
                        ' which the event handlers fill from AccountNumber. D0130 is the slip
                        ' number the operator keys into the terminal to pick the sale being
                        ' refunded.
                        lblVALUE2.Text = "************" & D_VCAT.D0080
                        lblKUBUN3.Text = "伝票番号："
                        lblVALUE3.Text = D_VCAT.D0130
                        lblKUBUN4.Text = "支払区分："
                        lblVALUE4.Text = "一括払い"
                        lblKUBUN5.Text = ""
                        lblVALUE5.Text = ""
                        picIMG.Image = picREI1H.Image
                    Else
                        lblMSG1.Text = "【開始】ボタンを押してください。"
                        lblMSG2.Text = "Stera端末 の店舗側画面に表示する金額を確認して確定を"
                        lblMSG3.Text = "押し、お客様側でカードの読取り操作を行ってください。"

                        pnlTORIKESHI.Visible = False

                        picIMG.Image = picREI1.Image
                    End If

                    btnKAISHI.Visible = True

                    pnlEPAYCODE.Visible = False

                Case "電子マネー"
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        pnlTORIKESHI.Visible = True
                        lblMSG1.Text = "【開始】ボタンを押してください。"
                        lblMSG2.Text = "Stera端末 の店舗側画面で下記の伝票番号を入力して確定を"
                        lblMSG3.Text = "押し、お客様側で電子マネーカードをタッチしてください"

                        lblKUBUN1.Text = "ブランド　　 ："
                        lblVALUE1.Text = D_VCAT.D0050
                        lblKUBUN2.Text = "取消/返品対象："
                        lblVALUE2.Text = "取消"
                        lblKUBUN3.Text = "伝票番号："
                        lblVALUE3.Text = D_VCAT.D0130
                        lblKUBUN4.Text = "カード番号："
                        lblVALUE4.Text = "************" & D_VCAT.D0080

                        lblKUBUN5.Text = ""
                        lblVALUE5.Text = ""

                        pnlEPAYCODE.Visible = False
                    Else
                        ' An electronic-money sale starts with a brand choice. All seven brand
                        ' buttons are enabled and the start button is hidden, because pressing a
                        ' brand button sends the request through SELECT_BRAND.
                        EPAY_BUTTON_SELECT(True)

                        pnlEPAYCODE.Visible = True
                        pnlEPAYCODE.Top = 180
                        pnlEPAYCODE.Left = 570
                        pnlTORIKESHI.Visible = False

                        lblMSG1.Text = "電子マネーの種類を選んでください。"
                        lblMSG2.Text = "Stera端末 の店舗側画面に表示した金額を確認して確定を"
                        lblMSG3.Text = "押し、お客様側で電子マネーカードをタッチしてください"

                        btnKAISHI.Visible = False

                        ' The cancel button moves into the hidden start button's place.
                        btnCANCEL.Left = btnKAISHI.Left

                        ' The brand is cleared so that the guard in each brand button's handler
                        ' accepts the first press.
                        FENRADOR_KESSAI_BRAND = ""
                    End If

                    picIMG.Image = picREI2.Image

                Case "ＱＲコード"
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        lblMSG1.Text = "ＱＲコード決済の取消を行います。"
                        lblMSG2.Text = "Stera端末 の店舗側画面に以下の伝票番号を入力し確定を押して"
                        lblMSG3.Text = "ください。（ＱＲコードをかざす必要はありません）"
                        pnlTORIKESHI.Visible = True
                        lblKUBUN1.Text = "取消/返品対象："
                        lblVALUE1.Text = "売上"
                        lblKUBUN2.Text = "伝票番号："
                        lblVALUE2.Text = D_VCAT.D0130
                        lblKUBUN3.Text = ""
                        lblVALUE3.Text = ""
                        lblKUBUN4.Text = ""
                        lblVALUE4.Text = ""
                        lblKUBUN5.Text = ""
                        lblVALUE5.Text = ""
                    Else
                        lblMSG1.Text = "【開始】ボタンを押してください。"
                        lblMSG2.Text = "Stera端末 の店舗側画面に表示する金額を確認して確定を"
                        lblMSG3.Text = "押し、お客様側でスマホのＱＲコードをかざしてください"
                        pnlTORIKESHI.Visible = False
                    End If

                    btnKAISHI.Visible = True

                    pnlEPAYCODE.Visible = False

                    picIMG.Image = picREI3.Image

            End Select


        Catch ex As Exception
            'エラー処理
        End Try
    End Sub
    ''' <summary>
    ''' Sets all seven brand buttons to KUBUN, then re-enables the one matching
    ''' FENRADOR_KESSAI_BRAND. With KUBUN False only the chosen brand's button stays enabled, which
    ''' locks the rest while a request runs. With True every button is enabled whatever the brand
    ''' is.
    ''' </summary>
    Private Sub EPAY_BUTTON_SELECT(KUBUN As Boolean)
        TraceOut("EPAY_BUTTON_SELECT:" & FENRADOR_KESSAI_BRAND)

        btnID.Enabled = KUBUN
        btnKOTSU.Enabled = KUBUN
        btnEDY.Enabled = KUBUN
        btnWAON.Enabled = KUBUN
        btnNANACO.Enabled = KUBUN
        btnQUICPAY.Enabled = KUBUN
        btnPITAPA.Enabled = KUBUN

        ' An empty or unrecognised brand string matches no case, so the result is just KUBUN
        ' applied to all seven buttons.
        Select Case FENRADOR_KESSAI_BRAND
            Case "ID"
                btnID.Enabled = True
            Case "交通系"
                btnKOTSU.Enabled = True
            Case "EDY"
                btnEDY.Enabled = True
            Case "WAON"
                btnWAON.Enabled = True
            Case "NANACO"
                btnNANACO.Enabled = True
            Case "QUICPAY"
                btnQUICPAY.Enabled = True
            Case "PITAPA"
                btnPITAPA.Enabled = True
        End Select

    End Sub
    ''' <summary>
    ''' Decides which brand value the request uses. Credit and QR sales clear it. Electronic money,
    ''' and a QR refund, keep whatever FENRADOR_KESSAI_BRAND already holds, because timKESSAI_Tick
    ''' reads it to choose PaymentMedia. Any other mode string returns without arming the timers.
    ''' </summary>
    Private Sub btnKAISHI_Click(sender As Object, e As EventArgs) Handles btnKAISHI.Click
        Select Case FENRADOR_KESSAI_MODE
            Case "クレジット"
                FENRADOR_KESSAI_BRAND = ""
            Case "電子マネー"
            Case "ＱＲコード"
                If FENRADOR_KESSAI_KINOU = "売上" Then
                    FENRADOR_KESSAI_BRAND = ""
                End If
            Case Else
                Exit Sub
        End Select

        ' Cleared before the timers are armed so that timERROR_Tick cannot act on a KANRYO or
        ' ERROR left by an earlier attempt.
        frm37Fenrador_RET = ""

        ' timKESSAI runs the request once, and timERROR keeps polling for the result that the
        ' control's events post.
        timKESSAI.Enabled = True
        timERROR.Enabled = True

    End Sub
    Private Sub timKESSAI_Tick(sender As Object, e As EventArgs) Handles timKESSAI.Tick
        ' Disabled first so that each arming produces exactly one request attempt.
        timKESSAI.Enabled = False

        Dim intSTS As Integer = 0
        ' Starts at 0 so the Finally block releases the device only when this run records a
        ' nonzero return.
        FENRADOR_KESSAI_RET = 0

        Try
            lblERRMSG.Text = "Stera端末で操作中です。（Stera端末の操作が終わるまでレジは操作できません）"

            ' Start and cancel stay disabled until a failure path, the ErrorEvent or timERROR_Tick
            ' enables them again.
            BUTTON_ENABLED(False)

            ' Opening is tried twice. If both attempts fail, the brand is cleared and the brand
            ' buttons are enabled again so the operator can pick a brand and retry.
            If DEVICE_OPEN() = False Then
                lblERRMSG.Text = "Stera端末で操作中です。（Stera端末の操作が終わるまでレジは操作できません）"
                If DEVICE_OPEN() = False Then
                    FENRADOR_KESSAI_BRAND = ""
                    EPAY_BUTTON_SELECT(True)
                    ' Finally still runs here, but with FENRADOR_KESSAI_RET at 0 it releases
                    ' nothing, since DEVICE_OPEN has already released or closed the device on its
                    ' own failure paths.
                    Exit Sub
                End If
            End If

            TraceOut(lblERRMSG.Text)

            ' The number from GET_RECEIPT_NO(40) becomes the first argument of every Authorize
            ' call and appears in the trace.
            Dim intRECEIPT As Integer = GET_RECEIPT_NO(40)

            AxOP.TrainingMode = False

            TraceOut("FENRADOR_KESSAI_MODE =" & FENRADOR_KESSAI_MODE)
            TraceOut("FENRADOR_KESSAI_KINOU=" & FENRADOR_KESSAI_KINOU)

            ' The timeout is set here, after DEVICE_OPEN, because DEVICE_OPEN overwrites
            ' FENRADOR_KESSAI_TIMOUT with 8000 for ClaimDevice. 300000 ms is five minutes for
            ' refunds, 150000 ms two and a half minutes for everything else.
            If FENRADOR_KESSAI_KINOU = "取消" Then
                FENRADOR_KESSAI_TIMOUT = 300000
            Else
                FENRADOR_KESSAI_TIMOUT = 150000
            End If

            ' The mode chooses PaymentMedia: 1 for credit, 1200 for QR, and a code set per brand
            ' for electronic money. The function then chooses the call. In async mode, a return of
            ' 0 only means the request was accepted, and the outcome arrives later as an event.
            Select Case FENRADOR_KESSAI_MODE
                Case "クレジット"
                    AxOP.PaymentMedia = 1

                    Select Case FENRADOR_KESSAI_KINOU
                        Case "売上"

                            TraceOut("AuthorizeSales(" & intRECEIPT & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")")

                            FENRADOR_KESSAI_RET = AxOP.AuthorizeSales(intRECEIPT, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)
                        Case "取消"

                            TraceOut("AuthorizeRefund(" & intRECEIPT & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")")

                            FENRADOR_KESSAI_RET = AxOP.AuthorizeRefund(intRECEIPT, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)
                        Case Else
                            lblERRMSG.Text = "クレジット　機能指定エラー"
                            TraceOut(lblERRMSG.Text)
                            ' 999 is not one of the codes FENRADOR_ERRMSG knows, so Finally
                            ' replaces this text with "999 不明なエラーです" and releases the device.
                            FENRADOR_KESSAI_RET = 999
                    End Select

                Case "電子マネー"
                    ' The brand strings here are the same seven that the brand buttons set, each
                    ' mapped to its own PaymentMedia value.
                    Select Case FENRADOR_KESSAI_BRAND
                        Case "ID"
                            AxOP.PaymentMedia = 300
                        Case "交通系"
                            AxOP.PaymentMedia = 600
                        Case "EDY"
                            AxOP.PaymentMedia = 900
                        Case "WAON"
                            AxOP.PaymentMedia = 700
                        Case "NANACO"
                            AxOP.PaymentMedia = 400
                        Case "QUICPAY"
                            AxOP.PaymentMedia = 200
                        Case "PITAPA"
                            AxOP.PaymentMedia = 1000
                    End Select

                    Select Case FENRADOR_KESSAI_KINOU
                        Case "売上"
                            '売上
                            TraceOut("AuthorizeSales(" & intRECEIPT & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")")

                            FENRADOR_KESSAI_RET = AxOP.AuthorizeSales(intRECEIPT, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)
                        Case "取消"
                            '取消
                            If FENRADOR_KESSAI_BRAND = "交通系" Then
                                AxOP.AdditionalSecurityInformation = D_VCAT.D0140
                            End If

                            TraceOut("AuthorizeRefund(" & intRECEIPT & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")")

                            ' Electronic-money and QR refunds call AuthorizeVoid, while credit
                            ' refunds call AuthorizeRefund. The arguments are the same.
                            FENRADOR_KESSAI_RET = AxOP.AuthorizeVoid(intRECEIPT, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)

                        Case "直前取消"
                            '直前取消
                            TraceOut("CancelValue(" & intRECEIPT & "," & FENRADOR_KESSAI_TIMOUT & ")")
                        Case "残高照会"
                            '残額照会
                            TraceOut("ReadValue(" & intRECEIPT & "," & FENRADOR_KESSAI_TIMOUT & ")")

                        Case Else
                            lblERRMSG.Text = "電子マネー　機能指定エラー"
                            TraceOut(lblERRMSG.Text)
                            FENRADOR_KESSAI_RET = 999
                    End Select

                Case "ＱＲコード"

                    AxOP.PaymentMedia = 1200
                    Select Case FENRADOR_KESSAI_KINOU
                        Case "売上"
                            '売上
                            TraceOut("AuthorizeSales(" & intRECEIPT & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")")

                            FENRADOR_KESSAI_RET = AxOP.AuthorizeSales(intRECEIPT, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)

                        Case "取消"
                            '取消
                            TraceOut("AuthorizeRefund(" & intRECEIPT & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")")

                            FENRADOR_KESSAI_RET = AxOP.AuthorizeVoid(intRECEIPT, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)

                        Case Else
                            lblERRMSG.Text = "QRｺｰﾄﾞ決済　機能指定エラー"
                            TraceOut(lblERRMSG.Text)
                            FENRADOR_KESSAI_RET = 999
                    End Select

                ' The daily-log request uses CAT_MEDIA_NONDEFINE as its media and passes the three
                ' local values unchanged. Its return value is not stored, so FENRADOR_KESSAI_RET
                ' stays 0 and Finally releases nothing.
                Case "マルチ決済端末日計処理"

                    Dim ACDaType As Integer = 1
                    Dim ACDetail As Integer = 2
                    Dim ACAuthoLine As Integer = -1

                    AxOP.TrainingMode = False
                    AxOP.PaymentMedia = CAT_MEDIA_NONDEFINE
                    AxOP.AccessDailyLog(ACDaType, ACDetail, ACAuthoLine)


            End Select

        Finally
            '終処理
            If FENRADOR_KESSAI_RET <> 0 Then

                ' A nonzero return means the request was not accepted and no event will follow, so
                ' the device is released and closed here. FENRADOR_OPEN_CLAIM is reset so the next
                ' DEVICE_OPEN opens it again. 113 and 114 bring up the busy dialog through
                ' timCHECK instead of an error text.
                Select Case FENRADOR_KESSAI_RET
                    ' 113 is the busy or out-of-sequence code and 114 is the extended-error code.
                    ' timCHECK_Tick then shows a beep and a dialog instead of a label message.
                    Case 113, 114
                        '端末ビジー
                        lblERRMSG.Text = ""
                        timCHECK.Enabled = True
                    Case Else
                        ' The label shows the code followed by its text, so a return of 112 reads
                        ' "112 指定されたTimeoutミリ秒の間に応答がありません". Clearing the brand lets the re-enabled
                        ' brand buttons accept a new press.
                        lblERRMSG.Text = FENRADOR_KESSAI_RET & " " & FENRADOR_ERRMSG(FENRADOR_KESSAI_RET)
                        FENRADOR_KESSAI_BRAND = ""
                        EPAY_BUTTON_SELECT(True)
                End Select

                TraceOut(lblERRMSG.Text)
                BUTTON_ENABLED(True)
                '端末解放処理
                intSTS = AxOP.ReleaseDevice()
                If intSTS <> 0 Then TraceOut("ReleaseDevice STS=" & intSTS)

                '端末クローズ処理
                intSTS = AxOP.Close()
                If intSTS <> 0 Then TraceOut("Close STS=" & intSTS)

                FENRADOR_OPEN_CLAIM = 0
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the device is open, claimed, enabled and in async mode. If
    ''' FENRADOR_OPEN_CLAIM is already 1 it returns True without touching the device. On any failure
    ''' it shows the status, enables start and cancel again, undoes what it opened, and returns
    ''' False.
    ''' </summary>
    Private Function DEVICE_OPEN() As Boolean
        Try
            ' The return value is set first so that every Exit Function, and the Catch path,
            ' returns False.
            DEVICE_OPEN = False

            ' 8000 ms is the wait given to ClaimDevice. timKESSAI_Tick replaces this value
            ' afterwards, as its own comment notes.
            FENRADOR_KESSAI_TIMOUT = 8000

            Dim intSTS As Integer
            TraceOut("■■Stera処理<開始>■■")
            If FENRADOR_OPEN_CLAIM = 1 Then
                DEVICE_OPEN = True
                Exit Function
            End If
            ' Open takes the control's logical device name. Any status other than 0 is a failure.
            intSTS = AxOP.Open("stera_OCX")

            If intSTS <> 0 Then
                lblERRMSG.Text = "Open Error " & intSTS & " " & FENRADOR_ERRMSG(intSTS)
                TraceOut(lblERRMSG.Text)
                BUTTON_ENABLED(True)
                '端末クローズ処理
                intSTS = AxOP.Close()
                If intSTS <> 0 Then TraceOut("Close Error " & intSTS & " " & FENRADOR_ERRMSG(intSTS))
                Exit Function
            End If

            ' If the claim fails the device is already open, so this path both releases and closes
            ' it, while the Open failure path only closes.
            intSTS = AxOP.ClaimDevice(FENRADOR_KESSAI_TIMOUT)

            If intSTS <> 0 Then
                lblERRMSG.Text = "ClaimDevice Error STS=" & intSTS & " " & FENRADOR_ERRMSG(intSTS)
                TraceOut(lblERRMSG.Text)
                BUTTON_ENABLED(True)


                '端末解放処理
                intSTS = AxOP.ReleaseDevice()
                If intSTS <> 0 Then TraceOut("ReleaseDevice STS=" & intSTS & " " & FENRADOR_ERRMSG(intSTS))

                '端末クローズ処理
                intSTS = AxOP.Close()
                If intSTS <> 0 Then TraceOut("Close STS=" & intSTS & " " & FENRADOR_ERRMSG(intSTS))

                Exit Function
            End If

            AxOP.DeviceEnabled = True
            ' In async mode the Authorize calls return at once; the outcome arrives later through
            ' OutputCompleteEvent or ErrorEvent, which set frm37Fenrador_RET for timERROR_Tick to
            ' pick up.
            AxOP.AsyncMode = True

            DEVICE_OPEN = True

            ' Setting the flag last means an exception thrown earlier leaves it at 0, so the next
            ' call tries Open again.
            FENRADOR_OPEN_CLAIM = 1

        Catch ex As Exception
            'エラー処理
            ERROR_MESSAGE(Me.Name, "DEVICE OPEN", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Turns an OPOS result code from 101 to 114 into short display text. Every other value, 0
    ''' included, gives 不明なエラーです. It serves Open and Claim statuses, synchronous returns and
    ''' ErrorEvent result codes alike.
    ''' </summary>
    Private Function FENRADOR_ERRMSG(intERRCODE As Integer) As String
        Select Case intERRCODE
            Case 101
                '該当のオブジェクトはもう Open されています。
                FENRADOR_ERRMSG = "Openしていません"
            Case 102
                '該当のオブジェクトはもう Claim されています。
                FENRADOR_ERRMSG = "Claimしました"
            Case 103
                'この操作を行うには、対象のデバイスに対して Claim されている必要があります。
                FENRADOR_ERRMSG = "Claimしていません"
            Case 104
                '指定されたサービスは存在しません。
                FENRADOR_ERRMSG = "サービスがありません"
            Case 105
                '該当のデバイスは無効にされています。
                FENRADOR_ERRMSG = "無効化されました"
            Case 106
                '不正な値が指定されているか、そのプロパティやメソッドで対象としている機能が存在しません。
                FENRADOR_ERRMSG = "無効な入力もしくはパラメータエラーです"
            Case 107
                'アプリケーションが要求しているデバイス固有の動作を行うハードウェアが見つかりません。
                FENRADOR_ERRMSG = "ハードウェアがありません"
            Case 108
                'このデバイスは Offline されているため、この操作は実行できません。
                FENRADOR_ERRMSG = "オフラインです"
            Case 109
                '要求された値はオブジェクトとして設定されていません。
                FENRADOR_ERRMSG = "指定値が存在していません"
            Case 110
                '要求された値はすでにオブジェクトに設定されています..
                FENRADOR_ERRMSG = "指定値が存在しています"
            Case 111
                '致命的なエラーが発生しました。
                FENRADOR_ERRMSG = "致命的なエラーが発生しました"
            Case 112
                '処理がタイムアウトしました。
                FENRADOR_ERRMSG = "指定されたTimeoutミリ秒の間に応答がありません"
            Case 113
                '以下のいずれかの理由により、デバイスは現在コマンドを受け付けることができません。
                ' - デバイスが現在ビジー状態である。
                ' - デバイスが順序不正なコマンドの送信を検出した。
                FENRADOR_ERRMSG = "デバイスが現在コマンドを受け付けられません"
            Case 114
                '拡張エラーを示します。
                FENRADOR_ERRMSG = "拡張エラーを示します"
            Case Else
                FENRADOR_ERRMSG = "不明なエラーです"
        End Select
    End Function
    ''' <summary>
    ''' Covers only start and cancel. The brand buttons are handled separately by
    ''' EPAY_BUTTON_SELECT.
    ''' </summary>
    Private Sub BUTTON_ENABLED(KUBUN As Boolean)
        Try
            btnKAISHI.Enabled = KUBUN
            btnCANCEL.Enabled = KUBUN

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "BUTTON_ENABLED", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fires when an async request succeeds. The first three keys come from D_URIF, then the mode,
    ''' brand and function, then the terminal's result properties, a timestamp and a cleared D0170,
    ''' all written into D_VCAT.
    ''' </summary>
    Private Sub AxOP_OutputCompleteEvent(sender As Object, e As _IOPOSCATEvents_OutputCompleteEventEvent) Handles AxOP.OutputCompleteEvent
        Try
            TraceOut("AxOP_OutputCompleteEvent")

            D_VCAT.D0010 = D_URIF.D0010
            D_VCAT.D0020 = D_URIF.D0020
            D_VCAT.D0030 = D_URIF.D0030
            D_VCAT.D0040 = FENRADOR_KESSAI_MODE

            TraceOut("D_VCAT.D0040 = " & FENRADOR_KESSAI_MODE)

            ' A brand is stored only for electronic money. Credit and QR results get an empty
            ' brand.
            If FENRADOR_KESSAI_MODE = "電子マネー" Then
                D_VCAT.D0050 = FENRADOR_KESSAI_BRAND
            Else
                D_VCAT.D0050 = ""
            End If

            D_VCAT.D0055 = FENRADOR_KESSAI_KINOU

            TraceOut("D_VCAT.D0055 = " & FENRADOR_KESSAI_KINOU)

            D_VCAT.D0060 = AxOP.SequenceNumber

            TraceOut("D_VCAT.D0060 = " & AxOP.SequenceNumber)

            D_VCAT.D0070 = AxOP.PaymentMedia

            TraceOut("D_VCAT.D0070 = " & AxOP.PaymentMedia)

            D_VCAT.D0080 = AxOP.AccountNumber

            TraceOut("D_VCAT.D0080 = " & AxOP.AccountNumber)

            D_VCAT.D0090 = AxOP.SettledAmount

            TraceOut("D_VCAT.D0090 = " & AxOP.SettledAmount)

            D_VCAT.D0100 = AxOP.ApprovalCode

            TraceOut("D_VCAT.D0100 = " & AxOP.ApprovalCode)

            D_VCAT.D0110 = AxOP.CardCompanyID

            TraceOut("D_VCAT.D0110 = " & AxOP.CardCompanyID)

            D_VCAT.D0120 = AxOP.CenterResultCode

            TraceOut("D_VCAT.D0120 = " & AxOP.CenterResultCode)

            D_VCAT.D0130 = AxOP.SlipNumber

            TraceOut("D_VCAT.D0130 = " & AxOP.SlipNumber)

            D_VCAT.D0140 = AxOP.TransactionNumber

            TraceOut("D_VCAT.D0140 = " & AxOP.TransactionNumber)

            D_VCAT.D0150 = AxOP.TransactionType

            TraceOut("D_VCAT.D0150 = " & AxOP.TransactionType)

            ' The timestamp is local time formatted as year/month/day with 24-hour time to the
            ' second.
            D_VCAT.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")

            TraceOut("D_VCAT.D0160 = " & D_VCAT.D0160)

            D_VCAT.D0170 = ""

        Catch apex As AccessViolationException
            ERROR_MESSAGE("AxOP_OutputCompleteEvent", "AccessViolationException", apex.Message)

        Catch ex As Exception
            ERROR_MESSAGE("AxOP_OutputCompleteEvent", "Exception", ex.Message)

        End Try

        ' Set after the Try block, so timERROR_Tick sees completion even when reading or storing a
        ' property above throws.
        frm37Fenrador_RET = "KANRYO"
    End Sub
    ''' <summary>
    ''' Fires when an async request fails. It traces every result property and the event arguments,
    ''' stores the same result fields as the success path plus ResultCode and ResultCodeExtended,
    ''' builds an error message, and restores the controls a retry needs. Unlike the success path,
    ''' it does not set D0010 to D0030 or the timestamp, and it stores the brand for every mode.
    ''' </summary>
    Private Sub AxOP_ErrorEvent(sender As Object, e As _IOPOSCATEvents_ErrorEventEvent) Handles AxOP.ErrorEvent
        Try
            TraceOut("AxOP_ErrorEvent")

            D_VCAT.D0040 = FENRADOR_KESSAI_MODE
            D_VCAT.D0050 = FENRADOR_KESSAI_BRAND
            D_VCAT.D0055 = FENRADOR_KESSAI_KINOU

            TraceOut("SequenceNumber      :" & AxOP.SequenceNumber)
            TraceOut("PaymentMedia        :" & AxOP.PaymentMedia)
            TraceOut("AccountNumber       :" & AxOP.AccountNumber)
            TraceOut("SettledAmount       :" & AxOP.SettledAmount)
            TraceOut("ApprovalCode        :" & AxOP.ApprovalCode)
            TraceOut("CardCompanyID       :" & AxOP.CardCompanyID)
            TraceOut("CenterResultCode    :" & AxOP.CenterResultCode)
            TraceOut("SlipNumber          :" & AxOP.SlipNumber)
            TraceOut("TransactionNumber   :" & AxOP.TransactionNumber)
            TraceOut("TransactionType     :" & AxOP.TransactionType)
            TraceOut("ResultCode          :" & AxOP.ResultCode)
            TraceOut("ResultCodeExtended  :" & AxOP.ResultCodeExtended)
            TraceOut("e.ResultCode        :" & e.resultCode)
            TraceOut("e.ResultCodeExtended:" & e.resultCodeExtended)
            TraceOut("e.errorLocus        :" & e.errorLocus)
            TraceOut("e.pErrorResponse    :" & e.pErrorResponse)
            TraceOut("CtlState          :" & AxOP.CtlState)
            TraceOut("AdditionalSecurityInformation:" & AxOP.AdditionalSecurityInformation)
            TraceOut("Balance             :" & AxOP.Balance)
            TraceOut("PaymentCondition    :" & AxOP.PaymentCondition)
            TraceOut("PaymentDetail       :" & AxOP.PaymentDetail)
            TraceOut("SettledAmount       :" & AxOP.SettledAmount)

            D_VCAT.D0060 = AxOP.SequenceNumber
            D_VCAT.D0070 = AxOP.PaymentMedia
            D_VCAT.D0080 = AxOP.AccountNumber
            D_VCAT.D0090 = AxOP.SettledAmount
            D_VCAT.D0100 = AxOP.ApprovalCode
            D_VCAT.D0110 = AxOP.CardCompanyID
            D_VCAT.D0120 = AxOP.CenterResultCode
            D_VCAT.D0130 = AxOP.SlipNumber
            D_VCAT.D0140 = AxOP.TransactionNumber
            D_VCAT.D0150 = AxOP.TransactionType

            ' KEKKA and KEKEX hold the control's own ResultCode and ResultCodeExtended, not the
            ' event argument values traced above, and they drive the message built below.
            D_VCAT.KEKKA = AxOP.ResultCode
            D_VCAT.KEKEX = AxOP.ResultCodeExtended

            TraceOut("Stera Error ResultCode=" & D_VCAT.KEKKA & " ResultCodeExtended=" & D_VCAT.KEKEX)

            ' The code is padded to three digits inside 【】, so 106 gives
            ' "【106】無効な入力もしくはパラメータエラーです".
            D_VCAT.MESGE = "【" & D_VCAT.KEKKA.ToString("D3")

            Select Case D_VCAT.KEKKA
                Case 106
                    D_VCAT.MESGE &= "】" & FENRADOR_ERRMSG(D_VCAT.KEKKA)
                Case 112
                    D_VCAT.MESGE &= "】サービスオブジェクトがタイムアウトしました"
                Case 113
                    D_VCAT.MESGE &= "】非同期処理が実行中のためこの要求を受け付けられません"
                Case 114
                    ' An extended error adds the extended code padded to four digits, so 114 with
                    ' 20 gives "【114-0020】取引不成立です。(自動取消)". An unlisted extended code gets only the
                    ' closing bracket.
                    D_VCAT.MESGE &= "-" & D_VCAT.KEKEX.ToString("D4")
                    Select Case D_VCAT.KEKEX
                        Case 20
                            D_VCAT.MESGE &= "】取引不成立です。(自動取消)"
                        Case 21
                            D_VCAT.MESGE &= "】取引不成立です。(自動取消)"
                        Case 91
                            D_VCAT.MESGE &= "】Stera端末でリセットキーが押されました"
                        Case 1010
                            D_VCAT.MESGE &= "】電文フォーマットエラーです"
                        Case 1020
                            D_VCAT.MESGE &= "】端末が BUSY 状態です"
                        Case 1040
                            D_VCAT.MESGE &= "】POS からのキャンセルを受け付けました"
                        Case 1050
                            D_VCAT.MESGE &= "】売上金額または税／その他に指定した値が許容値を超えました"
                        Case 1060
                            D_VCAT.MESGE &= "】取引不一致（金額、IC 取扱通番不一致）"
                            ' This case writes the label itself, because the jump skips the shared
                            ' assignment below.
                            lblERRMSG.Text = D_VCAT.MESGE
                            ' The mismatch case shows its own text and jumps past the code that
                            ' re-shows the start and brand buttons. Only cancel is left, and
                            ' frm37Fenrador_UNMACH marks the mismatch.
                            frm37Fenrador_UNMACH = "1"
                            btnKAISHI.Visible = False
                            btnCANCEL.Left = btnKAISHI.Left
                            GoTo SKIP
                        Case Else
                            D_VCAT.MESGE &= "】"
                    End Select
                Case Else
                    D_VCAT.MESGE &= "】" & FENRADOR_ERRMSG(D_VCAT.KEKKA)
            End Select

            lblERRMSG.Text = D_VCAT.MESGE
            TraceOut(lblERRMSG.Text)

            If FENRADOR_KESSAI_MODE = "電子マネー" Then
                If FENRADOR_KESSAI_KINOU = "売上" Then
                    ' The brand buttons come back, but FENRADOR_KESSAI_BRAND is still set, so presses
                    ' are ignored until timERROR_Tick clears it on its next tick.
                    EPAY_BUTTON_SELECT(True)
                    pnlEPAYCODE.Visible = True
                End If
            Else
                btnKAISHI.Visible = True
            End If
SKIP:
            ' Every path, the mismatch jump included, enables cancel again so the operator can
            ' always leave the form.
            btnCANCEL.Enabled = True

            ' Setting the response to clear tells the control to drop the failed request instead
            ' of retrying it.
            e.pErrorResponse = OposCAT_SO.OposCATConstControl.OPOS_ER_CLEAR

        Catch apex As AccessViolationException
            ERROR_MESSAGE("AxOP_ErrorEvent", "AccessViolationException", apex.Message)

        Catch ex As Exception
            ERROR_MESSAGE("AxOP_ErrorEvent", "Exception", ex.Message)

        End Try

        ' Also set after the Try block, so timERROR_Tick handles the error even when the handler
        ' threw part-way through.
        frm37Fenrador_RET = "ERROR"
    End Sub
    Private Sub AxOP_DirectIOEvent(sender As Object, e As _IOPOSCATEvents_DirectIOEventEvent) Handles AxOP.DirectIOEvent

    End Sub
    Private Sub AxOP_StatusUpdateEvent(sender As Object, e As _IOPOSCATEvents_StatusUpdateEventEvent) Handles AxOP.StatusUpdateEvent

    End Sub
    Private Sub timTIMEOUT_Tick(sender As Object, e As EventArgs) Handles timTIMEOUT.Tick
        timTIMEOUT.Enabled = False

        FENRADOR_KESSAI_BRAND = ""

        BUTTON_ENABLED(True)

        lblERRMSG.Text = "端末から応答がありません（タイムアウト）"
        TraceOut(lblERRMSG.Text)
    End Sub

    ''' <summary>
    ''' Ticks keep polling until one of the events posts a result. Any other value, including empty
    ''' or CANCEL, leaves the timer running and does nothing.
    ''' </summary>
    Private Sub timERROR_Tick(sender As Object, e As EventArgs) Handles timERROR.Tick
        Try
            If frm37Fenrador_RET = "KANRYO" Then
                timERROR.Enabled = False
                Dim CNT As Integer = 0
                Dim intSTS As Integer
                ' ReleaseDevice is tried up to ten times, with a two-second sleep after each
                ' failure except the last. If every attempt fails, that is ten calls and nine
                ' sleeps, about 18 seconds with the form unresponsive. Close is called whatever
                ' the outcome.
                Do
                    '端末解放処理
                    intSTS = 0
                    intSTS = AxOP.ReleaseDevice()
                    If intSTS <> 0 Then
                        TraceOut("ReleaseDevice STS=" & intSTS & " Retry=" & CNT)

                        CNT += 1

                        If CNT >= 10 Then Exit Do

                        System.Threading.Thread.Sleep(2000)
                    Else
                        Exit Do
                    End If
                Loop

                '端末クローズ処理
                intSTS = AxOP.Close()
                If intSTS <> 0 Then TraceOut("Close STS=" & intSTS)

                ' A success always closes this form, leaving KANRYO in frm37Fenrador_RET.
                Me.Close()

            ElseIf frm37Fenrador_RET = "ERROR" Then
                timERROR.Enabled = False

                Dim intSTS As Integer = 0
                '端末解放処理
                intSTS = AxOP.ReleaseDevice()
                If intSTS <> 0 Then TraceOut("ReleaseDevice STS=" & intSTS)

                '端末クローズ処理
                intSTS = AxOP.Close()
                If intSTS <> 0 Then TraceOut("Close STS=" & intSTS)

                ' The flag is reset so the next start or brand press goes through Open and
                ' ClaimDevice again.
                FENRADOR_OPEN_CLAIM = 0

                Try
                    ' Mid is 1-based, so this takes characters 6 to 8 of D_VCAT.ERRDE. Codes 801
                    ' to 803 always open the frm37Vesca処理未了 dialog, and 403 opens it only in
                    ' development mode.
                    Select Case Mid(D_VCAT.ERRDE, 6, 3)
                        Case "801", "802", "803"
                            Dim frm37Vesca処理未了 As New frm37Vesca処理未了
                            frm37Vesca処理未了.ShowDialog()

                            ' The dialog may set frm37Fenrador_RET to KANRYO, and only then is this
                            ' form closed.
                            If frm37Fenrador_RET = "KANRYO" Then Me.Close()

                            lblERRMSG.Text = ""

                        Case "403"
                            If SYS_KAIHATSU_MODE = True Then
                                Dim frm37Vesca処理未了 As New frm37Vesca処理未了
                                frm37Vesca処理未了.ShowDialog()

                                If frm37Fenrador_RET = "KANRYO" Then Me.Close()

                                lblERRMSG.Text = ""
                            End If

                    End Select

                    ' On any error the brand is cleared and start and cancel are enabled again, so
                    ' a new attempt can begin.
                    FENRADOR_KESSAI_BRAND = ""

                    BUTTON_ENABLED(True)

                Catch ex As Exception
                    ERROR_MESSAGE(Me.Name, "timERROR_Tick", ex.Message)
                End Try

            End If

        Catch apex As AccessViolationException
            ERROR_MESSAGE("timERROR_Tick", "AccessViolationException", apex.Message)

        Catch ex As Exception
            ERROR_MESSAGE("timERROR_Tick", "Exception", ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Picks the help file by mode, with a separate file for each mode's refund. Any other mode
    ''' shows nothing.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Select Case FENRADOR_KESSAI_MODE
            Case "クレジット"
                If FENRADOR_KESSAI_KINOU = "取消" Then
                    HELP_GAMEN(lblTITLE.Text, "H38CT.pdf")
                Else
                    HELP_GAMEN(lblTITLE.Text, "H38C.pdf")
                End If
            Case "電子マネー"
                If FENRADOR_KESSAI_KINOU = "取消" Then
                    HELP_GAMEN(lblTITLE.Text, "H38ET.pdf")
                Else
                    HELP_GAMEN(lblTITLE.Text, "H38E.pdf")
                End If
            Case "ＱＲコード"
                If FENRADOR_KESSAI_KINOU = "取消" Then
                    HELP_GAMEN(lblTITLE.Text, "H38QT.pdf")
                Else
                    HELP_GAMEN(lblTITLE.Text, "H38Q.pdf")
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' CANCEL is left in frm37Fenrador_RET for code that reads it after the form closes, and
    ''' timERROR_Tick ignores this value.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Try
            TraceOut("btnCANCEL Click")

            frm37Fenrador_RET = "CANCEL"

            TraceOut("Me.Close")

            Me.Close()

        Catch ex As Exception
            ERROR_MESSAGE("btnCANCEL_Click", "", ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Runs once, when the synchronous return is busy or an extended error. Clearing the brand lets
    ''' a brand button start a new attempt after the dialog. The three message globals and
    ''' SYS_BLACKBACK_FORM are filled before frm01BACKFORM is shown modally.
    ''' </summary>
    Private Sub timCHECK_Tick(sender As Object, e As EventArgs) Handles timCHECK.Tick
        timCHECK.Enabled = False

        SPKBEEP(4)

        FENRADOR_KESSAI_BRAND = ""

        frm91KAKUNIN_TITLE = "確認"
        frm91KAKUNIN_MSG1 = "決済端末がコマンドを受け付けられない状態です。"
        frm91KAKUNIN_MSG2 = "直前の操作が終わっていない可能性があります。"
        frm91KAKUNIN_MSG3 = "待受画面になっていることを確認してください。"
        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
        Dim frm01BACKFORM As New frm01BACKFORM
        frm01BACKFORM.ShowDialog()
    End Sub

    Private Sub btnFenrador_Support_Click(sender As Object, e As EventArgs)
        frm91KAKUNIN_TITLE = "■■ 障害時の問合せ先 ■■"
        frm91KAKUNIN_MSG1 = "端末操作、端末エラー、決済状況の問合せ先"
        frm91KAKUNIN_MSG2 = "[端末操作・エラー] ﾍﾞｽｶｻﾎﾟｰﾄｾﾝﾀｰ：0120-224-100"
        frm91KAKUNIN_MSG3 = "[決済状況の確認]   SBPSｻﾎﾟｰﾄｾﾝﾀｰ：06-7222-3422"
        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
        Dim frm01BACKFORM As New frm01BACKFORM
        frm01BACKFORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each of the seven brand handlers acts only while no brand is selected. Repeat presses during
    ''' a request are ignored until an error path, timCHECK_Tick or Load clears
    ''' FENRADOR_KESSAI_BRAND.
    ''' </summary>
    Private Sub btnID_Click(sender As Object, e As EventArgs) Handles btnID.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "ID"
            SELECT_BRAND()
        End If
    End Sub
    Private Sub btnKOTSU_Click(sender As Object, e As EventArgs) Handles btnKOTSU.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "交通系"
            SELECT_BRAND()
        End If
    End Sub
    Private Sub btnEDY_Click(sender As Object, e As EventArgs) Handles btnEDY.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "EDY"
            SELECT_BRAND()
        End If
    End Sub
    Private Sub btnWAON_Click(sender As Object, e As EventArgs) Handles btnWAON.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "WAON"
            SELECT_BRAND()
        End If
    End Sub
    Private Sub btnNANACO_Click(sender As Object, e As EventArgs) Handles btnNANACO.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "NANACO"
            SELECT_BRAND()
        End If
    End Sub
    Private Sub btnQUICPAY_Click(sender As Object, e As EventArgs) Handles btnQUICPAY.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "QUICPAY"
            SELECT_BRAND()
        End If
    End Sub
    Private Sub btnPITAPA_Click(sender As Object, e As EventArgs) Handles btnPITAPA.Click
        If FENRADOR_KESSAI_BRAND = "" Then
            FENRADOR_KESSAI_BRAND = "PITAPA"
            SELECT_BRAND()
        End If
    End Sub
    ''' <summary>
    ''' Locks every brand button except the chosen one, switches to the tap prompts, then clears the
    ''' result and arms both timers, the same start sequence as btnKAISHI_Click.
    ''' </summary>
    Private Sub SELECT_BRAND()
        EPAY_BUTTON_SELECT(False)

        lblMSG1.Text = "端末に表示した確認をタッチして"
        lblMSG2.Text = "端末に電子マネーカードをかざしてください"
        lblMSG3.Text = ""

        frm37Fenrador_RET = ""

        timKESSAI.Enabled = True
        timERROR.Enabled = True
    End Sub

    Private Sub lblMSG1_Click(sender As Object, e As EventArgs) Handles lblMSG1.Click

    End Sub
End Class
