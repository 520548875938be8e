' Drives the function-key panel of the sales-entry form. KUNOU_KEY_HYOUJI chooses a 39-character
' on/off string from the screen state and the M_SYSF_TB settings, and colours btnKINOU(0..38) from
' it. btnKINOU_Click finds the pressed button by index, ignores greyed or unlabelled ones, and
' dispatches on index+1. KEYBORD_HYOUJI and the cancel handlers pass their input and output
' through shared globals (SYS_TENKEY_*, frm92KAKUNIN_*) around a modal frm01BACKFORM, so those
' globals must be set before ShowDialog and read only after it returns.
Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

#Region "ブラック画面の戻る処理"
    '----------------------------------------------------------------------
    '　機能　：　「点検へ戻る」キーのクリック時の処理
    '
    '　返り値：　なし
    '
    '　機能説明：
    '----------------------------------------------------------------------
    Private Sub btnHRAI_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHRAI_CANCEL.Click
        ' メニューに戻るボタン

        frm92KAKUNIN_DEFAULT = "YES"    'デフォールトセット
        ' The confirmation text is passed through shared frm92KAKUNIN_* globals rather than
        ' parameters, so all four must be reset here; otherwise text left over from an earlier
        ' dialog would show.
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "登録中の支払金額を中止しますか？"
        frm92KAKUNIN_MSG2 = ""
        frm92KAKUNIN_MSG3 = ""

        ' The dialog to open is named in SYS_BLACKBACK_FORM before the modal backdrop is shown.
        ' ShowDialog blocks, so frm92KAKUNIN_STS is read only after the user has answered.
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"
        Dim frmBACK As New frm01BACKFORM
        frmBACK.ShowDialog()
        If frm92KAKUNIN_STS = "YES" Then
            ' On YES, the header fields of URIAGE_MAIN and both header labels are cleared, and
            ' every TORIKEY entry from 0 to TORIKEY_CNT-1 has its flag and amounts zeroed.
            URIAGE_MAIN.SSETU = 0
            URIAGE_MAIN.SNAME = ""
            URIAGE_MAIN.KANJA = 0
            URIAGE_MAIN.KNAME = ""
            lblHEAD1.Text = ""
            lblHEAD2.Text = ""
            For I = 0 To TORIKEY_CNT - 1
                TORIKEY(I).SIYO = "0"
                TORIKEY(I).SKIN = 0
                TORIKEY(I).TURI = 0
            Next

            '売上バッファークリア
            Call URIAGE_BUFF_CLEAR(0)
            '今回の金額を表示する
            KINGAKU_KEISAN()
            ' The order matters: the buffer is cleared first, the totals are recomputed from the
            ' cleared data, and only then is the screen redrawn in state 0.
            GAMEN_HYOUJI(0)
        End If

    End Sub
    ''' <summary>
    ''' The second cancel button reuses the same handler, so both go through the same confirmation
    ''' and reset.
    ''' </summary>
    Private Sub btnHRAI_CANCEL2_Click(sender As Object, e As EventArgs) Handles btnHRAI_CANCEL2.Click
        Call btnHRAI_CANCEL_Click(sender, e)
    End Sub


#End Region
    ''' <summary>
    ''' KUBUN is the screen state (0 initial, 1 sales, 2 discount, 3 paid, 4 refund, 5 after the
    ''' point key, 6 item registration, 7 receipt, 8 order). Character n of DISP_BIT controls
    ''' btnKINOU(n-1): "1" gives its normal colours and "0" gives LightGray, which btnKINOU_Click
    ''' treats as disabled.
    ''' </summary>
    Private Sub KUNOU_KEY_HYOUJI(KUBUN As Integer)
        Dim DISP_BIT As String

        Call DISP_GUID()

        DISP_BIT = ""

        ' DATA_FLG becomes 1 as soon as any row with DELFG "0" exists. D0050_FLG becomes 1 only
        ' when such a row has D0050 = 999, and the loop stops at that row; DATA_FLG is already 1
        ' by then.
        Dim DATA_FLG As Integer '1:一行でもデータがある状態
        Dim D0050_FLG As Integer '1:一行でもD0050に値を保管している状態

        DATA_FLG = 0
        D0050_FLG = 0
        For I = 0 To URIAGE_MEISAI_CNT - 1
            If URIAGE_MEISAI(I).DELFG = "0" Then
                DATA_FLG = 1
                '最終行がテンキーの合計行である場合
                If URIAGE_MEISAI(I).D0050 = 999 Then
                    D0050_FLG = 1
                    Exit For
                End If
            End If
        Next
        Select Case KUBUN
            Case 0 '初期
                ' The four strings differ only at characters 29 and 30 (buttons 29 and 30): "10"
                ' when M_SYSF_TB(68) is "1", "01" when M_SYSF_TB(75) is 1 to 3, "11" in the third
                ' branch, and "00" otherwise. The tests run in order and the first match wins.
                If M_SYSF_TB(68).PARA1 = "1" Then
                    '釣銭機オンライン対応の場合
                    DISP_BIT = "101100100111111111111111111110001000001"
                ElseIf M_SYSF_TB(75).PARA1 = "1" Or M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                    'キャッシュレス オフライン対応の場合
                    DISP_BIT = "101100100111111111111111111101001000001"
                ElseIf M_SYSF_TB(68).PARA1 = "1" And (M_SYSF_TB(75).PARA1 = "1" Or M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3") Then
                    '釣銭機オンライン対応　＆　キャッシュレス オフライン対応の場合
                    DISP_BIT = "101100100111111111111111111111001000001"
                Else
                    '上記以外
                    DISP_BIT = "101100100111111111111111111100001000001"
                End If
            ' In refund mode the first character is "0", so button 1 is greyed. With a stored 999
            ' row, character 19 becomes "0" ("…111010…" becomes "…011010…"), which greys button
            ' 19.
            Case 1 '売上
                If lblMODE.Text = "返品・返金" Then
                    DISP_BIT = "011111111000000000111010000000000000000"
                ElseIf D0050_FLG = 0 Then  'D0050に値を保管していない
                    DISP_BIT = "111111111000000000111010000000000000000"
                Else  'D0050に値を保管している
                    DISP_BIT = "111111111000000000011010000000000000000"
                End If
            ' Discount state leaves only buttons 3, 8, 9 and 23 lit; paid state leaves only button
            ' 9.
            Case 2 '値引
                DISP_BIT = "001000011000000000000010000000000000000"
            Case 3 '支払
                DISP_BIT = "000000001000000000000000000000000000000"
            Case 4 '返金
                ' The two strings differ only at character 9, so button 9 is lit only when at
                ' least one live detail row exists.
                If DATA_FLG = 0 Then
                    DISP_BIT = "110111110000000000001010000000000000000"
                Else
                    DISP_BIT = "110111111000000000001010000000000000000"
                End If
            Case 5 'ポイントキー押下後
                DISP_BIT = "110111110000000000011010000000000000000"
            Case 6 '商品登録
                ' M_SYSF_TB(1).PARA2 of "4" or "1" decides only the first character, that is,
                ' whether button 1 stays usable during item registration.
                If M_SYSF_TB(1).PARA2 = "4" Or M_SYSF_TB(1).PARA2 = "1" Then
                    DISP_BIT = "111111111000000000100000000000000000000"
                Else
                    DISP_BIT = "011111111000000000100000000000000000000"
                End If
            ' KUBUN 7 has no case here, so DISP_BIT stays "" and the colour loop greys every
            ' button.
            Case 8 'ｵｰﾀﾞｰ承り(未収計上)
                DISP_BIT = "101100100111111111111111111001000000001"
        End Select

        'ｷｬｯｼｭﾚｽの場合
        If M_SYSF_TB(18).PARA1 = "1" Or M_SYSF_TB(18).PARA1 = "2" Then
            btnKINOU12.Text = "担当者"
            btnKINOU12.BackColor = Color.MidnightBlue
            btnKINOU12.ForeColor = Color.White
            btnKINOU12.Image = Nothing
        Else
            btnKINOU12.Text = "　　　電卓"
            btnKINOU12.BackColor = Color.White
            btnKINOU12.ForeColor = Color.Black
        End If

        ' Mid returns "" past the end of the string, so any position beyond DISP_BIT's length is
        ' greyed. A 39-character string covers every button.
        For I = 0 To 38
            If Mid(DISP_BIT, I + 1, 1) = "1" Then
                btnKINOU(I).BackColor = KINOU_BACK_COLOR(I)
                btnKINOU(I).ForeColor = KINOU_FORE_COLOR(I)
            Else
                btnKINOU(I).BackColor = Color.LightGray
                btnKINOU(I).ForeColor = Color.DimGray
            End If
        Next
        '表示可能な画面ボタン配置
        Select Case KUBUN
            ' This second Select runs after the colour loop, so any BackColor or ForeColor it sets
            ' overrides what the bit string gave that button.
            Case 0 '初期
                btnKINOU07.Text = "トップ画面" & vbNewLine & "に戻る"
                btnKINOU07.BackColor = Color.MidnightBlue
                btnKINOU07.ForeColor = Color.White
                btnKINOU09.Text = "お支払へ"

                ' M_SYSF_TB(221).PARA1 = "1" turns on the point feature. The panel is shown and
                ' button 20 gets a label; otherwise the empty label makes btnKINOU_Click ignore
                ' button 20.
                If M_SYSF_TB(221).PARA1 = "1" Then 'dranoNor_ポイント可能の場合
                    btnKINOU20.Text = "ポイント" & vbNewLine & "会員検索"
                    pnlPOINT.Visible = True
                    lblPointTaisyo.Left = 0
                Else
                    btnKINOU20.Text = ""
                    pnlPOINT.Visible = False
                End If
                '釣銭機オンライン対応の場合
                If M_SYSF_TB(68).PARA1 = "1" Then
                    ' Buttons 29 to 32 get their text only when the matching setting is on. An
                    ' empty Text is how btnKINOU_Click tells that a button is absent.
                    btnKINOU29.Text = "釣銭機" & vbNewLine & "ｵﾌﾗｲﾝ"
                    btnKINOU29.BackColor = Color.IndianRed
                    btnKINOU29.ForeColor = Color.Black
                Else
                    btnKINOU29.Text = ""
                    btnKINOU29.BackColor = Color.LightGray
                End If
                'キャッシュレス オフライン対応の場合
                If M_SYSF_TB(75).PARA1 = "1" Or M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                    btnKINOU30.Text = "ｷｬｯｼｭﾚｽ" & vbNewLine & "ｵﾌﾗｲﾝ"
                    btnKINOU30.BackColor = Color.DarkSlateGray
                    btnKINOU30.ForeColor = Color.White
                Else
                    btnKINOU30.Text = ""
                    btnKINOU30.BackColor = Color.LightGray
                End If
                '釣銭機オンライン対応の場合
                If M_SYSF_TB(68).PARA1 = "1" Then
                    btnKINOU31.Text = "釣銭機" & vbNewLine & "在高照会"
                    btnKINOU31.BackColor = Color.IndianRed
                    btnKINOU31.ForeColor = Color.Black
                Else
                    btnKINOU31.Text = ""
                    btnKINOU31.BackColor = Color.LightGray
                End If
                '釣銭機オンライン対応の場合
                If M_SYSF_TB(68).PARA1 = "1" Then
                    btnKINOU32.Text = "釣銭機" & vbNewLine & "両替"
                    btnKINOU32.BackColor = Color.IndianRed
                    btnKINOU32.ForeColor = Color.Black
                Else
                    btnKINOU32.Text = ""
                    btnKINOU32.BackColor = Color.LightGray
                End If
                btnKINOU33.Text = "【未収計上】" & vbNewLine & "入金"
                btnKINOU33.BackColor = Color.RoyalBlue
                btnKINOU33.ForeColor = Color.Black
            ' States 1, 4 and 5 share labels. Only state 5 relabels button 20 for adding or
            ' subtracting points.
            Case 1, 4, 5  '売上)or(返金)
                btnKINOU07.Text = "操作の" & vbNewLine & "中止"
                btnKINOU07.BackColor = Color.Pink
                btnKINOU07.ForeColor = Color.Black
                btnKINOU09.Text = "お支払へ"

                If M_SYSF_TB(221).PARA1 = "1" Then 'dranoNor_ポイント可能の場合
                    If KUBUN = 5 Then 'ポイントキー押下後の場合
                        btnKINOU20.Text = "ポイント" & vbNewLine & "加減操作"
                    Else
                        btnKINOU20.Text = "ポイント" & vbNewLine & "会員検索"
                    End If
                Else
                    btnKINOU20.Text = ""
                End If

            Case 2 '値引
                ' The label of button 7 follows strGAMEN_MODE, not KUBUN, so the same discount
                ' state can read as either stop discount entry or go back to item registration.
                If strGAMEN_MODE = "NEBIKI" Then
                    btnKINOU07.Text = "値引入力" & vbNewLine & "中止"
                Else
                    btnKINOU07.Text = "商品登録に" & vbNewLine & "戻る"
                End If

                btnKINOU07.BackColor = Color.Pink
                btnKINOU07.ForeColor = Color.Black
                btnKINOU09.Text = "次　へ"
            ' State 3 sets text only. Colours come from the bit string, or from whatever an
            ' earlier call left on these buttons.
            Case 3 '支払後
                btnKINOU07.Text = "トップ画面" & vbNewLine & "に戻る"
                btnKINOU09.Text = "初期画面" & vbNewLine & "に戻る"
            Case 6 '商品登録後
                btnKINOU07.Text = "操作の" & vbNewLine & "中止"
                btnKINOU07.BackColor = Color.Pink
                btnKINOU07.ForeColor = Color.Black
                btnKINOU09.Text = "見積書印刷"
            Case 7 '領収書の場合
                btnKINOU07.Text = "操作の" & vbNewLine & "中止"
                btnKINOU07.BackColor = Color.Pink
                btnKINOU07.ForeColor = Color.Black
                btnKINOU09.Text = "振替伝票" & vbNewLine & "印刷"
            Case 8 'オーダー承り
                btnKINOU07.Text = "操作の" & vbNewLine & "中止"
                btnKINOU07.BackColor = Color.Pink
                btnKINOU07.ForeColor = Color.Black
        End Select
    End Sub
    '----------------------------------------------------------------------
    '　機能　：　機能ボタンクリック時
    '
    '　返り値：　なし
    '
    '　機能説明：
    '----------------------------------------------------------------------
    Private Sub btnKINOU_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Nothing is done while KOUSIN_CHU_CHECK reports an update in progress.
        If KOUSIN_CHU_CHECK() = True Then
            Exit Sub
        End If

        '選択カーソルを非表示にする。
        PSET_BUTTON_SELECT("", 0, 0, 0, 0)

        ' The sender is matched by reference against each array element. KINOU_KBN = index + 1 is
        ' the same numbering as the character positions in DISP_BIT.
        For i As Int16 = 0 To 38
            If btnKINOU(i).Equals(sender) Then
                ' LightGray is the disabled marker set by KUNOU_KEY_HYOUJI, so a greyed button
                ' does nothing even though it stays enabled.
                If btnKINOU(i).BackColor = Color.LightGray Then
                    Exit Sub
                End If
                Dim KINOU_KBN As Integer = i + 1
                If btnKINOU(i).Text = "" Then
                    'ボタン名称が無い場合、ボタンは存在しない為、処理を終了する。
                    Exit Sub
                End If
                '補助ポスのチェックを行う。
                If KINOU_KBN <> 7 Then
                    If D_UREG_GET_SUBPOS() = "0" Then
                        '補助POSの可能フラグが、"0"の場合、処理を終了する。
                        Exit Sub
                    End If
                End If
                ' The button is disabled while its action runs so a second click cannot start it
                ' again. It is enabled again after the Select returns.
                btnKINOU(i).Enabled = False
                Call TraceOut("【" & btnKINOU(i).Text.Replace(vbNewLine, "") & "】キー押下", 0)
                Select Case KINOU_KBN
                    Case 1
                        KINOU_CHOZAI_FUTANKIN()
                    Case 2
                        '売上Clear
                        Call UriageKeyMain("DELETE")
                    Case 3
                        Call KEYBORD_HYOUJI("3")
                    Case 4
                        Call KINOU_SHOHIN_KENSAKU()
                    Case 5
                        Call KINOU_TAXKBN_HENKOU()
                    Case 6
                        Call KEYBORD_HYOUJI("6")
                    Case 7
                        ' An empty sale (sales mode, no detail rows, no KCODE, blank lblHEAD4,
                        ' SSETU 0) ends the register. Otherwise each strGAMEN_MODE sends "END" to
                        ' UriageKeyMain, and SYOHIN also resets the database and sub-display
                        ' state.
                        URIAGE_MAIN.RESNO = 0
                        '値引の状態の時は、返品の状態に画面を戻す。
                        If lblMODE.Text = "売　上" And URIAGE_MEISAI_CNT = 0 And URIAGE_MAIN.KCODE = "" And lblHEAD4.Text = "" And URIAGE_MAIN.SSETU = 0 Then
                            Call KINOU_REG_END()
                        Else
                            Select Case strGAMEN_MODE
                                Case "SYOHIN"
                                    Call UriageKeyMain("END")
                                    '領収済フラグの解除
                                    Dim STRSQL As String = ""
                                    ' The pieces depend on their leading spaces. With SYS_POS_NO =
                                    ' 3 the statement is "UPDATE DM_RZPT   SET D0200 =  0     ,
                                    ' D0205 =  0 WHERE D0200 =  1   AND D0205 =  3", so only rows
                                    ' marked by this terminal are reset.
                                    STRSQL = STRSQL & "UPDATE DM_RZPT"
                                    STRSQL = STRSQL & "   SET D0200 =  0"
                                    STRSQL = STRSQL & "     , D0205 =  0"
                                    STRSQL = STRSQL & " WHERE D0200 =  1"
                                    STRSQL = STRSQL & "   AND D0205 =  " & SYS_POS_NO
                                    MSTDB.Execute(STRSQL)

                                    ' The sub-display mode and its cancel text are reset together
                                    ' with the database flags.
                                    SYS_SUBDSP_KUBUN = 0
                                    SYS_SUBDSPLAY_TORIKKESHI = ""
                                Case "NEBIKI"
                                    Call UriageKeyMain("END")
                                Case "SHIHARAI"
                                    Call UriageKeyMain("END")
                                Case "KANRYO"
                                    Call UriageKeyMain("END")
                            End Select
                        End If
                    Case 8
                        ' Key 8 sends a "/" keystroke to the focused control instead of calling a
                        ' routine.
                        SendKeys.Send("/")
                    Case 9
                        ' Key 9 switches first and then sends the second "Enter2" trigger. Key 39
                        ' only does the switch.
                        Call KINOU_KIRIKAE(1)
                        Call UriageKeyMain("Enter2")      '２回目のトリガー
                    Case 10
                        Call KINOU_NYUKIN()
                    Case 11
                        Call KINOU_SYUKKIN()
                    Case 12
                        ' The branch follows the label that KUNOU_KEY_HYOUJI gave button 12 from
                        ' M_SYSF_TB(18). Any other text does nothing.
                        Select Case btnKINOU12.Text
                            Case "担当者"
                                Call KINOU_TANTOUSYA_TOUROKU()
                            Case "　　　電卓"
                                Call KEYBORD_HYOUJI("99")
                        End Select
                    Case 13
                        Call KINOU_RES_TORIKESHI()
                    Case 14
                        Call KINOU_HENPIN_TOUROKU()
                    Case 15
                        Call KINOU_HENPIN_IKKATSU()
                    Case 16
                        Call KINOU_REPRINT()
                    Case 17
                        Call KINOU_RYOSYUSYO()
                    Case 18
                        Call KARIBARAI_SEISAN()
                    Case 19
                        Call URIKAKE_URIAGE()
                    Case 20
                        Call POINT_KAIIN_KENSAKU()
                    Case 21
                        Call KOUBAI_RIREKI_HYOUJI()
                    Case 22
                        Call KINOU_JOURNAL_KENSAKU()
                    Case 23
                        Call KINOU_RYOGAE()
                    Case 24
                        Call KINOU_KIRIKAE(2)
                    Case 25
                        Call KINOU_MITSUMORI_SAKUSEI()
                    Case 26
                        Call KINOU_NOUHINSYO_REPRINT()
                    Case 27
                        Call KINOU_FUTANKIN_LOCK_KAIJYO()
                    Case 28
                        Call KINOU_TSURISEN_JYUNBIKIN()
                    Case 29
                        Call KINOU_TSURISENKI_OFFLINE()
                    Case 30
                        Call KINOU_CASHLESS_OFFLINE()
                    Case 31
                        Call KINOU_CTL_ZAIDAKA()
                    Case 32
                        Call KINOU_CTL_RYOGAE()
                    Case 33
                        Call KINOU_MISYU_KEIJYO()
                    Case 39
                        Call KINOU_KIRIKAE(1)
                End Select
                btnKINOU(i).Enabled = True
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The on-screen keypad is used only when M_SYSF_TB(17).PARA1 = "1". Each case clears
    ''' SYS_TENKEY_VAL, sets the prompt, shows the modal form, copies the result into txtINDATA, and
    ''' then passes "Enter" or "/" to UriageKeyMain depending on SYS_TENKEY_RET.
    ''' </summary>
    Private Sub KEYBORD_HYOUJI(KUBUN As String)
        If M_SYSF_TB(17).PARA1 = "1" Then
            Select Case KUBUN
                Case "3" '(数字キーオンリー)
                    SYS_TENKEY_MAX = 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    ' Case 3 reuses the guide text already on screen as the prompt. Only Enter
                    ' continues; any other return leaves the value in txtINDATA with no further
                    ' call.
                    SYS_TENKEY_MSG = lblINPUT_GUIDE1.Text
                    SYS_TENKEY_VAL = ""
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    'テンキー処理を行う
                    If SYS_TENKEY_RET = "Enter" Then
                        Call UriageKeyMain("Enter")
                    End If
                Case "6" '(数量登録）
                    SYS_TENKEY_MAX = 0
                    ' "*" is sent before the keypad opens, so the quantity typed follows the
                    ' multiply step. A non-Enter return sends "/" to back out of it.
                    Call UriageKeyMain("*")
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "数量を入力してください"
                    SYS_TENKEY_VAL = ""
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    'テンキー処理を行う
                    If SYS_TENKEY_RET = "Enter" Then
                        Call UriageKeyMain("Enter")
                    Else
                        Call UriageKeyMain("/")
                    End If
                Case "20" '(金額登録）
                    SYS_TENKEY_MAX = 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "金額を入力してください"
                    SYS_TENKEY_VAL = ""
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    'テンキー処理を行う
                    If SYS_TENKEY_RET = "Enter" Then
                        Call UriageKeyMain("Enter")
                    Else
                        Call UriageKeyMain("/")
                    End If
                Case "22" '(値引金額)
                    SYS_TENKEY_MAX = 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "値引金額を入力してください"
                    SYS_TENKEY_VAL = ""
                    ' Cases 22, 24 and 26 also copy the prompt into lblINPUT_GUIDE1, so the form's
                    ' guide still shows it after the keypad closes.
                    lblINPUT_GUIDE1.Text = SYS_TENKEY_MSG
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    'テンキー処理を行う
                    If SYS_TENKEY_RET = "Enter" Then
                        Call UriageKeyMain("Enter")
                    Else
                        Call UriageKeyMain("/")
                    End If
                Case "24" '(値引率)
                    SYS_TENKEY_MAX = 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "値引率(％)を入力してください。"
                    SYS_TENKEY_VAL = ""
                    lblINPUT_GUIDE1.Text = SYS_TENKEY_MSG
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    'テンキー処理を行う
                    If SYS_TENKEY_RET = "Enter" Then
                        Call UriageKeyMain("Enter")
                    Else
                        Call UriageKeyMain("/")
                    End If
                Case "26" '(変更売価登録金額)
                    SYS_TENKEY_MAX = 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    SYS_TENKEY_KBN = ""
                    SYS_TENKEY_MSG = "変更後の売価金額を入力してください"
                    SYS_TENKEY_VAL = ""
                    lblINPUT_GUIDE1.Text = SYS_TENKEY_MSG
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    txtINDATA.Text = SYS_TENKEY_VAL
                    'テンキー処理を行う
                    If SYS_TENKEY_RET = "Enter" Then
                        Call UriageKeyMain("Enter")
                    Else
                        Call UriageKeyMain("/")
                    End If
                Case "99" '(電卓)
                    SYS_TENKEY_MAX = 0
                    SYS_BLACKBACK_FORM = "frm96テンキーボード"
                    ' For the calculator, SYS_TENKEY_KBN is "電卓". Its value is not copied to
                    ' txtINDATA and is not passed to UriageKeyMain.
                    SYS_TENKEY_KBN = "電卓"
                    SYS_TENKEY_MSG = "電卓"
                    SYS_TENKEY_VAL = ""
                    '画面のロックする。
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
            End Select
        ElseIf KUBUN = "6" Then
            Call UriageKeyMain("*")
        End If
    End Sub

End Class
