''' <summary>
''' Refunds each payment row of the sale in URIAGE_MAIN_TRI, choosing the path by the row's CODE:
''' cash rows go to the cash-machine deposit or payout forms, and credit, e-money and QR rows go to
''' the card or QR terminal configured in M_SYSF_TB. HENKIN_RENKEI drives the loop. It calls
''' STERA_TORIKESHI_RENKEI to cancel on the Stera terminal and STERA_TORIKESHI_OFFLINE or
''' STERA_OFFLINE_DATA_TORIKESHI for sales recorded offline. STERA_TORIKESHI_GENKIN asks whether to
''' switch a row to a cash refund and rewrites the sale if the answer is yes. No values are passed
''' directly: every dialog is requested by setting SYS_BLACKBACK_FORM and the frm91/frm92 message
''' globals, then showing frm01BACKFORM, and results come back through globals such as
''' frm92KAKUNIN_STS and frm37Fenrador_RET. The shared records D_URIF, D_VCAT, D_DRANONOR, D_QRPY
''' and URIAGE_MAIN are read and changed in place.
''' </summary>
Module mod34RENKEI

    ''' <summary>
    ''' KUBUN is compared with the numbers 1 and 2 further down, so it has to hold "1" or "2". With
    ''' KUBUN 1, declining the Fenrador credit cancel aborts the refund. With KUBUN 2, the row is
    ''' switched to cash instead.
    ''' </summary>
    Public Function HENKIN_RENKEI(ByVal KUBUN As String) As String
        ' The result starts as "CANCEL" and becomes "OK" only after the loop has visited every
        ' row. Any Exit Function, and any exception, therefore returns "CANCEL". Rows handled
        ' before the exit keep their completed refunds and terminal cancels.
        HENKIN_RENKEI = "CANCEL"

        Try

            ' These flags are cleared once per call. The card branches below also clear
            ' SYS_CASHLESS_KESSAI again for each row they handle.
            SYS_CASHLESS_KESSAI = ""
            SYS_SUBDSPLAY_TORIKKESHI = ""
            SYS_SUBDSP_KUBUN = 0

            '現金残額があれば先に現金で返金
            For ii As Integer = 0 To URIAGE_MAIN_TRI_CNT - 1
                ' Rows are handled in index order. CODE 1 is cash, 2 is credit, 6 is e-money and 7
                ' is QR, judging by the messages each branch shows. Rows with any other CODE are
                ' passed over.
                Select Case URIAGE_MAIN_TRI(ii).CODE
                Case 1    ' 現金
                    '現金連動なし の場合以外（現金連動ありは現金で既に返金してるはず）

                    If M_SYSF_TB(68).PARA1 = "1" AndAlso SYS_TSURISENKI_OFFLINE = "" Then

                        ' GENKIN_SEL 1 means pay money out of the cash machine and 0 means take
                        ' money in. It stays 0 for any FLAG2 other than "0", and for a return
                        ' transaction (FLAG2 "1").
                        Dim GENKIN_SEL As Integer = 0
                        ' Example: in a normal sale (FLAG2 "0") a cash row of 500 selects payout.
                        ' A cash row of -200 selects the deposit path, and so does any row of a
                        ' return transaction.
                        Select Case URIAGE_MAIN.FLAG2
                        Case "0"      '正常取引
                            If URIAGE_MAIN_TRI(ii).KING > 0 Then
                                '金額がプラス
                                GENKIN_SEL = 1
                            Else
                                '金額がマイナス
                                GENKIN_SEL = 0
                            End If
                            Exit Select
                        Case "1"      '返品取引
                            GENKIN_SEL = 0
                            Exit Select
                        End Select

                        Select Case GENKIN_SEL
                        Case 0
                            '入金処理
                            If URIAGE_MAIN_TRI(ii).KING < 0 Then
                                ' The deposit amount is always positive. KING -200 gives
                                ' CCHEN_URIAGE 200, and KING 300 stays 300. The tendered, note and
                                ' change counters are zeroed before the form opens.
                                CCHEN_URIAGE = URIAGE_MAIN_TRI(ii).KING * (-1)
                            Else
                                CCHEN_URIAGE = URIAGE_MAIN_TRI(ii).KING
                            End If
                            CCHEN_NYUKIN = 0
                            CCHEN_SHIHEI = 0
                            CCHEN_OTSURI = 0
                            CCHEN_MODE = "1"
                            SYS_CTLTRM_KIN = CCHEN_URIAGE

                            ' M_SYSF_TB(68).PARA2 "1" opens the self-service deposit form
                            ' directly, and any other value goes through frm01BACKFORM. In both
                            ' cases M_SYSF_TB(67).PARA2 "1" selects the D-series form and any
                            ' other value selects the C-series form.
                            If M_SYSF_TB(68).PARA2 = "1" Then
                                If M_SYSF_TB(67).PARA2 = "1" Then
                                    Dim frm As New frmD4LBM入金セルフ()
                                    frm.ShowDialog()
                                Else
                                    Dim frm As New frmC4CTL入金セルフ()
                                    frm.ShowDialog()
                                End If
                            Else
                                If M_SYSF_TB(67).PARA2 = "1" Then
                                    SYS_BLACKBACK_FORM = "frmD2LBM入金"
                                Else
                                    SYS_BLACKBACK_FORM = "frmC2CTL入金"
                                End If
                                Call New IxneVik.frm01BACKFORM().ShowDialog()
                            End If

                            ' The deposit form reports through SYS_CTLTRM_RET. "CANCEL" stops the
                            ' whole refund. Any other value except "ERROR" moves on to the next
                            ' row.
                            If SYS_CTLTRM_RET = "CANCEL" Then
                                Exit Function
                            ElseIf SYS_CTLTRM_RET = "ERROR" Then

                                '出金処理
                                If M_SYSF_TB(67).PARA2 = "1" Then
                                    SYS_BLACKBACK_FORM = "frmD3LBM出金"
                                Else
                                    SYS_BLACKBACK_FORM = "frmC3CTL出金"
                                End If
                                ' After a deposit error, the payout form is opened with
                                ' SYS_SYUKIN_KUBUN 1 and this label. The function then exits with
                                ' "CANCEL" whatever the payout outcome, so later rows are not
                                ' processed.
                                SYS_CTL_SYUKIN = "出金（銀行）"
                                SYS_SYUKIN_KUBUN = 1
                                SYS_SYUKIN_MODE = "0"
                                Call New IxneVik.frm01BACKFORM().ShowDialog()
                                Exit Function
                            End If
                        ' The payout path passes the row's KING through SYS_SYUKIN_HENKIN. Either
                        ' "CANCEL" or "ERROR" from the form ends the refund.
                        Case 1
                            '出金処理
                            If M_SYSF_TB(67).PARA2 = "1" Then
                                SYS_BLACKBACK_FORM = "frmD3LBM出金"
                            Else
                                SYS_BLACKBACK_FORM = "frmC3CTL出金"
                            End If
                            SYS_CTL_SYUKIN = ""
                            SYS_SYUKIN_KUBUN = 0
                            SYS_SYUKIN_MODE = "0"
                            SYS_SYUKIN_HENKIN = URIAGE_MAIN_TRI(ii).KING    ' (STERA)

                            Call New IxneVik.frm01BACKFORM().ShowDialog()
                            If SYS_CTLTRM_RET = "CANCEL" Or SYS_CTLTRM_RET = "ERROR" Then
                                Exit Function
                            End If
                        Case Else
                        End Select

                    End If
                Case 2     ' dranoNor (STERA)
                    ' M_SYSF_TB(75).PARA1 selects the card terminal. "1" is dranoNor, "2" is Fenrador and
                    ' "3" is Stera. Any other value skips the row.
                    If mod74DBマスタ定義.M_SYSF_TB(75).PARA1 = "1" Then
                        '連動あり
                        SYS_CASHLESS_KESSAI = ""
                        ' The sale's three key fields from D_URIF are copied into the dranoNor
                        ' record so that D_DRANONOR_GET looks up the record for this receipt.
                        mod76DBデータ定義.D_DRANONOR.D0010 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_DRANONOR.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_DRANONOR.D0030 = mod76DBデータ定義.D_URIF.D0030

                        ' A False result means no dranoNor record exists for the receipt, and the
                        ' staff are asked whether to refund in cash instead. When the record
                        ' exists but D0100 is empty, or the sale was offline, no terminal step
                        ' runs and no prompt is shown.
                        If mod72MPOSDAT.D_DRANONOR_GET() Then
                            If mod76DBデータ定義.D_DRANONOR.D0100 <> "" Then
                                '取消データあり
                                If SYS_CASHLESS_OFFLINE = "" Then
                                    'オフライン決済でない

                                    TraceOut("dranoNor : 開始", 0)

                                    '金額・伝票を格納
                                    mod35pCAT_CONNECT.DRANONOR_AMOUNT = mod76DBデータ定義.D_DRANONOR.D0040
                                    ' The cancel request carries the recorded amount from D0040
                                    ' and the earlier receipt number from D0090.
                                    mod35pCAT_CONNECT.DRANONOR_JOB = "取消"
                                    mod35pCAT_CONNECT.DRANONOR_PRERECEIPT_NUM = mod76DBデータ定義.D_DRANONOR.D0090

                                    SYS_BLACKBACK_FORM = "frm33pCAT"
                                    Call New IxneVik.frm01BACKFORM().ShowDialog()
                                    ' Only CANCEL aborts here. Any other result of the dranoNor form
                                    ' counts as a completed cancel.
                                    If frm33pCAT_RET = "CANCEL" Then
                                        TraceOut("dranoNor : CANCEL", 0)
                                        Exit Function
                                    End If

                                    TraceOut("dranoNor : 完了", 0)

                                    SYS_CASHLESS_KESSAI = "1"   ' キャッシュレス決済あり

                                    frm91KAKUNIN_TITLE = "結果"
                                    frm91KAKUNIN_MSG1 = "クレジット決済取消が完了しました。"
                                    frm91KAKUNIN_MSG2 = ""
                                    frm91KAKUNIN_MSG3 = ""
                                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                    Call New IxneVik.frm01BACKFORM().ShowDialog()
                                End If
                            End If
                            ' This flag is set whenever the dranoNor record was found, even when
                            ' nothing was cancelled on the terminal.
                            SYS_CASHLESS_KESSAI = "1"
                        Else
                            'キャッシュレス決済できなかった場合

                            frm92KAKUNIN_MSG1 = "このレシートはクレジットの記録がありませんので"
                            ' STERA_TORIKESHI_GENKIN shows whatever frm92KAKUNIN_MSG1 to MSG3
                            ' hold, so the message has to be set before each call.
                            frm92KAKUNIN_MSG2 = "PCAT端末で取消しできません。"
                            frm92KAKUNIN_MSG3 = "現金での返金に切り替えますか？"

                            If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                Exit Function
                            End If
                        End If

                    ElseIf mod74DBマスタ定義.M_SYSF_TB(75).PARA1 = "2" Then    ' Fenrador（STERA）
                        '連動あり
                        SYS_CASHLESS_KESSAI = ""
                        ' The Fenrador, Stera and QR-by-terminal branches all read the shared
                        ' D_VCAT record, keyed here by the sale's three D_URIF fields.
                        mod76DBデータ定義.D_VCAT.D0010 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_VCAT.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_VCAT.D0030 = mod76DBデータ定義.D_URIF.D0030

                        If mod72MPOSDAT.D_VCAT_GET() Then
                            ' A non-empty D0100 leads to the confirmation and terminal cancel. An
                            ' empty D0100 goes to the offline-data flow in
                            ' STERA_OFFLINE_DATA_TORIKESHI.
                            If mod76DBデータ定義.D_VCAT.D0100 <> "" Then
                                '取消データあり 
                                If SYS_CASHLESS_OFFLINE = "" Then
                                    'オフライン決済でない

                                    frm92KAKUNIN_DEFAULT = "YES"
                                    ' KUBUN is a String but is compared with numbers. When KUBUN
                                    ' is neither 1 nor 2, the three message lines keep whatever
                                    ' text they held before.
                                    If KUBUN = 1 Then
                                        frm92KAKUNIN_MSG1 = "Verifone端末でクレジット決済を取消しますか。"
                                        frm92KAKUNIN_MSG2 = "※ 現金で返金するときは【いいえ】を選択して"
                                        frm92KAKUNIN_MSG3 = "　 返品・返金（レシート）で返金処理してください。"
                                    ElseIf KUBUN = 2 Then
                                        frm92KAKUNIN_MSG1 = "Verifone端末でクレジット決済を取消しますか。"
                                        frm92KAKUNIN_MSG2 = "※ 現金で返金するときは【いいえ】を選択して"
                                        frm92KAKUNIN_MSG3 = "   ください。"
                                    End If
                                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                                    Call New IxneVik.frm01BACKFORM().ShowDialog()
                                    ' frm92KAKUNIN_DEFAULT was set to "YES" above. Only an answer
                                    ' of exactly "YES" drives the terminal, and every other answer
                                    ' takes the KUBUN branch below.
                                    If frm92KAKUNIN_STS = "YES" Then    ' 端末でキャンセル完了している場合のみ

                                        '金額・伝票を格納

                                        TraceOut("Fenrador : 開始", 0)

                                        FENRADOR_KESSAI_MODE = "クレジット"
                                        FENRADOR_KESSAI_KINOU = "取消"
                                        ' Amount comes from D0090, slip number from D0130 and the
                                        ' original payment date from D0160. OTHERS is always 0 for
                                        ' a cancel.
                                        FENRADOR_KESSAI_AMOUNT = mod76DBデータ定義.D_VCAT.D0090
                                        FENRADOR_KESSAI_OTHERS = 0
                                        FENRADOR_KESSAI_SLIPNO = mod76DBデータ定義.D_VCAT.D0130
                                        FENRADOR_KESSAI_DATE = mod76DBデータ定義.D_VCAT.D0160

                                        ' Setting the result to "CANCEL" before the form opens
                                        ' means a form that closes without writing
                                        ' frm37Fenrador_RET is treated as not cancelled.
                                        frm37Fenrador_RET = "CANCEL"
                                        SYS_BLACKBACK_FORM = "frm37Fenrador"
                                        Call New IxneVik.frm01BACKFORM().ShowDialog()

                                        If frm37Fenrador_RET = "CANCEL" Then

                                            TraceOut("Fenrador : CANCEL", 0)

                                            Exit Function
                                        End If

                                        TraceOut("Fenrador : 完了", 0)

                                        frm91KAKUNIN_TITLE = "結果"
                                        frm91KAKUNIN_MSG1 = "クレジット決済取消が完了しました。"
                                        frm91KAKUNIN_MSG2 = ""
                                        frm91KAKUNIN_MSG3 = ""
                                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                        Call New IxneVik.frm01BACKFORM().ShowDialog()

                                    Else
                                        ' APサーバー上でのみキャンセル（端末の反応なし又は端末でキャンセル完了していない）
                                        If KUBUN = 1 Then

                                            TraceOut("Fenrador : CANCEL", 0)

                                            Exit Function
                                        ElseIf KUBUN = 2 Then
                                            '伝票を処理する
                                            URIAGE_MAIN.DELNO = 0
                                            ' This rewrites the sale in the same way as
                                            ' STERA_TORIKESHI_GENKIN, but without asking again.
                                            ' FLAG2 "1" is the value the cash branch above treats
                                            ' as a return transaction. When KUBUN is neither 1 nor
                                            ' 2, a "no" answer changes nothing and the loop goes
                                            ' on.
                                            URIAGE_MAIN.FLAG2 = "1"
                                            URIAGE_MAIN.FLAG4 = "1"
                                            ' HENNO joins D0010, D0020 and D0030 padded to four
                                            ' digits. For example, a D0030 of 12 contributes
                                            ' "0012".
                                            URIAGE_MAIN.HENNO = mod76DBデータ定義.D_URIF.D0010 & mod76DBデータ定義.D_URIF.D0020 & mod76DBデータ定義.D_URIF.D0030.ToString("D4")

                                            ' With a single payment row, that row is relabelled as
                                            ' cash and keeps its amount.
                                            If URIAGE_MAIN_TRI_CNT = 1 Then
                                                ' 1個しか支払方法がない場合（このCASEの場合現金しか既にない）
                                                URIAGE_MAIN_TRI(0).CODE = 1
                                                URIAGE_MAIN_TRI(0).NAME = "現金"
                                                URIAGE_MAIN_TRI(0).KUBN = "1"
                                                URIAGE_MAIN_TRI(0).KAKE = "0"

                                            Else ' 2個以上支払方法がある場合
                                                ' When row 0 is cash, the card amount is merged into
                                                ' it. Row 0 at 1000 and row ii at 3000 become 4000
                                                ' and 0. Row 0 was already visited earlier in this
                                                ' loop, so the merged amount is not paid out by the
                                                ' cash branch during this call.
                                                If URIAGE_MAIN_TRI(0).CODE = 1 Then
                                                    ' 現金項目あり
                                                    URIAGE_MAIN_TRI(0).KING = URIAGE_MAIN_TRI(0).KING + URIAGE_MAIN_TRI(ii).KING
                                                    URIAGE_MAIN_TRI(ii).KING = "0"
                                                Else
                                                    ' 現金項目なし
                                                    URIAGE_MAIN_TRI(ii).CODE = 1
                                                    URIAGE_MAIN_TRI(ii).NAME = "現金"
                                                    URIAGE_MAIN_TRI(ii).KUBN = "1"
                                                    URIAGE_MAIN_TRI(ii).KAKE = "0"
                                                End If
                                            End If

                                        End If
                                    End If

                                Else
                                    ' オフラインで決済していた場合

                                    '刻印用データがオフラインなので刻印は行わない
                                    STERA_TORIKESHI_OFFLINE()

                                End If
                            Else
                                ' This is reached when the VCAT record exists but D0100 is empty.
                                ' A "no" from the staff stops the whole refund.
                                If STERA_OFFLINE_DATA_TORIKESHI() = "CANCEL" Then
                                    Exit Function
                                End If
                            End If

                        Else
                            '取得失敗

                            frm92KAKUNIN_MSG1 = "このレシートはキャッシュレスの記録がありませんので"
                            frm92KAKUNIN_MSG2 = "Vesca端末で取消しできません。"
                            frm92KAKUNIN_MSG3 = "現金での返金に切り替えますか？"

                            If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                Exit Function
                            End If
                        End If

                    ElseIf mod74DBマスタ定義.M_SYSF_TB(75).PARA1 = "3" Then    ' Stera（STERA）
                        '連動あり
                        SYS_CASHLESS_KESSAI = ""
                        mod76DBデータ定義.D_VCAT.D0010 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_VCAT.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_VCAT.D0030 = mod76DBデータ定義.D_URIF.D0030

                        If mod72MPOSDAT.D_VCAT_GET() Then
                            ' D0130 holds "ｵﾌﾗｲﾝ" after STERA_TORIKESHI_OFFLINE has run. Both that
                            ' marker and an empty D0130 send the row to the offline-data
                            ' confirmation instead of to the terminal.
                            If mod76DBデータ定義.D_VCAT.D0130 <> "ｵﾌﾗｲﾝ" And mod76DBデータ定義.D_VCAT.D0130 <> "" Then
                                '取消データあり 
                                If SYS_CASHLESS_OFFLINE = "" Then
                                    'オフライン決済でない

                                    If STERA_TORIKESHI_RENKEI("クレジット", ii) = "CANCEL" Then
                                        Exit Function
                                    End If

                                Else
                                    ' オフラインで決済していた場合

                                    '刻印用データがオフラインなので刻印は行わない
                                    STERA_TORIKESHI_OFFLINE()
                                End If

                            Else
                                If STERA_OFFLINE_DATA_TORIKESHI() = "CANCEL" Then
                                    Exit Function
                                End If
                            End If
                        Else
                            '取得失敗

                            frm92KAKUNIN_MSG1 = "このレシートはキャッシュレスの記録がありませんので"
                            frm92KAKUNIN_MSG2 = "Stera端末で取消しできません。"
                            frm92KAKUNIN_MSG3 = "現金での返金に切り替えますか？"

                            If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                Exit Function
                            End If
                        End If


                    End If

                Case 6    ' Fenrador（STERA）
                    ' The row's amount is stored first. A zero amount skips the row, because this
                    ' Exit Select leaves the Select on CODE and not an inner one.
                    SYS_SYUKIN_HENKIN = URIAGE_MAIN_TRI(ii).KING


                    If SYS_SYUKIN_HENKIN = 0 Then
                        Exit Select
                    End If

                    ' All confirmations in this branch default to "YES". The Stera path below
                    ' shows frm92KAKUNIN only through STERA_TORIKESHI_GENKIN, and only when a cash
                    ' switch is offered.
                    frm92KAKUNIN_DEFAULT = "YES"

                    ' The Fenrador terminal cannot be driven for e-money. Staff cancel on the
                    ' terminal directly, and the register only records the answer.
                    If M_SYSF_TB(75).PARA1 = "2" Then
                        '連動あり
                        mod76DBデータ定義.D_VCAT.D0010 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_VCAT.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_VCAT.D0030 = mod76DBデータ定義.D_URIF.D0030

                        If mod72MPOSDAT.D_VCAT_GET() Then
                            frm92KAKUNIN_MSG1 = "電子マネー決済の取消はレジ連動できません。"
                            frm92KAKUNIN_MSG2 = "Verifone端末で直接、取消操作を行ってください。"
                            frm92KAKUNIN_MSG3 = "取消できましたか？"

                            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                            Call New IxneVik.frm01BACKFORM().ShowDialog()

                            If frm92KAKUNIN_STS = "YES" Then    ' 端末で電子マネー決済の取消(レシートの取消)を既に行っているので、伝票を処理してあげる
                                ' A yes means the e-money cancel was already done on the terminal,
                                ' so only the VCAT record is marked as cancelled offline.
                                Call STERA_TORIKESHI_OFFLINE()
                            Else
                                '取消できなかったら現金で返品

                                frm92KAKUNIN_MSG1 = "現金での返金に切り替えますか？"
                                frm92KAKUNIN_MSG2 = ""
                                frm92KAKUNIN_MSG3 = ""

                                If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                    Exit Function
                                End If

                            End If
                        Else
                            frm92KAKUNIN_MSG1 = "このレシートはキャッシュレスの記録がありませんので"
                            frm92KAKUNIN_MSG2 = "Verifone端末で取消しできません。"
                            frm92KAKUNIN_MSG3 = "現金での返金に切り替えますか？"

                            If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                Exit Function
                            End If
                        End If
                    ElseIf M_SYSF_TB(75).PARA1 = "3" Then    'Stera（STERA）
                        ' Unqualified D_URIF here refers to the same record as mod76DBデータ定義.D_URIF
                        ' in the other branches.
                        mod76DBデータ定義.D_VCAT.D0010 = D_URIF.D0010
                        mod76DBデータ定義.D_VCAT.D0020 = D_URIF.D0020
                        mod76DBデータ定義.D_VCAT.D0030 = D_URIF.D0030

                        If mod72MPOSDAT.D_VCAT_GET() Then
                            '取消データあり
                            If mod76DBデータ定義.D_VCAT.D0130 <> "ｵﾌﾗｲﾝ" And mod76DBデータ定義.D_VCAT.D0130 <> "" Then
                                'オフライン決済取消ではない

                                If mod76DBデータ定義.D_VCAT.D0050 = "ID" Or _
                                    mod76DBデータ定義.D_VCAT.D0050 = "WAON" Or _
                                    mod76DBデータ定義.D_VCAT.D0050 = "交通系" Then

                                    ' Only the brands ID, WAON and 交通系 reach this point. A sale
                                    ' made offline is only marked, and is not sent to the
                                    ' terminal.
                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        'オフライン決済でない

                                        If STERA_TORIKESHI_RENKEI("電子マネー", ii) = "CANCEL" Then
                                            Exit Function
                                        End If
                                    Else
                                        'オフライン決済だった
                                        '刻印用データがオフラインなので刻印は行わない
                                        STERA_TORIKESHI_OFFLINE()
                                    End If
                                Else
                                    ' Any other e-money brand cannot be cancelled on Stera. The
                                    ' message names the brand from D0050 and offers a cash refund.
                                    frm92KAKUNIN_MSG1 = "電子マネー " & mod76DBデータ定義.D_VCAT.D0050 & " はStera端末で取消しできません。"
                                    frm92KAKUNIN_MSG2 = "現金での返金に切り替えますか？"
                                    frm92KAKUNIN_MSG3 = ""
                                    If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                        Exit Function
                                    End If
                                End If
                            Else
                                'オフライン決済用の取消処理
                                If STERA_OFFLINE_DATA_TORIKESHI() = "CANCEL" Then
                                    Exit Function
                                End If
                            End If
                        Else
                            frm92KAKUNIN_MSG1 = "このレシートはキャッシュレスの記録がありませんので"
                            frm92KAKUNIN_MSG2 = "Stera端末で取消しできません。"
                            frm92KAKUNIN_MSG3 = "現金での返金に切り替えますか？"

                            If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                Exit Function
                            End If
                        End If
                    End If

                Case 7    ' (STERA)

                    ' When the QR link M_SYSF_TB(77).PARA1 is "1", it takes precedence over the
                    ' terminal setting in M_SYSF_TB(75). In that case the Fenrador and Stera branches
                    ' below are not used for QR rows.
                    If mod74DBマスタ定義.M_SYSF_TB(77).PARA1 = "1" Then    ' 連動あり

                        ' The sale key is written into both key sets of the QR record, D0010 to
                        ' D0030 and D0110 to D0130, before the lookup.
                        mod76DBデータ定義.D_QRPY.D0010 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_QRPY.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_QRPY.D0030 = mod76DBデータ定義.D_URIF.D0030
                        mod76DBデータ定義.D_QRPY.D0110 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_QRPY.D0120 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_QRPY.D0130 = mod76DBデータ定義.D_URIF.D0030

                        ' When no QR record is found, the row is passed over with no prompt and no
                        ' cash switch.
                        If mod72MPOSDAT.D_QRPY_GET() Then

                            TraceOut("QRｺｰﾄﾞ決済 : 開始", 0)

                            ' frm36StarPay is told to run a refund. Only its "CANCEL" result stops
                            ' the loop.
                            frm36StarPay_KUBUN = "返金"
                            SYS_BLACKBACK_FORM = "frm36StarPay"
                            Call New IxneVik.frm01BACKFORM().ShowDialog()
                            If frm36StarPay_RET = "CANCEL" Then
                                Exit Function
                            End If

                            TraceOut("QRｺｰﾄﾞ決済 : 完了", 0)

                        End If

                    ElseIf mod74DBマスタ定義.M_SYSF_TB(75).PARA1 = "2" Then ' Fenrador（STERA）
                        mod76DBデータ定義.D_VCAT.D0010 = mod76DBデータ定義.D_URIF.D0010
                        mod76DBデータ定義.D_VCAT.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_VCAT.D0030 = mod76DBデータ定義.D_URIF.D0030

                        If mod72MPOSDAT.D_VCAT_GET() Then

                            ' The brand is stored before the D0130 test, so it is set even when no
                            ' cancel follows.
                            FENRADOR_KESSAI_BRAND = mod76DBデータ定義.D_VCAT.D0050

                            ' Unlike the Fenrador credit branch, no confirmation is asked before
                            ' the terminal runs. An empty D0130, or an offline sale, leaves this
                            ' row unhandled with no message.
                            If mod76DBデータ定義.D_VCAT.D0130 <> "" Then '支払い記録がある場合

                                'オフライン決済取消ではない
                                If SYS_CASHLESS_OFFLINE = "" Then

                                    '金額・伝票を格納

                                    FENRADOR_KESSAI_MODE = "ＱＲコード"
                                    FENRADOR_KESSAI_KINOU = "取消"
                                    FENRADOR_KESSAI_AMOUNT = mod76DBデータ定義.D_VCAT.D0090
                                    FENRADOR_KESSAI_OTHERS = 0
                                    FENRADOR_KESSAI_SLIPNO = mod76DBデータ定義.D_VCAT.D0130
                                    FENRADOR_KESSAI_DATE = mod76DBデータ定義.D_VCAT.D0160

                                    ' The result is set to "CANCEL" before the form opens, for the
                                    ' same reason as in the credit branch.
                                    frm37Fenrador_RET = "CANCEL"
                                    SYS_BLACKBACK_FORM = "frm37Fenrador"
                                    Call New IxneVik.frm01BACKFORM().ShowDialog()

                                    If frm37Fenrador_RET = "CANCEL" Then

                                        TraceOut("Fenrador : CANCEL", 0)

                                        Exit Function
                                    End If

                                    TraceOut("Fenrador : 完了", 0)

                                    frm91KAKUNIN_TITLE = "結果"
                                    frm91KAKUNIN_MSG1 = "ＱＲコード決済取消が完了しました。"
                                    frm91KAKUNIN_MSG2 = ""
                                    frm91KAKUNIN_MSG3 = ""
                                    SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                                    Call New IxneVik.frm01BACKFORM().ShowDialog()
                                End If
                            End If

                        End If

                    ElseIf mod74DBマスタ定義.M_SYSF_TB(75).PARA1 = "3" Then    ' Stera（STERA）
                        ' 連動あり

                        mod76DBデータ定義.D_VCAT.D0010 = mod76DBデータ定義.D_URIF.D0010
                        ' For Stera QR rows, the same D_VCAT lookup is used as for credit and
                        ' e-money rows.
                        mod76DBデータ定義.D_VCAT.D0020 = mod76DBデータ定義.D_URIF.D0020
                        mod76DBデータ定義.D_VCAT.D0030 = mod76DBデータ定義.D_URIF.D0030

                        ' When the lookup fails, nothing is done for the row.
                        If mod72MPOSDAT.D_VCAT_GET() Then
                            '取消データあり
                            If mod76DBデータ定義.D_VCAT.D0130 <> "ｵﾌﾗｲﾝ" And mod76DBデータ定義.D_VCAT.D0130 <> "" Then
                                '正常に購入している

                                If SYS_CASHLESS_OFFLINE = "" Then
                                    'オフライン決済でない

                                    If SYS_CASHLESS_OFFLINE = "" Then
                                        'オフライン決済でない

                                        If STERA_TORIKESHI_RENKEI("ＱＲコード", ii) = "CANCEL" Then
                                            Exit Function
                                        End If
                                    Else
                                        ' オフライン決済だった

                                        '刻印用データがオフラインなので刻印は行わない
                                        STERA_TORIKESHI_OFFLINE()
                                    End If

                                Else
                                    ' オフライン決済だった
                                    If STERA_OFFLINE_DATA_TORIKESHI() = "CANCEL" Then
                                        Exit Function
                                    End If
                                End If

                            Else
                                ' In the QR branch, an empty D0130 or one holding the offline
                                ' marker offers a cash refund. The credit and e-money branches
                                ' send that case to the offline-data confirmation instead.
                                frm92KAKUNIN_MSG1 = "このレシートはキャッシュレスの記録がありませんので"
                                frm92KAKUNIN_MSG2 = "Stera端末で取消しできません。"
                                frm92KAKUNIN_MSG3 = "現金での返金に切り替えますか？"
                                If STERA_TORIKESHI_GENKIN(ii) = "CANCEL" Then
                                    Exit Function
                                End If
                            End If
                        End If
                    End If

                End Select
            Next

            ' Reached only when no row stopped the loop.
            HENKIN_RENKEI = "OK"

        Catch ex As Exception
            ' The error is reported and the result stays "CANCEL".
            ERROR_MESSAGE("HENKIN_RENKEI", "", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Cancels the current D_VCAT payment on the Stera terminal. KUBUN is the payment kind
    ''' ("クレジット", "電子マネー" or "ＱＲコード"), and i is the URIAGE_MAIN_TRI row to switch to cash if the
    ''' terminal cannot match the payment. D_VCAT must already hold the fetched record. Returns "OK"
    ''' when the cancel completes or when a cash switch is accepted, and "CANCEL" otherwise,
    ''' including on an exception.
    ''' </summary>
    Public Function STERA_TORIKESHI_RENKEI(ByVal KUBUN As String, ByVal i As Integer) As String
        STERA_TORIKESHI_RENKEI = "CANCEL"

        Try
            TraceOut("Stera : 開始", 0)

            ' The Stera form takes its request from the same FENRADOR_KESSAI_* globals as the
            ' Fenrador form.
            FENRADOR_KESSAI_MODE = KUBUN
            FENRADOR_KESSAI_KINOU = "取消"
            ' A brand is passed only for e-money. Credit and QR requests send an empty brand.
            If KUBUN = "電子マネー" Then
                FENRADOR_KESSAI_BRAND = mod76DBデータ定義.D_VCAT.D0050
            Else
                FENRADOR_KESSAI_BRAND = ""
            End If
            FENRADOR_KESSAI_AMOUNT = mod76DBデータ定義.D_VCAT.D0090
            FENRADOR_KESSAI_OTHERS = 0
            FENRADOR_KESSAI_SLIPNO = mod76DBデータ定義.D_VCAT.D0130
            FENRADOR_KESSAI_DATE = mod76DBデータ定義.D_VCAT.D0160

            SYS_BLACKBACK_FORM = "frm38Stera"
            Call New IxneVik.frm01BACKFORM().ShowDialog()
            ' The Stera form reports through the same result variables as the Fenrador form.
            If frm37Fenrador_RET = "CANCEL" Then

                TraceOut("Stera : CANCEL", 0)

                ' frm37Fenrador_UNMACH "1" means the terminal could not match the payment, so the
                ' staff are offered a cash refund. Any other cancel stops with "CANCEL".
                If frm37Fenrador_UNMACH = "1" Then
                    frm92KAKUNIN_MSG1 = "このレシートはStera端末で取消しできません。"
                    frm92KAKUNIN_MSG2 = "現金での返金に切り替えますか？"
                    frm92KAKUNIN_MSG3 = ""
                    ' If the cash switch is accepted, execution continues to the completion
                    ' message below and returns "OK".
                    If STERA_TORIKESHI_GENKIN(i) = "CANCEL" Then
                        Exit Function
                    End If
                Else
                    Exit Function
                End If
            End If

            TraceOut("Stera : 完了", 0)

            frm91KAKUNIN_TITLE = "結果"
            ' The message is built from KUBUN. For example, "クレジット" gives "クレジット決済の取消が完了しました。".
            frm91KAKUNIN_MSG1 = KUBUN & "決済の取消が完了しました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Call New IxneVik.frm01BACKFORM().ShowDialog()
            STERA_TORIKESHI_RENKEI = "OK"
        Catch ex As Exception
            ERROR_MESSAGE("STERA_TORIKESHI_RENKEI", "", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Marks the shared D_VCAT record as cancelled without contacting a terminal: status "取消",
    ''' D0060 zeroed, D0100 and D0140 cleared, data kind 20, and the current time as the date.
    ''' </summary>
    Public Sub STERA_TORIKESHI_OFFLINE()
        D_VCAT.D0055 = "取消"
        D_VCAT.D0060 = 0
        D_VCAT.D0100 = ""
        ' The Stera branches check D0130 for this marker to recognise a sale that was recorded
        ' offline.
        D_VCAT.D0130 = "ｵﾌﾗｲﾝ"
        D_VCAT.D0140 = ""
        D_VCAT.D0150 = 20   'データ区分　取消
        ' The timestamp uses a fixed year-first pattern with a 24-hour clock, for example
        ' "2001/02/03 14:05:06".
        D_VCAT.D0160 = Now.ToString("yyyy/MM/dd HH:mm:ss")
    End Sub
    ''' <summary>
    ''' Handles a receipt whose card record was stored offline. It tells the staff to cancel on the
    ''' Stera terminal first, then asks whether that worked. Returns "OK" and marks D_VCAT as
    ''' cancelled, unless the answer is "NO" or an exception occurs, in which case it returns the
    ''' initial "CANCEL".
    ''' </summary>
    Public Function STERA_OFFLINE_DATA_TORIKESHI() As String
        STERA_OFFLINE_DATA_TORIKESHI = "CANCEL"

        Try
            frm91KAKUNIN_TITLE = "確認"
            frm91KAKUNIN_MSG1 = "このレシートはオフラインで登録されているためStera"
            frm91KAKUNIN_MSG2 = "端末と連動できません。"
            frm91KAKUNIN_MSG3 = "先にStera端末で決済の取消を行ってください。"
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            Call New IxneVik.frm01BACKFORM().ShowDialog()

            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "Stera端末での取消はできましたか？"
            frm92KAKUNIN_MSG2 = "【 は い 】レジでレシート取消(ｵﾌﾗｲﾝ)を行います。"
            frm92KAKUNIN_MSG3 = "【いいえ】レシート取消を中止します。"
            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Call New IxneVik.frm01BACKFORM().ShowDialog()

            ' Only an explicit "NO" aborts. Any other answer status proceeds to mark the record.
            If frm92KAKUNIN_STS = "NO" Then

                TraceOut("Stera : CANCEL", 0)

                Exit Function
            End If
            D_VCAT.D0055 = "取消"
            ' Only the status and data kind are changed here. D0130, D0100 and the date keep their
            ' values.
            D_VCAT.D0150 = "20"   ' Stera（STERA）
            STERA_OFFLINE_DATA_TORIKESHI = "OK"
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Asks the staff whether to refund row SELIDX in cash, using the frm92KAKUNIN message lines
    ''' the caller set beforehand. "NO" returns "CANCEL". Any other answer turns the sale into a
    ''' return transaction, moves the row's amount to cash and returns "OK".
    ''' </summary>
    Public Function STERA_TORIKESHI_GENKIN(ByVal SELIDX As Integer) As String
        Try
            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Call New IxneVik.frm01BACKFORM().ShowDialog()
            ' Only "NO" declines the switch. The title and default button are whatever the
            ' frm92KAKUNIN globals currently hold.
            If frm92KAKUNIN_STS = "NO" Then

                TraceOut("返金連携 : CANCEL", 0)

                Return "CANCEL"
            End If
            '伝票を処理する
            URIAGE_MAIN.DELNO = 0
            URIAGE_MAIN.FLAG2 = "1"
            URIAGE_MAIN.FLAG4 = "1"
            ' The return reference is the three sale key fields joined together, with D0030 padded
            ' to four digits. For example, 7 becomes "0007".
            URIAGE_MAIN.HENNO = D_URIF.D0010 & D_URIF.D0020 & D_URIF.D0030.ToString("D4")

            ' With one payment row, that row is relabelled as cash and keeps its amount.
            If URIAGE_MAIN_TRI_CNT = 1 Then
                ' 1個しか支払方法がない場合（このCASEの場合現金しか既にない）
                URIAGE_MAIN_TRI(0).CODE = 1
                URIAGE_MAIN_TRI(0).NAME = "現金"
                URIAGE_MAIN_TRI(0).KUBN = "1"
                URIAGE_MAIN_TRI(0).KAKE = "0"

            Else ' 2個以上支払方法がある場合
                ' When row 0 is already cash, the amount moves into it. Cash 500 plus a card row
                ' of 2500 gives a cash row of 3000 and leaves the card row at 0. Otherwise the
                ' card row itself is relabelled as cash in place.
                If URIAGE_MAIN_TRI(0).CODE = 1 Then
                    ' 現金項目あり
                    URIAGE_MAIN_TRI(0).KING = URIAGE_MAIN_TRI(0).KING + URIAGE_MAIN_TRI(SELIDX).KING
                    URIAGE_MAIN_TRI(SELIDX).KING = "0"
                Else
                    ' 現金項目なし

                    URIAGE_MAIN_TRI(SELIDX).CODE = 1
                    URIAGE_MAIN_TRI(SELIDX).NAME = "現金"
                    URIAGE_MAIN_TRI(SELIDX).KUBN = "1"
                    URIAGE_MAIN_TRI(SELIDX).KAKE = "0"

                End If
            End If
            ' Reached only after the sale has been rewritten.
            STERA_TORIKESHI_GENKIN = "OK"
        Catch ex As Exception
        End Try
    End Function

End Module
