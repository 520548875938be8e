''' <summary>
''' Runs unattended in two stages. On load it picks the install folder, database name and upload
''' server settings from the assembly's company name, creates the LOG and UPL folders, reads the
''' store link file, opens the database and then starts timUPLOAD. Each tick sends, in order, the
''' database file from UPL, two log files chosen from LOG by write time and, when a system setting
''' asks, two extra logs, and closes the form once every step succeeds. A failed upload re-arms the
''' timer and returns, so the next tick restarts from the top, and an http failure switches later
''' ticks to ftp. All state passes through mod00MAIN's public variables.
''' </summary>
Public Class frm00MAIN

    ''' <summary>
    ''' Transfer method for every upload step. It starts as http, is switched to ftp by a failed
    ''' http upload of the database or of a LOG folder file, and then stays ftp for the rest of the
    ''' run.
    ''' </summary>
    Dim UPDKBN As String = "http"

    Private Sub frm00MAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' The assembly company name chooses the product, install folder, database name and
            ' program name. A name matching neither constant leaves all four unset.
            SYS_CompanyName = My.Application.Info.CompanyName

            Select Case SYS_CompanyName
                Case SYS_CompanyName_RENNORIO
                    SYS_ProductName = "ＯＮレジ"
                    SYS_SYS_PATH = "C:\IxneVik"
                    SYS_DBM_NAME = "IxneVik"
                    PROGRAM_NAME = "PrileLin"

                Case SYS_CompanyName_JALRAVIA
                    SYS_ProductName = "ＫＰＯＳ"
                    SYS_SYS_PATH = "C:\SYTANOR"
                    SYS_DBM_NAME = "SYTANOR"
                    PROGRAM_NAME = "KPOSup"
            End Select
            ' 012's OPEN_MSTDB, shared, finds the database file by SYS_SYS_NAME.
            SYS_SYS_NAME = SYS_DBM_NAME

            ' Server settings are keyed on the product name chosen just above, so this block must
            ' come after the company block.
            Select Case SYS_ProductName
                Case "ＯＮレジ"
                    SYS_SVR_IPAD = "ftp.lolipop.jp"
                    SYS_SVR_USER = "<FTP_USER>"
                    SYS_SVR_PSWD = "<FTP_PASSWORD>"
                    SYS_SVR_PATH = "/upload/"
                    SYS_SVR_HTTP = "https://upload-a.example/"
                Case "ＫＰＯＳ"
                    SYS_SVR_IPAD = "ftp.lolipop.jp"
                    SYS_SVR_USER = "<FTP_USER>"
                    SYS_SVR_PSWD = "<FTP_PASSWORD>"
                    SYS_SVR_PATH = "/upload/"
                    SYS_SVR_HTTP = "https://upload-b.example/"
            End Select

            'Tform名セット
            SYS_FORM_NAME = Name
            '基本情報セット
            SVR_SYS_PATH = SYS_SYS_PATH
            ' BIN is the folder where RENKEI_FILE_READ looks for the link file.
            SYS_BIN_PATH = SYS_SYS_PATH & "\BIN"
            SYS_AP_VERSION = My.Application.Info.Version.ToString
            SYS_PC_NAME = My.Computer.Name


            SYS_UPLOAD_KBN = False
            SYS_SERVER_MODE = False
            SYS_POS_OYA = 1
            '本部DB連携アップロードチェーン用
            SVR_SQLSVNAM = ""

            'LOGパス
            SYS_LOG_PATH = SVR_SYS_PATH & "\LOG"
            ' Both folders are created up front so that GetFiles on LOG in the tick does not fail
            ' on a missing folder, and so the file checks in UPL have a folder to look in.
            If IO.Directory.Exists(SYS_LOG_PATH) = False Then
                IO.Directory.CreateDirectory(SYS_LOG_PATH)
            End If

            'アップロードパス
            SYS_UPL_PATH = SYS_SYS_PATH & "\UPL"
            If IO.Directory.Exists(SYS_UPL_PATH) = False Then
                IO.Directory.CreateDirectory(SYS_UPL_PATH)
            End If

            Call TraceOut("■■" & SYS_ProductName & "アップロード処理<開始>■■", 0)
            Call TraceOut("VERSION : " & SYS_AP_VERSION, 0)

            ' If the link file is missing or its line cannot be parsed, the form closes before the
            ' database is opened or the timer starts.
            If RENKEI_FILE_READ() = False Then

                Call TraceOut("連携ファイル読込み失敗", 0)
                '処理終了
                Close()
            Else

                Call TraceOut("データベースオープン開始", 0)

                ' On database or system-file failure the method returns without closing the form.
                ' The timer stays disabled, so no upload is attempted.
                If OPEN_MSTDB() = False Then
                    Call TraceOut("データベースオープン失敗", 0)
                    SPKBEEP(4)
                    '初期処理終了
                    Return
                End If

                Call TraceOut("データベースオープン完了", 0)

                If M_SYSF_GETALL() = False Then
                    SPKBEEP(4)
                    '処理終了
                    Return
                End If

                SYS_UPLOAD_KBN = False
                SYS_UPLOAD_CHAIN = ""

                ' The uploads are left to the timer, so they begin only once Load has finished.
                timUPLOAD.Enabled = True

            End If

        Catch ex As Exception
            Call ERROR_MESSAGE(Me.Name, "frm00MAIN_Load", ex.Message)
        End Try

    End Sub

    Private Sub timUPLOAD_Tick(sender As Object, e As EventArgs) Handles timUPLOAD.Tick

        ' The timer is stopped first so that a slow upload cannot overlap the next tick. Each
        ' failure path re-enables it to retry, success closes the form, and an exception leaves it
        ' stopped.
        Try

            'タイマーストップ
            timUPLOAD.Enabled = False

            ' The store number from the link file is passed as the destination argument to every
            ' upload call. It is an Integer, so a store number of 105 is passed as "105".
            Dim SVR_TEN As String = SYS_RSVR_USRID
            SYS_USERID = SYS_RSVR_USRID

            ' A SQL Server setting is mapped to "mdb" so that the raw-file lookup below has an
            ' extension. Any other type is used as the extension unchanged.
            If SYS_DBM_TYPE = SYS_DBM_SQLServer Then SYS_DBM_TYPE = "mdb"

            'データベースファイル有無
            Dim DBM_FILE As String = ""
            ' A zipped copy wins: if both NAME.zip and NAME.mdb exist, only the zip is sent. If
            ' neither exists, the database step is skipped and the log uploads still run.
            If IO.File.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME & ".zip") = True Then

                DBM_FILE = SYS_DBM_NAME & ".zip"

            ElseIf IO.File.Exists(SYS_UPL_PATH & "\" & SYS_DBM_NAME & "." & SYS_DBM_TYPE) = True Then

                DBM_FILE = SYS_DBM_NAME & "." & SYS_DBM_TYPE

            End If

            If DBM_FILE <> "" Then
                Select Case UPDKBN
                    Case "ftp"
                        Call TraceOut("ＤＢアップロード　開始(ftp)　" & DBM_FILE, 0)
                        ' After a successful upload the file is deleted so that a retry tick does
                        ' not send it again. A failed delete is only logged, so the same file
                        ' would be uploaded again on the next run.
                        If fFtpUploadFile(SYS_UPL_PATH & "\", DBM_FILE, SVR_TEN, DBM_FILE) = True Then
                            Call TraceOut("ＤＢアップロード　完了(ftp)", 0)
                            Try
                                'アップロードdbの削除
                                IO.File.Delete(SYS_UPL_PATH & "\" & DBM_FILE)
                                Call TraceOut("アップロードＤＢ削除　成功", 0)
                            Catch ex As Exception
                                Call TraceOut("アップロードＤＢ削除　失敗", 0)
                            End Try
                        Else
                            Call TraceOut("ＤＢアップロード　失敗(ftp)", 0)
                            ' An ftp failure leaves UPDKBN as ftp, so the retry tick tries ftp
                            ' again from the database step.
                            SVR_FTP_ERR += 1
                            timUPLOAD.Enabled = True
                            Return
                        End If
                    Case "http"
                        Call TraceOut("ＤＢアップロード　開始(http)　" & DBM_FILE, 0)
                        Call TraceOut("店舗：" & SVR_TEN, 0)
                        Call TraceOut("パス：" & SYS_UPL_PATH, 0)
                        Call TraceOut("名称：" & DBM_FILE, 0)
                        If HTTP_UPLOAD(SVR_TEN, SYS_UPL_PATH & "\" & DBM_FILE) = True Then
                            Call TraceOut("ＤＢアップロード　完了(http)", 0)
                            Try
                                'アップロードdbの削除
                                IO.File.Delete(SYS_UPL_PATH & "\" & DBM_FILE)
                                Call TraceOut("アップロードＤＢ削除　成功", 0)
                            Catch ex As Exception
                                Call TraceOut("アップロードＤＢ削除　失敗", 0)
                            End Try
                        Else
                            Call TraceOut("ＤＢアップロード　失敗(http)", 0)
                            ' Switching to ftp here makes the retry tick, and every later step of
                            ' this run, use ftp.
                            UPDKBN = "ftp"
                            SVR_FTP_ERR += 1
                            timUPLOAD.Enabled = True
                            Return
                        End If
                End Select
            End If

            'logフォルダ内のファイル名　取得
            Dim dir As New IO.DirectoryInfo(SYS_LOG_PATH)
            ' Array.Sort with two arrays orders the dates ascending and reorders finfo in step
            ' with them, so the newest LOG file ends up last.
            Dim finfo() As IO.FileInfo = dir.GetFiles()
            Dim dt(finfo.Length - 1) As Date

            For i As Integer = 0 To finfo.Length - 1
                dt(i) = finfo(i).LastWriteTime    ' 更新日時をソートのキーとして格納
            Next i

            ' 更新日時をキーにして、配列をソート
            Array.Sort(dt, finfo)

            'LOG名称設定
            '前日
            SYS_YDATE = dt(finfo.Length - 2).ToString("yyyyMMdd")
            ' The previous-day date comes from the second-newest file's write time and the current
            ' date from the newest. With fewer than two files in LOG the indexing throws, the
            ' catch runs and the form stays open. Only the last two digits of the day are kept, so
            ' a date ending in 07 gives LOG07.txt.
            Dim Y_LOGFILE As String = "LOG" & Strings.Right(SYS_YDATE, 2) & ".txt"
            '当日
            SYS_EDATE = dt(finfo.Length - 1).ToString("yyyyMMdd")
            ' This replaces the SYS_EDATE taken from the link file. If the two newest files were
            ' written on the same day, both names match and that log is sent twice.
            Dim E_LOGFILE As String = "LOG" & Strings.Right(SYS_EDATE, 2) & ".txt"

            ' A missing log file is skipped without error, and the current day's file is still
            ' checked.
            If IO.File.Exists(SYS_LOG_PATH & "\" & Y_LOGFILE) = True Then

                '有の場合アップロード
                Select Case UPDKBN
                    Case "ftp"
                        Call TraceOut("前日ＬＯＧファイルアップロード　開始(ftp)　" & Y_LOGFILE, 0)
                        If fFtpUploadFile(SYS_LOG_PATH & "\", Y_LOGFILE, SVR_TEN, Y_LOGFILE) = True Then
                            Call TraceOut("前日ＬＯＧファイルアップロード　完了(ftp)", 0)
                        Else
                            Call TraceOut("前日ＬＯＧファイルアップロード　失敗(ftp)", 0)
                            SVR_FTP_ERR += 1
                            timUPLOAD.Enabled = True
                            Return
                        End If
                    Case "http"
                        Call TraceOut("前日ＬＯＧファイルアップロード　開始(http)　" & Y_LOGFILE, 0)
                        If HTTP_UPLOAD(SVR_TEN, SYS_LOG_PATH & "\" & Y_LOGFILE) = True Then
                            Call TraceOut("前日ＬＯＧファイルアップロード　完了(http)", 0)
                        Else
                            Call TraceOut("前日ＬＯＧファイルアップロード　失敗(http)", 0)
                            UPDKBN = "ftp"
                            SVR_FTP_ERR += 1
                            timUPLOAD.Enabled = True
                            Return
                        End If
                End Select
            End If


            If IO.File.Exists(SYS_LOG_PATH & "\" & E_LOGFILE) = True Then

                '有の場合アップロード
                Select Case UPDKBN
                    Case "ftp"
                        Call TraceOut("当日ＬＯＧファイルアップロード　開始　" & E_LOGFILE, 0)
                        If fFtpUploadFile(SYS_LOG_PATH & "\", E_LOGFILE, SVR_TEN, E_LOGFILE) = True Then
                            Call TraceOut("当日ＬＯＧファイルアップロード　完了", 0)
                        Else
                            Call TraceOut("当日ＬＯＧファイルアップロード　失敗", 0)
                            SVR_FTP_ERR += 1
                            timUPLOAD.Enabled = True
                            Return
                        End If
                    Case "http"
                        Call TraceOut("当日ＬＯＧファイルアップロード　開始(http)　" & E_LOGFILE, 0)
                        If HTTP_UPLOAD(SVR_TEN, SYS_LOG_PATH & "\" & E_LOGFILE) = True Then
                            Call TraceOut("当日ＬＯＧファイルアップロード　完了(http)", 0)
                        Else
                            Call TraceOut("当日ＬＯＧファイルアップロード　失敗(http)", 0)
                            UPDKBN = "ftp"
                            SVR_FTP_ERR += 1
                            timUPLOAD.Enabled = True
                            Return
                        End If
                End Select
            End If

            ' When PARA1 of entry 75 in M_SYSF_TB is "2", two extra logs from a fixed folder are
            ' also sent, named with the same day digits as the LOG files.
            If M_SYSF_TB(75).PARA1 = "2" Then

                '2022v_01 Sはスクエア、Vはベリテ、ベスカオクSP

                Dim VESCALOGFILE As String = "C:\NewLogs\vescaocx_" & Strings.Right(SYS_YDATE, 2) & ".txt"
                ' Only an http case exists, so these files are skipped once UPDKBN has become ftp.
                ' A failure here re-arms the timer but leaves UPDKBN as http.
                If IO.File.Exists(VESCALOGFILE) = True Then

                    '有の場合アップロード
                    Select Case UPDKBN
                        Case "http"
                            ' The trace shows a LOG-style name rather than the path actually sent.
                            Call TraceOut("前日ＶＥＳＣＡＬＯＧファイルアップロード　開始(http)　" & "LOG" & Strings.Right(SYS_YDATE, 2) & ".txt", 0)
                            If HTTP_UPLOAD(SVR_TEN, VESCALOGFILE) = True Then
                                Call TraceOut("前日ＶＥＳＣＡＬＯＧファイルアップロード　完了(http)", 0)
                            Else
                                Call TraceOut("前日ＶＥＳＣＡＬＯＧファイルアップロード　失敗(http)", 0)
                                SVR_FTP_ERR += 1
                                timUPLOAD.Enabled = True
                                Return
                            End If
                    End Select
                End If

                VESCALOGFILE = "C:\NewLogs\vescaocx_" & Strings.Right(SYS_EDATE, 2) & ".txt"
                If IO.File.Exists(VESCALOGFILE) = True Then

                    '有の場合アップロード
                    Select Case UPDKBN
                        Case "http"
                            Call TraceOut("当日ＶＥＳＣＡＬＯＧファイルアップロード　開始(http)　" & "LOG" & Strings.Right(SYS_EDATE, 2) & ".txt", 0)
                            If HTTP_UPLOAD(SVR_TEN, VESCALOGFILE) = True Then
                                Call TraceOut("当日ＶＥＳＣＡＬＯＧファイルアップロード　完了(http)", 0)
                            Else
                                Call TraceOut("当日ＶＥＳＣＡＬＯＧファイルアップロード　失敗(http)", 0)
                                SVR_FTP_ERR += 1
                                timUPLOAD.Enabled = True
                                Return
                            End If
                    End Select
                End If

            End If

            ' The form is closed only when every earlier step has finished without returning
            ' early.
            Call TraceOut("■■" & SYS_ProductName & "アップロード処理<終了>■■", 0)

            '終了
            Close()

        Catch ex As Exception
            ' An exception, such as from the LOG indexing, is reported with a beep. The timer is
            ' still disabled from the start of the tick, so no retry follows.
            Call ERROR_MESSAGE(Me.Name, "timSTART_Tick", ex.Message)
            SPKBEEP(4)
        End Try


    End Sub

#Region "レジ連携ファイル読込み"

    ''' <summary>
    ''' 連携ファイル読込み
    ''' </summary>
    Private Function RENKEI_FILE_READ() As Boolean

        ' Returns True when the link file exists and its first line is either unchanged or fully
        ' parsed. Returns False if the file is missing or the parsing throws.
        RENKEI_FILE_READ = False

        Try

            If IO.File.Exists(SYS_BIN_PATH & "\" & SYS_DBM_NAME & "ns.txt") = True Then
                ' The file is read as Shift_JIS, and only its first line is used.
                Dim sReader As New IO.StreamReader(SYS_BIN_PATH & "\" & SYS_DBM_NAME & "ns.txt", System.Text.Encoding.GetEncoding("shift_jis"))

                Dim SVDATA As String = sReader.ReadLine()

                sReader.Close()

                ' The last parsed line is cached in SYS_RSVR_SDATA, so an unchanged line is not
                ' parsed again. An empty file gives Nothing, which VB compares equal to the
                ' initial empty cache, so nothing is set and True is returned.
                If SYS_RSVR_SDATA <> SVDATA Then

                    Call TraceOut("■■■■■" & SVDATA, 0)

                    ' Exactly the first seven comma fields are used. Fewer fields throw
                    ' IndexOutOfRangeException, and a non-numeric store, backup or register field
                    ' fails conversion to its Integer or Short target. Both are caught, so the
                    ' function returns False and the cache is not updated.
                    Dim splitStrCols() As String = SVDATA.Split(",")

                    SYS_RSVR_USRID = splitStrCols(0)        '店番
                    SYS_DBM_PATH = splitStrCols(1)          'データベースファイル名（フルパス）
                    SYS_RSVR_KEIJO = splitStrCols(2)        '経常日
                    SYS_RSVR_EDATE = splitStrCols(3)        '前日日付
                    SYS_RSVR_KAINO = splitStrCols(4)        '会員情報保存ファイルバックNo
                    SYS_RSVR_POSNO = splitStrCols(5)        'ＰＯＳレジ№
                    SVR_SQLSVNAM = splitStrCols(6)          '本部DB連携アップロードチェーン用

                    SYS_USERID = SYS_RSVR_USRID

                    SYS_EDATE = SYS_RSVR_EDATE
                    SYS_POS_NO = SYS_RSVR_POSNO

                    SVR_DBM_PATH = SYS_DBM_PATH

                    'データベースパス・フォルダパス
                    SVR_SYS_PATH = SYS_SYS_PATH

                    '追加
                    SYS_RSVR_SDATA = SVDATA

                End If

                RENKEI_FILE_READ = True

            End If

        Catch ex As Exception
            Call ERROR_MESSAGE("", "RENKEI_FILE_READ", ex.Message)
        End Try

    End Function

#End Region

End Class
