' Runs a tray-resident link between the master database and an external folder whose path is kept
' in M_SYSF_TB(282).PARA1, driven by a chain of form timers. Load picks product paths by company
' name, creates working folders, parses the link text file in BIN, opens the database and loads
' the system master, then enables timSTART. timSTART's Tick loads more masters, resolves the
' folder paths and starts timNSIPS and timSTERTEND; the latter hides the form to the tray. Each
' timNSIPS tick rereads the link file, relaunches a pending upload, refreshes an hourly heartbeat
' row and calls NSIPS_WATCH_MAIN. All state passes through module-level SYS_/SVR_ globals and
' M_SYSF_TB, and a .end file in BIN ends the loop.
Imports System.IO
Imports System.Diagnostics
Imports ADODB

Public Class frm00MAIN
    Public JIKKOU As Integer = 0


    Private Sub frm00MAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any exception before the end of this block skips the timSTART enable at the bottom, so
        ' no polling ever starts and the form stays open showing whatever message was last set.
        Try

            '会社名
            SYS_CompanyName = My.Application.Info.CompanyName


            ' If the company name matches neither constant, no case runs and the product name,
            ' paths and PROGRAM_NAME keep whatever values the globals already held.
            Select Case SYS_CompanyName

                Case SYS_CompanyName_RENNORIO
                    '製品名
                    SYS_ProductName = "ＯＮレジ"
                    SYS_SYS_PATH = "C:\IxneVik"
                    SYS_SYS_NAME = "IxneVik"
                    SYS_DBM_NAME = "IxneVik"
                    PROGRAM_NAME = "IxneVikns"

                    ' Borrows the icon of another form in the project; it is later reused for the
                    ' tray icon in timSTERTEND_Tick.
                    Me.Icon = My.Forms.frm01IxneVik.Icon
                    Me.Text = "IxneVik NSIPS LINK"


                Case SYS_CompanyName_JALRAVIA
                    '製品名
                    SYS_ProductName = "ＫＰＯＳ"
                    SYS_SYS_PATH = "C:\KPOS"
                    SYS_SYS_NAME = "KPOS"
                    SYS_DBM_NAME = "KPOS"

                    PROGRAM_NAME = "KPOSns"
                    Me.Icon = My.Forms.frm02KPOS.Icon
                    Me.Text = "KPOS NSIPS LINK"

            End Select

            If File.Exists(SYS_DBM_PATH & "\DBM\offnavi.txt") Then
                SYS_KAIHATSU_MODE = True

            End If

            SYS_FORM_NAME = Me.Name
            ' SVR_SYS_PATH starts equal to the local folder, so IMG, JNL and LOG are first created
            ' locally; RENKEI_FILE_READ later re-points those three at the parent machine's folder
            ' when the DBM path in the link file lies elsewhere.
            SVR_SYS_PATH = SYS_SYS_PATH
            SYS_BIN_PATH = SYS_SYS_PATH & "\BIN"
            SYS_AP_VERSION = My.Application.Info.Version.ToString
            SYS_PC_NAME = My.Computer.Name


            SYS_EDATE_TEST = ""
            SYS_UPLOAD_KBN = False       'アップロード条件クリア

            'サーバモードを確認する（DBMの下にファイルserver.txtがあればサーバモードで動作になる）
            SVR_POS_KOUSIN = ""
            SYS_SERVER_MODE = False
            SVR_OYAKO_MODE = False
            If File.Exists(SYS_DBM_PATH & "\DBM\server.txt") Then
                SYS_SERVER_MODE = True
                SVR_OYAKO_MODE = True

            End If

            SYS_POS_OYA = 1


            SVR_SQLSVNAM = ""
            SVR_POS_KBN1 = 1
            SVR_POS_KBN2 = 1
            SVR_POS_KBN3 = 0
            SVR_POS_KBN4 = 0
            SVR_POS_KBN5 = 0
            SVR_POS_KBN6 = 0
            SVR_POS_KBN7 = 0

            'ログディレクトリＯＰＥＮ
            SYS_LGO_PATH = SYS_SYS_PATH & "\LGO"
            ' Each block builds one working folder path into a global and creates the folder when
            ' it is missing; the folders derived from SVR_SYS_PATH are the ones that can move
            ' after the link file is read.
            If Not Directory.Exists(SYS_LGO_PATH) Then
                Directory.CreateDirectory(SYS_LGO_PATH)
            End If

            'ファイルディレクトリＯＰＥＮ
            SYS_FIL_PATH = SYS_SYS_PATH & "\FIL"
            If Not Directory.Exists(SYS_FIL_PATH) Then
                Directory.CreateDirectory(SYS_FIL_PATH)
            End If

            'イメージディレクトリＯＰＥＮ
            SYS_IMG_PATH = SVR_SYS_PATH & "\IMG"
            If Not Directory.Exists(SYS_IMG_PATH) Then
                Directory.CreateDirectory(SYS_IMG_PATH)
            End If

            'ジャーナルディレクトリＯＰＥＮ
            SYS_JNL_PATH = SVR_SYS_PATH & "\JNL"
            If Not Directory.Exists(SYS_JNL_PATH) Then
                Directory.CreateDirectory(SYS_JNL_PATH)
            End If

            'ログディレクトリＯＰＥＮ
            SYS_LOG_PATH = SVR_SYS_PATH & "\LOG"
            If Not Directory.Exists(SYS_LOG_PATH) Then
                Directory.CreateDirectory(SYS_LOG_PATH)
            End If

            'NERPOSディレクトリＯＰＥＮ
            SYS_NER_PATH = SYS_SYS_PATH & "\NER"
            If Not Directory.Exists(SYS_NER_PATH) Then
                Directory.CreateDirectory(SYS_NER_PATH)
            End If

            'PDFディレクトリＯＰＥＮ
            SYS_PDF_PATH = SYS_SYS_PATH & "\PDF"
            If Not Directory.Exists(SYS_PDF_PATH) Then
                Directory.CreateDirectory(SYS_PDF_PATH)
            End If

            'ｱｯﾌﾟﾃﾞｰﾄﾌｧｲﾙ　　　　　　　　　　　
            SYS_UPD_PATH = SYS_SYS_PATH & "\UPD"
            If Not Directory.Exists(SYS_UPD_PATH) Then
                Directory.CreateDirectory(SYS_UPD_PATH)
            End If

            'アップロードファイル
            SYS_UPL_PATH = SYS_SYS_PATH & "\UPL"
            If Not Directory.Exists(SYS_UPL_PATH) Then
                Directory.CreateDirectory(SYS_UPL_PATH)
            End If


            If Not Directory.Exists(SYS_UPD_PATH & "\Down") Then
                Directory.CreateDirectory(SYS_UPD_PATH & "\Down")
            End If
            If Not Directory.Exists(SYS_UPD_PATH & "\Back") Then
                Directory.CreateDirectory(SYS_UPD_PATH & "\Back")
            End If


            'マスタバックアップディレクトリＯＰＥＮ(バックアップはサーバー機能)
            If SYS_SERVER_MODE Then

                'バックアップディレクトリＯＰＥＮ
                'ServerPathからの相対パス
                SYS_BUP_PATH = SYS_SYS_PATH & "\BUP"
                ' The backup folder is only prepared in server mode, so SYS_BUP_PATH is not
                ' assigned here otherwise.
                If Not Directory.Exists(SYS_BUP_PATH) Then
                    Directory.CreateDirectory(SYS_BUP_PATH)
                End If

            End If


            ' A leftover stop marker from an earlier run is removed before any timer starts;
            ' otherwise the first timNSIPS tick would close the program.
            If File.Exists(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".end") Then
                File.Delete(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".end")
            End If

            'レセコン連携ファイル読込み
            If RENKEI_FILE_READ() = False Then
                TraceOut("連携ファイル読込み失敗", 0)
                Me.Close()
                Exit Sub
            End If

            TraceOut("■■NSIPS連携処理<開始>■■", 0)
            TraceOut("VERSION : " & SYS_AP_VERSION, 0)

            'データベースオープン
            TraceOut("データベースオープン開始", 0)
            ' On failure the sub exits with the message shown but without enabling timSTART, so
            ' the program stays idle until closed.
            If OPEN_MSTDB() = False Then
                TraceOut("データベースオープン失敗", 0)
                SPKBEEP(4)
                lblERRMSG.Text = "DB OPEN ERROR"
                Exit Sub
            End If
            TraceOut("データベースオープン完了", 0)

            lblERRMSG.Text = ""

            'レセコンテーブル設定
            RESECON_TABLE_SETUP()

            'ファイル取込みに必要なマスタを取込む
            '①システムマスタ
            If M_SYSF_GETALL() = False Then
                SPKBEEP(4)
                lblERRMSG.Text = "M_SYSF GET ERROR"
                Exit Sub
            End If

            ' Shows the raw PARA2 value briefly; it is cleared again near the end of
            ' timSTART_Tick.
            lblERRMSG.Text = M_SYSF_TB(1).PARA2

            ' The user id is PARA2 offset by 10000, e.g. PARA2 "25" gives "10025"; a non-numeric
            ' PARA2 makes CInt throw and lands in the outer Catch.
            SYS_USERID = CStr(10000 + CInt(M_SYSF_TB(1).PARA2))
            M_SYSF_TB(10).PARA1 = "0"        '締済フラグをクリア　クリアしないとおかしくなる

            SYS_UPLOAD_KBN = False       'アップロード条件クリア
            SYS_UPLOAD_CHAIN = ""
            '空のREQファイルを作成
            Dim writer_req As StreamWriter
            ' Opening the StreamWriter with append False truncates any existing .req file, so the
            ' program starts with an empty request file in Shift_JIS.
            writer_req = New StreamWriter(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".req", False, System.Text.Encoding.GetEncoding("shift_jis"))
            '内容を書き込む
            writer_req.Write("")
            '閉じる
            writer_req.Close()

            '運用開始日　最古のレセコン日付に合わせる
            Try

                ' Takes the smallest D0010 in D_UREG and raises the in-memory start value in
                ' M_SYSF_TB(282).PARA3 when that value is smaller; failures here are swallowed so
                ' startup continues.
                Dim MSTSQL As String
                MSTSQL = "SELECT Min(D0010) AS M0010 FROM D_UREG"
                Dim Record As Recordset = MSTDB.Execute(MSTSQL)
                If Not Record.EOF Then
                    Dim ONE0010 As String = ""
                    If IsDBNull(Record.Fields("M0010").Value) Then
                        ONE0010 = ""
                    Else
                        ONE0010 = Record.Fields("M0010").Value
                        ' Plain string comparison, so the ordering is only meaningful when both
                        ' values share the same fixed-width form; an equal or smaller minimum
                        ' leaves PARA3 unchanged.
                        If M_SYSF_TB(282).PARA3 < ONE0010 Then
                            TraceOut("運用開始日の変更　" & M_SYSF_TB(282).PARA3 & "→" & ONE0010, 0)
                            M_SYSF_TB(282).PARA3 = ONE0010
                        End If
                    End If
                End If
                Record.Close()
                Record = Nothing

            Catch ex As Exception

            End Try

            ' Startup continues in timSTART_Tick so the form can appear before the longer master
            ' loads run.
            timSTART.Enabled = True

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "frm00MAIN_Load", ex.Message)
        End Try

    End Sub

    Private Sub timSTART_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSTART.Tick

        Try
            ' Disabled first so this one-shot timer runs the startup step once only.
            timSTART.Enabled = False

            Dim USERID_CHECK As String = CStr(10000 + CInt(M_SYSF_TB(1).PARA2))

            '各種初期処理

            'M_SYSF_TB(1).PARA1     店舗コード
            SYS_TENPOCODE = M_SYSF_TB(1).PARA1

            SYS_USERID = CStr(10000 + CInt(M_SYSF_TB(1).PARA2))

            'M_SYSF_TB(2).PARA1     店舗名
            SYS_TENPONAME = M_SYSF_TB(2).PARA1

            'レシート３行目に使用
            SYS_PRINT_TENMEI = "店舗 ： "

            lblERRMSG.Text = "基本情報インポート中"
            ' Lets the form repaint the status text before the blocking master loads.
            System.Windows.Forms.Application.DoEvents()

            '②部門マスタ
            If M_BUMN_GETALL("") = False Then
                lblERRMSG.Text = "M_BUMN GET ERROR"
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            '③取引先マスタ
            If M_TORI_GETALL() = False Then
                lblERRMSG.Text = "M_TORI GET ERROR"
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' The presence of offnavi.txt at load forces a fixed local folder in place of the
            ' configured one.
            If SYS_KAIHATSU_MODE Then

                M_SYSF_TB(282).PARA1 = "C:\NSIPS\SIPS1"

            End If

            ' Both paths hang off the configured folder; the INDEX path is what each timNSIPS tick
            ' uses to decide whether the folder is reachable.
            NSIPS_INDEX_PATH = M_SYSF_TB(282).PARA1 & "\INDEX"
            NSIPS_DATA_PATH = M_SYSF_TB(282).PARA1 & "\DATA"

            TraceOut("timSTART_Tick:ファイル監視タイマー起動", 0)

            lblERRMSG.Text = ""

            'スタートアップ終了
            '*************************************

            MAKE_WAREKI()

            ' The folder check is skipped entirely when row 286 selects RESECON_XX, and also when
            ' the database type is SQL Server; SYS_POS_OYA is always 1 here, since Load sets it.
            If M_SYSF_TB(286).PARA1 <> RESECON_XX Then
                'NSIPS用
                '親機の親機（下請機という）以外

                If SYS_POS_OYA = 1 AndAlso SYS_DBM_TYPE <> SYS_DBM_SQLServer Then


                    '▼レセコン側ディレクトリ存在チェック================================================================================================
                    lblERRMSG.Text = "Wait...."
                    System.Windows.Forms.Application.DoEvents()


                    Dim NSIPSFNAM As String = SYS_SYS_PATH & "\Bin\NSIPS.txt"
                    ' Bin\NSIPS.txt acts as a marker that exists only while the configured folder
                    ' is reachable: it is deleted when the folder is missing and created empty
                    ' when it is present, the same rule each timNSIPS tick applies.
                    If Not Directory.Exists(M_SYSF_TB(282).PARA1) Then

                        lblNSIPS_OFFLINE.Visible = True
                        lblERRMSG.Text = "NSIPS PATH NOT FOUND"
                        TraceOut("NSIPSフォルダ(" & M_SYSF_TB(282).PARA1 & ") チェックＮＧ", 0)
                        If File.Exists(NSIPSFNAM) Then
                            File.Delete(NSIPSFNAM)
                        End If

                    Else
                        lblNSIPS_OFFLINE.Visible = False
                        lblERRMSG.Text = ""
                        TraceOut("NSIPSフォルダ(" & M_SYSF_TB(282).PARA1 & ") チェックＯＫ", 0)
                        If Not File.Exists(NSIPSFNAM) Then
                            'NSIPS.TXT なければ作る
                            'ファイルを開く
                            Dim writer As StreamWriter = New StreamWriter(NSIPSFNAM, False, System.Text.Encoding.GetEncoding("shift_jis"))
                            '閉じる
                            writer.Close()
                        End If
                    End If

                End If

            End If


            ' PARA1 of row 283 is the polling interval in milliseconds; a non-numeric value makes
            ' Parse throw, and zero or less is rejected by Timer.Interval, both ending in the
            ' Catch with no timers started.
            timNSIPS.Interval = Integer.Parse(M_SYSF_TB(283).PARA1)
            timNSIPS.Enabled = True

            ' timSTERTEND fires once and moves the form into the tray.
            timSTERTEND.Enabled = True
            Exit Sub


        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "timSTART_Tick", ex.Message)
            SPKBEEP(4)
            lblERRMSG.Text = "StART ERROR"

        End Try
    End Sub

    Private Sub frm00MAIN_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            ' Closing releases the master database whether the close came from the user, a .end
            ' file or timEND.
            CLOSE_MSTDB()

            TraceOut("■■NSIPS連携処理<終了>■■", 0)

        Catch ex As Exception
            ' If closing fails, End terminates the process at once without further event handling.
            ERROR_MESSAGE(Me.Name, "frm00MAIN_FormClosing", ex.Message)
            ''フォーム制御
            End
        End Try
    End Sub

    ''' <summary>
    ''' Runs every timNSIPS interval as the main polling loop; the steps run in a fixed order and
    ''' several of them return early while leaving the timer enabled, so polling continues on the
    ''' next tick.
    ''' </summary>
    Private Sub timNSIPS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timNSIPS.Tick
        lblCHECK.Visible = True
        My.Application.DoEvents()

        Dim NSIPSFNAM As String

        ' This is the same file that Load deletes at startup: "IxneVik" & "ns" gives "IxneVikns",
        ' and "KPOS" & "ns" gives "KPOSns". It is deleted before closing so that the next start
        ' does not quit at once.
        If File.Exists(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end") Then
            'タスクマネージャー強制終了の場合
            TraceOut(SYS_SYS_NAME & "ns.end 発見２ " & SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end", 0)
            Try
                File.Delete(SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end")
                TraceOut(SYS_SYS_NAME & "ns.end 削除成功２", 0)
            Catch ex As Exception
                TraceOut(SYS_SYS_NAME & "ns.end 削除失敗２ " & SYS_BIN_PATH & "\" & SYS_SYS_NAME & "ns.end", 0)
            End Try
            ' Closing the form runs FormClosing, which closes the database before the process
            ' ends.
            Me.Close()
            Exit Sub
        End If

        ' The link file is reread on every tick so edits to it take effect without a restart; when
        ' it cannot be read, this tick stops here and the next one tries again.
        If RENKEI_FILE_READ() = False Then

            lblJYOTAI1.Text = "INF File not found"
            Exit Sub

        End If

        lblJYOTAI1.Text = SYS_RSVR_KEIJO
        lblJYOTAI2.Text = SYS_RSVR_EDATE
        lblJYOTAI3.Text = SYS_RSVR_KAINO
        lblJYOTAI4.Text = SYS_RSVR_POSNO


        SYS_EDATE = SYS_RSVR_EDATE
        SYS_POS_NO = SYS_RSVR_POSNO

        ' Because SVR_POS_KBN1 is set to 1 here on every tick, the folder check and the
        ' NSIPS_WATCH_MAIN call below always run unless row 286 selects RESECON_XX.
        SVR_POS_KBN1 = 1
        SVR_POS_KBN2 = SYS_RSVR_KEIJO


        'マスタはができているがエラーでアップロードされていなかった場合のチェックを行う

        Dim UPLTYP = SYS_DBM_TYPE
        ' With SQL Server the pending upload file still uses the mdb extension, for example
        ' UPL\IxneVik.mdb.
        If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
            UPLTYP = "mdb"
        End If


        'アップロードファイルチェック　一定時間（10分）以内は
        If File.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME & "." & UPLTYP) Then
            '追加 自動UPLOADケイゾク
            If SVR_UPL_KBN = 0 Then

                Dim UPLUPDPath As String = SYS_SYS_PATH & "\Bin\" & SYS_DBM_NAME & "up.exe"

                If File.Exists(UPLUPDPath) Then

                    ' A failed Process.Start leaves SVR_UPL_KBN at 0, so the launch is retried on
                    ' every tick while the file remains.
                    Try

                        System.Diagnostics.Process.Start(UPLUPDPath, "")
                        SVR_UPL_KBN = 1
                        SVR_UPL_TIM = DateAndTime.Now

                    Catch ex As Exception

                    End Try
                End If


            ElseIf DateDiff(DateInterval.Minute, SVR_UPL_TIM, DateAndTime.Now) > 10 Then

                SVR_UPL_KBN = 0

            End If

        End If



        If SVR_OYAKO_MODE = True Then
            'サーバモードの場合1時間毎に稼働時刻を更新する
            If SYS_SVR_KOSIN <> DateAndTime.Now.ToString("yyyyMMddHH") Then
                SYS_SVR_KOSIN = DateAndTime.Now.ToString("yyyyMMddHH")

                Try
                    MySQL_MODE = "update"
                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL + "UPDATE m_onregiusr1"
                    MySQL_SQL = MySQL_SQL + "   SET svrkidou  = '" & SYS_SVR_KOSIN & "'"
                    ' Ids below 20000 have the 10000 offset removed, e.g. 10025 updates userid 25,
                    ' while 20025 is used as is.
                    If SYS_RSVR_USRID < 20000 Then
                        MySQL_SQL = MySQL_SQL + " WHERE userid    =  " & (SYS_RSVR_USRID - 10000) & ""
                    Else
                        MySQL_SQL = MySQL_SQL + " WHERE userid    =  " & SYS_RSVR_USRID & ""
                    End If

                    ' The query travels to the MySQL dialog through the MySQL_MODE and MySQL_SQL
                    ' globals; the dialog runs modally and leaves its status in MySQL_REC(0).
                    frm08MySQLServer.ShowDialog()
                    If MySQL_REC(0) <> MySQL_OK Then
                        TraceOut("m_onregiusr1 svrkidou update error 1", 0)
                    Else
                        TraceOut("m_onregiusr1 svrkidou update OK " & (SYS_RSVR_USRID - 10000) & "-" & SYS_SVR_KOSIN, 0)
                    End If
                Catch ex As Exception
                    ERROR_MESSAGE("mod92MYSQL", "m_onregiusr1 svrkidou update error 2", ex.Message)
                End Try

            End If
        End If


        If M_SYSF_TB(286).PARA1 <> RESECON_XX Then

            'NSIPS用
            'レセコン用SYSTEMフォルダーにNSIPS.txtをおいて判断を行う

            NSIPSFNAM = SYS_SYS_PATH & "\Bin\NSIPS.txt"

            If SVR_POS_KBN1 = 1 Then
                '下請機だけが他ＰＯＳにアップするので　下請け機以外の場合でもチェックを行う

                '▼下請機側：NSIPSルートディレクトリのINDEX下層に存在するかで判断を行う
                If Not Directory.Exists(NSIPS_INDEX_PATH) Then
                    ''NSIPSフォルダーが見つかりません
                    lblNSIPS_OFFLINE.Visible = True
                    If File.Exists(NSIPSFNAM) Then
                        File.Delete(NSIPSFNAM)
                    End If
                    ' Leaves the timer running, so the folder is checked again on the next tick
                    ' and the marker file is recreated once it returns.
                    Exit Sub
                Else
                    lblNSIPS_OFFLINE.Visible = False

                    If Not File.Exists(NSIPSFNAM) Then
                        'NSIPS.TXT なければ作る
                        'ファイルを開く
                        Dim writer As StreamWriter = New StreamWriter(NSIPSFNAM, False, System.Text.Encoding.GetEncoding("shift_jis"))
                        '閉じる
                        writer.Close()
                    End If

                End If

            End If

            'カウントダウン停止
            timNSIPS.Enabled = False

            If SVR_POS_KBN1 = 1 Or SVR_POS_KBN2 = 1 Then
                'バックグランドの時 OK

                BACKGROUND_JIKKO = True
                lblCHECK.Visible = True

                NSIPS_WATCH_MAIN()

            End If

            lblCHECK.Visible = False

            'カウントダウン再開
            timNSIPS.Enabled = True

        End If

    End Sub


    Private Sub timEND_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timEND.Tick
        ' A one-shot shutdown path; closing goes through FormClosing, which releases the database.
        timEND.Enabled = False
        TraceOut("IXNEVIK 終了", 0)
        Me.Close()


    End Sub

    Private Sub timSTERTEND_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSTERTEND.Tick
        ' Runs once after startup and again each time picMIN is clicked, hiding the form and
        ' showing only the tray icon.
        timSTERTEND.Enabled = False
        Try
            '  タスクトレイに入る

            TraceOut("タスクトレイに入る", 0)

            lblERRMSG.Text = ""

            Me.NotifyIcon1.Icon = Me.Icon
            Me.NotifyIcon1.Text = SYS_DBM_NAME & " NSIPS LINK"


            Me.NotifyIcon1.BalloonTipTitle = SYS_PROD_NAME
            Me.NotifyIcon1.BalloonTipText = SYS_DBM_NAME & " NSIPS LINK START"
            Me.NotifyIcon1.Visible = True

            Me.Visible = False

            TraceOut("＝＝＝＝＝レセコン NSIPS 連携 開始＝＝＝＝＝", 0)

        Catch ex As Exception
            TraceOut(ex.Message, 9)
        End Try
    End Sub


    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick

        ' Reverses the tray move; minimizing again hides the form through SizeChanged.
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False

    End Sub

    ''' <summary>
    ''' Scans every running process and returns True on the first whose ProcessName, which has no
    ''' .exe extension, equals iProc; returns False if none match. The result is typed as Object.
    ''' </summary>
    Public Function CHK_Proc(ByVal iProc As String)
        Dim cProcess As Process()
        Dim ret As Object = False
        cProcess = System.Diagnostics.Process.GetProcesses
        For Each cp As Process In cProcess
            If cp.ProcessName = iProc Then
                ret = True
                Exit For
            End If
        Next
        Return ret

    End Function

    Private Sub frm00MAIN_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

        ' Minimizing sends the form to the tray instead of the taskbar.
        If Me.WindowState = FormWindowState.Minimized Then '最小化された？
            Me.Visible = False
            Me.NotifyIcon1.Visible = True
            lblERRMSG.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Reads only the first line of PROGRAM_NAME.txt in BIN as comma-separated fields: user id, DBM
    ''' path, accounting value, business date, opening number, POS number and SQL server name. It
    ''' returns False when the file is missing or when parsing throws, such as when there are fewer
    ''' than seven fields or a numeric field does not convert.
    ''' </summary>
    Private Function RENKEI_FILE_READ() As Boolean
        RENKEI_FILE_READ = False

        Try

            Dim refNSIPS As StreamReader
            If Not File.Exists(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".txt") Then
                'IXNEVIK NULL
                GoTo EXIT_FUNCITON

            End If

            refNSIPS = New StreamReader(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".txt", System.Text.Encoding.GetEncoding("shift_jis"))
            Dim IXNEVIK_DATA As String

            IXNEVIK_DATA = refNSIPS.ReadLine
            refNSIPS.Close()

            ' The last parsed line is cached in SYS_RSVR_SDATA, so globals, folders and trace
            ' lines change only when the file content changes; an unchanged line still returns
            ' True.
            If SYS_RSVR_SDATA <> IXNEVIK_DATA Then

                'D0010,D0020,D0040
                Dim strArray As String() = IXNEVIK_DATA.Split(","c)
                '営業日　開設No　POSNo
                SYS_RSVR_USRID = CInt(strArray(0))

                SYS_DBM_PATH = strArray(1)
                SYS_RSVR_KEIJO = strArray(2)

                SYS_RSVR_EDATE = strArray(3)
                SYS_RSVR_KAINO = CInt(strArray(4))
                SYS_RSVR_POSNO = CInt(strArray(5))
                SVR_SQLSVNAM = strArray(6)

                SYS_USERID = CStr(SYS_RSVR_USRID)

                SYS_EDATE = SYS_RSVR_EDATE
                SYS_KAISETSU = SYS_RSVR_KAINO
                SYS_POS_NO = SYS_RSVR_POSNO

                SVR_DBM_PATH = SYS_DBM_PATH
                SVR_SYS_PATH = SYS_SYS_PATH

                SYS_RSVR_SDATA = IXNEVIK_DATA


                ' This gets the parent's system folder from the DBM path. "D:\IxneVik\DBM" gives
                ' "D:\IxneVik", and "D:\IxneVik\DBM\SHOP1" (the \DBM plus 6 characters at the end)
                ' also gives "D:\IxneVik". Any other shape keeps SYS_SYS_PATH.
                If Microsoft.VisualBasic.Right(SVR_DBM_PATH, 4) = "\DBM" Then
                    SVR_SYS_PATH = Microsoft.VisualBasic.Left(SVR_DBM_PATH, SVR_DBM_PATH.Length - 4)
                ElseIf Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(SVR_DBM_PATH, 10), 4) = "\DBM" Then
                    SVR_SYS_PATH = Microsoft.VisualBasic.Left(SVR_DBM_PATH, SVR_DBM_PATH.Length - 10)
                End If

                ' A second trailing \DBM is stripped again, so a path ending in \DBM\DBM gives the
                ' folder above both.
                If Microsoft.VisualBasic.Right(SVR_SYS_PATH, 4) = "\DBM" Then
                    SVR_SYS_PATH = Microsoft.VisualBasic.Left(SVR_SYS_PATH, SVR_SYS_PATH.Length - 4)
                End If


                '念のため
                '親機がデフォルト以外の場所にある時は注意

                SYS_IMG_PATH = SVR_SYS_PATH & "\IMG"
                ' IMG, JNL and LOG are re-created under the parent machine's folder, replacing the
                ' local paths that Load set.
                If Not Directory.Exists(SYS_IMG_PATH) Then
                    Directory.CreateDirectory(SYS_IMG_PATH)
                End If

                SYS_JNL_PATH = SVR_SYS_PATH & "\JNL"
                If Not Directory.Exists(SYS_JNL_PATH) Then
                    Directory.CreateDirectory(SYS_JNL_PATH)
                End If

                SYS_LOG_PATH = SVR_SYS_PATH & "\LOG"
                If Not Directory.Exists(SYS_LOG_PATH) Then
                    Directory.CreateDirectory(SYS_LOG_PATH)
                End If

                TraceOut("■■■■■" & IXNEVIK_DATA, 0)
                TraceOut("SVR PATH = " & SVR_SYS_PATH, 0)


            End If

            RENKEI_FILE_READ = True


' The missing-file jump lands here, skipping the True assignment, so the function returns False.
EXIT_FUNCITON:

        Catch ex As Exception
            ERROR_MESSAGE("", "RENKEI_FILE_READ", ex.Message)
        End Try

    End Function

    Private Sub picMIN_Click(sender As Object, e As EventArgs) Handles picMIN.Click
        ' Re-enabling the one-shot timer reuses the tray move in timSTERTEND_Tick.
        timSTERTEND.Enabled = True
    End Sub
End Class
