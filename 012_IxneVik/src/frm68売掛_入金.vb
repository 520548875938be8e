''' <summary>
''' Takes a payment against the balance held in KAKE_SSET and KAKE_KNJA, either as a whole or for
''' the single patient KAKE_KNJA names when its D0010 is nonzero. Load works out the open amount,
''' picks one of three modes from KAKE_SSET.D0120 and KAKE_KNJA.D0010, fills the method list to suit
''' and presets the shared URIAGE_MAIN record and its first tender line URIAGE_MAIN_TRI(0). The
''' register button validates, maps the method to a tender code, runs the matching cash-machine or
''' cashless dialog, then prints the receipt, registers the payment and closes. Everything passes
''' through module-level globals, so Load must run before the register handler, and the caller reads
''' the result from SYS_NYUKIN_RET.
''' </summary>
Public Class frm68売掛_入金

    ''' <summary>
    ''' Open amount worked out in Load (billed minus already paid); it is the default typed amount
    ''' and, in the whole-account mode where no amount is typed, the amount actually taken.
    ''' </summary>
    Dim intNYUKIN As Integer = 0

    Private Sub frm68KAK_NYUKIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '幅高さの調整
        If SYS_BAI_RITSU <> 1 And SYS_BAI_RITSU <> 0.95 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnNYUKIN.Image = Magnify(btnNYUKIN.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        cmbHOUHOU.Items.Clear()

        cmbHOUHOU.Items.Add("現金")
        ' This is the whole-account mode (D0120 not "1", no patient), where only the full balance
        ' can be taken, so the list holds just 現金, 銀行振込 and possibly 本社回収; the other modes also
        ' offer the four cashless methods.
        If KAKE_SSET.D0120 <> "1" And KAKE_KNJA.D0010 = 0 Then
            lblMSG.Text = "※入金金額が一致しないときは患者毎に入金してください。"
        Else
            lblMSG.Text = "※患者を指定した入金はキャッシュレス決済、一部入金も可能です。"
            cmbHOUHOU.Items.Add("クレジット")
            cmbHOUHOU.Items.Add("電子マネー")
            cmbHOUHOU.Items.Add("ＱＲコード")
            cmbHOUHOU.Items.Add("口座引落")
        End If
        cmbHOUHOU.Items.Add("銀行振込")
        ' 本社回収 is offered only if an M_TORI_TB entry carries that name, and at most once because
        ' the loop stops at the first match.
        For i = 0 To M_TORI_CNT - 1
            If M_TORI_TB(i).D0020 = "本社回収" Then
                cmbHOUHOU.Items.Add(M_TORI_TB(i).D0020)
                Exit For
            End If
        Next
        ' Index 0 is always 現金, and selecting it fires cmbHOUHOU_SelectedIndexChanged, which hides
        ' the transfer-date panel.
        cmbHOUHOU.SelectedIndex = 0

        '売掛金額と入金金額を計算
        Dim wkSIME As String = CDate(SYS_KAKE_SIME_SELECT).ToString("yyyyMMdd")
        ' For example, 12,000 billed and 2,000 already paid gives 10,000, shown as "10,000円" and
        ' placed in the amount box in the modes that show it.
        intNYUKIN = KAKE_KNJA.売掛金額 - KAKE_KNJA.入金金額

        '売掛の場合
        If KAKE_SSET.D0120 = "1" Then
            lblSEIKYU.Text = intNYUKIN.ToString("#,0") & "円"
            txtNYUKIN.Text = CStr(intNYUKIN)
            pnlNYUKIN.Visible = True
            ' With D0120 = "1" the amount is editable and no patient list is kept; in the patient
            ' mode below the single selected patient becomes entry 0 of NYUKIN_KNJA_TB with a
            ' count of 1.
            NYUKIN_KNJA_CNT = 0
        ElseIf KAKE_KNJA.D0010 = 0 Then
            '掛一括、一括の場合
            lblSEIKYU.Text = intNYUKIN.ToString("#,0") & "円"
            pnlNYUKIN.Visible = False
        Else
            ReDim Preserve NYUKIN_KNJA_TB(0)
            NYUKIN_KNJA_TB(0) = KAKE_KNJA
            NYUKIN_KNJA_CNT = 1
            '掛（患者）の場合
            lblSEIKYU.Text = intNYUKIN.ToString("#,0") & "円"
            txtNYUKIN.Text = CStr(intNYUKIN)
            pnlNYUKIN.Visible = True
        End If

        Call D_UMEI_KAKE_NYUKIN_MEISAI(wkSIME, KAKE_SSET.D0010, KAKE_KNJA.D0010)
        lblSISETSU.Text = KAKE_SSET.D0020
        ' With no patient the patient panel is hidden and Panel1 moves up into its place, so the
        ' layout has no gap.
        If KAKE_KNJA.D0010 = 0 Then
            Panel1.Top = pnlKANJYA.Top
            pnlKANJYA.Visible = False
        Else
            lblKANJYA.Text = KAKE_KNJA.D0030
        End If
        lblSIMEYM.Text = SYS_KAKE_SIME_SELECT

        'レシート情報のクリア
        RECEIPT_BUFF_CLEAR()

        '売掛入金用パラメータセット
        URIAGE_MAIN.TANTO = CStr(SYS_TANTOU.D0010)
        URIAGE_MAIN.NINZU = 1
        URIAGE_MAIN.KYAKU = 8
        URIAGE_MAIN.HARAI = intNYUKIN
        URIAGE_MAIN.SSETU = KAKE_SSET.D0010
        URIAGE_MAIN.KANJA = 0
        ' Keeps characters 1-4, 6-7 and 9-10 of the selected closing date, so a "yyyy/MM/dd"
        ' string becomes "yyyyMMdd"; any other layout would yield a wrong value here.
        URIAGE_MAIN.KEIYM = Mid(SYS_KAKE_SIME_SELECT, 1, 4) & Mid(SYS_KAKE_SIME_SELECT, 6, 2) & Mid(SYS_KAKE_SIME_SELECT, 9, 2)
        URIAGE_MAIN.SEIYM = URIAGE_MAIN.KEIYM
        URIAGE_MAIN.HENKB = ""

        URIAGE_MAIN_TRI_CNT = 1
        URIAGE_MAIN_TRI(0).KING = intNYUKIN

    End Sub

    '登録　-------------------------------------------------------------------------------
    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnNYUKIN.Click

        lblERRMSG.Text = ""

        '理由の取得
        If M_RIYU_GET("3", 8) = False Then
            frm91KAKUNIN_TITLE = "警告"
            frm91KAKUNIN_MSG1 = "売掛入金が理由マスタに登録されていません。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim frmKeikoku As New frm03BACKFRM2
            frmKeikoku.ShowDialog()
            Exit Sub
        End If

        '取引先の確定
        Select Case cmbHOUHOU.Text
            Case "現金"
                URIAGE_MAIN_TRI(0).CODE = 1     '現金
                URIAGE_MAIN_TRI(0).KUBN = "1"
            Case "クレジット"
                URIAGE_MAIN_TRI(0).CODE = 2     'クレジット、キャッシュレス
                URIAGE_MAIN_TRI(0).KUBN = "0"
            Case "銀行振込"
                URIAGE_MAIN_TRI(0).CODE = 4     '銀行振込
                URIAGE_MAIN_TRI(0).KUBN = "0"
            Case "電子マネー"
                URIAGE_MAIN_TRI(0).CODE = 6     '電子マネー
                URIAGE_MAIN_TRI(0).KUBN = "0"
            Case "ＱＲコード"
                URIAGE_MAIN_TRI(0).CODE = 7     'ＱＲコード
                URIAGE_MAIN_TRI(0).KUBN = "0"
            Case "口座引落"
                URIAGE_MAIN_TRI(0).CODE = 20     '口座引落
                URIAGE_MAIN_TRI(0).KUBN = "0"
            Case "本社回収"
                For i = 0 To M_TORI_CNT - 1
                    If M_TORI_TB(i).D0020 = cmbHOUHOU.Text Then
                        URIAGE_MAIN_TRI(0).CODE = M_TORI_TB(i).D0010
                        Exit For
                    End If
                Next
                URIAGE_MAIN_TRI(0).KUBN = "0"
            Case Else
                lblERRMSG.Text = "入金方法を選んでください"
                Exit Sub
        End Select

        '入金額の入力チェック
        If KAKE_SSET.D0120 = "1" Or KAKE_KNJA.D0010 > 0 Then
            If txtNYUKIN.Text = "" Then
                lblERRMSG.Text = "入金額を入力してください"
                Exit Sub
            End If
            If IsNumeric(txtNYUKIN.Text) = False Then
                lblERRMSG.Text = "入金額を入力してください"
                Exit Sub
            End If
            If Int(txtNYUKIN.Text) = 0 Then
                lblERRMSG.Text = "入金額を入力してください"
                Exit Sub
            End If
        End If

        SYS_MODE = 3

        URIAGE_MAIN.FLAG1 = "3"         '売掛入金
        URIAGE_MAIN.SSETU = KAKE_SSET.D0010
        URIAGE_MAIN.KANJA = KAKE_KNJA.D0010

        PRT_NYUSYUKIN_RIYU = 8
        PRT_NYUSYUKIN_RIYU2 = 0
        PRT_NYUSYUKIN_RMSG = M_RIYU.D0030
        PRT_NYUSYUKIN_RMSG2 = ""

        '売掛または掛（患者）の場合
        If KAKE_SSET.D0120 <> "1" And KAKE_KNJA.D0010 = 0 Then
            ' In the whole-account mode the amount is always the full open balance, so HARAI and
            ' KING keep the values Load gave them.
            PRT_NYUSYUKIN_KEI = intNYUKIN
        Else
            ' The typed amount replaces the defaults set in Load. It is added to the
            ' patient's paid total and taken off the balance once the payment goes through.
            PRT_NYUSYUKIN_KEI = CInt(txtNYUKIN.Text)
            URIAGE_MAIN.HARAI = PRT_NYUSYUKIN_KEI
            URIAGE_MAIN_TRI(0).KING = PRT_NYUSYUKIN_KEI
        End If

        '決済処理（金種別）
        PRT_NYUSYUKIN_HOUHO = cmbHOUHOU.Text

        Select Case PRT_NYUSYUKIN_HOUHO
            Case "現金"

                ' The cash machine is used only when M_SYSF_TB(68).PARA1 is "1" and the offline
                ' flag is empty; otherwise cash is recorded with no device step. PARA2 of entry 68
                ' picks the self-service form or one shown inside frm01BACKFORM, and
                ' M_SYSF_TB(67).PARA2 picks between the LBM and CTL variants.
                If M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then

                    PRT_NYUSYUKIN_FDATE = ""

                    SYS_CTLTRM_KIN = PRT_NYUSYUKIN_KEI
                    SYS_SYUKIN_HENKIN = PRT_NYUSYUKIN_KEI
                    CCHEN_MODE = "1"
                    If M_SYSF_TB(68).PARA2 = "1" Then
                        If M_SYSF_TB(67).PARA2 = "1" Then
                            Dim frmSelf As New frmD4LBM入金セルフ
                            frmSelf.ShowDialog()
                        Else
                            Dim frmSelf As New frmC4CTL入金セルフ
                            frmSelf.ShowDialog()
                        End If
                    Else
                        If M_SYSF_TB(67).PARA2 = "1" Then
                            SYS_BLACKBACK_FORM = "frmD2LBM入金"
                        Else
                            SYS_BLACKBACK_FORM = "frmC2CTL入金"
                        End If
                        Dim frmBack As New frm01BACKFORM
                        frmBack.ShowDialog()
                    End If

                    ' A cancel on the machine ends the handler before the balance, receipt or
                    ' registration are touched.
                    If SYS_CTLTRM_RET = "CANCEL" Then
                        Exit Sub
                    End If

                End If

            Case "クレジット"

                ' M_SYSF_TB(75).PARA1 chooses the terminal: "1" asks first and then runs
                ' frm33pCAT, "2" runs frm37Fenrador, "3" runs frm38Stera, and any other value or
                ' offline mode just asks for confirmation. Each dialog is picked by setting
                ' SYS_BLACKBACK_FORM before frm01BACKFORM is shown.
                If M_SYSF_TB(75).PARA1 = "1" And SYS_CASHLESS_OFFLINE = "" Then

                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "クレジットで入金しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim frmConfirm As New frm01BACKFORM
                    frmConfirm.ShowDialog()

                    If frm92KAKUNIN_STS = "NO" Then
                        Exit Sub
                    End If

                    DRANONOR_AMOUNT = PRT_NYUSYUKIN_KEI
                    DRANONOR_JOB = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    ' The result is preset to "CANCEL" so that a dialog closed without reporting
                    ' counts as cancelled; only "KANRYO" lets the payment go on.
                    frm33pCAT_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm33pCAT"
                    Dim frmDRANONOR As New frm01BACKFORM
                    frmDRANONOR.ShowDialog()

                    If frm33pCAT_RET = "KANRYO" Then
                        TraceOut("dranoNor : 完了", 0)
                        frm91KAKUNIN_TITLE = "結果"
                        frm91KAKUNIN_MSG1 = "クレジットによる入金が完了しました。ICカードによる取引の場合は"
                        frm91KAKUNIN_MSG2 = "カードを取り出してください。"
                        frm91KAKUNIN_MSG3 = ""

                        If DRANONOR_ONMESSAGE_18 = 1 Then
                            frm91KAKUNIN_MSG3 = "※このカードはサインが必須です。"
                        End If
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmResult As New frm01BACKFORM
                        frmResult.ShowDialog()
                    Else
                        TraceOut("dranoNor : " & frm33pCAT_RET, 0)
                        Exit Sub
                    End If

                ElseIf M_SYSF_TB(75).PARA1 = "2" And SYS_CASHLESS_OFFLINE = "" Then
                    FENRADOR_KESSAI_MODE = "クレジット"
                    FENRADOR_KESSAI_AMOUNT = PRT_NYUSYUKIN_KEI
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    frm37Fenrador_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm37Fenrador"
                    Dim frmFenrador As New frm01BACKFORM
                    frmFenrador.ShowDialog()

                    If frm37Fenrador_RET = "KANRYO" Then
                        TraceOut("Fenrador : 完了", 0)
                        frm91KAKUNIN_TITLE = "結果"
                        frm91KAKUNIN_MSG1 = "クレジットでの入金が完了しました。"
                        frm91KAKUNIN_MSG2 = ""
                        frm91KAKUNIN_MSG3 = ""
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmResult As New frm01BACKFORM
                        frmResult.ShowDialog()
                    Else
                        TraceOut("Fenrador : " & frm37Fenrador_RET, 0)
                        Exit Sub
                    End If

                ElseIf M_SYSF_TB(75).PARA1 = "3" And SYS_CASHLESS_OFFLINE = "" Then
                    FENRADOR_KESSAI_MODE = "クレジット"
                    FENRADOR_KESSAI_AMOUNT = PRT_NYUSYUKIN_KEI
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    frm37Fenrador_RET = "CANCEL"
                    ' Stera reports its result through frm37Fenrador_RET, so the preset and the check
                    ' use that variable.
                    SYS_BLACKBACK_FORM = "frm38Stera"
                    Dim frmStera As New frm01BACKFORM
                    frmStera.ShowDialog()

                    If frm37Fenrador_RET = "KANRYO" Then
                        TraceOut("Stera : 完了", 0)
                        frm91KAKUNIN_TITLE = "結果"
                        frm91KAKUNIN_MSG1 = "クレジットでの入金が完了しました。"
                        frm91KAKUNIN_MSG2 = ""
                        frm91KAKUNIN_MSG3 = ""
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim frmResult As New frm01BACKFORM
                        frmResult.ShowDialog()
                    Else
                        TraceOut("Stera : " & frm37Fenrador_RET, 0)
                        Exit Sub
                    End If

                Else
                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "クレジットで入金しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim frmConfirm As New frm01BACKFORM
                    frmConfirm.ShowDialog()

                    If frm92KAKUNIN_STS = "NO" Then
                        Exit Sub
                    End If
                End If

            Case "電子マネー"

                ' Same terminal choice as for credit except that PARA1 "1" has no device path here
                ' and falls through to the plain confirmation.
                If M_SYSF_TB(75).PARA1 = "2" And SYS_CASHLESS_OFFLINE = "" Then
                    FENRADOR_KESSAI_MODE = "電子マネー"
                    FENRADOR_KESSAI_AMOUNT = PRT_NYUSYUKIN_KEI
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    frm37Fenrador_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm37Fenrador"
                    Dim frmFenrador As New frm01BACKFORM
                    frmFenrador.ShowDialog()

                    If frm37Fenrador_RET <> "KANRYO" Then
                        TraceOut("Fenrador : " & frm37Fenrador_RET, 0)
                        Exit Sub
                    End If
                    TraceOut("Fenrador : 完了", 0)
                ElseIf M_SYSF_TB(75).PARA1 = "3" And SYS_CASHLESS_OFFLINE = "" Then
                    FENRADOR_KESSAI_MODE = "電子マネー"
                    FENRADOR_KESSAI_AMOUNT = PRT_NYUSYUKIN_KEI
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    frm37Fenrador_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm38Stera"
                    Dim frmStera As New frm01BACKFORM
                    frmStera.ShowDialog()

                    If frm37Fenrador_RET <> "KANRYO" Then
                        TraceOut("Stera : " & frm37Fenrador_RET, 0)
                        Exit Sub
                    End If
                    TraceOut("Stera : 完了", 0)
                Else
                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "電子マネーで入金しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim frmConfirm As New frm01BACKFORM
                    frmConfirm.ShowDialog()

                    If frm92KAKUNIN_STS = "NO" Then
                        Exit Sub
                    End If
                End If

            Case "ＱＲコード"
                ' A setting of "1" or "2" in M_SYSF_TB(77).PARA1 sends QR payments to StarPay
                ' ahead of any terminal chosen by M_SYSF_TB(75).
                If (M_SYSF_TB(77).PARA1 = "1" Or M_SYSF_TB(77).PARA1 = "2") And SYS_CASHLESS_OFFLINE = "" Then
                    STARPAY_PAY_REQUEST.OrderAmount = PRT_NYUSYUKIN_KEI
                    frm36StarPay_KUBUN = "支払"
                    frm36StarPay_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm36StarPay"
                    Dim frmStarPay As New frm01BACKFORM
                    frmStarPay.ShowDialog()
                    If frm36StarPay_RET = "CANCEL" Then
                        TraceOut("NetStarts : CANSEL", 0)
                        Exit Sub
                    End If
                    TraceOut("NetStarts : 完了", 0)
                ElseIf M_SYSF_TB(75).PARA1 = "2" And SYS_CASHLESS_OFFLINE = "" Then
                    FENRADOR_KESSAI_MODE = "ＱＲコード"
                    FENRADOR_KESSAI_AMOUNT = PRT_NYUSYUKIN_KEI
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    frm37Fenrador_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm37Fenrador"
                    Dim frmFenrador As New frm01BACKFORM
                    frmFenrador.ShowDialog()
                    If frm37Fenrador_RET = "CANCEL" Then
                        TraceOut("Fenrador : CANSEL", 0)
                        Exit Sub
                    End If
                    TraceOut("Fenrador : 完了", 0)
                ElseIf M_SYSF_TB(75).PARA1 = "3" And SYS_CASHLESS_OFFLINE = "" Then
                    FENRADOR_KESSAI_MODE = "ＱＲコード"
                    FENRADOR_KESSAI_AMOUNT = PRT_NYUSYUKIN_KEI
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    frm37Fenrador_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm38Stera"
                    Dim frmStera As New frm01BACKFORM
                    frmStera.ShowDialog()
                    If frm37Fenrador_RET = "CANCEL" Then
                        TraceOut("Stera : CANSEL", 0)
                        Exit Sub
                    End If
                    TraceOut("Stera : 完了", 0)
                Else
                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "ＱＲコード決済で入金しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim frmConfirm As New frm01BACKFORM
                    frmConfirm.ShowDialog()

                    If frm92KAKUNIN_STS = "NO" Then
                        Exit Sub
                    End If
                End If

            Case "銀行振込"
                ' Bank transfers carry the date picked in the panel that
                ' cmbHOUHOU_SelectedIndexChanged limits to a valid range.
                PRT_NYUSYUKIN_FDATE = dtpFURIKOMI.Value.ToString("yyyy/MM/dd")

            Case Else
                '処理なし

        End Select

        ' Runs only after every payment step above has succeeded, since each cancel path has
        ' already left the handler, and only in the editable and patient modes.
        If Not (KAKE_SSET.D0120 <> "1" And KAKE_KNJA.D0010 = 0) Then
            KAKE_KNJA.入金金額 = KAKE_KNJA.入金金額 + PRT_NYUSYUKIN_KEI
            KAKE_KNJA.売掛残高 = KAKE_KNJA.売掛残高 - PRT_NYUSYUKIN_KEI
        End If

        ' The receipt is printed before the data is registered, so it is printed even if
        ' registration then fails.
        NYUSYUKIN_REPORT_PRINT()                '入出金レシートの印刷

        ' The completion message, the KAKE_SSET updates and SYS_NYUKIN_RET = "OK" follow either
        ' way; a failed registration is recorded only through SYS_MSTDB_KOUSIN_ERR and its two
        ' messages.
        If NYUSYUKKIN_DATA_TOUROKU() = False Then
            SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG,
                               "入金登録データの更新に失敗しました。", True)
            SYS_MSTDB_KOUSIN_ERR = True
            SYS_MSTDB_ERR_MSG1 = "入出金データ更新エラー"
            SYS_MSTDB_ERR_MSG2 = MSTDB_EX_MSG
        Else
            SYS_MSTDB_KOUSIN_ERR = False
        End If

        frm91KAKUNIN_TITLE = "処理結果"
        frm91KAKUNIN_MSG1 = "入金を完了しました"
        frm91KAKUNIN_MSG2 = ""
        frm91KAKUNIN_MSG3 = ""

        SYS_BLACK1100_FORM = "frm91KAKUNIN"
        Dim frmKanryo As New frm03BACKFRM2
        frmKanryo.ShowDialog()
        KAKE_SSET.S1020 = KAKE_SSET.S1010
        KAKE_SSET.S1030 = 0
        SYS_NYUKIN_RET = "OK"
        Me.Close()

    End Sub

    'キャンセル　-------------------------------------------------------------------------------
    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        ' Tells the caller nothing was taken; btnUPDATE_Click sets "OK" through the same variable.
        SYS_NYUKIN_RET = "CANCEL"
        Me.Close()

    End Sub

    Private Sub cmbHOUHOU_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHOUHOU.SelectedIndexChanged

        ' The earliest allowed transfer date is the closing date when it lies before SYS_EDATE,
        ' otherwise the first day of SYS_EDATE's month; the latest and default date is SYS_EDATE,
        ' read as "yyyyMMdd".
        If cmbHOUHOU.Text = "銀行振込" Then
            pnlFURIKOMI.Visible = True
            Dim wkDate001 As Date = CDate(lblSIMEYM.Text)
            Dim wkDate002 As Date = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/" & Mid(SYS_EDATE, 7, 2))
            If wkDate001 < wkDate002 Then
                dtpFURIKOMI.MinDate = wkDate001
            Else
                dtpFURIKOMI.MinDate = CDate(Mid(SYS_EDATE, 1, 4) & "/" & Mid(SYS_EDATE, 5, 2) & "/01")
            End If
            dtpFURIKOMI.MaxDate = wkDate002
            dtpFURIKOMI.Value = wkDate002
        Else
            pnlFURIKOMI.Visible = False
        End If
    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' The help topic depends on whether a patient is specified, matching the two layouts set
        ' in Load.
        If KAKE_KNJA.D0010 = 0 Then
            Call HELP_GAMEN(lblTITLE.Text, "H05_01_03")
        Else
            Call HELP_GAMEN(lblTITLE.Text, "H05_02_03")
        End If
    End Sub

End Class
