''' <summary>
''' Runs one card payment on the dranoNor terminal control, using the job and amount held in shared
''' DRANONOR_ globals, and reports the outcome through frm33pCAT_RET, frm33pCAT_OFFLINE,
''' DRANONOR_SUCCESS and the DRANONOR_*_RET structures. Load resets that state. The validity-check,
''' void and return jobs then press Next automatically; the sale job waits for the user to choose
''' lump sum, installments or revolving. Next validates the choice and calls CARD_READER_CONNECT,
''' which configures the control and calls Connect. From there the flow runs through its events:
''' OnConnected requests Authorize, OnMessage maps status text to images and flags, OnSuccess copies
''' the result fields and starts timCLOSE, and OnError records the failure. strJIKOU blocks
''' cancelling while a payment is in progress, and DRANONOR_METHOD_RET decides whether Cancel stops
''' the terminal, waits for timCLOSE or simply closes.
''' </summary>
Public Class frm33pCAT

    ''' <summary>
    ''' Holds the last numeric text accepted in txtKAISU, so txtKAISU_TextChanged can put it back
    ''' after a non-numeric entry; every payment-method click clears it.
    ''' </summary>
    Dim strKAISU As String
    ''' <summary>
    ''' Set to "1" from PIN completion until the payment finishes or timTIMEOUT fires; while it is
    ''' "1", btnCANCEL_Click refuses to cancel.
    ''' </summary>
    Dim strJIKOU As String = ""

    '******************************************************************************
    '* 処理概要/frm95pCAT_Load()
    '* 画面項目/* 変数説明/
    '* 備考/
    '******************************************************************************
    Private Sub frm95pCAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '**　倍率対応*************************
        If SYS_BAI_RITSU <> 1 Then
            ' When the display scale SYS_BAI_RITSU is not 1, the four button images are rescaled
            ' with Magnify and the form is resized against frm00MAIN; at scale 1 the designer
            ' sizes stay as they are.
            btnNEXT.Image = Magnify(btnNEXT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnRETRY.Image = Magnify(btnRETRY.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnEND.Image = Magnify(btnEND.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)

            Call resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        '************************************

        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        ' The caller's screen name is saved in SYS_FORM_NAME_SAV2 first, so frm33pCAT_FormClosing
        ' can restore it however this form closes.
        SYS_FORM_NAME = Me.Name

        TraceOut("クレジットカード払い　開始", 0)

        lblERRMSG.Text = ""

        DRANONOR_ONMESSAGE_RET.message = "カードリーダー接続中"
        TraceOut("カードリーダー接続中", 7)

        ' Cleared on every load; only btnNEXT_Click sets it to "1", and only on the offline path,
        ' so callers can tell an offline close from a terminal payment.
        frm33pCAT_OFFLINE = ""
        ' The installment ceiling is PARA3 of system table entry 75; the same value is the upper
        ' limit checked against txtKAISU in btnNEXT_Click.
        lblKAISU.Text = "（" & M_SYSF_TB(75).PARA3 & "回まで）"

        lblSYORI.Text = DRANONOR_JOB
        lblKINGAKU.Text = DRANONOR_AMOUNT.ToString("#,0")
        pnlHOHOU.Visible = True
        ' Each ON image is placed over its OFF image, so showing exactly one ON image marks the
        ' chosen method; lump sum is the default selection.
        picHOHOU1_ON.Top = picHOHOU1_OFF.Top
        picHOHOU2_ON.Top = picHOHOU2_OFF.Top
        picHOHOU3_ON.Top = picHOHOU3_OFF.Top
        picHOHOU1_ON.Visible = True
        picHOHOU2_ON.Visible = False
        picHOHOU3_ON.Visible = False
        pnlKAISU.Visible = False
        txtKAISU.Text = ""
        strKAISU = ""

        ' Reset so that only an Authorize success during this screen can set it to "OK".
        DRANONOR_SUCCESS = ""

        '*********** 有効性判定・取消・返品 なら自動開始
        Select Case DRANONOR_JOB
            Case "有効性判定", "取消", "返品"
                TraceOut("有効性判定, 取消, 返品　→　次へを自動クリック", 7)
                ' When D_DRANONOR.D0060 is 0, the method label is set to offline, so the automatic
                ' Next below closes the screen without contacting the terminal.
                If D_DRANONOR.D0060 = 0 Then
                    lblHOHOU.Text = "オフライン"
                End If
                ' These three jobs start with the default lump-sum choice and never show the
                ' method choice to the user; the sale job is not listed and waits for a manual
                ' Next.
                btnNEXT_Click(sender, e)

        End Select

    End Sub

    '******************************************************************************
    '* 処理概要/frm33pCAT_KeyDown()
    '* 画面項目/* 変数説明/
    '* 備考/
    '******************************************************************************
    Private Sub frm33pCAT_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Escape always routes to Cancel, which is how the ESC sent by dranoNor_OnMessage after
        ' completion reaches the close logic. Add and F12 press Next only while the method panel
        ' is visible, and Retry only while its button is visible.
        Select Case e.KeyData
            '*********** 中止ボタン  ******************************
            Case Keys.Escape
                Call btnCANCEL_Click(sender, e)
                Exit Sub
            Case Keys.Add, Keys.F12
                If pnlHOHOU.Visible = True Then
                    Call btnNEXT_Click(sender, e)
                End If
                If btnRETRY.Visible = True Then
                    Call btnRETRY_Click(sender, e)
                End If

        End Select

    End Sub

    Private Sub frm33pCAT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Puts back the screen name saved on load.
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2
    End Sub


    Private Sub btnNEXT_Click(sender As Object, e As EventArgs) Handles btnNEXT.Click

        ' The offline label comes either from load (D0060 = 0) or from double-clicking lblHOHOU;
        ' in that case the screen closes with frm33pCAT_RET = KANRYO and the offline flag set, and
        ' no terminal call is made.
        If lblHOHOU.Text = "オフライン" Then
            frm33pCAT_OFFLINE = "1"
            frm33pCAT_RET = "KANRYO" 'DRANONOR_CLOSEのために入れる
            Me.Close()
            Exit Sub
        End If

        lblERRMSG.Text = ""
        TraceOut("次へをクリック", 0)

        Try

            ' Method codes sent to the terminal are 10 for lump sum, 61 for installments with the
            ' entered count, and 80 for revolving; lump sum and revolving send a count of 0.
            If picHOHOU1_ON.Visible = True Then
                TraceOut("一括を選択", 7)
                DRANONOR_METHOD = 10
                DRANONOR_PTIMES = 0
            ElseIf picHOHOU2_ON.Visible = True Then
                TraceOut("分割を選択", 7)
                TraceOut("分割回数：" & txtKAISU.Text, 7)
                DRANONOR_METHOD = 61
                ' The checks run in order, and each failure leaves its text in lblERRMSG and
                ' returns with the method panel still shown. For example, with PARA3 = "24", an
                ' entry of 1 fails the minimum, 30 fails the maximum, and 12 becomes
                ' DRANONOR_PTIMES = 12.
                If txtKAISU.Text = "" Then
                    lblERRMSG.Text = "分割回数を入力してください"
                    TraceOut("エラーメッセージ：" & lblERRMSG.Text, 7)
                    Exit Sub

                ElseIf IsNumeric(txtKAISU.Text) = False Then
                    lblERRMSG.Text = "分割回数の値が不正です"
                    TraceOut("エラーメッセージ：" & lblERRMSG.Text, 7)
                    Exit Sub

                ElseIf CInt(txtKAISU.Text) < 2 Then
                    lblERRMSG.Text = "分割回数は２回以上を設定してください"
                    TraceOut("エラーメッセージ：" & lblERRMSG.Text, 7)
                    Exit Sub

                ElseIf CInt(txtKAISU.Text) > CInt(M_SYSF_TB(75).PARA3) Then
                    lblERRMSG.Text = "分割回数は" & M_SYSF_TB(75).PARA3 & "回までです"
                    TraceOut("エラーメッセージ：" & lblERRMSG.Text, 7)
                    Exit Sub

                End If
                DRANONOR_PTIMES = CInt(txtKAISU.Text)
            ElseIf picHOHOU3_ON.Visible = True Then
                TraceOut("リボを選択", 7)
                DRANONOR_METHOD = 80
                DRANONOR_PTIMES = 0
            End If

            TraceOut("*****開始ボタン押下************", 0)
            ' From here timXBTN keeps checking lblERRMSG for the terminal X-button text that
            ' dranoNor_OnError writes for code 1100.
            timXBTN.Enabled = True

            ' Hiding the panel also turns off the Add/F12 Next shortcut in frm33pCAT_KeyDown, so
            ' Next cannot start a second connection.
            pnlHOHOU.Visible = False
            ' btnDRANONOR takes over the method panel's area to show terminal progress images.
            btnDRANONOR.Top = pnlHOHOU.Top
            btnDRANONOR.Left = pnlHOHOU.Left
            btnDRANONOR.Width = pnlHOHOU.Width
            btnDRANONOR.Height = pnlHOHOU.Height

            btnDRANONOR.Visible = True
            btnNEXT.Visible = False

            ' The status 17 and 18 flags are cleared before connecting, so only messages from this
            ' attempt can set them in dranoNor_OnMessage.
            DRANONOR_ONMESSAGE_18 = 0
            DRANONOR_ONMESSAGE_17 = 0
            CARD_READER_CONNECT()

        Catch ex As Exception

            ' Any exception is reported through ERROR_MESSAGE, and the screen stays in whatever
            ' state it had reached.
            ERROR_MESSAGE("", "", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Retry is shown only after error 997. It hides itself and repeats the whole connect sequence
    ''' with the method and count already stored in DRANONOR_METHOD and DRANONOR_PTIMES.
    ''' </summary>
    Private Sub btnRETRY_Click(sender As Object, e As EventArgs) Handles btnRETRY.Click
        btnRETRY.Visible = False
        CARD_READER_CONNECT()
    End Sub

    Private Sub CARD_READER_CONNECT()

        ' These pictures stay hidden; dranoNor_OnMessage only copies their images into
        ' btnDRANONOR.
        picJYOTAI2.Visible = False
        picJYOTAI1.Visible = False

        ' Each call takes the receipt number from GET_RECEIPT_NO(1, False) and, converted with
        ' CInt, uses it as the order ID, so a retry asks for it again.
        URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)

        DRANONOR_ENDPOINTADDRESS = "http://127.0.0.1:15390"
        ' The certification code is PARA2 followed directly by PARA4 from system table entry 75.
        DRANONOR_CERTFICATIONCD = M_SYSF_TB(75).PARA2 & M_SYSF_TB(75).PARA4
        DRANONOR_ORDERID = CInt(URIAGE_MAIN.RESNO)
        DRANONOR_RECEIPT = False
        DRANONOR_USEPAYID = False
        DRANONOR_OPT1 = ""
        DRANONOR_OPT2 = ""
        DRANONOR_OPT3 = "YOUR_APP_ID"
        DRANONOR_OPT4 = ""
        DRANONOR_OPT5 = ""

        ' Starts empty for each attempt. dranoNor_OnMessage sets it to KANRYO and dranoNor_OnError
        ' sets it to ERROR, and btnCANCEL_Click calls dranoNor.Exit only while it is still empty.
        DRANONOR_METHOD_RET = ""


        Try

            '*******************************
            dranoNor.Init()
            ' Init runs before any property is assigned, and every property is set before Connect
            ' at the end. The job text is mapped from the Japanese job name to the terminal's job
            ' code.
            dranoNor.EndPointAddress = (DRANONOR_ENDPOINTADDRESS)
            dranoNor.CertficationCD = (DRANONOR_CERTFICATIONCD)
            dranoNor.OrderID = (DRANONOR_ORDERID)
            dranoNor.Amount = (DRANONOR_AMOUNT)
            '*********** DRANONOR_JOB作成 ***************
            Select Case DRANONOR_JOB
                Case "有効性判定" : dranoNor.Job = "CHECK"
                Case "売上" : dranoNor.Job = "CAPTURE"
                Case "取消" : dranoNor.Job = "VOID"
                Case "返品" : dranoNor.Job = "RETURN"
                ' Only these four jobs reach Connect. Any other DRANONOR_JOB returns before Connect,
                ' and no terminal event follows.
                Case Else : Exit Sub
            End Select
            '*******************************
            dranoNor.Method = (DRANONOR_METHOD)
            dranoNor.PTimes = (DRANONOR_PTIMES)
            dranoNor.PreReceiptNum = (DRANONOR_PRERECEIPT_NUM)
            dranoNor.Receipt = (DRANONOR_RECEIPT)
            dranoNor.UsePayID = (DRANONOR_USEPAYID)
            dranoNor.Opt1 = (DRANONOR_OPT1)
            dranoNor.Opt2 = (DRANONOR_OPT2)
            dranoNor.Opt3 = (DRANONOR_OPT3)
            dranoNor.Opt4 = (DRANONOR_OPT4)
            dranoNor.Opt5 = (DRANONOR_OPT5)

            TraceOut("dranoNor.Init", 7)
            TraceOut("dranoNor.EndPointAddress = " & DRANONOR_ENDPOINTADDRESS, 7)
            ' The certification code is written to the trace as asterisks, not as its value.
            TraceOut("dranoNor.CertficationCD  = ********", 7)
            TraceOut("dranoNor.OrderID         = " & DRANONOR_ORDERID, 7)
            TraceOut("dranoNor.Amount          = " & DRANONOR_AMOUNT, 7)
            TraceOut("dranoNor.Job             = " & DRANONOR_JOB, 7)
            TraceOut("dranoNor.Method          = " & DRANONOR_METHOD, 7)
            TraceOut("dranoNor.PTimes          = " & DRANONOR_PTIMES, 7)
            TraceOut("dranoNor.PreReceiptNum   = " & DRANONOR_PRERECEIPT_NUM, 7)
            TraceOut("dranoNor.Receipt         = " & DRANONOR_RECEIPT, 7)
            TraceOut("dranoNor.UsePayID        = " & DRANONOR_USEPAYID, 7)
            TraceOut("dranoNor.Opt1            = " & DRANONOR_OPT1, 7)
            TraceOut("dranoNor.Opt2            = " & DRANONOR_OPT2, 7)
            TraceOut("dranoNor.Opt3            = " & DRANONOR_OPT3, 7)
            TraceOut("dranoNor.Opt4            = " & DRANONOR_OPT4, 7)
            TraceOut("dranoNor.Opt5            = " & DRANONOR_OPT5, 7)

            ' The rest of the flow continues in the dranoNor event handlers, starting with
            ' dranoNor_OnConnected.
            dranoNor.Connect()

        Catch ex As Exception

            ERROR_MESSAGE("", "", ex.Message)

        End Try

    End Sub


    '******************************************************************************
    '* 処理概要/dranoNor_OnConnected()
    '* 画面項目/* 変数説明/
    '* 備考/DRANONOR VisitAPIへのコネクト開始
    '******************************************************************************
    Private Sub dranoNor_OnConnected(sender As Object, e As EventArgs) Handles dranoNor.OnConnected

        TraceOut("dranoNor OnConnected", 7)
        ' Authorize is called only from here, so it follows the connection event rather than the
        ' Connect call itself.
        dranoNor.Authorize()

    End Sub


    '******************************************************************************
    '* 処理概要/dranoNor_OnSuccess()
    '* 画面項目/* 変数説明/
    '* 備考/PCATから　処理成功時にコールされる
    '******************************************************************************
    Private Sub dranoNor_OnSuccess(sender As Object, e As AxtorbeLix._DpCATWebConnectorActiveXEvents_OnSuccessEvent) Handles dranoNor.OnSuccess

        TraceOut("【dranoNor_OnSuccess】", 0)
        TraceOut("e.method = " & e.method, 0)
        Try

            ' Only a successful Authorize is acted on; success events for any other method are
            ' traced and otherwise ignored.
            If e.method = "Authorize" Then

                '*** 取引カード戻り項目セット
                DRANONOR_ONSUCCESS_RET.OrderID = dranoNor.X_OrderID
                DRANONOR_ONSUCCESS_RET.ReceiptNum = dranoNor.X_ReceiptNum
                DRANONOR_ONSUCCESS_RET.RefApproved = dranoNor.X_RefApproved
                DRANONOR_ONSUCCESS_RET.RefForwarded = dranoNor.X_RefForwarded
                DRANONOR_ONSUCCESS_RET.Card = dranoNor.X_Card
                DRANONOR_ONSUCCESS_RET.Expire = dranoNor.X_Expire
                DRANONOR_ONSUCCESS_RET.CardBrand = dranoNor.X_CardBrand
                DRANONOR_ONSUCCESS_RET.RegistDate = dranoNor.X_RegistDate
                DRANONOR_ONSUCCESS_RET.AID = dranoNor.X_AID
                DRANONOR_ONSUCCESS_RET.AC_MemberID = dranoNor.X_AC_MemberID
                DRANONOR_ONSUCCESS_RET.PayID = dranoNor.X_PayID
                DRANONOR_ONSUCCESS_RET.TermCode = dranoNor.X_TermCode
                DRANONOR_ONSUCCESS_RET.Merchant = dranoNor.X_Merchant
                DRANONOR_ONSUCCESS_RET.MerchantTel = dranoNor.X_MerchantTel
                DRANONOR_ONSUCCESS_RET.ApplicationLabel = dranoNor.X_ApplicationLabel
                DRANONOR_ONSUCCESS_RET.RefForwardedName = dranoNor.X_RefForwardedName
                DRANONOR_ONSUCCESS_RET.Signature = dranoNor.X_Signature
                ' DRANONOR_SUCCESS was cleared on load, so "OK" marks success for this screen only.
                DRANONOR_SUCCESS = "OK"

                TraceOut("DRANONOR_ONSUCCESS_RET.OrderID          = " & DRANONOR_ONSUCCESS_RET.OrderID, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.ReceiptNum       = " & DRANONOR_ONSUCCESS_RET.ReceiptNum, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.RefApproved      = " & DRANONOR_ONSUCCESS_RET.RefApproved, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.RefForwarded     = " & DRANONOR_ONSUCCESS_RET.RefForwarded, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.Card             = " & DRANONOR_ONSUCCESS_RET.Card, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.Expire           = " & DRANONOR_ONSUCCESS_RET.Expire, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.CardBrand        = " & DRANONOR_ONSUCCESS_RET.CardBrand, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.RegistDate       = " & DRANONOR_ONSUCCESS_RET.RegistDate, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.AID              = " & DRANONOR_ONSUCCESS_RET.AID, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.AC_MemberID      = " & DRANONOR_ONSUCCESS_RET.AC_MemberID, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.PayID            = " & DRANONOR_ONSUCCESS_RET.PayID, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.TermCode         = " & DRANONOR_ONSUCCESS_RET.TermCode, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.Merchant         = " & DRANONOR_ONSUCCESS_RET.Merchant, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.MerchantTel      = " & DRANONOR_ONSUCCESS_RET.MerchantTel, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.ApplicationLabel = " & DRANONOR_ONSUCCESS_RET.ApplicationLabel, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.RefForwardedName = " & DRANONOR_ONSUCCESS_RET.RefForwardedName, 7)
                TraceOut("DRANONOR_ONSUCCESS_RET.Signature        = " & DRANONOR_ONSUCCESS_RET.Signature, 7)

                TraceOut("DRANONOR_SUCCESS = " & DRANONOR_SUCCESS, 7)
                TraceOut("timCLOSE interval = " & timCLOSE.Interval, 7)
                ' Closing is deferred to timCLOSE_Tick rather than done here.
                timCLOSE.Enabled = True

            End If

        Catch ex As Exception

            ' An exception while copying results closes the form at once; if it happens before the
            ' "OK" line, DRANONOR_SUCCESS stays empty.
            Me.Close()

        End Try

    End Sub

    '******************************************************************************
    '* 処理概要/timCLOSE_Tick()
    '* 画面項目/* 変数説明/
    '* 備考/
    '******************************************************************************
    Private Sub timCLOSE_Tick(sender As Object, e As EventArgs) Handles timCLOSE.Tick

        ' The timer is disabled before closing so the close runs once, because both
        ' dranoNor_OnSuccess and btnCANCEL_Click enable it.
        timCLOSE.Enabled = False
        TraceOut("timCLOSE で Me.Close", 0)
        Me.Close()

    End Sub

    '******************************************************************************
    '* 処理概要/dranoNor_OnMessage()
    '* 画面項目/* 変数説明/
    '* 備考/DRANONOR　処理中メッセージコールバック時
    '******************************************************************************
    Private Sub dranoNor_OnMessage(sender As Object, e As AxtorbeLix._DpCATWebConnectorActiveXEvents_OnMessageEvent) Handles dranoNor.OnMessage

        TraceOut("【dranoNor_OnMessage】", 7)
        Try

            '*** ステータスコード(戻り項目)
            DRANONOR_ONMESSAGE_RET.statuscd = e.statuscd
            '*** ステータスメッセージ(戻り項目)
            DRANONOR_ONMESSAGE_RET.message = e.message

            ' Statuses 18 and 17 only raise flags that btnNEXT_Click resets; nothing else in this
            ' form reads them.
            If DRANONOR_ONMESSAGE_RET.statuscd = 18 Then
                DRANONOR_ONMESSAGE_18 = 1
            End If

            If DRANONOR_ONMESSAGE_RET.statuscd = 17 Then
                DRANONOR_ONMESSAGE_17 = 1
            End If

            TraceOut("DRANONOR_ONSUCCESS_RET.statuscd         = " & DRANONOR_ONMESSAGE_RET.statuscd, 7)
            TraceOut("DRANONOR_ONSUCCESS_RET.message          = " & DRANONOR_ONMESSAGE_RET.message, 7)

            ' The branch is chosen by comparing the start of the terminal message. For example,
            ' Left(message, 9) compares only the first nine characters, so any text after them
            ' does not affect the match and is shown later through Mid from the 13th character.
            If DRANONOR_ONMESSAGE_RET.message = "カードを挿入、またはスワイプして下さい。" Then
                btnDRANONOR.Image = picJYOTAI1.Image
                TraceOut("*****カード挿入待ち***********", 0)
            ElseIf Strings.Left(DRANONOR_ONMESSAGE_RET.message, 18) = "暗証番号の入力をお願いしてください。" Then
                btnDRANONOR.Image = picJYOTAI2.Image
            ElseIf Strings.Left(DRANONOR_ONMESSAGE_RET.message, 20) = "暗証番号（PIN)の認証が完了しました。" Then
                lblERRMSG.Text = ""
                btnDRANONOR.Image = picJYOTAI3.Image
                TraceOut("*****決済開始*****************", 0)
                ' PIN completion marks the payment as in progress. strJIKOU = "1" blocks Cancel,
                ' and timTIMEOUT clears it after its interval if no completion message arrives.
                timTIMEOUT.Enabled = True
                strJIKOU = "1"
            ElseIf Strings.Left(DRANONOR_ONMESSAGE_RET.message, 9) = "処理が完了しました" Then
                lblERRMSG.Text = Mid(DRANONOR_ONMESSAGE_RET.message, 13)
                btnDRANONOR.Image = picJYOTAI4.Image
                ' Setting KANRYO in both globals makes btnCANCEL_Click skip dranoNor.Exit and
                ' start timCLOSE; the Cancel button then shows the End image.
                DRANONOR_METHOD_RET = "KANRYO"
                frm33pCAT_RET = "KANRYO" 'DRANONOR_CLOSEのために入れる
                strJIKOU = ""
                TraceOut("*****決済完了／情報取得開始***", 0)
                btnCANCEL.Image = btnEND.Image
                ' Escape reaches frm33pCAT_KeyDown because KeyPreview is True, so when this form
                ' has focus it runs btnCANCEL_Click. With DRANONOR_METHOD_RET already "KANRYO" and
                ' strJIKOU cleared, that click starts timCLOSE instead of calling dranoNor.Exit.
                SendKeys.SendWait("{ESC}") '終了完了>情報取得へESCコード送る

            ElseIf Strings.Left(DRANONOR_ONMESSAGE_RET.message, 10) = "サイン（必須）です。" Then
                ' A signature-required message is handled exactly like completion: the same image,
                ' the same KANRYO results, the in-progress flag cleared, and ESC sent to close
                ' through Cancel.
                lblERRMSG.Text = Mid(DRANONOR_ONMESSAGE_RET.message, 13)
                btnDRANONOR.Image = picJYOTAI4.Image
                DRANONOR_METHOD_RET = "KANRYO"
                frm33pCAT_RET = "KANRYO" 'DRANONOR_CLOSEのために入れる
                strJIKOU = ""
                TraceOut("*****決済完了／情報取得開始***", 0)
                btnCANCEL.Image = btnEND.Image
                SendKeys.SendWait("{ESC}") '終了完了>情報取得へESCコード送る

            Else
                ' Any other message text counts as a failure. It beeps, shows the text, and opens
                ' a modal warning through frm01BACKFORM asking the operator to check the payment
                ' result on the payment service's management screen; this handler waits until that
                ' dialog closes.
                SPKBEEP(9)
                lblERRMSG.Text = DRANONOR_ONMESSAGE_RET.message
                TraceOut("*****" & lblERRMSG.Text, 0)
                frm91KAKUNIN_TITLE = "警告"
                frm91KAKUNIN_MSG1 = "カード決済でエラーが発生しましたた。"
                frm91KAKUNIN_MSG2 = "決済の結果をルミーズの管理画面で確認してください。"
                frm91KAKUNIN_MSG3 = lblERRMSG.Text
                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                Dim Frm As New frm01BACKFORM
                Frm.ShowDialog()
            End If

        Catch ex As Exception

            ' Exceptions here are traced and shown in a message box, and the form stays open.
            TraceOut("ex.Message = " & ex.Message, 7)
            MsgBox(ex.Message)

        End Try

    End Sub

    '******************************************************************************
    '* 処理概要/dranoNor_OnError()
    '* 画面項目/* 変数説明/
    '* 備考/DRANONOR　エラー発生時コールバック
    '******************************************************************************
    Private Sub dranoNor_OnError(sender As Object, e As AxtorbeLix._DpCATWebConnectorActiveXEvents_OnErrorEvent) Handles dranoNor.OnError

        '***************************************************************
        DRANONOR_ONERROR_RET.errorcd = e.errorcd
        ' The error code, message and method are copied into DRANONOR_ONERROR_RET before any
        ' branching, so the caller sees them even for code 1100.
        DRANONOR_ONERROR_RET.message = e.message
        DRANONOR_ONERROR_RET.method = e.method

        ' Code 1100 only sets the message and leaves DRANONOR_METHOD_RET unchanged. Closing the screen
        ' is left to timXBTN_Tick.
        If DRANONOR_ONERROR_RET.errorcd = "1100" Then
            TraceOut("DRANONOR_ONERROR_RET.errorcd          = " & DRANONOR_ONERROR_RET.errorcd, 0)
            lblERRMSG.Text = "カード端末でＸボタンが押されました"
            TraceOut(lblERRMSG.Text, 0)
            Exit Sub
        End If

        TraceOut("DRANONOR_ONERROR_RET.errorcd          = " & DRANONOR_ONERROR_RET.errorcd, 0)
        TraceOut("DRANONOR_ONERROR_RET.message          = " & DRANONOR_ONERROR_RET.message, 0)
        TraceOut("DRANONOR_ONERROR_RET.method           = " & DRANONOR_ONERROR_RET.method, 0)
        '*****
        Select Case DRANONOR_ONERROR_RET.errorcd
            ' Only 997 offers Retry. Every code except 1100, 997 included, shows the message, sets
            ' the error image and marks DRANONOR_METHOD_RET as ERROR, so a later Cancel closes
            ' with CANCEL without calling dranoNor.Exit.
            Case "997"
                btnRETRY.Visible = True
            Case Else
        End Select

        lblERRMSG.Text = DRANONOR_ONERROR_RET.message
        btnDRANONOR.Image = PictureBox2.Image
        DRANONOR_METHOD_RET = "ERROR"

    End Sub


    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        ' Cancel has three outcomes. It is refused while strJIKOU is "1". After KANRYO it closes
        ' through timCLOSE. Otherwise it calls dranoNor.Exit when no result has been recorded and
        ' closes with frm33pCAT_RET = CANCEL.
        lblERRMSG.Text = ""

        '***** 決済中の時は中止できない
        If strJIKOU = "1" Then
            lblERRMSG.Text = "決済中のため中止できません"
            Exit Sub
        End If
        If frm33pCAT_RET <> "KANRYO" Then
            TraceOut("*****中止ボタン押下***********", 0)
        End If
        If DRANONOR_METHOD_RET = "" Then 'DRANONOR_METHOD_RET = KANRYO(正常終了)．など入ってたら実行しない
            dranoNor.Exit()
            TraceOut("dranoNor.Exit", 7)
        End If
        If DRANONOR_METHOD_RET = "KANRYO" Then
            timCLOSE.Enabled = True
            ' The button is disabled while timCLOSE runs, but Escape still calls this method
            ' directly through frm33pCAT_KeyDown.
            btnCANCEL.Enabled = False
            btnDRANONOR.Image = picJYOTAI6.Image
            Exit Sub
        End If
        frm33pCAT_RET = "CANCEL"
        Me.Close()

    End Sub

    ''' <summary>
    ''' The disconnect event is received but does nothing.
    ''' </summary>
    Private Sub dranoNor_OnDisConnected(sender As Object, e As EventArgs) Handles dranoNor.OnDisConnected

    End Sub

    ''' <summary>
    ''' Each method picture sets the label text, shows only its own ON image and clears any typed
    ''' count. btnNEXT_Click reads the ON images, not this label, to choose the method; the label
    ''' matters only when it reads offline.
    ''' </summary>
    Private Sub picHOHOU1_OFF_Click(sender As Object, e As EventArgs) Handles picHOHOU1_OFF.Click

        lblHOHOU.Text = "一括払い"
        picHOHOU1_ON.Visible = True
        picHOHOU2_ON.Visible = False
        picHOHOU3_ON.Visible = False
        pnlKAISU.Visible = False
        txtKAISU.Text = ""
        strKAISU = ""

    End Sub

    ''' <summary>
    ''' Only installments shows pnlKAISU, and choosing it again clears any count already typed.
    ''' </summary>
    Private Sub picHOHOU2_OFF_Click(sender As Object, e As EventArgs) Handles picHOHOU2_OFF.Click

        lblHOHOU.Text = "分割払い"
        picHOHOU1_ON.Visible = False
        picHOHOU2_ON.Visible = True
        picHOHOU3_ON.Visible = False
        pnlKAISU.Visible = True
        txtKAISU.Text = ""
        strKAISU = ""

    End Sub

    Private Sub picHOHOU3_OFF_Click(sender As Object, e As EventArgs) Handles picHOHOU3_OFF.Click

        lblHOHOU.Text = "リボ払い"
        picHOHOU1_ON.Visible = False
        picHOHOU2_ON.Visible = False
        picHOHOU3_ON.Visible = True
        pnlKAISU.Visible = False
        txtKAISU.Text = ""
        strKAISU = ""

    End Sub

    ''' <summary>
    ''' Non-numeric text is replaced by the last accepted value. For example, "3" then "3a" restores
    ''' "3". Empty text leaves strKAISU unchanged, so "3", then deleting it, then typing "x" also
    ''' restores "3".
    ''' </summary>
    Private Sub txtKAISU_TextChanged(sender As Object, e As EventArgs) Handles txtKAISU.TextChanged
        If txtKAISU.Text <> "" Then
            If IsNumeric(txtKAISU.Text) Then
                strKAISU = txtKAISU.Text
            Else
                txtKAISU.Text = strKAISU
            End If
        End If

    End Sub

    Private Sub lblHOHOU_DoubleClick(sender As Object, e As EventArgs) Handles lblHOHOU.DoubleClick
        ' Double-clicking the label switches to offline, so the next Next press closes the screen
        ' with the offline flag set instead of using the terminal.
        lblHOHOU.Text = "オフライン"
    End Sub

    Private Sub timTIMEOUT_Tick(sender As Object, e As EventArgs) Handles timTIMEOUT.Tick
        ' Fires once per payment start, clearing the in-progress flag so Cancel works again even
        ' if the terminal never reports completion.
        timTIMEOUT.Enabled = False
        strJIKOU = ""
    End Sub

    Private Sub timXBTN_Tick(sender As Object, e As EventArgs) Handles timXBTN.Tick

        ' Looks for the X-button text written by dranoNor_OnError for code 1100. When found, it
        ' stops the timer, shows a modal warning that card payment is ending and closes the form,
        ' leaving frm33pCAT_RET unchanged.
        If lblERRMSG.Text = "カード端末でＸボタンが押されました" Then
            timXBTN.Enabled = False
            frm91KAKUNIN_TITLE = "警告"
            frm91KAKUNIN_MSG1 = "カード端末でＸボタンが押されました。"
            frm91KAKUNIN_MSG2 = "クレジットカード支払いを終了します。"
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Dim Frm As New frm01BACKFORM
            Frm.ShowDialog()
            Me.Close()
        End If

    End Sub
End Class
