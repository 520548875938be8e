' Handles the F5 to F9 function keys of the main form and the register check and settlement
' routine they lead to. Each key handler first focuses txtGYOMU, clears the status message, leaves
' if its button label is empty, and blocks when no operator has started work. It then sets JIKKOU
' as a re-entry guard and branches on lblMENU_TITLE.Text, so one key runs a different action on
' each menu. Most actions name a screen in SYS_BLACKBACK_FORM or SYS_BLACK1100_FORM, show a host
' form modally, and put this form's name back into SYS_FORM_NAME. Screens gated by
' SOUSA_KENGEN_CHECK also copy SYS_TANTOU_BACK into SYS_TANTOU once they close.
Imports System.Transactions
Imports AxWMPLib
Imports System.IO
Imports System.Net.Mail
Imports NonMailNet
Imports System.Web
Imports DotNetBarcode
Imports System.Drawing.Text
Imports System.IO.Ports

Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

#Region "精算処理"
    ''' <summary>
    ''' Runs three gate checks in a fixed order: change float registered, day not yet settled, cash
    ''' on hand entered. The first one that fails shows a frm91KAKUNIN warning and leaves. After
    ''' that, strKUBUN picks the check screen or the settlement screen, and the result is read from
    ''' SYS_SEISAN_KEKKA once the modal closes. A strKUBUN other than the two listed passes the
    ''' checks and then does nothing.
    ''' </summary>
    Private Sub SEISAN_SYORI(ByVal strKUBUN As String)
        '本日は釣銭機準備されていませんので精算処理を直ちに実行することはできません。釣銭機を準備してください。
        If SYS_TSURISEN = "0" Then
            frm91KAKUNIN_TITLE = "警告"
            frm91KAKUNIN_MSG1 = "本日はレジが未使用（釣銭準備金登録が未実行）のため"
            frm91KAKUNIN_MSG2 = "レジ精算を行うことができません。"
            frm91KAKUNIN_MSG3 = ""
            ' The message fields are filled first because frm03BACKFRM2 shows whatever dialog
            ' SYS_BLACK1100_FORM names, using those fields.
            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim frmPOPUP As New frm03BACKFRM2
            frmPOPUP.ShowDialog()
            ' Setting SYS_FORM_NAME back to this form after the modal closes keeps later code
            ' treating the main form as the current one.
            SYS_FORM_NAME = Me.Name     '変更せず
            Exit Sub
        End If

        '本日の精算済の場合
        If SYS_EDATE_JYOTAI = "990" Then
            frm91KAKUNIN_TITLE = "警告"
            frm91KAKUNIN_MSG1 = "本日のレジ精算は実行済です。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim frmPOPUP As New frm03BACKFRM2
            frmPOPUP.ShowDialog()
            SYS_FORM_NAME = Me.Name     '変更せず
            Exit Sub
        End If

        '精算時に現金在高未入力であればエラー
        If D_UREG.D0105 = "" Then
            frm91KAKUNIN_TITLE = "警告"
            frm91KAKUNIN_MSG1 = "現金在高未入力です。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            SYS_BLACK1100_FORM = "frm91KAKUNIN"
            Dim frmPOPUP As New frm03BACKFRM2
            frmPOPUP.ShowDialog()
            SYS_FORM_NAME = Me.Name     '変更せず
            Exit Sub
        End If

        Select Case strKUBUN
            Case "レジチェック"
                SYS_BLACKBACK_FORM = "frm42点検精算_レジチェック"
                ' Report number 10 is set before the check screen opens so that screen knows which
                ' report to produce.
                SYS_TENKEN_REPORT_NO = 10
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
                ' Only "KANRYO" and "TSEIERR" are acted on. Any other value in SYS_SEISAN_KEKKA
                ' leaves the menu unchanged and shows no message.
                Select Case SYS_SEISAN_KEKKA
                    Case "KANRYO"
                        ' REGI_CHECK_KUBUN is set by the caller. F5 sets it to "精算" before calling
                        ' with "レジチェック", so from F5 a completed check takes the settlement branch.
                        If REGI_CHECK_KUBUN = "チェック" Then
                            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レジチェックを確定しました。", True)
                            ' The label shows the next opening number: with SYS_KAISETSU at 3 it
                            ' displays 4.
                            lblKAISETSU_NO.Text = SYS_KAISETSU + 1
                            Call MENU_BUTTON("業務選択")
                        ElseIf REGI_CHECK_KUBUN = "精算" Then
                            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "精算しました。", True)
                            Call OFFNAVI_SERVER_LOGIN("LOGOUT")
                            Call EIGYOU_DATE_HYOUJI()
                            ' Resetting the float flag makes any later settlement attempt today
                            ' stop at the first gate check.
                            SYS_TSURISEN = "0"
                            Call MENU_BUTTON("業務選択")
                        End If
                    Case "TSEIERR"
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レジチェック異常発生", True)
                End Select
            Case "レジ精算"
                ' The parent/child register checks run only in parent/child mode. Otherwise
                ' control goes straight to the settlement screen.
                If SVR_OYAKO_MODE = True Then
                    ' If OPEN_REGI_GET returns False, settlement stops with an error, and the
                    ' OPEN_REGI_TB loops below are never reached.
                    If OPEN_REGI_GET(SYS_EDATE) = True Then
                        ' SYS_POS_OYA = 1 takes the parent-register path; any other value takes
                        ' the child-register path.
                        If SYS_POS_OYA = 1 Then
                            '親レジ='1'の場合、子レジ未精算がある時だけ実行
                            Dim wkCLOSE As Integer = 0
                            For iii = 0 To OPEN_REGI_CNT - 1
                                '子レジ
                                If OPEN_REGI_TB(iii).D0020 <> CDbl(M_SYSF_TB(4).PARA4) Then
                                    If OPEN_REGI_TB(iii).D0070 = "" Then
                                        wkCLOSE = 1
                                        Exit For
                                    End If
                                End If
                            Next
                            ' When a child register is unsettled, a confirmation screen opens.
                            ' SYS_KYOSEI_SEISAN = 0 afterwards cancels; any other value continues
                            ' to settlement.
                            If wkCLOSE = 1 Then
                                SYS_BLACKBACK_FORM = "frm43点検精算_子レジ確認"
                                Dim frmCHECK As New frm01BACKFORM
                                frmCHECK.ShowDialog()
                                SYS_FORM_NAME = Me.Name     '変更せず
                                If SYS_KYOSEI_SEISAN = 0 Then
                                    Exit Sub
                                End If
                            End If
                        Else
                            '親レジ='0'の場合、親レジ開設・精算してない時、子レジの精算完了処理は抜ける
                            Dim wkOPEN As Integer = 0
                            ' This loop has no Exit For, so it scans every row. wkOPEN ends at 1
                            ' if any row matches the PARA4 register.
                            For iii = 0 To OPEN_REGI_CNT - 1
                                '親レジ
                                If OPEN_REGI_TB(iii).D0020 = CDbl(M_SYSF_TB(4).PARA4) Then
                                    wkOPEN = 1
                                End If
                            Next
                            '親レジ未開設 And 親レジ精算時間 = ""
                            If wkOPEN = 0 And M_SYSF_TB(9).PARA1 = "" Then
                                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "親レジが未開設のため精算できません。", True)
                                Exit Sub
                            End If
                        End If
                    Else
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "端末テーブルの取得に失敗しました。", True)
                        Exit Sub
                    End If
                End If
                ' Every path that reaches this point opens the settlement screen, including the
                ' path where no parent/child mode is set.
                SYS_BLACKBACK_FORM = "frm43点検精算_精算"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
                Select Case SYS_SEISAN_KEKKA
                    Case "KANRYO"
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "精算しました。", True)
                        Call OFFNAVI_SERVER_LOGIN("LOGOUT")
                        Call EIGYOU_DATE_HYOUJI()
                        SYS_TSURISEN = "0"
                        ' The master database is closed only on a child register, SYS_POS_OYA = 0,
                        ' running in parent/child mode.
                        If SVR_OYAKO_MODE = True Then
                            If SYS_POS_OYA = 0 Then
                                Call CLOSE_MSTDB()
                            End If
                        End If
                        Call MENU_BUTTON("業務選択")
                    Case "TSEIERR"
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "店舗精算異常発生", True)
                    ' "DBBKERR" is handled only after settlement, not after a register check.
                    Case "DBBKERR"
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "DB最適化＆ﾊﾞｯｸｱｯﾌﾟ異常発生", True)
                End Select
        End Select
    End Sub
#End Region

    'F5 --------------------------------------------------
    Private Sub btnFKEY05_Click(sender As Object, e As EventArgs) Handles btnFKEY05.Click
        '操作エリアにカーソルを移動
        txtGYOMU.Focus()

        '通常エラーのクリア
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' An empty label means the key has no action on the current menu. The handler leaves after
        ' only the focus move and message clear.
        If btnFKEY05.Text = "" Then Exit Sub

        '操作開始ボタンを押していない場合
        If lblMENU_TITLE.Text <> "終　了" Then
            If SYS_TANTOU.D0010 = 0 Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
                Exit Sub
            End If
        End If

        ' JIKKOU blocks a second press while a modal is open. Every branch, and a title with no
        ' matching case, reaches the reset at the end.
        If JIKKOU = 1 Then
            Exit Sub
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                If SOUSA_KENGEN_CHECK(10) = True Then
                    ' The credit screen opens with SYS_KAKE_MODE cleared, so no mode is carried
                    ' over from an earlier use.
                    SYS_BLACKBACK_FORM = "frm60URIKAKE"
                    SYS_KAKE_MODE = ""
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name     '変更せず
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ点検・精算"
                ' The register check screen is used, with the settlement category, so a completed
                ' check goes on to settle as described in SEISAN_SYORI.
                REGI_CHECK_KUBUN = "精算"
                Call SEISAN_SYORI("レジチェック")
            Case "企画管理"
                If SOUSA_KENGEN_CHECK(16) = True Then
                    SYS_PRINT_MODE = "企画実績集計表"
                    SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name     '変更せず
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "月間実績管理"
                SYS_PRINT_MODE = "ポイント実績表"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(16) = True Then
                    ' The product maintenance form is opened directly rather than through
                    ' frm01BACKFORM, with frm74MNT_JAN cleared first.
                    frm74MNT_JAN = ""
                    Dim frmMNT As New frm74MNT_商品
                    frmMNT.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                ' The register summary screen is shared by F5 to F9. Each key passes its own
                ' report number and name: 24 here.
                SYS_TENKEN_REPORT_NO = 24
                SYS_TENKEN_REPORT_NAME = "値引・割引"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "終　了"
                ' The confirmation defaults to "NO", so it launches only after an explicit "YES".
                frm92KAKUNIN_DEFAULT = "NO"
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "TeamViewer を起動します。よろしいですか？"
                frm92KAKUNIN_MSG2 = ""
                frm92KAKUNIN_MSG3 = ""
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
                If frm92KAKUNIN_STS = "YES" Then
                    Call TraceOut("TeamViewer を起動", 0)   'Trace出力（No, [曜日・時間, 処理名, メイン内容, 工程番号, 処理開始 or 終了])
                    ' インストール先アプリケーションファイルパスを指定
                    Const strAPP As String = "C:\Program Files (x86)\TeamViewer\TeamViewer.exe"
                    Const strAPP54BIT As String = "C:\Program Files (x86)\TeamViewer\TeamViewerQS.exe"
                    ' The executable in the application's Bin folder is tried first, then two
                    ' fixed install paths. If none exists, nothing starts and no message is shown.
                    Dim strMYAPP As String = SYS_SYS_PATH & "\Bin\TeamViewerQS.exe"

                    ' ファイルの存在チェック
                    If System.IO.File.Exists(strMYAPP) = True Then
                        ' アプリケーションの実行
                        Call System.Diagnostics.Process.Start(strMYAPP)
                    ElseIf System.IO.File.Exists(strAPP) = True Then
                        ' アプリケーションの実行
                        Call System.Diagnostics.Process.Start(strAPP)
                    ElseIf System.IO.File.Exists(strAPP54BIT) = True Then
                        ' アプリケーションの実行
                        Call System.Diagnostics.Process.Start(strAPP54BIT)
                    End If
                End If
        End Select
        JIKKOU = 0
    End Sub

    'F6 --------------------------------------------------
    Private Sub btnFKEY06_Click(sender As Object, e As EventArgs) Handles btnFKEY06.Click
        '操作エリアにカーソルを移動
        txtGYOMU.Focus()
        '通常エラーのクリア
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' Unlike F5, no menu title is exempt here: every action needs a started operator.
        If btnFKEY06.Text = "" Then Exit Sub

        '操作開始ボタンを押していない場合
        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                ' On the work menu, F6 only switches the menu buttons to another menu; no screen
                ' opens.
                Call MENU_BUTTON("その他管理")
            Case "レジ点検・精算"
                Call MENU_BUTTON("釣銭機操作")
            Case "仕入・在庫管理"
                SYS_BLACKBACK_FORM = "frm57スマホで棚卸"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "基礎情報設定"
                ' Permission 15 gates the discount maintenance screen, and SYS_TANTOU is restored
                ' only when the check passes.
                If SOUSA_KENGEN_CHECK(15) = True Then                       'システム運用
                    SYS_BLACKBACK_FORM = "frm77MNT_NEBIKI"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                ' Report number 25 selects the points status summary.
                SYS_TENKEN_REPORT_NO = 25
                SYS_TENKEN_REPORT_NAME = "ポイント状況"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
        End Select
        JIKKOU = 0
    End Sub

    'F7 --------------------------------------------------
    Private Sub btnFKEY07_Click(sender As Object, e As EventArgs) Handles btnFKEY07.Click
        '操作エリアにカーソルを移動
        txtGYOMU.Focus()
        '通常エラーのクリア
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        '操作開始ボタンを押していない場合
        If SYS_TANTOU.D0010 = 0 Then
            ' The operator check comes before the empty-label check at this key, so a stopped
            ' operator hears the beep even on an unassigned key.
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If btnFKEY07.Text = "" Then Exit Sub

        If JIKKOU = 1 Then
            Exit Sub
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                ' Permission 12 gates switching to the planning menu; F8 uses the same number for
                ' the monthly results menu.
                If SOUSA_KENGEN_CHECK(12) = True Then
                    Call MENU_BUTTON("企画管理")
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ点検・精算"
                '未収金一覧（帳票）へ
                SYS_PRINT_MODE = "未収金一覧"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                ' The day's results are aggregated with SYS_EDATE as both start and end date
                ' before the receivables report opens. This is the only report branch here that
                ' aggregates first.
                TENKEN_JISSEKI_SYUKEI(SYS_EDATE, SYS_EDATE)                     '実績集計
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "仕入・在庫管理"
                SYS_BLACKBACK_FORM = "frm53OTC基本設定"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "月間実績管理"
                SYS_BLACKBACK_FORM = "frm55月末在庫"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = True Then                       'システム運用
                    SYS_BLACKBACK_FORM = "frm75MNT_RIYU"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                ' Report number 10 is the same one SEISAN_SYORI passes for the register check.
                SYS_TENKEN_REPORT_NO = 10
                SYS_TENKEN_REPORT_NAME = "レジ会計"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
        End Select
        JIKKOU = 0
    End Sub

    'F8 --------------------------------------------------
    Private Sub btnFKEY08_Click(sender As Object, e As EventArgs) Handles btnFKEY08.Click
        '操作エリアにカーソルを移動
        txtGYOMU.Focus()
        '通常エラーのクリア
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY08.Text = "" Then Exit Sub

        '操作開始ボタンを押していない場合
        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                If SOUSA_KENGEN_CHECK(12) = True Then
                    Call MENU_BUTTON("月間実績管理")
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ点検・精算"
                ' Business types other than the two listed keep whatever SYS_PRINT_MODE an earlier
                ' action set, and the report screen opens with that mode.
                Select Case SYS_GYOTAI
                    Case "薬局"
                        SYS_PRINT_MODE = "調剤売上一覧"
                    Case "医事"
                        SYS_PRINT_MODE = "診療費売上一覧"
                    Case Else
                End Select
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "仕入・在庫管理"
                SYS_BLACKBACK_FORM = "frm54OTC入出庫"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "月間実績管理"
                SYS_PRINT_MODE = "ＯＴＣ月別売上"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = True Then                       'システム運用
                    ' Permission 15 also gates the supplier maintenance screen.
                    SYS_BLACKBACK_FORM = "frm78MNT_TORIHIKI"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name     '変更せず
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                ' Report number 30 selects sales by staff member.
                SYS_TENKEN_REPORT_NO = 30
                SYS_TENKEN_REPORT_NAME = "担当者別売上"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
        End Select
        JIKKOU = 0
    End Sub

    'F9 --------------------------------------------------
    Private Sub btnFKEY09_Click(sender As Object, e As EventArgs) Handles btnFKEY09.Click
        '操作エリアにカーソルを移動
        txtGYOMU.Focus()
        '通常エラーのクリア
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)
        If btnFKEY09.Text = "" Then Exit Sub
        ' On the work menu and the end menu the operator check is skipped, so the start key can be
        ' pressed while operation is stopped.
        If lblMENU_TITLE.Text <> "業務選択" And lblMENU_TITLE.Text <> "終　了" Then
            '操作開始ボタンを押していない場合
            If SYS_TANTOU.D0010 = 0 Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
                Exit Sub
            End If
        End If

        If JIKKOU = 1 Then
            Exit Sub
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                ' The key label toggles: "操作開始" starts operation, and any other label stops it.
                If btnFKEY09.Text = "操作開始" Then
                    Call menu0_OPEN_Click()
                Else
                    Call menu0_CLOSE_Click()
                    ' Hiding pnlKAISETSU on stop ends the flashing opening-number display.
                    pnlKAISETSU.Visible = False     '開設番号点滅処理（操作停止をしたら点滅を消す）
                End If
            Case "レジ点検・精算"
                '売掛金一覧（帳票）へ
                SYS_PRINT_MODE = "売掛金一覧"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "月間実績管理"
                SYS_PRINT_MODE = "ＯＴＣ管理表"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = True Then                       'システム運用
                    SYS_BLACKBACK_FORM = "frm76MNT_施設"
                    Dim frmBACK As New frm01BACKFORM
                    frmBACK.ShowDialog()
                    SYS_FORM_NAME = Me.Name     '変更せず
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If
            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                ' Report number 31 selects sales by category.
                SYS_TENKEN_REPORT_NO = 31
                SYS_TENKEN_REPORT_NAME = "分類別売上"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                SYS_FORM_NAME = Me.Name     '変更せず
            Case "終　了"
                ' Opens the Windows Control Panel directly, with no confirmation, unlike the F5
                ' launch on this menu.
                System.Diagnostics.Process.Start("control.exe") 'コントロールパネル起動
        End Select
        ' Clearing JIKKOU lets the next function key press run.
        JIKKOU = 0
    End Sub

End Class
