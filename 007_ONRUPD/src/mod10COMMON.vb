' Holds shared application settings as module-level globals, and provides a plain-text trace log
' and Shift_JIS byte-based string helpers. TraceOut builds one comma-separated record from a
' timestamp, the machine name, PROGRAM_NAME and the message. It appends that record to a log file
' under SYS_LOG_PATH, so SYS_LOG_PATH and PROGRAM_NAME should be set before any logging.
' ERROR_MESSAGE reports an error through two TraceOut calls.
Option Strict Off
Option Explicit On

Imports System.IO

Module mod10COMMON

    Public SYS_CompanyName_RENNORIO As String = "合同会社テストシステム"
    Public SYS_CompanyName_JALRAVIA As String = "株式会社サンプル商会"

    '// アプリケーション状態
    Public SYS_GYOTAI As String

    '// システム名
    Public SYS_CompanyName As String
    Public SYS_ProductName As String
    Public SYS_SYS_NAME As String
    Public SYS_DBM_NAME As String
    '20170427　汎用化対応↓
    Public SYS_SVR_PATH As String
    Public SYS_LOG_PATH As String
    '20170427　汎用化対応↑
    Public SYS_SYS_PATH As String
    Public SYS_PARA_KBN As String
    Public PROGRAM_NAME As String

    '================================================================================
    '   関数名  ：TraceOut()
    '   機能    ：テキストファイルへのデバック出力
    '   注意    ：
    '   備考    ：
    '================================================================================
    Public Sub TraceOut(ByVal strMSG As String, Optional ByVal intKUBUN As Integer = 0, Optional ByVal intDBWRT As Integer = 0)
        ' Any exception in here is caught and discarded, so a logging failure never reaches the
        ' caller.
        Try
            ' 変数宣言
            Dim str_Filename As String
            Dim Lng_Idx As Integer
            Dim strTRC As String
            Dim strFILE As String
            Dim intLINE As Integer

            intLINE = CInt(Math.Ceiling(strMSG.Length / 100))

            ' ログフォルダが無ければ作成
            If Dir(SYS_LOG_PATH, FileAttribute.Directory) = "" Then
                MkDir(SYS_LOG_PATH)
            End If

            strTRC = ""
            strTRC = strTRC & System.DateTime.Now.ToString("MM/dd HH:mm:ss") + ","
            '★20080129　ログメッセージに「\r\n」が含まれると改行コードになってしまう為、置き換えを行う
            For Lng_Idx = 1 To Len(strMSG)
                ' Each CRLF pair is overwritten in place with "<>", keeping the length unchanged,
                ' so a multi-line message stays on one log line; "a" & vbCrLf & "b" becomes
                ' "a<>b".
                If Mid(strMSG, Lng_Idx, 2) = vbCrLf Then
                    Mid(strMSG, Lng_Idx, 2) = "<>"
                End If
            Next
            ' Padding with spaces and then cutting gives a fixed-width field, so "PC1" becomes
            ' "PC1" followed by 7 spaces; longer names are cut to 10 characters.
            strTRC = strTRC & Left(My.Computer.Name & Space(10), 10) + ","
            strTRC = strTRC & Left(PROGRAM_NAME & Space(8), 8) + ","
            strTRC = strTRC & strMSG
            ' Only the day of month is in the name, so LOG05.txt is reused on the 5th of every
            ' month.
            strFILE = "LOG" & Format(System.DateTime.Now, "dd") & ".txt"
            str_Filename = SYS_LOG_PATH + "\" + strFILE
            ' An existing file last written on another date is emptied first, so a file only holds
            ' entries from the current day.
            If File.Exists(str_Filename) = True Then
                '現在の月日がログファイルの最終書込み月日と異なっていたらログファイルを空にする（作成日付で判断すると現在の日付）マイナス７だと月日ともに７日マイナスの日付で上書きされてしまうので注意
                If (Format(File.GetLastWriteTime(str_Filename), "yyyy/MM/dd") <> Format((System.DateTime.Now), "yyyy/MM/dd")) Then
                    FileOpen(66, str_Filename, OpenMode.Output) ' 新規書込み用ファイルオープン
                    FileClose(66) ' ファイルクローズ
                End If
            Else
                FileOpen(66, str_Filename, OpenMode.Output) ' 新規書込み用ファイルオープン
                FileClose(66) ' ファイルクローズ
            End If

            ' ログ出力
            FileOpen(66, str_Filename, OpenMode.Append) ' 追加書込み用ファイルオープン
            PrintLine(66, strTRC) ' テキストデータ記録書き込み
            FileClose(66) ' ファイルクローズ

        Catch oExcept As Exception
        End Try
    End Sub

    '================================================================================
    '   関数名  ：ERROR_MESSAGE()
    '   機能    ：テキストファイルへのエラー出力
    '   注意    ：
    '   備考    ：
    '================================================================================
    Public Sub ERROR_MESSAGE(ByVal strNAME As String, ByVal strMSG As String)

        ' Writes a header line with the name and " ERROR", then the message as a separate line.
        TraceOut(strNAME & " ERROR", 1, 1)
        TraceOut(strMSG, 1, 1)

    End Sub

    Public Function LenB(ByVal strTEXT As String) As Integer
        ' Full-width characters count as two bytes and ASCII as one, so "Aあ" gives 3.
        LenB = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strTEXT)
    End Function

    Public Function MidB(ByVal strTEXT As String, ByVal intSTART As Integer, ByVal intByteSize As Integer) As String
        Dim encoding As System.Text.Encoding
        Dim bytetext() As Byte

        encoding = System.Text.Encoding.GetEncoding("Shift_JIS") '文字コード Shift_JISを取得
        bytetext = encoding.GetBytes(strTEXT) 'StringをByte()に変換

        ' intSTART is 1-based; the size is clamped to the bytes left, so with 10 bytes, start 8
        ' and size 5 it becomes 3.
        If intByteSize > (bytetext.Length - intSTART + 1) Then
            intByteSize = bytetext.Length - intSTART + 1
        End If

        MidB = encoding.GetString(bytetext, intSTART - 1, intByteSize) 'バイト指定で取得 Byte()をStringに変換
    End Function

End Module
