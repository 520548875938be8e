' Handles discount entry on the sales registration form, both for one selected sales line and for
' the receipt subtotal, then hands over to payment entry. strGAMEN_MODE and INPUT_MODE together
' act as a state machine: key handling in GAMEN_MODE_NEBIKI dispatches on INPUT_MODE, and
' DISP_GUID reads both to word and colour the guidance label. A subtotal discount is first picked
' by code in INPUT_SHONEBI_CODE, which either applies it at once or sets INPUT_MODE so the next
' Enter supplies an amount, ticket count or rate through INPUT_SHONEBI_KIN, _MAI or _RITU; all of
' these pass through ShoNebiKeisan. A line discount goes through MEISAI_NEBIKI, which writes the
' amount into the row through MEISAI_NEBIKI_KEISAN and rolls the row back if KINGAKU_KEISAN fails.
' Every completed step recomputes totals with KINGAKU_KEISAN before GAMEN_HYOUJI redraws, so the
' screen never shows stale sums.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The screen phase. This code sets or tests "SYOHIN", "NEBIKI", "SHIHARAI" and "KANRYO";
    ''' DISP_GUID ignores any other value.
    ''' </summary>
    Private strGAMEN_MODE As String
    ''' <summary>
    ''' The selected sales line as a 1-based number; every use here subtracts 1 before indexing
    ''' URIAGE_MEISAI.
    ''' </summary>
    Private intSEL_MEISAI As Short
    ''' <summary>
    ''' Reset to -1 whenever the screen switches to payment on an empty Enter.
    ''' </summary>
    Private intSEL_TORICD As Short

    '現在入力中の情報ののStatusを表す
    Private INPUT_MODE As Short
    '入力中の値引ｺｰﾄﾞ
    Private INPUT_NEBIKI As Short
    '入力中の小計値引
    Private INPUT_SHONEBI_IDX As Short
    '入力中の支払区分
    Private INPUT_SIHARAI_IDX As Short

    ''' <summary>
    ''' Scans the live lines only (DELFG "0") and returns True at the first one whose RCNFG is not
    ''' "1". With no lines, or when every line is deleted or has RCNFG "1", the result stays False.
    ''' </summary>
    Private Function OTC_CHECK() As Boolean
        OTC_CHECK = False
        For i As Short = 0 To URIAGE_MEISAI_CNT - 1
            If URIAGE_MEISAI(i).DELFG = "0" Then
                If URIAGE_MEISAI(i).RCNFG <> "1" Then
                    OTC_CHECK = True
                    Exit For
                End If
            End If
        Next i
    End Function

    ''' <summary>
    ''' Blue means the form waits for a choice, red means it waits for a numeric value, and green
    ''' asks for the staff member first. An INPUT_MODE with no Case in the current phase leaves the
    ''' label text and colour as they were.
    ''' </summary>
    Private Sub DISP_GUID()
        Try
            Select Case strGAMEN_MODE
                Case "SYOHIN"
                    Select Case INPUT_MODE
                        Case 0
                            lblINPUT_GUIDE1B.BackColor = Color.Blue
                            lblINPUT_GUIDE1.BackColor = Color.Blue
                            lblINPUT_GUIDE1.Text = "商品を入力してください。"
                            ' When system setting 18 is "1" or "2" and no staff name is shown in
                            ' lblHEAD4, the staff prompt replaces the item prompt.
                            If M_SYSF_TB(18).PARA1 = "1" Or M_SYSF_TB(18).PARA1 = "2" Then
                                If lblHEAD4.Text = "" Then
                                    lblINPUT_GUIDE1B.BackColor = Color.Green
                                    lblINPUT_GUIDE1.BackColor = Color.Green
                                    lblINPUT_GUIDE1.Text = "担当者を入力してください。"
                                End If
                            End If

                        Case 1
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "金額を入力してください。"
                        Case 2
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "数量を入力してください。"
                        Case 3
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "値引コードを入力してください。"
                        Case 4
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "値引金額を入力してください。"
                        Case 5
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "値引率(％)を入力してください。"
                    End Select
                    ' Item phase shows the item and function panels and hides the transaction-key
                    ' panel; the discount and payment phases reverse this.
                    Me.pnlSYOHIN.Visible = True
                    Me.pnlKINOU2_1.Visible = True
                    Me.pnlTORIHIKI.Visible = False

                Case "NEBIKI"
                    Select Case INPUT_MODE
                        ' Modes 2, 3 and 4 match what INPUT_SHONEBI_CODE sets for amount entry
                        ' (FLAG "1"), ticket count (MAIS not "0") and rate entry (FLAG "3").
                        Case 2
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "値引金額を入力してください。"
                        Case 3
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "値引枚数を入力してください。"
                        Case 4
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "割引率を入力してください。"
                    End Select

                    Me.pnlSYOHIN.Visible = False
                    Me.pnlKINOU2_1.Visible = False
                    Me.pnlTORIHIKI.Visible = True

                Case "SHIHARAI"
                    Select Case INPUT_MODE
                        Case 0
                            lblINPUT_GUIDE1B.BackColor = Color.Blue
                            lblINPUT_GUIDE1.BackColor = Color.Blue

                            If URIAGE_MAIN.FLAG2 = "1" Then
                                '返品処理中
                                lblINPUT_GUIDE1.Text = "　返金方法を入力してください。"
                            Else
                                lblINPUT_GUIDE1.Text = "　お支払方法を入力してください。"
                            End If
                        Case 1
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            ' INPUT_SIHARAI_IDX must point at a valid TORIKEY entry whenever
                            ' payment modes 1 to 3 are active, because its NAME is put into the
                            ' prompt.
                            lblINPUT_GUIDE1.Text = "【" & TORIKEY(INPUT_SIHARAI_IDX).NAME & "】金額を入力してください。"
                        Case 2
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "【" & TORIKEY(INPUT_SIHARAI_IDX).NAME & "】枚数を入力してください。"
                        Case 3
                            lblINPUT_GUIDE1B.BackColor = Color.Red
                            lblINPUT_GUIDE1.BackColor = Color.Red
                            lblINPUT_GUIDE1.Text = "【" & TORIKEY(INPUT_SIHARAI_IDX).NAME & "】率を入力してください。"
                    End Select

                    Me.pnlSYOHIN.Visible = False
                    Me.pnlKINOU2_1.Visible = False
                    Me.pnlTORIHIKI.Visible = True

                Case "KANRYO"
                    '完了時の処理
                    lblINPUT_GUIDE1B.BackColor = Color.Red
                    lblINPUT_GUIDE1.BackColor = Color.Red
                    lblINPUT_GUIDE1.Text = "会計処理完了"
                    Me.pnlTORIHIKI.Visible = False
                    Me.pnlKINOU2_1.Visible = False
            End Select
        Catch ex As Exception
            ' Errors are reported through ERROR_MESSAGE and not rethrown, so the label may be left
            ' half updated.
            ERROR_MESSAGE(Me.Name, "DISP_GUID", ex.Message)
        End Try
    End Sub

    '値引商品の登録
    Private Function MEISAI_NEBIKI(iNebCD As Short) As Boolean
        ' Loads discount code iNebCD from the discount master into M_NEBI, and M_NEBI.D0040 then
        ' picks the handling. Types 0 and 2 are applied to the row at once and the mode returns to
        ' 0. Types 1, 3 and 4 only switch INPUT_MODE to 4, 5 or 6 so that a later key supplies the
        ' value, yet the function still returns True.
        MEISAI_NEBIKI = False

        Try
            '値引マスタよりデータを取得する
            If M_NEBI_GET(1, iNebCD) = False Then
                DISP_ERRMSG("値引コードが登録されていません。", "Error")
                Exit Function
            End If
            ' Set before the code-8 checks, so INPUT_NEBIKI keeps the new code even when a later
            ' check rejects it.
            INPUT_NEBIKI = iNebCD

            ' For code 8 the master amount is ignored and M_NEBI.D0060 is computed from the row's
            ' cost (D0100) and unit price (D0090).
            If INPUT_NEBIKI = 8 Then
                '従業員値引の場合
                If URIAGE_MEISAI(intSEL_MEISAI - 1).D0060 = "" Then
                    DISP_ERRMSG("ＯＴＣ商品マスタに登録されていません。", "Error")
                    Exit Function
                End If

                Dim iSir As Integer                     '仕入価格
                Dim iUri As Integer                     '売値
                Dim iKjUri As Integer                   '基準値

                iSir = URIAGE_MEISAI(intSEL_MEISAI - 1).D0100
                If iSir <= 0 Then
                    '仕入価格がマスターに登録されていない場合
                    DISP_ERRMSG("従業員値引（仕入価格未設定）", "Error")
                    Exit Function
                End If

                '売単価
                iUri = URIAGE_MEISAI(intSEL_MEISAI - 1).D0090
                ' The unit price must be strictly above cost, otherwise no margin exists to
                ' discount.
                If iUri <= iSir Then
                    DISP_ERRMSG("従業員値引（仕入価格不正）", "Error")
                    Exit Function
                End If

                ' System setting 30 controls the floor. Empty means the discount equals price
                ' minus cost, so the item sells at cost. A number p gives a reference price of
                ' cost×(100+p)/100, rounded by CInt; for example cost 800 and p 10 give 880, so a
                ' price of 1000 gets a discount of 120, and p −5 gives 760 and a discount of 240.
                If M_SYSF_TB(30).PARA1 = "" Then
                    '仕入価格に値引はできない
                    'その商品の値段が常にプラスになる値引
                    M_NEBI.D0060 = iUri - iSir
                ElseIf IsNumeric(M_SYSF_TB(30).PARA1) = True Then
                    '仕入価格に+でｾﾝﾀｰ品、-で業者品値引き許容
                    iKjUri = CInt(iSir * (100 + CInt(M_SYSF_TB(30).PARA1)) / 100)

                    ' If the price is already at or below the reference price, the discount
                    ' becomes 0 instead of an error.
                    If iUri > iKjUri Then
                        M_NEBI.D0060 = iUri - iKjUri
                    Else
                        '基準値以下は値引なし
                        M_NEBI.D0060 = 0
                    End If
                Else
                    '値引許容不正
                    DISP_ERRMSG("従業員値引（設定値不正）", "Error")
                    Exit Function
                End If

            End If

            ' D0040 decides how D0060 is read: type 0 uses it as yen and type 2 as a percent of
            ' the unit price. Types 1, 3 and 4 wait for keyboard input, and in the item phase
            ' modes 4 and 5 match DISP_GUID's amount and rate prompts.
            Select Case M_NEBI.D0040
                Case 0
                    '0:定額（円値引き）
                    Dim iNebKin As Integer
                    iNebKin = M_NEBI.D0060
                    ' A fixed discount equal to the unit price is allowed and brings the line to
                    ' zero; only a larger one is refused.
                    If iNebKin > URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 Then
                        DISP_ERRMSG("売単価を超える値引はできません。", "Error")
                        Exit Function
                    End If

                    If MEISAI_NEBIKI_KEISAN(intSEL_MEISAI - 1, INPUT_NEBIKI, iNebKin) = False Then
                        Exit Function
                    End If
                    Call GAMEN_HYOUJI(0)
                    INPUT_MODE = 0
                Case 1
                    INPUT_MODE = 4
                    KEYBORD_HYOUJI("22") '数量は数字のみ入力可能な為
                Case 2
                    Dim iNebKin As Integer
                    ' Integer division drops fractions of a yen: a price of 1980 at 15 gives 29700
                    ' \ 100 = 297.
                    iNebKin = (URIAGE_MEISAI(intSEL_MEISAI - 1).D0090 * M_NEBI.D0060) \ 100
                    '2:対象単価に対する割引率（％）
                    If MEISAI_NEBIKI_KEISAN(intSEL_MEISAI - 1, INPUT_NEBIKI, iNebKin) = False Then
                        Exit Function
                    End If
                    Call GAMEN_HYOUJI(0)
                    INPUT_MODE = 0

                Case 3
                    INPUT_MODE = 5
                    KEYBORD_HYOUJI("24") '数量は数字のみ入力可能な為
                Case 4
                    ' DISP_GUID has no item-phase prompt for mode 6, so the guidance label keeps
                    ' its previous text.
                    INPUT_MODE = 6
                    KEYBORD_HYOUJI("26") '数量は数字のみ入力可能な為
            End Select
            MEISAI_NEBIKI = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "MEISAI_NEBIKI", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes the discount code and amount into row iMeisaiNum (0-based) and recomputes totals. If
    ''' KINGAKU_KEISAN reports failure, the earlier code and amount are put back and False is
    ''' returned.
    ''' </summary>
    Private Function MEISAI_NEBIKI_KEISAN(iMeisaiNum As Integer, iNebCD As Short, iNebKIN As Integer) As Boolean
        Dim iOrgNebCD As Short
        Dim iOrgNebKIN As Integer
        MEISAI_NEBIKI_KEISAN = False

        Try
            '値引情報の退避
            iOrgNebCD = URIAGE_MEISAI(iMeisaiNum).NEBCD
            iOrgNebKIN = URIAGE_MEISAI(iMeisaiNum).NEBKN
            URIAGE_MEISAI(iMeisaiNum).NEBCD = iNebCD
            URIAGE_MEISAI(iMeisaiNum).NEBKN = iNebKIN
            If KINGAKU_KEISAN() = False Then
                '値引情報の元に戻す
                URIAGE_MEISAI(iMeisaiNum).NEBCD = iOrgNebCD
                URIAGE_MEISAI(iMeisaiNum).NEBKN = iOrgNebKIN
                ' Recomputing again after the restore keeps the totals in line with the restored
                ' row; this second result is not checked.
                Call KINGAKU_KEISAN()
                Exit Function
            End If
            MEISAI_NEBIKI_KEISAN = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "MEISAI_NEBIKI_KEISAN", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Keeps a discount from pushing the unit price below a floor price. On a Yes answer, intNEBUKI
    ''' is lowered through ByRef to the largest allowed discount; on a No answer the function
    ''' returns False. For example, cost 455 with D0110 "1" gives 500.5, which rounds up to 501; a
    ''' price of 600 with a 150 discount would leave 450, so the user is offered a discount of 99.
    ''' </summary>
    Private Function NEBIKI_GENDO_CHECK(ByRef GYONO As Integer, ByRef intNEBUKI As Integer) As Boolean
        NEBIKI_GENDO_CHECK = False
        Try
            '下限値を計算する（下げ幅禁の場合)
            'D0110 が1の場合 課税率UP
            Dim dblGENDO As Double
            If URIAGE_MEISAI(GYONO).D0110 = "1" Then
                dblGENDO = (URIAGE_MEISAI(GYONO).D0100) * 1.1
            Else
                dblGENDO = (URIAGE_MEISAI(GYONO).D0100)
            End If

            ' Rounds a positive fractional floor up to the next yen, so the floor is never
            ' undercut by a fraction.
            If Fix(dblGENDO) < dblGENDO Then
                dblGENDO = Fix(dblGENDO) + 1
            End If

            If (URIAGE_MEISAI(GYONO).D0090 - intNEBUKI) < dblGENDO Then
                SPKBEEP(4)
                ' The confirmation dialog takes its default answer, title and messages from the
                ' frm92KAKUNIN_* globals, and the user's answer is read back from frm92KAKUNIN_STS
                ' after the modal dialog closes.
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "売単価が \" & Format(dblGENDO, "##,###,##0") & " を下回る値引はできません。"
                frm92KAKUNIN_MSG2 = "\" & Format(URIAGE_MEISAI(GYONO).D0090 - dblGENDO, "##,###,##0") & " の値引でよろしいですか？"
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frm01 As New frm01BACKFORM
                frm01.ShowDialog()
                frm01.Dispose()

                If frm92KAKUNIN_STS = "NO" Then
                    Exit Function
                End If
                ' dblGENDO is a whole number after the rounding up, so CInt converts the
                ' difference exactly.
                intNEBUKI = CInt((URIAGE_MEISAI(GYONO).D0090 - dblGENDO))
            End If

            NEBIKI_GENDO_CHECK = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "NEBIKI_GENDO_CHECK", ex.Message)
        End Try
    End Function

    '値引処理画面のイニシャライズ
    Private Sub GAMEN_MODE_NEBIKI_CLEAR()
        ' Clears the per-receipt subtotal discount usage (SIYO, IDAT and NKIN of each SNEBKEY
        ' entry, plus CPNT1 to CPNT3) but leaves the key definitions such as CODE, FLAG and DATA
        ' untouched. Totals and display are then refreshed so removed discounts disappear.
        Try
            INPUT_MODE = 0

            '使用中の小計値引き情報(配列)を初期化する
            For i As Integer = 0 To SNEBKEY_CNT - 1
                SNEBKEY(i).SIYO = 0
                SNEBKEY(i).IDAT = 0
                SNEBKEY(i).NKIN = 0
            Next i

            URIAGE_MAIN.CPNT1 = 0
            URIAGE_MAIN.CPNT2 = 0
            URIAGE_MAIN.CPNT3 = 0

            Call KINGAKU_KEISAN()
            Call GAMEN_HYOUJI(0)

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "GAMEN_MODE_NEBIKI_CLEAR", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when the key is not handled here ("+" or any unlisted key) and 1 after most
    ''' handled steps. It returns -1 when an Enter path leaves early, which covers both a rejected
    ''' entry and the switch to payment on an empty Enter.
    ''' </summary>
    Private Function GAMEN_MODE_NEBIKI(strKEY As String) As Integer
        GAMEN_MODE_NEBIKI = 0

        Try
            GAMEN_MODE_NEBIKI = 0
            ' Each key press first clears any previous error message.
            Call DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

            Select Case strKEY
                Case "Enter"
                    GAMEN_MODE_NEBIKI = -1

                    Select Case INPUT_MODE
                        Case 0
                            '未入力の場合、支払へ
                            If Trim(txtINDATA.Text) = "" Then

                                strGAMEN_MODE = "SHIHARAI"
                                INPUT_MODE = 0
                                intSEL_TORICD = -1
                                '取引キー情報をクリア
                                For i As Integer = 0 To TORIKEY_CNT - 1
                                    TORIKEY(i).SIYO = 0
                                    TORIKEY(i).SKIN = 0
                                    TORIKEY(i).TURI = 0
                                Next i

                                Call KINGAKU_KEISAN()
                                Call GAMEN_HYOUJI(0)
                                Exit Function
                            End If
                            ' Text typed in mode 0 is not processed here; the function just
                            ' reports the key as handled.
                            GAMEN_MODE_NEBIKI = 1

                        ' Mode 1 (entered with the "-" key) expects a subtotal discount code: it
                        ' must be non-empty, at most two digits by CountKeta, and non-zero.
                        Case 1
                            If txtINDATA.Text = "" Then
                                DISP_ERRMSG("小計値引コードを入力してください。", "Error")
                                Exit Function
                            End If

                            If CountKeta(txtINDATA.Text) > 2 Then
                                DISP_ERRMSG("小計値引コードは２桁以内で入力してください。", "Error")
                                Exit Function
                            End If

                            If CLng(txtINDATA.Text) = 0 Then
                                DISP_ERRMSG("小計値引コードを入力してください。", "Error")
                                Exit Function
                            End If

                            ' A rejected code only redraws the guide and keeps the text. On
                            ' success INPUT_SHONEBI_CODE may already have switched to "NEBIKI"
                            ' with mode 2, 3 or 4 for a follow-up value.
                            If INPUT_SHONEBI_CODE(CShort(txtINDATA.Text)) = False Then
                                Call DISP_GUID()
                                Exit Function
                            End If
                            txtINDATA.Text = ""
                            Call DISP_GUID()
                            Call KINGAKU_KEISAN()
                            Call GAMEN_HYOUJI(0)
                            GAMEN_MODE_NEBIKI = 1
                            Exit Function

                        ' An amount of up to seven digits. Zero is passed through and means reuse
                        ' the previous entry, which INPUT_SHONEBI_KIN checks.
                        Case 2
                            If txtINDATA.Text = "" Then
                                DISP_ERRMSG("小計値引金額を入力してください。", "Error")
                                Exit Function

                            End If
                            If CountKeta(txtINDATA.Text) > 7 Then
                                DISP_ERRMSG("小計値引金額は７桁以内で入力してください。", "Error")
                                Exit Function
                            End If
                            ' On success the screen moves straight to payment with recomputed
                            ' totals; on failure the mode and text stay for correction.
                            If INPUT_SHONEBI_KIN(INPUT_SHONEBI_IDX, CLng(txtINDATA.Text)) = False Then
                                Exit Function
                            End If
                            INPUT_MODE = 0
                            Call KINGAKU_KEISAN()
                            strGAMEN_MODE = "SHIHARAI"
                            Call GAMEN_HYOUJI(0)
                            GAMEN_MODE_NEBIKI = 1
                            Exit Function

                        Case 3
                            If txtINDATA.Text = "" Then
                                DISP_ERRMSG("小計値引券の枚数を入力してください。", "Error")
                                Exit Function

                            End If

                            If CountKeta(txtINDATA.Text) > 7 Then
                                DISP_ERRMSG("小計値引券の枚数は７桁以内で入力してください。", "Error")
                                Exit Function
                            End If

                            ' Ticket count; INPUT_SHONEBI_MAI itself resets INPUT_MODE to 0 on
                            ' success.
                            If INPUT_SHONEBI_MAI(INPUT_SHONEBI_IDX, CLng(txtINDATA.Text)) = False Then
                                Exit Function
                            End If

                            Call KINGAKU_KEISAN()
                            strGAMEN_MODE = "SHIHARAI"
                            Call GAMEN_HYOUJI(0)
                            GAMEN_MODE_NEBIKI = 1
                            Exit Function

                        Case 4
                            If txtINDATA.Text = "" Then
                                DISP_ERRMSG("小計値引率を入力してください。", "Error")
                                Exit Function

                            End If
                            ' The rate is at most three digits and at most 100. Zero means reuse
                            ' the previous rate.
                            If CountKeta(txtINDATA.Text) > 3 Then
                                DISP_ERRMSG("小計値引率は１００％以下で入力してください。", "Error")
                                Exit Function
                            End If
                            If CLng(txtINDATA.Text) > 100 Then
                                DISP_ERRMSG("小計値引率は１００％以下で入力してください。", "Error")
                                Exit Function
                            End If
                            If INPUT_SHONEBI_RITU(INPUT_SHONEBI_IDX, CLng(txtINDATA.Text)) = False Then
                                Exit Function
                            End If
                            Call KINGAKU_KEISAN()
                            strGAMEN_MODE = "SHIHARAI"
                            Call GAMEN_HYOUJI(0)
                            GAMEN_MODE_NEBIKI = 1
                            Exit Function
                    End Select
                Case "+"
                    ' Returns 0 so the caller handles "+" itself.
                    GAMEN_MODE_NEBIKI = 0
                    Exit Function
                Case "-"
                    ' Opens subtotal discount code entry (mode 1) and restores the staff member
                    ' from SYS_TANTOU_BACK.
                    GAMEN_MODE_NEBIKI = -1
                    INPUT_MODE = 1
                    SYS_TANTOU = SYS_TANTOU_BACK
                    GAMEN_MODE_NEBIKI = 1
                    Exit Function
                Case "/"
                    ' Cancel works in stages: first clear typed text, then abandon the current
                    ' discount step, then leave to payment.
                    GAMEN_MODE_NEBIKI = -1
                    If txtINDATA.Text <> "" Then
                        txtINDATA.Text = ""
                    Else
                        If INPUT_MODE <> 0 Then
                            INPUT_MODE = 0
                        Else
                            strGAMEN_MODE = "SHIHARAI"
                            Call DISP_GUID()
                        End If
                    End If
                    GAMEN_MODE_NEBIKI = 1
                    Exit Function
                Case "END"
                    ' Ends the registration through TOUROKU_CHUSHI.
                    GAMEN_MODE_NEBIKI = -1
                    Call TOUROKU_CHUSHI()
                    GAMEN_MODE_NEBIKI = 1
                    Exit Function
            End Select

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "GAMEN_MODE_NEBIKI", ex.Message)
        End Try
    End Function

    '小計値引き
    Private Function INPUT_SHONEBI_CODE(iNebiCode As Short) As Boolean
        ' Looks up iNebiCode in SNEBKEY. An entry with that code that is already in use (SIYO not
        ' "0") is recalculated through ShoNebiKeisan(i, 0, 0, 0), and the function returns True at
        ' once. While scanning, it totals NKIN and counts entries with a non-zero amount. With
        ' duplicate codes, the last match becomes the chosen index.
        Try
            '小計値引き金額合計
            Dim iTOTAL_SNEB_GK As Integer
            'すでに登録されている小計値引きの数
            Dim iCOUNT_SNEB As Integer
            iTOTAL_SNEB_GK = 0
            iCOUNT_SNEB = 0

            INPUT_SHONEBI_CODE = False

            Dim iOtherCodeIndex As Integer
            iOtherCodeIndex = -1
            For i As Short = 0 To SNEBKEY_CNT - 1
                If SNEBKEY(i).CODE = iNebiCode Then
                    If SNEBKEY(i).SIYO <> "0" Then
                        If ShoNebiKeisan(i, 0, 0, 0) = True Then
                            INPUT_SHONEBI_CODE = True
                            Exit Function
                        End If
                    End If
                    iOtherCodeIndex = i
                End If
                If SNEBKEY(i).NKIN <> 0 Then
                    iTOTAL_SNEB_GK = iTOTAL_SNEB_GK + SNEBKEY(i).NKIN
                    iCOUNT_SNEB = iCOUNT_SNEB + 1
                End If
            Next i

            If iOtherCodeIndex = -1 Then
                '条件を満たすコードが登録されていない
                DISP_ERRMSG("この値引コードは登録されていません。", "Error")
                Exit Function
            End If

            '対象金額が０円の場合は値引できない
            If URIAGE_MAIN.SHOTA = 0 Then
                DISP_ERRMSG("小計値引が可能な商品が登録されていません。", "Error")
                Exit Function
            End If

            ' A new discount (NKIN 0) is refused when two kinds are already on the receipt, or
            ' when existing subtotal discounts already cover SHOTA; for example SHOTA 3000 with
            ' 3000 already discounted is rejected. Reselecting an entry that already has an amount
            ' skips both limits.
            If SNEBKEY(iOtherCodeIndex).NKIN = 0 Then
                If iCOUNT_SNEB >= 2 Then
                    DISP_ERRMSG("１つのレシートに入力できる小計値引は２種類までです。", "Error")
                    Exit Function
                End If

                If URIAGE_MAIN.SHOTA <= iTOTAL_SNEB_GK Then
                    DISP_ERRMSG("既に小計値引が可能な金額分の値引が登録されています。", "Error")
                    Exit Function
                End If
            End If

            ' Kept so the follow-up amount, count or rate entry knows which SNEBKEY entry it
            ' fills.
            INPUT_SHONEBI_IDX = iOtherCodeIndex

            ' Across all calls to ShoNebiKeisan here, the third argument is the entered quantity
            ' (amount, count or rate) and the fourth is the yen amount. FLAG "2" applies DATA
            ' percent of SHOTA at once, for example 2480 at 10 gives 248. An unlisted FLAG leaves
            ' INPUT_MODE as it was.
            Select Case SNEBKEY(iOtherCodeIndex).FLAG
                Case "0"
                    'サブキーの設定あり
                    If SNEBKEY(iOtherCodeIndex).MAIS = "0" Then
                        '枚数登録不可の小計値引き
                        If ShoNebiKeisan(iOtherCodeIndex, 1, 1, SNEBKEY(iOtherCodeIndex).DATA) = True Then
                            INPUT_MODE = 0
                        Else
                            Exit Function
                        End If
                    Else
                        '枚数登録可の小計値引き
                        INPUT_MODE = 3
                    End If
                Case "1"
                    '１：定額（円値引き）
                    INPUT_MODE = 2
                Case "2"
                    '２：割引率（％）固定
                    If ShoNebiKeisan(iOtherCodeIndex, 1, SNEBKEY(iOtherCodeIndex).DATA, (URIAGE_MAIN.SHOTA * SNEBKEY(iOtherCodeIndex).DATA) \ 100) = True Then
                        INPUT_MODE = 0
                    End If
                Case "3"
                    '３：割引率（％）入力
                    INPUT_MODE = 4
            End Select


            ' Only when a follow-up value is needed does the phase switch to "NEBIKI", so
            ' DISP_GUID shows the matching amount, count or rate prompt.
            If INPUT_MODE <> 0 Then
                strGAMEN_MODE = "NEBIKI"
                Call DISP_GUID()
            End If
            INPUT_SHONEBI_CODE = True
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SHONEBI_CODE", ex.Message)
        End Try
    End Function
    Private Function INPUT_SHONEBI_KIN(iNebIndex As Short, iNebiKin As Long) As Boolean
        ' Zero means reuse the entry's previous input, allowed only when SIYO is non-zero. Reuse
        ' calls ShoNebiKeisan with mode 0 and zero values; a new amount calls it with mode 1, and
        ' the amount is passed as both quantity and yen value.
        INPUT_SHONEBI_KIN = False

        Try
            Dim iMODE As Short
            iMODE = 1
            If iNebiKin = 0 Then
                '前回の入力を使用する場合
                If SNEBKEY(iNebIndex).SIYO = 0 Then
                    'データが未設定の場合、エラーとする
                    DISP_ERRMSG("小計値引金額を入力してください。", "Error")
                    Exit Function
                Else
                    iMODE = 0
                End If
            Else
                iMODE = 1
            End If
            If ShoNebiKeisan(iNebIndex, iMODE, iNebiKin, iNebiKin) = False Then
                Exit Function
            End If
            INPUT_MODE = 0


            INPUT_SHONEBI_KIN = True

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SHONEBI_KIN", ex.Message)
        End Try
    End Function
    Private Function INPUT_SHONEBI_MAI(iNebIndex As Short, iNebiMai As Long) As Boolean
        ' The yen value is DATA per ticket times the count; for example 500 × 3 tickets gives
        ' 1500. A count of 0 reuses the previous entry, in the same way as INPUT_SHONEBI_KIN.
        INPUT_SHONEBI_MAI = False

        Try
            Dim iMODE As Short
            iMODE = 1
            If iNebiMai = 0 Then
                '前回の入力を使用する場合
                If SNEBKEY(iNebIndex).SIYO = 0 Then
                    'データが未設定の場合、エラーとする
                    DISP_ERRMSG("小計値引券の枚数を入力してください。", "Error")
                    Exit Function
                Else
                    iMODE = 0
                End If
            Else
                iMODE = 1
            End If

            If ShoNebiKeisan(iNebIndex, iMODE, iNebiMai, SNEBKEY(iNebIndex).DATA * iNebiMai) = False Then
                Exit Function
            End If

            INPUT_MODE = 0


            INPUT_SHONEBI_MAI = True

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SHONEBI_MAI", ex.Message)
        End Try
    End Function
    Private Function INPUT_SHONEBI_RITU(iNebIndex As Short, iNebiRitu As Long) As Boolean
        ' A rate of 0 reuses the previous entry when SIYO is non-zero, otherwise the call fails
        ' with a prompt.
        INPUT_SHONEBI_RITU = False

        Try
            '値引額
            Dim iNebiKin As Long
            Dim iMODE As Short

            iMODE = 1
            If iNebiRitu = 0 Then
                '前回の入力を使用する場合
                If SNEBKEY(iNebIndex).SIYO = 0 Then
                    'データが未設定の場合、エラーとする
                    DISP_ERRMSG("小計値引率を入力してください。", "Error")
                    Exit Function
                Else
                    iMODE = 0
                End If
            Else
                iMODE = 1
            End If

            ' Integer division drops the fraction: SHOTA 4321 at 15 gives 64815 \ 100 = 648 yen.
            iNebiKin = CLng(URIAGE_MAIN.SHOTA * iNebiRitu \ 100)
            If ShoNebiKeisan(iNebIndex, iMODE, iNebiRitu, iNebiKin) = False Then
                Exit Function
            End If

            INPUT_MODE = 0

            INPUT_SHONEBI_RITU = True

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "INPUT_SHONEBI_MAI", ex.Message)
        End Try
    End Function

End Class
