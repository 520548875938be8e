' Handles function keys F2, F3 and F4 on the main menu form. What each key does depends only on
' the caption in lblMENU_TITLE when it is clicked: it either switches to another menu through
' MENU_BUTTON, opens a screen, or, on the end menu, restarts or shuts down. A screen is opened by
' putting the target form name into SYS_BLACKBACK_FORM and showing frm01BACKFORM modally. Settings
' go to those screens through shared globals (SYS_PRINT_MODE, SYS_TENKEN_REPORT_NO,
' frm92KAKUNIN_*), and answers come back through globals such as frm92KAKUNIN_STS. All three
' handlers use the JIKKOU flag, so only one of them runs at a time.
Imports System.IO

Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F2 handler. In the job-selection menu it also sets which F3, F4 and F5 keys appear greyed in
    ''' the next menu, and the F3 and F4 handlers later read that grey colour.
    ''' </summary>
    Private Sub btnFKEY02_Click(sender As Object, e As EventArgs) Handles btnFKEY02.Click
        ' Given a value only in the end-menu branch, where it holds the updater path for the two
        ' product names listed there.
        Dim CAT_FILE As String


        ' Focus and the cleared status message come first, so each click starts with an empty
        ' error line, even when it returns early.
        txtGYOMU.Focus()
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        ' A blank caption means the key has no function in the current menu, so the click is
        ' ignored.
        If btnFKEY02.Text = "" Then
            Exit Sub
        End If

        ' The end menu skips the operator check, so restart and shutdown work even when
        ' SYS_TANTOU.D0010 is 0. In every other menu, 0 beeps and asks the user to start
        ' operation.
        If lblMENU_TITLE.Text <> "終　了" Then
            If SYS_TANTOU.D0010 = 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
                Exit Sub
            End If
        End If

        ' Re-entry guard shared by F2, F3 and F4. While a handler is busy, including while its
        ' modal dialog is open, another click returns at once. Every exit after the flag is set to
        ' 1 has to put it back to 0, or these keys stop responding.
        If JIKKOU = 1 Then
            Exit Sub
        End If

        JIKKOU = 1
        Call TraceOut("【" & btnFKEY02.Text & "】をクリック", 0)

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                If SOUSA_KENGEN_CHECK(5) = False Then
                    JIKKOU = 0
                    Exit Sub
                End If

                SYS_TENKEN_SYUKEI = 0
                Dim SaveTimer1Enabled As Boolean

                ' The timer's previous Enabled state is saved and restored at the end of this
                ' branch, so a timer that was already off stays off.
                SaveTimer1Enabled = timNSIPS.Enabled
                timNSIPS.Enabled = False
                Call TENKEN_DATA_RECOVERY()

                ' Runs after TENKEN_DATA_RECOVERY and before the menu switch, with no condition on
                ' the recovery result.
                MSTDB.Execute("UPDATE D_UMX2 SET D0060 = 2 WHERE D0060 = 1 And D0070 = '6'")

                TENKEN_JISSEKI_SYUKEI_KUBUN = 0

                MENU_BUTTON("レジ点検・精算")
                ' The prior BACKGROUND_WAIT value is kept in BACKGROUND_WAIT_SAVE before the flag
                ' is forced on. The trace line is written only when the value actually changes.
                BACKGROUND_WAIT_SAVE = BACKGROUND_WAIT

                If BACKGROUND_WAIT = False Then
                    BACKGROUND_WAIT = True
                    Call TraceOut("BACKGROUND 停止", 0)
                End If

                ' For "100" and "910" the keys stay as they are. For "900" and "990", F3 and F4
                ' turn grey and lblNO3 and lblNO4 are shown; F5 also turns grey when
                ' M_SYSF_TB(3).PARA2 is "1". Any other code changes nothing.
                Select Case SYS_EDATE_JYOTAI
                    Case "100", "910"

                    Case "900", "990"
                        btnFKEY03.ForeColor = Color.Gray
                        btnFKEY04.ForeColor = Color.Gray
                        lblNO3.Visible = True
                        lblNO4.Visible = True
                        If M_SYSF_TB(3).PARA2 = "1" Then
                            btnFKEY05.ForeColor = Color.Gray
                            lblNO5.Visible = True
                        End If

                End Select
                timNSIPS.Enabled = SaveTimer1Enabled
                SYS_TANTOU = SYS_TANTOU_BACK
            ' Opened the standard way: set the form name, show frm01BACKFORM modally, then reset
            ' SYS_FORM_NAME to this form's name after it closes.
            Case "レジ点検・精算"
                SYS_BLACKBACK_FORM = "frm44点検精算_未収理由"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "仕入・在庫管理"
                ' The branches that call SOUSA_KENGEN_CHECK afterwards copy SYS_TANTOU_BACK back
                ' into SYS_TANTOU. When the check fails, they reset JIKKOU before returning.
                If SOUSA_KENGEN_CHECK(8) = False Then
                    JIKKOU = 0
                    Exit Sub
                End If
                SYS_BLACKBACK_FORM = "frm51買掛管理"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK


            Case "日報・仕訳"
                ' The two branches that open frm58月間実績帳票 differ only in the SYS_PRINT_MODE value
                ' set before the dialog opens.
                SYS_PRINT_MODE = "現金出納帳"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "企画管理"
                SYS_BLACKBACK_FORM = "frm73MNT_企画商品"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "月間実績管理"
                SYS_PRINT_MODE = "売上仕入月報"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = False Then
                    JIKKOU = 0
                    Exit Sub
                End If
                SYS_BLACKBACK_FORM = "frm71MNT_TANTOU"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "終　了"
                ' The confirmation text is passed through the frm92KAKUNIN_* globals, with "NO" as
                ' the default. Only an exact "YES" in frm92KAKUNIN_STS goes on; any other answer
                ' resets JIKKOU and returns.
                frm92KAKUNIN_DEFAULT = "NO"
                frm92KAKUNIN_TITLE = "再起動確認"
                frm92KAKUNIN_MSG1 = SYS_ProductName & "を再起動します。"
                frm92KAKUNIN_MSG2 = "よろしいですか？"
                frm92KAKUNIN_MSG3 = ""

                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim xFrm As New frm01BACKFORM
                xFrm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                If frm92KAKUNIN_STS <> "YES" Then
                    JIKKOU = 0
                    Exit Sub
                End If
                Call TraceOut(SYS_ProductName & "再起動", 0)

                ' reboot.txt is written only when SYS_POS_NO is 99 and either marker file exists
                ' in SYS_DBM_PATH. The file is overwritten in Shift_JIS with one line, D0010 then
                ' SYS_USERID. For example, 5 and "U1" give "5,U1".
                If SYS_POS_NO = 99 Then
                    If (System.IO.File.Exists(SYS_DBM_PATH & "\" & SYS_SYS_NAME & ".txt") = True) _
                        Or (System.IO.File.Exists(SYS_DBM_PATH & "\" & "server.txt") = True) Then

                        Dim stwrFile As New StreamWriter(SYS_DBM_PATH & "\" & "reboot.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                        stwrFile.WriteLine(SYS_TANTOU.D0010.ToString & "," & SYS_USERID)
                        stwrFile.Close()

                        Call TraceOut("reboot.txt 作成", 0)

                        Dim Ret As Boolean
                        ' The return value affects only whether the trace line is written.
                        Ret = M_ONREGIUSR_STARTKBN("1")
                        If Ret = True Then
                            Call TraceOut("■■ " & SYS_NSP_PATH & " 再起動開始をサーバに更新", 0)
                        End If
                    End If
                End If

                ' SYS_RSVR_KEIJO is set to 9 before RENKEI_FILE_WRITE is called. The F4 shutdown
                ' path uses the same pair of steps.
                SYS_RSVR_KEIJO = 9
                Call RENKEI_FILE_WRITE()
                ' ＯＮレジ starts Bin\ONRUPD.exe and ＫＰＯＳ starts Bin\KPOSUPD.exe under SYS_SYS_PATH,
                ' both with the argument "REBOOT".
                Select Case SYS_ProductName
                    Case "ＯＮレジ"
                        CAT_FILE = SYS_SYS_PATH & "\Bin\ONRUPD.exe"
                    Case "ＫＰＯＳ"
                        CAT_FILE = SYS_SYS_PATH & "\Bin\KPOSUPD.exe"
                End Select

                'ONＰＯＳ更新処理起動（再起動モード）
                System.Diagnostics.Process.Start(CAT_FILE, "REBOOT")

                ' Called after Process.Start, so the updater is launched while this form is still
                ' open. JIKKOU is still reset after Close returns.
                Close()

            ' All three keys open frm40点検精算_レジ集計表 from this menu. Each passes its own report
            ' number and name: F2 uses 21, F3 uses 22 and F4 uses 23.
            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                SYS_TENKEN_REPORT_NO = 21
                SYS_TENKEN_REPORT_NAME = "部門売上"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name
        End Select

        JIKKOU = 0

    End Sub

    ''' <summary>
    ''' F3 handler. It uses the same guards and JIKKOU handling as F2.
    ''' </summary>
    Private Sub btnFKEY03_Click(sender As Object, e As EventArgs) Handles btnFKEY03.Click

        txtGYOMU.Focus()
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY03.Text = "" Then
            Exit Sub
        End If

        If lblMENU_TITLE.Text <> "終　了" Then
            If SYS_TANTOU.D0010 = 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
                Exit Sub
            End If
        End If

        If JIKKOU = 1 Then
            Exit Sub
        End If

        JIKKOU = 1
        Call TraceOut("【" & btnFKEY03.Text & "】をクリック", 0)

        Select Case lblMENU_TITLE.Text
            Case "業務選択"
                If SOUSA_KENGEN_CHECK(8) = False Then
                    JIKKOU = 0
                    Exit Sub
                End If
                MENU_BUTTON("仕入・在庫管理")
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "釣銭機操作"
                ' Each pass clears SYS_CASHCAENGER_CONNECT_ERROR and zeroes SYS_CASH_URIAGE, then
                ' opens the balance screen. That is frmD1LBM在高照会 when M_SYSF_TB(67).PARA2 is "1",
                ' otherwise frmC1CTL在高照会. If the screen closes without setting the error flag, the
                ' loop ends. Otherwise a retry prompt appears with "YES" as the default, and only
                ' "YES" repeats the loop.
                Do
                    SYS_CASHCAENGER_CONNECT_ERROR = False
                    SYS_CASH_URIAGE = 0

                    If M_SYSF_TB(67).PARA2 = "1" Then
                        SYS_BLACKBACK_FORM = "frmD1LBM在高照会"
                    Else
                        SYS_BLACKBACK_FORM = "frmC1CTL在高照会"
                    End If
                    SYS_CASH_ENPTY_CHECK = False
                    SYS_NYUKIN_KBN = 3

                    Dim frm As New frm01BACKFORM
                    frm.ShowDialog()
                    If SYS_CASHCAENGER_CONNECT_ERROR = False Then
                        Exit Do
                    End If

                    frm92KAKUNIN_DEFAULT = "YES"
                    frm92KAKUNIN_TITLE = "確認"
                    frm92KAKUNIN_MSG1 = "自動釣銭機との接続をリトライしますか？"
                    frm92KAKUNIN_MSG2 = "　は　い：リトライする"
                    frm92KAKUNIN_MSG3 = "　いいえ：終了する"
                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim frm9 As New frm01BACKFORM
                    frm9.ShowDialog()

                Loop While frm92KAKUNIN_STS = "YES"



            Case "仕入・在庫管理"
                SYS_BLACKBACK_FORM = "frm54OTC棚卸"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "日報・仕訳"
                SYS_BLACKBACK_FORM = "frm47日報_仕訳"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "企画管理"
                SYS_BLACKBACK_FORM = "frm73MNT_バンドル"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "月間実績管理"
                SYS_PRINT_MODE = "仕入月報"
                SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "基礎情報設定"
                If SOUSA_KENGEN_CHECK(15) = False Then
                    JIKKOU = 0
                    Exit Sub
                End If
                SYS_BLACKBACK_FORM = "frm72MNT_BUMON"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name
                SYS_TANTOU = SYS_TANTOU_BACK

            Case "レジ集計表"
                SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                SYS_TENKEN_REPORT_NO = 22
                SYS_TENKEN_REPORT_NAME = "ＯＴＣ商品売上"
                Dim frm As New frm01BACKFORM
                frm.ShowDialog()
                SYS_FORM_NAME = Me.Name

            Case "レジ点検・精算"
                ' The grey colour set by F2's job-selection branch means the register is stopped.
                ' In that case only a message is shown and no screen opens. Because this test
                ' reads ForeColor, changing that colour in F2 changes the result here.
                If btnFKEY03.ForeColor = Color.Gray Then
                    DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レジ機能が停止中です。レジ登録をクリックしてレジを再開始してください。", True)

                Else
                    ' When SYS_TSURISEN is "0", cash balance entry is blocked. The warning is
                    ' shown through frm03BACKFRM2 and SYS_BLACK1100_FORM, not the usual host form.
                    If SYS_TSURISEN = "0" Then
                        frm91KAKUNIN_TITLE = "警告"
                        frm91KAKUNIN_MSG1 = "本日のレジ開始処理（釣銭準備金登録）が行われて"
                        frm91KAKUNIN_MSG2 = "いないため現金在高登録を行うことができません。"
                        frm91KAKUNIN_MSG3 = ""

                        SYS_BLACK1100_FORM = "frm91KAKUNIN"
                        Dim xFrm As New frm03BACKFRM2
                        xFrm.ShowDialog()
                        SYS_FORM_NAME = Me.Name

                    Else
                        SYS_BLACKBACK_FORM = "frm41点検精算_現金在高"
                        Dim frm As New frm01BACKFORM
                        frm.ShowDialog()
                        SYS_FORM_NAME = Me.Name
                    End If
                End If
        End Select

        JIKKOU = 0
    End Sub

    ''' <summary>
    ''' F4 handler. Unlike F2 and F3, its dispatch runs inside Try: an exception is reported through
    ''' ERROR_MESSAGE with this method's name, and JIKKOU is still reset after the Catch.
    ''' </summary>
    Private Sub btnFKEY04_Click(sender As Object, e As EventArgs) Handles btnFKEY04.Click

        txtGYOMU.Focus()
        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If btnFKEY04.Text = "" Then
            Exit Sub
        End If

        If lblMENU_TITLE.Text <> "終　了" Then
            If SYS_TANTOU.D0010 = 0 Then
                SPKBEEP(4)
                DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "操作停止中です。操作開始を行ってください。", True)
                Exit Sub
            End If
        End If

        If JIKKOU = 1 Then
            Exit Sub
        End If

        JIKKOU = 1
        Call TraceOut("【" & btnFKEY04.Text & "】をクリック", 0)
        Try
            Select Case lblMENU_TITLE.Text

                Case "業務選択"
                    If SOUSA_KENGEN_CHECK(9) = False Then
                        JIKKOU = 0
                        Exit Sub
                    End If
                    MENU_BUTTON("日報・仕訳")
                    SYS_TANTOU = SYS_TANTOU_BACK

                Case "レジ点検・精算"
                    ' Tests btnFKEY03's colour rather than its own; F2 greys both keys together.
                    If btnFKEY03.ForeColor = Color.Gray Then
                        DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "レジ機能が停止中です。レジ登録をクリックしてレジを再開始してください。", True)

                    Else

                        ' When M_SYSF_TB(3).PARA2 is "1", REGI_CHECK_KUBUN is set before
                        ' SEISAN_SYORI runs in check mode. Otherwise settlement runs and
                        ' REGI_CHECK_KUBUN is left as it was. The same flag decides whether F2
                        ' greys F5.
                        If M_SYSF_TB(3).PARA2 = "1" Then
                            'レジチェック専用モード
                            REGI_CHECK_KUBUN = "チェック"
                            SEISAN_SYORI("レジチェック")
                        Else
                            'レジ精算
                            SEISAN_SYORI("レジ精算")
                        End If
                    End If

                ' No action in this menu, though the click is still traced and JIKKOU is cycled.
                Case "仕入・在庫管理"

                Case "月間実績管理"
                    SYS_PRINT_MODE = "売上入金管理表"
                    SYS_BLACKBACK_FORM = "frm58月間実績帳票"
                    Dim frm As New frm01BACKFORM
                    frm.ShowDialog()
                    SYS_FORM_NAME = Me.Name

                Case "基礎情報設定"
                    If SOUSA_KENGEN_CHECK(15) = False Then
                        JIKKOU = 0
                        Exit Sub
                    End If
                    SYS_BLACKBACK_FORM = "frm72MNT_分類"
                    Dim frm As New frm01BACKFORM
                    frm.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    SYS_TANTOU = SYS_TANTOU_BACK

                Case "企画管理"
                    SYS_BLACKBACK_FORM = "frm73MNT_バンドル商品"
                    Dim frm As New frm01BACKFORM
                    frm.ShowDialog()
                    SYS_FORM_NAME = Me.Name

                Case "終　了"
                    frm92KAKUNIN_DEFAULT = "NO"
                    frm92KAKUNIN_TITLE = "シャットダウン確認"
                    frm92KAKUNIN_MSG1 = SYS_ProductName & "を終了し、シャットダウンします。"
                    frm92KAKUNIN_MSG2 = "よろしいですか？"
                    frm92KAKUNIN_MSG3 = ""
                    SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                    Dim xFrm As New frm01BACKFORM
                    xFrm.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    If frm92KAKUNIN_STS <> "YES" Then
                        JIKKOU = 0
                        Exit Sub
                    End If
                    ' After the same confirmation pattern as restart, this path sets
                    ' SYS_RSVR_KEIJO and calls RENKEI_FILE_WRITE before SHUTDOWN. It writes no
                    ' reboot.txt and starts no updater.
                    Call TraceOut("シャットダウン", 0)
                    SYS_RSVR_KEIJO = 9
                    Call RENKEI_FILE_WRITE()
                    Call SHUTDOWN()

                Case "レジ集計表"
                    SYS_BLACKBACK_FORM = "frm40点検精算_レジ集計表"
                    SYS_TENKEN_REPORT_NO = 23
                    SYS_TENKEN_REPORT_NAME = "時間帯売上"
                    Dim frm As New frm01BACKFORM
                    frm.ShowDialog()
                    SYS_FORM_NAME = Me.Name
            End Select
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "btnFKEY04_Click", ex.Message)
        End Try

        JIKKOU = 0
    End Sub

End Class
