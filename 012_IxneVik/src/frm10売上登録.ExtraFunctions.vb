' Adds the sales entry form's function-key and button handlers. Most of them open a modal screen
' the same way: put its name in SYS_BLACKBACK_FORM, show a new frm01BACKFORM, then read the result
' from shared variables such as frm92KAKUNIN_STS, frm15HENPIN_RET, frm14TORIKESHI_RET or
' POINT_KAIIN. Confirmation prompts always follow one order: fill the frm92KAKUNIN_* title and
' message fields, show the host, then test frm92KAKUNIN_STS. Several handlers call KINGAKU_KEISAN
' and then GAMEN_HYOUJI(0), so the form is redrawn from fresh values. KINOU_KIRIKAE switches
' between the pnlKINOU2_1 and pnlKINOU2_2 panels, and most handlers pass any caught exception to
' ERROR_MESSAGE.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    '==========================================================
    ' ポイント会員検索
    '----------------------------------------------------------
    Private Sub POINT_KAIIN_KENSAKU()
        Try
            ' The whole handler is skipped unless system setting row 221 has PARA1 "1".
            If M_SYSF_TB(221).PARA1 <> "1" Then Exit Sub
            SYS_BLACKBACK_FORM = "frm18ポイント会員検索"
            ' The screen name and its search mode are both set before the host form is created, so
            ' both are in place when ShowDialog runs.
            frm18患者検索_KUBUN = "ポイント会員検索"

            Dim f As New frm01BACKFORM
            f.ShowDialog()
            ' An empty D0010 after the dialog counts as no member chosen, so confirmation, key
            ' display and recalculation are all skipped.
            If POINT_KAIIN.D0010 = "" Then Exit Sub

            ' The order matters here: the member is confirmed first, then the function keys switch
            ' to display mode 5, and only then does KINGAKU_KEISAN run.
            POINT_KAIIN_KAKUTEI()
            KUNOU_KEY_HYOUJI(5)
            KINGAKU_KEISAN()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "POINT_KAIIN_KENSAKU", ex.Message)
        End Try
    End Sub

    '==========================================================
    ' 購買履歴処理
    '----------------------------------------------------------
    Private Sub KOUBAI_RIREKI_HYOUJI()

        Try
            ' Clears the status-bar message first, so an earlier error does not stay on screen
            ' after the history screen closes.
            DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

            ' With no patient on the sale (KANJA = 0), the patient search opens in
            ' purchase-history mode. Otherwise the history screen for the current patient opens
            ' directly, with SYS_PRINT_MODE set to "患者".
            If URIAGE_MAIN.KANJA = 0 Then
                SYS_BLACKBACK_FORM = "frm18患者検索"
                frm18患者検索_KUBUN = "患者購買履歴検索"
                Dim f As New frm01BACKFORM
                f.ShowDialog()
            Else

                SYS_BLACKBACK_FORM = "frm12購買履歴"
                SYS_PRINT_MODE = "患者"
                Dim f As New frm01BACKFORM
                f.ShowDialog()
            End If

            Dim i As Integer
            ' Each D_UMEI_KOBAI row with SELKB "1" has its D0060 checked by PLU_CHECK. The first
            ' failure shows SYOHIN_ERRMSG and ends the handler, so later rows are not checked.
            ' With D_UMEI_KOBAI_CNT at 0 the loop does not run.
            For i = 0 To D_UMEI_KOBAI_CNT - 1
                If D_UMEI_KOBAI(i).SELKB = "1" Then
                    If PLU_CHECK(D_UMEI_KOBAI(i).D0060) = False Then
                        DISP_ERRMSG(SYOHIN_ERRMSG, "Error")
                        Exit Sub
                    End If
                End If
            Next i

            ' When KINGAKU_KEISAN returns False, the last detail row is dropped (for example, a
            ' count of 5 becomes 4). The total is then recomputed and input mode goes back to 0.
            If KINGAKU_KEISAN() = False Then
                URIAGE_MEISAI_CNT = URIAGE_MEISAI_CNT - 1
                ' '' 売上計算
                KINGAKU_KEISAN()
                ' '' 入力モードへ処理区分を戻す
                INPUT_MODE = 0
            Else

                ' Sets the selection pointer to the detail count, one past the last row index.
                intSEL_MEISAI = URIAGE_MEISAI_CNT
                ' ''' 画面表示
                Call GAMEN_HYOUJI(0)

            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KOUBAI_RIREKI_HYOUJI", ex.Message)
        End Try
    End Sub

    '==========================================================
    ' ジャーナル処理
    ' 機能設定<sub1 売上(01)>
    '----------------------------------------------------------
    Private Sub KINOU_JOURNAL_KENSAKU()
        Try
            ' Only opens the journal search screen; no result is read back afterwards.
            SYS_BLACKBACK_FORM = "frm49ジャーナル検索"

            Dim f As New frm01BACKFORM
            f.ShowDialog()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_JOURNAL_KENSAKU", ex.Message)
        End Try
    End Sub

    '==========================================================
    ' 権限付ドロワーオープン処理
    '----------------------------------------------------------
    Private Sub KINOU_RYOGAE()
        Try
            ' JIKKOU guards against re-entry. The early Return path resets it itself, and the
            ' reset after End Try runs both on normal completion and after a caught exception.
            If JIKKOU = 1 Then Exit Sub

            JIKKOU = 1

            Call EIGYOU_DATE_SYUTOKU()
            ' A business-date state of "100" blocks the drawer opening and shows a message. The
            ' date must be fetched by EIGYOU_DATE_SYUTOKU before this test.
            If SYS_EDATE_JYOTAI = "100" Then
                DISP_ERRMSG("昨日の精算が終了していません。" & "売上画面を終了し精算を行ってください。", "Error")
                JIKKOU = 0
                Return
            End If

            ' Only when permission check 2 passes does the code print the drawer slip, call
            ' FUSEIKANRI_SYORI("2") and D_UREG_SEISAN_KAIJYO, and restore the saved operator. The
            ' operator is restored on no other path.
            If SOUSA_KENGEN_CHECK(2) = True Then

                Call DRAWER_OPEN_PRINT("■■　両替（ドロワオープン）■■")

                Call FUSEIKANRI_SYORI("2")

                Call D_UREG_SEISAN_KAIJYO()

                SYS_TANTOU = SYS_TANTOU_BACK
            End If
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_RYOGAE", ex.Message)
        End Try
        JIKKOU = 0
    End Sub

    '==========================================================
    ' 機能キー表示制御
    '----------------------------------------------------------
    Private Sub KINOU_KIRIKAE(ByVal intTO_PAGE As Integer)

        ' Page 1 shows pnlKINOU2_1 and hides pnlKINOU2_2. Page 2 first moves pnlKINOU2_2 onto
        ' pnlKINOU2_1's position, so the two panels swap in the same spot. Any other value changes
        ' nothing.
        Select Case intTO_PAGE
            Case 1
                ' ''▼保留検索＆保留選択
                pnlKINOU2_1.Visible = True
                pnlKINOU2_2.Visible = False

            Case 2
                ' ''▼保留操作
                pnlKINOU2_2.Top = pnlKINOU2_1.Top
                pnlKINOU2_2.Left = pnlKINOU2_1.Left
                pnlKINOU2_2.Visible = True
                pnlKINOU2_1.Visible = False

        End Select
    End Sub

    '===============================================================================
    ' 見積書作成
    '-------------------------------------------------------------------------------
    Private Sub KINOU_MITSUMORI_SAKUSEI()
        Try
            ' Needs permission level 3. On failure nothing on the form changes.
            If SOUSA_KENGEN_CHECK(3) = False Then Exit Sub

            ' モード表示
            lblMODE.Text = "見積作成"
            lblMODE.ForeColor = Color.Black
            lblMODE.BackColor = Color.Goldenrod

            ' All four sale flags are reset to "0" on entering this mode.
            URIAGE_MAIN.FLAG1 = "0"
            URIAGE_MAIN.FLAG2 = "0"
            URIAGE_MAIN.FLAG3 = "0"
            URIAGE_MAIN.FLAG4 = "0"

            MEISAI_HEADER_SET(Color.Khaki)
            lblGOUKEI_H.Text = "お 見 積 額"
            lblGOUKEI_H.BackColor = Color.Goldenrod
            lblPointTaisyo_H.BackColor = Color.Goldenrod
            lblPointRitsu_H.BackColor = Color.Goldenrod
            lblPointFuyo_H.BackColor = Color.Goldenrod
            lblPointRaiten_H.BackColor = Color.Goldenrod
            lblPointTotal_H.BackColor = Color.Goldenrod

            ' Shows panel 1 and then switches the function keys to the M_Minumori layout.
            KINOU_KIRIKAE(1)

            KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_Minumori)

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_HENPIN_TOUROKU", ex.Message)
        End Try
    End Sub

    '===============================================================================
    ' 納品書再印刷
    '-------------------------------------------------------------------------------
    Private Sub KINOU_NOUHINSYO_REPRINT()
        Try
            If SOUSA_KENGEN_CHECK(3) = False Then Exit Sub
            SYS_BLACKBACK_FORM = "frm15返品"
            SYS_FORM_NAME_KUBUN = "納品書再印刷"
            Dim f As New frm01BACKFORM
            f.ShowDialog()

            ' Continues only when the slip-selection screen returns "OK".
            If frm15HENPIN_RET <> "OK" Then Exit Sub

            'データ読込み
            If Not HENPIN_DATA_LOAD() Then
                DISP_ERRMSG("再印刷する納品伝票の読込みに失敗しました。", "Error")
                Exit Sub
            End If

            ' Format "0000" pads the slip number, so 42 shows as "0042". Numbers above 9999 keep
            ' all their digits.
            lblHEAD3.Text = "伝票番号　：　" & Format(D_URIF.D0030, "0000")

            ' RESNO takes the loaded slip number before the amounts are recomputed.
            URIAGE_MAIN.RESNO = D_URIF.D0030

            ' モード表示
            lblMODE.Text = "納品書再印刷"
            lblMODE.ForeColor = Color.White
            lblMODE.BackColor = Color.Peru

            ''' 売上計算
            Call KINGAKU_KEISAN()

            ''' ポインタクリア
            intSEL_MEISAI = -1

            ' ''' 画面表示
            Call GAMEN_HYOUJI(0)

            ' ''' 納品書印刷
            frm92KAKUNIN_DEFAULT = "YES"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "この納品伝票を再印刷しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            f = New frm01BACKFORM
            f.ShowDialog()

            ' The print setup runs only on YES. KAKE_SSET and KAKE_KNJA are replaced only when
            ' their getters return True; otherwise they keep their previous values.
            If frm92KAKUNIN_STS = "YES" Then
                Me.Refresh()
                SYS_DEN_NAME = "納品書"
                SYS_NOUHINSYO_PRINT = "1"

                URIAGE_MAIN.NHDEN = "1"
                If M_SSET_GET(URIAGE_MAIN.SSETU) Then
                    KAKE_SSET = M_SSET
                End If
                If DM_KNJA_GET(URIAGE_MAIN.KANJA, "") Then
                    KAKE_KNJA = DM_KNJA
                End If


                SYS_BLACKBACK_FORM = "frm64納品書印刷"
                ' SYS_CANCEL_KUBUN is reset to 0 before the print screen opens.
                SYS_CANCEL_KUBUN = 0

                f = New frm01BACKFORM
                f.ShowDialog()
                ' Points SYS_FORM_NAME back at this form once the print screen closes.
                SYS_FORM_NAME = Me.Name

                ' If printing is cancelled, the form returns to product PLU input mode, with the
                ' guide text and key layout 4 redrawn.
                If frm64納品書印刷_RET = "CANCEL" Then

                    INPUT_MODE = 0
                    ' '' 入力モード 商品PLU入力 へ処理区分をセットする
                    strGAMEN_MODE = "SYOHIN"
                    Call GAMEN_MODE_SYOHIN("/")

                    ' '' ガイド表示
                    Call DISP_GUID()

                    ' '' 機能キー表示制御
                    KUNOU_KEY_HYOUJI(4)

                End If

            End If

            '' バッファクリア
            URIAGE_BUFF_CLEAR(0)
            ''' 売上計算
            Call KINGAKU_KEISAN()

            ' ''' 画面表示
            Call GAMEN_HYOUJI(0)

            ' The buffer clear, recalculation and redraw above run on every path that gets past
            ' loading the slip, whether the print was confirmed, declined or cancelled. After them
            ' the saved operator is restored; an early Exit Sub skips this step.
            SYS_TANTOU = SYS_TANTOU_BACK

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_HENPIN_IKKATSU", ex.Message)
        End Try
    End Sub

    '===============================================================================
    ' 負担金ロック解除
    '-------------------------------------------------------------------------------
    Private Sub KINOU_FUTANKIN_LOCK_KAIJYO()
        ' The confirmation dialog is shown outside any Try block, so an exception while showing it
        ' is not caught in this handler.
        Dim SQLs As String

        frm92KAKUNIN_DEFAULT = "YES"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "ロック中の調剤負担金を解除しますか？"
        frm92KAKUNIN_MSG2 = ""
        frm92KAKUNIN_MSG3 = ""

        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim f As New frm01BACKFORM
        f.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then
            Try
                '' -負担金ロック解除
                '' -負担金ロック解除

                SQLs = ""
                ' The UPDATE clears D0200 and D0205 only on DM_RZPT rows where D0200 is 1 and
                ' D0205 equals this terminal's SYS_POS_NO. For example, with SYS_POS_NO 3 the
                ' condition ends "AND D0205 = 3", and rows locked by other POS numbers are left
                ' alone.
                SQLs = SQLs & "UPDATE DM_RZPT"
                SQLs = SQLs & "   SET D0200 =  0"
                SQLs = SQLs & "     , D0205 =  0"   '負担金ロックPOSは不要
                SQLs = SQLs & " WHERE D0200 =  1"

                ''2017.10.30 停止機器が発行した負担金ロックも接続していない文は解除する
                SQLs = SQLs & "   AND D0205 =  " & SYS_POS_NO

                ' An exception from this UPDATE is reported, and the log below is not written.
                MSTDB.Execute(SQLs)

            Catch EX As Exception
                ERROR_MESSAGE(Me.Name, "KINOU_FUTANKIN_LOCK_KAIJYO", EX.Message)
                ' On a failed UPDATE the panel is restored before leaving, so the form does not
                ' stay on the second panel.
                Call KINOU_KIRIKAE(1)
                Exit Sub
            End Try

            ''ログ

            D_SYOHO_CNT = 1
            ' D_SYOHO_CNT is 1 only while SIPSUP_WRIGHT runs and goes back to 0 afterwards.
            ' Declining the prompt skips both the update and the log.
            SIPSUP_WRIGHT()
            D_SYOHO_CNT = 0

        End If

        ' ''' 画面表示
        Call KINOU_KIRIKAE(1)
    End Sub


    '===============================================================================
    ' 釣銭準備金登録
    '-------------------------------------------------------------------------------
    Private Sub KINOU_TSURISEN_JYUNBIKIN()
        ' Has no Try block. It needs permission level 2 and opens the change-fund screen with
        ' SYS_TSURISEN_KUBUN set to "釣銭訂正".
        If SOUSA_KENGEN_CHECK(2) = False Then Exit Sub
        SYS_BLACKBACK_FORM = "frm04釣銭準備金登録"
        SYS_TSURISEN_KUBUN = "釣銭訂正"
        Dim f As New frm01BACKFORM
        f.ShowDialog()
    End Sub

    '===============================================================================
    ' 釣銭機　オフライン
    '-------------------------------------------------------------------------------
    Private Sub KINOU_TSURISENKI_OFFLINE()
        Try
            '' 確認
            frm92KAKUNIN_DEFAULT = "YES"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "釣銭機をオフラインにしますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim f As New frm01BACKFORM
            f.ShowDialog()
            ' On YES the global flag becomes "OFFLINE" and the header shows it. Panel 1 is
            ' restored whatever the answer.
            If frm92KAKUNIN_STS = "YES" Then
                SYS_TSURISENKI_OFFLINE = "OFFLINE"
                lblHEAD4.Text = "釣銭機 OFFLINE"
            End If

            Call KINOU_KIRIKAE(1)

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_CTL_ZAIDAKA", ex.Message)
        End Try
    End Sub

    '===============================================================================
    ' キャッシュレス決済　オフライン
    '-------------------------------------------------------------------------------
    Private Sub KINOU_CASHLESS_OFFLINE()
        Try
            '' 確認
            frm92KAKUNIN_DEFAULT = "YES"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "キャッシュレス決済をオフラインにしますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim f As New frm01BACKFORM
            f.ShowDialog()
            ' Follows the same pattern as the change-machine handler. Both write to lblHEAD4, so
            ' whichever ran last sets the visible text.
            If frm92KAKUNIN_STS = "YES" Then
                SYS_CASHLESS_OFFLINE = "OFFLINE"
                lblHEAD4.Text = "CASHLESS OFFLINE"
            End If

            Call KINOU_KIRIKAE(1)

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_CTL_ZAIDAKA", ex.Message)
        End Try
    End Sub

    '===============================================================================
    ' 在高照会
    '-------------------------------------------------------------------------------
    Private Sub KINOU_CTL_ZAIDAKA()
        Try
            ''変数初期化
            SYS_CASH_URIAGE = 0

            ' Setting row 67 PARA2 "1" selects the LBM screen; any other value selects the CTL
            ' screen. KINOU_CTL_RYOGAE makes the same choice. SYS_CASH_URIAGE is zeroed before
            ' either screen opens.
            If M_SYSF_TB(67).PARA2 = "1" Then
                SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
            Else
                SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
            End If

            '' 機番選択タイトル（精算確認）前の空チェックはしない
            SYS_CASH_ENPTY_CHECK = False

            '' オートネストの 在高照会(在高更新)
            ''【呼び出し画面情報】
            ''  条件     ：起動時に自動で接続画面へ制御される
            ''  パラメータ：SYS_NYUKIN_KBNに ｢5｣をセットし呼び出す
            SYS_NYUKIN_KBN = 5
            Dim f As New frm01BACKFORM
            f.ShowDialog()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_CTL_ZAIDAKA", ex.Message)
        End Try
    End Sub

    '===============================================================================
    ' 両替(入金処理)
    '-------------------------------------------------------------------------------
    Private Sub KINOU_CTL_RYOGAE()
        Try
            If M_SYSF_TB(67).PARA2 = "1" Then
                SYS_BLACKBACK_FORM = "frmD2LBM入金"
            Else
                SYS_BLACKBACK_FORM = "frmC2CTL入金"
            End If
            ' CCHEN_MODE "3" is set before the deposit screen opens. SYS_FORM_NAME is pointed back
            ' at this form afterwards.
            CCHEN_MODE = "3"
            Dim f As New frm01BACKFORM
            f.ShowDialog()
            SYS_FORM_NAME = Me.Name
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_CTL_RYOGAE", ex.Message)
        End Try
    End Sub

    '===============================================================================
    ' 未収計上処理
    '-------------------------------------------------------------------------------
    Private Sub KINOU_MISYU_KEIJYO()
        Dim i As Integer

        Try
            ' Needs permission level 3.
            If SOUSA_KENGEN_CHECK(3) = False Then Exit Sub

            SYS_RDEL_TITLE = "【未収計上】入金処理"
            frm14TORIKESHI_MODE = "0"
            ' D_URIF_RCV1 runs after the title and mode "0" are set and before the receipt-cancel
            ' screen opens. Only an "OK" result continues.
            Call D_URIF_RCV1()

            SYS_BLACKBACK_FORM = "frm14レシート取消"
            Dim f As New frm01BACKFORM
            f.ShowDialog()

            If frm14TORIKESHI_RET <> "OK" Then
                Exit Sub
            End If

            'データ読込み
            If Not TORIKESHI_DATA_LOAD() Then
                DISP_ERRMSG("取消レシートの読込みに失敗しました。", "Error")
                Exit Sub
            End If

            ' D0060 values "3" and "4" go to the deposit/withdrawal screen, with SYS_MODE carrying
            ' that value. Afterwards the operator is restored and the three counts are zeroed, and
            ' the cancellation path below is skipped. Any other value falls through to it.
            Select Case D_URIF.D0060
                Case "3", "4"

                    SYS_MODE = D_URIF.D0060
                    ''' 病院
                    SYS_NYUSYUKIN_TORIKESHI = 1
                    SYS_BLACKBACK_FORM = "frm30入出金登録"
                    f = New frm01BACKFORM
                    f.ShowDialog()
                    SYS_TANTOU = SYS_TANTOU_BACK

                    URIAGE_MEISAI_CNT = 0
                    D_SYOHO_CNT = 0
                    B_SYOHO_CNT = 0
                    Exit Sub

                Case Else

            End Select

            ' This flag is set for the rest of the cancellation. It is cleared again both on the
            ' link-cancel path and at the normal end.
            SYS_SUBDSPLAY_TORIKKESHI = "1"

            lblHEAD3.Text = "ﾚｼｰﾄ番号　　" & Format(D_URIF.D0030, "0000")

            ' D0070 "0" gives the navy receipt-cancel label; any other value gives the red
            ' return-cancel label.
            If D_URIF.D0070 = "0" Then
                ' モード表示
                lblMODE.Text = "ﾚｼｰﾄ取消"
                lblMODE.ForeColor = Color.White
                lblMODE.BackColor = Color.Navy


            Else
                ' モード表示
                lblMODE.Text = "返品取消"
                lblMODE.ForeColor = Color.White
                lblMODE.BackColor = Color.Red
            End If

            ''' 売上計算
            KINGAKU_KEISAN()

            With URIAGE_MEISAI(0)
            End With

            ' CPNT2 and CPNT3 are copied from the slip and negated when FLAG2 is "1". For example,
            ' a D0220 of 150 becomes -150.
            URIAGE_MAIN.CPNT2 = D_URIF.D0220
            URIAGE_MAIN.CPNT3 = D_URIF.D0230

            If URIAGE_MAIN.FLAG2 = "1" Then
                URIAGE_MAIN.CPNT2 = URIAGE_MAIN.CPNT2 * -1
                URIAGE_MAIN.CPNT3 = URIAGE_MAIN.CPNT3 * -1
            End If


            ''' ポインタクリア
            intSEL_MEISAI = -1

            ''' 画面表示
            GAMEN_HYOUJI(0)

            ' ''' 売上確認
            frm92KAKUNIN_DEFAULT = "YES"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "このレシートを取り消しますか？"
            frm92KAKUNIN_MSG2 = ""
            frm92KAKUNIN_MSG3 = ""

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            f = New frm01BACKFORM
            f.ShowDialog()
            ' On NO the detail count is zeroed before TOUROKU_CHUSHI, and nothing has been written
            ' yet.
            If frm92KAKUNIN_STS = "NO" Then

                URIAGE_MEISAI_CNT = 0
                ' ''' 売上計上関連データの消し込み
                TOUROKU_CHUSHI()
                Exit Sub
            End If

            ' Shows the processing label and pumps messages so it paints before the slow work
            ' below starts.
            lblSYORI.Visible = True
            Application.DoEvents()

            Me.Refresh()

            ' DELNO and TANTO are filled before HENKIN_RENKEI(1) is called.
            URIAGE_MAIN.DELNO = D_URIF.D0030
            URIAGE_MAIN.TANTO = SYS_TANTOU.D0010

            ' ''' 返品連携処理
            If HENKIN_RENKEI(1) = "CANCEL" Then
                lblSYORI.Visible = False
                Application.DoEvents()
                SYS_SUBDSPLAY_TORIKKESHI = ""
                URIAGE_MAIN.RESNO = 0
                URIAGE_MAIN.DELNO = 0
                URIAGE_MEISAI_CNT = 0
                TOUROKU_CHUSHI()
                Exit Sub
            Else
                ' ------------------------------------------------------------------------------
                If frm37Fenrador_UNMACH <> "" Then
                End If
                ' ------------------------------------------------------------------------------


                '' ''' レシート印刷
                URIAGE_RECEIPT_PRINT("")

                ' ''' 当日売上データの更新
                If URIAGE_DATA_TOUROKU() = False Then
                    ' If the sales update fails, the error flag and messages are set (the second
                    ' from MSTDB_EX_MSG). The per-entry updates and the log are then skipped.
                    SYS_MSTDB_KOUSIN_ERR = True
                    SYS_MSTDB_ERR_MSG1 = "売上データ更新エラー"
                    SYS_MSTDB_ERR_MSG2 = MSTDB_EX_MSG
                Else

                    ' For each URIAGE_MAIN_TRI entry with CODE 3, each detail row with a non-empty
                    ' D1000 is looked up in DM_RZPT by D0020. Single quotes are doubled first, so
                    ' A'1 becomes 'A''1'. Only the first returned row is read, and a null D0010
                    ' skips MISYU_URIAGE_KOUSIN.
                    For i = 0 To URIAGE_MAIN_TRI_CNT - 1

                        '' 未集計売上データの更新()
                        If URIAGE_MAIN_TRI(i).CODE = 3 Then

                            Dim j As Integer

                            ''' 未収代金金額を更新する
                            For j = 0 To URIAGE_MEISAI_CNT - 1
                                '伝票番号 <> space


                                If URIAGE_MEISAI(j).D1000 <> "" Then
                                    Dim Sqls As String = ""
                                    Sqls = Sqls & "SELECT D0010 FROM DM_RZPT "
                                    Sqls = Sqls & " WHERE D0020 = '" & Replace(URIAGE_MEISAI(j).D1000, "'", "''") & "'"
                                    Dim rs As ADODB.Recordset
                                    rs = MSTDB.Execute(Sqls)

                                    If rs.EOF = False Then
                                        If IsDBNull(rs.Fields("D0010").Value) = False Then
                                            Call MISYU_URIAGE_KOUSIN(rs.Fields("D0010").Value, URIAGE_MEISAI(j).D1000)
                                        End If
                                    End If
                                    ' The recordset is closed after every lookup, including when
                                    ' it returned no rows.
                                    rs.Close()

                                End If
                            Next j


                        End If

                    Next i

                    ' ''ログ
                    D_SYOHO_CNT = 1
                    SIPSUP_WRIGHT()
                    D_SYOHO_CNT = 0
                    ' The error flag is cleared only after the updates and the log have run.
                    SYS_MSTDB_KOUSIN_ERR = False
                End If

                lblSYORI.Visible = False
                Application.DoEvents()
            End If

            SYS_SUBDSPLAY_TORIKKESHI = ""

            URIAGE_MAIN.RESNO = 0
            URIAGE_MAIN.DELNO = 0

            ' ''' 案内
            frm91KAKUNIN_TITLE = "案内"
            ' The guide dialog is shown after both a successful and a failed sales update.
            frm91KAKUNIN_MSG1 = "未収計上したレシートを取消ました。　　　引き続き"
            frm91KAKUNIN_MSG2 = "[ お支払へ ]　を押して支払の操作を行ってください。"
            frm91KAKUNIN_MSG3 = "※操作の中止を押しても取消したデータは戻りません。"
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"
            f = New frm01BACKFORM
            f.ShowDialog()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_MISYU_KEIJYO", ex.Message)
        End Try
    End Sub

    '------------------------------------------------------
    '小計値引ＳＮＥＢキー
    '商品個別値引
    '------------------------------------------------------
    Private Sub btnNEBKEY_MouseDown(sender As Object, e As MouseEventArgs)
        ' Ignored while KOUSIN_CHU_CHECK is True or input mode is not 0.
        If KOUSIN_CHU_CHECK() = True OrElse INPUT_MODE <> 0 Then Exit Sub
        Dim iX As Short
        ' Finds which of the five buttons (indexes 0 to 4) raised the event. The same index
        ' selects the M_PSET91_TB row, so button 2 uses M_PSET91_TB(2).
        For iX = 0 To 4
            If btnNEBKEY(iX).Equals(sender) Then

                '' 入力可能解析
                If D_UREG_GET_SUBPOS() = "0" Then Exit For
                ' The index is recorded for both left and right clicks. A right click does nothing
                ' more.
                M_PKEY_SEL = iX

                If e.Button = MouseButtons.Left Then
                    '' 左
                    If btnNEBKEY(iX).Text = "" Then Exit For
                    '' 小計値引
                    If INPUT_SHONEBI_CODE(M_PSET91_TB(iX).D0050) = False Then Exit For
                    KINGAKU_KEISAN()
                    Call GAMEN_HYOUJI(0)
                    Exit For
                Else
                    '' 右
                End If
            End If
        Next
    End Sub

    '------------------------------------------------------
    '小計値引解除
    '小計値引＆商品個別値引
    '------------------------------------------------------
    Private Sub btnSNEB_CANCEL_Click(sender As Object, e As EventArgs)

        Dim i As Integer


        ' Focus returns to the input box and the status message is cleared first. This button has
        ' no mode or busy check, unlike the discount keys.
        txtINDATA.Focus()
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' Every SNEBKEY entry from 0 to SNEBKEY_CNT-1 has SIYO, IDAT and NKIN zeroed. No
        ' confirmation is asked.
        For i = 0 To SNEBKEY_CNT - 1
            SNEBKEY(i).SIYO = 0
            SNEBKEY(i).IDAT = 0
            SNEBKEY(i).NKIN = 0
        Next i

        DISP_ERRMSG("小計値引を解除しました。", "Error")
        ' Recalculates and redraws after the message, so the totals are computed from the zeroed
        ' entries.
        Call KINGAKU_KEISAN()
        Call GAMEN_HYOUJI(0)
    End Sub
End Class
