' Handles key input while the sales registration form is in product-entry mode: it adds, prices,
' re-quantifies, discounts and cancels sale lines, and on an empty Enter it moves on to estimate
' printing or to payment. All of this works on shared sale state: the line buffer URIAGE_MEISAI
' with its count URIAGE_MEISAI_CNT, the 1-based selection intSEL_MEISAI, and INPUT_MODE, which
' records which value the next Enter will read from txtINDATA. Keys such as "*" and "-" only
' switch INPUT_MODE, and the following Enter applies the typed value to the selected line. Each
' change is followed by KINGAKU_KEISAN to recompute totals; when it fails, the change is undone,
' totals are recomputed again, and only then does GAMEN_HYOUJI redraw. Sub-screens are opened by
' setting SYS_BLACKBACK_FORM to a form name and then showing frm01BACKFORM modally, and their
' results come back through shared variables.
Option Strict Off
Option Explicit On

Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

#Region "変数宣言"
    '------------------------------------------------------------------------------------------
    'グローバル変数
    '------------------------------------------------------------------------------------------

#End Region

#Region "画面モード別処理"
    ''' <summary>
    ''' Returns 0 for keys it does not handle, so the caller can treat them some other way. Each
    ''' handled key first sets -1, so every early exit after a failed check reports -1, and 1 is set
    ''' only once the key has been fully processed. "+" does nothing except return 1.
    ''' </summary>
    Private Function GAMEN_MODE_SYOHIN(ByVal strKEY As String) As Integer
        '--------------------------------------------------------------------------------
        '機能：商品登録モードのキー入力時処理
        '引数：strKEY - 入力キー名
        '戻値：1 - 処理終了、-1 - 処理中断、0 - 対象外のキー
        '備考：
        '--------------------------------------------------------------------------------
        Try

            Dim KEKKA As Boolean
            ' Discount amount in yen passed to MEISAI_NEBIKI_KEISAN by input modes 4, 5 and 6,
            ' each of which derives it differently from the typed value.
            Dim NEBIKIGK As Integer

            GAMEN_MODE_SYOHIN = 0

            ' Clears any earlier message before the key is processed, so a message left over from
            ' the previous key does not stay on screen.
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            Select Case strKEY
                Case "Enter"
                    GAMEN_MODE_SYOHIN = -1

                    ' While GS1_128_KBN is 1, Enter is swallowed with -1. This routine only clears
                    ' the flag on the code-entry path, which Enter cannot reach while the flag is
                    ' 1, so clearing it is left to other code such as the timer started when a
                    ' long code is cut.
                    If GS1_128_KBN = 1 Then
                        Exit Function
                    End If

                    ' Mode 0 reads a product or department code, mode 1 an amount for a department
                    ' line, mode 2 a quantity, mode 3 a discount code, and modes 4 to 6 a discount
                    ' amount, a discount rate and a new selling price. Each mode except 3 returns
                    ' to 0 when its value is accepted.
                    Select Case INPUT_MODE
                        Case 0
                            '処理選択
                            '--------------------------------------------------------------------------------
                            If Trim(txtINDATA.Text) = "" Then 'Enterのみの場合、処理選択画面へ
                                Call TraceOut("小計　空Enter 押下", 1)

                                ' An empty Enter with no lines in the buffer cannot subtotal, so
                                ' it stops here with -1.
                                If URIAGE_MEISAI_CNT = 0 Then
                                    Call DISP_ERRMSG("商品が登録されていません。", "Error")
                                    Exit Function
                                End If

                                ' The confirmation screen opens only when system setting 87 has
                                ' PARA1 "1", the form is not in estimate mode, and
                                ' frm20レジ袋確認_HYOUJI is not "1".
                                If M_SYSF_TB(87).PARA1 = "1" Then
                                    If lblMODE.Text <> "見積作成" Then
                                        If frm20レジ袋確認_HYOUJI <> "1" Then
                                            SYS_BLACKBACK_FORM = "frm20レジ袋確認"

                                            Dim FRM01 As New frm01BACKFORM '配下のフォームを呼び出す
                                            FRM01.ShowDialog()
                                        End If
                                    End If
                                End If

                                ' Set before the estimate branch, so the "select a credit
                                ' customer" exit below returns 1 rather than -1.
                                GAMEN_MODE_SYOHIN = 1 'Keydown処理終了
                                Select Case lblMODE.Text
                                    Case "見積作成"
                                        '見積書印刷

                                        If URIAGE_MAIN.SSETU = 0 Then
                                            Call DISP_ERRMSG("売掛先を選択してください。", "Error")
                                            Exit Function
                                        End If
                                        SYS_DEN_NAME = "見積書"
                                        SYS_NOUHINSYO_PRINT = "1" '納品書印刷区分ON

                                        ' The estimate gets a receipt number and date on
                                        ' URIAGE_MAIN before the print screen opens, so the print
                                        ' screen reads them from there.
                                        URIAGE_MAIN.RESNO = GET_RECEIPT_NO(10, False)
                                        URIAGE_MAIN.EDATE = SYS_EDATE

                                        '納品印刷画面へ
                                        SYS_BLACKBACK_FORM = "frm64納品書印刷"
                                        SYS_CANCEL_KUBUN = 0
                                        Dim FRM01 As New frm01BACKFORM '配下のフォームを呼び出す
                                        FRM01.ShowDialog()
                                        SYS_FORM_NAME = Me.Name 'データ引渡し時にフォーム名上書きされるため、フォーム名再設定

                                        ' On cancel, the buffer is kept so the operator can keep
                                        ' editing; any other result means the estimate was issued,
                                        ' so the buffer is cleared and totals and screen are reset
                                        ' for the next sale.
                                        Select Case frm64納品書印刷_RET
                                            Case "CANCEL" '納品書印刷中止
                                                Exit Function

                                            Case Else 'OK
                                                Call URIAGE_BUFF_CLEAR(0)  '売上バッファクリア
                                                Call KINGAKU_KEISAN() '合計計算
                                                Call GAMEN_HYOUJI(0)  '画面表示
                                                SYS_SUBDSP_KUBUN = 0
                                        End Select

                                    Case Else
                                        ' Hiding the product panel and setting strGAMEN_MODE to
                                        ' "SHIHARAI" hands later keys to the payment-mode handling
                                        ' instead of this function.
                                        pnlSYOHIN.Visible = False

                                        ' Moving to payment resets the cash check, the selected
                                        ' line, and each payment key's use, amount and change.
                                        ' intSEL_TORICD -1 means no payment key is selected.
                                        GENKIN_KAKUNIN = 0
                                        intSEL_MEISAI = 0
                                        strGAMEN_MODE = "SHIHARAI"
                                        INPUT_MODE = 0
                                        intSEL_TORICD = -1
                                        For i As Integer = 0 To TORIKEY_CNT - 1
                                            TORIKEY(i).SIYO = 0
                                            TORIKEY(i).SKIN = 0
                                            TORIKEY(i).TURI = 0
                                        Next

                                        Call KINGAKU_KEISAN() '合計計算
                                        Call GAMEN_HYOUJI(0)  '画面表示
                                End Select
                                Exit Function
                            End If
                            '--------------------------------------------------------------------------------
                            Call TraceOut("GAMEN_MODE_SYOHIN", 0)

                            ' The line count is saved before the lookup so the Catch below can
                            ' drop any line added before an exception.
                            Dim wMEISAI_CNT As Integer = URIAGE_MEISAI_CNT

                            Try
                                Dim MeisaiKen As Integer

                                MeisaiKen = 0
                                ' Only lines with DELFG "0" are counted, because cancelled lines
                                ' stay in the array. The limits below therefore apply to live
                                ' lines, and URIAGE_MEISAI_CNT itself can be higher.
                                For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                                    If URIAGE_MEISAI(i).DELFG = "0" Then
                                        MeisaiKen = MeisaiKen + 1
                                    End If
                                Next

                                If URIAGE_MAIN.KANJA <> 0 Then
                                    If KAKE_SSET.D0110 = "1" Then
                                        ' Counts at or above the limit block the next line. For
                                        ' example, with 5 live lines a sixth is refused, so at
                                        ' most 5 are allowed here and at most 30 in estimate mode.
                                        If MeisaiKen >= 5 Then
                                            Call DISP_ERRMSG("納品書発行で領収書有りのときは５行以内にしてください。", "Error")
                                            ' Jumping to CONTINUE1 skips the lookup but still
                                            ' redraws and returns 1, unlike the 200-line limit,
                                            ' which exits with -1.
                                            GoTo CONTINUE1
                                        End If
                                    End If
                                End If

                                If lblMODE.Text = "見積作成" Then
                                    If MeisaiKen >= 30 Then
                                        Call DISP_ERRMSG("見積書の商品数は３０明細以内にしてください。", "Error")
                                        GoTo CONTINUE1
                                    End If
                                End If

                                If MeisaiKen >= 200 Then
                                    Call DISP_ERRMSG("商品の登録は２００明細までです。", "Error")
                                    Exit Function
                                End If

                                ' When the operator login dialog was shown, the typed code is not
                                ' registered by this Enter, whatever the login result.
                                If SOUSA_TANTOU_NYURYOKU() = False Then '操作担当者入力
                                    Exit Function
                                End If


                                ' True means member selection took over this Enter, so the code is
                                ' not looked up now.
                                If POINT_KAIIN_SENTAKU() = True Then '達人会員選択
                                    Exit Function
                                End If

                                '商品コード入力処理
                                '--------------------------------------------------------------------------------
                                If txtINDATA.Text.Length <= 3 Then
                                    '部門キー入力
                                    If BUMON_CHECK(CShort(txtINDATA.Text)) = False Then
                                        Call DISP_ERRMSG("部門コード（" & txtINDATA.Text & "）は未登録です。", "Error")
                                        Exit Function
                                    End If
                                    ' Entries of at most three characters are department codes. A
                                    ' known department does not finish the line: the form waits in
                                    ' mode 1 for its amount, and the mode 1 branch writes to the
                                    ' last line. Non-numeric text makes CShort throw, which lands
                                    ' in the Catch below.
                                    INPUT_MODE = 1 '金額入力
                                    Call KEYBORD_HYOUJI(20) '数値+Enter
                                Else
                                    ' Longer entries are product codes. Anything over 16
                                    ' characters is cut to its first 16, and GS1_128_KBN and the
                                    ' timer are set so following Enter keys are swallowed.
                                    GS1_128_KBN = 0
                                    If txtINDATA.Text.Length > 16 Then
                                        txtINDATA.Text = Mid(txtINDATA.Text, 1, 16)
                                        GS1_128_KBN = 1
                                        timGS1_128_KAIHI.Enabled = True
                                    End If

                                    '商品コード読込処理
                                    If PLU_CHECK(txtINDATA.Text) = False Then
                                        Call DISP_ERRMSG(SYOHIN_ERRMSG, "Error")
                                        Exit Function
                                    End If
                                End If

                                Call TraceOut("KINGAKU_KEISAN", 0)

                                ' When the totals are rejected, the last line is taken off the
                                ' buffer, totals are recomputed without it, and the mode returns
                                ' to 0. This also cancels a department entry that had just
                                ' switched to mode 1.
                                KEKKA = KINGAKU_KEISAN() '合計計算
                                If KEKKA = False Then
                                    URIAGE_MEISAI_CNT = URIAGE_MEISAI_CNT - 1
                                    KINGAKU_KEISAN() '合計計算
                                    INPUT_MODE = 0
                                    Exit Function
                                End If
                                ' Selects the new line. intSEL_MEISAI is 1-based, and array access
                                ' uses intSEL_MEISAI - 1.
                                intSEL_MEISAI = URIAGE_MEISAI_CNT

                            Catch ex As Exception
                                ' Any exception during registration is logged and shown, a line
                                ' appended by the lookup is dropped, and the key returns -1.
                                Call TraceOut("GAMEN_MODE_SYOHIN ERROR " & ex.Message, 0)
                                Call DISP_ERRMSG("商品の登録に失敗しました。", "Error")
                                ' The count is restored only if it grew, so an exception before
                                ' anything was added leaves the buffer as it was.
                                If URIAGE_MEISAI_CNT > wMEISAI_CNT Then
                                    URIAGE_MEISAI_CNT = wMEISAI_CNT
                                    KINGAKU_KEISAN() '合計計算
                                End If
                                INPUT_MODE = 0
                                Call GAMEN_HYOUJI(0)  '画面表示
                                Exit Function
                            End Try

CONTINUE1:
                            ' Reached both after a successful registration and after the 5-line or
                            ' 30-line limit message. Both paths redraw and return 1.
                            Call TraceOut("GAMEN_MODE_SYOHIN<2>", 0)

                            Call GAMEN_HYOUJI(0)  '画面表示

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                        Case 1
                            '金額入力（部門マスタ処理）
                            '--------------------------------------------------------------------------------
                            If Trim(txtINDATA.Text) = "" Then
                                ' A non-numeric amount makes CLng throw before any line is
                                ' changed; the outer Catch logs it and the function returns -1.
                                Call DISP_ERRMSG("金額を入力してください。", "Error")
                                Exit Function
                            End If
                            ' CountKeta limits the amount to 7 digits, which keeps it in range for
                            ' the CInt conversions below.
                            If CountKeta(txtINDATA.Text) > 7 Then
                                Call DISP_ERRMSG("金額は７桁以内で入力してください。", "Error")
                                Exit Function
                            End If
                            If CLng(txtINDATA.Text) = 0 Then
                                Call DISP_ERRMSG("金額を入力してください。", "Error")
                                Exit Function
                            End If
                            ' The last line gets quantity 1 and takes the amount as both unit
                            ' price and line amount. For example, 500 gives D0080 1, D0090 500 and
                            ' KINGK 500.
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = 1
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = CInt(txtINDATA.Text)
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).KINGK = CInt(txtINDATA.Text)

                            KEKKA = KINGAKU_KEISAN() '合計計算
                            If KEKKA = False Then
                                ' On rejection the line keeps its place but with zero quantity,
                                ' price and amount, and INPUT_MODE stays 1 so the amount can be
                                ' entered again.
                                URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = 0
                                URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = 0
                                URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).KINGK = 0
                                KINGAKU_KEISAN() '合計計算
                                Exit Function
                            End If
                            ' The department line becomes the selection so that "*" or "-" act on
                            ' it next.
                            intSEL_MEISAI = URIAGE_MEISAI_CNT
                            Call GAMEN_HYOUJI(0)  '画面表示

                            INPUT_MODE = 0

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                        Case 2
                            '数量入力処理
                            '--------------------------------------------------------------------------------
                            If Trim(txtINDATA.Text) = "" Then
                                Call DISP_ERRMSG("数量を入力してください。", "Error")
                                Exit Function
                            End If

                            ' At most 4 digits means at most 9999, which fits the Short used by
                            ' CShort and by the saved quantity.
                            If CountKeta(txtINDATA.Text) > 4 Then
                                Call DISP_ERRMSG("数量は４桁以内で入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) = 0 Then
                                Call DISP_ERRMSG("数量を入力してください。", "Error")
                                Exit Function
                            End If

                            Dim wKEEP As Short

                            ' The old quantity is saved so it can be restored if the new total is
                            ' rejected.
                            wKEEP = URIAGE_MEISAI(intSEL_MEISAI - 1).D0080 '数量

                            URIAGE_MEISAI(intSEL_MEISAI - 1).D0080 = CShort(txtINDATA.Text)

                            ' The line amount is unit price times quantity. For example, price 120
                            ' and quantity 3 give 360.
                            URIAGE_MEISAI(intSEL_MEISAI - 1).KINGK = URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 * URIAGE_MEISAI(intSEL_MEISAI - 1).D0080

                            KEKKA = KINGAKU_KEISAN() '合計計算
                            If KEKKA = False Then

                                ' Quantity and amount are rolled back together, so the line stays
                                ' consistent with its unit price.
                                URIAGE_MEISAI(intSEL_MEISAI - 1).D0080 = wKEEP

                                URIAGE_MEISAI(intSEL_MEISAI - 1).KINGK = URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 * URIAGE_MEISAI(intSEL_MEISAI - 1).D0080

                                KINGAKU_KEISAN() '合計計算
                                Exit Function
                            End If

                            Call GAMEN_HYOUJI(0)  '画面表示

                            INPUT_MODE = 0

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                        Case 3
                            '値引入力処理
                            '--------------------------------------------------------------------------------
                            If Trim(txtINDATA.Text) = "" Then
                                Call DISP_ERRMSG("明細値引コードを入力してください。", "Error")
                                Exit Function
                            End If

                            If CountKeta(txtINDATA.Text) > 2 Then
                                Call DISP_ERRMSG("明細値引コードは２桁以内で入力してください。", "Error")
                                Exit Function
                            End If

                            ' Code 0 removes the discount: if the line has one,
                            ' MEISAI_NEBIKI_KEISAN is called with zero code and amount, and if
                            ' not, only a notice is shown. In both cases the mode returns to 0.
                            If CLng(txtINDATA.Text) = 0 Then
                                If URIAGE_MEISAI(intSEL_MEISAI - 1).NEBCD <> 0 Then
                                    '解除処理
                                    If MEISAI_NEBIKI_KEISAN(intSEL_MEISAI - 1, 0, 0) = False Then Exit Function
                                    Call DISP_ERRMSG("値引を解除しました。", "Error")
                                Else
                                    Call DISP_ERRMSG("値引が設定されていません。", "Error")
                                End If
                                Call GAMEN_HYOUJI(0)  '画面表示
                                INPUT_MODE = 0
                            Else
                                ' A nonzero code goes to MEISAI_NEBIKI. This branch leaves
                                ' INPUT_MODE unchanged and does not redraw.
                                If MEISAI_NEBIKI(CShort(txtINDATA.Text)) = False Then Exit Function
                            End If

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                        Case 4
                            '値引金額入力処理
                            '--------------------------------------------------------------------------------
                            If Trim(txtINDATA.Text) = "" Then
                                Call DISP_ERRMSG("値引金額を入力してください。", "Error")
                                Exit Function
                            End If

                            If CountKeta(txtINDATA.Text) > 7 Then
                                Call DISP_ERRMSG("値引金額は７桁以内で入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) = 0 Then
                                Call DISP_ERRMSG("値引金額を入力してください。", "Error")
                                Exit Function
                            End If

                            ' The discount may not exceed the line's unit price D0090, so an
                            ' amount equal to the price is still accepted.
                            If CLng(txtINDATA.Text) > URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 Then
                                Call DISP_ERRMSG("値引金額は売単価以下で入力してください。", "Error")
                                Exit Function
                            End If

                            NEBIKIGK = CInt(txtINDATA.Text)

                            If MEISAI_NEBIKI_KEISAN(intSEL_MEISAI - 1, INPUT_NEBIKI, NEBIKIGK) = False Then Exit Function
                            Call GAMEN_HYOUJI(0)  '画面表示

                            INPUT_MODE = 0

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                        Case 5
                            '値引率入力処理
                            '--------------------------------------------------------------------------------

                            If Trim(txtINDATA.Text) = "" Then
                                Call DISP_ERRMSG("値引率を入力してください。", "Error")
                                Exit Function
                            End If

                            ' The 3-digit check catches long entries before the range check. For
                            ' example, 1000 is refused here and 150 by the check against 100.
                            If CountKeta(txtINDATA.Text) > 3 Then
                                Call DISP_ERRMSG("値引率は１００％以下で入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) = 0 Then
                                Call DISP_ERRMSG("値引率を入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) > 100 Then
                                Call DISP_ERRMSG("値引率は１００％以下で入力してください。", "Error")
                                Exit Function
                            End If

                            ' The rate is turned into yen using integer division, which truncates.
                            ' For example, price 980 at 15 gives 980 * 15 \ 100 = 147.
                            NEBIKIGK = URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 * CLng(txtINDATA.Text) \ 100

                            If MEISAI_NEBIKI_KEISAN(intSEL_MEISAI - 1, INPUT_NEBIKI, NEBIKIGK) = False Then Exit Function
                            Call GAMEN_HYOUJI(0)  '画面表示

                            INPUT_MODE = 0

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                        Case 6
                            '売価変更金額入力処理
                            '--------------------------------------------------------------------------------

                            If Trim(txtINDATA.Text) = "" Then
                                Call DISP_ERRMSG("売価変更金額を入力してください。", "Error")
                                Exit Function
                            End If

                            If CountKeta(txtINDATA.Text) > 7 Then
                                Call DISP_ERRMSG("売価変更金額は７桁以内で入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) = 0 Then
                                Call DISP_ERRMSG("売価変更金額を入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) > URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 Then
                                Call DISP_ERRMSG("売価変更金額は売単価以下で入力してください。", "Error")
                                Exit Function
                            End If

                            ' A new price is applied as a discount equal to the difference. For
                            ' example, price 980 changed to 800 gives 180, and a new price equal
                            ' to the current one gives 0.
                            NEBIKIGK = URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 - CInt(txtINDATA.Text)

                            If MEISAI_NEBIKI_KEISAN(intSEL_MEISAI - 1, INPUT_NEBIKI, NEBIKIGK) = False Then Exit Function
                            Call GAMEN_HYOUJI(0)  '画面表示

                            INPUT_MODE = 0

                            GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                    End Select


                Case "*"
                    '数量入力前処理
                    '--------------------------------------------------------------------------------
                    GAMEN_MODE_SYOHIN = -1
                    ' While a department line is waiting for its amount, quantity entry is refused
                    ' so that line is not left unpriced.
                    If INPUT_MODE = 1 Then
                        Call DISP_ERRMSG("金額を入力してください。", "Error")
                        Exit Function
                    End If

                    If URIAGE_MEISAI_CNT = 0 Then
                        Call DISP_ERRMSG("商品が登録されていません。", "Error")
                        Exit Function
                    End If

                    ' intSEL_MEISAI 0 means no line is selected, and the key is ignored without a
                    ' message.
                    If intSEL_MEISAI <= 0 Then
                        Exit Function
                    End If

                    ' Lines with RCNFG "1" have a fixed quantity and also cannot be cancelled with
                    ' DELETE.
                    If URIAGE_MEISAI(intSEL_MEISAI - 1).RCNFG = "1" Then
                        Call DISP_ERRMSG("この商品は数量入力できません。", "Error")
                        Exit Function
                    End If

                    If URIAGE_MEISAI(intSEL_MEISAI - 1).DELFG = "1" Then
                        Call DISP_ERRMSG("取消行は数量入力できません。", "Error")
                        Exit Function
                    End If

                    ' Only the mode changes here. The next Enter reads the quantity and applies it
                    ' to the selected line.
                    INPUT_MODE = 2
                    GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                Case "+"
                    GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                Case "-"
                    '値引入力前処理
                    '--------------------------------------------------------------------------------
                    GAMEN_MODE_SYOHIN = -1
                    ' The same checks as for quantity run before discount entry, except the RCNFG
                    ' check is replaced by the D0120 check below.
                    If INPUT_MODE = 1 Then
                        Call DISP_ERRMSG("金額を入力してください。", "Error")
                        Exit Function
                    End If

                    If URIAGE_MEISAI_CNT = 0 Then
                        Call DISP_ERRMSG("商品が登録されていません。", "Error")
                        Exit Function
                    End If

                    If intSEL_MEISAI <= 0 Then
                        Exit Function
                    End If

                    If URIAGE_MEISAI(intSEL_MEISAI - 1).DELFG = "1" Then
                        Call DISP_ERRMSG("取消行は値引入力できません。", "Error")
                        Exit Function
                    End If

                    '#251 付番商品は値引不可 それ以外は可 対応
                    '弁当詰め合わせやケーキ詰め合わせ等の商品は「付番-1」なので起動する
                    If Mid(URIAGE_MEISAI(intSEL_MEISAI - 1).D0120, 1, 1) = "1" Then
                        Call DISP_ERRMSG("この商品は値引ができません。", "Error")
                        Exit Function
                    End If

                    ' Mode 3 makes the next Enter read a discount code for the selected line.
                    INPUT_MODE = 3
                    GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                Case "/"
                    GAMEN_MODE_SYOHIN = -1

                    ' The first "/" only clears the typed text. A second "/" on an empty field
                    ' backs out of the current mode.
                    If txtINDATA.Text <> "" Then
                        txtINDATA.Text = ""
                    Else
                        Call KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_SYOHIN)
                        ' Backing out of mode 3 undoes the discount-entry state through
                        ' GAMEN_MODE_NEBIKI_CLEAR.
                        If INPUT_MODE = 3 Then
                            Call GAMEN_MODE_NEBIKI_CLEAR()
                        End If
                        If INPUT_MODE = 1 Then
                            ' Backing out of mode 1 drops the department line still waiting for
                            ' its amount and selects the new last line. If that was the only line,
                            ' the whole buffer is cleared.
                            URIAGE_MEISAI_CNT = URIAGE_MEISAI_CNT - 1
                            intSEL_MEISAI = URIAGE_MEISAI_CNT
                            If URIAGE_MEISAI_CNT = 0 Then
                                Call URIAGE_BUFF_CLEAR(0)  '売上バッファクリア
                            End If
                            Call KINGAKU_KEISAN() '合計計算
                            Call GAMEN_HYOUJI(0)
                        End If
                        ' Backing out of modes 2, 4, 5 and 6 only returns to mode 0 and leaves the
                        ' selected line unchanged.
                        INPUT_MODE = 0
                    End If

                    GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                Case "DELETE"
                    '-----------------------------------------------------------------------------------------------
                    ' 商品取消
                    '-----------------------------------------------------------------------------------------------
                    GAMEN_MODE_SYOHIN = -1

                    If URIAGE_MEISAI_CNT = 0 Then
                        Call DISP_ERRMSG("商品が登録されていません。", "Error")
                        Exit Function
                    End If

                    If intSEL_MEISAI <= 0 Then
                        Exit Function
                    End If

                    If URIAGE_MEISAI(intSEL_MEISAI - 1).RCNFG = "1" Then
                        Call DISP_ERRMSG("この商品は取消できません。", "Error")
                        Exit Function
                    End If

                    If URIAGE_MEISAI(intSEL_MEISAI - 1).DELFG = "1" Then
                        Call DISP_ERRMSG("取消済みです。", "Error")
                        Exit Function
                    End If

                    ' A cancel keeps the line in the array so indices and intSEL_MEISAI stay
                    ' valid. It is marked DELFG "1" and its quantity set to 0, which takes it out
                    ' of the live-line count.
                    URIAGE_MEISAI(intSEL_MEISAI - 1).DELFG = "1"
                    URIAGE_MEISAI(intSEL_MEISAI - 1).D0080 = 0

                    ' Totals are recomputed with the cancelled line at quantity 0. This result is
                    ' not checked, unlike when lines are added or changed.
                    Call KINGAKU_KEISAN() '合計計算
                    Call GAMEN_HYOUJI(0)  '画面表示

                    INPUT_MODE = 0

                    GAMEN_MODE_SYOHIN = 1 'Keydown処理終了

                Case "END"
                    '-----------------------------------------------------------------------------------------------
                    ' 小計　保留
                    '-----------------------------------------------------------------------------------------------
                    GAMEN_MODE_SYOHIN = -1

                    ' The cancellation data is created before the unpaid sales data is written.
                    Call TOUROKU_CHUSHI() '#165 取消データ作成

                    ' D_SYOHO_CNT is 1 only while SIPSUP_WRIGHT runs and is reset to 0 right
                    ' after.
                    D_SYOHO_CNT = 1

                    '売上未収データ登録
                    Call SIPSUP_WRIGHT()

                    D_SYOHO_CNT = 0

                    GAMEN_MODE_SYOHIN = 1

            End Select

        Catch ex As Exception
            ' Exceptions not caught inside are logged with the form and function names. The
            ' function then returns the value last assigned: -1 for a failed number conversion in
            ' modes 1 to 6, and 1 for an exception after the empty-Enter branch has set 1.
            ERROR_MESSAGE(Me.Name, "GAMEN_MODE_SYOHIN", ex.Message)
        End Try

    End Function

#End Region

#Region "画面項目入力"
    ''' <summary>
    ''' Prompts for the operator at most once per sale, and only when system setting 18 has PARA1
    ''' "1" or "2". The prompt appears only while the sale is still empty: no lines, SSETU 0, an
    ''' empty KCODE, and no operator entered yet.
    ''' </summary>
    Private Function SOUSA_TANTOU_NYURYOKU() As Boolean
        '-----------------------------------------------------------------------
        '機能：操作担当者ON時のPOSログイン処理
        '引数：なし
        'その他：
        '-----------------------------------------------------------------------
        Dim FRM01 As frm01BACKFORM

        ' True lets the caller go on registering the scanned code whenever no prompt is needed.
        SOUSA_TANTOU_NYURYOKU = True

        If (M_SYSF_TB(18).PARA1 = "1" Or M_SYSF_TB(18).PARA1 = "2") Then
            If URIAGE_MEISAI_CNT = 0 And URIAGE_MAIN.SSETU = 0 And URIAGE_MAIN.KCODE = "" And SYS_TANTOU_INPUT = 0 Then
                SYS_TANTOU_MODE = "KAKUNIN"

                SYS_BLACKBACK_FORM = "frm05REGIOPEN"
                FRM01 = New frm01BACKFORM '配下のフォームを呼び出す
                FRM01.ShowDialog()

                ' Only an OK result adopts the new operator and sets SYS_TANTOU_INPUT to 1, so the
                ' next Enter does not prompt again. Any other result leaves it at 0, so the next
                ' Enter prompts again.
                If SYS_TANTOU_KEKKA = "OK" Then
                    SYS_TANTOU = SYS_TANTOU_NEW
                    SYS_TANTOU_INPUT = 1 '戻った時、２度とロードしないようにする
                    lblHEAD4.Text = "操作担当：" & SYS_TANTOU.D0020
                Else
                    Call DISP_ERRMSG("", "Error") '警告表示
                End If

                ' False is returned whenever the dialog was shown, even after OK, so the caller
                ' abandons this Enter and the operator presses it again to register the code.
                SOUSA_TANTOU_NYURYOKU = False
            End If
        End If


    End Function

#End Region
End Class
