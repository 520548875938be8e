' Runs one card-terminal session: the form lays itself out for credit, electronic money, QR code
' or daily totals, then a start trigger enables timKESSAI, whose tick claims the terminal through
' DEVICE_OPEN and makes the single OPOS call for the mode and function. The terminal answers
' through AxOP events, which copy its fields into D_VCAT and set frm37Fenrador_RET to "KANRYO" or
' "ERROR". timERROR polls that flag, then releases and closes the device and closes the form.
' FENRADOR_OPEN_CLAIM is shared state that records whether the device is open and claimed;
' DEVICE_OPEN skips reopening while it is 1, and the cancel handlers release only when it is 1. An
' error code returned straight from the call is handled in timKESSAI's Finally instead, where
' codes 113 and 114 hand over to timCHECK's warning dialog.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Imports System.Runtime.InteropServices
Imports System.Net.Http


''' <summary>
''' Payment screen for the card terminal. The mode and function come in through FENRADOR_KESSAI_MODE
''' and FENRADOR_KESSAI_KINOU. The outcome goes back in frm37Fenrador_RET ("KANRYO", "ERROR" or "CANCEL"),
''' and the terminal's result fields go back in D_VCAT.
''' </summary>
Public Class frm37Vescaセルフ決済

    Private TESTKBN As Integer = 0

    Private Sub frm37Vescaセルフ決済_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' The form is moved only for the three listed values of M_SYSF_TB(7).PARA3; any other
            ' value keeps the designer position.
            Select Case M_SYSF_TB(7).PARA3
                Case "1024"
                    Me.Left = 12
                    Me.Top = 44
                Case "1280", "1366"
                    Me.Left = 184
                    Me.Top = 44
            End Select
            ' Scaling runs only when SYS_BAI_RITSU is not 1. The two button images are magnified
            ' by the same factor before resizeForm rescales the form against frm00MAIN.
            If SYS_BAI_RITSU <> 1 Then
                'ボタン類
                btnKAISHI.Image = Magnify(btnKAISHI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                picCANCEL.Image = Magnify(picCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                'フォームのリサイズ
                Call resizeForm(My.Forms.frm00MAIN, Me, Me.Height, Me.Width)
            End If
            ' Paired with the "END" trace in FormClosing, so each session's log is bracketed by
            ' these two lines.
            Call TraceForm("START", Me)

            lblERRMSG.Text = ""

            ' The box is placed at Top 1000, below the panels laid out further down. Each mode
            ' sets its Visible and focus itself, so scanner input still arrives through
            ' txtQRCODE_KeyPress.
            txtQRCODE.Top = 1000


            ' Resetting the claim flag makes the first DEVICE_OPEN of this screen really open and
            ' claim the terminal, instead of returning True early because of an earlier session.
            FENRADOR_OPEN_CLAIM = 0


            ' Builds the title from the mode, adds "決済" for every mode except daily totals and
            ' adds "取消" for a cancel. For example, credit with function "取消" shows "クレジット決済取消",
            ' and daily totals shows only the mode name.
            lblTITLE.Text = FENRADOR_KESSAI_MODE
            If FENRADOR_KESSAI_MODE <> "マルチ決済端末日計処理" Then
                lblTITLE.Text &= "決済"
            End If
            If FENRADOR_KESSAI_KINOU = "取消" Then
                lblTITLE.Text &= "取消"
            End If

            ' Uses a thousands separator with no decimals, so an amount of 12345 is shown as
            ' "\12,345" and 0 as "\0".
            lblAMOUNT.Text = "\" & FENRADOR_KESSAI_AMOUNT.ToString("#,0")

            ' Daily totals has no case here, so its controls keep their designer state and only
            ' the title and amount are set.
            Select Case FENRADOR_KESSAI_MODE
                Case "クレジット"

                    pnlElectronicMoney.Visible = False
                    picSELECT_BRAND.Visible = False
                    txtQRCODE.Visible = False
                    pnlQRCODE.Visible = False
                    picIMG.Width = 500
                    picIMG.Image = picREI1.Image
                    ' A credit cancel waits for the start button. A credit sale hides both start
                    ' and cancel and enables timJIKKOU, which calls btnKAISHI_Click after Load, so
                    ' the sale starts without a key press.
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        lblMSG1.Text = "以下のカードで取消操作を行ってください。"
                        btnKAISHI.Visible = True
                    Else
                        lblMSG1.Text = ""
                        picP400_CREDIT.Top = 150
                        picP400_CREDIT.Left = 27
                        picP400_CREDIT.Width = 950
                        picP400_CREDIT.Height = 75
                        picP400_CREDIT.Visible = True
                        picIMG.Left = 90
                        picIMG.Width = 850
                        btnKAISHI.Visible = False
                        picCANCEL.Visible = False
                        timJIKKOU.Enabled = True
                    End If
                ' Electronic money shows the brand panel and waits: the start button is hidden
                ' again below, and the session starts when a brand picture is clicked and
                ' SELECT_BRAND enables the timers.
                Case "電子マネー"
                    btnKAISHI.Visible = True
                    txtQRCODE.Visible = False
                    lblMSG1.Left = 235
                    lblMSG1.Text = "決済端末の上に電子マネーカードをかざしてください。"
                    pnlElectronicMoney.Top = 155
                    pnlElectronicMoney.Left = 27
                    pnlElectronicMoney.Width = 1000
                    pnlElectronicMoney.Height = 355
                    pnlElectronicMoney.Visible = True
                    ' The brand is cleared so a brand left from an earlier session is not sent as
                    ' ServiceName or written to D_VCAT.D0050 by the result events.
                    FENRADOR_KESSAI_BRAND = ""

                    pnlQRCODE.Visible = False
                    picIMG.Width = 400
                    picIMG.Image = picREI2.Image
                    btnKAISHI.Visible = False

                ' A QR sale waits for a brand click and then an Enter from the scanner in
                ' txtQRCODE. A QR cancel uses the start button and reads its original transaction
                ' from D_VCAT.
                Case "ＱＲコード"

                    txtQRCODE.Visible = True
                    If FENRADOR_KESSAI_KINOU = "取消" Then
                        lblMSG1.Text = "ＱＲコード決済の取消を行います。"
                        btnKAISHI.Visible = True
                        pnlQRCODE.Visible = False
                    Else
                        lblMSG1.Left = 235
                        lblMSG1.Text = "スマホのＱＲコードを読ませてください。"
                        btnKAISHI.Visible = False
                        pnlElectronicMoney.Visible = False
                        pnlQRCODE.Top = 155
                        pnlQRCODE.Left = 27
                        pnlQRCODE.Width = 1000
                        pnlQRCODE.Height = 355
                        pnlQRCODE.Visible = True
                        FENRADOR_KESSAI_BRAND = ""
                        ' Focus goes to the hidden-position text box so scanner keystrokes land
                        ' there.
                        txtQRCODE.Focus()

                    End If
                    picREI1.Visible = False
                    picIMG.Width = 400
                    picIMG.Image = picREI3.Image
                    ' This final assignment overrides both branches above: the start button is
                    ' shown only for a QR cancel.
                    btnKAISHI.Visible = (FENRADOR_KESSAI_KINOU = "取消")

            End Select

        Catch ex As Exception
        End Try

    End Sub

    Private Sub frm37Vescaセルフ決済_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Call TraceForm("END", Me)

    End Sub

    ''' <summary>
    ''' Each key works only while its control is visible and enabled. Because of that, the keyboard
    ''' cannot start or cancel in a state where the screen has hidden those controls, for example
    ''' while the terminal is busy.
    ''' </summary>
    Private Sub frm37Vescaセルフ決済_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyData
            Case Keys.Escape
                If picCANCEL.Visible = True And picCANCEL.Enabled Then
                    btnCANCEL_Click(sender, e)
                End If
            ' F12 and the numeric keypad plus key both start the transaction, the same as clicking
            ' the start button.
            Case Keys.F12, Keys.Add
                If btnKAISHI.Visible = True And btnKAISHI.Enabled Then
                    btnKAISHI_Click(sender, e)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The result flag is cleared first so that a "KANRYO" or "ERROR" left from an earlier attempt
    ''' does not make timERROR close the form at once. timKESSAI then runs the terminal call on its
    ''' next tick, and timERROR starts polling for the event outcome.
    ''' </summary>
    Private Sub btnKAISHI_Click(sender As Object, e As EventArgs) Handles btnKAISHI.Click

        frm37Fenrador_RET = ""


        timKESSAI.Enabled = True
        timERROR.Enabled = True


    End Sub

    ''' <summary>
    ''' Each brand handler shows the chosen logo, stores the brand string that timKESSAI later sends
    ''' as ServiceName, and hands over to SELECT_BRAND.
    ''' </summary>
    Private Sub picPAYPAY_Click(sender As Object, e As EventArgs) Handles picPAYPAY.Click
        picSELECT_BRAND.Image = picPAYPAY.Image
        FENRADOR_KESSAI_BRAND = "PayPay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    Private Sub picRAKUTEN_Click(sender As Object, e As EventArgs) Handles picRAKUTEN.Click
        picSELECT_BRAND.Image = picRAKUTEN.Image
        FENRADOR_KESSAI_BRAND = "RakutenPay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    Private Sub picDBARAI_Click(sender As Object, e As EventArgs) Handles picDBARAI.Click
        picSELECT_BRAND.Image = picDBARAI.Image
        FENRADOR_KESSAI_BRAND = "dPay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    Private Sub picMELPAY_Click(sender As Object, e As EventArgs) Handles picMELPAY.Click
        picSELECT_BRAND.Image = picMELPAY.Image
        FENRADOR_KESSAI_BRAND = "Merpay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    Private Sub picAUPAY_Click(sender As Object, e As EventArgs) Handles picAUPAY.Click
        picSELECT_BRAND.Image = picAUPAY.Image
        FENRADOR_KESSAI_BRAND = "auPay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    Private Sub picLINEPAY_Click(sender As Object, e As EventArgs) Handles picLINEPAY.Click
        picSELECT_BRAND.Image = picLINEPAY.Image
        FENRADOR_KESSAI_BRAND = "LINEPay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    Private Sub picALIPAY_Click(sender As Object, e As EventArgs) Handles picALIPAY.Click
        picSELECT_BRAND.Image = picALIPAY.Image
        FENRADOR_KESSAI_BRAND = "Alipay"
        txtQRCODE.Focus()
        SELECT_BRAND()
    End Sub

    ''' <summary>
    ''' There is no Focus call here, but SELECT_BRAND focuses txtQRCODE itself.
    ''' </summary>
    Private Sub picWECHATPAY_Click(sender As Object, e As EventArgs) Handles picWECHATPAY.Click
        picSELECT_BRAND.Image = picWECHATPAY.Image
        FENRADOR_KESSAI_BRAND = "WeChatPay"
        SELECT_BRAND()

    End Sub

    ''' <summary>
    ''' Continues after a brand click. For electronic money it starts the transaction at once by
    ''' enabling both timers. For QR code it only changes the prompt, because the sale starts when
    ''' the scanned code arrives in txtQRCODE_KeyPress. For credit it clears the brand.
    ''' </summary>
    Private Sub SELECT_BRAND()

        TraceOut("SELECT BRAND:" & FENRADOR_KESSAI_BRAND, 0)

        txtQRCODE.Focus()

        Select Case FENRADOR_KESSAI_MODE

            Case "クレジット"

                FENRADOR_KESSAI_BRAND = ""

            Case "電子マネー"

                pnlElectronicMoney.Visible = False

                lblMSG1.Left = 50
                lblMSG1.Text = "電子マネーカードを決済装置の上にかざしてください"
                picCANCEL.Visible = False
                ' Both timers tick only after this method returns on the UI thread, so the reset
                ' of frm37Fenrador_RET further down still happens before either timer runs.
                timKESSAI.Enabled = True
                timERROR.Enabled = True

            Case "ＱＲコード"

                pnlQRCODE.Visible = False
                lblMSG1.Left = 50
                lblMSG1.Text = "スマホに表示したバーコードを読取り機にかざしてください"


        End Select

        ' This reset is common to every mode. It widens the image, clears any scan text and error
        ' text, and clears the result flag so a stale outcome is not read by timERROR.
        picIMG.Left = 290
        picIMG.Width = 650
        txtQRCODE.Text = ""
        lblERRMSG.Text = ""
        frm37Fenrador_RET = ""
        picP400_CANCEL.Visible = False

    End Sub

    ''' <summary>
    ''' Handles the Enter key sent by the scanner after the code. An empty box, a mode other than
    ''' QR, or no chosen brand makes the Enter do nothing.
    ''' </summary>
    Private Sub txtQRCODE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQRCODE.KeyPress

        lblERRMSG.Text = ""
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Marking the key handled keeps the Enter character out of the text, so the code sent
            ' as qrCode is only what was scanned.
            e.Handled = True

            If txtQRCODE.Text <> "" Then
                If FENRADOR_KESSAI_MODE = "ＱＲコード" And FENRADOR_KESSAI_BRAND <> "" Then

                    ' Only the masked form is logged. The full code stays in txtQRCODE.Text, where
                    ' timKESSAI reads it.
                    TraceOut("QRCODE READ:" & MASK_CODE(txtQRCODE.Text), 0)
                    frm37Fenrador_RET = ""
                    ' Clears the error code kept from an earlier failure before the new attempt.
                    D_VCAT.ERRCD = 0

                    picCANCEL.Visible = False


                    timKESSAI.Enabled = True
                    timERROR.Enabled = True

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows only the last four characters. For example, "1234567890" becomes "******7890"; a code
    ''' of four characters or fewer becomes all asterisks, so "12" gives "**" and an empty code
    ''' gives an empty string.
    ''' </summary>
    Private Function MASK_CODE(strCODE As String) As String
        '********************************************************  
        ' 機能：ログ出力用に末尾4桁以外を伏せる
        '******************************************************** 
        Dim intLEN As Integer = Len(strCODE)

        If intLEN <= 4 Then
            Return New String("*"c, intLEN)
        End If

        Return New String("*"c, intLEN - 4) & Strings.Right(strCODE, 4)

    End Function

    ''' <summary>
    ''' The electronic-money handlers use the same pattern but need no focus. SELECT_BRAND starts
    ''' their transaction straight away.
    ''' </summary>
    Private Sub btnKOUTSU_Click(sender As Object, e As EventArgs) Handles picKOUTSU.Click

        picSELECT_BRAND.Image = picKOUTSU.Image
        FENRADOR_KESSAI_BRAND = "Suica"
        SELECT_BRAND()

    End Sub

    Private Sub btnEDY_Click(sender As Object, e As EventArgs) Handles picEDY.Click
        picSELECT_BRAND.Image = picEDY.Image
        FENRADOR_KESSAI_BRAND = "Edy"
        SELECT_BRAND()

    End Sub

    Private Sub btnNANACO_Click(sender As Object, e As EventArgs) Handles picNANACO.Click
        picSELECT_BRAND.Image = picNANACO.Image
        FENRADOR_KESSAI_BRAND = "nanaco"
        SELECT_BRAND()

    End Sub

    Private Sub btnWAON_Click(sender As Object, e As EventArgs) Handles picWAON.Click
        picSELECT_BRAND.Image = picWAON.Image
        FENRADOR_KESSAI_BRAND = "WAON"
        SELECT_BRAND()

    End Sub

    Private Sub btnID_Click(sender As Object, e As EventArgs) Handles picID.Click

        picSELECT_BRAND.Image = picID.Image
        FENRADOR_KESSAI_BRAND = "iD"
        SELECT_BRAND()

    End Sub

    Private Sub btnQUICPay_Click(sender As Object, e As EventArgs) Handles picQUICPay.Click

        picSELECT_BRAND.Image = picQUICPay.Image
        FENRADOR_KESSAI_BRAND = "QUICPay"
        SELECT_BRAND()

    End Sub

    Private Sub btnPITAPA_Click(sender As Object, e As EventArgs) Handles picPITAPA.Click

        picSELECT_BRAND.Image = picPITAPA.Image
        FENRADOR_KESSAI_BRAND = "PiTaPa"
        SELECT_BRAND()

    End Sub

    ''' <summary>
    ''' Runs once per start, because the timer disables itself first. FENRADOR_KESSAI_RET is reset
    ''' so that the Finally block reacts only to a failure returned by this tick's call.
    ''' </summary>
    Private Sub timKESSAI_Tick(sender As Object, e As EventArgs) Handles timKESSAI.Tick

        timKESSAI.Enabled = False

        Dim ret As Integer = 0
        FENRADOR_KESSAI_RET = 0

        Try

            picCANCEL.Visible = True
            picP400_CANCEL.Visible = False

            lblERRMSG.Text = ""

            ' A failed open is tried once more. If both attempts fail, the Sub exits with
            ' FENRADOR_KESSAI_RET still 0, so the Finally block does nothing and DEVICE_OPEN's
            ' error text stays on the label.
            If DEVICE_OPEN() = False Then

                If DEVICE_OPEN() = False Then

                    Exit Sub

                End If

            End If

            ' From here on the screen cancel is hidden and picP400_CANCEL is shown, while the
            ' label tells the operator the register is locked until the terminal finishes.
            picCANCEL.Visible = False
            picP400_CANCEL.Visible = True
            lblERRMSG.Text = "Vesca端末で操作中です。（Vesca端末の操作が終わるまでレジは操作できません）"
            TraceOut(lblERRMSG.Text, 0)

            ' The receipt number is passed as the sequence argument of whichever terminal call
            ' follows.
            Dim seq As Integer = GET_RECEIPT_NO(40, False)

            AxOP.TrainingMode = False
            ret = AxOP.SetParameterInformation("POSTransactionID", "012345678912345")
            ret = AxOP.SetParameterInformation("lang", "ja")

            TraceOut("FENRADOR_KESSAI_MODE =" & FENRADOR_KESSAI_MODE, 0)
            TraceOut("FENRADOR_KESSAI_KINOU=" & FENRADOR_KESSAI_KINOU, 0)

            Select Case FENRADOR_KESSAI_MODE
                Case "クレジット"

                    AxOP.PaymentMedia = 1

                    ' Credit sends only the amount, other amount, timeout and sequence. An unknown
                    ' function string skips the terminal and reports 999.
                    Select Case FENRADOR_KESSAI_KINOU

                        Case "売上"

                            TraceOut("AuthorizeSales(" & seq & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.AuthorizeSales(seq, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)

                        Case "事前承認"

                            TraceOut("AuthorizePreSales(" & seq & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.AuthorizePreSales(seq, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)

                        ' Before a credit cancel the caller must set FENRADOR_KESSAI_DATE and
                        ' FENRADOR_KESSAI_SLIPNO, which are sent as the Date and SlipNumber
                        ' parameters of the manual refund.
                        Case "取消"

                            AxOP.SetParameterInformation("Type", "ManualRefund")
                            AxOP.SetParameterInformation("Date", FENRADOR_KESSAI_DATE)
                            AxOP.SetParameterInformation("SlipNumber", FENRADOR_KESSAI_SLIPNO)
                            TraceOut("AuthorizeRefund(" & seq & "," & FENRADOR_KESSAI_AMOUNT & "," & FENRADOR_KESSAI_OTHERS & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.AuthorizeRefund(seq, FENRADOR_KESSAI_AMOUNT, FENRADOR_KESSAI_OTHERS, FENRADOR_KESSAI_TIMOUT)

                        Case Else

                            lblERRMSG.Text = "クレジット　機能指定エラー"
                            ' The Finally block replaces this text with "999 " and the
                            ' FENRADOR_ERRMSG text for an unknown code.
                            FENRADOR_KESSAI_RET = 999

                    End Select

                ' Electronic-money calls take only the sequence and timeout, so the amount and the
                ' chosen brand must be set as parameters before the call.
                Case "電子マネー"

                    AxOP.PaymentMedia = 1
                    ret = AxOP.SetParameterInformation("Amount", FENRADOR_KESSAI_AMOUNT)
                    ret = AxOP.SetParameterInformation("ServiceName", FENRADOR_KESSAI_BRAND)
                    ret = AxOP.SetParameterInformation("termDealNumber", 123456)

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

                            lblERRMSG.Text = "電子マネー　機能指定エラー"
                            FENRADOR_KESSAI_RET = 999


                    End Select

                Case "ＱＲコード"

                    Select Case FENRADOR_KESSAI_KINOU

                        Case "売上"

                            TraceOut("ServiceName   =" & FENRADOR_KESSAI_BRAND, 0)
                            TraceOut("Amount        =" & FENRADOR_KESSAI_AMOUNT, 0)
                            ' Only the masked code is logged; the unmasked text goes to the
                            ' terminal in the next lines.
                            TraceOut("qrCode        =" & MASK_CODE(txtQRCODE.Text), 0)

                            ret = AxOP.SetParameterInformation("ServiceName", FENRADOR_KESSAI_BRAND)
                            ret = AxOP.SetParameterInformation("Amount", FENRADOR_KESSAI_AMOUNT)
                            ret = AxOP.SetParameterInformation("qrCode", txtQRCODE.Text)
                            ret = AxOP.SetParameterInformation("qrCodeMode", "CPM")
                            ret = AxOP.SetParameterInformation("validTime", "5")

                            TraceOut("SubtractValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.SubtractValue(seq, FENRADOR_KESSAI_TIMOUT)

                        ' A QR cancel does not use the form's amount. It takes the amount from
                        ' D_VCAT.D0090 and the transaction number from D_VCAT.D0140, so D_VCAT
                        ' must still hold the sale's result fields when this screen opens.
                        Case "取消"

                            AxOP.Amount() = D_VCAT.D0090
                            ret = AxOP.SetParameterInformation("ServiceName", "QRPayment")
                            ret = AxOP.SetParameterInformation("cancelType", "2")
                            ret = AxOP.SetParameterInformation("cancelTransactionNumber", D_VCAT.D0140)
                            TraceOut("CancelValue(" & seq & "," & FENRADOR_KESSAI_TIMOUT & ")", 0)
                            FENRADOR_KESSAI_RET = AxOP.CancelValue(seq, FENRADOR_KESSAI_TIMOUT)

                        Case Else

                            lblERRMSG.Text = "QRｺｰﾄﾞ決済　機能指定エラー"
                            FENRADOR_KESSAI_RET = 999


                    End Select


                ' The three arguments are locals set just above. The return value of
                ' AccessDailyLog is not stored, so FENRADOR_KESSAI_RET stays 0 and the Finally
                ' block does nothing for this mode.
                Case "マルチ決済端末日計処理"

                    Dim buncodeDateKey As Integer = 1
                    Dim buncodeSalesCount As Integer = 2
                    Dim buncodeNumeric As Integer = -1

                    AxOP.TrainingMode = False
                    'MEDIA TYPE
                    AxOP.PaymentMedia = CAT_MEDIA_NONDEFINE

                    AxOP.SetParameterInformation("Type", 1)
                    AxOP.AccessDailyLog(buncodeDateKey, buncodeSalesCount, buncodeNumeric)

            End Select

        Finally

            ' This block also runs after an early Exit Sub. It acts only on a nonzero code
            ' returned directly by the call, since a 0 means the outcome will come through the
            ' AxOP events.
            If FENRADOR_KESSAI_RET <> 0 Then

                Select Case FENRADOR_KESSAI_RET

                    ' For 113 and 114 the label is cleared and timCHECK shows the busy-terminal
                    ' dialog on its next tick. Any other code is shown with its text; for example,
                    ' 112 shows "112 指定されたTimeoutミリ秒の間に応答がありません".
                    Case 113, 114
                        lblERRMSG.Text = ""
                        picCANCEL.Visible = True

                        timCHECK.Enabled = True

                    Case Else

                        lblERRMSG.Text = FENRADOR_KESSAI_RET & " " & FENRADOR_ERRMSG(FENRADOR_KESSAI_RET)

                End Select

                TraceOut(lblERRMSG.Text, 0)
                ' After a direct failure the device is released and closed, and the claim flag is
                ' cleared, so the next start goes through a full open and claim again.
                ret = AxOP.ReleaseDevice()

                If ret <> 0 Then
                    TraceOut("ReleaseDevice STS=" & ret, 0)
                End If

                ret = AxOP.Close()

                If ret <> 0 Then
                    TraceOut("Close STS=" & ret, 0)
                End If

                FENRADOR_OPEN_CLAIM = 0

                picCANCEL.Visible = True

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Opens the terminal, sets up the serial or TCP link, then claims it. Returns True without
    ''' touching the device when FENRADOR_OPEN_CLAIM is already 1. The claim flag is set only after a
    ''' successful claim. An exception returns False.
    ''' </summary>
    Private Function DEVICE_OPEN() As Boolean

        DEVICE_OPEN = False

        Try

            Dim serialPORT As String = ""
            Dim ret As Integer = 0

            Dim ports As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

            ' The 8000 ms timeout is set before the early return, so the claim and every terminal
            ' call in timKESSAI use it even when the device was already claimed.
            FENRADOR_KESSAI_TIMOUT = 8000

            TraceOut("■■Vasca処理<開始>■■", 0)

            If FENRADOR_OPEN_CLAIM = 1 Then
                DEVICE_OPEN = True
                Exit Function
            End If

            TraceOut("AxOP.Open", 0)
            ' If Open fails, the control is closed again and the function returns False, leaving
            ' the error code and its text on lblERRMSG.
            ret = AxOP.Open("Fenrador.CAT.001")
            If ret <> 0 Then

                lblERRMSG.Text = "AxOP.Open Error " & ret & " " & FENRADOR_ERRMSG(ret)
                TraceOut(lblERRMSG.Text, 0)

                TraceOut("AxOP.Close", 0)
                ret = AxOP.Close()

                If ret <> 0 Then

                    TraceOut("AxOP.Close Error " & ret & " " & FENRADOR_ERRMSG(ret), 0)

                End If

                Exit Function

            End If


            ' Connection mode 0 is serial: the port name in M_SYSF_TB(78).PARA1 must be set and
            ' must also be one of the ports present. For example, "COM3" when only COM1 and COM4
            ' exist leaves serialPORT empty and fails before the claim. Mode 1 uses TCP, with the
            ' address taken from PARA3. Any other mode is an error.
            If FENRADOR_CONECT_MODE = 0 Then

                If M_SYSF_TB(78).PARA1 = "" Then

                    lblERRMSG.Text = "シリアルポートが設定されていません"
                    TraceOut(lblERRMSG.Text, 0)

                    ret = AxOP.Close()

                    If ret <> 0 Then

                        TraceOut("Close Error " & ret & " " & FENRADOR_ERRMSG(ret), 0)

                    End If

                    Exit Function

                Else

                    ports = My.Computer.Ports.SerialPortNames

                    Dim port As String

                    serialPORT = ""

                    For Each port In ports
                        If port = M_SYSF_TB(78).PARA1 Then
                            serialPORT = M_SYSF_TB(78).PARA1
                            Exit For
                        End If
                    Next

                    If serialPORT = "" Then
                        lblERRMSG.Text = "設定したシリアルポートに接続されていません"
                        TraceOut(lblERRMSG.Text, 0)
                        ret = AxOP.Close()

                        If ret <> 0 Then

                            TraceOut("Close Error " & ret & " " & FENRADOR_ERRMSG(ret), 0)

                        End If
                        Exit Function

                    End If

                    AxOP.ComPort = serialPORT

                    TraceOut("COM PORT:" & serialPORT, 0)

                End If

            ElseIf FENRADOR_CONECT_MODE = 1 Then

                TraceOut("FENRADOR_CONECT_MODE = 1", 0)

                AxOP.TCP_Addr = M_SYSF_TB(78).PARA3
                AxOP.TCP_PortNo = 3647
                TraceOut("AxOP.TCP_Addr  :" & M_SYSF_TB(78).PARA3, 0)
                TraceOut("AxOP.TCP_PortNo:3647", 0)

            Else

                lblERRMSG.Text = "通信インターフェイス区分が不正です（" & FENRADOR_CONECT_MODE & "）"
                TraceOut(lblERRMSG.Text, 0)

                ret = AxOP.Close()

                If ret <> 0 Then

                    TraceOut("Close Error " & ret & " " & FENRADOR_ERRMSG(ret), 0)

                End If

                Exit Function

            End If


            TraceOut("AxOP.ClaimDevice", 0)
            ' A failed claim is followed by a release. Only if the release also fails does the
            ' operator get the dialog asking for staff. The device is closed in both cases and the
            ' function returns False.
            ret = AxOP.ClaimDevice(FENRADOR_KESSAI_TIMOUT)

            If ret <> 0 Then

                lblERRMSG.Text = "AxOP.ClaimDevice Error STS=" & ret & " " & FENRADOR_ERRMSG(ret)
                TraceOut(lblERRMSG.Text, 0)
                TraceOut("AxOP.ReleaseDevice", 0)
                ret = AxOP.ReleaseDevice()

                If ret <> 0 Then

                    TraceOut("AxOP.ReleaseDevice STS=" & ret & " " & FENRADOR_ERRMSG(ret), 0)

                    ' frm01BACKFORM shows the form named in SYS_BLACKBACK_FORM, and that form
                    ' reads its text from these globals, so all of them must be set before
                    ' ShowDialog.
                    frm91KAKUNIN_TITLE = "確認"
                    frm91KAKUNIN_MSG1 = "決済端末がコマンドを受け付けられない状態です。"
                    frm91KAKUNIN_MSG2 = "当薬局の担当者を呼んでください。"
                    frm91KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                    Dim frmKAKUNIN As New frm01BACKFORM

                    frmKAKUNIN.ShowDialog()


                    picCANCEL.Visible = True

                End If

                TraceOut("AxOP.Close", 0)
                ret = AxOP.Close()

                If ret <> 0 Then
                    TraceOut("AxOP.Close STS=" & ret & " " & FENRADOR_ERRMSG(ret), 0)
                End If

                Exit Function

            Else

                DEVICE_OPEN = True

            End If

            ' This line is reached only after a successful claim. Later calls return True at once
            ' until timKESSAI's Finally or timERROR's error branch sets the flag back to 0.
            FENRADOR_OPEN_CLAIM = 1

        Catch ex As Exception

            Call ERROR_MESSAGE(Me.Name, "DEVICE OPEN", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Maps the codes 101 to 114 to their texts. Any other value, including 0 and the form's own
    ''' 999, gives "不明なエラーです".
    ''' </summary>
    Private Function FENRADOR_ERRMSG(intERRCODE As Integer) As String
        '********************************************************  
        ' 機能：VESCAのエラーメッセージ取得
        '******************************************************** 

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
    ''' Copies the terminal's result into D_VCAT for the caller. frm37Fenrador_RET is set after the
    ''' Try, so even a failed copy is reported as completed and timERROR closes the form.
    ''' </summary>
    Private Sub AxOP_OutputCompleteEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_OutputCompleteEventEvent) Handles AxOP.OutputCompleteEvent
        '********************************************************  
        ' 機能：出力順守イベント
        '******************************************************** 
        Try

            TraceOut("AxOP_OutputCompleteEvent", 0)
            D_VCAT.D0040 = FENRADOR_KESSAI_MODE
            TraceOut("D_VCAT.D0040 = " & FENRADOR_KESSAI_MODE, 0)

            ' When the brand is "ElectronicMoney", the service the terminal reports is stored
            ' instead. Otherwise the chosen brand is stored, which is empty for credit.
            If FENRADOR_KESSAI_BRAND = "ElectronicMoney" Then
                D_VCAT.D0050 = AxOP.CurrentService
            Else
                D_VCAT.D0050 = FENRADOR_KESSAI_BRAND
            End If

            ' The log always shows CurrentService, so it can differ from the D0050 value stored
            ' just above.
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

        Catch ex As System.AccessViolationException
            Call ERROR_MESSAGE("AxOP_OutputCompleteEvent", "AccessViolationException", ex.Message)
        Catch ex As Exception
            Call ERROR_MESSAGE("AxOP_OutputCompleteEvent", "Exception", ex.Message)
        End Try

        frm37Fenrador_RET = "KANRYO"

    End Sub

    ''' <summary>
    ''' Logs and stores every terminal error field, then picks the message to show. frm37Fenrador_RET
    ''' is set to "ERROR" after the Try, even when handling threw, so timERROR always ends the
    ''' screen.
    ''' </summary>
    Private Sub AxOP_ErrorEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_ErrorEventEvent) Handles AxOP.ErrorEvent
        '********************************************************  
        ' 機能：エラーイベント
        '******************************************************** 
        Try

            TraceOut("AxOP_ErrorEvent", 0)
            ' The clear response is set here at the start as well, so it is already in place if
            ' the handling below throws.
            e.pErrorResponse = OposCAT_SO.OposCATConstControl.OPOS_ER_CLEAR

            D_VCAT.D0040 = FENRADOR_KESSAI_MODE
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

            ' For electronic money the service the terminal reports replaces the brand chosen on
            ' screen.
            If FENRADOR_KESSAI_MODE = "電子マネー" Then
                D_VCAT.D0050 = AxOP.CurrentService
            End If

            D_VCAT.D0080 = AxOP.AccountNumber
            D_VCAT.D0090 = AxOP.SettledAmount
            D_VCAT.D0100 = AxOP.ApprovalCode
            D_VCAT.D0110 = AxOP.CardCompanyID
            D_VCAT.D0120 = AxOP.CenterResultCode
            D_VCAT.D0130 = AxOP.SlipNumber
            D_VCAT.D0140 = AxOP.TransactionNumber
            D_VCAT.D0150 = AxOP.TransactionType
            D_VCAT.OUTOU = AxOP.ResponseCode
            D_VCAT.KEKKA = AxOP.ResultCode
            D_VCAT.KEKEX = AxOP.ResultCodeExtended
            D_VCAT.ERRCD = AxOP.ErrorCode
            D_VCAT.ERREX = AxOP.ErrorCodeExtended
            D_VCAT.ERRDE = AxOP.Errorcodedetail
            D_VCAT.MESGE = AxOP.Message

            TraceOut("Fenrador Error ResponseCode=" & D_VCAT.OUTOU, 0)

            ' For response code "0140" an F9 keystroke is sent to the active window, and no error
            ' text is chosen.
            If D_VCAT.OUTOU = "0140" Then

                TraceOut("Send Key F9", 0)

                SendKeys.SendWait("{F9}")

            Else

                TraceOut("Fenrador Error ResultCode=" & D_VCAT.KEKKA & " ResultCodeExtended=" & D_VCAT.KEKEX, 0)
                TraceOut("Fenrador Error ErrorCode=" & D_VCAT.ERRCD & " ErrorCodeExtended=" & D_VCAT.ERREX & " Errorcodedetail=" & D_VCAT.ERRDE, 0)

                ' With no terminal message, the label shows the code and its text. For 114 the
                ' extended code and detail are added; for example, ERRCD 114, ERREX 5 and detail
                ' "X" give "114 拡張エラーを示します Extended=5 detail=X".
                If D_VCAT.MESGE = "" Then

                    lblERRMSG.Text = FENRADOR_ERRMSG(D_VCAT.ERRCD)

                    lblERRMSG.Text = D_VCAT.ERRCD & " " & FENRADOR_ERRMSG(D_VCAT.ERRCD)


                    If D_VCAT.ERRCD = 114 Then

                        lblERRMSG.Text &= " Extended=" & D_VCAT.ERREX & " detail=" & D_VCAT.ERRDE

                    End If

                Else

                    TraceOut("Fenrador Error Message=" & D_VCAT.MESGE, 0)
                    lblERRMSG.Text = D_VCAT.MESGE

                    Select Case FENRADOR_KESSAI_MODE

                        Case "電子マネー"

                            ' A detail starting with "TF" is split by position: characters 3 and 4
                            ' are the transaction type, and characters 6 to 8 are the numeric
                            ' code. For example, T,F,0,6, any character, then 4,0,3 gives type
                            ' "06" and code 403. A non-numeric code makes CInt throw into the
                            ' Catch below, and the flag is still set to "ERROR".
                            If Mid(D_VCAT.ERRDE, 1, 2) = "TF" Then

                                Dim TRANS_SYUBETSU As String = Mid(D_VCAT.ERRDE, 3, 2)

                                Select Case CInt(Mid(D_VCAT.ERRDE, 6, 3))

                                    Case 203

                                        lblERRMSG.Text = "[E203] 通信エラーが発生しました。"

                                    Case 401

                                        lblERRMSG.Text = "[E401] 残高不足です。　チャージしてから再度取引、または別の方法にて取引を実施して" & vbCrLf & "ください。"

                                    Case 403

                                        ' Codes 403, 409, 503 and 504 replace the terminal's
                                        ' message only for type "06"; for other types the
                                        ' terminal's own Message stays on the label.
                                        If TRANS_SYUBETSU = "06" Then

                                            lblERRMSG.Text = "[E403] 選択したブランドに対応したカードをかざしてください。"

                                        End If

                                    Case 409

                                        If TRANS_SYUBETSU = "06" Then

                                            lblERRMSG.Text = "[E409] このカードはご利用できません。　カード裏面のＷＡＯＮの各コールセンターに" & vbCrLf & "お問い合わせください。"

                                        End If

                                    Case 503

                                        If TRANS_SYUBETSU = "06" Then

                                            lblERRMSG.Text = "[E503] このカードはご利用できません。　カード裏面のＷＡＯＮの各コールセンターに" & vbCrLf & "お問い合わせください。"

                                        End If

                                    Case 504

                                        If TRANS_SYUBETSU = "06" Then

                                            lblERRMSG.Text = "[E504] このカードはご利用できません。　カード裏面のＷＡＯＮの各コールセンターに" & vbCrLf & "お問い合わせください。"

                                        End If

                                    Case 801

                                        lblERRMSG.Text = "[E801] 処理未了エラーが発生しました。　所定の操作を行ってください。"

                                    Case 802

                                        lblERRMSG.Text = "[E802] 処理未了エラーが発生しました。　所定の操作を行ってください。"

                                    Case 803

                                        lblERRMSG.Text = "[E803] 処理未了エラーが発生しました。　所定の操作を行ってください。"

                                End Select

                            End If

                        Case "ＱＲコード"

                            ' The QR detail must match the whole string exactly. Any other detail
                            ' keeps the terminal's message.
                            Select Case D_VCAT.ERRDE

                                Case "SQE-04999"
                                    lblERRMSG.Text = "[SQE-04999] 読取ったバーコードは選択したブランドのバーコードではありません。"

                            End Select

                    End Select

                    TraceOut(lblERRMSG.Text, 0)

                End If

            End If

            ' OPOS_ER_CLEAR is the UnifiedPOS clear response, so the service drops the failed
            ' request instead of retrying it.
            e.pErrorResponse = OposCAT_SO.OposCATConstControl.OPOS_ER_CLEAR

        Catch ex As System.AccessViolationException
            Call ERROR_MESSAGE("AxOP_ErrorEvent", "AccessViolationException", ex.Message)
        Catch ex As Exception
            Call ERROR_MESSAGE("AxOP_ErrorEvent", "Exception", ex.Message)
        End Try

        frm37Fenrador_RET = "ERROR"

    End Sub

    Private Sub AxOP_DirectIOEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_DirectIOEventEvent) Handles AxOP.DirectIOEvent
        '********************************************************  
        ' 機能：DirectIOイベント
        '******************************************************** 

    End Sub

    Private Sub AxOP_StatusUpdateEvent(sender As Object, e As AxOposCAT_FenradorCO._IOPOSCATEvents_StatusUpdateEventEvent) Handles AxOP.StatusUpdateEvent
        '********************************************************  
        ' 機能：ステータス更新イベント
        '******************************************************** 

    End Sub

    Private Sub timTIMEOUT_Tick(sender As Object, e As EventArgs) Handles timTIMEOUT.Tick
        '********************************************************  
        ' 機能：タイムアウト監視処理
        '******************************************************** 

        timTIMEOUT.Enabled = False

        ' Clearing the brand makes the operator choose again. This tick neither releases the
        ' device nor closes the form.
        FENRADOR_KESSAI_BRAND = ""

        lblERRMSG.Text = "端末から応答がありません（タイムアウト）"

        TraceOut(lblERRMSG.Text, 0)

    End Sub

    ''' <summary>
    ''' Polls frm37Fenrador_RET once a second, because the terminal events only set the flag. Both
    ''' outcomes release and close the device before the form closes.
    ''' </summary>
    Private Sub timERROR_Tick(sender As Object, e As EventArgs) Handles timERROR.Tick
        '********************************************************  
        ' 機能：エラー監視処理
        '******************************************************** 

        Try

            If frm37Fenrador_RET = "KANRYO" Then

                timERROR.Enabled = False

                Dim ret As Integer = 0

                ret = AxOP.ReleaseDevice()

                If ret <> 0 Then

                    TraceOut("ReleaseDevice STS=" & ret, 0)

                End If

                ret = AxOP.Close()

                If ret <> 0 Then

                    TraceOut("Close STS=" & ret, 0)

                End If

                Me.Close()

            ElseIf frm37Fenrador_RET = "ERROR" Then

                timERROR.Enabled = False

                Dim ret As Integer = 0

                ret = AxOP.ReleaseDevice()

                If ret <> 0 Then

                    TraceOut("ReleaseDevice STS=" & ret, 0)

                End If

                ret = AxOP.Close()

                If ret <> 0 Then

                    TraceOut("Close STS=" & ret, 0)

                End If

                ' Only the error path clears the claim flag here.
                FENRADOR_OPEN_CLAIM = 0

                Try

                    ' Characters 6 to 8 of the detail decide the follow-up. Codes 801 to 803
                    ' always open the incomplete-transaction dialog; 403 opens it only in
                    ' SYS_KAIHATSU_MODE. Unlike the event handler, this check does not test the
                    ' "TF" prefix or the type.
                    Select Case Mid(D_VCAT.ERRDE, 6, 3)

                        Case "801", "802", "803"

                            ' The dialog may set frm37Fenrador_RET to "KANRYO". In that case the
                            ' screen closes as completed, not as an error.
                            Dim frm As New frm37Vesca処理未了

                            frm.ShowDialog()

                            If frm37Fenrador_RET = "KANRYO" Then

                                Me.Close()

                            End If

                            ' If the dialog did not report completion, the label is cleared, and
                            ' the form still closes below with frm37Fenrador_RET left as "ERROR".
                            lblERRMSG.Text = ""

                        Case "403"

                            If SYS_KAIHATSU_MODE Then
                                Dim frm As New frm37Vesca処理未了

                                frm.ShowDialog()

                                If frm37Fenrador_RET = "KANRYO" Then

                                    Me.Close()

                                End If

                                lblERRMSG.Text = ""
                            End If

                    End Select

                    ' The brand is cleared and the form closes for every error, whether or not a
                    ' dialog was shown.
                    FENRADOR_KESSAI_BRAND = ""

                    Me.Close()

                Catch ex As Exception
                    Call ERROR_MESSAGE(Me.Name, "timERROR_Tick", ex.Message)
                End Try

            End If

        Catch ex As System.AccessViolationException
            Call ERROR_MESSAGE("timERROR_Tick", "AccessViolationException", ex.Message)
        Catch ex As Exception
            Call ERROR_MESSAGE("timERROR_Tick", "Exception", ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Has no Handles clause; it is reached from Escape in KeyDown and from btnCANCEL2_Click. The
    ''' claim flag is not reset here, but the next Load of this form sets it to 0.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs)
        '********************************************************  
        ' 機能：取消ボタンクリック
        '******************************************************** 

        Try

            If FENRADOR_OPEN_CLAIM = 1 Then
                Dim ret As Integer = 0

                ret = AxOP.ReleaseDevice()

                If ret <> 0 Then
                    TraceOut("ReleaseDevice STS=" & ret, 0)
                End If

                ret = AxOP.Close()

                If ret <> 0 Then
                    TraceOut("Close STS=" & ret, 0)
                End If

            End If

            frm37Fenrador_RET = "CANCEL"
            Me.Close()

        Catch ex As Exception
            Call ERROR_MESSAGE("btnCANCEL_Click", "", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fires once after timKESSAI's Finally sees code 113 or 114. It beeps, clears the brand so the
    ''' operator chooses again, and shows the same dialog mechanism used in DEVICE_OPEN, with text
    ''' asking the operator to check the terminal's waiting screen.
    ''' </summary>
    Private Sub timCHECK_Tick(sender As Object, e As EventArgs) Handles timCHECK.Tick
        '********************************************************  
        ' 機能：チェック
        '******************************************************** 

        timCHECK.Enabled = False
        SPKBEEP(4)
        FENRADOR_KESSAI_BRAND = ""

        frm91KAKUNIN_TITLE = "確認"
        frm91KAKUNIN_MSG1 = "決済端末がコマンドを受け付けられない状態です。"
        frm91KAKUNIN_MSG2 = "直前の操作が終わっていない可能性があります。"
        frm91KAKUNIN_MSG3 = "待受画面になっていることを確認してください。"

        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

        Dim frmKAKUNIN As New frm01BACKFORM

        frmKAKUNIN.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fires once, so the automatic credit sale starts from the message loop after the form is
    ''' shown, not from inside Load.
    ''' </summary>
    Private Sub timJIKKOU_Tick(sender As Object, e As EventArgs) Handles timJIKKOU.Tick
        '********************************************************  
        ' 機能：決済開始
        '******************************************************** 

        timJIKKOU.Enabled = False

        btnKAISHI_Click(sender, e)

    End Sub

    Private Sub btnCANCEL2_Click(sender As Object, e As EventArgs)

        Call btnCANCEL_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Does the same as btnCANCEL_Click: it releases and closes only a claimed device, then reports
    ''' "CANCEL" to the caller and closes the form.
    ''' </summary>
    Private Sub picCANCEL_Click(sender As Object, e As EventArgs) Handles picCANCEL.Click

        Try

            If FENRADOR_OPEN_CLAIM = 1 Then
                Dim ret As Integer = 0

                ret = AxOP.ReleaseDevice()

                If ret <> 0 Then
                    TraceOut("ReleaseDevice STS=" & ret, 0)
                End If

                ret = AxOP.Close()

                If ret <> 0 Then
                    TraceOut("Close STS=" & ret, 0)
                End If

            End If

            frm37Fenrador_RET = "CANCEL"
            Me.Close()

        Catch ex As Exception
            Call ERROR_MESSAGE("btnCANCEL_Click", "", ex.Message)
        End Try

    End Sub

    Private Sub btnSELECT_BRAND_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtQRCODE_TextChanged(sender As Object, e As EventArgs) Handles txtQRCODE.TextChanged

    End Sub
End Class
