' Books selected rows of D_SYOHO_TB into sale detail lines and handles the sales screen's function
' keys: product search, point-member selection, tax class change, cash in and out, a temporary
' operator, and receipt cancellation. Dialogs are opened by putting their name in
' SYS_BLACKBACK_FORM and setting shared SYS_ and frm globals, then showing a new frm01BACKFORM
' modally and reading a result global afterwards. After data changes, KINGAKU_KEISAN recomputes
' totals before GAMEN_HYOUJI(0) redraws. Methods that switch the operator put SYS_TANTOU back from
' SYS_TANTOU_BACK when their dialog closes.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the rows and handles only those whose SELKB is "1". If URIAGE_MAIN.SSETU is 0, the row
    ''' is handed to MISYUKIN_SELECT and a point member may be chosen. Otherwise the row's fields
    ''' are written straight into the last detail line. In both paths, if KINGAKU_KEISAN returns
    ''' False, that line's D0080, D0090 and KINGK are zeroed and totals are recomputed. On success,
    ''' DM_RZPT_LOCK is called with the row's KANJA and SYNUM.
    ''' </summary>
    Private Sub FUTANKIN_URIKAKE_KEIJYO()
        Dim I As Integer
        Dim FLG As Boolean

        ' With D_SYOHO_CNT at 0 the loop body never runs and nothing is booked.
        For I = 0 To D_SYOHO_CNT - 1
            '選択フラグが１の場合、売上明細にMOVE

            '負担金補助額の売上明細への設定
            Dim blnResult As Boolean
            If D_SYOHO_TB(I).SELKB = "1" Then
                ' Set before each selected row is booked; nothing in this method sets it back.
                BACKGROUND_WAIT = True
                Call TraceOut("BACKGROUND　停止", 0)
                ' URIAGE_MAIN.SSETU decides the path: 0 checks departments with BUMON_CHECK(999),
                ' any other value uses BUMON_CHECK(1).
                If URIAGE_MAIN.SSETU = 0 Then
                    '全員計上の場合

                    FLG = True
                    ' FLG starts True for each row and only turns False when both the first check
                    ' and the check after reloading the master fail, or when the reload fails.
                    If BUMON_CHECK(999) = False Then
                        TraceOut("BUMON_CHECK ERROR:" & D_SYOHO_TB(I).SYNUM & "," & D_SYOHO_TB(I).KANJA, 0)
                        ' The department master is reloaded and checked once more. If the reload
                        ' itself returns False, FLG is set to False and the entry is not booked.
                        If M_BUMN_GETALL("") = True Then
                            If BUMON_CHECK(999) = False Then
                                TraceOut("BUMON_CHECK RETRY ERROR", 0)
                                FLG = False
                            Else
                                TraceOut("BUMON_CHECK RETRY OK", 0)
                            End If
                        Else
                            FLG = False
                        End If
                    End If

                    If FLG = True Then
                        ' This path sets SYS_RESCON_MISYU to 1 before MISYUKIN_SELECT; the
                        ' individual path below sets it to 0.
                        SYS_RESCON_MISYU = 1
                        MISYUKIN_SELECT(D_SYOHO_TB(I))
                        '自動ポイント会員設定（患者）
                        If M_SYSF_TB(221).PARA1 = "1" Then
                            ' Only the first detail line's D1020 is looked at; a value of 0 skips
                            ' the point-member lookup entirely.
                            If URIAGE_MEISAI(0).D1020 <> 0 Then

                                Dim WK_ID As String
                                ' Key is SYS_USERID, then "1", then D1020 padded to ten digits;
                                ' for example, D1020 = 1234 gives SYS_USERID & "10000001234".
                                WK_ID = SYS_USERID & "1" & URIAGE_MEISAI(0).D1020.ToString("D10")
                                '御家族のポイント個人を探し指定します.
                                If M_PMST_GETALL("PKAY", WK_ID, False) = True Then
                                    POINT_KAIIN = M_PMST_TB(0)
                                    ' An empty D0160 confirms the member just found. Otherwise
                                    ' D0160 is looked up as a second key: if found, that member
                                    ' replaces POINT_KAIIN, and if not, the first member stays and
                                    ' is confirmed.
                                    If POINT_KAIIN.D0160 = "" Then
                                        Call POINT_KAIIN_KAKUTEI()
                                    Else
                                        '家族としてポイントを使えるポイント会員を探し指定する
                                        If M_PMST_GETALL("PKAY", POINT_KAIIN.D0160, False) = True Then
                                            POINT_KAIIN = M_PMST_TB(0)
                                            Call POINT_KAIIN_KAKUTEI()
                                        Else
                                            'エラーの場合、本人に選択する.
                                            Call POINT_KAIIN_KAKUTEI()
                                        End If
                                    End If
                                End If

                            End If
                        End If

                        ' If totals fail, the last line is zeroed and the second KINGAKU_KEISAN
                        ' result is not checked further.
                        blnResult = KINGAKU_KEISAN()
                        If blnResult = False Then
                            ' Indexes the last line as URIAGE_MEISAI_CNT - 1, so the count must be
                            ' at least 1 here or the index is out of range.
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = 0
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = 0
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).KINGK = 0
                            blnResult = KINGAKU_KEISAN()
                        Else
                            If DM_RZPT_LOCK(CInt(D_SYOHO_TB(I).KANJA), D_SYOHO_TB(I).SYNUM) = False Then
                            End If

                        End If

                    End If

                Else
                    '個別計上の場合

                    FLG = True
                    If BUMON_CHECK(1) = False Then
                        TraceOut("BUMON_CHECK ERROR:" & D_SYOHO_TB(I).SYNUM & "," & D_SYOHO_TB(I).KANJA, 0)
                        If M_BUMN_GETALL("") = True Then
                            ' Unlike the other path, a successful retry here writes no trace line.
                            If BUMON_CHECK(1) = False Then
                                TraceOut("BUMON_CHECK RETRY ERROR", 0)
                                FLG = False
                            End If
                        Else
                            FLG = False
                        End If
                    End If

                    If FLG = True Then
                        SYS_RESCON_MISYU = 0
                        ' D0090, KINGK and D1080 all get FUTAN + TEHEN; for example, FUTAN 300 and
                        ' TEHEN 50 give 350 in each, with quantity D0080 set to 1.
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = 1
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = D_SYOHO_TB(I).FUTAN + D_SYOHO_TB(I).TEHEN
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).KINGK = D_SYOHO_TB(I).FUTAN + D_SYOHO_TB(I).TEHEN
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1000 = D_SYOHO_TB(I).SYNUM
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1010 = URIAGE_MAIN.SSETU
                        ' CInt on KANJA throws if it is not numeric; nothing in this method
                        ' catches that.
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1020 = CInt(D_SYOHO_TB(I).KANJA)
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1080 = D_SYOHO_TB(I).FUTAN + D_SYOHO_TB(I).TEHEN
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1085 = D_SYOHO_TB(I).FUTA2
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1150 = D_SYOHO_TB(I).HIYOU_KUBUN
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1200 = D_SYOHO_TB(I).CHDAT
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).UKENO = CInt(D_SYOHO_TB(I).UKENO)
                        TraceOut("読込:" & D_SYOHO_TB(I).SYNUM & "," & D_SYOHO_TB(I).KANJA, 0)
                        ' D1110 takes URIAGE_TOUJITSU_MISYU only when D_UMEI_SYOHOU_TOUJITSU is
                        ' True for this SYNUM, otherwise 0.
                        If D_UMEI_SYOHOU_TOUJITSU(D_SYOHO_TB(I).SYNUM) = True Then
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1110 = URIAGE_TOUJITSU_MISYU
                        Else
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1110 = 0
                        End If

                        '施設の存在する場合、締日マスタを用いて請求書発行日を計算する
                        If D_SYOHO_TB(I).SSETU <> 0 Then
                            If M_SSET_GET(D_SYOHO_TB(I).SSETU) = True Then
                                URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1030 = SHIMEBI_SANTEI(SYS_EDATE, M_SSET.D0090)
                                URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1040 = URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1030
                                ' D1130 uses characters 3 to 10 of SYNUM as the date passed to
                                ' SHIMEBI_SANTEI, with the same closing day M_SSET.D0090 as D1030.
                                URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1130 = SHIMEBI_SANTEI(Mid$(D_SYOHO_TB(I).SYNUM, 3, 8), M_SSET.D0090)
                            End If
                        End If
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).RCNAM = D_SYOHO_TB(I).KANNA
                        ' Every line booked this way gets D0110 "2" and RCNFG "1", whatever the
                        ' row held.
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0110 = "2"
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).RCNFG = "1"
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1180 = D_SYOHO_TB(I).YOUKI
                        URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D1190 = D_SYOHO_TB(I).SONOTA
                    End If
                    ' Totals are recomputed only when the line above was filled; a failed
                    ' department check leaves the line untouched.
                    If FLG = True Then
                        blnResult = KINGAKU_KEISAN()
                        If blnResult = False Then
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0080 = 0
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).D0090 = 0
                            URIAGE_MEISAI(URIAGE_MEISAI_CNT - 1).KINGK = 0
                            blnResult = KINGAKU_KEISAN()
                        Else
                            If DM_RZPT_LOCK(CInt(D_SYOHO_TB(I).KANJA), D_SYOHO_TB(I).SYNUM) = False Then
                            End If
                        End If

                    End If


                End If
            Else
                ' Rows not selected are only logged, together with their SELKB value.
                Call TraceOut("BUMON_CHECK ERROR:" & D_SYOHO_TB(I).SYNUM & "," & D_SYOHO_TB(I).KANJA & " SELKB=" & D_SYOHO_TB(I).SELKB, 0)
            End If

        Next I

    End Sub

    ''' <summary>
    ''' Opens product search in selling-price mode. An Enter result is placed in txtINDATA and fed
    ''' through UriageKeyMain("Enter"), and the input is cleared if that returns False. Totals and
    ''' the screen are refreshed whatever the dialog returned, and key layout 5 is shown when no
    ''' lines remain.
    ''' </summary>
    Private Sub KINOU_SHOHIN_KENSAKU()
        Try
            SYS_BLACKBACK_FORM = "frm13商品検索"
            frm13KENSAKU_MODE = "売価単価"
            Dim frmBACK As New frm01BACKFORM
            frmBACK.ShowDialog()
            '商品検索結果アリの場合
            If SYS_KANAKEY_RET = "Enter" Then
                txtINDATA.Text = SYS_KANAKEY_VAL
                If UriageKeyMain("Enter") = False Then
                    txtINDATA.Text = ""
                End If
            End If

            '画面再表示
            KINGAKU_KEISAN()
            Call GAMEN_HYOUJI(0)
            If URIAGE_MEISAI_CNT = 0 Then
                Call KUNOU_KEY_HYOUJI(5)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "KINOU_SHOHIN_KENSAKU", ex.Message)
        End Try
    End Sub

    '自動ポイント会員設定関連（売上登録用）
    Public Function POINT_KAIIN_SENTAKU() As Boolean
        ' Returns True only when option 225 PARA4 is "1", no lines or member code exist yet, and
        ' the user answers YES, after which POINT_KAIIN_KENSAKU has run.
        POINT_KAIIN_SENTAKU = False
        '自動ポイント会員設定時+会員選択
        If M_SYSF_TB(225).PARA4 = "1" Then
            If URIAGE_MEISAI_CNT = 0 AndAlso URIAGE_MAIN.KCODE = "" Then
                frm92KAKUNIN_DEFAULT = "YES"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "ポイント会員ではありませんか？"
                frm92KAKUNIN_MSG2 = "　　は　い：ポイント会員選択画面を表示する"
                frm92KAKUNIN_MSG3 = "　　いいえ：売上を続ける"

                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()

                If frm92KAKUNIN_STS = "YES" Then
                    Call POINT_KAIIN_KENSAKU()
                    POINT_KAIIN_SENTAKU = True
                End If
            End If
        End If


    End Function
    ''' <summary>
    ''' Copies POINT_KAIIN into URIAGE_MAIN only when option 221 PARA1 is "1". CPNT2 and CPNT3 are
    ''' reset to 0, CPNT1 takes the member's current points, and totals and screen are refreshed.
    ''' </summary>
    Public Sub POINT_KAIIN_KAKUTEI()
        Try
            If M_SYSF_TB(221).PARA1 = "1" Then
                URIAGE_MAIN.KCODE = POINT_KAIIN.D0010
                URIAGE_MAIN.CCNAM = POINT_KAIIN.D0020
                ' D0170 of "0" gives the member a rate of 0; any other value uses SYS_POINT_RITSU.
                If POINT_KAIIN.D0170 = "0" Then
                    URIAGE_MAIN.CRITU = 0
                Else
                    URIAGE_MAIN.CRITU = SYS_POINT_RITSU
                End If
                URIAGE_MAIN.CPNT1 = POINT_KAIIN.D0120
                URIAGE_MAIN.CPNT2 = 0
                URIAGE_MAIN.CPNT3 = 0
                URIAGE_MAIN.CRAIT = POINT_KAIIN.D0130

                ' The header labels are written while lblHEAD1 is empty or already shows a
                ' member, so a later member change also updates the shown member.
                If lblHEAD1.Text = "" OrElse lblHEAD1.Text.StartsWith("会員：") Then
                    lblHEAD1.Text = "会員：" & URIAGE_MAIN.KCODE
                    lblHEAD2.Text = "名前：" & URIAGE_MAIN.CCNAM
                    lblHEAD3.Text = "現在ポイント： " & CStr(URIAGE_MAIN.CPNT1) & " P"

                End If
                KINGAKU_KEISAN()
                Call GAMEN_HYOUJI(0)
                If URIAGE_MEISAI_CNT = 0 Then
                    Call KUNOU_KEY_HYOUJI(5)
                End If
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "POINT_KAIIN_KAKUTEI", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the selected line's tax class and rate in the tax dialog and writes the dialog's
    ''' values back only on "OK".
    ''' </summary>
    Private Sub KINOU_TAXKBN_HENKOU()
        '税区分変更画面表示
        Try

            SYS_BLACKBACK_FORM = "frm22税区分変更"
            ' intSEL_MEISAI must point at an existing line, counted from 1.
            SYS_TAXHEN_KUBUN = URIAGE_MEISAI(intSEL_MEISAI - 1).D0110
            SYS_TAXHEN_RITSU = CStr(URIAGE_MEISAI(intSEL_MEISAI - 1).D0115)

            ' Cleared first so a dialog closed without OK leaves the line unchanged.
            SYS_TAXHEN_RET = ""

            Dim frmBACK As New frm01BACKFORM
            frmBACK.ShowDialog()
            If SYS_TAXHEN_RET = "OK" Then
                URIAGE_MEISAI(intSEL_MEISAI - 1).D0110 = SYS_TAXHEN_KUBUN
                ' CInt throws on a non-numeric rate; the Catch below reports it through
                ' ERROR_MESSAGE.
                URIAGE_MEISAI(intSEL_MEISAI - 1).D0115 = CInt(SYS_TAXHEN_RITSU)
                KINGAKU_KEISAN()
                Call GAMEN_HYOUJI(0)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "KINOU_TAXKBN_HENKOU", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uploads the preset master only when SYS_MSTUPD_FLG and SYS_MST_UPLOAD are both True and
    ''' option 264 PARA3 is not "1". A failed upload is only traced, and the form closes in every
    ''' case.
    ''' </summary>
    Private Sub KINOU_REG_END()
        'マスタメンテフラグ
        If SYS_MSTUPD_FLG = True Then

            '売上モードでの終了時にはプリセットマスタのみアップロード
            If SYS_MST_UPLOAD Then
                If M_SYSF_TB(264).PARA3 <> "1" Then

                    If M_PRESET_UPLORD() Then
                        TraceOut("プリセットマスタをアップロードしました", 0)
                    Else
                        TraceOut("プリセットマスタのアップロードに失敗しました", 0)
                    End If

                End If
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the business date again first; state "100" blocks cash-in with an error, and
    ''' permission check 1 must pass.
    ''' </summary>
    Private Sub KINOU_NYUKIN()
        '入金処理

        EIGYOU_DATE_SYUTOKU()
        If SYS_EDATE_JYOTAI = "100" Then
            DISP_ERRMSG("昨日の精算が終了していません。売上画面を終了し精算を行ってください。", "Error")
            Exit Sub
        End If

        If SOUSA_KENGEN_CHECK(1) = False Then
            Exit Sub
        End If

        SYS_MODE = 3                             '0:売上 1:精算 2:支払 3:入金 4:出金 5:利益 6:返品 7:集計入力
        SYS_NYUSYUKIN_TORIKESHI = 0
        SYS_BLACKBACK_FORM = "frm30入出金登録"

        Dim frmBACK As New frm01BACKFORM
        frmBACK.ShowDialog()
        ' Whichever operator was in effect before the dialog is put back afterwards.
        SYS_TANTOU = SYS_TANTOU_BACK

    End Sub
    ''' <summary>
    ''' Same flow as cash-in but with permission check 2 and mode 4, and SYS_CTL_SYUKIN is cleared
    ''' before the dialog.
    ''' </summary>
    Private Sub KINOU_SYUKKIN()
        '出金処理

        EIGYOU_DATE_SYUTOKU()
        If SYS_EDATE_JYOTAI = "100" Then
            DISP_ERRMSG("昨日の精算が終了していません。売上画面を終了し精算を行ってください。", "Error")
            Exit Sub
        End If

        If SOUSA_KENGEN_CHECK(2) = False Then
            Exit Sub
        End If

        SYS_MODE = 4                             '0:売上 1:精算 2:支払 3:入金 4:出金 5:利益 6:返品 7:集計入力
        SYS_NYUSYUKIN_TORIKESHI = 0
        SYS_BLACKBACK_FORM = "frm30入出金登録"
        SYS_CTL_SYUKIN = ""
        Dim frmBACK As New frm01BACKFORM
        frmBACK.ShowDialog()
        SYS_TANTOU = SYS_TANTOU_BACK


    End Sub

    ''' <summary>
    ''' Toggles a temporary operator. If one is active, the saved operator is restored and the label
    ''' cleared, without a permission check. Otherwise permission 2 is required, the current
    ''' operator is saved in SYS_TANTOU_BACK and SYS_TANTOU_NEW takes over.
    ''' </summary>
    Private Sub KINOU_TANTOUSYA_TOUROKU()
        If SYS_TANTOU_INPUT = 1 Then
            SYS_TANTOU = SYS_TANTOU_BACK
            SYS_TANTOU_INPUT = 0
            lblHEAD4.Text = ""
            Exit Sub
        End If

        If SOUSA_KENGEN_CHECK(2) = False Then
            Exit Sub
        End If

        SYS_TANTOU_BACK = SYS_TANTOU
        SYS_TANTOU = SYS_TANTOU_NEW
        SYS_TANTOU_INPUT = 1

        lblHEAD4.Text = "操作担当：" & SYS_TANTOU.D0020

        Call KUNOU_KEY_HYOUJI(8)
    End Sub

    ''' <summary>
    ''' Cancels an earlier receipt chosen in the cancel dialog. Receipts of type "3" or "4" reopen
    ''' the cash in/out dialog in cancel mode. Any other receipt is loaded onto the screen,
    ''' confirmed by the user, then printed, registered and cleared.
    ''' </summary>
    Private Sub KINOU_RES_TORIKESHI()
        'レジレシートの取消画面表示(売上用)

        Try

            If SOUSA_KENGEN_CHECK(3) = False Then
                Exit Sub
            End If

            SYS_RDEL_TITLE = "レシート取消"
            frm14TORIKESHI_MODE = "0"
            D_URIF_RCV1()                           '返品受付データのクリア

            SYS_BLACKBACK_FORM = "frm14レシート取消"

            Dim frmBACK As New frm01BACKFORM
            frmBACK.ShowDialog()

            If frm14TORIKESHI_RET <> "OK" Then
                Exit Sub
            End If

            ' The receipt picked in the dialog is loaded into D_URIF and the sale buffers; a
            ' failed load stops here with an error.
            If TORIKESHI_DATA_LOAD() = False Then
                DISP_ERRMSG("取消レシートの読込みに失敗しました。", "Error")
                Exit Sub
            End If

            Select Case D_URIF.D0060
                Case "3", "4"
                    'レジの入出金の場合
                    SYS_MODE = CShort(D_URIF.D0060)
                    SYS_NYUSYUKIN_TORIKESHI = 1
                    SYS_BLACKBACK_FORM = "frm30入出金登録"

                    Dim frmBACK1 As New frm01BACKFORM
                    frmBACK1.ShowDialog()
                    SYS_TANTOU = SYS_TANTOU_BACK

                    ' Counters are reset so no booked lines remain after the cash cancel.
                    URIAGE_MEISAI_CNT = 0
                    D_SYOHO_CNT = 0
                    B_SYOHO_CNT = 0
                    '処理に戻る
                    Exit Sub
                Case Else
                    '通常の返品処理

                    'sub_formのデータ取消を表示する
                    SYS_SUBDSPLAY_TORIKKESHI = "1"

                    lblHEAD3.Text = "ﾚｼｰﾄ番号　　" & Format(D_URIF.D0030, "0000")
                    ' D0070 "0" marks a plain receipt cancel shown in navy; any other value is
                    ' shown as a returned-goods cancel in red.
                    If D_URIF.D0070 = "0" Then
                        lblMODE.Text = "ﾚｼｰﾄ取消"
                        lblMODE.ForeColor = Color.White
                        lblMODE.BackColor = Color.Navy
                    Else
                        lblMODE.Text = "返品取消"
                        lblMODE.ForeColor = Color.White
                        lblMODE.BackColor = Color.Red
                    End If

                    Dim blnResult As Boolean

                    blnResult = KINGAKU_KEISAN()

                    With URIAGE_MEISAI(0)

                    End With

                    URIAGE_MAIN.CPNT2 = D_URIF.D0220
                    URIAGE_MAIN.CPNT3 = D_URIF.D0230
                    'ポイントのマイナス処理
                    If URIAGE_MAIN.FLAG2 = "1" Then
                        URIAGE_MAIN.CPNT2 = URIAGE_MAIN.CPNT2 * -1
                        URIAGE_MAIN.CPNT3 = URIAGE_MAIN.CPNT3 * -1
                    End If
                    ' Clears the row selection; KINOU_TAXKBN_HENKOU needs it to be 1 or more, so
                    ' it cannot run on this state.
                    intSEL_MEISAI = -1                  '行セレクト初期化
                    Call GAMEN_HYOUJI(0)

                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "このレシートを取り消しますか？"
                    frm92KAKUNIN_MSG2 = ""
                    frm92KAKUNIN_MSG3 = ""

                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"

                    Dim frmBACK2 As New frm01BACKFORM
                    frmBACK2.ShowDialog()
                    '頭に戻す
                    If frm92KAKUNIN_STS = "NO" Then
                        lblSYORI.Visible = False
                        URIAGE_MEISAI_CNT = 0
                        Call TOUROKU_CHUSHI()
                        Exit Sub
                    End If
                    Me.Refresh()
                    '記録処理

                    URIAGE_MAIN.DELNO = CShort(D_URIF.D0030)

                    '担当者コードセット
                    URIAGE_MAIN.TANTO = CStr(SYS_TANTOU.D0010)

                    ' If HENKIN_RENKEI returns "CANCEL", printing and registration are skipped,
                    ' but the buffer clearing below still runs.
                    If HENKIN_RENKEI("1") <> "CANCEL" Then

                        lblSYORI.Visible = True
                        ' DoEvents lets the processing label paint before the print and database
                        ' work.
                        System.Windows.Forms.Application.DoEvents()

                        Call URIAGE_RECEIPT_PRINT("")

                        ' A failed registration only sets the error globals; the unpaid-amount
                        ' updates and SIPSUP_WRIGHT are skipped.
                        If URIAGE_DATA_TOUROKU() = False Then
                            SYS_MSTDB_KOUSIN_ERR = True
                            SYS_MSTDB_ERR_MSG1 = "売上データ更新エラー"
                            SYS_MSTDB_ERR_MSG2 = MSTDB_EX_MSG
                        Else
                            '売上データより未収金の取消を判断する
                            Dim I As Integer

                            ' For each payment entry with CODE 3, every line with a nonempty D1000
                            ' is looked up in DM_RZPT by D0020. A non-null D0010 found there is
                            ' passed with D1000 to MISYU_URIAGE_KOUSIN.
                            For I = 0 To URIAGE_MAIN_TRI_CNT - 1
                                If URIAGE_MAIN_TRI(I).CODE = 3 Then
                                    Dim N As Integer
                                    For N = 0 To URIAGE_MEISAI_CNT - 1
                                        '商品明細データから未収金フラグ
                                        If URIAGE_MEISAI(N).D1000 <> "" Then
                                            Dim SQL As String = ""
                                            SQL = SQL & "SELECT D0010 FROM DM_RZPT "
                                            SQL = SQL & " WHERE D0020 = ?"
                                            Dim CMD As New ADODB.Command
                                            CMD.ActiveConnection = MSTDB
                                            CMD.CommandText = SQL
                                            ' The parameter length is taken from the value itself,
                                            ' so each query gets a parameter sized to that line's
                                            ' D1000.
                                            CMD.Parameters.Append(CMD.CreateParameter("D0020", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(URIAGE_MEISAI(N).D1000), URIAGE_MEISAI(N).D1000))
                                            Dim RS As ADODB.Recordset = CMD.Execute()
                                            If RS.EOF = False Then
                                                If IsDBNull(RS.Fields("D0010").Value) = True Then

                                                Else
                                                    Call MISYU_URIAGE_KOUSIN(CInt(RS.Fields("D0010").Value), URIAGE_MEISAI(N).D1000)
                                                End If
                                            End If
                                            RS.Close()

                                        End If
                                    Next
                                End If
                            Next

                            ' D_SYOHO_CNT is set to 1 only for the SIPSUP_WRIGHT call and put back
                            ' to 0 afterwards.
                            D_SYOHO_CNT = 1
                            Call SIPSUP_WRIGHT()
                            D_SYOHO_CNT = 0

                            SYS_MSTDB_KOUSIN_ERR = False
                        End If

                        lblSYORI.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    'sub_formのデータ取消を非表示
                    SYS_SUBDSPLAY_TORIKKESHI = ""

                    ' The buffers are cleared before totals are recomputed, so the redraw shows an
                    ' empty sale.
                    URIAGE_BUFF_CLEAR(0)
                    '画面表示クリア
                    KINGAKU_KEISAN()

                    Call GAMEN_HYOUJI(0)
            End Select

            ' Reached only by the receipt-cancel path; the cash path restores the operator itself
            ' before leaving.
            SYS_TANTOU = SYS_TANTOU_BACK
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "KINOU_RES_TORIKESHI", ex.Message)
        End Try


    End Sub


End Class
