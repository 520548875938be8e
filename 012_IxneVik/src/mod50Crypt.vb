' Encrypts electronic-journal records and appends them to two Shift-JIS text files under
' SYS_JNL_PATH, and rebuilds the per-month files from the per-terminal ones. EJOURNAL_PRINT and
' EJRNL_WRITE fill the shared D_EJRNL_W buffer and then call EJOURNAL_WRITE, which reads that
' buffer together with the date and time they pass. EJOURNAL_MERGE decrypts each .ejf line back
' into the same buffer and writes a shorter record. Failures are reported through SYS_EJNL_ERR and
' the two message fields rather than as exceptions, and each record is Base64 text from
' EncryptString, so it occupies exactly one line.
Option Strict Off
Imports System.Math
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Collections

Module mod50Crypt

    ''' <summary>
    ''' After each write, EJOURNAL_PRINT and EJRNL_WRITE set this flag: True with a user message in
    ''' SYS_EJNL_ERRMSG1 on failure, False on success. EJOURNAL_WRITE puts the failing path and the
    ''' exception text in SYS_EJNL_ERRMSG2.
    ''' </summary>
    Public SYS_EJNL_ERR As Boolean = False
    Public SYS_EJNL_ERRMSG1 As String = ""
    Public SYS_EJNL_ERRMSG2 As String = ""

    Public Structure D_JRNL_REC
        Public RSNO As String   '端末機連番
        Public CTRL As String 'オペレータコントロール
        Public DATA As String   '印字データ
    End Structure

    Public D_JRNL() As D_JRNL_REC
    Public D_JRNL_COUNT As Integer
    Public D_JRNL_MAX As Integer

    ''' <summary>
    ''' Used as the single shared buffer D_EJRNL_W: callers set D0055 through D0100, EJOURNAL_WRITE
    ''' reads them, and EJOURNAL_MERGE overwrites every field while parsing.
    ''' </summary>
    Public Structure D_EJRNL_REC  '電子ジャーナル
        Public D0010 As String   '端末機番号
        Public D0020 As String  '更新日付(yyyyMMdd)
        Public D0030 As String    '更新時刻(HHmmss)
        Public D0040 As String   '営業日付(yyyyMMdd)
        Public D0050 As String    'PPU時刻(HHmmss)
        Public D0055 As String   '伝票番号
        Public D0060 As String     '区分(1:取引完了印字,2:日計印字,9:その他)
        Public D0070 As String   '伝票区分
        Public D0080 As String   'レジスターNo
        Public D0090 As String  'オペレータ制御
        Public D0100 As String   '印字文字列
    End Structure
    '
    Public D_EJRNL_W As D_EJRNL_REC
    Public D_EJRNL_R() As D_EJRNL_REC
    Public D_EJRNL_CNT As Short
    '
    Public strERRMSG As String
    ''' <summary>
    ''' Writes the buffered record twice: a full record to a per-user, per-business-date,
    ''' per-terminal .ejf file and a shorter one to a .jnl file. Returns True only when the .jnl
    ''' append succeeds; an .ejf failure is only traced, and the second write still runs.
    ''' </summary>
    Public Function EJOURNAL_WRITE(ByVal istrDate As String, ByVal istrTime As String) As Boolean
        '
        EJOURNAL_WRITE = False
        Dim sval, strFILENAME1, strFILENAME2 As String
        '取引情報保存　（トレース用）
        strFILENAME1 = ""
        Try
            '
            sval = EncryptString("" &
                Microsoft.VisualBasic.Right("00000000" & SYS_USERID, 8) &
                Format(SYS_POS_NO, "00") &
                SYS_EDATE &
                istrDate &
                istrTime &
                Right("0000" & D_EJRNL_W.D0055, 4) &
                D_EJRNL_W.D0060 &
                D_EJRNL_W.D0070 &
                D_EJRNL_W.D0080 &
                D_EJRNL_W.D0090 &
                D_EJRNL_W.D0100)
            ' There is one file per user, business date and terminal; POS number 3 gives the
            ' suffix "03.ejf", and opening in append mode (True) keeps earlier records.
            strFILENAME1 = "J" & SYS_USERID & SYS_EDATE & Format(SYS_POS_NO, "00") & ".ejf"
            Dim sw As New System.IO.StreamWriter(
                SYS_JNL_PATH & "\" & strFILENAME1, True, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine(sval)
            sw.Close()
            '
        Catch ex As Exception
            Call TraceOut("** EJOURNAL_WRITE ERROR 1")
            ' strFILENAME1 is cleared before the Try, so the message shows an empty name if the
            ' failure came before the name was built.
            SYS_EJNL_ERRMSG2 = SYS_JNL_PATH & "\" & strFILENAME1 & " " & ex.Message
            Call TraceOut("** " & SYS_EJNL_ERRMSG2)
        End Try
        '
        '売上管理情報保存　（トレース用）
        strFILENAME2 = ""
        Try

            'PRIV型（POS番号なし）に対応
            sval = EncryptString("" &
                istrDate &
                istrTime &
                Right("0000" & D_EJRNL_W.D0055, 4) &
                D_EJRNL_W.D0070 &
                D_EJRNL_W.D0090 &
                D_EJRNL_W.D0100)

            ' Mid(…, 1, 6) keeps only the first six characters of the business date, so every
            ' terminal and day sharing them appends to the same file.
            strFILENAME2 = "J" & SYS_USERID & Mid(SYS_EDATE, 1, 6) & ".jnl"
            Dim sw As New System.IO.StreamWriter(
                SYS_JNL_PATH & "\" & strFILENAME2, True, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine(SYS_EDATE & SYS_POS_NO & sval)
            sw.Close()
            ' This line is reached only if the open, the write and the close all succeeded.
            EJOURNAL_WRITE = True
        Catch ex As Exception
            Call TraceOut("** EJOURNAL_WRITE ERROR 2")
            SYS_EJNL_ERRMSG2 = SYS_JNL_PATH & "\" & strFILENAME2 & " " & ex.Message
            Call TraceOut("** " & SYS_EJNL_ERRMSG2)
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds .jnl files from every .ejf file under SYS_JNL_PATH, including subfolders, by
    ''' decrypting each line, cutting it at EJOURNAL_WRITE's positions and appending a re-encrypted
    ''' short record. It runs only when one fixed-name .jnl file is absent, and the first exception
    ''' stops the whole merge, leaving whatever was already appended.
    ''' </summary>
    Public Sub EJOURNAL_MERGE()
        '
        Dim strFILENAME As String
        Dim files As IEnumerable(Of String)
        Dim ejfFile As String
        Dim sline As String
        Dim sval As String


        If Not File.Exists(SYS_JNL_PATH & "\" & "J" & SYS_USERID & "201905.jnl") Then


            Try
                files = IO.Directory.EnumerateFiles(
                    SYS_JNL_PATH, "*.ejf", SearchOption.AllDirectories)
                For Each ejfFile In files
                    ' The target name is the first 12 characters of the .ejf name. With a
                    ' 5-character user id, that is "J", the id and the first six business-date
                    ' characters, which is the same name EJOURNAL_WRITE gives its .jnl file.
                    strFILENAME = Mid(IO.Path.GetFileName(ejfFile), 1, 12) & ".jnl"
                    Using sw As New System.IO.StreamWriter(
                        SYS_JNL_PATH & "\" & strFILENAME, True, System.Text.Encoding.GetEncoding("shift_jis"))
                    '
                    Using sr As New System.IO.StreamReader(
                        ejfFile, System.Text.Encoding.GetEncoding("Shift-JIS"))
                    While sr.Peek() >= 0
                        ' DecryptString throws on a line that is not valid Base64 or was encrypted
                        ' under a different key, and that ends the merge through the Catch below.
                        sline = DecryptString(sr.ReadLine())
                        ' The positions follow EJOURNAL_WRITE's plaintext: 1–8 user id, 9–10 POS
                        ' number, 11–18 business date, 19–26 record date, 27–32 time, 33–36 slip
                        ' number, then four one-character fields and the text from 41. The field
                        ' names are simply reused to hold these slices.
                        D_EJRNL_W.D0010 = Mid(sline, 1, 8)
                        D_EJRNL_W.D0020 = Mid(sline, 9, 2)
                        D_EJRNL_W.D0030 = Mid(sline, 11, 8)
                        D_EJRNL_W.D0040 = Mid(sline, 19, 8)
                        D_EJRNL_W.D0050 = Mid(sline, 27, 6)
                        D_EJRNL_W.D0055 = Mid(sline, 33, 4)
                        D_EJRNL_W.D0060 = Mid(sline, 37, 1)
                        D_EJRNL_W.D0070 = Mid(sline, 38, 1)
                        D_EJRNL_W.D0080 = Mid(sline, 39, 1)
                        D_EJRNL_W.D0090 = Mid(sline, 40, 1)
                        D_EJRNL_W.D0100 = Mid(sline, 41)
                        sval = EncryptString("" &
                            D_EJRNL_W.D0040 &
                            D_EJRNL_W.D0050 &
                            D_EJRNL_W.D0055 &
                            D_EJRNL_W.D0070 &
                            D_EJRNL_W.D0090 &
                            D_EJRNL_W.D0100)
                        ' Builds the same line shape EJOURNAL_WRITE writes to .jnl: the business
                        ' date, then the second POS digit ("03" gives "3"), then the encrypted
                        ' short record.
                        sw.WriteLine(D_EJRNL_W.D0030 & Mid(D_EJRNL_W.D0020, 2, 1) & sval)
                    End While
                    '
                    End Using
                    '
                    End Using
                Next
            Catch ex As Exception
                Call TraceOut("** EJOURNAL_MERGE ERROR")
                Call TraceOut("** " & ex.Message)

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Journals each print line flagged in PRT_DATA (EJNFLG non-zero) as a record of slip type
    ''' strDENKBN, and all of them share one timestamp taken before the loop. SYS_EJNL_ERR ends up
    ''' reflecting only the last flagged line, while the beep sounds once if any line failed.
    ''' </summary>
    Public Sub EJOURNAL_PRINT(ByVal strDENKBN As String)
        Dim strEXPLAIN As String
        Try
            'EJOUNAL
            Dim BEEP_ON As Boolean = False
            Dim dt As DateTime = DateTime.Now
            Dim nowdate As String = dt.ToString("yyyyMMdd")
            Dim nowtime As String = dt.ToString("HHmmss")
            For I As Integer = 0 To PRT_DATA_COUNT - 1
                If PRT_DATA(I).EJNFLG <> 0 Then
                    ' CDbl throws on a non-numeric type, and the outer Catch then skips the rest
                    ' of the loop. Type 6 takes its number from RYOSYU_NO and every other type
                    ' from SYS_RESNO; for example, 7 becomes "0007".
                    If CDbl(strDENKBN) <> 6 Then
                        D_EJRNL_W.D0055 = Format(SYS_RESNO, "0000")
                    Else
                        D_EJRNL_W.D0055 = Format(RYOSYU_NO, "0000")
                    End If
                    D_EJRNL_W.D0060 = "0"
                    D_EJRNL_W.D0070 = strDENKBN
                    D_EJRNL_W.D0080 = "0"
                    ' An empty control code is stored as one space, so the one-character D0090
                    ' slot keeps its width and the text still starts where EJOURNAL_MERGE expects
                    ' it.
                    If PRT_DATA(I).CNTROL = "" Then
                        D_EJRNL_W.D0090 = Space(1)
                    Else
                        D_EJRNL_W.D0090 = PRT_DATA(I).CNTROL
                    End If
                    D_EJRNL_W.D0100 = PRT_DATA(I).PRTTXT
                    If Not EJOURNAL_WRITE(nowdate, nowtime) Then
                        '
                        strEXPLAIN = ""
                        ' Maps the type code to the label shown in SYS_EJNL_ERRMSG1; a code not
                        ' listed here leaves the label empty.
                        Select Case strDENKBN
                            Case "1"
                                strEXPLAIN = "釣銭準備金"
                            Case "2"
                                strEXPLAIN = "売上"
                            Case "3"
                                strEXPLAIN = "返品"
                            Case "4"
                                strEXPLAIN = "中止"
                            Case "5"
                                strEXPLAIN = "レシート取消"
                            Case "6"
                                strEXPLAIN = "領収書"
                            Case "7"
                                strEXPLAIN = "入出金"
                            Case "8"
                                strEXPLAIN = "レポート"
                            Case "9"
                                strEXPLAIN = "その他"
                        End Select
                        BEEP_ON = True
                        '
                        SYS_EJNL_ERR = True
                        SYS_EJNL_ERRMSG1 = "電子ジャーナル更新エラー(" & strEXPLAIN & ")"
                    Else
                        SYS_EJNL_ERR = False
                    End If
                End If
            Next
            If BEEP_ON = True Then
                Call SPKBEEP(9)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE("", "EJOURNAL_PRINT", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Journals a single free-text line with slip number "0000" and type "9", using the same error
    ''' flags and beep as EJOURNAL_PRINT.
    ''' </summary>
    Public Sub EJRNL_WRITE(ByVal strTEXT As String)
        Try
            'EJOUNAL
            Dim BEEP_ON As Boolean = False
            Dim dt As DateTime = DateTime.Now
            Dim nowdate As String = dt.ToString("yyyyMMdd")
            Dim nowtime As String = dt.ToString("HHmmss")
            D_EJRNL_W.D0055 = "0000" '伝票番号
            D_EJRNL_W.D0060 = "0"
            D_EJRNL_W.D0070 = "9"
            D_EJRNL_W.D0080 = "0"
            D_EJRNL_W.D0090 = Space(1)
            D_EJRNL_W.D0100 = strTEXT
            If Not EJOURNAL_WRITE(nowdate, nowtime) Then
                SYS_EJNL_ERR = True
                SYS_EJNL_ERRMSG1 = "電子ジャーナル更新エラー(その他)"
                BEEP_ON = True
            Else
                SYS_EJNL_ERR = False
            End If
            If BEEP_ON = True Then
                Call SPKBEEP(9)
            End If
        Catch ex As Exception
            Call ERROR_MESSAGE("", "EJRNL_WRITE", ex.Message)
        End Try
    End Sub

End Module
