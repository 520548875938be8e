' Runs the main form's timers and small click handlers. The polling tick has two parts. On a
' server, inside a nightly time window, it prunes old .bak files, backs up the onregidb database,
' exports it, refreshes the upload copy of the master .mdb and restarts through an updater. At
' other times it keeps a companion process running and writes link files for it. The notice panel
' is filled from D_OSHI_TB, and list row indexes are reused as table indexes, so list and table
' order must match; a second timer hands DATA_ files one at a time to a BackgroundWorker that logs
' and deletes them.
Imports System.IO

Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick runs the nightly part first and then the daytime NSIPS part. The timer is switched
    ''' off on entry and back on at every exit, so a slow tick cannot overlap the next one.
    ''' </summary>
    Private Sub timNSIPS_Tick(sender As Object, e As EventArgs) Handles timNSIPS.Tick
        Dim NSIPSEND_FILE_NAME As String
        Dim strFILE_NAME() As String

        'ｻｰﾊﾞｰ 夜間の処理 -----------------------------------
        timNSIPS.Enabled = False
        Try
            ' The Do ... Loop runs at most once: every check leaves with Exit Do to the daytime
            ' part, and the nightly path ends with Exit Sub, so Loop never starts a second pass.
            Do
                If SVR_POS_KBN4 <> 1 Then Exit Do
                If M_SYSF_TB(41).PARA1 <> "1" Then Exit Do
                '夜間時間チェック
                If Now.ToString("yyyyMMdd") <= M_SYSF_TB(41).PARA3 Then Exit Do
                ' Dates compare as yyyyMMdd strings, so this point is reached only once the stored
                ' last-run date in PARA3 is before today. timSERVER_NIGHT_START makes the "date
                ' reached" trace appear once rather than on every tick.
                If timSERVER_NIGHT_START = 0 Then
                    timSERVER_NIGHT_START = 1
                    Call TraceOut("サーバー夜間処理実行日付になりました（ 現在:" & Now.ToString("yyyyMMdd") & " > 前回:" & M_SYSF_TB(41).PARA3 & " ）", 0)
                End If
                Dim strTime = Now.ToString("HHmm")
                ' HHmm strings compare correctly as text because they are fixed width. The window
                ' lies strictly between strTIME3 and strTIME1; for example, with "0100" and
                ' "0500", both "0030" and "0500" leave, while "0230" goes on.
                If strTime >= strTIME1 Or strTime <= strTIME3 Then Exit Do
                ' The wait file exists from the start of the window until the master copy is done.
                ' If a later step throws, the Catch below logs the error and removes it.
                If File.Exists(SYS_SYS_PATH & "\DBM\BACKUP.txt") = False Then
                    Call TraceOut("バックアップ中待機ファイル作成", 0)
                    Dim writerBACKUP = New System.IO.StreamWriter(SYS_SYS_PATH & "\DBM\BACKUP.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                    writerBACKUP.Write("ＤＢバックアップ中")
                    writerBACKUP.Close()
                End If
                ' The wait file is written as soon as the window opens, but the work waits until
                ' strTIME2. With strTIME2 "0200", a tick at "0130" only creates the file and
                ' leaves.
                If strTime < strTIME2 Then Exit Do
                Call TraceOut("■■■　夜間処理　開始　■■■", 0)

                '■夜間バックアップ（２：00前後）
                Call TraceOut("***** 更新サブプロ終了", 0)
                If M_SYSF_TB(286).PARA2 = "1" Then
                    SYS_RSVR_KEIJO = 9 '**** 予約集計予約 9:終了
                    Call RENKEI_FILE_WRITE()
                End If

                '夜間処理時間更新
                M_SYSF_TB(41).PARA3 = Now.ToString("yyyyMMdd")
                ' The last-run date is saved before the backup runs. If any later step throws, the
                ' next tick fails the date check, and the nightly work is not retried until the
                ' following day.
                W_SYSF_TB(0) = M_SYSF_TB(41)
                W_SYSF_CNT = 1
                Call M_SYSF_UPD(0)
                Dim di As New DirectoryInfo(SYS_BUP_PATH)
                ' AllDirectories also picks up .bak files in subfolders of SYS_BUP_PATH. The array
                ' keeps the order GetFiles returns, and the retention loop below relies on that
                ' order.
                Dim diar1() As FileInfo = di.GetFiles("*.bak", SearchOption.AllDirectories)
                Dim cnt As Integer = 0
                For Each dra As FileInfo In diar1
                    ' ReDim Preserve grows the array by one slot per file. With no files the array
                    ' stays Nothing, but cnt is 0, so the loop below never touches it.
                    ReDim Preserve strFILE_NAME(cnt)
                    strFILE_NAME(cnt) = dra.FullName
                    cnt += 1
                Next
                For i As Integer = cnt - 1 To 0 Step -1
                    ' Keeps the last nine entries of the list and deletes the rest. With cnt = 12,
                    ' i from 11 down to 3 satisfies i > 2 and is kept, while 2, 1 and 0 are
                    ' deleted; tonight's backup is written afterwards, so up to ten remain.
                    If i > cnt - 10 Then
                        Call TraceOut(strFILE_NAME(i) & " KEEP", 0)
                    Else
                        Call TraceOut(strFILE_NAME(i) & " DELETE", 0)
                        File.Delete(strFILE_NAME(i))
                    End If
                Next

                '夜間バックアップ（onregidb からの抜き出し）
                NSIPSEND_FILE_NAME = "BACKUP DATABASE onregidb TO DISK = '" & Replace(SYS_BUP_PATH, "'", "''") & "\onregidb_" & Now.ToString("yyyyMMdd") & ".bak' WITH FORMAT,NAME = 'Full Backup of onregidb'"
                ' Single quotes in the backup path were doubled above so the path stays a valid
                ' T-SQL string literal.
                Call TraceOut(NSIPSEND_FILE_NAME, 0)
                ' A failed backup is only logged; the export, the master copy and the restart
                ' still go ahead.
                Try
                    MSTDB.Execute(NSIPSEND_FILE_NAME)
                    Call TraceOut("ＤＢバックアップ成功", 0)
                Catch ex As Exception
                    Call TraceOut("ＤＢバックアップ失敗", 0)
                    Call TraceOut(ex.Message, 0)
                End Try
                'SQLサーババックアップ書出し
                Call ONREGIDB_EXPORT()
                '基準db（DBMを上書即して各kic_kpos.mdbを更新）
                Call TraceOut("Copy " & SYS_SYS_PATH & "\DBM\" & SYS_DBM_NAME & ".mdb, " & SYS_SYS_PATH & "\UPL\" & SYS_DBM_NAME & ".mdb", 0)
                ' Overwrites the UPL copy of the master .mdb. If this throws, the outer Catch
                ' removes the wait file instead of the lines below.
                File.Copy(SYS_SYS_PATH & "\DBM\" & SYS_DBM_NAME & ".mdb", SYS_SYS_PATH & "\UPL\" & SYS_DBM_NAME & ".mdb", True)
                If File.Exists(SYS_SYS_PATH & "\DBM\BACKUP.txt") = True Then
                    Call TraceOut("バックアップ中待機ファイル削除", 0)
                    File.Delete(SYS_SYS_PATH & "\DBM\BACKUP.txt")
                End If
                'ONRUPD.exe　REBOOT 発動
                '******************************
                If File.Exists(SYS_DBM_PATH & "\" & SYS_SYS_NAME & ".txt") = True Or File.Exists(SYS_DBM_PATH & "\server.txt") = True Then   ' ２台目チェックのため server.txt 追加
                    'REBOOT.txt 作成
                    Dim writerRSTART = New System.IO.StreamWriter(SYS_DBM_PATH & "\reboot.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                    ' reboot.txt is written only when the system-name marker or server.txt exists
                    ' in SYS_DBM_PATH. It holds SYS_TANTOU.D0010 and SYS_USERID, separated by a
                    ' comma.
                    writerRSTART.WriteLine(SYS_TANTOU.D0010.ToString & "," & SYS_USERID)
                    writerRSTART.Close()
                    Call TraceOut("reboot.txt 作成", 0)

                    ' M_ONREGIUSR_STARTKBN is called with "1" here and with "0" after a daytime
                    ' launch; a True result is only traced.
                    If M_ONREGIUSR_STARTKBN("1") = True Then
                        Call TraceOut("■■ " & SYS_NSP_PATH & " 再起動開始をサーバに更新", 0)
                    End If
                End If
                '******************************

                Dim strPath As String
                Call TraceOut(SYS_ProductName & "再起動", 0)
                ' Only "IxneVik" and "KPOS" set strPath. For any other name Process.Start throws,
                ' and the outer Catch sends the tick on to the daytime part without closing
                ' the form.
                Select Case SYS_SYS_NAME
                    Case "IxneVik"
                        strPath = SYS_SYS_PATH & "\Bin\ONRUPD.exe"
                    Case "KPOS"
                        strPath = SYS_SYS_PATH & "\Bin\KPOSUPD.exe"
                End Select
                ' The updater is launched with the REBOOT argument and the form closes; Exit Sub
                ' keeps the daytime part from running on this path.
                Process.Start(strPath, "REBOOT")
                Me.Close()
                timNSIPS.Enabled = True
                Exit Sub
            Loop
        Catch ex As Exception
            ' Any failure in the nightly part is logged here. The wait file is removed inside its
            ' own Try, so a failed delete cannot stop the daytime part that follows.
            Call TraceOut("■■■　夜間処理　異常　■■■", 0)
            Call TraceOut(ex.Message, 0)
            Try
                If File.Exists(SYS_SYS_PATH & "\DBM\BACKUP.txt") = True Then
                    Call TraceOut("バックアップ中待機ファイル削除", 0)
                    File.Delete(SYS_SYS_PATH & "\DBM\BACKUP.txt")
                End If
            Catch ex2 As Exception
                Call TraceOut(ex2.Message, 0)
            End Try
        End Try
        ''-----------------------------------------------------

        '-----------------------------------------------
        'NSIPS自動送信 2011.02.23
        '-----------------------------------------------
        Try
            '--- バックグラウンド処理中断
            If BACKGROUND_WAIT = True Then
                ' BACKGROUND_WAIT_MODE remembers the last traced state, so the stopped or running
                ' trace is written only when the state changes, not on every tick.
                If BACKGROUND_WAIT_MODE <> BACKGROUND_WAIT Then
                    Call TraceOut("BACKGROUND【停止中】", 8)
                    BACKGROUND_WAIT_MODE = BACKGROUND_WAIT
                End If
                timNSIPS.Enabled = True
                Exit Sub
            Else
                If BACKGROUND_WAIT_MODE <> BACKGROUND_WAIT Then
                    Call TraceOut("BACKGROUND【実行中】", 8)
                    BACKGROUND_WAIT_MODE = BACKGROUND_WAIT
                End If
            End If
            '--- 研修モード中は動かさない
            If M_SYSF_TB(286).PARA1 = RESECON_XX Then
                timNSIPS.Enabled = True
                Exit Sub
            End If
            '--- NSの機器なし
            If SVR_POS_KBN1 = 1 Then
                ' A missing NSIPS_INDEX_PATH slows polling to once a minute and shows the offline
                ' label. Once the folder is back, polling returns to every five seconds and the
                ' label hides.
                If Directory.Exists(NSIPS_INDEX_PATH) = False Then
                    timNSIPS.Interval = 60000
                    lblNSIPS_OFFLINE.Visible = True
                    timNSIPS.Enabled = True
                    Exit Sub
                Else
                    timNSIPS.Interval = 5000
                    lblNSIPS_OFFLINE.Visible = False
                End If
            End If
            '--- NSプロセス動いておらず・・・起動設定されてたら起動
            If SVR_POS_KBN1 = 1 Then
                If M_SYSF_TB(286).PARA2 = "1" Then
                    '終了確認ファイル
                    Dim strEND_FILE As String = SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end"
                    ' While launching is configured, the end-check file, named from SYS_SYS_NAME
                    ' plus "ns.end", is deleted on every tick before the process handling.
                    If File.Exists(strEND_FILE) = True Then
                        File.Delete(strEND_FILE)
                    End If

                    'DATE更新あれば連携
                    If SYS_EDATE_JYOTAI <> "" And SYS_EDATE <> "" Then
                        ' A link file is written only when both SYS_EDATE_JYOTAI and SYS_EDATE are
                        ' non-empty. SYS_NSIPS_CHECK = 1 selects kind 0, and any other value
                        ' selects kind 1.
                        If SYS_NSIPS_CHECK = 1 Then
                            SYS_RSVR_KEIJO = 0 '**** 予約集計予約 0:なし
                        Else
                            SYS_RSVR_KEIJO = 1 '**** 予約集計予約 1:売上集計
                        End If
                        SYS_RSVR_EDATE = SYS_EDATE '**** 予約集計営業日
                        SYS_RSVR_KAINO = SYS_KAISETSU '**** 予約集計開閉設定ID
                        SYS_RSVR_POSNO = SYS_POS_NO '**** 予約集計POS番号（99）
                        Call RENKEI_FILE_WRITE()
                    End If
                    If SYS_RSVR_KIDOU = "1" Then
                        ' Once the process is launched, it is checked only on every eleventh tick.
                        ' The count climbs from 0 to 10 over ten ticks, then the next tick runs
                        ' the check and resets it: about 55 seconds at the 5-second interval.
                        If SYS_RSVR_KIDOU_COUNT = 10 Then
                            Dim strNSP As String = SYS_SYS_NAME & "ns"
                            Dim strPROC As String = ""
                            Dim Ps As Process() = Process.GetProcesses()
                            For Each p As Process In Ps
                                ' A process that throws while PROCESS_IS inspects it is skipped,
                                ' rather than ending the search.
                                Try
                                    If PROCESS_IS(p, strNSP) Then
                                        strPROC = "1"
                                        Exit For
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                            If strPROC = "" Then
                                Call TraceOut("■■ " & strNSP & " 未起動", 0)
                                ' Clearing SYS_RSVR_KIDOU sends the next tick into the launch
                                ' branch.
                                SYS_RSVR_KIDOU = ""
                            End If
                            SYS_RSVR_KIDOU_COUNT = 0
                        Else
                            SYS_RSVR_KIDOU_COUNT = SYS_RSVR_KIDOU_COUNT + 1
                        End If
                    Else
                        Try
                            Dim strNSPATH As String = SYS_NSP_PATH
                            ' Drops the last four characters and appends .bat, so "C:\X\app.exe"
                            ' becomes "C:\X\app.bat". The batch file is started only when row 43
                            ' PARA1 is "1" and that file exists; otherwise the path itself is
                            ' started.
                            Dim strNSPATH1 As String = Mid(SYS_NSP_PATH, 1, SYS_NSP_PATH.Length - 4) & ".bat"
                            If M_SYSF_TB(43).PARA1 = "1" Then
                                If File.Exists(strNSPATH1) = True Then
                                    Process.Start(strNSPATH1)
                                Else
                                    Process.Start(strNSPATH)
                                End If
                            Else
                                Process.Start(strNSPATH)
                            End If
                            Call TraceOut("■■ " & SYS_NSP_PATH & " 起動", 0)
                            ' Set only after Process.Start returns. If the start throws, the flag
                            ' stays unset and the next tick tries again.
                            SYS_RSVR_KIDOU = "1"
                            If M_ONREGIUSR_STARTKBN("0") = True Then
                                Call TraceOut("■■ " & SYS_NSP_PATH & " 起動完了をサーバに更新", 0)
                            End If
                        Catch ex As Exception
                            Call TraceOut("■■ " & SYS_NSP_PATH & " 起動失敗", 0)
                            Call TraceOut(ex.Message, 0)
                        End Try
                    End If
                    BACKGROUND_JIKKO = False
                End If
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE("frm00MAIN", "timNSIPS", ex.Message)
        End Try

        ' Reached after the daytime part finishes or its error is reported; the timer is re-armed
        ' and lblCHECK is shown.
        timNSIPS.Enabled = True
        lblCHECK.Visible = True
    End Sub
    Private Sub timEND_Tick(sender As Object, e As EventArgs) Handles timEND.Tick
        ' Disabling first makes this a one-shot timer, so Close is called only once.
        timEND.Enabled = False
        Call TraceOut(SYS_SYS_NAME & " 終了", 0)
        Me.Close()
    End Sub
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles picHACYU.Click
        SYS_BLACKBACK_FORM = "frm88発注"
        Dim BACKFORM As New frm01BACKFORM
        BACKFORM.ShowDialog()
    End Sub
    Private Sub btnSYSPARA_Click(sender As Object, e As EventArgs) Handles btnSYSPARA.Click
        SYS_BLACKBACK_FORM = "frmA1システム設定"
        Dim BACKFORM As New frm01BACKFORM
        BACKFORM.ShowDialog()
        ' Once the settings dialog closes, the upload panel follows setting row 264 PARA1, so a
        ' change made in the dialog shows at once.
        If M_SYSF_TB(264).PARA1 = "1" Then
            pnlUPLOAD.Visible = True
        Else
            pnlUPLOAD.Visible = False
        End If
    End Sub
    Private Sub btnUPLOAD_Click(sender As Object, e As EventArgs) Handles btnUPLOAD.Click
        SYS_BLACKBACK_FORM = "frmA5マスタアップロード"
        Dim BACKFORM As New frm01BACKFORM
        BACKFORM.ShowDialog()
    End Sub
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(SYS_HELPTOP_NAME, SYS_HELPTOP_HTML)
    End Sub

    Private Sub picOSHIRASE_Click(sender As Object, e As EventArgs) Handles picOSHIRASE.Click
        ' The list is rebuilt from scratch with the checkbox state passed to D_OSHI_GETALL. If
        ' that returns False, the list stays empty but the panel still opens.
        pnlJYUYOU.Visible = False
        lvwOSHIRASE.Items.Clear()
        If D_OSHI_GETALL(chkKIDOKU.Checked) = True Then
            For I As Integer = 0 To D_OSHI_CNT - 1
                Dim lvi As ListViewItem
                lvi = New ListViewItem
                lvi.Text = ""
                ' Read notices (D0080 = 1) use D0050 as the image index and are greyed. Others use
                ' the image one before it, so with D0050 = 3 an unread item shows image 2 and a
                ' read one shows image 3.
                If D_OSHI_TB(I).D0080 = 1 Then
                    lvi.ImageIndex = D_OSHI_TB(I).D0050
                Else
                    lvi.ImageIndex = CInt(D_OSHI_TB(I).D0050) - 1
                End If
                lvi.SubItems.Add(D_OSHI_TB(I).D0060)
                lvi.SubItems.Add(D_OSHI_TB(I).D0040)
                lvwOSHIRASE.Items.Add(lvi)
                If D_OSHI_TB(I).D0080 = 1 Then
                    ' Items(I) is the item just added only because the list was cleared first and
                    ' each table row adds exactly one item.
                    lvwOSHIRASE.Items(I).BackColor = Color.LightGray
                End If
            Next
        End If
        pnlOSHIRASE.Visible = True
        picOSHIRASE.Visible = False
    End Sub
    Private Sub picOSHIRASE_CLOSE_Click(sender As Object, e As EventArgs) Handles picOSHIRASE_CLOSE.Click
        pnlOSHIRASE.Visible = False
        picOSHIRASE.Visible = True
    End Sub

    Private Sub lvwOSHIRASE_Click(sender As Object, e As EventArgs) Handles lvwOSHIRASE.Click
        Try
            txtGYOMU.Focus()
            If lvwOSHIRASE.SelectedItems.Count <> 0 Then
                Dim lvs As Integer
                ' The selected index is used directly as an index into D_OSHI_TB. This holds only
                ' while the list rows follow the table order they were built from.
                lvs = lvwOSHIRASE.SelectedItems(0).Index
                Call HELP_GAMEN("お知らせ掲示板", D_OSHI_TB(lvs).D0070)
                Call D_OSHI_KIDOKU(D_OSHI_TB(lvs).D0010)
                ' Reloads the list after marking the notice read. The new-notice flag is then
                ' based on the unread entries among the reloaded ones.
                picOSHIRASE_Click(sender, e)
                Dim intNEW As Integer = 0
                For I As Integer = 0 To D_OSHI_CNT - 1
                    ' Any entry whose D0080 is not 1 counts as unread and sets SYS_OSHIRASE_NEW.
                    If D_OSHI_TB(I).D0080 <> 1 Then intNEW += 1
                Next
                If intNEW > 0 Then
                    SYS_OSHIRASE_NEW = True
                Else
                    SYS_OSHIRASE_NEW = False
                End If
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "lvwOSHIRASE_Click", ex.Message)
        End Try
    End Sub

    Private Sub chkKIDOKU_CheckedChanged(sender As Object, e As EventArgs) Handles chkKIDOKU.CheckedChanged
        If chkKIDOKU.Checked = True Then
            chkKIDOKU.Text = "する"
        Else
            chkKIDOKU.Text = "しない"
        End If

        ' Reloads the list with the same rules as picOSHIRASE_Click, but leaves the visibility of
        ' both panels unchanged.
        lvwOSHIRASE.Items.Clear()
        If D_OSHI_GETALL(chkKIDOKU.Checked) = True Then
            For I As Integer = 0 To D_OSHI_CNT - 1
                Dim lvi As ListViewItem
                lvi = New ListViewItem
                lvi.Text = ""
                If D_OSHI_TB(I).D0080 = 1 Then
                    lvi.ImageIndex = D_OSHI_TB(I).D0050
                Else
                    lvi.ImageIndex = CInt(D_OSHI_TB(I).D0050) - 1
                End If
                lvi.SubItems.Add(D_OSHI_TB(I).D0060)
                lvi.SubItems.Add(D_OSHI_TB(I).D0040)
                lvwOSHIRASE.Items.Add(lvi)
                If D_OSHI_TB(I).D0080 = 1 Then
                    lvwOSHIRASE.Items(I).BackColor = Color.LightGray
                End If
            Next
        End If
    End Sub

    Private Sub timOFFLINE_Tick(sender As Object, e As EventArgs) Handles timOFFLINE.Tick
        timOFFLINE.Enabled = False
        Try
            SYS_BLACKBACK_FORM = "frm00MAIN_OFFLINE"
            Dim BACKFORM As New frm01BACKFORM
            ' End stops the whole application once the offline dialog closes. If showing the
            ' dialog throws, the error is swallowed and the timer stays off.
            BACKFORM.ShowDialog()
            End
        Catch ex As Exception
        End Try
    End Sub

    Private Sub timSUBPOS_Tick(sender As Object, e As EventArgs) Handles timSUBPOS.Tick
        timSUBPOS.Enabled = False
        ' The timer is paused while the date display refreshes; server mode skips the refresh but
        ' still re-arms the timer.
        If SYS_SERVER_MODE = False Then
            Call EIGYOU_DATE_HYOUJI()
        End If
        timSUBPOS.Enabled = True
    End Sub

    Private Sub btnDBEXPT_Click(sender As Object, e As EventArgs) Handles btnDBEXPT.Click
        Call ONREGIDB_EXPORT()
        ' Red marks that an export was run from here; lblSVRPARA_Click resets the colour.
        btnDBEXPT.BackColor = Color.Red
    End Sub

    Private Sub btnBACKUP_Click(sender As Object, e As EventArgs) Handles btnBACKUP.Click
        Dim NSIPSEND_FILE_NAME As String
        ' Builds the same backup statement as the nightly run, writing to today's file name. The
        ' button turns red only if Execute does not throw.
        NSIPSEND_FILE_NAME = "BACKUP DATABASE onregidb TO DISK = '" & Replace(SYS_BUP_PATH, "'", "''") & "\onregidb_" & Now.ToString("yyyyMMdd") & ".bak' WITH FORMAT,NAME = 'Full Backup of onregidb'"
        Call TraceOut(NSIPSEND_FILE_NAME, 0)
        Try
            MSTDB.Execute(NSIPSEND_FILE_NAME)
            btnBACKUP.BackColor = Color.Red
        Catch ex As Exception
            Call TraceOut("ＤＢバックアップ失敗", 0)
            Call TraceOut(ex.Message, 0)
        End Try
    End Sub

    Private Sub lblSVRPARA_Click(sender As Object, e As EventArgs) Handles lblSVRPARA.Click
        ' Toggles both test buttons together and mirrors the state in setting row 9 PARA1: "TEST"
        ' when shown, empty when hidden. Their colours are reset either way.
        btnDBEXPT.BackColor = Color.DarkSlateGray
        btnBACKUP.BackColor = Color.DarkSlateGray
        If btnDBEXPT.Visible = True Then
            btnDBEXPT.Visible = False
            btnBACKUP.Visible = False
            M_SYSF_TB(9).PARA1 = ""
        Else
            btnDBEXPT.Visible = True
            btnBACKUP.Visible = True
            M_SYSF_TB(9).PARA1 = "TEST"
        End If
    End Sub

    Private Sub lblPCNAME_Click(sender As Object, e As EventArgs) Handles lblPCNAME.Click
        Call lblSVRPARA_Click(sender, e)
    End Sub

    Private Sub lblDLKBN_DoubleClick(sender As Object, e As EventArgs) Handles lblDLKBN.DoubleClick
        ' The settings dialog opens only when the menu title shows the basic settings screen;
        ' otherwise the double-click does nothing.
        If lblMENU_TITLE.Text = "基礎情報設定" Then
            SYS_BLACKBACK_FORM = "frmA1システム設定"
            Dim BACKFORM As New frm01BACKFORM
            BACKFORM.ShowDialog()
            If M_SYSF_TB(264).PARA1 = "1" Then
                pnlUPLOAD.Visible = True
            Else
                pnlUPLOAD.Visible = False
            End If
        End If
    End Sub

    Private Sub btnRECOVERY_Click(sender As Object, e As EventArgs) Handles btnRECOVERY.Click
        Dim Form As New frm95RECOVERY
        Form.ShowDialog()
    End Sub
    ''' <summary>
    ''' A double-click on lblPCNAME also raises Click first, so it toggles the test buttons as well
    ''' as this recovery panel.
    ''' </summary>
    Private Sub lblPCNAME_DoubleClick(sender As Object, e As EventArgs) Handles lblPCNAME.DoubleClick
        If lblMENU_TITLE.Text = "基礎情報設定" Then
            If pnlRECOVERY.Visible = False Then
                pnlRECOVERY.Visible = True
            Else
                pnlRECOVERY.Visible = False
            End If
        End If
    End Sub

    Private Sub timBackgroundWorker_Tick(sender As Object, e As EventArgs) Handles timBackgroundWorker.Tick
        Dim files As String()
        timBackgroundWorker.Enabled = False
        ' Scans a fixed folder for DATA_ files. RunWorkerAsync sets IsBusy at once, so at most one
        ' file starts per tick, and the rest are picked up on later ticks.
        files = Directory.GetFiles("C:\IxneVik\FIL", "DATA_*", SearchOption.AllDirectories)
        If files.Length > 0 Then
            Call TraceOut("timBackgroundWorker 件数=" & files.Length, 0)
            For i As Integer = 0 To files.Length - 1
                If BackgroundWorker1.IsBusy = False Then
                    BackgroundWorker1.RunWorkerAsync(files(i))
                End If
            Next
        End If
        timBackgroundWorker.Enabled = True
    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on a worker thread: reads the whole file as Shift_JIS, logs its text, then deletes
        ' the file before setting the result.
        Dim fileName As String = e.Argument
        Dim datas As String
        Call TraceOut("BackgroundWorker1 開始　" & fileName, 0)
        Dim reader = New System.IO.StreamReader(fileName, System.Text.Encoding.GetEncoding("shift_jis"))
        datas = reader.ReadToEnd
        reader.Close()
        Call TraceOut("BackgroundWorker1 DATAE:" & datas, 0)
        File.Delete(fileName)
        e.Result = "処理完了"
        Call TraceOut("BackgroundWorker1 終了", 0)
    End Sub

    Private Sub lblMENU_TITLE_Click(sender As Object, e As EventArgs) Handles lblMENU_TITLE.Click
        ' In server or development mode, clicking the title moves the form between left edge 0 and
        ' 50.
        If SYS_SERVER_MODE = True Or SYS_KAIHATSU_MODE = True Then
            If Me.Left = 0 Then
                Me.Left = 50
            Else
                Me.Left = 0
            End If
        End If
    End Sub
End Class
