' Partial form class that reloads a stored sale into the shared buffers (URIAGE_MAIN,
' URIAGE_MEISAI, TORIKEY, TNEBKEY, NYUKIN_KNJA_TB) for return, cancellation, reprint and
' credit-sale work. Every child screen is opened the same way: the screen name is put in
' SYS_BLACKBACK_FORM, a frm01BACKFORM is shown modally, and the result is read back from globals
' such as frm15HENPIN_RET or frm92KAKUNIN_STS. The two load functions read the header from D_URIF,
' so D_URIF must already hold the chosen receipt when they are called. They then fill the detail
' and discount tables through D_UTRI_GET, D_UMEI_GET and D_UNEB_GET. Most entry points check
' SOUSA_KENGEN_CHECK first and restore SYS_TANTOU from SYS_TANTOU_BACK when they finish normally.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every loader succeeds and no exception occurs. The header comes from
    ''' D_URIF, and when FLAG2 is "1" the amount fields are then sign-flipped so that a cancellation
    ''' totals as a negative sale.
    ''' </summary>
    Private Function TORIKESHI_DATA_LOAD() As Boolean
        ' Starts as False so that each early Exit Function and the Catch path report failure.
        TORIKESHI_DATA_LOAD = False

        Try
            ' The receipt number is taken from the value left by the frm14 cancellation screen.
            URIAGE_MAIN.DELNO = frm14TORIKESHI_RESNO                    'レシート番号
            URIAGE_MAIN.FLAG2 = D_URIF.D0070                            '精算フラグ
            URIAGE_MAIN.KINTR = D_URIF.D0430                            '売上額
            URIAGE_MAIN.KCODE = D_URIF.D0200                            '個人
            URIAGE_MAIN.CPNT1 = D_URIF.D0210                            '個人ポイント
            URIAGE_MAIN.CPNT2 = D_URIF.D0220                            '施設ポイント
            URIAGE_MAIN.CPNT3 = D_URIF.D0230                            '補助ポイント
            URIAGE_MEISAI(0).D1040 = D_URIF.D1040                       '診療年月
            URIAGE_MAIN.SSETU = D_URIF.D1010
            ' A code of 0 skips the facility lookup. If the lookup fails, KAKE_SSET still gets the
            ' code with a fixed name text, so the screen keeps the code even without a master
            ' record.
            If D_URIF.D1010 <> 0 Then
                If M_SSET_GET(D_URIF.D1010) = False Then
                    KAKE_SSET.D0010 = D_URIF.D1010
                    KAKE_SSET.D0020 = "??????????"
                Else
                    KAKE_SSET = M_SSET
                End If
            End If
            ' This is the same pattern for the patient master, with an empty second key. KAKE_KNJA
            ' is left untouched when D1020 is 0.
            If D_URIF.D1020 <> 0 Then
                If DM_KNJA_GET(D_URIF.D1020, "") = False Then
                    KAKE_KNJA.D0010 = D_URIF.D1020
                    KAKE_KNJA.D0030 = "??????????"
                Else
                    KAKE_KNJA = DM_KNJA
                End If
            End If
            ' The three loaders get only the receipt number plus two empty strings, whereas
            ' HENPIN_DATA_LOAD also passes D0010 and D0020. The first loader that fails ends the
            ' function with False.
            If D_UTRI_GET(D_URIF.D0030, "", "") = False Then Exit Function
            If D_UMEI_GET(D_URIF.D0030, "", "") = False Then Exit Function     '明細ファイル取得
            If D_UNEB_GET(D_URIF.D0030, "", "") = False Then Exit Function     '値引ファイル取得
            ' Builds one NYUKIN_KNJA_TB row per detail line, growing the array by one on each pass
            ' and marking each row as selected. SSETU, KANJA, KEIYM and SEIYM are overwritten on
            ' each pass, so afterwards they hold the last line's values. With zero lines the loop
            ' does not run, the count becomes 0, and SSETU keeps the header value from D1010.
            For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                ReDim Preserve NYUKIN_KNJA_TB(i)
                NYUKIN_KNJA_TB(i).D0010 = URIAGE_MEISAI(i).D1020
                NYUKIN_KNJA_TB(i).D0030 = URIAGE_MEISAI(i).RCNAM
                NYUKIN_KNJA_TB(i).売掛残高 = URIAGE_MEISAI(i).D1060
                NYUKIN_KNJA_TB(i).SELKBN = "1"                      '決定フラグ
                URIAGE_MAIN.SSETU = URIAGE_MEISAI(i).D1010
                URIAGE_MAIN.KANJA = URIAGE_MEISAI(i).D1020
                URIAGE_MAIN.KEIYM = URIAGE_MEISAI(i).D1030
                URIAGE_MAIN.SEIYM = URIAGE_MEISAI(i).D1040
            Next
            NYUKIN_KNJA_CNT = URIAGE_MEISAI_CNT
            ' Cancelling a sale that was itself a return flips it back. For example, KINTR 1500
            ' becomes -1500 and CPNT2 20 becomes -20. CPNT1 is left as loaded.
            If URIAGE_MAIN.FLAG2 = "1" Then
                URIAGE_MAIN.KINTR = URIAGE_MAIN.KINTR * -1
                URIAGE_MAIN.CPNT2 = URIAGE_MAIN.CPNT2 * -1
                URIAGE_MAIN.CPNT3 = URIAGE_MAIN.CPNT3 * -1
                ' Only tender-key entries with SIYO = 1 have SKIN negated; unused entries keep
                ' their stored amounts.
                For i As Integer = 0 To TORIKEY_CNT - 1
                    If TORIKEY(i).SIYO = 1 Then                     '2017.02.20
                        TORIKEY(i).SKIN = TORIKEY(i).SKIN * -1      '2017.02.20
                    End If                                          '2017.02.20
                Next
                ' Negates eight amount fields on every detail line: quantity-like D0080, price,
                ' tax, discount and the other stored sums.
                For i As Integer = 0 To URIAGE_MEISAI_CNT - 1
                    URIAGE_MEISAI(i).D0080 = URIAGE_MEISAI(i).D0080 * -1
                    URIAGE_MEISAI(i).KINGK = URIAGE_MEISAI(i).KINGK * -1
                    URIAGE_MEISAI(i).INTAX = URIAGE_MEISAI(i).INTAX * -1
                    URIAGE_MEISAI(i).NEBKN = URIAGE_MEISAI(i).NEBKN * -1
                    URIAGE_MEISAI(i).MIXNE = URIAGE_MEISAI(i).MIXNE * -1
                    URIAGE_MEISAI(i).D1110 = URIAGE_MEISAI(i).D1110 * -1
                    URIAGE_MEISAI(i).D1180 = URIAGE_MEISAI(i).D1180 * -1
                    URIAGE_MEISAI(i).D1190 = URIAGE_MEISAI(i).D1190 * -1
                Next
                ' Discount-key amounts are negated only for entries with SIYO = 1, matching the
                ' tender-key rule above.
                For i As Integer = 0 To TNEBKEY_CNT - 1
                    If TNEBKEY(i).SIYO = 1 Then                     '2017.02.20
                        TNEBKEY(i).NKIN = TNEBKEY(i).NKIN * -1      '2017.02.20
                    End If                                          '2017.02.20
                Next
            End If
            TORIKESHI_DATA_LOAD = True
        Catch ex As Exception
            ' The error is reported with the form and method name, and the function still returns
            ' False.
            ERROR_MESSAGE(Me.Name, "TORIKESHI_DATA_LOAD", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Switches the form into return/refund entry mode after permission check 3. FLAG2 is set to
    ''' "1" here, which is the value that the load routines and KINOU_HENPIN_IKKATSU test before
    ''' negating amounts.
    ''' </summary>
    Private Sub KINOU_HENPIN_TOUROKU()
        Try
            If SOUSA_KENGEN_CHECK(3) = False Then Exit Sub
            ' This flag is also set by KINOU_HENPIN_IKKATSU, which clears it on exit. This method
            ' only sets it.
            SYS_SUBDSPLAY_TORIKKESHI = "1"
            lblMODE.Text = "返品・返金"
            lblMODE.ForeColor = Color.White
            lblMODE.BackColor = Color.Red
            URIAGE_MAIN.FLAG1 = "0"
            URIAGE_MAIN.FLAG2 = "1"
            URIAGE_MAIN.FLAG3 = "0"
            URIAGE_MAIN.FLAG4 = "0"
            ' Recolours every detail column header at once through MEISAI_HEADER_SET.
            MEISAI_HEADER_SET(Color.LightPink)                                  '2017.12.02
            lblGOUKEI_H.Text = "ご 返 金 額"                                    '2017.12.02
            lblGOUKEI_H.BackColor = Color.Red                                   '2018.07.19
            lblZNGAKU_H.Text = "ご 返 金 残 額"                                 '2017.12.02
            lblZNGAKU_H.BackColor = Color.LightPink                             '2017.12.02
            lblZNGAKU_H.ForeColor = Color.Black                                 '2018.07.19
            '-- 2018.01.02 --------------------------------------------------------------------------------
            lblPointTaisyo_H.BackColor = Color.Red
            lblPointRitsu_H.BackColor = Color.Red
            lblPointFuyo_H.BackColor = Color.Red
            lblPointRaiten_H.BackColor = Color.Red
            lblPointTotal_H.BackColor = Color.Red
            '-------------------------------------------------------------------------------------------
            KUNOU_KEY_HYOUJI(1)
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_HENPIN_TOUROKU", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets BackColor on the nine detail column headers plus the three tax and two discount
    ''' headers. No other property is changed, so callers set text and ForeColor themselves.
    ''' </summary>
    Private Sub MEISAI_HEADER_SET(ByVal HEADER_COLOR As Color)
        lblHEADER1.BackColor = HEADER_COLOR
        lblHEADER2.BackColor = HEADER_COLOR
        lblHEADER3.BackColor = HEADER_COLOR
        lblHEADER4.BackColor = HEADER_COLOR
        lblHEADER5.BackColor = HEADER_COLOR
        lblHEADER6.BackColor = HEADER_COLOR
        lblHEADER7.BackColor = HEADER_COLOR
        lblHEADER8.BackColor = HEADER_COLOR
        lblHEADER9.BackColor = HEADER_COLOR
        lblTAX1_H.BackColor = HEADER_COLOR
        lblTAX2_H.BackColor = HEADER_COLOR
        lblTAX3_H.BackColor = HEADER_COLOR
        lblNEB1_H.BackColor = HEADER_COLOR
        lblNEB2_H.BackColor = HEADER_COLOR
    End Sub
    '----------------------------------------------------------------------------------------
    '機能：売上伝票返品
    '----------------------------------------------------------------------------------------
    Private Sub KINOU_HENPIN_IKKATSU()

        ' Full-receipt return. The frm15 screen picks a receipt and HENPIN_DATA_LOAD fills the
        ' buffers. Receipts with D0060 "3" or "4" go to the deposit screen; any other receipt is
        ' shown and confirmed through frm92. It is then passed to HENKIN_RENKEI(2), printed and
        ' registered. The buffer clear and redraw at the end run after confirmation, refusal or
        ' cancellation, and also when the permission check fails.
        Try
            If SOUSA_KENGEN_CHECK(3) = True Then
                SYS_BLACKBACK_FORM = "frm15返品"                             'フォーム名
                SYS_FORM_NAME_KUBUN = "返品・返金"
                Dim frmDLG As New frm01BACKFORM
                'ユーザーコントロールのインスタンスを生成
                Call frmDLG.ShowDialog()                                 '子画面表示
                ' Leaving here skips the buffer clear and the SYS_TANTOU restore at the end of the
                ' method.
                If frm15HENPIN_RET <> "OK" Then Exit Sub
                ' A load failure shows a message and also exits before the clear at the end.
                If HENPIN_DATA_LOAD() = False Then
                    DISP_ERRMSG("返品レシートの読込みに失敗しました。", "Error")
                    Exit Sub
                End If
                ' Receipts whose D0060 is "3" or "4" are handed to frm30 with that code as
                ' SYS_MODE. This path restores SYS_TANTOU but returns without clearing the sale
                ' buffer.
                Select Case D_URIF.D0060
                    Case "3", "4"
                        SYS_MODE = D_URIF.D0060
                        SYS_NYUSYUKIN_TORIKESHI = 2
                        SYS_BLACKBACK_FORM = "frm30入出金登録"
                        Dim frmDLG2 As New frm01BACKFORM
                        'ユーザーコントロールのインスタンスを生成
                        Call frmDLG2.ShowDialog()                                 '子画面表示
                        SYS_TANTOU = SYS_TANTOU_BACK
                        Exit Sub
                    Case Else
                        SYS_SUBDSPLAY_TORIKKESHI = "1"
                        ' Format pads the receipt number to four digits, so 12 shows as 0012.
                        lblHEAD3.Text = "ﾚｼｰﾄ番号　：　" & Format(D_URIF.D0030, "0000")
                        lblMODE.Text = "一括返品"
                        lblMODE.ForeColor = Color.White
                        lblMODE.BackColor = Color.Red
                        ' Resetting the selected row to -1 before each redraw stops GAMEN_HYOUJI
                        ' from highlighting a stale line.
                        intSEL_MEISAI = -1
                        Call GAMEN_HYOUJI(0)
                        Call KINGAKU_KEISAN()
                        ' The points are reloaded from D_URIF after KINGAKU_KEISAN and negated
                        ' when the loaded FLAG2 is "1", so a stored 30 shows as -30.
                        URIAGE_MAIN.CPNT2 = D_URIF.D0220
                        URIAGE_MAIN.CPNT3 = D_URIF.D0230
                        If URIAGE_MAIN.FLAG2 = "1" Then
                            URIAGE_MAIN.CPNT2 = URIAGE_MAIN.CPNT2 * -1
                            URIAGE_MAIN.CPNT3 = URIAGE_MAIN.CPNT3 * -1
                        End If
                        intSEL_MEISAI = -1
                        Call GAMEN_HYOUJI(0)
                        ' The confirmation screen is configured through globals, and its answer
                        ' comes back in frm92KAKUNIN_STS.
                        frm92KAKUNIN_DEFAULT = "YES"
                        frm92KAKUNIN_TITLE = "確認"
                        frm92KAKUNIN_MSG1 = "このレシートを一括返品しますか？"
                        frm92KAKUNIN_MSG2 = ""
                        frm92KAKUNIN_MSG3 = ""
                        '2017.10.25
                        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                        Dim frmDLG1 As New frm01BACKFORM
                        'ユーザーコントロールのインスタンスを生成
                        Call frmDLG1.ShowDialog()                                 '子画面表示
                        '2017.10.25
                        '2015.06.01 START ---------------------------------------------------------
                        If frm92KAKUNIN_STS = "YES" Then
                            ' Repaints the form before HENKIN_RENKEI runs, so the screen shows the
                            ' loaded receipt during that call.
                            Me.Refresh()    '2017.07.18

                            ' Registration goes ahead for any result other than "CANCEL".
                            If HENKIN_RENKEI(2) <> "CANCEL" Then
                                URIAGE_MAIN.TANTO = SYS_TANTOU.D0010
                                ' FLAG2 and FLAG4 are forced to "1" whatever was loaded, which
                                ' marks the new record as a return.
                                URIAGE_MAIN.FLAG2 = "1"
                                URIAGE_MAIN.FLAG4 = "1"
                                ' The link to the original receipt joins D0010, D0020 and D0030,
                                ' with D0030 padded to four digits, so 7 becomes 0007.
                                URIAGE_MAIN.HENNO = D_URIF.D0010 & D_URIF.D0020 & D_URIF.D0030.ToString("D4")
                                ' The receipt prints before URIAGE_DATA_TOUROKU runs, so it prints
                                ' even if registration fails. A failure is only recorded in the
                                ' SYS_MSTDB globals, not shown here.
                                URIAGE_RECEIPT_PRINT("")
                                If URIAGE_DATA_TOUROKU() = False Then
                                    SYS_MSTDB_KOUSIN_ERR = True
                                    SYS_MSTDB_ERR_MSG1 = "売上データ更新エラー"
                                    SYS_MSTDB_ERR_MSG2 = MSTDB_EX_MSG
                                End If
                            End If
                        End If
                End Select
            End If
            ' Clears the sale buffer with mode 0, then recomputes and redraws so the form returns
            ' to an empty sale.
            Call URIAGE_BUFF_CLEAR(0)
            Call KINGAKU_KEISAN()
            Call GAMEN_HYOUJI(0)
            ' END ------------------------------------------------------------------------------------------

            SYS_TANTOU = SYS_TANTOU_BACK
            ' Clears the mode flag that was set for the display of the receipt being returned.
            SYS_SUBDSPLAY_TORIKKESHI = ""
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_HENPIN_IKKATSU", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a receipt for return. It copies more header fields than TORIKESHI_DATA_LOAD (date, the
    ''' three sales amounts, patient, months and return class) and passes D0010 and D0020 to the
    ''' loaders as extra keys. No amounts are sign-flipped here.
    ''' </summary>
    Private Function HENPIN_DATA_LOAD() As Boolean
        HENPIN_DATA_LOAD = False

        Try
            URIAGE_MAIN.EDATE = D_URIF.D0010                            '登録日付
            URIAGE_MAIN.FLAG2 = D_URIF.D0070                            '精算フラグ
            URIAGE_MAIN.KCODE = D_URIF.D0200                            '個人
            URIAGE_MAIN.CPNT1 = D_URIF.D0210                            '個人ポイント
            URIAGE_MAIN.CPNT2 = D_URIF.D0220                            '施設ポイント
            URIAGE_MAIN.CPNT3 = D_URIF.D0230                            '補助ポイント
            URIAGE_MAIN.URIA1 = D_URIF.D0300                            '掛売額
            URIAGE_MAIN.URIA2 = D_URIF.D0350                            '売掛金
            URIAGE_MAIN.URIA3 = D_URIF.D0400                            '現金売上
            URIAGE_MAIN.SSETU = D_URIF.D1010                            '施設コード
            URIAGE_MAIN.KANJA = D_URIF.D1020                            '患者
            URIAGE_MAIN.KEIYM = D_URIF.D1030                            '計上年月
            URIAGE_MAIN.SEIYM = D_URIF.D1040                            '診療年月
            URIAGE_MAIN.HENKB = D_URIF.D1050                            '返品区分
            If D_UTRI_GET(D_URIF.D0030, D_URIF.D0010, D_URIF.D0020) = False Then Exit Function
            ' Runs after D_UTRI_GET has filled TORIKEY. Only the first entry with CODE 9 and SIYO
            ' 1 gets KAKO = 1, and the loop stops there.
            For i As Integer = 0 To TORIKEY_CNT - 1
                If TORIKEY(i).CODE = 9 Then
                    If TORIKEY(i).SIYO = 1 Then
                        TORIKEY(i).KAKO = 1
                        Exit For
                    End If
                End If
            Next
            If D_UMEI_GET(D_URIF.D0030, D_URIF.D0010, D_URIF.D0020) = False Then Exit Function      '明細ファイル取得
            If D_UNEB_GET(D_URIF.D0030, D_URIF.D0010, D_URIF.D0020) = False Then Exit Function      '値引ファイル取得
            ' Parses as (D1010 = 0) = False, so the lookup runs only for a nonzero facility code.
            ' On a failed lookup KAKE_SSET keeps whatever it held before.
            If D_URIF.D1010 = 0 = False Then
                If M_SSET_GET(D_URIF.D1010) = True Then KAKE_SSET = M_SSET
            End If
            HENPIN_DATA_LOAD = True

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "HENPIN_DATA_LOAD", ex.Message)
        End Try
    End Function
    '機能：再印刷
    '----------------------------------------------------------------------------------------
    Private Sub KINOU_REPRINT()

        ' Reprints a stored receipt. D_REPR_GET loads copy 0 into REP_DATA, which is copied to
        ' PRT_DATA and printed. Copies 1, 2 and 3 are then tried in a nested chain, and each gets
        ' a suffix on its first line. The chain stops at the first copy that fails to load or has
        ' no lines.
        Try
            If SOUSA_KENGEN_CHECK(4) = False Then Exit Sub
            Dim strCTYPE As String

            SYS_BLACKBACK_FORM = "frm21レシート再印刷"                             'フォーム名
            Dim frmDLG As New frm01BACKFORM
            'ユーザーコントロールのインスタンスを生成
            Call frmDLG.ShowDialog()                                 '子画面表示
            If frm21レシート再印刷_RET <> "OK" Then Exit Sub
            ' A failed read and an empty result show the same message.
            If D_REPR_GET(frm21レシートNo, 0) = False Then
                DISP_ERRMSG("レシートの保存データがありません", "Error")
                Exit Sub
            End If
            If REP_DATA_COUNT = 0 Then
                DISP_ERRMSG("レシートの保存データがありません", "Error")
                Exit Sub
            End If
            PRT_DATA_COUNT = REP_DATA_COUNT
            For i As Integer = 0 To REP_DATA_COUNT - 1
                strCTYPE = REP_DATA(i).PRTTXT
                ' Takes the last 11 characters and compares their first six with the
                ' receipt-number label. On a match, the line's first character is dropped and "R"
                ' is appended, keeping its length; for example, 20 characters become 19 plus R.
                ' This applies only to copy 0.
                If Mid(Microsoft.VisualBasic.Right(strCTYPE, 11), 1, 6) = "ﾚｼｰﾄNo" Then
                    REP_DATA(i).PRTTXT = Microsoft.VisualBasic.Right(strCTYPE, strCTYPE.Length - 1) & "R"
                End If
                ' PRT_DATA_COUNT was set to REP_DATA_COUNT above, so PRINTER_PRINT reads exactly
                ' the rows copied here.
                PRT_DATA(i) = REP_DATA(i)
            Next
            Call PRINTER_PRINT("", "9", 0)                                       'レシート印刷
            If D_REPR_GET(frm21レシートNo, 1) = True Then
                If REP_DATA_COUNT > 0 Then
                    PRT_DATA_COUNT = REP_DATA_COUNT
                    ' The reissue mark is appended to the first line only; later copies repeat
                    ' this step.
                    REP_DATA(0).PRTTXT &= "（再発行）"
                    For i As Integer = 0 To REP_DATA_COUNT - 1
                        PRT_DATA(i) = REP_DATA(i)
                    Next
                    Call PRINTER_PRINT("", "9", 0)                                       'レシート印刷
                    If D_REPR_GET(frm21レシートNo, 2) = True Then
                        If REP_DATA_COUNT > 0 Then
                            PRT_DATA_COUNT = REP_DATA_COUNT
                            REP_DATA(0).PRTTXT &= "（再発行）"
                            For i As Integer = 0 To REP_DATA_COUNT - 1
                                PRT_DATA(i) = REP_DATA(i)
                            Next
                            Call PRINTER_PRINT("", "9", 0)                                       'レシート印刷
                            If D_REPR_GET(frm21レシートNo, 3) = True Then
                                If REP_DATA_COUNT > 0 Then
                                    PRT_DATA_COUNT = REP_DATA_COUNT
                                    REP_DATA(0).PRTTXT &= "（再発行）"
                                    For i As Integer = 0 To REP_DATA_COUNT - 1
                                        PRT_DATA(i) = REP_DATA(i)
                                    Next
                                    Call PRINTER_PRINT("", "9", 0)                                       'レシート印刷
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Reached only when the first copy printed; the earlier exits leave SYS_TANTOU
            ' unchanged.
            SYS_TANTOU = SYS_TANTOU_BACK
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_REPRINT", ex.Message)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------
    '機能：領収書発行
    '----------------------------------------------------------------------------------------
    Private Sub KINOU_RYOSYUSYO()

        ' Opens the frm17 screen after permission check 4. Nothing is read back from it;
        ' SYS_TANTOU is restored afterwards.
        Try
            If SOUSA_KENGEN_CHECK(4) = False Then Exit Sub
            SYS_BLACKBACK_FORM = "frm17領収書"
            Dim frmDLG As New frm01BACKFORM
            'ユーザーコントロールのインスタンスを生成
            Call frmDLG.ShowDialog()                                 '子画面表示
            SYS_TANTOU = SYS_TANTOU_BACK
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_RYOSYUSYO", ex.Message)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------
    '機能：仮払金精算
    '----------------------------------------------------------------------------------------
    Private Sub KARIBARAI_SEISAN()

        ' Opens the frm31 screen after permission check 2 and restores SYS_TANTOU when it closes.
        Try
            If SOUSA_KENGEN_CHECK(2) = False Then Exit Sub                 '操作権限チェック
            SYS_BLACKBACK_FORM = "frm31仮払金精算"
            Dim frmDLG As New frm01BACKFORM
            'ユーザーコントロールのインスタンスを生成
            Call frmDLG.ShowDialog()                                 '子画面表示
            SYS_TANTOU = SYS_TANTOU_BACK
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_RYOSYUSYO", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a credit sale. After permission check 1, the facility and patient chosen in frm11 are
    ''' copied into URIAGE_MAIN and shown in the header labels. The function keys are then switched
    ''' according to the current mode.
    ''' </summary>
    Private Sub URIKAKE_URIAGE()

        Try
            If SOUSA_KENGEN_CHECK(1) = False Then Exit Sub                 '操作権限チェック
            ' When system setting 18's PARA1 is "1" or "2", the operator name is shown and
            ' SYS_TANTOU_INPUT is set to 1. A cancelled selection resets it to 0 below.
            If M_SYSF_TB(18).PARA1 = "1" Or M_SYSF_TB(18).PARA1 = "2" Then
                lblHEAD4.Text = "操作担当：" & SYS_TANTOU.D0020
                SYS_TANTOU_INPUT = 1
            End If
            ' The code is zeroed before the dialog, so a value above 0 afterwards means a facility
            ' was chosen. Otherwise the operator line is cleared.
            KAKE_SSET.D0010 = 0
            SYS_BLACKBACK_FORM = "frm11売掛_施設"                                          'フォーム名
            SYS_KAKE_MODE = "売上"                              '203.08.18
            Dim frmDLG As New frm01BACKFORM
            'ユーザーコントロールのインスタンスを生成
            Call frmDLG.ShowDialog()                                 '子画面表示
            If KAKE_SSET.D0010 > 0 Then
                URIAGE_MAIN.SSETU = KAKE_SSET.D0010
                URIAGE_MAIN.SNAME = KAKE_SSET.D0020
                URIAGE_MAIN.SSKB1 = KAKE_SSET.D0070                                         '施設タイプ
                ' When the facility's D0120 is "1", the patient is copied without a personal code
                ' and with 0 points. Otherwise the personal code and points come from KAKE_KNJA,
                ' and the points line is written only when that code is non-empty; if it is empty,
                ' lblHEAD3 keeps its previous text.
                If KAKE_SSET.D0120 = "1" Then                                  '施設純売上用
                    URIAGE_MAIN.KANJA = KAKE_KNJA.D0010                       '患者ID
                    URIAGE_MAIN.KNAME = KAKE_KNJA.D0030                        '患者名
                    URIAGE_MAIN.KCODE = ""           '個人コード
                    URIAGE_MAIN.CPNT1 = 0                               '個人ポイント
                    lblHEAD1.Text = "個人：" & URIAGE_MAIN.KANJA & " 個人・法人購入"
                    lblHEAD2.Text = "施設：" & URIAGE_MAIN.SNAME
                    lblHEAD3.Text = ""
                Else                                                    '----- 2016.02.10
                    URIAGE_MAIN.KANJA = KAKE_KNJA.D0010                       '患者ID
                    URIAGE_MAIN.KNAME = KAKE_KNJA.D0030                        '患者名
                    URIAGE_MAIN.KCODE = KAKE_KNJA.D0160           '個人コード
                    URIAGE_MAIN.CPNT1 = KAKE_KNJA.D0130                               '個人ポイント
                    lblHEAD1.Text = "患者：" & URIAGE_MAIN.KANJA & " " & URIAGE_MAIN.KNAME
                    lblHEAD2.Text = "施設：" & URIAGE_MAIN.SNAME
                    If KAKE_KNJA.D0160 <> "" Then
                        lblHEAD3.Text = "ポイント： " & URIAGE_MAIN.CPNT1 & " P"
                    End If                                                '----- 2016.02.10
                End If
                ' Key layout 6 is used while the mode label reads 見積作成, and layout 4 otherwise.
                If lblMODE.Text = "見積作成" Then
                    Call KUNOU_KEY_HYOUJI(6)
                Else
                    Call KUNOU_KEY_HYOUJI(4)
                End If
            Else
                lblHEAD4.Text = ""
                SYS_TANTOU_INPUT = 0
            End If
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "KINOU_RYOSYUSYO", ex.Message)
        End Try
    End Sub


End Class
