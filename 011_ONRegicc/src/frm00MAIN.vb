' Runs a background form that answers stock queries for an automatic change machine through files.
' On load it picks the install paths from the assembly company name and clears any leftover end
' and request files. It then takes the log folder from the program's .txt file, runs one stock
' check and starts the timer. Each tick first looks for the program's .end file, which closes the
' form, then for the request file, which runs CashChanger_Aridaka_Check with the timer held off.
' The check opens the device, reads its status into SYS_CASH_CHECK and SYS_CASH_REJECT, and may
' write the combined result to the send file. SETTEI_FILE_READ parses a comma-separated settings
' file from the DBM folder into shared server and POS values.
Imports System.IO

Public Class frm00MAIN

    Dim strCHECK(10) As String
    Dim intNYUKIN_SUMI As Integer
    Dim CASH_FORM_END As Integer

    Dim START_KUBUN As Integer


    Private Sub frm00MAIN_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            ' システムの共通処理

            '-----------------------------------------------------------------------------------------
            'アプリケーション(CompayName）をチェック
            '-----------------------------------------------------------------------------------------
            SYS_CompanyName = My.Application.Info.CompanyName

            ' If the company name matches neither constant, no paths are set here, and the folders
            ' below are built from whatever SYS_SYS_PATH already holds.
            Select Case SYS_CompanyName
                Case Is = SYS_CompanyName_RENNORIO

                    SYS_ProductName = "ＯＮレジ"
                    SYS_SYS_PATH = "C:\IxneVik"
                    SYS_SY2_PATH = "C:\IxneVik"
                    SYS_SYS_NAME = "IxneVik"
                    SYS_DBM_NAME = "IxneVik"

                    PROGRAM_NAME = "IxneVikcc"


                Case Is = SYS_CompanyName_JALRAVIA
                    SYS_ProductName = "ＫＰＯＳ"
                    SYS_SYS_PATH = "C:\KPOS"
                    SYS_SY2_PATH = "C:\KPOS"
                    SYS_SYS_NAME = "KPOS"
                    SYS_DBM_NAME = "KPOS"

                    PROGRAM_NAME = "KPOScc"


            End Select

            ' Bin, DBM and LOG all hang off SYS_SYS_PATH, so the Select above must run first; LOG
            ' is replaced a few lines down.
            SYS_BIN_PATH = SYS_SYS_PATH & "\Bin"
            SYS_DBM_PATH = SYS_SYS_PATH & "\DBM"
            SYS_LOG_PATH = SYS_SYS_PATH & "\LOG"

            '-----------------------------------------------------------------------------------------
            '終了通知ファイルのクリア
            '-----------------------------------------------------------------------------------------
            '終了通知ファイルが存在する場合、念のため、強制削除を行う。
            If File.Exists(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".end") Then
                File.Delete(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".end")
            End If

            '-----------------------------------------------------------------------------------------
            'LOGファイルの設定取得（定型サフィックス部）
            '-----------------------------------------------------------------------------------------
            If File.Exists(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".txt") Then
                ' Only the text before the first comma on the first line becomes the log path,
                ' e.g. "D:\LOG,x" gives "D:\LOG". An empty file makes ReadLine return Nothing, and
                ' Split then throws into the Catch. A missing file ends the program at once
                ' without any log entry.
                Dim r As New StreamReader(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".txt", System.Text.Encoding.GetEncoding("shift_jis"))
                Dim buff As String = r.ReadLine() 'ファイルの最初の行を読み込む
                Dim arrLogDir() As String = buff.Split(",")

                SYS_LOG_PATH = arrLogDir(0)
                r.Close()
            Else
                End
            End If

            '開発モードの判断
            If File.Exists(SYS_DBM_PATH & "\" & "offnavi.txt") Then   'offnavi.txtファイルがDBMフォルダに存在する場合

                ' The presence of offnavi.txt turns on development mode. This moves the form and
                ' shows the shortage checkbox, whose state is copied into SYS_FUSOKU on each
                ' check.
                TraceOut("■■開発モードで起動■■", 0)
                SYS_KAIHATSU_MODE = True
                Me.Top = 730
                Me.Left = 0


                Me.chkFUSOKU.Visible = True
            End If

            TraceOut("■■■■■　自動釣銭機　在高照会　開始　■■■■■", 0)

            SYS_CASHCAENGER_RSVFILE = SYS_SYS_PATH & "\FIL\GRYCHK.txt"
            SYS_CASHCAENGER_SNDFILE = SYS_SYS_PATH & "\FIL\GRYZAI.txt"

            ' Removing the request file before the first check stops a leftover request from
            ' starting a second check on the first tick.
            If File.Exists(SYS_CASHCAENGER_RSVFILE) Then
                File.Delete(SYS_CASHCAENGER_RSVFILE)
            End If

            ' "START" bypasses the request-file test, so the stock is read once at start-up even
            ' with no request pending.
            CashChanger_Aridaka_Check("START")

            ' The timer starts only after the first check returns; an exception earlier in Load
            ' leaves it off and reports through ERROR_MESSAGE.
            Me.timCashChanger.Enabled = True

        Catch ex As Exception
            ERROR_MESSAGE("", "frmC1CTL在高照会", ex.Message)
        End Try

    End Sub

    Private Sub CashChanger_Aridaka_Check(Optional KUBUN As String = "")

        Dim SYOKUJI_CHECK As String

        ' Any other caller must have a pending request file, otherwise nothing is done.
        If KUBUN <> "START" Then
            If File.Exists(SYS_CASHCAENGER_RSVFILE) = False Then
                Exit Sub

            End If
        End If

        If File.Exists(SYS_CASHCAENGER_RSVFILE) Then
            File.Delete(SYS_CASHCAENGER_RSVFILE)
        End If

        '釣銭機　在高取得途中は、生成ファイルを削除する
        If File.Exists(SYS_CASHCAENGER_SNDFILE) Then
            File.Delete(SYS_CASHCAENGER_SNDFILE)
        End If

        Call TraceOut("■■　在高照会　開始　■■", 0)

        File.Delete(SYS_CASHCAENGER_RSVFILE)

        ' If the device cannot be opened, the request file is already gone and no send file is
        ' written, so this request gets no answer.
        If CashChanger_Open(AxOPOSCashChanger1) = False Then
            Call TraceOut("■■　自動釣銭機　オープンエラー", 0)
            Exit Sub
        End If

        SYS_FUSOKU = Me.chkFUSOKU.Checked       '不足有フラグ

        If CashChanger_STATUSREAD(AxOPOSCashChanger1) = True Then
            '釣銭機オープン成功

            SYOKUJI_CHECK = ""

            ' The ten SYS_CASH_CHECK entries are joined in the order logged below, 10,000 down to
            ' 1, then "-1" or "-0" is added for reject. For example, ten "2"s with no reject give
            ' "2222222222-0".
            For i As Integer = 0 To 9
                SYOKUJI_CHECK = SYOKUJI_CHECK & SYS_CASH_CHECK(i)
            Next

            If SYS_CASH_REJECT Then
                SYOKUJI_CHECK = SYOKUJI_CHECK & "-1"
            Else
                SYOKUJI_CHECK = SYOKUJI_CHECK & "-0"
            End If

            ' When the string equals this fixed pattern, nothing is logged or written and the send
            ' file stays absent after the deletion above; any other value produces a one-line send
            ' file.
            If SYOKUJI_CHECK <> "2252222222-0" Then

                Call TraceOut("■■CashChanger:DirectIO/10,000:" & SYS_CASH_CHECK(0), 0)
                Call TraceOut("■■CashChanger:DirectIO/ 5,000:" & SYS_CASH_CHECK(1), 0)
                Call TraceOut("■■CashChanger:DirectIO/ 2,000:" & SYS_CASH_CHECK(2), 0)
                Call TraceOut("■■CashChanger:DirectIO/ 1,000:" & SYS_CASH_CHECK(3), 0)
                Call TraceOut("■■CashChanger:DirectIO/   500:" & SYS_CASH_CHECK(4), 0)
                Call TraceOut("■■CashChanger:DirectIO/   100:" & SYS_CASH_CHECK(5), 0)
                Call TraceOut("■■CashChanger:DirectIO/    50:" & SYS_CASH_CHECK(6), 0)
                Call TraceOut("■■CashChanger:DirectIO/    10:" & SYS_CASH_CHECK(7), 0)
                Call TraceOut("■■CashChanger:DirectIO/     5:" & SYS_CASH_CHECK(8), 0)

                Call TraceOut("■■CashChanger:DirectIO/     1:" & SYS_CASH_CHECK(9), 0)
                If SYS_CASH_REJECT = False Then
                    Call TraceOut("■■CashChanger:DirectIO/REJECT:無", 0)

                Else
                    Call TraceOut("■■CashChanger:DirectIO/REJECT:有", 0)

                End If

                Call TraceOut("■■　在高情報 " & SYS_CASHCAENGER_SNDFILE & " 作成（" & SYOKUJI_CHECK & "）", 0)
                ' 書き込むファイルが既に存在している場合は、上書きする
                Dim sw As New StreamWriter(SYS_CASHCAENGER_SNDFILE, False, System.Text.Encoding.Default)
                '      ＣＳＶファイルに書き込む
                sw.WriteLine(SYOKUJI_CHECK)
                '      閉じる
                sw.Close()

            End If

        End If

        ' Close runs whether or not the status read succeeded, releasing the device before the
        ' next request.
        If CashChanger_Closure(AxOPOSCashChanger1) = False Then

            Call TraceOut("■■　クローズエラー", 0)
        End If

        TraceOut("■■　在高照会　終了　■■", 0)


    End Sub

    Private Sub timCashChanger_Tick(sender As Object, e As EventArgs) Handles timCashChanger.Tick

        '-----------------------------------------------------------------------------------------
        '終了指令ファイルの存在チェック
        '-----------------------------------------------------------------------------------------
        If File.Exists(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".end") Then
            File.Delete(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".end")
            TraceOut("■■■■■　自動釣銭機　在高照会　終了　■■■■■", 0)
            Call Me.Close()
            Exit Sub

        End If

        If File.Exists(SYS_CASHCAENGER_RSVFILE) Then
            ' Disabling the timer keeps later ticks from re-entering the check while the device is
            ' in use. Finally re-enables it even after an exception, which is only logged.
            timCashChanger.Enabled = False      '在高要求ファイルが存在します。

            Try
                CashChanger_Aridaka_Check()
            Catch ex As Exception
                TraceOut("■■　在高照会　エラー：" & ex.Message, 0)
            Finally
                timCashChanger.Enabled = True
            End Try

        End If

    End Sub


    Private Function SETTEI_FILE_READ(ByVal strFILENAME As String) As Boolean


        ' The result is True only when parsing finishes; any exception, such as a missing file or
        ' fewer than three fields, is swallowed and leaves False.
        SETTEI_FILE_READ = False


        Try

            Dim r As New StreamReader(SYS_DBM_PATH & "\" & strFILENAME, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim buff As String = r.ReadToEnd()
            r.Close()

            TraceOut("*** " & strFILENAME & " ***", 0)

            TraceOut(buff, 0)

            Dim arrPOSDir() As String = buff.Split(",")

            ' SVR_FUKUSU_POS set here is always overwritten further down.
            SVR_OYAKO_MODE = True       '上様を親機でも利用できるように暫定
            SVR_FUKUSU_POS = 2          '暫定

            ' Fields 0 to 2 are required: the POS number, the parent value, and the server root to
            ' which SYS_SYS_NAME is appended.
            SYS_POS_NO = arrPOSDir(0)
            SYS_POS_OYA = arrPOSDir(1)


            SVR_SYS_PATH = arrPOSDir(2) & "\" & SYS_SYS_NAME
            SVR_DBM_PATH = SVR_SYS_PATH & "\DBM"

            SVR_SQLSVNAM = ""                       'SQLサーバー名
            SYS_DBM_TYPE = ""
            SYS_SUBPOS_NO = ""

            ' Optional fields are read by count. A fifth field sets the SQL Server name and type,
            ' and a sixth sets the sub-POS number, where any value other than "0" clears
            ' SYS_POS_OYA. For example, "3,1,\\SV,x,SQL1,2" gives server SQL1, sub-POS 2, parent 0
            ' and FUKUSU 1.
            If arrPOSDir.Length >= (4 + 1) Then

                SVR_SQLSVNAM = arrPOSDir(4)
                SYS_DBM_TYPE = SYS_DBM_SQLServer

            End If

            If arrPOSDir.Length >= (5 + 1) Then

                SYS_SUBPOS_NO = arrPOSDir(5)

                If arrPOSDir(5) <> "0" Then
                    SYS_POS_OYA = 0
                End If

                SVR_FUKUSU_POS = 1

            End If

            ' A seventh field gives the POS count directly; otherwise it is 1.
            If arrPOSDir.Length >= (6 + 1) Then
                SVR_FUKUSU_POS = arrPOSDir(6)
            Else
                SVR_FUKUSU_POS = 1
            End If

            ' Ｖ１３更新機能   同じPC内のSQLServerは常にバッググラウンドで更新する。
            If arrPOSDir.Length >= (7 + 1) Then

                ' An eighth field, when present, sets SVR_POS_KOUSIN; otherwise that value keeps
                ' what it held before.
                SVR_POS_KOUSIN = arrPOSDir(7)

            End If

            SETTEI_FILE_READ = True

        Catch ex As Exception

        End Try

    End Function

End Class
