' Drives the main menu form's keyboard shortcuts, shutdown, global hotkeys, image list and
' business-day status panel. Function keys, Escape and menu numbers typed into txtGYOMU all end in
' the same btnFKEYnn_Click handlers as the on-screen buttons. On closing, the form closes the
' database, backs up the database file, releases the global hotkeys and may write an end marker
' file. WndProc reacts to those hotkeys only while M_SYSF_TB(285).PARA4 is "1", which is the same
' setting that decides whether closing releases them. The remaining routines fill shared globals
' (image paths and counts, SYS_KIRIKAE_TIME, the SYS_RSVR_* values, SYS_POINT_RITSU) from the file
' system and system settings.
Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

    '***************************************************************************
    '* キーイベント
    '***************************************************************************
    Private Sub frm00MAIN_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '押されたキーは何かな？
        Select Case e.KeyData
            ' KeyData includes modifier bits, so a key pressed with Shift, Ctrl or Alt matches no
            ' case and nothing runs; only the bare keys listed here act. The form gets these
            ' events before its controls only when KeyPreview is on.
            Case Keys.F1                        'キーF1が押されたとき
                btnFKEY01_Click(sender, e)
            Case Keys.F2                        'キーF2が押されたとき
                btnFKEY02_Click(sender, e)
            Case Keys.F3                        'キーF3が押されたとき
                btnFKEY03_Click(sender, e)
            Case Keys.F4                        'キーF4が押されたとき
                btnFKEY04_Click(sender, e)
            Case Keys.F5                        'キーF5が押されたとき
                btnFKEY05_Click(sender, e)
            Case Keys.F6                        'キーF6が押されたとき
                btnFKEY06_Click(sender, e)
            Case Keys.F7                        'キーF7が押されたとき
                btnFKEY07_Click(sender, e)
            Case Keys.F8                        'キーF8が押されたとき
                btnFKEY08_Click(sender, e)
            Case Keys.F9                        'キーF9が押されたとき
                btnFKEY09_Click(sender, e)
            Case Keys.F10                       'キーF10が押されたとき
                btnFKEY10_Click(sender, e)
            Case Keys.F11                       'キーF11が押されたとき
                btnFKEY11_Click(sender, e)
            Case Keys.F12                       'キーF12が押されたとき
                btnFKEY12_Click(sender, e)
            Case Keys.F13                       'キーF13が押されたとき
                btnFKEY13_Click(sender, e)
            Case Keys.F14                       'キーF14が押されたとき
                btnFKEY14_Click(sender, e)
            Case Keys.F15                       'キーF15が押されたとき
                btnFKEY15_Click(sender, e)
            Case Keys.F16                       'キーF16が押されたとき
                btnFKEY16_Click(sender, e)
            Case Keys.F17                       'キーF17が押されたとき
                btnFKEY17_Click(sender, e)
            Case Keys.F18                       'キーF18が押されたとき
                btnFKEY18_Click(sender, e)
            Case Keys.F19                       'キーF19が押されたとき
                btnFKEY19_Click(sender, e)
            Case Keys.F20                       'キーF20が押されたとき
                btnFKEY20_Click(sender, e)
            ' Escape routes to the same handler as the on-screen Escape button, so changing
            ' btnESC_Click changes both.
            Case Keys.Escape                    'キーESCが押されたとき
                btnESC_Click(sender, e)
        End Select
    End Sub

    '***************************************************************************
    '* キー入力チェック処理
    '***************************************************************************
    Private Sub txtGYOMU_KeyPress(ByVal sender As Object, _
              ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGYOMU.KeyPress

        ' Enter dispatches the typed number, and every other key goes through the digit filter
        ' below.
        If e.KeyChar = Chr(13) Then         'リターン

            e.Handled = True                '既定のビープ音を消す

            ' The text is compared as an exact string, so "01" or "21" matches no case and only
            ' clears the box.
            Select Case txtGYOMU.Text       '入力さててた業務番号からファンクションキーを起動
                Case "1"
                    btnFKEY01_Click(sender, e)
                Case "2"
                    btnFKEY02_Click(sender, e)
                Case "3"
                    btnFKEY03_Click(sender, e)
                Case "4"
                    btnFKEY04_Click(sender, e)
                Case "5"
                    btnFKEY05_Click(sender, e)
                Case "6"
                    btnFKEY06_Click(sender, e)
                Case "7"
                    btnFKEY07_Click(sender, e)
                Case "8" '開局処理
                    btnFKEY08_Click(sender, e)
                Case "9" '当日売上処理
                    btnFKEY09_Click(sender, e)
                Case "10"
                    btnFKEY10_Click(sender, e)
                Case "11"
                    btnFKEY11_Click(sender, e)
                Case "12"
                    btnFKEY12_Click(sender, e)
                Case "13"
                    btnFKEY13_Click(sender, e)
                Case "14"
                    btnFKEY14_Click(sender, e)
                Case "15"
                    btnFKEY15_Click(sender, e)
                Case "16"
                    btnFKEY16_Click(sender, e)
                Case "17"
                    btnFKEY17_Click(sender, e)
                Case "18"
                    btnFKEY18_Click(sender, e)
                Case "19"
                    btnFKEY19_Click(sender, e)
                Case "20"
                    btnFKEY20_Click(sender, e)
            End Select

            ' The box is cleared after every Enter, whether or not a number matched, so a failed
            ' entry never carries over.
            txtGYOMU.Text = ""              '数値をクリア

        Else
            '数値のみ制限
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
                'イベントをキャンセルする
                e.Handled = True
            End If
        End If

    End Sub


    '********************************************************************************
    '*　フォームクローズ
    '********************************************************************************
    Private Sub frm00MAIN_FormClosing(ByVal sender As Object, _
                   ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            Dim path As String
            Dim newName As String

            ''データベースの終了処理
            If SYS_UnhandledException = 1 Then
                ' An unhandled exception turns this close into a restart request. The flag is
                ' reset and the close cancelled before the database is touched, so the next close
                ' attempt runs the full shutdown.
                SYS_REBOOT_KBN = 1      '再起動扱いにする
                SYS_UnhandledException = 0
                e.Cancel = True
                Exit Sub
            End If

            ' The database is closed before the backup below copies its file.
            Call CLOSE_MSTDB()                                                                                  'データベースのクローズ
            Call TraceOut("■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■", 0)
            Call TraceOut("■■　　　　　　　　　" & SYS_ProductName & "ＭＡＩＮ　<終了>　　　　　　　■■", 0)
            Call TraceOut("■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■", 0)

            'バックアップ処理
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then

                'サブレジのチェック
                If SYS_POS_NO < 90 Then '管理用PC・KVSでない場合のみ

                    Try
                        ' Despite the names, path is the backup destination and newName is the
                        ' source database file. Each register's backup name ends in its own
                        ' SYS_POS_NO, so registers sharing the server folder do not overwrite each
                        ' other.
                        path = SVR_SYS_PATH & "\BUP\" & SYS_DBM_NAME & "_" & SYS_POS_NO & ".mdb"    'コピー先
                        newName = SYS_DBM_PATH & "\" & SYS_DBM_NAME & ".mdb"                        'コピー元
                        ' The database is first copied to a temporary file. The old backup is
                        ' deleted only after that copy succeeds. Each register keeps one backup,
                        ' replaced on every exit.
                        Dim tmpName As String = path & ".tmp"
                        System.IO.File.Copy(newName, tmpName, True)
                        If System.IO.File.Exists(path) Then
                            System.IO.File.Delete(path)
                        End If
                        ' A failed delete or copy is traced and not raised, so a failed backup never
                        ' stops the form from closing.
                        System.IO.File.Move(tmpName, path)
                    Catch ex As Exception
                        Call TraceOut("バックアップ失敗：" & ex.Message, 0)
                    End Try

                End If

            End If

            ''
            ''ホットキー解除処理
            If M_SYSF_TB(285).PARA4 = "1" Then

                ' This setting decides which hotkey pair is released: "HOME/END" releases the H
                ' and E IDs, and any other value releases X and Z. Each ID is unregistered from
                ' this window and then its atom is deleted.
                Select Case M_SYSF_TB(286).PARA4

                    Case "HOME/END"
                        UnregisterHotKey(Me.Handle, hotkeyID_H)
                        GlobalDeleteAtom(hotkeyID_H)
                        UnregisterHotKey(Me.Handle, hotkeyID_E)
                        GlobalDeleteAtom(hotkeyID_E)
                    Case Else
                        UnregisterHotKey(Me.Handle, hotkeyID_X)
                        GlobalDeleteAtom(hotkeyID_X)
                        UnregisterHotKey(Me.Handle, hotkeyID_Z)
                        GlobalDeleteAtom(hotkeyID_Z)

                End Select

            End If

            ' Only when both settings are "1" is the marker file written, and only if it does not
            ' already exist.
            If M_SYSF_TB(68).PARA1 = "1" AndAlso M_SYSF_TB(67).PARA2 = "1" Then 'システムオプション(ラウンド連動機型で、手動起動の場合
                If System.IO.File.Exists("C:\Laurel\BIN\LAUREL.end") = False Then
                    ' Nothing is written before Close, so this just creates an empty file.
                    Dim writer As New System.IO.StreamWriter("C:\Laurel\BIN\LAUREL.end", False, System.Text.Encoding.GetEncoding("shift_jis"))
                    writer.Close()
                End If
            End If

        Catch ex As Exception
            ' End stops the whole program right after the message, so a failure at any step above
            ' skips every later shutdown step.
            ERROR_MESSAGE(Name, "frm00MAIN_FormClosing", ex.Message)
            End
        End Try

    End Sub

    ''************************************************************************
    ''* WndProcオーバーライド
    ''* メッセージが送信されるたびに呼ばれる
    ''************************************************************************
    Protected Overrides Sub WndProc(ByRef m As Message)

        ' The base handler runs first, so every message gets its normal processing before the
        ' hotkey check.
        MyBase.WndProc(m)

        'ホットキーメッセージは0x0312
        'これ以外のメッセージの時は終了！
        Const WM_HOTKEY As Integer = &H312

        If m.Msg <> WM_HOTKEY Then
            Exit Sub
        End If

        If M_SYSF_TB(285).PARA4 = "1" Then

            ' This line is traced for every hotkey message while the setting is on, ahead of the
            ' per-key line.
            Call TraceOut("frm10売上登録", 0)

            'WParamにID値が入ってす

            Select Case m.WParam
                Case hotkeyID_X
                    Call TraceOut("ホットキー(Alt+X)押下", 0)
                Case hotkeyID_Z
                    Call TraceOut("ホットキー(Alt+Z)押下", 0)
                Case hotkeyID_E
                    Call TraceOut("ホットキー(End)押下", 0)
                Case hotkeyID_H
                    Call TraceOut("ホットキー(Home)押下", 0)
            End Select

            Select Case m.WParam
                Case hotkeyID_X, hotkeyID_E
                    Me.SendToBack()    'フォームの背面移動
                    ' After sending itself behind other windows, the form sends Alt+Tab and waits
                    ' until it is processed, which moves focus to another window.
                    System.Windows.Forms.SendKeys.SendWait("%{TAB}")
                Case hotkeyID_Z, hotkeyID_H
                    ' Z and Home bring the form back to the front, reversing X and End.
                    Me.Activate()     'フォームをアクティブ
            End Select

        End If

    End Sub

    ''************************************************************
    ''* 外部：画像データファイル情報
    ''************************************************************
    Private Sub SET_SUBDSP_DATA()
        ' Fills the image globals from the server image folder. KAIKEI and KANRYO images go into
        ' their own path fields, and every other image file is added to IMGFILE_NAME, with
        ' IMGFILE_NAME_CNT holding how many were added. J starts at 0 and is the next free slot.
        Dim J As Short

        IMGFILE_NAME_CNT = 0

        For Each tmpPath As String In System.IO.Directory.GetFiles(SVR_IMG_PATH)
            ' Only the tail of the path is compared, so for "...\KAIKEI.png" the last 10
            ' characters are "KAIKEI.png". Any longer name ending the same way, such as
            ' "XKAIKEI.png", also matches.
            Dim fileName As String = Microsoft.VisualBasic.Right(tmpPath, 10)
            ' ".jpeg" makes the name one character longer, so 11 characters are taken to get
            ' "KAIKEI.jpeg".
            If Microsoft.VisualBasic.Right(tmpPath, 5) = ".jpeg" Then
                fileName = Microsoft.VisualBasic.Right(tmpPath, 11)
            End If

            Select Case fileName                                    'ファイル名が
                Case "KAIKEI.gif", "KAIKEI.png", "KAIKEI.jpg", "KAIKEI.jpe", "KAIKEI.jpeg", "KAIKEI.bmp"
                    KAIKEI_FILE_NAME = tmpPath
                    ' Continue For keeps these two images out of IMGFILE_NAME. If several
                    ' extensions of the same name exist, the one listed last wins.
                    Continue For
                Case "KANRYO.gif", "KANRYO.png", "KANRYO.jpg", "KANRYO.jpe", "KANRYO.jpeg", "KANRYO.bmp"
                    KANRYO_FILE_NAME = tmpPath
                    Continue For
            End Select

            Dim lastNiKinji As String = Microsoft.VisualBasic.Right(tmpPath, 4)
            Select Case True
                ' Four characters cover ".jpeg" as "jpeg", so "a.jpeg" is accepted along with the
                ' three-letter extensions.
                Case lastNiKinji = ".gif", lastNiKinji = ".png", lastNiKinji = ".jpg", lastNiKinji = ".jpe", lastNiKinji = "jpeg", lastNiKinji = ".bmp"    '拡張子が
                    IMGFILE_NAME(J) = tmpPath                       'ファイル情報を書き込み
                    J = J + 1
            End Select

        Next

        ' The count is set once, after the loop, so it equals the number of slots filled in this
        ' pass.
        IMGFILE_NAME_CNT = J
    End Sub

    Private Sub EIGYOU_DATE_HYOUJI()
        ' SYS_EDATE must be an 8-digit yyyyMMdd string. Otherwise ParseExact throws, and the catch
        ' skips all the status, trace and point-rate work below.
        Try
            Dim EDateW As DateTime
            Dim DH As String
            Dim DDH As String
            Dim MSG As String           '※画面情報でもあり、トレースにも動機させます。

            '営業日処理
            EDateW = DateTime.ParseExact(SYS_EDATE, "yyyyMMdd", Nothing)
            Call EIGYOU_DATE_SYUTOKU()

            ' DH is read after EIGYOU_DATE_SYUTOKU runs, so it uses SYS_EDATE as it stands after
            ' that call.
            DH = SYS_EDATE
            Dim y As String
            Dim m As String
            Dim d As String
            y = Mid(DH, 1, 4)
            m = Mid(DH, 5, 2)
            d = Mid(DH, 7, 2)

            '売上計上長が一日に亘る計上を行う場合、営業・業務日ベースでの日付情報を表す必要がある。
            'これに対し、一般業務は物理日ベースになっている為、その差異を調整する為のの時刻を入れておく
            DDH = DateAdd(DateInterval.Day, 1, CDate(y & "/" & m & "/" & d)).ToString("yyyyMMdd")

            ' The result is the day after the business date, as yyyyMMdd, with M_SYSF_TB(33).PARA1
            ' appended. Adding the day through CDate rolls month and year ends over correctly.
            SYS_KIRIKAE_TIME = DDH & M_SYSF_TB(33).PARA1

            '初期処理
            Select Case SYS_EDATE_JYOTAI
                ' Each known state code sets the heading, the two message lines and the panel
                ' colour. A code not listed here leaves the labels as they were.
                Case "100"      '起動していない
                    lblKAISETSU.Text = "レジ　精算未実行"
                    If SYS_SUBPOS_NO = "" Or SYS_SUBPOS_NO = "0" Then
                        lblKAISETSU_MSG1.Text = "昨日の精算が行われていません。"
                        lblKAISETSU_MSG2.Text = "精算を行わないと本日のレジ登録ができません。"
                    Else
                        lblKAISETSU_MSG1.Text = "親レジの昨日の精算が行われていません。"
                        lblKAISETSU_MSG2.Text = "精算を行わないと本日のレジ登録ができません。"
                    End If
                    pnlKAISETSU.BackColor = lblCOL3.BackColor
                Case "900"      '開設していない
                    lblKAISETSU.Text = "レジ　未開設"
                    If SYS_SUBPOS_NO = "" Or SYS_SUBPOS_NO = "0" Then
                        lblKAISETSU_MSG1.Text = "レジ登録をクリックして、つり銭準備金を登録"
                        lblKAISETSU_MSG2.Text = "してください。"
                    Else
                        lblKAISETSU_MSG1.Text = "親レジが未開設です。親レジを開設後に操作"
                        lblKAISETSU_MSG2.Text = "してください。"
                    End If
                    pnlKAISETSU.BackColor = lblCOL1.BackColor
                Case "910"      '開設中
                    lblKAISETSU.Text = "レジ　開設中"
                    lblKAISETSU_MSG1.Text = "レジ開設中です。　売上、入金・出金の登録を"
                    lblKAISETSU_MSG2.Text = "行なうことができます。"
                    pnlKAISETSU.BackColor = lblCOL2.BackColor
                    '//	開局システムする場合タイマーON
                    If SYS_POS_OYA = 1 Then
                        ' The timer is started only on the parent register (SYS_POS_OYA = 1).
                        ' States 910 and 991 do this identically.
                        timNSIPS.Enabled = True
                    End If
                Case "990"      '精算済み
                    lblKAISETSU.Text = "レジ　精算済"

                    If SYS_SUBPOS_NO = "" Or SYS_SUBPOS_NO = "0" Then
                        lblKAISETSU_MSG1.Text = "精算済です。　レジ機能を使用する場合はレジ"
                        lblKAISETSU_MSG2.Text = "登録をクリックしてレジを再開してください。"
                    Else
                        lblKAISETSU_MSG1.Text = "精算済です。　レジ機能を使用する場合は"
                        lblKAISETSU_MSG2.Text = "親レジを再開してください。"
                    End If
                    pnlKAISETSU.BackColor = lblCOL1.BackColor
                Case "991"      '精算済み再開設
                    lblKAISETSU.Text = "レジ　開設中"
                    lblKAISETSU_MSG1.Text = "レジ開設中です。　売上、入金・出金登録を"
                    lblKAISETSU_MSG2.Text = "行なうことができます。"
                    pnlKAISETSU.BackColor = lblCOL2.BackColor
                    '//	開局システムする場合タイマーON
                    If SYS_POS_OYA = 1 Then
                        timNSIPS.Enabled = True
                    End If

            End Select


            'サーバーモードON
            If SYS_SERVER_MODE Then
                ' Server mode replaces only the two message lines, so the heading and panel colour
                ' from the state above stay.
                lblKAISETSU_MSG1.Text = "このＰＣはデータベースが動いています。"
                lblKAISETSU_MSG2.Text = "電源を切らないでください。"
            End If

            ' This runs for any non-SQL Server setup, or for SQL Server when no sub-register
            ' number is set ("" or "0").
            If SYS_DBM_TYPE <> SYS_DBM_SQLServer Or
               (SYS_DBM_TYPE = SYS_DBM_SQLServer And (SYS_SUBPOS_NO = "" Or SYS_SUBPOS_NO = "0")) Then
                MSG = "起動時取得　営業日：" & SYS_EDATE & " 開設回数：" & SYS_KAISETSU & " 状態：" & lblKAISETSU.Text
                Call TraceOut(MSG, 0)

                '初期処理時、タイマースタートの制御を行う
                SYS_NSIPS_CHECK = 1

                Select Case SYS_EDATE_JYOTAI        '状態を見て初期処理時の開局システムタイマーON制御を行う
                    Case "910", "991"                 '開局中/開局中（再開設）
                        If SYS_POS_OYA = 1 Then         '親機時
                            ' SYS_NSIPS_CHECK drops to 0 only for a parent register in an open
                            ' state (910 or 991). For example, a parent in state 990 keeps 1.
                            SYS_NSIPS_CHECK = 0         'タイマーは動かさない
                        End If
                End Select

                ' SYS_RSVR_KEIJO is always the opposite of SYS_NSIPS_CHECK: 1 gives 0, and 0 gives
                ' 1.
                If SYS_NSIPS_CHECK = 1 Then
                    SYS_RSVR_KEIJO = 0
                Else
                    SYS_RSVR_KEIJO = 1
                End If

                ' These values are filled in just before RENKEI_FILE_WRITE is called.
                SYS_RSVR_EDATE = SYS_EDATE
                SYS_RSVR_KAINO = SYS_KAISETSU
                SYS_RSVR_POSNO = SYS_POS_NO

                '連携ファイルの書き込み
                Call RENKEI_FILE_WRITE()

            End If

            lblHEAD_EDATE.Refresh()

            lblPRITSU.Visible = False
            '// ポイント利率設定取得
            SYS_POINT_RITSU = 0
            ' The label is hidden first and the rate reset to 0, so with the feature off, neither
            ' a stale rate nor a stale label survives.
            If M_SYSF_TB(221).PARA1 = "1" Then '// ポイント(Webカタログ)利用チェック? ※参照本部レジがオンラインの時は必ず0
                SYS_POINT_RITSU = POINT_RITSU_SETTEI()

                ' The label shows only when the fetched rate differs from the configured PARA2.
                ' For example, PARA2 "1" and a fetched rate of 2 show "Point : 2". A non-numeric
                ' PARA2 makes CInt throw into the catch below.
                If SYS_POINT_RITSU <> CInt(M_SYSF_TB(221).PARA2) Then
                    lblPRITSU.Text = "Point : " & SYS_POINT_RITSU
                    lblPRITSU.Visible = True
                End If

            End If


        Catch ex As Exception
            ' Unlike FormClosing, this handler reports the error and returns, so the form stays
            ' open with whatever labels were already set.
            ERROR_MESSAGE(Name, "EIGYOU_DATE_HYOUJI", ex.Message)
        End Try

    End Sub


End Class
