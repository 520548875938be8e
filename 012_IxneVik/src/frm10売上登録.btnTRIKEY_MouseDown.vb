' Handles a mouse press on one of the 20 btnTRIKEY payment keys of the sales screen. It finds
' which key was pressed, loads that key's preset with M_PSET_GET, and branches on the payment code
' in M_PSET.D0050. Credit, e-money and QR codes first run guard checks against URIAGE_MAIN and the
' TORIKEY usage table, then hand the amount to a terminal dialog chosen by system settings 75 and
' 77. Accounts receivable resolves a single facility and patient and rewrites the sale with them.
' Every dialog is opened the same way: request globals and SYS_BLACKBACK_FORM are set,
' frm01BACKFORM is shown modally, and result globals such as frm92KAKUNIN_STS or frm37Fenrador_RET
' are read after it closes. The chosen code is finally written into txtINDATA and pushed through
' UriageKeyMain or GAMEN_MODE_SHIHARAI as if it had been typed.
Option Explicit On
Imports IxneVik.mod05COMMON
Imports IxneVik.mod00MAIN
Imports IxneVik.mod20COMMON
Imports IxneVik.mod70MPOSMST
Imports IxneVik.mod72MPOSDAT
Imports System.IO.Ports
Imports IxneVik.mod35pCAT_CONNECT
Imports IxneVik.mod74DBマスタ定義
Imports IxneVik.mod78NSIPS
Imports IxneVik.mod36StarPay
Imports IxneVik.mod37Fenrador
Imports IxneVik.mod38Stera

Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    Private Sub btnTRIKEY_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Any exception inside the handler is caught at the end and only reported through
        ' ERROR_MESSAGE, so a failed press leaves whatever globals were already changed, such as
        ' strGAMEN_SUB_MODE or M_PKEY_SEL, in their changed state.
        Try

            ' Presses are ignored while KOUSIN_CHU_CHECK returns True or while INPUT_MODE is
            ' non-zero; both tests come before the handler changes any of its own state.
            If KOUSIN_CHU_CHECK() = True Then Exit Sub

            '入力中は、ボタン動作無し
            If INPUT_MODE <> 0 Then Exit Sub

            ' PSET_BUTTON_SELECT is called before the NEBIKI test, so it runs even for presses
            ' that are then dropped in NEBIKI mode; everything from the sub-mode change onward is
            ' only reached outside NEBIKI.
            Call PSET_BUTTON_SELECT("", 0, 0, 0, 0)
            If strGAMEN_MODE = "NEBIKI" Then Exit Sub

            ' The sub-mode is switched to SHIHARAI before the pressed key is even found, so it
            ' stays switched even when a later check exits.
            strGAMEN_SUB_MODE = "SHIHARAI"
            Dim wk1 As Short
            ' The sender is matched against each button by reference. wk1 is both the button index
            ' and, plus one, the preset key number passed to M_PSET_GET: button 0 is key 1 and
            ' button 19 is key 20.
            For wk1 = 0 To 19
                If btnTRIKEY(wk1).Equals(sender) Then
                    ' A D_UREG_GET_SUBPOS result of "0" disables every payment key; it is tested
                    ' only after the pressed button has been identified.
                    If D_UREG_GET_SUBPOS() = "0" Then Exit Sub
                    ' M_PKEY_SEL is recorded for any mouse button, but only a left press does any
                    ' further work; it is the index later written into the trace line before the
                    ' Select.
                    M_PKEY_SEL = wk1
                    If e.Button = System.Windows.Forms.MouseButtons.Left Then
                        ' Blank keys are dead only among indexes 0 to 16; keys 17 to 19 go on even
                        ' when their text is empty.
                        If wk1 < 17 And btnTRIKEY(wk1).Text = "" Then Exit Sub

                        ' A key whose text starts with 支払切換 does not fetch a preset; it only swaps
                        ' which of pnlTORIHIKI2 and pnlTORIHIKI3 is visible. Mid is 1-based, so
                        ' characters 7 to 9 are read: text with １→２ there shows panel 3, any other
                        ' text shows panel 2.
                        If Mid(btnTRIKEY(wk1).Text, 1, 4) = "支払切換" Then
                            If Mid(btnTRIKEY(wk1).Text, 7, 3) = "１→２" Then
                                pnlTORIHIKI2.Visible = False
                                pnlTORIHIKI3.Visible = True
                            Else
                                pnlTORIHIKI2.Visible = True
                                pnlTORIHIKI3.Visible = False
                            End If
                        Else

                            'POSのプリセットキーを取得する
                            If M_PSET_GET(1, 92, wk1 + 1) = False Then
                                ' Without a preset there is no M_PSET.D0050 to branch on, so the
                                ' press stops once the error is shown in the status strip.
                                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "プリセットキー情報の取得に失敗しました。", True)
                                Exit Sub
                            End If

                            ' The 【未収計上】 key asks for confirmation with YES as the default; only
                            ' an explicit NO cancels, and after a YES the key carries on through
                            ' the Select like any other preset.
                            If btnTRIKEY(wk1).Text = "【未収計上】" Then
                                frm92KAKUNIN_DEFAULT = "YES"
                                frm92KAKUNIN_TITLE = "確認"
                                frm92KAKUNIN_MSG1 = "この支払いを未収で計上しますか？"
                                frm92KAKUNIN_MSG2 = "※表示上、調剤負担金は入金済、ＯＴＣ商品は売上計上済"
                                frm92KAKUNIN_MSG3 = "　になります。"

                                ' The pattern used for every dialog in this handler: the message
                                ' globals and SYS_BLACKBACK_FORM are filled first, frm01BACKFORM
                                ' is shown modally with no arguments, and the answer is read from
                                ' frm92KAKUNIN_STS once ShowDialog returns.
                                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                Call frm01BACKFORM_EXE.ShowDialog()
                                If frm92KAKUNIN_STS = "NO" Then
                                    Exit Sub
                                End If

                            End If

                            ' The trace records the pressed index and the payment code before
                            ' branching, so each press leaves one line showing which case was
                            ' taken.
                            Call TraceOut("TRIKEY(" & M_PKEY_SEL & ") M_PSET.D0050=" & M_PSET.D0050, 0)
                            ' Codes 2, 6 and 7 finish inside their own case and leave the method
                            ' on every path. Code 3, code 8 with a member already set, and any
                            ' code with no case here drop out of the Select into the shared
                            ' booking at the bottom.
                            Select Case M_PSET.D0050
                                Case 2
                                    'クレジットカード
                                    Dim SUB_CNT As Integer = 0

                                    ' SUB_CNT counts other payment keys already marked in use
                                    ' (SIYO = 1). Codes 2, 5 and 8 are left out of the count, so
                                    ' only a used key with some other code blocks credit.
                                    Dim wk_cnt As Integer
                                    For wk_cnt = 0 To TORIKEY_CNT - 1
                                        If TORIKEY(wk_cnt).CODE <> 2 And TORIKEY(wk_cnt).CODE <> 5 And TORIKEY(wk_cnt).CODE <> 8 Then
                                            If TORIKEY(wk_cnt).SIYO = 1 Then
                                                SUB_CNT = SUB_CNT + 1
                                            End If
                                        End If
                                    Next
                                    ' FLAG2 other than "0" marks a return or refund sale, which
                                    ' this key refuses for credit; the message sends the user to
                                    ' refund per receipt. This test is reported before the
                                    ' combination test even though SUB_CNT was already counted.
                                    If URIAGE_MAIN.FLAG2 <> "0" Then
                                        frm91KAKUNIN_TITLE = "エラー"
                                        frm91KAKUNIN_MSG1 = "クレジットでの返金・返品はレシート単位で行なって"
                                        frm91KAKUNIN_MSG2 = "ください。"
                                        frm91KAKUNIN_MSG3 = " "
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        Exit Sub
                                    End If
                                    ' Credit has to be the only payment method on the sale, so any
                                    ' counted key stops it here.
                                    If SUB_CNT > 0 Then

                                        frm91KAKUNIN_TITLE = "エラー"
                                        frm91KAKUNIN_MSG1 = "クレジットは他の支払い方法と併用できません。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = " "
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        Exit Sub
                                    Else
                                        ' PARA1 of system setting 75 picks the terminal: "1" dranoNor,
                                        ' "2" Fenrador, "3" Stera. Any other value, or a non-empty
                                        ' SYS_CASHLESS_OFFLINE, only asks for confirmation. The
                                        ' sale is then booked with no terminal involved.
                                        If M_SYSF_TB(75).PARA1 = "1" And SYS_CASHLESS_OFFLINE = "" Then
                                            ' Even with a terminal configured, this branch asks
                                            ' for confirmation first, and a NO ends the press
                                            ' before anything is sent to the terminal.
                                            frm92KAKUNIN_DEFAULT = "YES"
                                            frm92KAKUNIN_TITLE = "確認"
                                            frm92KAKUNIN_MSG1 = "クレジットで支払いしますか？"
                                            frm92KAKUNIN_MSG2 = ""
                                            frm92KAKUNIN_MSG3 = ""
                                            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()
                                            If frm92KAKUNIN_STS = "NO" Then
                                                Exit Sub
                                            End If
                                            ' The terminal is asked for URIA3 minus AZUKN, not the
                                            ' full URIA3; for example URIA3 5000 with AZUKN 2000
                                            ' sends 2000.
                                            DRANONOR_AMOUNT = URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN
                                            DRANONOR_JOB = "売上"
                                            DRANONOR_PRERECEIPT_NUM = ""
                                            ' frm33pCAT_RET is preset to CANCEL so that a dialog
                                            ' closed without reporting a result counts as not
                                            ' completed; only the exact value KANRYO lets the sale
                                            ' continue.
                                            frm33pCAT_RET = "CANCEL"
                                            TraceOut("************************************************************", 0)
                                            SYS_BLACKBACK_FORM = "frm33pCAT"
                                            Dim frm01BACKFORM_EXE2 As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE2.ShowDialog()
                                            TraceOut("************************************************************", 0)
                                            If frm33pCAT_RET <> "KANRYO" Then
                                                Call TraceOut("dranoNor : " & frm33pCAT_RET, 0)
                                                Exit Sub
                                            Else
                                                ' When frm33pCAT_OFFLINE is "1" the completion
                                                ' message is skipped and the flow goes straight on
                                                ' to booking.
                                                If frm33pCAT_OFFLINE = "1" Then
                                                Else
                                                    Call TraceOut("dranoNor : " & "完了", 0)
                                                    frm91KAKUNIN_TITLE = "結果"
                                                    frm91KAKUNIN_MSG1 = "クレジット決済が完了しました。ICカードによる取引の場合は"
                                                    frm91KAKUNIN_MSG2 = "カードを取り出してください。"
                                                    frm91KAKUNIN_MSG3 = ""
                                                    ' Signature-required note, shown only when the
                                                    ' terminal reported DRANONOR_ONMESSAGE_18 as 1.
                                                    If DRANONOR_ONMESSAGE_18 = 1 Then
                                                        frm91KAKUNIN_MSG3 = "※このカードはサインが必須です。"
                                                    End If
                                                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                                    Dim frm01BACKFORM_EXE3 As New frm01BACKFORM
                                                    Call frm01BACKFORM_EXE3.ShowDialog()
                                                End If
                                            End If
                                        ElseIf M_SYSF_TB(75).PARA1 = "2" And SYS_CASHLESS_OFFLINE = "" Then

                                            ' The setting "2" terminal takes its request through
                                            ' the FENRADOR_KESSAI_* globals: mode, amount (URIA3
                                            ' minus AZUKN), extra amount zero and function 売上.
                                            ' They must all be filled before ShowDialog, since
                                            ' nothing else is passed to the dialog.
                                            FENRADOR_KESSAI_MODE = "クレジット"              '決済方法
                                            FENRADOR_KESSAI_AMOUNT = URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN     '決済金額
                                            FENRADOR_KESSAI_OTHERS = 0                       '決済金額(他)
                                            FENRADOR_KESSAI_KINOU = "売上"                   '機能区分
                                            DRANONOR_PRERECEIPT_NUM = ""
                                            frm37Fenrador_RET = "CANCEL"
                                            ' SYS_POS_MODE "S" routes to the self-checkout dialog
                                            ' instead of frm37Fenrador; both report back through
                                            ' frm37Fenrador_RET.
                                            If SYS_POS_MODE = "S" Then
                                                SYS_BLACKBACK_FORM = "frm37Vescaセルフ決済"
                                            Else
                                                SYS_BLACKBACK_FORM = "frm37Fenrador"
                                            End If
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()

                                            If frm37Fenrador_RET <> "KANRYO" Then
                                                Call TraceOut("Fenrador : " & frm37Fenrador_RET, 0)
                                                Exit Sub
                                            Else
                                                ' In mode S only trace lines are written and the
                                                ' result message below is skipped, so no
                                                ' confirmation box follows a self-checkout card
                                                ' payment.
                                                If SYS_POS_MODE = "S" Then
                                                    Call TraceOut("Fenrador : クレジット決済レシート印刷", 0)
                                                End If
                                                Call TraceOut("Fenrador : " & "完了", 0)
                                                If SYS_POS_MODE <> "S" Then
                                                    frm91KAKUNIN_TITLE = "結果"
                                                    frm91KAKUNIN_MSG1 = "クレジット決済が完了しました。"
                                                    frm91KAKUNIN_MSG2 = ""
                                                    frm91KAKUNIN_MSG3 = ""
                                                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                                    Dim frm01BACKFORM_EXE3 As New frm01BACKFORM
                                                    Call frm01BACKFORM_EXE3.ShowDialog()
                                                End If
                                            End If
                                        ElseIf M_SYSF_TB(75).PARA1 = "3" And SYS_CASHLESS_OFFLINE = "" Then     '2019/04/08 STeraリリース

                                            FENRADOR_KESSAI_MODE = "クレジット"              '決済方法
                                            FENRADOR_KESSAI_AMOUNT = URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN     '決済金額
                                            FENRADOR_KESSAI_OTHERS = 0                       '決済金額(他)
                                            FENRADOR_KESSAI_KINOU = "売上"                   '機能区分
                                            DRANONOR_PRERECEIPT_NUM = ""
                                            frm37Fenrador_RET = "CANCEL"
                                            ' Stera reuses the Fenrador request fields and reports
                                            ' back through frm37Fenrador_RET, so the same "KANRYO"
                                            ' check applies.
                                            SYS_BLACKBACK_FORM = "frm38Stera"
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()

                                            If frm37Fenrador_RET <> "KANRYO" Then
                                                Call TraceOut("Stera : " & frm37Fenrador_RET, 0)
                                                Exit Sub
                                            Else
                                                Call TraceOut("Stera : " & "完了", 0)

                                                ' This branch has no mode S test, so the completion
                                                ' message is shown on every successful payment.
                                                frm91KAKUNIN_TITLE = "結果"
                                                frm91KAKUNIN_MSG1 = "クレジット決済が完了しました。"
                                                frm91KAKUNIN_MSG2 = ""
                                                frm91KAKUNIN_MSG3 = ""
                                                SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                                Dim frm01BACKFORM_EXE3 As New frm01BACKFORM
                                                Call frm01BACKFORM_EXE3.ShowDialog()
                                            End If
                                        Else
                                            ' NO is the only answer that stops the press here; any
                                            ' other value of frm92KAKUNIN_STS lets the sale be
                                            ' booked as credit.
                                            frm92KAKUNIN_DEFAULT = "YES"
                                            frm92KAKUNIN_TITLE = "確認"
                                            frm92KAKUNIN_MSG1 = "クレジットで支払いしますか？"
                                            frm92KAKUNIN_MSG2 = ""
                                            frm92KAKUNIN_MSG3 = ""
                                            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()
                                            If frm92KAKUNIN_STS = "NO" Then
                                                Exit Sub
                                            End If
                                        End If

                                        '次画面にまたがる場合
                                        txtINDATA.Text = M_PSET.D0050
                                        ' The payment code is put into txtINDATA and
                                        ' UriageKeyMain("Enter") is run, so the sale is booked the
                                        ' way a typed code would be; SYS_CASHLESS_KBN is set to 1
                                        ' first so it is already in place when UriageKeyMain runs.
                                        SYS_CASHLESS_KBN = 1
                                        ' If booking fails, INPUT_MODE and the text are reset and
                                        ' the guide is redrawn. In either outcome the text box is
                                        ' cleared afterwards and the method ends, so credit never
                                        ' reaches the shared booking at the bottom.
                                        If UriageKeyMain("Enter") = False Then
                                            'エラーなら0クリアーし、レシートも飛ばす
                                            INPUT_MODE = 0
                                            'フレーム削除
                                            txtINDATA.Text = ""
                                            DISP_GUID()

                                        End If
                                        txtINDATA.Text = ""
                                        Exit Sub
                                    End If

                                Case 3
                                    '売掛の場合
                                    Dim SET_SSET As Integer = 0
                                    ' An account sale needs a single facility. Every live row
                                    ' (DELFG not "1") that carries a patient code D1020 must also
                                    ' carry a facility code D1010, and all such facility codes
                                    ' must match. SET_SSET keeps the first one found, so rows with
                                    ' facilities 12, 12 and 15 stop at the third row.
                                    For wk_cnt = 0 To URIAGE_MEISAI_CNT - 1
                                        If URIAGE_MEISAI(wk_cnt).DELFG <> "1" Then
                                            If URIAGE_MEISAI(wk_cnt).D1020 <> 0 Then
                                                ' A patient row without a facility cannot be charged
                                                ' on account, so the press stops on the first such
                                                ' row.
                                                If URIAGE_MEISAI(wk_cnt).D1010 = 0 Then
                                                    frm91KAKUNIN_TITLE = "エラー"
                                                    frm91KAKUNIN_MSG1 = "売掛計上できない患者が選択されています。"
                                                    frm91KAKUNIN_MSG2 = " "
                                                    frm91KAKUNIN_MSG3 = " "
                                                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                                    Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                                    Call frm01BACKFORM_EXE.ShowDialog()
                                                    Exit Sub

                                                Else
                                                    If SET_SSET = 0 Then
                                                        SET_SSET = URIAGE_MEISAI(wk_cnt).D1010
                                                    ElseIf SET_SSET <> URIAGE_MEISAI(wk_cnt).D1010 Then
                                                        frm91KAKUNIN_TITLE = "エラー"
                                                        frm91KAKUNIN_MSG1 = "複数施設の調剤負担金がいっしょに選択されているため"
                                                        frm91KAKUNIN_MSG2 = "売掛計上できません。"
                                                        frm91KAKUNIN_MSG3 = " "
                                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                                        Call frm01BACKFORM_EXE.ShowDialog()
                                                        Exit Sub
                                                    End If
                                                End If

                                            End If
                                        End If
                                    Next

                                    Dim SUB_CNT As Integer = 0

                                    ' Only key code 3 itself is left out of this count; any other
                                    ' payment key in use blocks an account sale.
                                    For wk_cnt = 0 To TORIKEY_CNT - 1

                                        If TORIKEY(wk_cnt).CODE <> 3 Then
                                            If TORIKEY(wk_cnt).SIYO = 1 Then
                                                SUB_CNT = SUB_CNT + 1
                                            End If
                                        End If
                                    Next
                                    If SUB_CNT > 0 Then
                                        frm91KAKUNIN_TITLE = "エラー"
                                        frm91KAKUNIN_MSG1 = "売掛は他の支払い方法と併用できません。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = " "
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        Exit Sub
                                    End If

                                    ' KAKE_KNJA.D0010 is cleared so that the zero test below shows
                                    ' whether a patient was set. When no facility came from the
                                    ' rows, the facility chooser frm11売掛_施設 is opened, and if it
                                    ' leaves KAKE_KNJA.D0010 at zero the press ends.
                                    KAKE_KNJA.D0010 = 0
                                    If SET_SSET = 0 Then
                                        KAKE_KNJA.D0010 = 0
                                        SYS_BLACKBACK_FORM = "frm11売掛_施設"
                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                    Else
                                        ' When the rows name one facility, its master record is
                                        ' loaded into KAKE_SSET; a facility missing from the
                                        ' master stops the press, and the message shows the code.
                                        If M_SSET_GET(SET_SSET) = True Then
                                            KAKE_SSET = M_SSET
                                        Else
                                            frm91KAKUNIN_TITLE = "エラー"
                                            frm91KAKUNIN_MSG1 = "売掛計上する施設が登録されていません。"
                                            frm91KAKUNIN_MSG2 = "施設コード：" & SET_SSET
                                            frm91KAKUNIN_MSG3 = " "
                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()
                                            Exit Sub

                                        End If
                                        ' The account patient for a facility has the code 999000
                                        ' plus the facility code, so facility 12 gives patient
                                        ' 999012. It must exist in the patient master or the press
                                        ' stops.
                                        If DM_KNJA_GET(999000 + SET_SSET, "") = True Then
                                            KAKE_KNJA = DM_KNJA
                                        Else
                                            frm91KAKUNIN_TITLE = "エラー"
                                            frm91KAKUNIN_MSG1 = "売掛計上する患者が登録されていません。"
                                            frm91KAKUNIN_MSG2 = "患者コード：" & 999000 + SET_SSET
                                            frm91KAKUNIN_MSG3 = " "
                                            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()
                                            Exit Sub

                                        End If

                                    End If
                                    ' A zero patient code at this point ends the press without
                                    ' asking for confirmation or booking anything.
                                    If KAKE_KNJA.D0010 = 0 Then
                                        Exit Sub
                                    End If
                                    frm92KAKUNIN_DEFAULT = "YES"
                                    frm92KAKUNIN_TITLE = "確認"
                                    ' The wording depends on whether the patient is the facility's
                                    ' own account patient: 999 followed by the facility code
                                    ' padded to at least three digits, so facility 12 gives
                                    ' 999012, the same code built above. For that patient, D0120
                                    ' "1" names the target as a customer, otherwise as a facility;
                                    ' any other patient is named together with its facility.
                                    If KAKE_KNJA.D0010 = 999 & KAKE_SSET.D0010.ToString("D3") Then
                                        If KAKE_SSET.D0120 = "1" Then
                                            frm92KAKUNIN_MSG1 = "下記の顧客に売掛計上しますか？"
                                            frm92KAKUNIN_MSG2 = "　　顧客：　" & KAKE_SSET.D0020
                                            frm92KAKUNIN_MSG3 = ""
                                        Else
                                            frm92KAKUNIN_MSG1 = "下記の施設に売掛計上しますか？"
                                            frm92KAKUNIN_MSG2 = "　　施設：　" & KAKE_SSET.D0020
                                            frm92KAKUNIN_MSG3 = ""
                                        End If
                                    Else
                                        frm92KAKUNIN_MSG1 = "下記の患者に売掛計上しますか？"
                                        frm92KAKUNIN_MSG2 = "　　施設：　" & KAKE_SSET.D0020
                                        frm92KAKUNIN_MSG3 = "　　患者：　" & KAKE_KNJA.D0030
                                    End If
                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                    Dim frm01BACKFORM_EXE2 As New frm01BACKFORM
                                    Call frm01BACKFORM_EXE2.ShowDialog()
                                    If frm92KAKUNIN_STS = "NO" Then
                                        Exit Sub
                                    End If

                                    ' After a YES, the chosen facility and patient replace those
                                    ' on the sale header. Every detail row gets the same pair,
                                    ' deleted rows included, since this loop does not test DELFG.
                                    ' The case then falls through to the shared UriageKeyMain call
                                    ' below.
                                    SYS_CASHLESS_KBN = 1

                                    URIAGE_MAIN.SSETU = KAKE_SSET.D0010
                                    URIAGE_MAIN.SNAME = KAKE_SSET.D0020
                                    URIAGE_MAIN.KANJA = KAKE_KNJA.D0010
                                    URIAGE_MAIN.KNAME = KAKE_KNJA.D0030
                                    For wk_cnt = 0 To URIAGE_MEISAI_CNT - 1
                                        URIAGE_MEISAI(wk_cnt).D1010 = URIAGE_MAIN.SSETU
                                        URIAGE_MEISAI(wk_cnt).D1020 = URIAGE_MAIN.KANJA
                                    Next

                                Case 6
                                    ' For e-money only keys 5 and 8 are ignored, so a credit key
                                    ' in use (code 2) blocks e-money, while the credit case
                                    ' ignored code 2.
                                    Dim SUB_CNT As Integer = 0

                                    For wk_cnt = 0 To TORIKEY_CNT - 1
                                        If TORIKEY(wk_cnt).CODE <> 5 And TORIKEY(wk_cnt).CODE <> 8 Then
                                            If TORIKEY(wk_cnt).SIYO = 1 Then
                                                SUB_CNT = SUB_CNT + 1
                                            End If
                                        End If
                                    Next
                                    ' Returns and refunds are refused outright for e-money, with
                                    ' no per-receipt alternative in the message.
                                    If URIAGE_MAIN.FLAG2 <> "0" Then
                                        frm91KAKUNIN_TITLE = "エラー"
                                        frm91KAKUNIN_MSG1 = "電子マネーでの返金・返品はできません。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = " "
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        Exit Sub
                                    End If
                                    If SUB_CNT > 0 Then

                                        frm91KAKUNIN_TITLE = "エラー"
                                        frm91KAKUNIN_MSG1 = "電子マネーは他の支払い方法と併用できません。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = " "
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        Exit Sub
                                    Else
                                        ' M_TORI.D0010 is set to 6 before any terminal or
                                        ' confirmation step, so it stays 6 even if the payment is
                                        ' then cancelled.
                                        M_TORI.D0010 = 6
                                        If M_SYSF_TB(75).PARA1 = "2" And SYS_CASHLESS_OFFLINE = "" Then

                                            FENRADOR_KESSAI_MODE = "電子マネー"                  '決済方法
                                            ' Unlike credit and QR, the e-money request sends the
                                            ' full URIA3, without subtracting AZUKN.
                                            FENRADOR_KESSAI_AMOUNT = URIAGE_MAIN.URIA3           '決済金額
                                            FENRADOR_KESSAI_OTHERS = 0                           '決済金額(他)
                                            FENRADOR_KESSAI_KINOU = "売上"                       '機能区分
                                            DRANONOR_PRERECEIPT_NUM = ""
                                            frm37Fenrador_RET = "CANCEL"
                                            If SYS_POS_MODE = "S" Then
                                                SYS_BLACKBACK_FORM = "frm37Vescaセルフ決済"
                                            Else
                                                SYS_BLACKBACK_FORM = "frm37Fenrador"
                                            End If
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()

                                            If frm37Fenrador_RET <> "KANRYO" Then
                                                Call TraceOut("Fenrador : " & frm37Fenrador_RET, 0)
                                                Exit Sub
                                            Else
                                                If SYS_POS_MODE = "S" Then
                                                    Call TraceOut("Fenrador : 電子マネー決済レシート印刷", 0)
                                                End If
                                                ' No completion message follows a successful e-money
                                                ' payment on either terminal; the flow goes directly
                                                ' to booking.
                                                Call TraceOut("Fenrador : " & "完了", 0)
                                            End If
                                        ElseIf M_SYSF_TB(75).PARA1 = "3" And SYS_CASHLESS_OFFLINE = "" Then     '2019/04/08 STeraリリース

                                            FENRADOR_KESSAI_MODE = "電子マネー"                  '決済方法
                                            FENRADOR_KESSAI_AMOUNT = URIAGE_MAIN.URIA3           '決済金額
                                            FENRADOR_KESSAI_OTHERS = 0                           '決済金額(他)
                                            FENRADOR_KESSAI_KINOU = "売上"                       '機能区分
                                            DRANONOR_PRERECEIPT_NUM = ""
                                            frm37Fenrador_RET = "CANCEL"
                                            SYS_BLACKBACK_FORM = "frm38Stera"

                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()

                                            If frm37Fenrador_RET <> "KANRYO" Then
                                                Call TraceOut("STera : " & frm37Fenrador_RET, 0)
                                                Exit Sub
                                            Else
                                                Call TraceOut("Stera : " & "完了", 0)
                                            End If
                                        Else
                                            ' Offline, or with no matching terminal setting, only
                                            ' a confirmation is asked, and NO stops the press.
                                            frm92KAKUNIN_DEFAULT = "YES"
                                            frm92KAKUNIN_TITLE = "確認"
                                            frm92KAKUNIN_MSG1 = "電子マネーで支払いしますか？"
                                            frm92KAKUNIN_MSG2 = ""
                                            frm92KAKUNIN_MSG3 = ""
                                            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                            Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                            Call frm01BACKFORM_EXE.ShowDialog()
                                            If frm92KAKUNIN_STS = "NO" Then
                                                Exit Sub
                                            End If

                                        End If

                                        '次画面にまたがる場合
                                        txtINDATA.Text = M_PSET.D0050
                                        ' Same booking step as in the credit case: the code goes
                                        ' through UriageKeyMain, the text box is cleared in every
                                        ' outcome, and the method ends.
                                        SYS_CASHLESS_KBN = 1
                                        If UriageKeyMain("Enter") = False Then
                                            'エラーなら0クリアーし、レシートも飛ばす
                                            INPUT_MODE = 0
                                            'フレーム削除
                                            txtINDATA.Text = ""
                                            DISP_GUID()

                                        End If
                                        txtINDATA.Text = ""
                                        Exit Sub
                                    End If
                                Case 7

                                    ' QR payments refuse returns and refunds; unlike credit and
                                    ' e-money, there is no check for other payment keys already in
                                    ' use.
                                    If URIAGE_MAIN.FLAG2 <> "0" Then
                                        frm91KAKUNIN_TITLE = "エラー"
                                        frm91KAKUNIN_MSG1 = "QRｺｰﾄﾞ決済での返金・返品はレシート単位で行なって"
                                        frm91KAKUNIN_MSG2 = "ください。"
                                        frm91KAKUNIN_MSG3 = " "
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        Exit Sub
                                    End If
                                    Call TraceOut("QRｺｰﾄﾞ決済 : 開始", 0)
                                    ' Setting 77 is tested first: PARA1 "1" or "2" sends the QR
                                    ' payment through frm36StarPay for URIA3 minus AZUKN, and only
                                    ' otherwise does setting 75 pick a terminal. Offline, or with
                                    ' none of these values, no dialog or confirmation appears and
                                    ' the code goes straight to GAMEN_MODE_SHIHARAI.
                                    If (M_SYSF_TB(77).PARA1 = "1" Or M_SYSF_TB(77).PARA1 = "2") And SYS_CASHLESS_OFFLINE = "" Then
                                        STARPAY_PAY_REQUEST.OrderAmount = URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN
                                        frm36StarPay_KUBUN = "支払"
                                        frm36StarPay_RET = "CANCEL"
                                        SYS_BLACKBACK_FORM = "frm36StarPay"
                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()

                                        ' Only the exact result CANCEL stops the press here; any
                                        ' other value of frm36StarPay_RET is logged as complete
                                        ' and the payment is booked.
                                        If frm36StarPay_RET = "CANCEL" Then
                                            Call TraceOut("NetStarts : CANSEL", 0)
                                            Exit Sub
                                        Else
                                            Call TraceOut("NetStarts : " & "完了", 0)
                                        End If
                                    ElseIf M_SYSF_TB(75).PARA1 = "2" And SYS_CASHLESS_OFFLINE = "" Then
                                        FENRADOR_KESSAI_MODE = "ＱＲコード"          '決済方法
                                        FENRADOR_KESSAI_AMOUNT = URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN     '決済金額
                                        FENRADOR_KESSAI_OTHERS = 0                       '決済金額(他)
                                        FENRADOR_KESSAI_KINOU = "売上"                   '機能区分
                                        DRANONOR_PRERECEIPT_NUM = ""
                                        frm37Fenrador_RET = "CANCEL"
                                        If SYS_POS_MODE = "S" Then
                                            SYS_BLACKBACK_FORM = "frm37Vescaセルフ決済"
                                        Else
                                            SYS_BLACKBACK_FORM = "frm37Fenrador"
                                        End If

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()

                                        ' Again only CANCEL aborts; any other frm37Fenrador_RET
                                        ' value continues to booking.
                                        If frm37Fenrador_RET = "CANCEL" Then
                                            Call TraceOut("Fenrador : CANSEL", 0)
                                            Exit Sub
                                        Else
                                            If SYS_POS_MODE = "S" Then
                                                Call TraceOut("Fenrador : ＱＲコード決済レシート印刷", 0)
                                            End If
                                            Call TraceOut("Fenrador : " & "完了", 0)
                                        End If
                                    ElseIf M_SYSF_TB(75).PARA1 = "3" And SYS_CASHLESS_OFFLINE = "" Then

                                        ' With setting 75 at "3", the QR request still opens
                                        ' frm37Fenrador or the self-checkout form rather than
                                        ' frm38Stera, and its trace lines carry the Stera label.
                                        FENRADOR_KESSAI_MODE = "ＱＲコード"          '決済方法
                                        FENRADOR_KESSAI_AMOUNT = URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN     '決済金額
                                        FENRADOR_KESSAI_OTHERS = 0                       '決済金額(他)
                                        FENRADOR_KESSAI_KINOU = "売上"                   '機能区分
                                        DRANONOR_PRERECEIPT_NUM = ""
                                        frm37Fenrador_RET = "CANCEL"
                                        If SYS_POS_MODE = "S" Then
                                            SYS_BLACKBACK_FORM = "frm37Vescaセルフ決済"
                                        Else
                                            SYS_BLACKBACK_FORM = "frm37Fenrador"
                                        End If

                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()

                                        If frm37Fenrador_RET = "CANCEL" Then
                                            Call TraceOut("Stera : CANSEL", 0)
                                            Exit Sub
                                        Else
                                            Call TraceOut("Stera : " & "完了", 0)
                                        End If
                                    End If

                                    ' QR booking goes through GAMEN_MODE_SHIHARAI rather than
                                    ' UriageKeyMain. Only a True result redraws the guide, clears
                                    ' the text and refocuses it; on False the code stays in
                                    ' txtINDATA, and the method ends either way.
                                    txtINDATA.Text = M_PSET.D0050
                                    SYS_CASHLESS_KBN = 1
                                    '入力が完了した場合の処理
                                    If GAMEN_MODE_SHIHARAI("Enter") Then
                                        'レジフレーム再表示
                                        Call TraceOut("DISP_GUID", 1)
                                        DISP_GUID()
                                        txtINDATA.Text = ""
                                        txtINDATA.Focus()
                                    End If
                                    Call TraceOut("QRｺｰﾄﾞ決済 : 完了", 0)
                                    Exit Sub

                                Case 8
                                    ' With no member code on the sale, the point key cannot be
                                    ' used yet: YES opens the member search, NO leaves the user to
                                    ' scan a member barcode, and both end the press. With a member
                                    ' already set, the case drops through to the shared booking
                                    ' below.
                                    If URIAGE_MAIN.KCODE = "" Then
                                        frm92KAKUNIN_DEFAULT = "YES"
                                        frm92KAKUNIN_TITLE = "確認"

                                        frm92KAKUNIN_MSG1 = "ポイント会員が選定されていません。ポイント会員検索を"
                                        frm92KAKUNIN_MSG2 = "表示しますか？　は　い：表示する"
                                        frm92KAKUNIN_MSG3 = "　　　　　　　　いいえ：バーコードを読込む"

                                        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                        Dim frm01BACKFORM_EXE As New frm01BACKFORM
                                        Call frm01BACKFORM_EXE.ShowDialog()
                                        If frm92KAKUNIN_STS = "YES" Then
                                            Call POINT_KAIIN_KENSAKU() 'ポイント会員検索を呼び出し
                                        End If

                                        Exit Sub
                                    End If

                            End Select

                            '次画面にまたがる場合
                            txtINDATA.Text = M_PSET.D0050
                            ' Shared booking for code 3, code 8 and any code without its own case:
                            ' the code is passed through UriageKeyMain as typed input, with
                            ' SYS_CASHLESS_KBN set to 1 for every such code. On failure
                            ' INPUT_MODE, the text box and the guide are reset; on success
                            ' txtINDATA keeps the code.
                            SYS_CASHLESS_KBN = 1
                            '入力が完了した場合の処理
                            If UriageKeyMain("Enter") = False Then
                                'エラーなら0クリアーし、レシートも飛ばす
                                INPUT_MODE = 0
                                'フレーム削除
                                txtINDATA.Text = ""
                                DISP_GUID()

                            End If
                        End If
                        ' The scan stops once the matching button has been handled; a press with
                        ' another mouse button runs through the rest of the loop without effect,
                        ' since no other button matches the sender.
                        Exit For
                    End If
                End If
            Next

        Catch ex As AccessViolationException
            ' AccessViolationException is caught ahead of the general Exception so that it is
            ' reported under its own label; both handlers only report through ERROR_MESSAGE and
            ' reset nothing.
            ERROR_MESSAGE("btnTRIKEY_MouseDown", "AccessViolationException", ex.Message)
        Catch ex As Exception
            ERROR_MESSAGE("btnTRIKEY_MouseDown", "Exception", ex.Message)
        End Try
    End Sub

End Class
