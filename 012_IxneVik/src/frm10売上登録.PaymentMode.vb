' Handles the keys pressed on the sales-entry form while it is in payment mode and in completion
' mode. GAMEN_MODE_SHIHARAI sends Enter through INPUT_MODE: 0 takes a payment code, 1 an amount, 2
' a sheet count and 3 a rate. Each step records its value through INPUT_SIHARAI_CODE,
' INPUT_SIHARAI_KIN, INPUT_SIHARAI_MAI or INPUT_SIHARAI_RITU, and KINGAKU_KEISAN then recomputes
' the totals. Once TORIHIKI_END is set, the form may print a delivery slip and calls
' KESSAI_KANRYOU_SYORI; GAMEN_MODE_KANRYO later clears the buffer for the next sale. Dialogs are
' opened by putting a form name in SYS_BLACKBACK_FORM and showing frm01BACKFORM, and each answer
' is read back from shared globals such as frm92KAKUNIN_STS and SYS_CTLTRM_RET.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    '==============================================================================
    '   機能    :画面モード＝（支払い）の時の動作処理
    '   備考    :
    '==============================================================================
    Private Function GAMEN_MODE_SHIHARAI(ByVal strKEY As String) As Integer
        ' Any exception is logged through ERROR_MESSAGE, and the function then returns whatever
        ' code it held when the exception was thrown.
        Try
            ' 0 is returned for any key other than Enter, "/" and END.
            GAMEN_MODE_SHIHARAI = 0
            ' Clears the previous error message before each key is handled.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            Select Case strKEY
                Case "Enter"            '完了時処理

                    ' Stays -1 until a path reaches success, so every early Exit Function in the
                    ' Enter branch reports -1 unless a later line has already set 1.
                    GAMEN_MODE_SHIHARAI = -1

                    Select Case INPUT_MODE

                        '-----支払いコード入力-----
                        Case 0
                            ' Mode 0: a payment code is expected in txtINDATA.
                            Call TraceOut("支払コード入力", 1)

                            '----
                            If txtINDATA.Text = "" And GENKIN_KAKUNIN = 0 Then
                                '    －現金額確認が必要
                                If URIAGE_MAIN.SSETU = 0 Then
                                    ' Reached only when Enter is pressed on empty input before the
                                    ' cash question has been declined. With this setting at "1"
                                    ' the question is skipped, and the empty input is then
                                    ' rejected by the checks at the label.
                                    If M_SYSF_TB(20).PARA1 = "1" Then
                                        GoTo GAMEN_MODE_SHIHARAI_PROC
                                    End If

                                    ' FLAG2 "1" reverses the wording: a positive URIA3 asks about
                                    ' a cash refund, whereas with any other FLAG2 a positive URIA3
                                    ' asks about a cash payment.
                                    If URIAGE_MAIN.FLAG2 = "1" Then
                                        '---- 返金依頼 ----

                                        If URIAGE_MAIN.URIA3 > 0 Then
                                            frm92KAKUNIN_MSG1 = "現金での返金ですか？"
                                            frm92KAKUNIN_MSG2 = "現金以外の返金は いいえ で戻ってください"
                                            frm92KAKUNIN_MSG3 = ""
                                        Else
                                            frm92KAKUNIN_MSG1 = "現金でのお支払いですか？"
                                            frm92KAKUNIN_MSG2 = "現金以外のお支払いは いいえ で戻ってください"
                                            frm92KAKUNIN_MSG3 = ""
                                        End If
                                    Else
                                        '---- 支払有の場合計上確認あり ----

                                        If URIAGE_MAIN.URIA3 > 0 Then
                                            frm92KAKUNIN_MSG1 = "現金でのお支払いですか？"
                                            frm92KAKUNIN_MSG2 = "現金以外のお支払いは いいえ で戻ってください"
                                            frm92KAKUNIN_MSG3 = ""
                                        Else
                                            frm92KAKUNIN_MSG1 = "現金での返金ですか？"
                                            frm92KAKUNIN_MSG2 = "現金以外の返金は いいえ で戻ってください"
                                            frm92KAKUNIN_MSG3 = ""
                                        End If
                                    End If

                                    ' YES is the preselected answer, so an immediate Enter in the
                                    ' dialog confirms cash.
                                    frm92KAKUNIN_DEFAULT = "YES"
                                    frm92KAKUNIN_TITLE = "確認"
                                    Call TraceOut(frm92KAKUNIN_MSG1, 1)

                                    ' The frm92KAKUNIN name is placed in SYS_BLACKBACK_FORM before
                                    ' frm01BACKFORM is shown, and the answer is read back from
                                    ' frm92KAKUNIN_STS.
                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                    Dim frmGENKIN As New frm01BACKFORM
                                    frmGENKIN.ShowDialog()
                                    '---- オンレジバックフォーム処理 ----

                                    If frm92KAKUNIN_STS = "YES" Then
                                        '---- ＯＫ ----
                                        txtINDATA.Text = "1"
                                        ' YES turns the empty input into code "1", then jumps to
                                        ' the same validation used for typed codes.
                                        GoTo GAMEN_MODE_SHIHARAI_PROC
                                    End If
                                    '---- 次回処理をスルーする ----

                                    GENKIN_KAKUNIN = 1
                                    ' GENKIN_KAKUNIN was set to 1 on NO, so the next empty Enter
                                    ' bypasses this dialog and gets the "select a payment method"
                                    ' error.
                                    Exit Function
                                Else
                                    '---- 売掛計上確認 ----
                                    If URIAGE_MAIN.FLAG2 = "0" Then
                                        ' A nonzero SSETU takes the credit-sale path instead.
                                        ' FLAG2 "0" asks whether to post the sale on credit, and
                                        ' any other value asks whether to cancel a posting already
                                        ' made.
                                        frm92KAKUNIN_MSG1 = "売掛に計上しますか？（いいえ→売掛解除）"
                                    Else
                                        frm92KAKUNIN_MSG1 = "計上した売掛を取消しますか？"
                                    End If
                                    ' The facility and patient names are shown so the operator can
                                    ' check the account before answering.
                                    frm92KAKUNIN_MSG2 = "　　施設：　" & URIAGE_MAIN.SNAME
                                    frm92KAKUNIN_MSG3 = "　　患者：　" & URIAGE_MAIN.KNAME
                                    frm92KAKUNIN_DEFAULT = "YES"
                                    frm92KAKUNIN_TITLE = "確認"

                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                    Dim frmURIKAKE As New frm01BACKFORM
                                    frmURIKAKE.ShowDialog()

                                    ' NO releases the credit sale by clearing the facility and
                                    ' patient fields and the four header labels. It returns -1 and
                                    ' records no payment.
                                    If frm92KAKUNIN_STS = "NO" Then
                                        '---- 売掛解除 ----
                                        URIAGE_MAIN.SSETU = 0
                                        URIAGE_MAIN.SNAME = ""
                                        URIAGE_MAIN.KANJA = 0
                                        URIAGE_MAIN.KNAME = ""
                                        lblHEAD1.Text = ""
                                        lblHEAD2.Text = ""
                                        lblHEAD3.Text = ""
                                        lblHEAD4.Text = ""
                                        Exit Function
                                    End If

                                    ' YES feeds code "3" back in as an Enter through UriageKeyMain
                                    ' with SYS_URIAGE_INPUT emptied. If that fails, the form drops
                                    ' back to code entry.
                                    txtINDATA.Text = "3"
                                    SYS_URIAGE_INPUT = ""
                                    If UriageKeyMain("Enter") = False Then
                                        INPUT_MODE = 0
                                        txtINDATA.Text = ""
                                        Call DISP_GUID()
                                        Exit Function
                                    End If
                                    ' Records an amount of 0 on the current payment index and
                                    ' returns -1; TORIHIKI_END is not set on this path.
                                    Call INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, 0)
                                    Exit Function
                                End If
                            End If

' Typed codes arrive here, and so do the two jumps from the cash-confirmation path.
GAMEN_MODE_SHIHARAI_PROC:
                            '----

                            If CountKeta(txtINDATA.Text) > 3 Then
                                ' Codes longer than three digits are rejected.
                                Call DISP_ERRMSG("支払方法を選択してください。")
                                Exit Function
                            End If

                            'テンキー
                            If txtINDATA.Text = "" Then
                                Call DISP_ERRMSG("支払方法を選択してください。")
                                Exit Function
                            End If
                            ' A code of zero is rejected. Non-numeric text makes CLng throw, which
                            ' the Catch block reports.
                            If CLng(txtINDATA.Text) = 0 Then
                                Call DISP_ERRMSG("支払方法を選択してください。")
                                Exit Function
                            End If
                            ' Codes other than "1" and "3" are accepted only while
                            ' SYS_CASHLESS_KBN is nonzero, and the flag is reset to 0 when used.
                            ' For example, "2" with the flag at 0 shows the error, while "2" with
                            ' the flag at 1 passes and clears the flag.
                            If (txtINDATA.Text <> "1") And (txtINDATA.Text <> "3") Then

                                If SYS_CASHLESS_KBN = 0 Then
                                    Call DISP_ERRMSG("支払方法を選択してください。")
                                    Exit Function
                                Else
                                    SYS_CASHLESS_KBN = 0
                                End If

                            End If

                            ' A failed code lookup returns -1. The INPUT_MODE held right after
                            ' this call decides which branch follows.
                            If INPUT_SIHARAI_CODE(CShort(txtINDATA.Text)) = False Then Exit Function

                            '----入力モード（１入力済）-----

                            If INPUT_MODE = 2 Then

                                ' With INPUT_MODE 2, the stored INPUT_KINGAKU is applied at once
                                ' and the transaction is marked finished.
                                If INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, INPUT_KINGAKU) = False Then Exit Function
                                GAMEN_MODE_SHIHARAI = 1

                                '----
                                TORIHIKI_END = 1

                            Else
                                '----
                                GAMEN_MODE_SHIHARAI = 1

                                '----
                                If txtINDATA.Text = "2" Or
                                     txtINDATA.Text = "3" Or
                                    txtINDATA.Text = "6" Or
                                    txtINDATA.Text = "7" Or
                                     txtINDATA.Text = "50" Or
                                   (URIAGE_MAIN.FLAG2 = "1") Or (URIAGE_MAIN.URIA3 < 0) Then
                                    '電パ不要支払い

                                    If txtINDATA.Text = "1" Then
                                        ' Code "1" can reach this branch only through FLAG2 "1" or
                                        ' a negative URIA3. Only then is cash handed out through
                                        ' the changer, and only when it is enabled and
                                        ' SYS_TSURISENKI_OFFLINE is empty.
                                        If M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then     '釣銭機使用
                                            ' M_SYSF_TB(67).PARA2 chooses between the D-series and
                                            ' C-series changer forms, and every changer step in
                                            ' this file uses the same choice.
                                            If M_SYSF_TB(67).PARA2 = "1" Then
                                                SYS_BLACKBACK_FORM = "frmD3LBM出金"
                                            Else
                                                SYS_BLACKBACK_FORM = "frmC3CTL出金"
                                            End If
                                            SYS_CTL_SYUKIN = "出金（返金）"
                                            SYS_SYUKIN_KUBUN = 0
                                            SYS_SYUKIN_MODE = "0"

                                            ' The changer is always asked for a positive amount,
                                            ' e.g. URIA3 = -1500 gives SYS_SYUKIN_HENKIN = 1500.
                                            If URIAGE_MAIN.URIA3 > 0 Then
                                                SYS_SYUKIN_HENKIN = URIAGE_MAIN.URIA3
                                            Else
                                                SYS_SYUKIN_HENKIN = URIAGE_MAIN.URIA3 * -1
                                            End If

                                            Dim frmHENKIN As New frm01BACKFORM
                                            frmHENKIN.ShowDialog()
                                            ' On CANCEL or ERROR a "/" is sent and Exit Select
                                            ' leaves the INPUT_MODE select. Input is still cleared
                                            ' and totals recomputed, and the function returns 1
                                            ' because that value was set before this branch.
                                            If SYS_CTLTRM_RET = "CANCEL" Then
                                                Call UriageKeyMain("/")
                                                Exit Select
                                            ElseIf SYS_CTLTRM_RET = "ERROR" Then
                                                Call UriageKeyMain("/")
                                                Exit Select
                                            End If
                                        End If
                                    End If

                                    ' These codes take no keyed amount: 0 is recorded and the
                                    ' transaction ends.
                                    If INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, 0) = False Then Exit Function

                                    GAMEN_MODE_SHIHARAI = 1
                                    TORIHIKI_END = 1

                                ElseIf INPUT_SIHARAI_IDX = 0 And M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then     '釣銭機使用

                                    '入金処理
                                    If CashChanger_SNDFILE_CHECK() = True Then
                                        ' When CashChanger_SNDFILE_CHECK is true, the
                                        ' inventory-inquiry form is shown first, with
                                        ' SYS_CASH_ENPTY_CHECK on and SYS_NYUKIN_KBN 4.
                                        SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
                                        SYS_CASH_ENPTY_CHECK = True
                                        SYS_NYUKIN_KBN = 4
                                        Dim frmZAIDAKA As New frm01BACKFORM
                                        frmZAIDAKA.ShowDialog()
                                    End If

                                    CCHEN_MODE = "1"
                                    ' The changer collects only the outstanding balance, e.g.
                                    ' URIA3 5000 with AZUKN 2000 gives 3000.
                                    SYS_CTLTRM_KIN = CInt(URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN)

                                    If M_SYSF_TB(68).PARA2 = "1" Then
                                        ' When M_SYSF_TB(1).PARA2 is "190", M_SYSF_TB(57).PARA1 is
                                        ' forced to "1" in the shared table. The change stays
                                        ' there for later calls.
                                        If M_SYSF_TB(1).PARA2 = "190" Then
                                            Call TraceOut("** 190", 0)
                                            M_SYSF_TB(57).PARA1 = "1"
                                        End If

                                        ' Shrinks the main form and this form to a strip
                                        ' SYS_TSURISEN_SIDE wide at the right edge, e.g.
                                        ' SYS_TSURISEN_WIDTH 1024 gives Left 954 and Width 80.
                                        If M_SYSF_TB(57).PARA1 = "1" Then
                                            SYS_TSURISEN_SIDE = 80
                                            frm00MAIN.Left = SYS_TSURISEN_WIDTH - SYS_TSURISEN_SIDE + 10
                                            frm00MAIN.Width = SYS_TSURISEN_SIDE
                                            frm00MAIN.Height = 600
                                            Me.Left = SYS_TSURISEN_WIDTH - SYS_TSURISEN_SIDE + 10
                                            Me.Width = SYS_TSURISEN_SIDE
                                            Me.Height = 600
                                            SYS_TSURISEN_MODE = 1

                                            pnlSIDE.Visible = True
                                            pnlSIDE.Top = 0
                                            pnlSIDE.Left = 0
                                            pnlSIDE.Width = 140
                                            pnlSIDE.Height = 600
                                            lblSYORICHU.Visible = True
                                            btnCANCEL.Visible = False
                                        End If

                                        ' In this mode the self-service deposit form is opened
                                        ' directly, not through frm01BACKFORM.
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            Dim frmD4LBM入金セルフ As New frmD4LBM入金セルフ
                                            frmD4LBM入金セルフ.ShowDialog()
                                        Else
                                            Dim frmC4CTL入金セルフ As New frmC4CTL入金セルフ
                                            frmC4CTL入金セルフ.ShowDialog()
                                        End If

                                        ' File.Create makes or truncates SUBDSP.txt, and Dispose
                                        ' closes the handle at once, leaving the file empty.
                                        System.IO.File.Create(SYS_FIL_PATH & "\SUBDSP.txt").Dispose()

                                    Else
                                        ' In SYS_POS_MODE "S" the self-checkout deposit form is
                                        ' used.
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            If SYS_POS_MODE = "S" Then
                                                SYS_BLACKBACK_FORM = "frmD5LBMセルフ精算入金"
                                            Else
                                                SYS_BLACKBACK_FORM = "frmD2LBM入金"
                                            End If
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC2CTL入金"
                                        End If
                                        Dim frmNYUKIN As New frm01BACKFORM
                                        frmNYUKIN.ShowDialog()
                                    End If

                                    ' OK records the deposited amount from SYS_SUBDSP_AZUKN and
                                    ' ends the transaction. Exit Select skips the layout restore
                                    ' that follows, so that restore runs only for other results.
                                    If SYS_CTLTRM_RET = "OK" Then
                                        '－正常
                                        btnCANCEL.Visible = False
                                        SYS_CTL_NYUKIN = SYS_SUBDSP_AZUKN

                                        If INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, SYS_CTL_NYUKIN) = False Then Exit Function

                                        GAMEN_MODE_SHIHARAI = 1
                                        TORIHIKI_END = 1
                                        Exit Select
                                    ElseIf SYS_CTLTRM_RET = "ERROR" Then
                                        ' ERROR hands back the amount that was deposited, taken
                                        ' from SYS_SUBDSP_AZUKN.
                                        lblSYORI.Visible = False
                                        '－エラー
                                        If M_SYSF_TB(67).PARA2 = "1" Then
                                            SYS_BLACKBACK_FORM = "frmD3LBM出金"
                                        Else
                                            SYS_BLACKBACK_FORM = "frmC3CTL出金"
                                        End If
                                        SYS_CTL_SYUKIN = "出金（エラー）"
                                        SYS_SYUKIN_KUBUN = 0
                                        SYS_SYUKIN_MODE = "0"
                                        SYS_SYUKIN_HENKIN = SYS_SUBDSP_AZUKN
                                        Dim frmSYUKIN As New frm01BACKFORM
                                        frmSYUKIN.ShowDialog()
                                    End If


                                    ' Restores the saved window size on this form, frm01BACKFORM
                                    ' and frm00MAIN, returns to code entry and cancels with "/".
                                    ' The function returns 1, which was set before this branch.
                                    btnCANCEL.Visible = False
                                    Me.Left = 0
                                    Me.Width = SAVE_FORM_WIDTH
                                    Me.Height = SAVE_FORM_HEIGHT
                                    frm01BACKFORM.Left = 0
                                    frm01BACKFORM.Width = SAVE_FORM_WIDTH
                                    frm01BACKFORM.Height = SAVE_FORM_HEIGHT
                                    frm00MAIN.Left = 0
                                    frm00MAIN.Width = SAVE_FORM_WIDTH
                                    frm00MAIN.Height = SAVE_FORM_HEIGHT

                                    pnlSIDE.Visible = False
                                    SYS_TSURISEN_MODE = 0
                                    INPUT_MODE = 0
                                    Call UriageKeyMain("/")
                                    Exit Function

                                Else
                                    ' Code "8" pays with points through the frm39 point form.
                                    If txtINDATA.Text = "8" Then
                                        SYS_SIHARAI_MEISYO = "使用ポイント"

                                        SYS_TENKEY_KBN = SYS_SIHARAI_MEISYO
                                        ' The points used are capped at CPNT1, and the amount
                                        ' passed to the form is the balance still due (URIA3 minus
                                        ' AZUKN).
                                        SYS_TENKEY_MAX = URIAGE_MAIN.CPNT1
                                        ' Preset to CANCEL, so closing the form without confirming
                                        ' counts as a cancel.
                                        frm39POINT_RET = "CANCEL"
                                        frm39POINT_AMOUNT = CInt(URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN)
                                        frm39POINT_RIYOU = 0

                                        SYS_BLACKBACK_FORM = "frm39ポイント支払"
                                        Dim frmPOINT As New frm01BACKFORM
                                        frmPOINT.ShowDialog()

                                        ' On cancel a "/" is sent and TORIHIKI_END is left
                                        ' unchanged.
                                        If frm39POINT_RET = "CANCEL" Then
                                            Call TraceOut("frm39ポイント支払 : CANSEL", 0)
                                            Call UriageKeyMain("/")

                                        Else
                                            ' The points used, frm39POINT_RIYOU, are recorded as
                                            ' the payment amount.
                                            If INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, frm39POINT_RIYOU) = False Then Exit Function

                                            GAMEN_MODE_SHIHARAI = 1
                                            TORIHIKI_END = 1
                                            Call TraceOut("ポイント支払 : 完了", 0)
                                        End If
                                    Else
                                        SYS_SIHARAI_MEISYO = "お支払金額"

                                        ' The code is looked up in M_TORI, and when found its
                                        ' D0020 goes into the keypad caption; otherwise the
                                        ' generic caption is used.
                                        M_TORI.D0010 = CInt(txtINDATA.Text)
                                        If M_TORI_GET() = True Then
                                            SYS_TENKEY_KBN = "支払：" & M_TORI.D0020
                                        Else
                                            SYS_TENKEY_KBN = SYS_SIHARAI_MEISYO
                                        End If
                                        SYS_TENKEY_MAX = 99999999

                                        ' With this setting at "1", the amount is keyed on the
                                        ' on-screen keypad inside a loop; otherwise the code stays
                                        ' recorded and the amount is left for mode 1.
                                        If M_SYSF_TB(17).PARA1 = "1" Then
                                            Do
                                                SYS_TENKEY_MSG = "　" & SYS_SIHARAI_MEISYO & "を入力してください"
                                                SYS_TENKEY_VAL = ""
                                                SYS_BLACKBACK_FORM = "frm96テンキーボード"
                                                Dim frmTENKEY As New frm01BACKFORM
                                                frmTENKEY.ShowDialog()

                                                If SYS_TENKEY_RET = "Enter" Then
                                                    Call TraceOut("テンキー入力：" & SYS_TENKEY_VAL, 0)
                                                    ' M_SYSF_TB(17).PARA2 "0" accepts any keyed value
                                                    ' without confirmation.
                                                    If (M_SYSF_TB(17).PARA2 = "0") Then Exit Do

                                                    ' Otherwise values up to ten times URIA3 pass
                                                    ' directly, e.g. URIA3 1200 accepts 12000 but 15000
                                                    ' asks for confirmation. Answering NO repeats the
                                                    ' keypad.
                                                    If (URIAGE_MAIN.URIA3 * 10) >= CInt(SYS_TENKEY_VAL) Then Exit Do

                                                    frm92KAKUNIN_DEFAULT = "YES"
                                                    frm92KAKUNIN_TITLE = "確認"
                                                    frm92KAKUNIN_MSG1 = "お支払金額は　\" & CInt(SYS_TENKEY_VAL).ToString("#,0") & " でよろしいですか？"
                                                    frm92KAKUNIN_MSG2 = ""
                                                    frm92KAKUNIN_MSG3 = ""

                                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                                    Dim frmKAKUNIN As New frm01BACKFORM
                                                    frmKAKUNIN.ShowDialog()
                                                Else
                                                    ' Any keypad result other than Enter cancels with
                                                    ' "/" and leaves the select.
                                                    Call UriageKeyMain("/")
                                                    Exit Select
                                                End If
                                            Loop While (frm92KAKUNIN_STS = "NO")

                                            ' SYS_TENKEY_VAL holds the accepted value here,
                                            ' because every path out of the loop reaches this line
                                            ' only after Enter.
                                            If INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, CLng(SYS_TENKEY_VAL)) = False Then Exit Function

                                            GAMEN_MODE_SHIHARAI = 1
                                            TORIHIKI_END = 1
                                        Else
                                            '-----入力モード（０未入力）-----

                                            If INPUT_MODE = 0 Then
                                            Else
                                                ' When INPUT_MODE is not 0, returns 1 without
                                                ' clearing input or recomputing totals.
                                                Exit Function
                                            End If

                                        End If
                                    End If

                                End If

                            End If

                            '-----支払額-----
                        Case 1
                            ' Mode 1: an amount for the current payment.
                            Call TraceOut("金額入力", 1)
                            Dim lngKINGAKU As Integer
                            If Trim(txtINDATA.Text) = "" Then

                                lngKINGAKU = 0
                                ' An empty amount is sent as 0 unless M_SYSF_TB(246).PARA1 is "1",
                                ' which requires an entry.
                                If M_SYSF_TB(246).PARA1 = "1" Then
                                    Call DISP_ERRMSG(SYS_SIHARAI_MEISYO & "を入力してください。")
                                    Exit Function
                                Else
                                End If
                            Else
                                ' Amounts longer than seven digits are rejected.
                                If CountKeta(txtINDATA.Text) > 7 Then
                                    Call DISP_ERRMSG(SYS_SIHARAI_MEISYO & "は７桁以下で入力してください。")
                                    Exit Function
                                End If

                                ' Empty input and "0" are treated differently: with URIA3 1000,
                                ' empty sends 0 while "0" sends -1. With a negative total only
                                ' empty input is accepted.
                                If URIAGE_MAIN.URIA3 < 0 And CLng(txtINDATA.Text) <> 0 Then
                                    Call DISP_ERRMSG("合計額がマイナスの時は金額入力なしでEnterキーを入力してください。")
                                    Exit Function
                                ElseIf URIAGE_MAIN.URIA3 <> 0 And CLng(txtINDATA.Text) = 0 Then
                                    lngKINGAKU = -1
                                Else
                                    lngKINGAKU = CLng(txtINDATA.Text)
                                End If
                            End If
                            If INPUT_SIHARAI_KIN(INPUT_SIHARAI_IDX, lngKINGAKU) = False Then Exit Function

                            GAMEN_MODE_SHIHARAI = 1

                            '-----支払枚数--- -
                        Case 2
                            ' Mode 2: a gift-voucher count. Empty input means one sheet, and
                            ' counts longer than three digits are rejected.
                            Call TraceOut("枚数入力", 1)
                            Dim lngMAI As Short
                            If txtINDATA.Text = "" Then
                                lngMAI = 1
                            End If
                            If CountKeta(txtINDATA.Text) > 3 Then
                                Call DISP_ERRMSG("商品券枚数は３桁以下で入力してください。")
                                Exit Function
                            End If
                            If txtINDATA.Text <> "" Then
                                lngMAI = CLng(txtINDATA.Text)
                            End If

                            If INPUT_SIHARAI_MAI(INPUT_SIHARAI_IDX, lngMAI) = False Then Exit Function

                            GAMEN_MODE_SHIHARAI = 1

                            '----支払率 ---
                        Case 3
                            ' Mode 3: a payment rate from 1 to 100 is required; "100" passes while
                            ' "101" and "1000" fail.
                            Call TraceOut("率入力", 1)
                            If txtINDATA.Text = "" Then
                                Call DISP_ERRMSG("お支払率を入力してください。")
                                Exit Function
                            End If

                            If CountKeta(txtINDATA.Text) > 3 Then
                                Call DISP_ERRMSG("お支払率は１００％以下で入力してください。")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) > 100 Then
                                Call DISP_ERRMSG("お支払率は１００％以下で入力してください。")
                                Exit Function
                            End If

                            If INPUT_SIHARAI_RITU(INPUT_SIHARAI_IDX, CLng(txtINDATA.Text)) = False Then Exit Function

                            GAMEN_MODE_SHIHARAI = 1

                    End Select
                    '----
                    txtINDATA.Text = ""
                    ' Every Enter that gets past the select, including the Exit Select cancels,
                    ' clears the input and recomputes the totals before the next step is chosen.
                    Call KINGAKU_KEISAN()

                    ' TORIHIKI_END 0 means more is owed, so the form returns to code entry.
                    If TORIHIKI_END = 0 Then
                        '－１．支払額入力
                        INPUT_MODE = 0
                        Call GAMEN_HYOUJI(0)

                    Else
                        '－３．支払完了ー＞売上データ書込み
                        Call TraceOut("→KANRYO", 1)

                        ' The delivery-slip flags are reset, so a slip is printed only when the
                        ' credit conditions below are met.
                        SYS_NOUHINSYO_PRINT = ""
                        URIAGE_MAIN.NHDEN = ""
                        If URIAGE_MAIN.SSETU <> 0 Then
                            ' A slip is printed only for credit sales (SSETU nonzero) whose
                            ' KAKE_SSET.D0070 is "1".
                            If KAKE_SSET.D0070 = "1" Then

                                '--- 納品書印刷する ---
                                SYS_DEN_NAME = "納品書"
                                SYS_NOUHINSYO_PRINT = "1"
                                URIAGE_MAIN.NHDEN = "1"

                                ' The receipt number and SYS_EDATE are stored on URIAGE_MAIN
                                ' before the print form is shown.
                                URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)

                                URIAGE_MAIN.EDATE = SYS_EDATE

                                SYS_BLACKBACK_FORM = "frm64納品書印刷"
                                SYS_CANCEL_KUBUN = 0
                                Dim frmNOUHINSYO As New frm01BACKFORM
                                Call frmNOUHINSYO.ShowDialog()
                                ' SYS_FORM_NAME is set back to this form after the print dialog.
                                SYS_FORM_NAME = Me.Name
                                ' Cancelling the print goes back to product mode without writing
                                ' the sale, and returns the value already held.
                                If (frm64納品書印刷_RET = "CANCEL") Then

                                    INPUT_MODE = 0

                                    strGAMEN_MODE = "SYOHIN"

                                    Call GAMEN_MODE_SYOHIN("/")
                                    Call DISP_GUID()
                                    Call KUNOU_KEY_HYOUJI(4)
                                    Exit Function

                                End If

                            End If
                        End If

                        ''売上ファイル書込み
                        strGAMEN_MODE = "KANRYO"
                        ' The KANRYO screen is shown, and DoEvents lets it paint before the
                        ' completion routine runs.
                        Call GAMEN_HYOUJI(0)
                        Call My.Application.DoEvents()

                        ' If completion fails, the display returns to payment mode and -1 is
                        ' returned, so the operator can retry.
                        If KESSAI_KANRYOU_SYORI() = False Then
                            strGAMEN_MODE = "SHIHARAI"
                            Call GAMEN_HYOUJI(0)
                            GAMEN_MODE_SHIHARAI = -1
                            Exit Function
                        End If

                        ' After a successful completion the in-progress label is hidden and the
                        ' cancel button is shown again.
                        lblSYORICHU.Visible = False
                        btnCANCEL.Visible = True

                    End If

                    '----
                Case "/"
                    '無処理
                    GAMEN_MODE_SHIHARAI = -1
                    ' "/" steps back one level per press: first it clears the typed text, then it
                    ' resets INPUT_MODE, and only then does it leave for product mode, returning 1
                    ' only in that last case.
                    If txtINDATA.Text <> "" Then
                        txtINDATA.Text = ""
                    ElseIf INPUT_MODE <> 0 Then
                        INPUT_MODE = 0
                    Else
                        'メニュー戻り画面の設定
                        strGAMEN_MODE = "SYOHIN"
                        ' The selected line is set to the detail count, and discount state is
                        ' cleared through GAMEN_MODE_NEBIKI_CLEAR, before product mode resumes.
                        intSEL_MEISAI = URIAGE_MEISAI_CNT
                        Call GAMEN_MODE_NEBIKI_CLEAR()
                        GAMEN_MODE_SHIHARAI = 1
                    End If

                Case "END"

                    ' END aborts the registration through TOUROKU_CHUSHI and returns 1; if that
                    ' call throws, -1 is returned.
                    GAMEN_MODE_SHIHARAI = -1

                    Call TOUROKU_CHUSHI()
                    '----
                    GAMEN_MODE_SHIHARAI = 1
            End Select

        Catch ex As Exception
            ' The method name is passed to ERROR_MESSAGE so the log shows where the exception
            ' occurred.
            Call ERROR_MESSAGE(Me.Name, "GAMEN_MODE_SHIHARAI", ex.Message)
        End Try

    End Function

    '==============================================================================
    '   機能    :画面モード＝（完了）の時の動作処理
    '   備考    :
    '==============================================================================
    Private Function GAMEN_MODE_KANRYO(ByVal strKEY As String) As Integer
        Try
            ' Completion mode reacts only to Enter and END; any other key returns 0 and nothing
            ' changes.
            GAMEN_MODE_KANRYO = 0

            '処理キー
            Select Case strKEY
                Case "Enter", "END"
                    ' The result stays -1 unless the clearing and redisplay below finish without
                    ' an exception.
                    GAMEN_MODE_KANRYO = -1

                    'バッファクリア
                    Call URIAGE_BUFF_CLEAR(0)

                    '-----金額入力エリアへ復帰-----
                    Call KINGAKU_KEISAN()

                    Call GAMEN_HYOUJI(1)
                    ' BACK_STEP is called only in SYS_POS_MODE "S", after the screen has returned
                    ' to amount entry.
                    If SYS_POS_MODE = "S" Then Call BACK_STEP()
                    GAMEN_MODE_KANRYO = 1

            End Select

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "GAMEN_MODE_KANRYO", ex.Message)
        End Try
    End Function

    '==============================================================================
    '   機能    :エラーメッセージ表示処理
    '   備考    :
    '==============================================================================
    Private Sub DISP_ERRMSG(ByVal iErrMsg As String, Optional ByVal iErrLevel As String = "Error")

        ' "Error" beeps with pattern 1 and "Error2" with pattern 3. Any other level still shows
        ' the message but sounds no beep; every call in this file uses the default "Error".
        Select Case iErrLevel
            Case "Error"
                Call SPKBEEP(1)
            Case "Error2"
                Call SPKBEEP(3)
        End Select
        ' The message is shown in the status strip and label, then written to the trace log.
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, iErrMsg, True)
        Call TraceOut("エラーメッセージ表示：" & iErrMsg, 0)
    End Sub

End Class
