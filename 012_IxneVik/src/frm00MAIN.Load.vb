' Runs the main form's whole start-up in one Load handler. It picks product paths from the
' assembly company name, decides online or offline, finds this PC's terminal and user rows by MAC
' address, may write the setup file, and classifies the PC as server, register or standalone,
' which sets the eight SVR_POS_KBN switches. It then opens the master database, loads M_SYSF into
' M_SYSF_TB and corrects rows, persisting each change by filling W_SYSF_TB, setting W_SYSF_CNT and
' calling M_SYSF_UPD. Failures leave early through a timer, Exit Sub or End, so timSTART is
' enabled only when none of them fired.
Imports System.Runtime.InteropServices

Partial Public Class frm00MAIN
    Inherits System.Windows.Forms.Form

#Region "フォーム起動時の処理"

    ''' <summary>
    ''' Fills the shared SYS_ and SVR_ globals that the rest of the program reads, so the order of
    ''' its steps matters: paths come before files, the server/register classification comes before
    ''' the folder setup, and the database open comes before any M_SYSF_TB access. An exception not
    ''' caught by an inner Try reaches the outer Catch and is reported, leaving the form loaded with
    ''' timSTART not enabled. Each End statement stops the whole process at once, without reaching
    ''' Exit Sub or the Catch.
    ''' </summary>
    Private Sub frm00MAIN_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' These hold the setup-file name and content and the update flag. They are filled only
            ' in the online branch and are traced after the folder setup, where empty values are
            ' skipped.
            Dim NOW_NO As String
            Dim NOW_VER As String
            Dim NEW_NO As String
            Dim NEW_VER As String
            Dim UPDATE As String
            ' Terminal values come from the first MAC address that has a terminal row. They stay
            ' at these defaults when no MAC matches, and then the setup-file block below writes
            ' nothing because OYAKO is not "1".
            Dim OYAKO As String = ""
            Dim DBSVR As String = ""
            Dim POSNO As String = ""
            Dim KINOU As String = ""
            Dim SUBNO As String = "0"
            Dim str As String

            ' The era table that dates shown in the Japanese era are read from.
            MAKE_WAREKI()

            '製品ＣＯＭＰＡＮＹ名取得
            SYS_CompanyName = My.Application.Info.CompanyName

            ' Out argument for InternetGetConnectedState; only the function's return value is used
            ' afterwards.
            Dim bRet As Integer

            '場所がONレジか？ KMADOか？
            Select Case SYS_CompanyName
                ' Only the two known company names set the product paths and names. For any other
                ' company name these globals keep whatever values they already held, and every
                ' path built below depends on SYS_SYS_PATH and SYS_SYS_NAME.
                Case SYS_CompanyName_RENNORIO
                    SYS_ProductName = "ＯＮレジ"
                    SYS_SYS_PATH = "C:\IxneVik"
                    SYS_SY2_PATH = "C:\IxneVik"
                    SYS_SYS_NAME = "IxneVik"
                    SYS_DBM_NAME = "IxneVik"
                    PROGRAM_NAME = "IxneVik"
                    SYS_DB_SERVER = "ONREGISVR"
                Case SYS_CompanyName_JALRAVIA
                    SYS_ProductName = "ＫＰＯＳ"
                    SYS_SYS_PATH = "C:\KPOS"
                    SYS_SY2_PATH = "C:\KPOS"
                    SYS_SYS_NAME = "KPOS"
                    SYS_DBM_NAME = "KPOS"
                    PROGRAM_NAME = "KPOS"
                    SYS_DB_SERVER = "KPOSSVR"
                    picDALRIRO.Top = -1
                    picDALRIRO.Visible = True
                    lblCORP.Text = "Copyright © Ralterio, Inc. All Rights Reserved"
            End Select


            ' The two exchange files under FIL sit beside the system path chosen above, so they
            ' move with the product folder.
            SYS_CASHCAENGER_RSVFILE = SYS_SYS_PATH & "\FIL\GRYCHK.txt"
            SYS_CASHCAENGER_SNDFILE = SYS_SYS_PATH & "\FIL\GRYZAI.txt"

            ' Built from the product name: for the first product this gives
            ' C:\IxneVik\Bin\IxneVikns.exe.
            SYS_NSP_PATH = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "ns.exe"
            Dim hkcu As Microsoft.Win32.RegistryKey
            Me.lblGYOTAI.Visible = False
            ' The device type is read, without write access, from the current user's registry.
            ' When the key is missing it is created with DevType 0, so later starts find it, and
            ' the connect mode starts at 0. Otherwise the stored value is used as it is. Row 75 of
            ' M_SYSF can later force the mode back to 0.
            hkcu = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Fenrador\Config\Device", False)
            If hkcu Is Nothing Then
                Dim hkey As Microsoft.Win32.RegistryKey
                '(1)キーの存在を確認してから作成する
                hkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Fenrador\Config\Device")
                hkey.SetValue("DevType", 0)
                FENRADOR_CONECT_MODE = 0
            Else
                FENRADOR_CONECT_MODE = hkcu.GetValue("DevType")
            End If

            ' Cleared here and set to True only when a chain row with CHAUPLD "1" is found near
            ' the end of start-up.
            SYS_UPLOAD_KBN = False
            '親子構成ファイル
            SYS_FORM_NAME = Me.Name

            'オフラインモード
            SYS_BIN_PATH = SYS_SYS_PATH & "\BIN"
            SYS_DBM_PATH = SYS_SYS_PATH & "\DBM"

            ' Both the marker file and the launcher must be present. The launcher is started and
            ' End terminates this process immediately, so none of the later initialisation runs in
            ' that case.
            If System.IO.File.Exists(SYS_DBM_PATH & "\start.txt") = True And System.IO.File.Exists(SYS_BIN_PATH & "\Start.exe") = True Then
                Dim cmd As String
                cmd = SYS_BIN_PATH & "\Start.exe" '起動ファイルのパス

                '起動
                Process.Start(cmd)
                'アプリケーション終了
                End
            End If

            ' The version is kept in SYS_AP_VERSION and in the label. The label text, with its "V
            ' " prefix, is what the version check against row 13 compares later.
            SYS_AP_VERSION = My.Application.Info.Version.ToString
            Me.lblVERSION.Text = "V " & SYS_AP_VERSION
            SYS_PC_NAME = My.Computer.Name
            Me.lblPCNAME.Text = SYS_PC_NAME

            ' offline.txt is a one-shot switch: it is deleted as soon as it is seen, so only this
            ' start runs offline and the next start goes through the connection check again. In
            ' offline mode the terminal, user and setup-file block below is skipped.
            If System.IO.File.Exists(SYS_DBM_PATH & "\offline.txt") = True Then
                System.IO.File.Delete(SYS_DBM_PATH & "\offline.txt")
                SYS_OFFLINE_MODE = True
            Else

                '「インターネットに接続していないとき」
                SYS_OFFLINE_MODE = False
                ' When the API reports no connection, or reports one while no network interface is
                ' available, start-up stops here with development mode off and timOFFLINE enabled.
                ' The database open and everything after it do not run on this path.
                If InternetGetConnectedState(bRet, 0) Then   '《0》の場合には《FALSE》 

                    '「インターネット接続済みの状態からケーブルを抜いた状態」
                    '「LANケーブルの両端が抜けて接続が切れただけの状態」
                    If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable = False = True Then
                        SYS_KAIHATSU_MODE = False
                        timOFFLINE.Enabled = True
                        Exit Sub
                    Else
                        SYS_OFFLINE_MODE = False
                    End If
                Else
                    SYS_KAIHATSU_MODE = False
                    timOFFLINE.Enabled = True
                    Exit Sub
                End If


                ' Set to 1 before the lookups below. The server.txt and settings-file branches
                ' later replace it with the real register number.
                SYS_POS_NO = 1 'SQL通信用DB作成のため必要
                '開発モードの場合の制御
                If System.IO.File.Exists(SYS_DBM_PATH & "\belsanix.txt") = True Then
                    ' belsanix.txt marks development mode. Without server.txt a database-selection
                    ' dialog is shown first, and if it leaves SYS_DBM_PATH empty the form is
                    ' closed and Load stops.
                    SYS_KAIHATSU_MODE = True
                    If System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") = False Then

                        Dim frmDB As New frm90DB切替
                        frmDB.ShowDialog()
                        If SYS_DBM_PATH = "" Then
                            Me.Close()
                            Exit Sub
                        End If
                    End If
                Else
                    SYS_KAIHATSU_MODE = False
                End If

                ' Fills MAC_ADDR and MAC_ADDR_CNT, which both MAC loops in this method walk in
                ' order.
                Call GET_MACADDR()


                'SQL用を作る
                NOW_NO = ""
                NOW_VER = ""
                NEW_NO = ""
                NEW_VER = ""
                UPDATE = ""

                Dim WK_USERID As String = ""
                OYAKO = ""
                DBSVR = ""
                '自端末シリアルより初期ファイルを読込む
                SUBNO = "0"
                ' The first address in MAC_ADDR that has a terminal row wins and the loop stops
                ' there, so on a PC with several adapters the order of MAC_ADDR decides which row
                ' is used. The user row is looked up from that terminal's USERID, and DBSVR is set
                ' only when the user row exists.
                For WK_CNT = 0 To MAC_ADDR_CNT - 1
                    Dim WK_MACADDR = MAC_ADDR(WK_CNT)
                    If M_ONPOSTRM_GET(WK_MACADDR) = True Then
                        POSNO = M_ONPOSTRM.POSNO
                        KINOU = M_ONPOSTRM.KINOU
                        SUBNO = M_ONPOSTRM.SUBNO
                        WK_USERID = M_ONPOSTRM.USERID
                        If W_ONPOSUSR_GET(WK_USERID) = True Then
                            OYAKO = W_ONPOSUSR.SINJOHO1
                            DBSVR = "ONREGISVR"
                        End If
                        Exit For
                    End If
                Next
                ' A failed lookup is only logged; start-up continues with POSNO, KINOU and OYAKO
                ' empty.
                If POSNO = "" Then
                    TraceOut("**** M_ONPOSTRM_GET ERROR ****")
                End If


                SYS_LOG_PATH = SYS_SYS_PATH & "\LOG"
                TraceOut("OYAKO=" & OYAKO & ",DBSVR=" & DBSVR & ",POSNO=" & POSNO & ",KINOU = " & KINOU & ",SUBNO=" & SUBNO)

                '起動テキストファイルあり・位置情報基地あり
                Dim obj As System.IO.StreamReader
                'DBM/ixnevik.txt
                If System.IO.File.Exists(SYS_SYS_PATH & "\DBM\ixnevik.txt") Then
                    ' The existing setup files are read in shift_jis only to copy their content
                    ' into the trace log; nothing here parses them.
                    obj = New System.IO.StreamReader(SYS_SYS_PATH & "\DBM\ixnevik.txt", System.Text.Encoding.GetEncoding("shift_jis"))
                    str = obj.ReadToEnd
                    obj.Close()
                    TraceOut("*** ixnevik.txt ***")
                    TraceOut(str)
                End If

                Dim kpos As String
                If System.IO.File.Exists(SYS_SYS_PATH & "\DBM\kpos.txt") Then
                    obj = New System.IO.StreamReader(SYS_SYS_PATH & "\DBM\kpos.txt", System.Text.Encoding.GetEncoding("shift_jis"))
                    kpos = obj.ReadToEnd
                    obj.Close()
                    TraceOut("*** kpos.txt ***")
                    TraceOut(kpos)
                End If


                ' Setup files are created only when the user row marks a multi-terminal setup
                ' ("1"), the terminal has a KINOU value, and neither server.txt nor ixnevik.txt
                ' exists yet. This means a PC that is already configured is never overwritten. If
                ' the MAC lookup failed, OYAKO stays "" and nothing is written.
                If OYAKO = "1" And KINOU <> "" _
                    And Not System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") _
                    And Not System.IO.File.Exists(SYS_DBM_PATH & "\ixnevik.txt") Then
                    ' Register 99 gets a server.txt holding just the server name, and any other
                    ' register number gets one comma-separated line. For example, POSNO "3", KINOU
                    ' "5A", DBSVR "ONREGISVR" and SUBNO "0" give
                    ' 3,5,\\ONREGISVR\C,x,ONREGISVR,0,1,N. Only the first character of KINOU is
                    ' used.
                    If POSNO = "99" Then
                        Dim sw_sv As New System.IO.StreamWriter(SYS_DBM_PATH & "\server.txt",
                                                               False, System.Text.Encoding.GetEncoding("shift_jis"))
                        sw_sv.Write(DBSVR)
                        sw_sv.Close()
                        TraceOut(SYS_DBM_PATH & "\server.txt を作成しました")
                    Else
                        Dim WK_NEWFILEDT As String
                        WK_NEWFILEDT = ""
                        WK_NEWFILEDT = WK_NEWFILEDT & POSNO & ","                     'レジ番号
                        WK_NEWFILEDT = WK_NEWFILEDT & Mid(KINOU, 1, 1) & ","          '機能区分
                        WK_NEWFILEDT = WK_NEWFILEDT & "\\" & DBSVR & "\C,"             'サーバーパス
                        WK_NEWFILEDT = WK_NEWFILEDT & "x,"             'サーバー名
                        WK_NEWFILEDT = WK_NEWFILEDT & DBSVR & ","     'サーバー名
                        WK_NEWFILEDT = WK_NEWFILEDT & SUBNO & ","     'サブＮｏ
                        WK_NEWFILEDT = WK_NEWFILEDT & "1," '位置情報
                        WK_NEWFILEDT = WK_NEWFILEDT & "N"             '更新区分

                        ' The file name follows the product, so the settings-file branch below
                        ' finds it through SYS_SYS_NAME & ".txt" in the same start.
                        NEW_NO = SYS_SYS_NAME & ".txt"
                        NEW_VER = WK_NEWFILEDT
                        ' The line is written only for user IDs below 29 or above 149. UPDATE "1"
                        ' records that it was written, for the trace after the folder setup.
                        If M_ONPOSTRM.USERID < 29 Or M_ONPOSTRM.USERID > 149 Then
                            UPDATE = "1"
                            Dim sw_sv As New System.IO.StreamWriter(SYS_DBM_PATH & "\" & NEW_NO, False, System.Text.Encoding.GetEncoding("shift_jis"))
                            sw_sv.Write(NEW_VER)
                            sw_sv.Close()
                        End If
                        TraceOut(SYS_DBM_PATH & "\" & NEW_NO & " を作成しました")
                    End If
                End If


            End If



            ' All server-related globals are reset before the three-way classification, so a
            ' branch that does not assign one of them leaves it at this default.
            SVR_OYAKO_MODE = False
            SVR_FUKUSU_POS = 1
            SVR_POS_KOUSIN = ""
            SVR_SQLSVNAM = ""
            SYS_SUBPOS_NO = ""
            SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
            SVR_POS_KBN2 = 0 '2:売上計上
            SVR_POS_KBN3 = 0 '3:バージョンアップ
            SVR_POS_KBN4 = 0 '4:無効
            SVR_POS_KBN5 = 0 '5:基本設定機能
            SVR_POS_KBN6 = 0 '6:レジ機能
            SVR_POS_KBN7 = 0 '7:包括機能（売上サーバー処理）
            SVR_POS_KBN8 = 0 '8:基礎情報設定機能

            Me.lblSVRPARA.Text = ""
            'サーバー処理モード・親子構成ファイル処理
            If System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") = True Then
                ' The layout is chosen by which file exists, in this priority. server.txt makes
                ' the PC the server (register 99, parent). Otherwise the product settings file
                ' lets SETTEI_FILE_READ supply the register number. With neither file the PC runs
                ' as a single standalone unit with every function switch on except 4.
                Dim obj As System.IO.StreamReader
                obj = New System.IO.StreamReader(SYS_DBM_PATH & "\server.txt", System.Text.Encoding.GetEncoding("shift_jis"))
                ' Only the first line is read. str keeps it, so the trace after the folder setup
                ' can print it.
                str = obj.ReadLine
                obj.Close()
                SYS_SERVER_MODE = True
                SYS_POS_NO = 99
                SVR_OYAKO_MODE = False
                SYS_POS_OYA = 1
                SVR_SYS_PATH = SYS_SYS_PATH
                ' Both server paths point at the system folder here, not at SYS_DBM_PATH as in the
                ' standalone branch.
                SVR_DBM_PATH = SYS_SYS_PATH
                SVR_POS_KBN1 = 1 '1:ﾚｾｺﾝ連携
                SVR_POS_KBN2 = 0 '2:売上計上
                SVR_POS_KBN3 = 1 '3:バージョンアップ
                SVR_POS_KBN4 = 1 '4:無効
                SVR_POS_KBN5 = 1 '5:基本設定機能
                SVR_POS_KBN6 = 0 '6:レジ機能
                SVR_POS_KBN7 = 1 '7:包括機能（売上サーバー処理）
                SVR_POS_KBN8 = 1 '8:基礎情報設定機能
                ' The SQL Server name is taken from the first line only when that line starts with
                ' "IXNEVIK". Anything else, including an empty file, falls back to ONREGISVR.
                If Mid(str, 1, 7) = "IXNEVIK" Then
                    SVR_SQLSVNAM = str
                Else
                    SVR_SQLSVNAM = "ONREGISVR"
                End If
            ElseIf System.IO.File.Exists(SYS_DBM_PATH & "\" & SYS_SYS_NAME & ".txt") = True Then
                ' A settings file that SETTEI_FILE_READ rejects stops start-up: the message is
                ' logged and shown, and End stops the process.
                If SETTEI_FILE_READ(SYS_SYS_NAME & ".txt") = False Then
                    TraceOut("親子構成ファイルの内容が正しくありません。")
                    MsgBox("親子構成ファイルの内容が正しくありません。")
                    End
                End If
                ' The register number read from the settings file picks the role. 99 is the
                ' server, with function 1 following SVR_POS_KOUSIN "Y". 91 to 95 run as registers
                ' with only 7 and 8 on. 96 to 98 run in server mode without parent status and with
                ' only 7 on. Any other number is an ordinary terminal; for example, number 2 on a
                ' non-SQL Server database with SYS_POS_OYA 1 gets 1, 2, 3, 5, 6, 7 and 8.
                If SYS_POS_NO = 99 Then
                    'サーバー処理モード（基本設定等）
                    SYS_SERVER_MODE = True
                    SYS_POS_OYA = 1
                    If SVR_POS_KOUSIN = "Y" Then
                        SVR_POS_KBN1 = 1 '1:ﾚｾｺﾝ連携
                    Else
                        SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
                    End If
                    SVR_POS_KBN2 = 0 '2:売上計上
                    SVR_POS_KBN3 = 1 '3:バージョンアップ
                    SVR_POS_KBN4 = 1 '4:無効
                    SVR_POS_KBN5 = 0 '5:基本設定機能
                    SVR_POS_KBN6 = 0 '6:レジ機能
                    SVR_POS_KBN7 = 1 '7:包括機能（売上サーバー処理）
                    SVR_POS_KBN8 = 1 '8:基礎情報設定機能
                ElseIf SYS_POS_NO > 90 And SYS_POS_NO < 96 Then
                    'レジモード
                    SYS_SERVER_MODE = False
                    SYS_POS_OYA = 0
                    SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
                    SVR_POS_KBN2 = 0 '2:売上計上
                    SVR_POS_KBN3 = 0 '3:バージョンアップ
                    SVR_POS_KBN4 = 0 '4:無効
                    SVR_POS_KBN5 = 0 '5:基本設定機能
                    SVR_POS_KBN6 = 0 '6:レジ機能
                    SVR_POS_KBN7 = 1 '7:包括機能（売上サーバー処理）
                    SVR_POS_KBN8 = 1 '8:基礎情報設定機能
                ElseIf SYS_POS_NO > 95 And SYS_POS_NO < 99 Then
                    SYS_SERVER_MODE = True
                    SYS_POS_OYA = 0
                    SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
                    SVR_POS_KBN2 = 0 '2:売上計上
                    SVR_POS_KBN3 = 0 '3:バージョンアップ
                    SVR_POS_KBN4 = 0 '4:無効
                    SVR_POS_KBN5 = 0 '5:基本設定機能
                    SVR_POS_KBN6 = 0 '6:レジ機能
                    SVR_POS_KBN7 = 1 '7:包括機能（売上サーバー処理）
                    SVR_POS_KBN8 = 0 '8:基礎情報設定機能
                Else
                    ' For an ordinary terminal, SYS_POS_OYA decides whether functions 1, 2, 5 and
                    ' 8 are on. On SQL Server, function 1 and version-up (3) stay off; otherwise
                    ' both follow the usual rule and version-up is on. Functions 4, 6 and 7 are
                    ' fixed for every ordinary terminal.
                    If SYS_DBM_TYPE = SYS_DBM_SQLServer Then
                        '子機の場合SQLサーバーセットアップを行いに処理をスキップする
                        If SYS_POS_OYA = 1 Then
                            SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
                            SVR_POS_KBN2 = 1 '2:売上計上
                            SVR_POS_KBN5 = 1 '5:基本設定機能
                            SVR_POS_KBN8 = 1 '8:基礎情報設定機能
                        Else
                            SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
                            SVR_POS_KBN2 = 0 '2:売上計上
                            SVR_POS_KBN5 = 0 '5:基本設定機能
                            SVR_POS_KBN8 = 0 '8:基礎情報設定機能
                        End If
                        SVR_POS_KBN3 = 0 '3:バージョンアップ
                    Else
                        If SYS_POS_OYA = 1 Then
                            SVR_POS_KBN1 = 1 '1:ﾚｾｺﾝ連携
                            SVR_POS_KBN2 = 1 '2:売上計上
                            SVR_POS_KBN5 = 1 '5:基本設定機能
                            SVR_POS_KBN8 = 1 '8:基礎情報設定機能
                        Else
                            SVR_POS_KBN1 = 0 '1:ﾚｾｺﾝ連携
                            SVR_POS_KBN2 = 0 '2:売上計上
                            SVR_POS_KBN5 = 0 '5:基本設定機能
                            SVR_POS_KBN8 = 0 '8:基礎情報設定機能
                        End If
                        SVR_POS_KBN3 = 1 '3:バージョンアップ
                    End If
                    SVR_POS_KBN4 = 0 '4:無効
                    SVR_POS_KBN6 = 1 '6:レジ機能
                    SVR_POS_KBN7 = 1 '7:包括機能（売上サーバー処理）
                End If
            Else
                ' The standalone layout is not server and not parent-child, has parent flag 1, and
                ' sets both server paths to the local ones, so the SVR_ folders below coincide
                ' with the SYS_ folders.
                SYS_SERVER_MODE = False
                SVR_OYAKO_MODE = False
                SYS_POS_OYA = 1
                SVR_SYS_PATH = SYS_SYS_PATH
                SVR_DBM_PATH = SYS_DBM_PATH
                SVR_POS_KBN1 = 1 '1:ﾚｾｺﾝ連携
                SVR_POS_KBN2 = 1 '2:売上計上
                SVR_POS_KBN3 = 1 '3:バージョンアップ
                SVR_POS_KBN4 = 0 '4:無効
                SVR_POS_KBN5 = 1 '5:基本設定機能
                SVR_POS_KBN6 = 1 '6:レジ機能
                SVR_POS_KBN7 = 1 '7:包括機能（売上サーバー処理）
                SVR_POS_KBN8 = 1 '8:基礎情報設定機能
            End If
            ' Each folder is created only when missing, so repeated starts change nothing that
            ' exists. The IMG, JNL and LOG paths under SVR_SYS_PATH depend on the branch above.
            ' The settings-file branch does not assign SVR_SYS_PATH here, so they use whatever
            ' value it already holds.
            SYS_LGO_PATH = SYS_SYS_PATH & "\LGO"
            If System.IO.Directory.Exists(SYS_LGO_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_LGO_PATH)
            End If
            SYS_FIL_PATH = SYS_SYS_PATH & "\FIL"
            If System.IO.Directory.Exists(SYS_FIL_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_FIL_PATH)
            End If
            SVR_IMG_PATH = SVR_SYS_PATH & "\IMG"
            If System.IO.Directory.Exists(SVR_IMG_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SVR_IMG_PATH)
            End If
            SYS_IMG_PATH = SYS_SYS_PATH & "\IMG"
            If System.IO.Directory.Exists(SYS_IMG_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_IMG_PATH)
            End If
            If System.IO.Directory.Exists(SYS_IMG_PATH & "\DSPIMG") = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_IMG_PATH & "\DSPIMG")
            End If
            If System.IO.Directory.Exists(SYS_IMG_PATH & "\NODSPIMG") = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_IMG_PATH & "\NODSPIMG")
            End If
            SVR_SLF_PATH = SVR_IMG_PATH & "\SELF"
            If System.IO.Directory.Exists(SVR_SLF_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SVR_SLF_PATH)
            End If
            SYS_SLF_PATH = SYS_IMG_PATH & "\SELF"
            If System.IO.Directory.Exists(SYS_SLF_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_SLF_PATH)
            End If

            SYS_JNL_PATH = SVR_SYS_PATH & "\JNL"
            If System.IO.Directory.Exists(SYS_JNL_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_JNL_PATH)
            End If
            ' SYS_LOG_PATH is rebuilt from SVR_SYS_PATH and replaces the value set in the online
            ' branch. Where the server path differs from the system path, the log folder moves to
            ' the server path from here on.
            SYS_LOG_PATH = SVR_SYS_PATH & "\LOG"
            If System.IO.Directory.Exists(SYS_LOG_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_LOG_PATH)
            End If
            SYS_NER_PATH = SYS_SYS_PATH & "\NER"
            If System.IO.Directory.Exists(SYS_NER_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_NER_PATH)
            End If
            SYS_PDF_PATH = SYS_SYS_PATH & "\PDF"
            If System.IO.Directory.Exists(SYS_PDF_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_PDF_PATH)
            End If

            SYS_UPD_PATH = SYS_SYS_PATH & "\UPD"
            If System.IO.Directory.Exists(SYS_UPD_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_UPD_PATH)
            End If
            SYS_UPL_PATH = SYS_SYS_PATH & "\UPL"
            If System.IO.Directory.Exists(SYS_UPL_PATH) = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_UPL_PATH)
            End If

            If System.IO.Directory.Exists(SYS_UPD_PATH & "\Down") = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_UPD_PATH & "\Down")
            End If
            If System.IO.Directory.Exists(SYS_UPD_PATH & "\Back") = False Then
                'フォルダーが存在しない場合
                System.IO.Directory.CreateDirectory(SYS_UPD_PATH & "\Back")
            End If
            ' The backup folder is prepared only when the classification above put the PC in
            ' server mode.
            If SYS_SERVER_MODE = True Then
                SYS_BUP_PATH = SYS_SYS_PATH & "\BUP"
                If System.IO.Directory.Exists(SYS_BUP_PATH) = False Then
                    'フォルダーが存在しない場合
                    System.IO.Directory.CreateDirectory(SYS_BUP_PATH)
                End If
            End If

            '---- 表示解像度の取得
            Dim Rect As Rectangle = Screen.PrimaryScreen.WorkingArea

            Me.lblKAISETSU_NO.Text = ""

            ' SYS_EDATE falls back to today's date in yyyyMMdd form when it is empty. The notice
            ' check near the end compares it as a string in the same form.
            If SYS_EDATE = "" Then SYS_EDATE = Now.ToString("yyyyMMdd")
            TraceOut("■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■")
            TraceOut("■■　　　　　　　　　" & SYS_ProductName & "起動処理　<開始>　　　　　　　■■")
            TraceOut("■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■")
            TraceOut("OYAKO=" & OYAKO & ",POSNO=" & POSNO & ",KINOU=" & KINOU)
            ' Only the setup-file values filled in the online branch are logged; offline, all of
            ' them stay empty and nothing is printed.
            If NOW_NO <> "" Then TraceOut("NOW:" & NOW_NO)
            If NOW_VER <> "" Then TraceOut("NOW:" & NOW_VER)
            If NEW_NO <> "" Then TraceOut("NEW:" & NEW_NO)
            If NEW_VER <> "" Then TraceOut("NEW:" & NEW_VER)
            If UPDATE = "1" Then TraceOut("UPDATE")

            ''サーバー処理モード・親子構成ファイル処理
            If System.IO.File.Exists(SYS_DBM_PATH & "\server.txt") = True Then
                ' str is still the first line of server.txt read above, because both blocks test
                ' the same file and nothing in between reassigns str.
                TraceOut("*** server.txt ***")
                TraceOut(str)
                TraceOut("SQLServer NAME : " & SVR_SQLSVNAM)
            End If

            Dim WK_DATE As DateTime
            ' The build time in the log is the last write time of the product executable in BIN,
            ' formatted to the minute.
            WK_DATE = System.IO.File.GetLastWriteTime(SYS_BIN_PATH & "\" & PROGRAM_NAME & ".exe")
            Dim WK_UPDATED As String

            WK_UPDATED = WK_DATE.ToString("yyyy/MM/dd HH:mm")
            TraceOut("VERSION : " & SYS_AP_VERSION & "  " & WK_UPDATED)
            TraceOut("PC NAME : " & SYS_PC_NAME)
            TraceOut("レセコン連携　　：" & SVR_POS_KBN1)
            TraceOut("売上計上　　　　：" & SVR_POS_KBN2)
            TraceOut("バージョンアップ：" & SVR_POS_KBN3)
            TraceOut("自動再起動　　　：" & SVR_POS_KBN4)
            TraceOut("基本設定機能　　：" & SVR_POS_KBN5)
            TraceOut("レジ機能　　　　：" & SVR_POS_KBN6)
            TraceOut("レジ以外の機能　：" & SVR_POS_KBN7)
            TraceOut("基礎情報設定機能：" & SVR_POS_KBN8)
            ' The logged start mode follows the same priority as the classification: server mode
            ' first, then parent-child, otherwise a single unit.
            If SYS_SERVER_MODE = True Then
                TraceOut("サーバーモードで起動")
            ElseIf SVR_OYAKO_MODE = True Then
                TraceOut("親子構成で起動")
            Else
                TraceOut("１台構成で起動")
            End If
            ' 番号設定
            TraceOut("SYS_POS_NO    : " & CStr(SYS_POS_NO))
            TraceOut("SYS_POS_OYA   : " & CStr(SYS_POS_OYA))
            TraceOut("SYS_SUBPOS_NO : " & SYS_SUBPOS_NO)
            TraceOut("SVR_SYS_PATH  : " & SVR_SYS_PATH)
            TraceOut("SVR_FUKUSU_POS: " & CStr(SVR_FUKUSU_POS))

            ' These three calls run before OPEN_MSTDB, so whatever they set up exists before the
            ' database is touched. Moving them after the open changes that order.
            Call SIPSUP_ENTRY()
            'タッチメニューの初期配列設定
            Call Me.HAIRETSU_SETTEI()
            Call Me.TOUCH_MENU_ENABLUD("LOAD")

            TraceOut("データベースオープン開始")
            SYS_DBM_OPEN = ""
            ' On failure, SYS_ERR_MSG selects the follow-up. "Error" hands over to timACCESS,
            ' "DBERR" hands over to timDBERR, and any other value beeps and shows an error in the
            ' status strip. Each failure path leaves Load, so nothing below runs without an open
            ' MSTDB.
            If OPEN_MSTDB() = False Then
                TraceOut("データベースオープン失敗")
                SYS_DBM_OPEN = "OPEN ERROR"
                If SYS_ERR_MSG = "Error" Then
                    timACCESS.Enabled = True
                    Exit Sub
                ElseIf SYS_ERR_MSG = "DBERR" Then
                    timDBERR.Enabled = True
                    Exit Sub
                End If
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "データＤＢのオープンに失敗しました。", True)
                Exit Sub
            End If
            TraceOut("データベースオープン完了")
            SYS_DBM_OPEN = "OPEN SUCCESS"
            'インストーラー用ＤＢの更新
            If Strings.Right(SYS_DBM_PATH, 5) = "99999" Then
                ' A database path ending in 99999 is used only to refresh the installer's
                ' database. Opening it is the whole job, so the connection is closed and the
                ' process ends right after the message.
                MsgBox("インストーラー用ＤＢを更新しました")
                MSTDB.Close()
                End
            End If

            ' The clock timer starts only after the database is open.
            Me.timTOKEI.Enabled = True

            Call DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "", True)

            Call RESECON_TABLE_SETUP()

            Call SET_システム設定()

            'システム設定マスタの取得
            If M_SYSF_GETALL() = False Then
                ' Every later read of M_SYSF_TB depends on M_SYSF_GETALL. When it fails, the
                ' status strip shows the error and Load stops here.
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(Me.StatusStrip1, Me.lblERRMSG, "ＰＯＳシステム設定データ ( M_SYSF ) の取得に失敗しました。", True)
                Exit Sub
            End If

            ' Row 282 PARA3 holds the operation start date used by the cleanup below. Row 1 PARA2
            ' is the user ID, copied to SYS_USERID_BACK for the per-user switches that follow.
            TraceOut("運用開始日：" & M_SYSF_TB(282).PARA3)
            SYS_USERID_BACK = M_SYSF_TB(1).PARA2
            TraceOut("ユーザＩＤ：" & SYS_USERID_BACK)


            '運用開始日前のデータ整理
            Try
                ' This cleans up sales detail recorded before the operation start date. Any
                ' database error inside the block is written to the trace, and start-up continues.
                Dim D0010 As String
                Dim RecordsAffected As Object
                Dim strSQL As String

                ' The earliest D0010 in D_URIF is compared with the start date as strings. When
                ' the start date sorts before the earliest sales date, it is moved forward to that
                ' date and persisted, so the deletes below use the later date. An empty table or a
                ' null minimum changes nothing.
                RS_D_URIF = MSTDB.Execute("SELECT MIN(D0010) AS S0010 FROM D_URIF", RecordsAffected)
                With RS_D_URIF
                    If .EOF = False Then
                        If IsDBNull(.Fields("S0010").Value) = False Then
                            D0010 = .Fields("S0010").Value
                            '運用開始日が前の日付の場合
                            If M_SYSF_TB(282).PARA3 < D0010 Then
                                TraceOut("運用開始日エラーリカバリ　" & D0010 & "→" & M_SYSF_TB(282).PARA3)
                                M_SYSF_TB(282).PARA3 = D0010
                                W_SYSF_TB(0) = M_SYSF_TB(282)
                                W_SYSF_CNT = 1
                                M_SYSF_UPD(0)
                            End If
                        End If
                    End If
                    .Close()
                End With

                ' For each D_UMEI row with a non-empty D1000 and a D1200 before the start date,
                ' the D_UMX2 rows sharing its four key columns are deleted. Null keys become "" or
                ' 0 and match rows with those values. This must run before the D_UMEI rows
                ' themselves are deleted below, because their keys are what find the D_UMX2 rows.
                RS_D_UMEI = MSTDB.Execute("SELECT * FROM D_UMEI WHERE D_UMEI.D1000 <> '' AND D1200 < '" & Replace(M_SYSF_TB(282).PARA3, "'", "''") & "'", RecordsAffected)
                With RS_D_UMEI
                    Do Until .EOF
                        If IsDBNull(.Fields("D0010").Value) = True Then
                            D_UMEI.D0010 = ""
                        Else
                            D_UMEI.D0010 = .Fields("D0010").Value
                        End If
                        If IsDBNull(.Fields("D0020").Value) = True Then
                            D_UMEI.D0020 = 0
                        Else
                            D_UMEI.D0020 = .Fields("D0020").Value
                        End If
                        If IsDBNull(.Fields("D0030").Value) = True Then
                            D_UMEI.D0030 = 0
                        Else
                            D_UMEI.D0030 = .Fields("D0030").Value
                        End If
                        If IsDBNull(.Fields("D0040").Value) = True Then
                            D_UMEI.D0040 = 0
                        Else
                            D_UMEI.D0040 = .Fields("D0040").Value
                        End If
                        ' Example: D0010 "A'1", D0020 2, D0030 5 and D0040 1 give DELETE FROM
                        ' D_UMX2 WHERE D0010 = 'A''1' AND D0020 = 2 AND D0030 = 5 AND D0040 = 1.
                        ' Doubling the quote keeps the literal intact.
                        strSQL = "DELETE FROM D_UMX2 WHERE D0010 = '" & Replace(D_UMEI.D0010, "'", "''") & "' AND D0020 = " & D_UMEI.D0020 & " AND D0030 = " & D_UMEI.D0030 & " AND D0040 = " & D_UMEI.D0040
                        MSTDB.Execute(strSQL, RecordsAffected)
                        .MoveNext()
                    Loop
                    .Close()
                End With
            Catch ex As Exception
                TraceOut(ex.Message)
            End Try


            ' User ID "216" keeps its old rows. For every other user, the D_UMEI rows and the
            ' DM_RZPT rows dated before the start date are deleted. This runs outside the Try
            ' above, so an error here goes to the outer Catch and ends Load.
            Select Case SYS_USERID_BACK
                Case "216"
                    TraceOut("開始前削除：" & SYS_USERID_BACK & "スキップ")
                Case Else
                    MSTDB.Execute("DELETE FROM D_UMEI WHERE D_UMEI.D1000 <> '' AND D1200 < '" & Replace(M_SYSF_TB(282).PARA3, "'", "''") & "'")
                    MSTDB.Execute("DELETE FROM DM_RZPT WHERE D0060 < '" & Replace(M_SYSF_TB(282).PARA3, "'", "''") & "'")
            End Select

            ' Per-user switches: "188" turns on row 85 PARA2 and persists it, while "190" sets row
            ' 57 PARA1 only in memory for this run.
            Select Case SYS_USERID_BACK
                Case "188"
                    'リニューアル機能追加
                    M_SYSF_TB(85).PARA2 = "1"
                    W_SYSF_TB(0) = M_SYSF_TB(85)
                    W_SYSF_CNT = 1
                    If M_SYSF_UPD(0) = True Then
                    End If
                Case "190"
                    M_SYSF_TB(57).PARA1 = "1"
            End Select


            ' When row 115 PARA1 holds one of the accounting-link values, the value moves to row
            ' 113 and row 115 is cleared. Both rows are written in one M_SYSF_UPD call, so on the
            ' next start this case no longer matches.
            Select Case M_SYSF_TB(115).PARA1
                Case "連携しない", KAIKEI_YAYOI, KAIKEI_MF, KAIKEI_JDL, KAIKEI_TKC, KAIKEI_FREE
                    M_SYSF_TB(113).PARA1 = M_SYSF_TB(115).PARA1
                    M_SYSF_TB(115).PARA1 = ""
                    W_SYSF_TB(0) = M_SYSF_TB(113)
                    W_SYSF_TB(1) = M_SYSF_TB(115)
                    W_SYSF_CNT = 2
                    M_SYSF_UPD(0)
            End Select
            ' Global hotkeys are registered only when row 285 PARA4 is "1". Row 286 PARA4
            ' "HOME/END" registers Home and End with no modifier; any other value registers Alt+X
            ' and Alt+Z, since modifier 1 is the Alt flag of RegisterHotKey. Each atom name
            ' includes this form's hash code, and the returned atom IDs are kept in the hotkeyID_
            ' fields.
            If M_SYSF_TB(285).PARA4 = "1" Then
                Select Case M_SYSF_TB(286).PARA4
                    Case "HOME/END"
                        Dim strHKEY As String
                        strHKEY = "HotKey_HOME " & Me.GetHashCode.ToString
                        hotkeyID_H = GlobalAddAtom(strHKEY)
                        RegisterHotKey(Me.Handle, hotkeyID_H, 0, Keys.Home)
                        strHKEY = "HotKey_END " & Me.GetHashCode.ToString
                        hotkeyID_E = GlobalAddAtom(strHKEY)
                        RegisterHotKey(Me.Handle, hotkeyID_E, 0, Keys.End)
                    Case Else
                        Dim strHKEY As String
                        strHKEY = "HotKey_ALT_X " & Me.GetHashCode.ToString
                        hotkeyID_X = GlobalAddAtom(strHKEY)
                        RegisterHotKey(Me.Handle, hotkeyID_X, 1, Keys.X)
                        strHKEY = "HotKey_ALT_Z " & Me.GetHashCode.ToString
                        hotkeyID_Z = GlobalAddAtom(strHKEY)
                        RegisterHotKey(Me.Handle, hotkeyID_Z, 1, Keys.Z)
                End Select
            End If
            '画面拡大値の設定
            Select Case M_SYSF_TB(64).PARA1
                ' Values outside the accepted sets are reset in memory only: the zoom setting to
                ' 100%-100% here and the taskbar position to "0" below.
                Case "100%-100%", "150%-100%"
                Case Else
                    M_SYSF_TB(64).PARA1 = "100%-100%"
            End Select

            'TaskBar位置
            Select Case M_SYSF_TB(18).PARA1
                Case "1", "2"
                Case Else
                    M_SYSF_TB(18).PARA1 = "0"
            End Select

            'Vesca設定
            Try
                ' Row 75 PARA1 "3" forces the connect mode read from the registry back to 0; any
                ' error here is ignored.
                If M_SYSF_TB(75).PARA1 = "3" Then FENRADOR_CONECT_MODE = 0
            Catch ex As Exception
            End Try


            'w端末レジ縦最大レジ枚数A
            If M_SYSF_TB(76).PARA1 = "" Then
                'MPOP廃止・ＡＭＡＲＯＮ廃止
                M_SYSF_TB(76).PARA1 = "111110011000000000000000000000"
            End If


            ' On a parent that is not the server, row 52 PARA2 is overwritten with this PC's
            ' register number and persisted on every start.
            If SYS_POS_NO <> 99 And SYS_POS_OYA = 1 Then
                M_SYSF_TB(52).PARA2 = CStr(SYS_POS_NO)
                '親機場合にサーバーポジションを強制書き込み
                W_SYSF_TB(0) = M_SYSF_TB(52)
                W_SYSF_CNT = 1
                M_SYSF_UPD(0)
            End If

            'SIPS対応
            If SYS_SIPS_VAL = True Then
                ' With SYS_SIPS_VAL set, the folder in row 282 PARA1 is replaced by the fixed
                ' path. The INDEX and DATA paths are derived from whichever value row 282 ends up
                ' holding.
                M_SYSF_TB(282).PARA1 = "C:\NSIPS\SIPS1"
            End If
            NSIPS_PATH = M_SYSF_TB(282).PARA1
            NSIPS_INDEX_PATH = NSIPS_PATH & "\INDEX"
            NSIPS_DATA_PATH = NSIPS_PATH & "\DATA"

            SYS_GYOTAI = M_SYSF_TB(6).PARA1
            ' Row 6 PARA1 sets the business-type letter. For "医事", the names of M_BUMN rows 1 to 3
            ' are rewritten in the database on every start.
            Select Case SYS_GYOTAI
                Case "薬局"
                    Me.lblGYOTAI.Text = "P"
                Case "医事"
                    Me.lblGYOTAI.Text = "C"
                    MSTDB.Execute("UPDATE M_BUMN SET M_BUMN.D0030 = '診療負担金', M_BUMN.D0035 = '診療用医薬品' WHERE D0010 = 1")
                    MSTDB.Execute("UPDATE M_BUMN SET M_BUMN.D0030 = '診療負担金（自費）'    , M_BUMN.D0035 = '' WHERE D0010 = 2")
                    MSTDB.Execute("UPDATE M_BUMN SET M_BUMN.D0030 = '診療負担金（その他）'  , M_BUMN.D0035 = '' WHERE D0010 = 3")
            End Select

            ' Row 7 PARA3 holds the screen width as text and maps to an image scale factor: "1680"
            ' gives 1.23, "1024" gives 0.75, and "1366" or any unlisted width gives 1, in which
            ' case no image is scaled. "1280" also sets row 7 PARA4 to 720 in memory.
            SYS_BAI_RITSU = 1
            Select Case M_SYSF_TB(7).PARA3
                Case "1920" '(1280*1.5)
                    SYS_BAI_RITSU = 1.41
                Case "1680" '(1280*1.2)
                    SYS_BAI_RITSU = 1.23
                Case "1600"
                    SYS_BAI_RITSU = 1.17
                Case "1366"
                    SYS_BAI_RITSU = 1
                Case "1280"
                    SYS_BAI_RITSU = 0.95
                    M_SYSF_TB(7).PARA4 = 720
                Case "1024"
                    SYS_BAI_RITSU = 0.75
                Case "0800"
                    SYS_BAI_RITSU = 0.58
                Case Else
                    SYS_BAI_RITSU = 1
            End Select
            ' Each button image is replaced by a copy scaled by the same factor with bicubic
            ' interpolation, and then Gamen_Resize is applied to the whole form.
            If SYS_BAI_RITSU <> 1 Then
                Me.picNOJOB.Image = Magnify(Me.picNOJOB.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picIMG01.Image = Magnify(Me.picIMG01.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picIMG02.Image = Magnify(Me.picIMG02.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picIMG03.Image = Magnify(Me.picIMG03.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picIMG05.Image = Magnify(Me.picIMG05.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picIMG09.Image = Magnify(Me.picIMG09.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picARIDAKA.Image = Magnify(Me.picARIDAKA.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picREPORT.Image = Magnify(Me.picREPORT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picREPORT2.Image = Magnify(Me.picREPORT2.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picSEISAN.Image = Magnify(Me.picSEISAN.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOPEMANI.Image = Magnify(Me.picOPEMANI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picREBOOT.Image = Magnify(Me.picREBOOT.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picPGEND.Image = Magnify(Me.picPGEND.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picJOURNAL.Image = Magnify(Me.picJOURNAL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picSETTEI.Image = Magnify(Me.picSETTEI.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picBACK.Image = Magnify(Me.picBACK.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picPOWER.Image = Magnify(Me.picPOWER.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picLOGIN.Image = Magnify(Me.picLOGIN.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picLOGOFF.Image = Magnify(Me.picLOGOFF.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picEND.Image = Magnify(Me.picEND.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picTeamViewer.Image = Magnify(Me.picTeamViewer.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnUPLOAD.Image = Magnify(Me.btnUPLOAD.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.btnSYSPARA.Image = Magnify(Me.btnSYSPARA.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picGLORY.Image = Magnify(Me.picGLORY.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_01.Image = Magnify(Me.picOSI_01.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_02.Image = Magnify(Me.picOSI_02.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_03.Image = Magnify(Me.picOSI_03.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_04.Image = Magnify(Me.picOSI_04.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_05.Image = Magnify(Me.picOSI_05.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_06.Image = Magnify(Me.picOSI_06.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_07.Image = Magnify(Me.picOSI_07.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Me.picOSI_08.Image = Magnify(Me.picOSI_08.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
                Gamen_Resize(Me)
            End If

            ' The notice panel is laid exactly over Panel4.
            pnlOSHIRASE.Top = Panel4.Top
            pnlOSHIRASE.Left = Panel4.Left

            '位置指定
            Me.Left = CInt(M_SYSF_TB(7).PARA3) - Me.Width
            ' Left has just been set to right-align the form to the configured width: with "1366"
            ' and a form 400 pixels wide, Left becomes 966. CInt throws on a non-numeric width,
            ' which the outer Catch reports. Left is set to 0 again later in this method.
            Me.BUTTON_ICHI(4)


            ' With no accounting link configured, M_SWAK is emptied.
            If M_SYSF_TB(113).PARA1 = "連携しない" Or M_SYSF_TB(113).PARA1 = "" Then
                MSTDB.Execute("DELETE FROM M_SWAK")
            End If

            ' This applies in memory only. When row 286 PARA1 equals RESECON_MD, row 251 PARA3 is
            ' also set to "3".
            M_SYSF_TB(286).PARA2 = "1"
            If M_SYSF_TB(286).PARA1 = RESECON_MD Then
                M_SYSF_TB(251).PARA3 = "3"
            End If


            TraceOut("XXXXXXXXX")
            Dim strSQL2 As String
            If Mid(M_SYSF_TB(13).PARA2, 1, 8) <> Mid(lblVERSION.Text, 1, 8) Then
                ' バージョンが異なればお知らせ登録
                strSQL2 = ""
                strSQL2 = strSQL2 + "UPDATE D_OSHI"
                strSQL2 = strSQL2 + "   SET D0040 = '" & Now.ToString("yyyy/MM/dd") & "'"
                strSQL2 = strSQL2 + "     , D0060 = 'バージョンアップ情報（" & Me.lblVERSION.Text & "）'"

                Select Case SYS_SYS_NAME
                    Case "IxneVik"
                        strSQL2 = strSQL2 + "     , D0070 = 'http://belsanix.net/oshirase/oshirase_0001.pdf'"
                    Case "KPOS"
                        strSQL2 = strSQL2 + "     , D0070 = 'http://pos-notice.example/oshirase/oshirase_0001.pdf'"
                End Select

                strSQL2 = strSQL2 + "     , D0080 =  0"
                strSQL2 = strSQL2 + " WHERE D0010 =  1"
                MSTDB.Execute(strSQL2)
                M_SYSF_TB(13).PARA2 = lblVERSION.Text
                W_SYSF_TB(0) = M_SYSF_TB(13)
                W_SYSF_CNT = 1
                M_SYSF_UPD(0)
            End If

            ' The question is asked only on a parent in parent-child mode that is not the server,
            ' when row 4 PARA4 does not hold this register number. The message globals and
            ' SYS_BLACKBACK_FORM are filled before the backing form is shown, and the answer comes
            ' back in frm92KAKUNIN_STS. "YES" stores SYS_MAC_ADDR and this register number in row
            ' 4 and persists it.
            If SVR_OYAKO_MODE = True _
                And SYS_POS_OYA = 1 _
                And SYS_SERVER_MODE = False _
                And M_SYSF_TB(4).PARA4 <> CStr(SYS_POS_NO) Then
                frm92KAKUNIN_TITLE = "確認"
                frm92KAKUNIN_MSG1 = "親子構成ファイルの親子区分がＤＢ設定値と異なります。"
                frm92KAKUNIN_MSG2 = "このＰＣを親機に変更しますか？"
                frm92KAKUNIN_MSG3 = "　　いいえ：子機として起動　はい：親機に変更"
                frm92KAKUNIN_DEFAULT = "NO"
                SYS_BLACKBACK_FORM = "frm92KAKUNIN"
                Dim frmBACK As New frm01BACKFORM
                frmBACK.ShowDialog()
                ' SYS_FORM_NAME is set back to this form after the dialog returns, as after the
                ' other dialogs in this method.
                SYS_FORM_NAME = Me.Name
                If frm92KAKUNIN_STS = "YES" Then
                    M_SYSF_TB(4).PARA3 = SYS_MAC_ADDR
                    M_SYSF_TB(4).PARA4 = CStr(SYS_POS_NO)
                    W_SYSF_TB(0) = M_SYSF_TB(4)
                    W_SYSF_CNT = 1
                    M_SYSF_UPD(0)
                End If
            End If

            Me.picOSHIRASE.Visible = True
            ' SYS_USERID adds 10000 to the user ID from row 1, so a PARA2 of "65" gives 10065.
            SYS_MOTO_TENPO = M_SYSF_TB(1).PARA2
            SYS_USERID = 10000 + SYS_MOTO_TENPO
            GenerateKeyFromPassword() '---電子ジャーナルの暗号キー作成
            MAKE_RECEIPT_KIRIKAE()    '---レシート幅（M_SYSF 70）の印字レイアウト
            If SYS_USERID_BACK = 0 Then
                SYS_USERID_BACK = M_SYSF_TB(1).PARA2
            End If


            Dim system_setting_file As System.IO.StreamReader

            ' In development mode, the user in row 1 is replaced in memory by "00000" and "1".
            ' Then belsanix.txt is read line by line as key,value pairs.
            If SYS_KAIHATSU_MODE = True Then
                M_SYSF_TB(1).PARA1 = "00000"
                M_SYSF_TB(1).PARA2 = "1"
                If System.IO.File.Exists(SYS_SYS_PATH & "\DBM\belsanix.txt") = True Then
                    system_setting_file = New System.IO.StreamReader(SYS_SYS_PATH & "\DBM\belsanix.txt", System.Text.Encoding.Default)
                    While system_setting_file.Peek() >= 0
                        Dim line As String
                        Dim columns() As String

                        line = system_setting_file.ReadLine()
                        columns = Split(line, ",")
                        ' When row 9 PARA1 is "TEST" and SYS_TEST_VAL is set, each listed key
                        ' overwrites its M_SYSF field in memory, and the store name gets a suffix
                        ' by business type. Otherwise, with SYS_TEST_VAL set and SYS_RPRT_VAL off,
                        ' only the three PR lines are applied. Keys not listed are ignored.
                        If M_SYSF_TB(9).PARA1 = "TEST" Then
                            If SYS_TEST_VAL = True Then
                                Select Case columns(0) 'M_SYSF.D0040(システムステータス)が”TEST”のとき Note 項目をそのまま入れかえること
                                    Case "薬局名"
                                        M_SYSF_TB(2).PARA1 = columns(1)
                                        Select Case SYS_GYOTAI
                                            Case "薬局"
                                                M_SYSF_TB(2).PARA1 = M_SYSF_TB(2).PARA1 & "薬局"
                                            Case "医事"
                                                M_SYSF_TB(2).PARA1 = M_SYSF_TB(2).PARA1 & "医院"
                                        End Select
                                    Case "住所１"
                                        M_SYSF_TB(2).PARA2 = columns(1)
                                    Case "住所２"
                                        M_SYSF_TB(2).PARA3 = columns(1)
                                    Case "電話"
                                        M_SYSF_TB(2).PARA4 = columns(1)
                                    Case "ＦＡＸ"
                                        M_SYSF_TB(3).PARA4 = columns(1)
                                    Case "ＰＲ１"
                                        M_SYSF_TB(70).PARA1 = columns(1)
                                    Case "ＰＲ２"
                                        M_SYSF_TB(71).PARA1 = columns(1)
                                    Case "ＰＲ３"
                                        M_SYSF_TB(252).PARA2 = columns(1)
                                    Case "請求１"
                                        M_SYSF_TB(290).PARA1 = columns(1)
                                    Case "請求２"
                                        M_SYSF_TB(290).PARA2 = columns(1)
                                    Case "請求３"
                                        M_SYSF_TB(290).PARA3 = columns(1)
                                    Case "請求４"
                                        M_SYSF_TB(290).PARA4 = columns(1)
                                    Case "請求５"
                                        M_SYSF_TB(291).PARA3 = columns(1)
                                    Case "銀行１"
                                        M_SYSF_TB(291).PARA1 = columns(1)
                                    Case "銀行２"
                                        M_SYSF_TB(291).PARA2 = columns(1)
                                    Case "銀行３"
                                        M_SYSF_TB(291).PARA4 = columns(1)
                                End Select
                            End If
                        Else
                            If SYS_TEST_VAL = True Then
                                If SYS_RPRT_VAL = False Then
                                    Select Case columns(0) 'M_SYSF.D0040(システムステータス)が”TEST”のとき Note 項目をそのまま入れかえること
                                        Case "ＰＲ１"
                                            M_SYSF_TB(70).PARA1 = columns(1)
                                        Case "ＰＲ２"
                                            M_SYSF_TB(71).PARA1 = columns(1)
                                        Case "ＰＲ３"
                                            M_SYSF_TB(252).PARA2 = columns(1)
                                    End Select
                                End If
                            End If
                        End If
                    End While
                    system_setting_file.Close()
                End If
                ' With SYS_RPRT_VAL off, a PDF printer name in row 70 PARA1 sets row 70 PARA2 to
                ' "1".
                If SYS_RPRT_VAL = False Then
                    If M_SYSF_TB(70).PARA1 = "Microsoft Print to PDF" Then
                        M_SYSF_TB(70).PARA2 = "1"
                    End If
                End If
            End If

            '暫定応急処置　デモ端末
            If SYS_DEMO_MODE = True Then
                ' In demo mode, each staff row gets a placeholder name built from its code. Each
                ' facility row, except code 999 and the two fixed kinds, gets placeholder names,
                ' an address and a postal code. Facility codes are padded to three digits, so code
                ' 7 becomes 施設００７ in full-width characters and ｼｾﾂ007 in the reading field.
                If M_TANT_GETALL(0) = True Then
                    For WK_CN = 0 To M_TANT_CNT - 1
                        M_TANT = M_TANT_TB(WK_CN)
                        M_TANT.D0020 = "担当" & StrConv(M_TANT_TB(WK_CN).D0010, VbStrConv.Wide)
                        M_TANT.D0025 = "ﾀﾝﾄｳ" & CStr(M_TANT_TB(WK_CN).D0010)
                        M_TANT.D0030 = M_TANT_TB(WK_CN).D0010
                        M_TANT_UPD()
                    Next
                End If
                If M_SSET_GETALL("", "") = True Then
                    For WK_CN = 0 To M_SSET_CNT - 1
                        If M_SSET_TB(WK_CN).D0010 <> 999 And M_SSET_TB(WK_CN).D0020 <> "自費" And M_SSET_TB(WK_CN).D0020 <> "その他" Then
                            M_SSET = M_SSET_TB(WK_CN)
                            M_SSET.D0020 = "施設" & StrConv(M_SSET_TB(WK_CN).D0010.ToString("D3"), VbStrConv.Wide)
                            M_SSET.D0030 = "請求先" & StrConv(M_SSET_TB(WK_CN).D0010.ToString("D3"), VbStrConv.Wide)
                            M_SSET.D0040 = M_SSET.D0030 & "住所１丁目１－１"
                            M_SSET.D0050 = ""
                            M_SSET.D0060 = "999-9999"
                            M_SSET.D0100 = "ｼｾﾂ" & M_SSET_TB(WK_CN).D0010.ToString("D3")
                            M_SSET_UPD()
                        End If
                    Next
                End If
            End If

            ' These lines set defaults for unset rows and fixed values for this run, in memory
            ' only. Rows 10, 75 and 264 are reset on every start. Row 83 is cleared only when its
            ' PARA4 is not "", "0", "1" or "2".
            If M_SYSF_TB(5).PARA3 = "" Then
                M_SYSF_TB(5).PARA3 = "01111110"
            End If

            M_SYSF_TB(10).PARA1 = "0"
            M_SYSF_TB(75).PARA3 = "2"

            If M_SYSF_TB(71).PARA3 = "mPOP" Then
                M_SYSF_TB(71).PARA3 = M_SYSF_TB(71).PARA1
            End If
            Select Case M_SYSF_TB(83).PARA4
                Case "", "0", "1", "2"
                Case Else
                    M_SYSF_TB(83).PARA1 = ""
                    M_SYSF_TB(83).PARA2 = ""
                    M_SYSF_TB(83).PARA3 = ""
                    M_SYSF_TB(83).PARA4 = ""
            End Select
            M_SYSF_TB(264).PARA1 = "0"
            M_SYSF_TB(264).PARA2 = "0"
            If M_SYSF_TB(295).PARA1 = "" Then M_SYSF_TB(295).PARA1 = "連絡事項"
            SYS_MST_UPLOAD = False
            SYS_MST_DOWNLOAD = False

            SYS_KINOU_STOP = False

            ' SYS_POS_RENBAN joins the register number and the sub number. Register 3 with sub
            ' number "2" gives CShort("32") = 32, and register 3 with sub "0" gives 3. In
            ' parent-child mode it is recomputed from the terminal row below.
            If SYS_SUBPOS_NO = "0" Then
                SYS_POS_RENBAN = SYS_POS_NO
            Else
                SYS_POS_RENBAN = CShort(CStr(SYS_POS_NO) & SYS_SUBPOS_NO)
            End If
            TraceOut("負担金表示チェックファイル用 POS連番設定 : " & SYS_POS_RENBAN)

            ''オフラインモードの場合はMACｱﾄﾞﾚｽ・ユーザー・お知らせ更新をしない
            If SYS_OFFLINE_MODE = True Then
                ' Offline starts skip the user check, the MAC check, the terminal update, the
                ' table setup and the start-date write; only the label shows the mode.
                Me.lblOFFLINE.Visible = True
            Else
                Me.lblOFFLINE.Visible = False
                ' For a user ID above 1 the user master row must exist. Without it, the offline
                ' notice form is shown and the process ends.
                If CInt(M_SYSF_TB(1).PARA2) > 1 Then
                    'ユーザーマスタを読む
                    If M_ONPOSUSR_GET("USERID", M_SYSF_TB(1).PARA2, "") = False Then
                        SYS_BLACKBACK_FORM = "frm00MAIN_OFFLINE"
                        Dim frmBACK As New frm01BACKFORM
                        frmBACK.ShowDialog()
                        End
                    End If
                End If

                'MACｱﾄﾞﾚｽ位置情報基地を読込み・MACｱﾄﾞﾚｽチェック・ユーザー・お知らせ


                Dim MAC_STS As Integer = 0
                ' This second pass over MAC_ADDR checks the registration, and the first MAC with a
                ' terminal row decides. A matching user ID is accepted unless the terminal has
                ' TEISHI "D", which ends the process. A different user ID ends the process with a
                ' warning, unless row 1 holds "0", in which case the loop moves on to the next
                ' MAC.
                SYS_MAC_ADDR = ""
                For WK_CNT = 0 To MAC_ADDR_CNT - 1
                    Dim WK_MACADDR = MAC_ADDR(WK_CNT)
                    If M_ONPOSTRM_GET(WK_MACADDR) = True Then
                        '開発モードの場合に同一ユーザーでも動作するため
                        If M_ONPOSTRM.USERID = M_SYSF_TB(1).PARA2 Then
                            If M_ONPOSTRM.TEISHI = "D" Then
                                frm91KAKUNIN_TITLE = "警告" & "  【" & SYS_ProductName & "】"
                                frm91KAKUNIN_MSG1 = "このユーザーIDは別のパソコンで使用中のため使用で"
                                frm91KAKUNIN_MSG2 = "きません。このＰＣが使えるように切り替える場合は"
                                frm91KAKUNIN_MSG3 = "norrovanに依頼してください。"
                                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                                Dim frmBACK As New frm03BACKFRM2
                                frmBACK.ShowDialog()
                                SYS_KINOU_STOP = True
                                picHELP.Visible = False
                                End
                            End If
                            ' MAC_STS 1 marks a registered PC. SYS_MAC_ADDR keeps the address that
                            ' matched, for the M_TERM lookup further down.
                            MAC_STS = 1
                            SYS_MAC_ADDR = MAC_ADDR(WK_CNT)
                            If SVR_OYAKO_MODE = True Then
                                If SYS_SUBPOS_NO = "0" Then
                                    SYS_POS_RENBAN = CShort(M_ONPOSTRM.POSNO)
                                Else
                                    SYS_POS_RENBAN = CShort(M_ONPOSTRM.POSNO & M_ONPOSTRM.SUBNO)
                                End If
                                TraceOut("負担金表示チェックファイル用 POS連番変更 : " & SYS_POS_RENBAN)
                            End If
                            Exit For
                        ElseIf M_SYSF_TB(1).PARA2 <> "0" Then
                            TraceOut(M_SYSF_TB(1).PARA2)
                            M_ONPOSTRM.MACADDR = MAC_ADDR(WK_CNT)
                            TraceOut(M_ONPOSTRM.MACADDR)
                            ' Both IDs are shown in five-digit form: 65 becomes 10065, while 12345
                            ' stays as it is.
                            Dim MESSUSER As Integer = M_ONPOSTRM.USERID
                            If MESSUSER < 10000 Then MESSUSER = MESSUSER + 10000

                            Dim SYSMUSER As Integer = M_SYSF_TB(1).PARA2
                            If SYSMUSER < 10000 Then SYSMUSER = SYSMUSER + 10000
                            frm91KAKUNIN_TITLE = "警告"
                            frm91KAKUNIN_MSG1 = "このパソコンはユーザーID(" & CStr(MESSUSER) & ")に登録されているため"
                            frm91KAKUNIN_MSG2 = "このユーザーID(" & CStr(SYSMUSER) & ")で使用することができません。"
                            frm91KAKUNIN_MSG3 = ""
                            SYS_BLACK1100_FORM = "frm91KAKUNIN"

                            Dim frmBACK As New frm03BACKFRM2
                            frmBACK.ShowDialog()
                            End
                        End If
                    End If
                Next
                ' An unregistered PC clears the user ID and shows the registration dialog. If the
                ' dialog returns without a user ID, the process ends.
                If MAC_STS = 0 Then
                    TraceOut("MACアドレス未登録のため登録画面を表示")
                    M_SYSF_TB(1).PARA2 = ""
                    frm93ユーザーＩＤ取得.ShowDialog()
                    SYS_FORM_NAME = Me.Name
                    If M_SYSF_TB(1).PARA2 = "" Then End
                Else
                    TraceOut("MACアドレス登録済み")
                    ' For a registered PC, the terminal row is refreshed with the header register
                    ' number, the PC name, today's date and a PCSETTEI summary, and is then
                    ' written by M_ONPOSTRM_UPD.
                    Call HEADER_HYOUJI()
                    M_ONPOSTRM.TERMNO = Me.lblHEAD_POSNO.Text
                    M_ONPOSTRM.PCNAME = SYS_PC_NAME
                    M_ONPOSTRM.KOUSIN = Now.ToString("yyyy/MM/dd")
                    Dim WK_GATEWAY_IPADDR As String = ""
                    M_ONPOSTRM.PCSETTEI = ""
                    Try
                        ' PCSETTEI lists each adapter that is up and has a MAC address, with
                        ' entries separated by "@@": MAC, name and description, then only the
                        ' unicast and gateway addresses whose text starts with "192", and a " @@"
                        ' closing each adapter. The login name is appended last. An exception ends
                        ' the listing silently and leaves what was built so far.
                        For Each adapter As System.Net.NetworkInformation.NetworkInterface In _
                            System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

                            'ネットワークインターフェイスがUpしていれば表示
                            If adapter.OperationalStatus = _
                                System.Net.NetworkInformation.OperationalStatus.Up Then
                                Dim WK_MACADDR As String = ""
                                Dim WK_LOCAL_IPADDR As String = ""
                                Dim WK_GATEWAY_IPADDR2 As String = ""
                                WK_MACADDR = adapter.GetPhysicalAddress().ToString()
                                If WK_MACADDR <> "" Then
                                    M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & "ＭＡＣアドレス：" & WK_MACADDR & "@@"
                                    M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & "アダプタ名　　：" & adapter.Name & "@@"
                                    M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & "アダプタの説明：" & adapter.Description & "@@"
                                    Dim ipProperties As System.Net.NetworkInformation.IPInterfaceProperties = adapter.GetIPProperties()

                                    'ユニキャスト IP アドレスの一覧
                                    Dim unicastAddresses As System.Net.NetworkInformation.UnicastIPAddressInformationCollection = ipProperties.UnicastAddresses

                                    'ユニキャスト IP アドレス
                                    For Each unicast As System.Net.NetworkInformation.UnicastIPAddressInformation In unicastAddresses
                                        WK_LOCAL_IPADDR = unicast.Address.ToString
                                        If Mid(WK_LOCAL_IPADDR, 1, 3) = "192" Then
                                            M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & "ユニキャスト IP アドレス：" & WK_LOCAL_IPADDR & "@@"
                                        End If
                                    Next
                                    'ゲートウェイ IP アドレスの一覧
                                    Dim gatewayAddresses As System.Net.NetworkInformation.GatewayIPAddressInformationCollection = ipProperties.GatewayAddresses

                                    'ゲートウェイ IP アドレス
                                    For Each gateway As System.Net.NetworkInformation.GatewayIPAddressInformation In gatewayAddresses
                                        WK_GATEWAY_IPADDR = gateway.Address.ToString
                                        If Mid(WK_GATEWAY_IPADDR, 1, 3) = "192" Then
                                            M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & "ゲートウェイ IP アドレス：" & WK_GATEWAY_IPADDR & "@@"
                                        End If
                                    Next
                                    M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & " @@"
                                End If
                                If WK_GATEWAY_IPADDR <> "" Then WK_GATEWAY_IPADDR = WK_GATEWAY_IPADDR2
                            End If
                        Next
                        M_ONPOSTRM.PCSETTEI = M_ONPOSTRM.PCSETTEI & "ログインＩＤ　：" & System.Environment.UserName & "@@"
                    Catch ex As Exception

                    End Try

                    M_ONPOSTRM_UPD()

                    ' The user row for the terminal's USERID must exist; if it does not, a warning
                    ' asks for support and the process ends. Otherwise its UPDKBN is shown in
                    ' lblDLKBN.
                    If M_ONPOSUSR_GET("USERID", M_ONPOSTRM.USERID, "") = False Then
                        'ユーザーマスタ未登録の場合
                        frm91KAKUNIN_TITLE = "警告"
                        frm91KAKUNIN_MSG1 = "ユーザーID " & M_ONPOSTRM.USERID & "が未登録です。"
                        frm91KAKUNIN_MSG2 = "処理が継続できません。"
                        frm91KAKUNIN_MSG3 = "調査が必要です。サポートセンターに連絡してください。"
                        SYS_BLACK1100_FORM = "frm91KAKUNIN"
                        Dim frmBACK As New frm03BACKFRM2
                        frmBACK.ShowDialog()
                        End
                    End If
                    Me.lblDLKBN.Text = M_ONPOSUSR.UPDKBN

                End If
                '日計表・仕訳用テーブル作成
                Try
                    ' CRTABLE_FLG becomes 1 when the chain switch below asks for D_NIPO and W_NIPO
                    ' to be rebuilt. The per-user fixes first write both the database and
                    ' M_SYSF_TB: user "65" sets row 81, and user "21" sets fixed period values in
                    ' row 83.
                    Dim CRTABLE_FLG As Integer = 0
                    Dim Wk_sql As String = ""
                    ''マスター更新時に行う
                    Select Case M_SYSF_TB(1).PARA2
                        Case "65"
                            Wk_sql = ""
                            Wk_sql = Wk_sql & "UPDATE M_SYSF SET"
                            Wk_sql = Wk_sql & " D0050 = '1'"
                            Wk_sql = Wk_sql & " WHERE D0010 = 81"
                            MSTDB.Execute(Wk_sql)
                            M_SYSF_TB(81).PARA2 = "1"
                        Case "21"
                            Wk_sql = ""
                            Wk_sql = Wk_sql & "UPDATE M_SYSF SET"
                            Wk_sql = Wk_sql & " D0040 = '2020/01/01'"
                            Wk_sql = Wk_sql & ",D0050 = '2020/12/31'"
                            Wk_sql = Wk_sql & ",D0060 = '2020/12/31'"
                            Wk_sql = Wk_sql & ",D0070 = '1'"
                            Wk_sql = Wk_sql & " WHERE D0010 = 83"
                            MSTDB.Execute(Wk_sql)
                            M_SYSF_TB(83).PARA1 = "2020/01/01"
                            M_SYSF_TB(83).PARA2 = "2020/12/31"
                            M_SYSF_TB(83).PARA3 = "2020/12/31"
                            M_SYSF_TB(83).PARA4 = "1"
                    End Select

                    ' Per-chain fixes: chain "110" strips leading zeros from M_ITEM D0150 codes
                    ' ('0501' becomes '501') and ignores any error. Chain "111" sets row 251 D0040
                    ' to '1' while PARA1 is not yet "1" and logs it. Chain "114", or any other
                    ' chain whose row 113 PARA1 is empty, requests the table rebuild.
                    Select Case M_ONPOSUSR.CHAIN
                        Case "110"
                            Try
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '1' WHERE D0150 = '01'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '2' WHERE D0150 = '02'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '3' WHERE D0150 = '03'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '4' WHERE D0150 = '04'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '5' WHERE D0150 = '05'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '6' WHERE D0150 = '06'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '7' WHERE D0150 = '07'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '8' WHERE D0150 = '08'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '9' WHERE D0150 = '09'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '501' WHERE D0150 = '0501'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '502' WHERE D0150 = '0502'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '301' WHERE D0150 = '000301'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '401' WHERE D0150 = '000401'")
                                MSTDB.Execute("UPDATE M_ITEM SET M_ITEM.D0150 = '1001' WHERE D0150 = '001001'")
                            Catch ex As Exception

                            End Try
                        Case "111"
                            Select Case M_SYSF_TB(251).PARA1
                                Case "1"
                                    ' すでに最新テーブル作成済み
                                Case Else
                                    Wk_sql = ""
                                    Wk_sql = Wk_sql & "UPDATE M_SYSF SET"
                                    Wk_sql = Wk_sql & " D0040 = '1'"
                                    Wk_sql = Wk_sql & " WHERE D0010 = 251"
                                    MSTDB.Execute(Wk_sql)
                                    S_ERRMSG_INS("USER=100 M_SYSF KEY=251 Para1=" & M_SYSF_TB(251).PARA1)
                            End Select

                        Case "114"
                            CRTABLE_FLG = 1
                        Case Else
                            If M_SYSF_TB(113).PARA1 = "" Then
                                CRTABLE_FLG = 1
                            End If
                    End Select
                    ' The statements run in order inside one Try. A DROP of D_NIPO or W_NIPO that
                    ' fails is ignored, so each CREATE still runs, and any other failure ends the
                    ' block without a message. D_NIPX is only dropped, never recreated, so once it
                    ' is gone its DROP fails and D_NIPO and W_NIPO are kept with their rows.
                    If CRTABLE_FLG = 1 Then
                        Try
                            Wk_sql = "DROP TABLE D_NIPX"
                            MSTDB.Execute(Wk_sql)
                            Wk_sql = "DROP TABLE D_NIPO"
                            Try
                                MSTDB.Execute(Wk_sql)
                            Catch ex As Exception
                            End Try
                            Wk_sql = ""
                            Wk_sql = Wk_sql & "CREATE TABLE D_NIPO"
                            ' TEXT_KOMOKU(n) is appended as the column type for length n. W_NIPO
                            ' below is created with the same column list, so the two definitions
                            ' have to change together.
                            Wk_sql = Wk_sql & "(D0010 " & TEXT_KOMOKU(8)
                            Wk_sql = Wk_sql & ",D0015 INTEGER"
                            Wk_sql = Wk_sql & ",D0020 INTEGER"
                            Wk_sql = Wk_sql & ",D0025 INTEGER"
                            Wk_sql = Wk_sql & ",D0030 INTEGER"
                            Wk_sql = Wk_sql & ",D0035 INTEGER"
                            Wk_sql = Wk_sql & ",D0038 INTEGER"
                            Wk_sql = Wk_sql & ",D0040 INTEGER"
                            Wk_sql = Wk_sql & ",D0050 INTEGER"
                            Wk_sql = Wk_sql & ",D0060 INTEGER"
                            Wk_sql = Wk_sql & ",D0070 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0075 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0080 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0085 " & TEXT_KOMOKU(225)
                            Wk_sql = Wk_sql & ",D0090 INTEGER"
                            Wk_sql = Wk_sql & ",D0095 INTEGER"
                            Wk_sql = Wk_sql & ",D0100 " & TEXT_KOMOKU(20)
                            Wk_sql = Wk_sql & ",D0105 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0110 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0115 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0120 " & TEXT_KOMOKU(20)
                            Wk_sql = Wk_sql & ",D0125 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0130 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0135 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0140 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0150 " & TEXT_KOMOKU(225)
                            Wk_sql = Wk_sql & ",D0160 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0170 " & TEXT_KOMOKU(225)
                            Wk_sql = Wk_sql & ",D0180 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0185  INTEGER"
                            Wk_sql = Wk_sql & ",D0190 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0195  INTEGER"
                            Wk_sql = Wk_sql & ",D0220 " & TEXT_KOMOKU(10)
                            Wk_sql = Wk_sql & ")"
                            MSTDB.Execute(Wk_sql)
                            Wk_sql = "DROP TABLE W_NIPO"
                            Try
                                MSTDB.Execute(Wk_sql)
                            Catch ex As Exception
                            End Try
                            Wk_sql = ""
                            Wk_sql = Wk_sql & "CREATE TABLE W_NIPO"
                            Wk_sql = Wk_sql & "(D0010 " & TEXT_KOMOKU(8)
                            Wk_sql = Wk_sql & ",D0015 INTEGER"
                            Wk_sql = Wk_sql & ",D0020 INTEGER"
                            Wk_sql = Wk_sql & ",D0025 INTEGER"
                            Wk_sql = Wk_sql & ",D0030 INTEGER"
                            Wk_sql = Wk_sql & ",D0035 INTEGER"
                            Wk_sql = Wk_sql & ",D0038 INTEGER"
                            Wk_sql = Wk_sql & ",D0040 INTEGER"
                            Wk_sql = Wk_sql & ",D0050 INTEGER"
                            Wk_sql = Wk_sql & ",D0060 INTEGER"
                            Wk_sql = Wk_sql & ",D0070 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0075 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0080 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0085 " & TEXT_KOMOKU(225)
                            Wk_sql = Wk_sql & ",D0090 INTEGER"
                            Wk_sql = Wk_sql & ",D0095 INTEGER"
                            Wk_sql = Wk_sql & ",D0100 " & TEXT_KOMOKU(20)
                            Wk_sql = Wk_sql & ",D0105 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0110 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0115 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0120 " & TEXT_KOMOKU(20)
                            Wk_sql = Wk_sql & ",D0125 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0130 " & TEXT_KOMOKU(50)
                            Wk_sql = Wk_sql & ",D0135 " & TEXT_KOMOKU(100)
                            Wk_sql = Wk_sql & ",D0140 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0150 " & TEXT_KOMOKU(225)
                            Wk_sql = Wk_sql & ",D0160 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0170 " & TEXT_KOMOKU(225)
                            Wk_sql = Wk_sql & ",D0180 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0185  INTEGER"
                            Wk_sql = Wk_sql & ",D0190 " & TEXT_KOMOKU(1)
                            Wk_sql = Wk_sql & ",D0195  INTEGER"
                            Wk_sql = Wk_sql & ",D0220 " & TEXT_KOMOKU(10)
                            Wk_sql = Wk_sql & ")"
                            MSTDB.Execute(Wk_sql)
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception

                End Try
                ' Calendar rows are loaded after the table setup, still only in the online branch.
                Call M_CALENDER_GETALL()
                If SVR_SYS_PATH <> SYS_SYS_PATH Then
                    If M_TERM_GET("MACADR", SYS_MAC_ADDR, "") = True Then
                        If M_TERM.D0010 <> SYS_POS_NO Or M_TERM.D0010 <> SYS_POS_OYA Then
                        End If
                    End If
                End If
                SYS_MST_UPLOAD = False
                SYS_MST_DOWNLOAD = False
                ' NETLINE "M" enables master upload, but only on a parent. "D" enables master
                ' download on any PC. Any other value hides the label, and both flags stay False.
                ' Row 264 mirrors the two flags as "1" or "0".
                Me.lblMSTUP.Text = M_ONPOSUSR.NETLINE
                If M_ONPOSUSR.NETLINE = "M" Then
                    If SYS_POS_OYA = 1 Then
                        M_SYSF_TB(264).PARA1 = "1"
                        M_SYSF_TB(264).PARA2 = "0"
                        SYS_MST_UPLOAD = True
                    Else
                        M_SYSF_TB(264).PARA1 = "0"
                        M_SYSF_TB(264).PARA2 = "0"
                    End If
                ElseIf M_ONPOSUSR.NETLINE = "D" Then
                    M_SYSF_TB(264).PARA1 = "0"
                    M_SYSF_TB(264).PARA2 = "1"
                    SYS_MST_DOWNLOAD = True
                Else
                    M_SYSF_TB(264).PARA1 = "0"
                    M_SYSF_TB(264).PARA2 = "0"
                    Me.lblMSTUP.Visible = False
                End If

                TraceOut("起動日付更新")

                ' Row 25 records today's date with its time and source cleared and is persisted.
                ' On a server it is overwritten later with the time and "SERVER".
                M_SYSF_TB(25).PARA1 = Now.ToString("yyyy/MM/dd")
                M_SYSF_TB(25).PARA2 = ""
                M_SYSF_TB(25).PARA3 = ""
                W_SYSF_TB(0) = M_SYSF_TB(25)
                W_SYSF_CNT = 1
                M_SYSF_UPD(0)
            End If


            Me.lblCHAIN.Text = ""
            ' The chain code comes from the user row, or from SYS_SVUP_CVAL when the user has none
            ' ("0" or ""). When the chain row is found, its code and name are shown, and CHAUPLD
            ' "1" turns on chain upload. When it is not found, the chain fields are cleared and
            ' SYS_UPLOAD_CHAIN is still set, but SYS_UPLOAD_KBN stays False.
            If M_ONPOSUSR.CHAIN = "0" Or M_ONPOSUSR.CHAIN = "" Then
                '親チェーンデータから最新情報を読み込む
                If SYS_SVUP_CVAL = "" Then
                    M_CHAIN.CHACODE = 0
                    M_CHAIN.CHASVER = ""
                ElseIf M_CHAIN_GET(SYS_SVUP_CVAL) = False Then
                    M_CHAIN.CHACODE = 0
                    M_CHAIN.CHASVER = ""
                    M_CHAIN.CHASEIK = ""
                    SYS_UPLOAD_CHAIN = SYS_SVUP_CVAL
                Else
                    Me.lblCHAIN.Text = M_CHAIN.CHACODE & " " & M_CHAIN.CHANAME
                    If M_CHAIN.CHAUPLD = "1" Then
                        SYS_UPLOAD_CHAIN = SYS_SVUP_CVAL
                        SYS_UPLOAD_KBN = True
                    End If
                End If
            Else
                'チェーンコード読込・更新区分取得
                If M_CHAIN_GET(M_ONPOSUSR.CHAIN) = False Then
                    M_CHAIN.CHACODE = 0
                    M_CHAIN.CHASVER = ""
                    M_CHAIN.CHASEIK = ""
                    SYS_UPLOAD_CHAIN = M_ONPOSUSR.CHAIN
                Else
                    Me.lblCHAIN.Text = M_CHAIN.CHACODE & " " & M_CHAIN.CHANAME
                    If M_CHAIN.CHAUPLD = "1" Then
                        SYS_UPLOAD_CHAIN = M_ONPOSUSR.CHAIN
                        SYS_UPLOAD_KBN = True
                    End If
                End If
            End If
            ' IDs below 10000 are shown as 1 followed by four digits, so "65" becomes USERID :
            ' 10065.
            If CInt(M_SYSF_TB(1).PARA2) < 10000 Then
                Me.lblUSERID.Text = "USERID : 1" & CInt(M_SYSF_TB(1).PARA2).ToString("D4")
            Else
                Me.lblUSERID.Text = "USERID : " & M_SYSF_TB(1).PARA2
            End If

            pnlJYUYOU.Visible = False

            ' The notice panel appears when the chain does not have CHASEIK "1", the user has an
            ' expiry date fewer than 31 days away and INFO2 is "0". A past expiry date gives a
            ' negative count and also qualifies. Otherwise the panel can still appear, with
            ' replaced text, when SYS_EDATE sorts before the fixed cutoff string.
            If M_CHAIN.CHASEIK <> "1" And M_ONPOSUSR.KIGEN <> "" Then
                If CInt(DateDiff(DateInterval.Day, Now, CDate(M_ONPOSUSR.KIGEN))) < 31 Then
                    If M_ONPOSUSR.INFO2 = "0" Then 'レジ袋
                        pnlJYUYOU.Visible = True
                    End If
                End If
            End If
            If pnlJYUYOU.Visible = False Then
                If SYS_EDATE < "20200701" Then
                    lblOSHIMSG.Text = "レジ袋用機能追加しました　➡"
                    pnlJYUYOU.Visible = True
                End If
            End If

            ' A setting of "3" in row 75 PARA1 is lowered to "0" when the expected registry key
            ' under LocalMachine is missing.
            If M_SYSF_TB(75).PARA1 = "3" Then 'VESCA連携必要
                If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\WOW6432Node\OLEforRetail\ServiceOPOS\CAT\STERA_OCX", False) Is Nothing Then
                    M_SYSF_TB(75).PARA1 = "0" 'VESCA連携無し
                End If
            End If

            ' The form moves to the top-left corner, replacing the right-aligned Left set earlier,
            ' before the business menu is built.
            Me.Top = 0
            Me.Left = 0

            Call MENU_BUTTON("業務選択")


            Me.Label14.Height = Me.txtGYOMU.Height

            If SYS_SERVER_MODE = True Then
                TraceOut("★★　サーバー夜間処理情報　起動時パラメータ　★★")
                TraceOut("M_SYSF_TB(41).PARA1 = " & M_SYSF_TB(41).PARA1)
                ' A server computes its night-job window from row 41 PARA2 in HHmm form. "0230"
                ' gives start "0231", end "0230" and check-window start "0228", shown as 0230
                ' 0228-0231. A PARA2 that does not form a valid time makes CDate throw, which the
                ' outer Catch reports.
                Dim WKDATE = Now.ToString("yyyy/MM/dd") & " " & Mid(M_SYSF_TB(41).PARA2, 1, 2) & ":" & Mid(M_SYSF_TB(41).PARA2, 3, 2) & ":00"
                Dim strTIME As Date = CDate(WKDATE)
                strTIME1 = DateAdd(DateInterval.Minute, 1, strTIME).ToString("HHmm")  '開始時刻
                strTIME2 = M_SYSF_TB(41).PARA2                                        '終了時刻
                strTIME3 = DateAdd(DateInterval.Minute, -2, strTIME).ToString("HHmm") '確認期間開始時刻
                lblSVRPARA.Text = strTIME2 & " " & strTIME3 & "-" & strTIME1
                TraceOut(lblSVRPARA.Text)
                M_SYSF_TB(25).PARA1 = Now.ToString("yyyy/MM/dd")
                M_SYSF_TB(25).PARA2 = Now.ToString("HH:mm:ss")
                M_SYSF_TB(25).PARA3 = "SERVER"
                W_SYSF_TB(0) = M_SYSF_TB(25)
                If M_SYSF_UPD(1) = True Then
                End If

            Else
                ' On a non-server PC with row 68 PARA1 "1", the status icon is placed 100 pixels
                ' from the right edge, and the primary screen width is stored for later layout.
                If M_SYSF_TB(68).PARA1 = "1" Then 'グローリー連携
                    Me.picGLYON.Left = Me.Width - 100
                    Me.picGLYON.Visible = True
                    Dim WK_SCREEN As Rectangle = Screen.PrimaryScreen.Bounds
                    SYS_TSURISEN_WIDTH = WK_SCREEN.Width                  '横幅（ピクセル）・モニター解像度
                    SYS_TSURISEN_SIDE = 181 + 138 + 22

                    ' Files staged in a folder under the system path are copied into the fixed BIN
                    ' folder on drive C, replacing files of the same name, when the fixed parent
                    ' folder exists. The staged files and folder are then deleted in either case,
                    ' so each staging is used once.
                    If System.IO.Directory.Exists(SYS_SYS_PATH & "\Laurel") = True Then 'Laurel
                        If System.IO.Directory.Exists("C:\Laurel") = True Then
                            If System.IO.Directory.Exists("C:\Laurel\BIN") = False Then
                                System.IO.Directory.CreateDirectory("C:\Laurel\BIN")
                            End If
                            ' Laurelフォルダのファイルを全て取得する
                            Dim files As String() = System.IO.Directory.GetFiles(SYS_SYS_PATH & "\Laurel")
                            For i As Integer = 0 To files.Length - 1
                                System.IO.File.Copy(files(i), "C:\Laurel\Bin\" & System.IO.Path.GetFileName(files(i)), True)
                                TraceOut(files(i))
                            Next
                        End If

                        Dim LaurelFiles As String() = System.IO.Directory.GetFiles(SYS_SYS_PATH & "\Laurel")
                        For i As Integer = 0 To LaurelFiles.Length - 1
                            System.IO.File.Delete(LaurelFiles(i))
                        Next
                        System.IO.Directory.Delete(SYS_SYS_PATH & "\Laurel")
                    End If

                    ' With row 67 PARA2 "1", a settings file holding "0,<log path>,0" is written
                    ' to the fixed BIN folder when it does not exist yet, and the executable there
                    ' is started when present. Otherwise, the product's cc.txt is rewritten on
                    ' every start with the log path and a comma, and the cc.exe beside it is
                    ' started when present. A missing executable is only logged.
                    If M_SYSF_TB(67).PARA2 = "1" Then 'Laurel
                        Dim LAUREL_FILE As String
                        If System.IO.Directory.Exists("C:\Laurel") = True Then
                            If System.IO.Directory.Exists("C:\Laurel\BIN") = True Then
                                If System.IO.File.Exists("C:\Laurel\BIN\LAUREL.txt") = False Then
                                    Dim WORK_DT As String
                                    Dim sw_GL As New System.IO.StreamWriter("C:\Laurel\BIN\LAUREL.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                                    WORK_DT = ""
                                    WORK_DT = WORK_DT & "0,"
                                    WORK_DT = WORK_DT & SYS_LOG_PATH & ",0"
                                    sw_GL.Write(WORK_DT)
                                    '書込み終了
                                    sw_GL.Close()
                                End If
                                LAUREL_FILE = "C:\Laurel\BIN\LAUREL.exe"
                                If System.IO.File.Exists(LAUREL_FILE) = True Then
                                    System.Diagnostics.Process.Start(LAUREL_FILE)
                                    TraceOut(LAUREL_FILE & " を起動しました")
                                Else
                                    TraceOut(LAUREL_FILE & " が見つかりません")
                                End If
                            End If
                        End If
                    Else
                        Dim WK_GLCC_PATH As String
                        WK_GLCC_PATH = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "cc.txt"
                        Dim sw_GL As New System.IO.StreamWriter(WK_GLCC_PATH,
                                        False, System.Text.Encoding.GetEncoding("shift_jis"))
                        sw_GL.Write(SYS_LOG_PATH & ",")
                        sw_GL.Close()
                        Dim GLORY_FILE As String
                        GLORY_FILE = SYS_SYS_PATH & "\Bin\" & SYS_SYS_NAME & "cc.exe"
                        If System.IO.File.Exists(GLORY_FILE) = True Then
                            System.Diagnostics.Process.Start(GLORY_FILE)
                            TraceOut(GLORY_FILE & " を起動しました")
                        Else
                            TraceOut(GLORY_FILE & " が見つかりません")
                        End If
                    End If
                End If
            End If
            ' timSTART is enabled as the last step, after every earlier check passed without
            ' leaving Load.
            Me.timSTART.Enabled = True


        Catch EX As Exception
            ' The method name is passed with the message, so the error report shows where the
            ' exception came from.
            Call ERROR_MESSAGE(Me.Name, "frm00MAIN_Load", EX.Message)
        End Try
    End Sub

#End Region
End Class
