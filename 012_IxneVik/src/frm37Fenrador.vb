' Drives a payment terminal through the AxOP control for a credit, electronic-money or QR-code
' transaction, or for the terminal's daily totals, chosen by the shared FENRADOR_KESSAI_MODE,
' FENRADOR_KESSAI_KINOU and FENRADOR_KESSAI_AMOUNT values set before the form opens. Load lays out
' the screen for the mode. The start button, F12/Add, or Enter after a scan resets
' frm37Fenrador_RET and arms timKESSAI and timERROR. timKESSAI opens and claims the device through
' DEVICE_OPEN and issues one terminal call. The AxOP event handlers then copy the outcome into
' D_VCAT and set frm37Fenrador_RET, which timERROR polls to release the device and either close
' the form or show the error. FENRADOR_OPEN_CLAIM records whether the device is currently claimed,
' and every path that closes the device is expected to clear it.
Imports System.Drawing.Imaging

Public Class frm37Fenrador
    Dim TESTKBN As Integer = 0
    ''' <summary>
    ''' Sets up the title, amount and instructions for the current mode and function. The title is
    ''' the mode, plus "決済" unless it is the daily-totals mode, plus "取消" for a cancel. For example,
    ''' credit with function "取消" gives "クレジット決済取消". Any exception during setup is swallowed, so the
    ''' form still opens with whatever layout was reached.
    ''' </summary>
    Private Sub frm37Fenrador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TraceForm("START", Me)

            Me.lblERRMSG.Text = ""
            ' The box is moved to Top 1000 but still takes focus, so scanner keystrokes typed into
            ' the form end up in it.
            Me.txtQRCODE.Top = 1000

            ' Each opening of the form starts with the device treated as unclaimed, so the first
            ' DEVICE_OPEN in this form always performs a full Open and ClaimDevice.
            FENRADOR_OPEN_CLAIM = 0

            Me.lblTITLE.Text = FENRADOR_KESSAI_MODE
            If FENRADOR_KESSAI_MODE <> "マルチ決済端末日計処理" Then
                Me.lblTITLE.Text &= "決済"
            End If
            If FENRADOR_KESSAI_KINOU = "取消" Then
                Me.lblTITLE.Text &= "取消"
            End If

            ' "#,0" adds thousands separators and drops decimals; an amount of 12345 is shown as
            ' "12,345".
            Me.lblAMOUNT.Text = FENRADOR_KESSAI_AMOUNT.ToString("#,0")

            ' Baseline panel geometry; the QR-code sale branch below moves the panel to Left 440.
            Me.pnlQRCODE.Top = 150
            Me.pnlQRCODE.Left = 460
            Me.pnlQRCODE.Width = 394
            Me.pnlQRCODE.Height = 220

            Select Case FENRADOR_KESSAI_MODE
                Case "クレジット"
                    Me.txtQRCODE.Visible = False
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        Me.lblMSG1.Text = "クレジット決済の取消を行います。"
                        Me.lblMSG2.Text = "以下のカードで操作を行ってください。"
                        ' D_VCAT.D0080 holds the account number that OutputCompleteEvent stored
                        ' for an earlier transaction, so a credit cancel depends on that record
                        ' still being in D_VCAT.
                        Me.lblMSG3.Text = "カード情報：" & D_VCAT.D0080
                    Else
                        Me.lblMSG1.Text = "開始ボタンを押してください。"
                        Me.lblMSG2.Text = "端末にクレジットカードを挿入し、端末の"
                        Me.lblMSG3.Text = "画面表示従って操作を行ってください。"
                    End If
                    Me.btnKAISHI.Visible = True
                    Me.pnlQRCODE.Visible = False

                    Me.picIMG.Width = 500
                    Me.picIMG.Image = Me.picREI1.Image
                    Me.btnFenrador_Support.Left = 540

                Case "電子マネー"
                    Me.btnKAISHI.Visible = True
                    Me.txtQRCODE.Visible = False
                    Me.lblMSG1.Text = "開始ボタンを押してください。"
                    Me.lblMSG2.Text = "端末の画面でブランドを選んだ後、端末上に"
                    Me.lblMSG3.Text = "電子マネーカードをかざしてください。"
                    Me.pnlQRCODE.Visible = False

                    Me.picIMG.Width = 400
                    Me.picIMG.Image = Me.picREI2.Image
                    Me.btnFenrador_Support.Left = 440

                Case "ＱＲコード"
                    Me.txtQRCODE.Visible = True
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        Me.lblMSG1.Text = "ＱＲコード決済の取消を行います。"
                        Me.lblMSG2.Text = "開始ボタンを押下すると自動的に支払いを取り"
                        Me.lblMSG3.Text = "消します。（スマホのスキャンは不要です）"
                        Me.btnKAISHI.Visible = True
                        Me.pnlQRCODE.Visible = False
                    Else
                        ' Called while FENRADOR_KESSAI_BRAND still holds the previous value. With
                        ' True every listed button is enabled anyway.
                        QRCODE_BUTTON_SELECT(True)
                        Me.lblMSG1.Text = "ＱＲコード決済の種類を選んでください。"
                        Me.lblMSG2.Text = ""
                        Me.lblMSG3.Text = ""
                        Me.btnKAISHI.Visible = False
                        ' The start button is hidden in a QR sale, so the cancel button takes its
                        ' place. The sale is started by choosing a brand and pressing Enter after
                        ' the scan.
                        Me.btnCANCEL.Left = Me.btnKAISHI.Left
                        Me.pnlQRCODE.Visible = True
                        Me.pnlQRCODE.Left = 440
                        ' Until a brand button is pressed the brand is "QRPayment", so Enter in
                        ' txtQRCODE passes the empty-brand check in txtQRCODE_KeyPress.
                        FENRADOR_KESSAI_BRAND = "QRPayment"
                        Me.txtQRCODE.Focus()
                        ' The system setting decides which of the optional brand buttons appear.
                        ' "1" shows all three, "2" hides btnRAKUTEN, and any other value shows
                        ' only btnRAKUTEN. The other four brand buttons keep their designer
                        ' visibility.
                        Select Case M_SYSF_TB(80).PARA1
                            Case "1"        '携帯各社QR
                                Me.btnRAKUTEN.Visible = True
                                Me.btnLINEPAY.Visible = True
                                Me.btnWECHATPAY.Visible = True
                            Case "2"        '携帯会社除く
                                Me.btnRAKUTEN.Visible = False
                                Me.btnLINEPAY.Visible = True
                                Me.btnWECHATPAY.Visible = True
                            Case Else       'その他
                                Me.btnRAKUTEN.Visible = True
                                Me.btnLINEPAY.Visible = False
                                Me.btnWECHATPAY.Visible = False
                        End Select
                    End If
                    ' picREI1 is hidden only in the QR-code branch. The other modes leave it as
                    ' the designer set it.
                    Me.picREI1.Visible = False

                    Me.picIMG.Width = 400
                    Me.picIMG.Image = Me.picREI3.Image
                    Me.btnFenrador_Support.Left = 440
                Case "マルチ決済端末日計処理"
                    Me.pnlKINGAKU.Visible = False
                    Me.pnlQRCODE.Visible = False
                    Me.picIMG.Image = Me.picREI0.Image
                    Me.lblMSG1.Left = 40
                    Me.lblMSG2.Left = 40
                    Me.lblMSG3.Left = 40

                    Me.lblMSG1.Text = "マルチ決済端末で決済した売上を集計します。"
                    Me.lblMSG2.Text = ""
                    Me.lblMSG3.Text = "（日計処理を行うと集計値はクリアされます）"
            End Select

            ' When the display scale is not 1, the button and guide images are magnified by that
            ' factor and the form is resized to match. For example, a factor of 1.5 makes a
            ' 100-pixel image 150 pixels wide.
            If SYS_BAI_RITSU <> 1 Then
                Me.btnKAISHI.Image = mod20COMMON.Magnify(Me.btnKAISHI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnCANCEL.Image = mod20COMMON.Magnify(Me.btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picIMG.Image = mod20COMMON.Magnify(Me.picIMG.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Pairs with the "START" trace in Load so each opening of the form is bracketed in the trace
    ''' log.
    ''' </summary>
    Private Sub frm37Fenrador_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        TraceForm("END", Me)

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts only fire a button that is both visible and enabled, so they follow the
    ''' same lockout as the mouse while the terminal is busy.
    ''' </summary>
    Private Sub frm37Fenrador_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Add, Keys.F12
                If Me.btnKAISHI.Visible = True And Me.btnKAISHI.Enabled = True Then
                    Call btnKAISHI_Click(sender, e)
                End If
            Case Keys.Escape
                If Me.btnCANCEL.Visible = True And Me.btnCANCEL.Enabled = True Then
                    Call btnCANCEL_Click(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Sets the brand for the mode and arms the work timers. For credit the brand is cleared, so
    ''' OutputCompleteEvent records an empty brand. For electronic money it is "ElectronicMoney",
    ''' which makes OutputCompleteEvent record the terminal's CurrentService instead.
    ''' </summary>
    Private Sub btnKAISHI_Click(sender As Object, e As EventArgs) Handles btnKAISHI.Click
        Select Case FENRADOR_KESSAI_MODE
            Case "クレジット"
                FENRADOR_KESSAI_BRAND = ""
            Case "電子マネー"
                FENRADOR_KESSAI_BRAND = "ElectronicMoney"
            Case "ＱＲコード"
                ' Only a QR sale clears the brand here. A QR cancel keeps it, and timKESSAI sends
                ' the fixed ServiceName "QRPayment" for cancels in any case.
                If FENRADOR_KESSAI_KINOU = "売上" Then
                    FENRADOR_KESSAI_BRAND = ""
                End If
            Case "マルチ決済端末日計処理"
            ' An unknown mode leaves both timers unarmed, so nothing is sent to the terminal.
            Case Else
                Exit Sub
        End Select

        frm37Fenrador_RET = ""
        Me.timKESSAI.Enabled = True
        Me.timERROR.Enabled = True
    End Sub

    ''' <summary>
    ''' Each brand button stores the ServiceName that timKESSAI passes to the terminal in a QR sale.
    ''' Each keeps focus on txtQRCODE so the next scan lands there, and then calls SELECT_BRAND to
    ''' lock the other buttons and prompt for the scan.
    ''' </summary>
    Private Sub btnPAYPAY_Click(sender As Object, e As EventArgs) Handles btnPAYPAY.Click
        FENRADOR_KESSAI_BRAND = "PayPay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    Private Sub btnRAKUTEN_Click(sender As Object, e As EventArgs) Handles btnRAKUTEN.Click
        FENRADOR_KESSAI_BRAND = "RakutenPay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    Private Sub btnDBARAI_Click(sender As Object, e As EventArgs) Handles btnDBARAI.Click
        FENRADOR_KESSAI_BRAND = "dPay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    Private Sub btnMELPAY_Click(sender As Object, e As EventArgs) Handles btnMELPAY.Click
        FENRADOR_KESSAI_BRAND = "Merpay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    Private Sub btnAUPAY_Click(sender As Object, e As EventArgs) Handles btnAUPAY.Click
        FENRADOR_KESSAI_BRAND = "auPay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    Private Sub btnLINEPAY_Click(sender As Object, e As EventArgs) Handles btnLINEPAY.Click
        FENRADOR_KESSAI_BRAND = "LINEPay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    Private Sub btnWECHATPAY_Click(sender As Object, e As EventArgs) Handles btnWECHATPAY.Click
        FENRADOR_KESSAI_BRAND = "WeChatPay"
        Me.txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub
    ''' <summary>
    ''' Switches the screen from brand choice to scanning. The previous scan text and error are
    ''' cleared, so a new Enter sends only what is scanned after this point.
    ''' </summary>
    Private Sub SELECT_BRAND()
        QRCODE_BUTTON_SELECT(False)
        Me.lblMSG1.Text = "スマートホンに表示して頂いたバーコードを"
        Me.lblMSG2.Text = "バーコードリーダーで読取ってください。"
        Me.lblMSG3.Text = ""
        Me.txtQRCODE.Text = ""
        Me.lblERRMSG.Text = ""
    End Sub
    ''' <summary>
    ''' Sets the five fixed brand buttons to KUBUN and then re-enables the one matching the current
    ''' brand. For example, with KUBUN False and brand "dPay", all five are disabled and then
    ''' btnDBARAI is enabled again. btnLINEPAY and btnWECHATPAY are not touched here.
    ''' </summary>
    Private Sub QRCODE_BUTTON_SELECT(ByVal KUBUN As Boolean)
        TraceOut("QRCODE_BUTTON_SELECT:" & FENRADOR_KESSAI_BRAND, 0)
        Me.btnPAYPAY.Enabled = KUBUN
        Me.btnRAKUTEN.Enabled = KUBUN
        Me.btnDBARAI.Enabled = KUBUN
        Me.btnMELPAY.Enabled = KUBUN
        Me.btnAUPAY.Enabled = KUBUN
        Select Case FENRADOR_KESSAI_BRAND
            Case "PayPay"
                Me.btnPAYPAY.Enabled = True
            Case "RakutenPay"
                Me.btnRAKUTEN.Enabled = True
            Case "dPay"
                Me.btnDBARAI.Enabled = True
            Case "Merpay"
                Me.btnMELPAY.Enabled = True
            Case "auPay"
                Me.btnAUPAY.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' A scan is treated as complete when the Enter character arrives. Other keystrokes are left to
    ''' the text box and build up the scanned text.
    ''' </summary>
    Private Sub txtQRCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQRCODE.KeyPress
        If e.KeyChar = vbCr Then
            ' Marks Enter as handled so the text box does nothing further with it.
            e.Handled = True
            Me.lblERRMSG.Text = ""
            ' The brand becomes empty after timERROR handles an error, after timCHECK, and after
            ' timTIMEOUT, so a brand must be chosen again before the next scan.
            If FENRADOR_KESSAI_BRAND = "" Then
                Me.lblERRMSG.Text = "決済するブランドを選択してください。"
                Exit Sub
            End If

            ' An empty scan is ignored without a message.
            If Me.txtQRCODE.Text <> "" Then
                TraceOut("QRCODE READ:" & Me.txtQRCODE.Text, 0)
                frm37Fenrador_RET = ""
                ' Clears the error code left by an earlier ErrorEvent so it cannot be mistaken for
                ' the outcome of this attempt.
                D_VCAT.ERRCD = 0
                Me.timKESSAI.Enabled = True
                Me.timERROR.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The click and Enter handlers only set frm37Fenrador_RET to "" and arm this timer and timERROR.
    ''' The terminal work runs on the next tick, after the handler has returned. The timer disables
    ''' itself first so one arming gives exactly one run.
    ''' </summary>
    Private Sub timKESSAI_Tick(sender As Object, e As EventArgs) Handles timKESSAI.Tick
        Me.timKESSAI.Enabled = False
        Dim RET As Integer = 0
        ' Starting at 0 means the Finally block acts only on a code returned in this run. If
        ' DEVICE_OPEN fails twice the code stays 0, and Finally does nothing.
        FENRADOR_KESSAI_RET = 0
        Try

            Me.lblERRMSG.Text = "Vesca端末で操作中です。（Vesca端末の操作が終わるまでレジは操作できません）"
            ' Buttons stay disabled while the terminal works. They are enabled again by the
            ' Finally block on a non-zero code, by each failure path in DEVICE_OPEN, and by
            ' timERROR after an ErrorEvent.
            BUTTON_ENABLED(False)
            ' A failed open is retried once, with the busy message restored because DEVICE_OPEN
            ' overwrites the label on failure.
            If DEVICE_OPEN() = False Then
                Me.lblERRMSG.Text = "Vesca端末で操作中です。（Vesca端末の操作が終わるまでレジは操作できません）"
                TraceOut(lblERRMSG.Text, 0)
                If DEVICE_OPEN() = False Then
                    Exit Sub
                End If
            End If

            ' The number from GET_RECEIPT_NO is the sequence argument for every terminal call
            ' below, and it appears in the trace of each call.
            Dim seq As Integer = mod72MPOSDAT.GET_RECEIPT_NO(40, False)

            AxOP.TrainingMode = False
            RET = AxOP.SetParameterInformation("POSTransactionID", "012345678912345")
            RET = AxOP.SetParameterInformation("lang", "ja")

            TraceOut("FENRADOR_KESSAI_MODE =" & FENRADOR_KESSAI_MODE, 0)
            TraceOut("FENRADOR_KESSAI_KINOU=" & FENRADOR_KESSAI_KINOU, 0)
            Select Case FENRADOR_KESSAI_MODE
                Case "クレジット"
                    AxOP.PaymentMedia = 1
                    Select Case FENRADOR_KESSAI_KINOU
                        Case "売上"
                            TraceOut("AuthorizeSales(" & seq & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            ' The code returned by each call is stored in FENRADOR_KESSAI_RET. A
                            ' non-zero code is handled in Finally, and 0 leaves the outcome to the
                            ' AxOP event handlers.
                            FENRADOR_KESSAI_RET = AxOP.AuthorizeSales(seq, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)
                        Case "事前承認"
                            TraceOut("AuthorizePreSales(" & seq & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.AuthorizePreSales(seq, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)
                        Case "取消"
                            ' A credit refund identifies the original sale by parameters set
                            ' before AuthorizeRefund: its date and slip number from
                            ' FENRADOR_KESSAI_DATE and FENRADOR_KESSAI_SLIPNO.
                            AxOP.SetParameterInformation("Type", "ManualRefund")
                            AxOP.SetParameterInformation("Date", FENRADOR_KESSAI_DATE)
                            AxOP.SetParameterInformation("SlipNumber", FENRADOR_KESSAI_SLIPNO)
                            TraceOut("AuthorizeRefund(" & seq & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.AuthorizeRefund(seq, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)
                        Case Else
                            Me.lblERRMSG.Text = "クレジット　機能指定エラー"
                            ' 999 is not one of the codes FENRADOR_ERRMSG knows, so the Finally block
                            ' replaces this text with "999 不明なエラーです".
                            FENRADOR_KESSAI_RET = 999
                    End Select
                Case "電子マネー"
                    AxOP.PaymentMedia = 1
                    ' The electronic-money calls take only a sequence number and timeout, so the
                    ' amount and service are passed beforehand as parameters.
                    RET = AxOP.SetParameterInformation("Amount", FENRADOR_KESSAI_AMOUNT)
                    RET = AxOP.SetParameterInformation("ServiceName", FENRADOR_KESSAI_BRAND)
                    RET = AxOP.SetParameterInformation("termDealNumber", 123456)

                    Select Case FENRADOR_KESSAI_KINOU
                        Case "チャージ"
                            TraceOut("AddValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.AddValue(seq, FENRADOR_KESSAI_TIMOUT)
                        Case "売上"
                            TraceOut("SubtractValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.SubtractValue(seq, FENRADOR_KESSAI_TIMOUT)

                        Case "直前取消"
                            TraceOut("CancelValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.CancelValue(seq, FENRADOR_KESSAI_TIMOUT)

                        Case "残高照会"
                            TraceOut("ReadValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.ReadValue(seq, FENRADOR_KESSAI_TIMOUT)
                        Case Else
                            Me.lblERRMSG.Text = "電子マネー　機能指定エラー"
                            FENRADOR_KESSAI_RET = 999
                    End Select
                Case "ＱＲコード"
                    Select Case FENRADOR_KESSAI_KINOU
                        Case "売上"
                            TraceOut("ServiceName   =" & FENRADOR_KESSAI_BRAND, 0)
                            TraceOut("Amount        =" & FENRADOR_KESSAI_AMOUNT, 0)
                            TraceOut("qrCode        =" & Me.txtQRCODE.Text, 0)
                            ' The scanned text is sent as the code in customer-presented mode
                            ' ("CPM"), which matches the prompt asking the customer to show a code
                            ' for the reader.
                            RET = AxOP.SetParameterInformation("ServiceName", FENRADOR_KESSAI_BRAND)
                            RET = AxOP.SetParameterInformation("Amount", FENRADOR_KESSAI_AMOUNT)
                            RET = AxOP.SetParameterInformation("qrCode", Me.txtQRCODE.Text)
                            RET = AxOP.SetParameterInformation("qrCodeMode", "CPM")
                            RET = AxOP.SetParameterInformation("validTime", "5")

                            TraceOut("SubtractValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.SubtractValue(seq, FENRADOR_KESSAI_TIMOUT)
                        Case "取消"
                            ' A QR cancel reuses the settled amount and transaction number that an
                            ' earlier event handler stored in D_VCAT.D0090 and D_VCAT.D0140, so
                            ' those must still describe the sale being cancelled.
                            AxOP.Amount = D_VCAT.D0090
                            RET = AxOP.SetParameterInformation("ServiceName", "QRPayment")
                            RET = AxOP.SetParameterInformation("cancelType", "2")
                            RET = AxOP.SetParameterInformation("cancelTransactionNumber", D_VCAT.D0140)
                            TraceOut("CancelValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.CancelValue(seq, FENRADOR_KESSAI_TIMOUT)
                        Case Else
                            Me.lblERRMSG.Text = "QRｺｰﾄﾞ決済　機能指定エラー"
                            FENRADOR_KESSAI_RET = 999
                    End Select
                Case "マルチ決済端末日計処理"
                    Dim TYPEKBN As Integer = 1
                    Dim BRANKBN As Integer = 2
                    Dim DATAKBN As Integer = -1

                    AxOP.TrainingMode = False
                    ' Daily totals run with no payment media defined. The value returned by
                    ' AccessDailyLog is assigned to FENRADOR_KESSAI_RET.
                    AxOP.PaymentMedia = CAT_MEDIA_NONDEFINE
                    ' TYPEKBN is given both as the "Type" parameter and as the first argument of
                    ' AccessDailyLog.
                    AxOP.SetParameterInformation("Type", TYPEKBN)
                    FENRADOR_KESSAI_RET = AxOP.AccessDailyLog(TYPEKBN, BRANKBN, DATAKBN)


            End Select

        Finally
            ' A code of 0 leaves the device open and claimed for the event handlers and timERROR.
            ' Any other code shows a message, releases and closes the device, and clears
            ' FENRADOR_OPEN_CLAIM so the next attempt opens it afresh.
            If FENRADOR_KESSAI_RET <> 0 Then
                Select Case FENRADOR_KESSAI_RET
                    ' Codes 113 and 114 clear the label and start timCHECK, which beeps and asks
                    ' the operator to check the terminal's standby screen.
                    Case 113, 114
                        Me.lblERRMSG.Text = ""
                        Me.timCHECK.Enabled = True
                    Case Else
                        ' Other codes are shown with their text; for example, 112 appears as "112
                        ' 指定されたTimeoutミリ秒の間に応答がありません".
                        Me.lblERRMSG.Text = FENRADOR_KESSAI_RET & " " & FENRADOR_ERRMSG(FENRADOR_KESSAI_RET)
                End Select
                TraceOut(lblERRMSG.Text, 0)
                BUTTON_ENABLED(True)

                RET = AxOP.ReleaseDevice()
                If RET <> 0 Then
                    TraceOut("ReleaseDevice STS=" & RET, 0)
                End If
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("Close STS=" & RET, 0)
                End If
                FENRADOR_OPEN_CLAIM = 0
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Opens and claims the terminal, reusing an existing claim, and returns True only when the
    ''' device is claimed. Each failure shows a message, enables the buttons, closes the device and
    ''' returns False.
    ''' </summary>
    Private Function DEVICE_OPEN() As Boolean
        Try
            DEVICE_OPEN = False
            ' The 8000 ms timeout set here is also the timeout passed to every terminal call in
            ' timKESSAI, because timKESSAI calls this function first.
            FENRADOR_KESSAI_TIMOUT = 8000

            TraceOut("■■Vasca処理<開始>■■", 0)

            ' Once claimed, the device is reused without reopening. FENRADOR_OPEN_CLAIM must be set
            ' back to 0 wherever the device is closed.
            If FENRADOR_OPEN_CLAIM = 1 Then
                DEVICE_OPEN = True
                Exit Function
            End If

            '■Fenrador　AxOP.Open
            Dim RET As Integer

            TraceOut("AxOP.Open", 0)
            ' Any non-zero return from Open is shown with its FENRADOR_ERRMSG text, and Close is
            ' still called before returning False.
            RET = AxOP.Open("Fenrador.CAT.001")
            If RET <> 0 Then
                Me.lblERRMSG.Text = "AxOP.Open Error " & RET & " " & FENRADOR_ERRMSG(RET)
                TraceOut(lblERRMSG.Text, 0)
                BUTTON_ENABLED(True)

                TraceOut("AxOP.Close", 0)
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("AxOP.Close Error " & RET & " " & FENRADOR_ERRMSG(RET), 0)
                End If
                Exit Function
            End If
            '■Fenrador　AxOP.ComPort

            If FENRADOR_CONECT_MODE = 0 Then
                If M_SYSF_TB(78).PARA1 = "" Then
                    Me.lblERRMSG.Text = "シリアルポートが設定されていません"
                    TraceOut(lblERRMSG.Text, 0)
                    BUTTON_ENABLED(True)
                    RET = AxOP.Close()
                    If RET <> 0 Then
                        TraceOut("Close Error " & RET & " " & FENRADOR_ERRMSG(RET), 0)
                    End If
                    Exit Function
                End If
                Dim COM As String = ""
                ' The configured name must equal one of the ports present on the machine. With
                ' "COM3" configured and ports COM1 and COM3 present, COM becomes "COM3". With only
                ' COM1 present, COM stays empty and the error below is shown.
                For Each stCOM As String In My.Computer.Ports.SerialPortNames
                    If stCOM = M_SYSF_TB(78).PARA1 Then
                        COM = M_SYSF_TB(78).PARA1
                        Exit For
                    End If

                Next

                If COM = "" Then
                    Me.lblERRMSG.Text = "設定したシリアルポートに接続されていません"
                    TraceOut(lblERRMSG.Text, 0)
                    BUTTON_ENABLED(True)
                    RET = AxOP.Close()
                    If RET <> 0 Then
                        TraceOut("Close Error " & RET & " " & FENRADOR_ERRMSG(RET), 0)
                    End If
                    Exit Function
                End If
                AxOP.ComPort = COM
                TraceOut("COM PORT:" & COM, 0)

            ElseIf FENRADOR_CONECT_MODE = 1 Then
                TraceOut("FENRADOR_CONECT_MODE = 1", 0)
                AxOP.TCP_Addr = M_SYSF_TB(78).PARA3
                AxOP.TCP_PortNo = 3647
                TraceOut("AxOP.TCP_Addr  :" & M_SYSF_TB(78).PARA3, 0)
                TraceOut("AxOP.TCP_PortNo:3647", 0)
            Else
                ' This path closes the device and returns False.
                Me.lblERRMSG.Text = "通信インターフェイス区分が不正です（" & FENRADOR_CONECT_MODE & "）"
                TraceOut(lblERRMSG.Text, 0)
                BUTTON_ENABLED(True)
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("Close Error " & RET & " " & FENRADOR_ERRMSG(RET), 0)
                End If
                Exit Function
            End If

            '■Fenrador　AxOP.ClaimDevice
            TraceOut("AxOP.ClaimDevice", 0)
            ' ClaimDevice waits up to FENRADOR_KESSAI_TIMOUT milliseconds.
            RET = AxOP.ClaimDevice(FENRADOR_KESSAI_TIMOUT)
            If RET <> 0 Then
                Me.lblERRMSG.Text = "AxOP.ClaimDevice Error STS=" & RET & " " & FENRADOR_ERRMSG(RET)
                TraceOut(lblERRMSG.Text, 0)
                BUTTON_ENABLED(True)

                TraceOut("AxOP.ReleaseDevice", 0)
                ' After a failed claim the device is released. If release fails too, a modal
                ' confirmation tells the operator the terminal cannot accept commands before the
                ' device is closed.
                RET = AxOP.ReleaseDevice()
                If RET <> 0 Then
                    TraceOut("AxOP.ReleaseDevice STS=" & RET & " " & FENRADOR_ERRMSG(RET), 0)

                    frm91KAKUNIN_TITLE = "確認"
                    frm91KAKUNIN_MSG1 = "決済端末がコマンドを受け付けられない状態です。"
                    frm91KAKUNIN_MSG2 = "決済端末がメインメニューの場合はＯＮレジの操作を"
                    frm91KAKUNIN_MSG3 = "中止してパソコンを再起動してください。"
                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                    Dim frm01 As New frm01BACKFORM
                    frm01.ShowDialog()

                End If

                TraceOut("AxOP.Close", 0)
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("AxOP.Close STS=" & RET & " " & FENRADOR_ERRMSG(RET), 0)
                End If
                Exit Function
            End If

            ' FENRADOR_OPEN_CLAIM is set only after a successful claim, so later calls reuse the
            ' device without reopening it.
            DEVICE_OPEN = True
            FENRADOR_OPEN_CLAIM = 1

        Catch ex As Exception
            ' An exception leaves the result False, because it was set False at the start.
            ERROR_MESSAGE(Me.Name, "DEVICE OPEN", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Maps the standard OPOS result codes 101 to 114 to Japanese messages. Every other value,
    ''' including 999, gives "不明なエラーです".
    ''' </summary>
    Private Function FENRADOR_ERRMSG(intERRCODE As Integer) As String
        Select Case intERRCODE
            Case 101
                FENRADOR_ERRMSG = "Openしていません"
            Case 102
                FENRADOR_ERRMSG = "Claimしました"
            Case 103
                FENRADOR_ERRMSG = "Claimしていません"
            Case 104
                FENRADOR_ERRMSG = "サービスがありません"
            Case 105
                FENRADOR_ERRMSG = "無効化されました"
            Case 106
                FENRADOR_ERRMSG = "無効な入力もしくはパラメータエラーです"
            Case 107
                FENRADOR_ERRMSG = "ハードウェアがありません"
            Case 108
                FENRADOR_ERRMSG = "オフラインです"
            Case 109
                FENRADOR_ERRMSG = "指定値が存在していません"
            Case 110
                FENRADOR_ERRMSG = "指定値が存在しています"
            Case 111
                FENRADOR_ERRMSG = "致命的なエラーが発生しました"
            Case 112
                FENRADOR_ERRMSG = "指定されたTimeoutミリ秒の間に応答がありません"
            Case 113
                FENRADOR_ERRMSG = "デバイスが現在コマンドを受け付けられません"
            Case 114
                FENRADOR_ERRMSG = "拡張エラーを示します"
            Case Else
                FENRADOR_ERRMSG = "不明なエラーです"
        End Select
    End Function
    ''' <summary>
    ''' Enables or disables the start, cancel and five fixed brand buttons together. btnLINEPAY and
    ''' btnWECHATPAY are not included.
    ''' </summary>
    Private Sub BUTTON_ENABLED(ByVal KUBUN As Boolean)
        Try
            Me.btnKAISHI.Enabled = KUBUN
            Me.btnPAYPAY.Enabled = KUBUN
            Me.btnRAKUTEN.Enabled = KUBUN
            Me.btnDBARAI.Enabled = KUBUN
            Me.btnMELPAY.Enabled = KUBUN
            Me.btnAUPAY.Enabled = KUBUN
            Me.btnCANCEL.Enabled = KUBUN
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "BUTTON_ENABLED", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the completed transaction's details from the terminal into D_VCAT. Later cancels and
    ''' the credit-cancel prompt read those fields.
    ''' </summary>
    Private Sub AxOP_OutputCompleteEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_OutputCompleteEventEvent) Handles AxOP.OutputCompleteEvent
        Try
            TraceOut("AxOP_OutputCompleteEvent", 0)
            D_VCAT.D0040 = FENRADOR_KESSAI_MODE
            TraceOut("D_VCAT.D0040 = " & FENRADOR_KESSAI_MODE, 0)
            ' For electronic money the brand reported by the terminal is recorded. Otherwise the
            ' brand chosen on this form is recorded, which is an empty string for credit.
            If FENRADOR_KESSAI_BRAND = "ElectronicMoney" Then
                D_VCAT.D0050 = AxOP.CurrentService
            Else
                D_VCAT.D0050 = FENRADOR_KESSAI_BRAND
            End If
            TraceOut("D_VCAT.D0050 = " & AxOP.CurrentService, 0)
            D_VCAT.D0055 = FENRADOR_KESSAI_KINOU
            TraceOut("D_VCAT.D0055 = " & FENRADOR_KESSAI_KINOU, 0)
            D_VCAT.D0060 = AxOP.SequenceNumber
            TraceOut("D_VCAT.D0060 = " & AxOP.SequenceNumber, 0)
            D_VCAT.D0070 = AxOP.PaymentMedia
            TraceOut("D_VCAT.D0070 = " & AxOP.PaymentMedia, 0)
            D_VCAT.D0080 = AxOP.AccountNumber
            TraceOut("D_VCAT.D0080 = " & AxOP.AccountNumber, 0)
            D_VCAT.D0090 = AxOP.SettledAmount
            TraceOut("D_VCAT.D0090 = " & AxOP.SettledAmount, 0)
            D_VCAT.D0100 = AxOP.ApprovalCode
            TraceOut("D_VCAT.D0100 = " & AxOP.ApprovalCode, 0)
            D_VCAT.D0110 = AxOP.CardCompanyID
            TraceOut("D_VCAT.D0110 = " & AxOP.CardCompanyID, 0)
            D_VCAT.D0120 = AxOP.CenterResultCode
            TraceOut("D_VCAT.D0120 = " & AxOP.CenterResultCode, 0)
            D_VCAT.D0130 = AxOP.SlipNumber
            TraceOut("D_VCAT.D0130 = " & AxOP.SlipNumber, 0)
            D_VCAT.D0140 = AxOP.TransactionNumber
            TraceOut("D_VCAT.D0140 = " & AxOP.TransactionNumber, 0)
            D_VCAT.D0150 = AxOP.TransactionType
            TraceOut("D_VCAT.D0150 = " & AxOP.TransactionType, 0)

            D_VCAT.D0160 = AxOP.ProcessDate
            TraceOut("D_VCAT.D0160 = " & AxOP.ProcessDate, 0)
            D_VCAT.D0170 = AxOP.TerminalID
            TraceOut("D_VCAT.D0170 = " & AxOP.TerminalID, 0)
        Catch ex As AccessViolationException
            ERROR_MESSAGE("AxOP_OutputCompleteEvent", "AccessViolationException", ex.Message)
        Catch ex As Exception
            ERROR_MESSAGE("AxOP_OutputCompleteEvent", "Exception", ex.Message)
        End Try

        ' Set after the Try block, so timERROR sees completion even if copying a field throws.
        frm37Fenrador_RET = "KANRYO"
    End Sub

    ''' <summary>
    ''' Records the failed transaction's details and error codes in D_VCAT, chooses an operator
    ''' message, and marks the result "ERROR" for timERROR.
    ''' </summary>
    Private Sub AxOP_ErrorEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_ErrorEventEvent) Handles AxOP.ErrorEvent
        Try
            TraceOut("AxOP_ErrorEvent", 0)
            ' Clearing the error response first keeps it cleared even if an exception skips the
            ' assignment at the end of the handler.
            e.pErrorResponse = OposCAT_SO.OposCATConstControl.OPOS_ER_CLEAR
            D_VCAT.D0040 = FENRADOR_KESSAI_MODE
            ' The chosen brand is stored first. For electronic money it is replaced by the
            ' terminal's CurrentService below.
            D_VCAT.D0050 = FENRADOR_KESSAI_BRAND
            D_VCAT.D0055 = FENRADOR_KESSAI_KINOU
            TraceOut("SequenceNumber    :" & AxOP.SequenceNumber, 0)
            TraceOut("PaymentMedia      :" & AxOP.PaymentMedia, 0)
            TraceOut("CurrentService    :" & AxOP.CurrentService, 0)
            TraceOut("AccountNumber     :" & AxOP.AccountNumber, 0)
            TraceOut("SettledAmount     :" & AxOP.SettledAmount, 0)
            TraceOut("ApprovalCode      :" & AxOP.ApprovalCode, 0)
            TraceOut("CardCompanyID     :" & AxOP.CardCompanyID, 0)
            TraceOut("CenterResultCode  :" & AxOP.CenterResultCode, 0)
            TraceOut("SlipNumber        :" & AxOP.SlipNumber, 0)
            TraceOut("TransactionNumber :" & AxOP.TransactionNumber, 0)
            TraceOut("TransactionType   :" & AxOP.TransactionType, 0)
            TraceOut("ResponseCode      :" & AxOP.ResponseCode, 0)
            TraceOut("ResultCode        :" & AxOP.ResultCode, 0)
            TraceOut("ResultCodeExtended:" & AxOP.ResultCodeExtended, 0)
            TraceOut("ErrorCode         :" & AxOP.ErrorCode, 0)
            TraceOut("ErrorCodeExtended :" & AxOP.ErrorCodeExtended, 0)
            TraceOut("Errorcodedetail   :" & AxOP.Errorcodedetail, 0)
            TraceOut("Message           :" & AxOP.Message, 0)
            D_VCAT.D0060 = AxOP.SequenceNumber
            D_VCAT.D0070 = AxOP.PaymentMedia

            Select Case FENRADOR_KESSAI_MODE
                Case "電子マネー"
                    D_VCAT.D0050 = AxOP.CurrentService
            End Select
            D_VCAT.D0080 = AxOP.AccountNumber
            D_VCAT.D0090 = AxOP.SettledAmount
            D_VCAT.D0100 = AxOP.ApprovalCode
            D_VCAT.D0110 = AxOP.CardCompanyID
            D_VCAT.D0120 = AxOP.CenterResultCode
            D_VCAT.D0130 = AxOP.SlipNumber
            D_VCAT.D0140 = AxOP.TransactionNumber
            D_VCAT.D0150 = AxOP.TransactionType

            ' The response, result and error codes are kept in D_VCAT. timERROR reads ERRDE to
            ' decide on the follow-up dialog.
            D_VCAT.OUTOU = AxOP.ResponseCode
            D_VCAT.KEKKA = AxOP.ResultCode
            D_VCAT.KEKEX = AxOP.ResultCodeExtended
            D_VCAT.ERRCD = AxOP.ErrorCode
            D_VCAT.ERREX = AxOP.ErrorCodeExtended
            D_VCAT.ERRDE = AxOP.Errorcodedetail
            D_VCAT.MESGE = AxOP.Message
            TraceOut("Fenrador Error ResponseCode=" & D_VCAT.OUTOU, 0)
            ' For response code "0140", F9 is sent to the active window with SendKeys.SendWait,
            ' and no error text is set on that path.
            If D_VCAT.OUTOU = "0140" Then
                TraceOut("Send Key F9", 0)
                SendKeys.SendWait("{F9}")
            Else
                TraceOut("Fenrador Error ResultCode=" & D_VCAT.KEKKA & " ResultCodeExtended=" & D_VCAT.KEKEX, 0)
                TraceOut("Fenrador Error ErrorCode=" & D_VCAT.ERRCD & " ErrorCodeExtended=" & D_VCAT.ERREX & " Errorcodedetail=" & D_VCAT.ERRDE, 0)
                ' Without a terminal message, the label shows the OPOS code and its text, with the
                ' extended code and detail appended for 114. For example: "114 拡張エラーを示します
                ' Extended=… detail=…".
                If D_VCAT.MESGE = "" Then
                    Me.lblERRMSG.Text = FENRADOR_ERRMSG(D_VCAT.ERRCD)
                    Me.lblERRMSG.Text = D_VCAT.ERRCD & " " & FENRADOR_ERRMSG(D_VCAT.ERRCD)
                    If D_VCAT.ERRCD = 114 Then      '拡張エラー（ResultCode：12,ErrorCode：114）の場合
                        '決済する媒体が正しくない
                        Me.lblERRMSG.Text &= " Extended=" & D_VCAT.ERREX & " detail=" & D_VCAT.ERRDE
                    End If
                Else
                    TraceOut("Fenrador Error Message=" & D_VCAT.MESGE, 0)
                    ' The terminal's own message is shown first and is replaced only for detail
                    ' codes recognised below. Any other code keeps the terminal's text.
                    Me.lblERRMSG.Text = D_VCAT.MESGE
                    Select Case FENRADOR_KESSAI_MODE
                        Case "電子マネー"

                            ' Detail codes are read by position. For "TF06X403", characters 1-2
                            ' are "TF", 3-4 are "06" and 6-8 are "403". CInt throws if characters
                            ' 6-8 are not digits, and the Catch then logs it.
                            If Mid(D_VCAT.ERRDE, 1, 2) = "TF" Then

                                ' Codes 403, 409, 503 and 504 are replaced only when characters 3
                                ' to 4 are "06". For example, "TF01X403" keeps the terminal's
                                ' message, while 203, 401 and 801 to 803 are replaced whatever
                                ' those characters are.
                                Select Case CInt(Mid(D_VCAT.ERRDE, 6, 3))
                                    Case 203
                                        'E203 通信エラーが発生しました。 
                                        '通信エラー発生時、事業者側は同じ取引をやり直してください
                                        Me.lblERRMSG.Text = "[E203] 通信エラーが発生しました。"

                                    Case 401
                                        Me.lblERRMSG.Text = "[E401] 残高不足です。　チャージしてから再度取引、または別の方法にて取引を実施して" &
                                                        vbCrLf & "ください。"
                                    Case 403
                                        ' E403 エラーの場合、事業者側で05分類メニューから選択したブランド種別をもう一度選び、
                                        ', ’ 利用してください’ というメッセージが表示されたら、お客様にその ブランドに対応した
                                        ',取引を継続するよう案内してください。
                                        If Mid(D_VCAT.ERRDE, 3, 2) = "06" Then
                                            Me.lblERRMSG.Text = "[E403] 選択したブランドに対応したカードをかざしてください。"
                                        End If
                                    Case 409
                                        'E409 WAON カードが登録できない状態です。
                                        '※電子マネーとしてはご利用いただけます
                                        If Mid(D_VCAT.ERRDE, 3, 2) = "06" Then
                                            Me.lblERRMSG.Text = "[E409] このカードはご利用できません。　カード裏面のＷＡＯＮの各コールセンターに" &
                                                            vbCrLf & "お問い合わせください。"
                                        End If

                                    Case 503

                                        If Mid(D_VCAT.ERRDE, 3, 2) = "06" Then
                                            Me.lblERRMSG.Text = "[E503] このカードはご利用できません。　カード裏面のＷＡＯＮの各コールセンターに" &
                                                            vbCrLf & "お問い合わせください。"
                                        End If
                                    Case 504

                                        If Mid(D_VCAT.ERRDE, 3, 2) = "06" Then
                                            Me.lblERRMSG.Text = "[E504] このカードはご利用できません。　カード裏面のＷＡＯＮの各コールセンターに" &
                                                            vbCrLf & "お問い合わせください。"
                                        End If
                                    Case 801
                                        Me.lblERRMSG.Text = "[E801] 処理未了エラーが発生しました。　所定の操作を行ってください。"
                                    Case 802
                                        Me.lblERRMSG.Text = "[E802] 処理未了エラーが発生しました。　所定の操作を行ってください。"
                                    Case 803
                                        Me.lblERRMSG.Text = "[E803] 処理未了エラーが発生しました。　所定の操作を行ってください。"
                                End Select
                            End If

                        Case "ＱＲコード"
                            ' Only the exact detail "SQE-04999" gets a custom message. Other
                            ' QR-code details keep the terminal's text.
                            Select Case D_VCAT.ERRDE
                                Case "SQE-04999"
                                    Me.lblERRMSG.Text = "[SQE-04999] 読取ったバーコードは選択したブランドのバーコードではありません。"
                            End Select
                    End Select

                    TraceOut(lblERRMSG.Text, 0)
                End If
            End If

            e.pErrorResponse = OposCAT_SO.OposCATConstControl.OPOS_ER_CLEAR
        Catch ex As AccessViolationException
            ERROR_MESSAGE("AxOP_ErrorEvent", "AccessViolationException", ex.Message)
        Catch ex As Exception
            ERROR_MESSAGE("AxOP_ErrorEvent", "Exception", ex.Message)
        End Try

        ' Set after the Try block, so timERROR handles the error even when reading the terminal's
        ' properties threw.
        frm37Fenrador_RET = "ERROR"
    End Sub
    Private Sub AxOP_DirectIOEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_DirectIOEventEvent) Handles AxOP.DirectIOEvent

    End Sub

    Private Sub AxOP_StatusUpdateEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_StatusUpdateEventEvent) Handles AxOP.StatusUpdateEvent

    End Sub

    ''' <summary>
    ''' When it fires, this timer clears the brand, enables the buttons and reports that the
    ''' terminal did not answer.
    ''' </summary>
    Private Sub timTIMEOUT_Tick(sender As Object, e As EventArgs) Handles timTIMEOUT.Tick
        Me.timTIMEOUT.Enabled = False
        FENRADOR_KESSAI_BRAND = ""
        BUTTON_ENABLED(True)
        Me.lblERRMSG.Text = "端末から応答がありません（タイムアウト）"
        TraceOut(lblERRMSG.Text, 0)
    End Sub

    ''' <summary>
    ''' Polls frm37Fenrador_RET once a second (Interval 1000), which the two AxOP event handlers set.
    ''' Any other value, including "", leaves the timer running, so it must be reset before each
    ''' arming or a stale result is picked up at once.
    ''' </summary>
    Private Sub timERROR_Tick(sender As Object, e As EventArgs) Handles timERROR.Tick
        Try
            ' On completion the device is released and closed and the form closes.
            ' FENRADOR_OPEN_CLAIM is not cleared here; Load sets it to 0 the next time the form
            ' opens.
            If frm37Fenrador_RET = "KANRYO" Then
                Me.timERROR.Enabled = False
                Dim RET As Integer = 0
                RET = AxOP.ReleaseDevice()
                If RET <> 0 Then
                    TraceOut("ReleaseDevice STS=" & RET, 0)
                End If
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("Close STS=" & RET, 0)
                End If

                Close()

            ElseIf frm37Fenrador_RET = "ERROR" Then
                Me.timERROR.Enabled = False
                Dim RET As Integer = 0
                RET = AxOP.ReleaseDevice()
                If RET <> 0 Then
                    TraceOut("ReleaseDevice STS=" & RET, 0)
                End If
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("Close STS=" & RET, 0)
                End If
                ' The device was closed above, so the claim flag is cleared and the next start
                ' performs a full Open and ClaimDevice.
                FENRADOR_OPEN_CLAIM = 0

                Try
                    ' Characters 6 to 8 of the error detail select the follow-up. 801 to 803
                    ' always open frm37Vesca処理未了; 403 does so only in development mode. If that
                    ' dialog leaves frm37Fenrador_RET as "KANRYO", this form closes.
                    Select Case Mid(D_VCAT.ERRDE, 6, 3)
                        Case "801", "802", "803"
                            Dim Factive18 As New frm37Vesca処理未了
                            Factive18.ShowDialog()
                            If frm37Fenrador_RET = "KANRYO" Then
                                Me.Close()
                            End If
                            ' Reached when the dialog did not report completion, so the form stays
                            ' open with a cleared error line.
                            Me.lblERRMSG.Text = ""
                        Case "403"
                            If SYS_KAIHATSU_MODE = True Then
                                Dim Factive18 As New frm37Vesca処理未了
                                Factive18.ShowDialog()
                                If frm37Fenrador_RET = "KANRYO" Then
                                    Me.Close()
                                End If

                                Me.lblERRMSG.Text = ""
                            End If

                    End Select

                    ' Clearing the brand means a QR sale needs a brand button pressed again before
                    ' Enter is accepted.
                    FENRADOR_KESSAI_BRAND = ""
                    BUTTON_ENABLED(True)
                Catch ex As Exception
                    ERROR_MESSAGE(Me.Name, "timERROR_Tick", ex.Message)
                End Try

            End If
        Catch ex As AccessViolationException
            ERROR_MESSAGE("timERROR_Tick", "AccessViolationException", ex.Message)
        Catch ex As Exception
            ERROR_MESSAGE("timERROR_Tick", "Exception", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the help PDF for the current mode under the form's title. Other modes open nothing.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Select Case FENRADOR_KESSAI_MODE
            Case "クレジット"
                HELP_GAMEN(lblTITLE.Text, "H37C.pdf")
            Case "電子マネー"
                HELP_GAMEN(lblTITLE.Text, "H37E.pdf")
            Case "ＱＲコード"
                HELP_GAMEN(lblTITLE.Text, "H37Q.pdf")
            Case "マルチ決済端末日計処理"
                HELP_GAMEN(lblTITLE.Text, "H37N.pdf")
        End Select
    End Sub

    ''' <summary>
    ''' Releases and closes the device only if this form claimed it, then records "CANCEL" as the
    ''' result and closes the form.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Try
            If FENRADOR_OPEN_CLAIM = 1 Then
                Dim RET As Integer = 0
                RET = AxOP.ReleaseDevice()
                If RET <> 0 Then
                    TraceOut("ReleaseDevice STS=" & RET, 0)
                End If
                RET = AxOP.Close()
                If RET <> 0 Then
                    TraceOut("Close STS=" & RET, 0)
                End If
            End If
            ' FENRADOR_OPEN_CLAIM is not cleared here; Load resets it the next time the form
            ' opens.
            frm37Fenrador_RET = "CANCEL"
            Me.Close()
        Catch ex As Exception
            ERROR_MESSAGE("btnCANCEL_Click", "", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' One-shot timer started by the Finally block of timKESSAI for codes 113 and 114. It beeps,
    ''' clears the brand, and shows a modal notice that the previous terminal operation may still be
    ''' running.
    ''' </summary>
    Private Sub timCHECK_Tick(sender As Object, e As EventArgs) Handles timCHECK.Tick
        Me.timCHECK.Enabled = False
        mod20COMMON.SPKBEEP(4)
        FENRADOR_KESSAI_BRAND = ""
        frm91KAKUNIN_TITLE = "確認"
        frm91KAKUNIN_MSG1 = "決済端末がコマンドを受け付けられない状態です。"
        frm91KAKUNIN_MSG2 = "直前の操作が終わっていない可能性があります。"
        frm91KAKUNIN_MSG3 = "待受画面になっていることを確認してください。"
        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
        Dim frm01 As New frm01BACKFORM
        frm01.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the frm91KAKUNIN_* texts and names frm91KAKUNIN in SYS_BLACKBACK_FORM before showing
    ''' frm01BACKFORM modally. The same pattern is used in DEVICE_OPEN and timCHECK.
    ''' </summary>
    Private Sub btnFenrador_Support_Click(sender As Object, e As EventArgs) Handles btnFenrador_Support.Click
        '障害時の問合せ先
        'Vesca端末操作時のエラー、エラー解除方法
        frm91KAKUNIN_TITLE = "■■ 障害時の問合せ先 ■■"
        frm91KAKUNIN_MSG1 = "端末操作、端末エラー、決済状況の問合せ先"
        frm91KAKUNIN_MSG2 = "[端末操作・エラー] ﾍﾞｽｶｻﾎﾟｰﾄｾﾝﾀｰ：0120-224-100"
        frm91KAKUNIN_MSG3 = "[決済状況の確認]   SBPSｻﾎﾟｰﾄｾﾝﾀｰ：06-7222-3422"
        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
        Dim frm01 As New frm01BACKFORM
        frm01.ShowDialog()

    End Sub

    ''' <summary>
    ''' One-shot timer that disables itself and then runs the start-button handler once.
    ''' </summary>
    Private Sub timJIKKOU_Tick(sender As Object, e As EventArgs) Handles timJIKKOU.Tick
        Me.timJIKKOU.Enabled = False
        btnKAISHI_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Has no Handles clause and only forwards to btnCANCEL_Click, so it behaves exactly like the
    ''' cancel button.
    ''' </summary>
    Private Sub btnCANCEL2_Click(sender As Object, e As EventArgs)
        Call btnCANCEL_Click(sender, e)
    End Sub
End Class
