' Handles function keys 10 through 18 on the main menu form, sending each press to a screen,
' report or action chosen by the current menu title in lblMENU_TITLE. Every handler first runs the
' same guards: it refocuses txtGYOMU, clears the status message, ignores a blank button caption,
' refuses while SYS_TANTOU.D0010 is 0, and ignores a press while JIKKOU is 1. Most branches set
' shared globals such as SYS_BLACKBACK_FORM, SYS_PRINT_MODE or SYS_TANA_TITLE before opening a
' modal dialog, so those values must be assigned before ShowDialog. After the dialog closes, most
' branches set SYS_FORM_NAME back to this form's name, and branches behind SOUSA_KENGEN_CHECK
' restore SYS_TANTOU from SYS_TANTOU_BACK. JIKKOU is reset to 0 only when the Select finishes.
Option Strict Off
Option Explicit On
Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------
    'レジ点検・精算①
    Private Sub btnFKEY10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY10.Click

        ' Focus moves and the old message is cleared before any check, so a rejected press still
        ' removes the previous error text.
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' A blank caption means the key has no function on the current menu, so the handler
        ' returns before JIKKOU is touched.
        If btnFKEY10.Text = "" Then
            Exit Sub
        End If

        ' While D0010 of the operator record is 0, the handler plays beep pattern 4, shows the
        ' "operation stopped" message and leaves without setting JIKKOU.
        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        ' JIKKOU is set to 1 here and cleared only after the Select. Branches that leave through
        ' Exit Select still reach that reset.
        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        ' The same key does different work on each menu. A title with no matching Case opens
        ' nothing, and JIKKOU is still reset below.
        Select Case lblMENU_TITLE.Text
            Case "業務選択"         '１　情報設定
                ' On the business selection menu this key only switches the menu. After
                ' MENU_BUTTON changes the title, the next press of this key is routed to the
                ' "基礎情報設定" case.
                SYS_SUBDSP_KUBUN = 9
                Call MENU_BUTTON("基礎情報設定")

            Case "レジ点検・精算"  '３　レジ点検・精算
                ' PARA1 of system table entry 75 picks the list. Only "1" gives the credit list.
                ' "2", "3" and any other value, including empty, give the cashless list.
                If M_SYSF_TB(75).PARA1 = "1" Then
                    SYS_PRINT_MODE = "クレジット一覧"
                ElseIf M_SYSF_TB(75).PARA1 = "2" Or M_SYSF_TB(75).PARA1 = "3" Then
                    SYS_PRINT_MODE = "キャッシュレス一覧"
                Else
                    SYS_PRINT_MODE = "キャッシュレス一覧"
                End If

                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                ' Each Case is its own block scope in VB, so every branch can declare its own FRM
                ' without a name clash.
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "仕入・在庫管理"  '４　仕入・在庫管理
                ' If permission check 8 fails, Exit Select skips the screen and falls through to
                ' the JIKKOU reset.
                If SOUSA_KENGEN_CHECK(8) = False Then
                    Exit Select

                End If

                SYS_TANA_TITLE = "OTC棚番登録"
                SYS_BLACKBACK_FORM = "frm54OTC棚番登録"
                ' This branch creates frm54OTC棚番登録 directly instead of going through
                ' frm01BACKFORM. SYS_TANA_TITLE, set above, separates this mode from the "棚卸表実棚修正"
                ' mode that F11 opens on the same form.
                Dim FRM As New frm54OTC棚番登録
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                ' After a permission-checked screen closes, the operator record is replaced by the
                ' saved copy in SYS_TANTOU_BACK. Any value SYS_TANTOU held on return is discarded.
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "月間実績管理"     '５　月間実績管理
                SYS_PRINT_MODE = "ＯＴＣ仕入先別集計表"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"     '６　基礎情報設定
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                SYS_BLACKBACK_FORM = "frm85MNT_売掛患者"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "レジ集計表"       '５ レジ集計表
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                ' The report number and name are set together before the dialog opens.
                SYS_TENKEN_REPORT_NO = 32
                SYS_TENKEN_REPORT_NAME = "中分類別売上"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "終　了"           '9　Windows操作
                ' The shortcut path is built from the Windows user name under that user's roaming
                ' Start Menu folder.
                Dim WinID As String = SystemInformation.UserName
                Dim Path As String = "C:\Users\" + WinID + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\デバイスとプリンター.lnk"      'デバイスとプリンター起動
                If System.IO.File.Exists(Path) Then     'ショートカットが存在するか確認する
                    ' If the shortcut exists it is started directly. Otherwise the Control Panel
                    ' item is opened by its canonical name through control.exe.
                    System.Diagnostics.Process.Start(Path)     ' デバイスとプリンター起動
                Else
                    'デバイスとプリンター起動（WIn10用）
                    Process.Start("control.exe", "/name Microsoft.DevicesAndPrinters")
                End If

        End Select
        ' This is the single reset point for the double-press guard, shared by every Case above.
        JIKKOU = 0
    End Sub

    Private Sub btnFKEY11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY11.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY11.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"         '１  操作マニュアル
                ' The operation manual opens through HELP_GAMEN with an empty second argument.
                Call HELP_GAMEN("操作マニュアル", "")
                SYS_FORM_NAME = Me.Name

            Case "レジ点検・精算"   '７  決済データ照会
                ' The caption picks the payment report. A caption matching neither Case leaves
                ' SYS_PRINT_MODE at whatever value an earlier press set.
                Select Case btnFKEY11.Text
                    Case "ＱＲ決済一覧"
                        SYS_PRINT_MODE = "ＱＲコード決済一覧"
                    Case "患者売上一覧"
                        SYS_PRINT_MODE = "患者売上一覧"
                End Select

                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "仕入・在庫管理"  '７　棚卸表
                If SOUSA_KENGEN_CHECK(8) = False Then
                    Exit Select
                End If

                ' The same form and the same SYS_BLACKBACK_FORM value as F10's shelf registration
                ' are used. Only SYS_TANA_TITLE differs.
                SYS_TANA_TITLE = "棚卸表実棚修正"
                SYS_BLACKBACK_FORM = "frm54OTC棚番登録"
                Dim FRM As New frm54OTC棚番登録
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "月間実績管理"     '8　値引管理表
                SYS_PRINT_MODE = "ＯＴＣ値引管理表"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"     '8　仕入先マスター設定
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                ' This opens supplier master maintenance behind permission check 15, with the same
                ' SYS_TANTOU restore as the other settings screens.
                SYS_BLACKBACK_FORM = "frm79MNT_仕入"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

        End Select
        JIKKOU = 0
    End Sub

    Private Sub btnFKEY12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY12.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY12.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1


        Select Case lblMENU_TITLE.Text
            ' The business selection menu gives this key no action. JIKKOU is still set and then
            ' cleared.
            Case "業務選択"
            Case "レジ点検・精算"
                ' The caption decides between the payment terminal's daily total and the online
                ' payment list.
                If btnFKEY12.Text = "決済端末日計" Then
                    ' Before the terminal dialog opens, the terminal mode, the zero amounts, the
                    ' "売上" function and an empty pre-receipt number are all set.
                    FENRADOR_KESSAI_MODE = "マルチ決済端末日計処理"
                    FENRADOR_KESSAI_AMOUNT = 0
                    FENRADOR_KESSAI_OTHERS = 0
                    FENRADOR_KESSAI_KINOU = "売上"
                    DRANONOR_PRERECEIPT_NUM = ""
                    ' The result is preset to "CANCEL", so if the dialog closes without writing a
                    ' result, the run is treated as not completed.
                    frm37Fenrador_RET = "CANCEL"
                    SYS_BLACKBACK_FORM = "frm37Fenrador"
                    Dim FRM As New frm01BACKFORM
                    FRM.ShowDialog()
                    ' Only "KANRYO" counts as success. It is traced and followed by a confirmation
                    ' dialog. Any other result is only written to the trace with its text.
                    If frm37Fenrador_RET = "KANRYO" Then
                        Call TraceOut("Fenrador : 完了", 0)
                        ' The three message globals and the title are filled before
                        ' SYS_BLACKBACK_FORM is switched to the confirmation form.
                        frm91KAKUNIN_TITLE = "結果"
                        frm91KAKUNIN_MSG1 = "マルチ決済端末の日計処理が完了しました。。"
                        frm91KAKUNIN_MSG2 = ""
                        frm91KAKUNIN_MSG3 = ""
                        SYS_BLACKBACK_FORM = "frm91KAKUNIN"
                        Dim FRM2 As New frm01BACKFORM
                        FRM2.ShowDialog()
                    Else
                        Call TraceOut("Fenrador : " + frm37Fenrador_RET, 0)
                    End If
                    SYS_FORM_NAME = Me.Name
                Else
                    SYS_BLACKBACK_FORM = "frm69オンライン決済一覧"
                    Dim FRM As New frm01BACKFORM
                    FRM.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                End If

            Case "仕入・在庫管理"
                If SOUSA_KENGEN_CHECK(8) = False Then
                    Exit Select
                End If
                ' Stocktake data entry uses permission check 8 and restores SYS_TANTOU, like the
                ' other stock screens on this menu.
                SYS_TANA_TITLE = "棚卸データ登録"
                SYS_BLACKBACK_FORM = "frm54OTC棚卸"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                SYS_BLACKBACK_FORM = "frm84MNT_関連店舗"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

        End Select
        JIKKOU = 0
    End Sub

    Private Sub btnFKEY13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY13.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY13.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            Case "レジ点検・精算"
                ' The journal search opens with no permission check or SYS_TANTOU restore.
                SYS_BLACKBACK_FORM = "frm49ジャーナル検索"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "仕入・在庫管理"
                ' The stock list on the purchasing menu has no permission check in this handler.
                SYS_BLACKBACK_FORM = "frm54OTC在庫一覧"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                SYS_BLACKBACK_FORM = "frm80MNT_仕訳"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "レジ集計表"       '5　レジ日計表
                SYS_PRINT_MODE = "レジ日計表（A4版）"
                SYS_PRINT_AUTO = False
                ' SYS_TENKEN_PRINT is 1 only while this dialog is open and goes back to 0 after.
                ' SYS_PRINT_AUTO is forced to False for this report.
                SYS_TENKEN_PRINT = 1
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TENKEN_PRINT = 0

        End Select
        JIKKOU = 0

    End Sub
    '管理予算
    Private Sub btnFKEY14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY14.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY14.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            Case "仕入・在庫管理"   '15　仕入変更履歴
                ' The purchase change history form is created directly, with no frm01BACKFORM, no
                ' permission check and no SYS_TANTOU restore.
                Dim FRM As New frm55在庫履歴
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"     '５　管理予算設定
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                SYS_BLACKBACK_FORM = "frm56管理予算"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "レジ集計表"       '7　店舗会計明細表
                ' Printing is set to non-automatic before the store accounting detail report
                ' opens.
                SYS_PRINT_MODE = "店舗会計明細"
                SYS_PRINT_AUTO = False
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name


        End Select
        JIKKOU = 0
    End Sub

    Private Sub btnFKEY15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY15.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY15.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            Case "レジ点検・精算"
                ' The business type picks the patient list order: reception order for "薬局" and
                ' billing order for "医事". Any other value leaves SYS_PRINT_MODE unchanged.
                Select Case SYS_GYOTAI
                    Case "薬局"
                        SYS_PRINT_MODE = "受付順患者一覧"
                    Case "医事"
                        SYS_PRINT_MODE = "請求順患者一覧"
                End Select

                SYS_PRINT_AUTO = False
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "仕入・在庫管理"
                ' Inter-store transfer opens without a permission check.
                SYS_BLACKBACK_FORM = "frm54OTC店間移動"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name


            Case "月間実績管理"
                ' On the monthly results menu this key opens the daily dispensing fee report.
                SYS_PRINT_MODE = "日別調剤報酬"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
            Case "基礎情報設定"     '5　サブモニター画像
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                ' The sub-monitor image screen sits behind permission check 15 and restores
                ' SYS_TANTOU afterwards.
                SYS_BLACKBACK_FORM = "frm87サブモニター画像"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

        End Select
        JIKKOU = 0
    End Sub

    Private Sub btnFKEY16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY16.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY16.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1


        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            ' No action is defined for this key on the register inspection menu.
            Case "レジ点検・精算"
            Case "月間実績管理"
                ' This key opens the results report by insurance type.
                SYS_PRINT_MODE = "保険種別別実績"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"     '8　カレンダ
                If SOUSA_KENGEN_CHECK(15) = False Then
                    Exit Select
                End If

                ' The calendar range runs from today to the same day one year on, both as yyyyMMdd
                ' strings. DateAdd keeps the month and day and clamps 29 February to 28 February
                ' in a non-leap year.
                SYS_CALENDAR_MSG = SYS_CALENDAR_MSG1
                SYS_CALENDAR_FROM = Now().ToString("yyyyMMdd")
                SYS_CALENDAR_TO = DateAdd(DateInterval.Year, 1, Now).ToString("yyyyMMdd")
                SYS_BLACKBACK_FORM = "frm48日報_カレンダ"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                ' SYS_TANTOU is restored after the calendar closes, but SYS_FORM_NAME is not set
                ' in this branch.
                SYS_TANTOU = SYS_TANTOU_BACK

        End Select
        JIKKOU = 0
    End Sub

    Private Sub btnFKEY17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY17.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY17.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            Case "レジ点検・精算"   '5　受信履歴確認
                ' The NSIPS reception history form is created directly, with no frm01BACKFORM and
                ' no permission check.
                Dim FRM As New frm28NSIPS受信履歴
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name


            Case "ユーザー情報"
            Case "月間実績管理"     '  402　職員別売上集計表
                ' The report mode string for the staff sales summary is "薬剤師別実績".
                SYS_PRINT_MODE = "薬剤師別実績"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"     '12 患者情報
                ' The patient master screen is opened only when permission check 15 passes. It
                ' uses a positive test instead of the Exit Select form used elsewhere.
                If SOUSA_KENGEN_CHECK(15) Then
                    SYS_BLACKBACK_FORM = "frm89MNT_患者"
                    Dim FRM As New frm01BACKFORM
                    FRM.ShowDialog()
                    SYS_TANTOU = SYS_TANTOU_BACK
                End If

        End Select
        JIKKOU = 0
    End Sub

    '患者ポイント
    Private Sub btnFKEY18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFKEY18.Click
        txtGYOMU.Focus()
        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY18.Text = "" Then
            Exit Sub
        End If

        If SYS_TANTOU.D0010 = 0 Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
            Exit Sub
        End If

        If JIKKOU = 1 Then
            Exit Sub   '二重処理防止用
        End If
        JIKKOU = 1

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
            Case "ユーザー情報"

            Case "月間実績管理"     '4　医療機関別売上集計表
                ' This key opens the sales summary by medical institution.
                SYS_PRINT_MODE = "医療機関別実績"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"
                ' Point member settings are gated by system table entry 221, not by a permission
                ' check. Any PARA1 other than "1" does nothing without a message.
                If M_SYSF_TB(221).PARA1 <> "1" Then
                    Exit Select
                End If

                SYS_BLACKBACK_FORM = "frm18ポイント会員検索"
                ' The search mode is set to point member settings before the dialog opens.
                ' SYS_FORM_NAME and SYS_TANTOU are not touched afterwards in this branch.
                frm18患者検索_KUBUN = "ポイント会員設定"
                Dim FRM As New frm01BACKFORM
                FRM.ShowDialog()

        End Select
        ' The double-press guard is cleared here for every menu, including menus that had no
        ' matching Case.
        JIKKOU = 0
    End Sub

End Class
