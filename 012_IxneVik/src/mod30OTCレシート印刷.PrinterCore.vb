' Builds receipt print data in a module-level line buffer, sets separator and padding strings to
' the receipt width, and hands the finished buffer to printing. A caller first calls REPORT_CLEAR,
' then REPORT_WRITE once per line, and then PRINTER_PRINT. Each line stores its text, a control
' code, a journal flag and a receipt-number flag. PRINTER_PRINT uses a print-type code to choose
' among EJOURNAL_PRINT, D_REPR_INS and a modal print dialog. The layout strings are empty until
' SET_RECEIPT_SIZE runs, so the width must be set before any line that uses them is built.
Imports System.Runtime.InteropServices

Partial Module mod30OTCレシート印刷
    ''' <summary>
    ''' Spooler entry points from winspool.drv. OpenPrinter and StartDocPrinter are bound to their
    ''' ANSI variants, and printer handles are passed as 32-bit Integer.
    ''' </summary>
    Private Declare Function OpenPrinter Lib "winspool.drv" Alias "OpenPrinterA" (ByVal pPrinterName As String, ByRef phPrn As Integer, ByVal pDefault As Integer) As Boolean
    Private Declare Function StartDocPrinter Lib "winspool.drv" Alias "StartDocPrinterA" (ByVal hPrn As Integer, ByVal Level As Integer, ByVal pDocInfo As DOC_INFO_1) As Integer
    Private Declare Function StartPagePrinter Lib "winspool.drv" (ByVal hPrn As Integer) As Integer
    Private Declare Function WritePrinter Lib "winspool.drv" (ByVal hPrn As Integer, ByVal pBuf() As Byte, ByVal cdBuf As Integer, ByRef pcWritten As Integer) As Integer
    Private Declare Function EndPagePrinter Lib "winspool.drv" (ByVal hPrn As Integer) As Integer
    Private Declare Function EndDocPrinter Lib "winspool.drv" (ByVal hPrn As Integer) As Integer
    Private Declare Function ClosePrinter Lib "winspool.drv" (ByVal hPrn As Integer) As Integer

    '印刷
    Public PRT_DATA(5000) As PRT_DATA_REC       '印刷データ
    Public PRT_DATA_MAX As Short = 10000        '印刷データ件数
    ''' <summary>
    ''' Next free slot in PRT_DATA, which is also the number of lines written. REPORT_WRITE
    ''' increments it, REPORT_CLEAR resets it to 0, and readers walk entries 0 to PRT_DATA_COUNT-1.
    ''' </summary>
    Public PRT_DATA_COUNT As Short              '印刷データの現在の件数
    Public PRT_DATA_RIGHT_START As Short        '右詰めスタート位置カウント
    Public PRT_PAGE_COUNT As Short              '印刷ページカウント
    Public PRT_PAGE_GYOSU As Short              '１ページの印字行数
    Public PRT_PAGE_MAX As Short                '最大ページカウント

    '再印刷
    Public REP_DATA(5000) As PRT_DATA_REC       '再印刷ファイルデータ
    Public REP_DATA_MAX As Short = 5000         '再印刷ファイル件数
    Public REP_DATA_COUNT As Short              '再印刷ファイルの現在の件数
    Public PRT_JNL_FLAG As Short                'ジャーナル印字区分(0:通常印字)

    'ｳｲﾝｸﾞ文字列
    Public KUGIRI_LINE As String = ""
    Public KUGIRI_FUTO As String = ""
    Public KUGIRI_HARF As String = ""
    Public KUGIRI_SHRT As String = ""
    Public KUGIRI_HASN As String = ""
    Public RENSYU_MOJI As String = ""
    Public CYUSHI_MOJI As String = ""
    Public DELETE_MOJI As String = ""
    Public HENPIN_MOJI As String = ""
    Public IKKATU_MOJI As String = ""

    '個別配置制御用スペース
    Public SP31 As String
    Public SP32 As String
    Public SP33 As String

    '再発行
    Public RS_D_REPR As ADODB.Recordset

    Public D_REPR_TB() As D_REPR_REC
    Public D_REPR_CNT As Integer

    Public JOURNAL_DATA(300) As String      'ジャーナル印刷データ
    Public JOURNAL_DATA_COUNT As Short      'ジャーナル印刷データ件数

    Public REPT_FUTAN As Integer            '一部負担金
    Public REPT_SYOKEI As Integer           '請求書の請求額小計
    Public REPT_SELFMD As Integer           '診療所の請求額

    Public REPT_WIDTH As Integer = 35       '罫線の長さ

    Public FUTANKIN As Integer = 0          '一部負担金
    Public FUTANSU As Integer = 0           '負担金の数量
    Public OTCSLFMD As Integer = 0          '自動販売機
    Public OTCOTHER As Integer = 0          'その他

    Public NENKAN_RYOSYU As Integer = 0     '年間の領収額計
    Public PRT_RYONO As String = ""         '領収書№
    Public PRT_HADAT As String = ""         '発行年月日
    Public PRT_CHDAT As String = ""         'レセプトの対象年月
    Public PRT_HOKEN As String = ""         '健康保険証区分
    Public PRT_HONKA As String = ""         '本人家族の区分
    Public PRT_FUTAN As String = ""         '部位・負担割合
    Public SEIKYU_TITLE As Integer          '請求書1ページの通常行数

    ''' <summary>
    ''' Routes by strPRTKBN. "0" runs the journal print, the reprint registration and the dialog
    ''' check. "1" runs the registration and the dialog check. "2" runs only the journal print. "3"
    ''' runs the journal print and the dialog check. "9" runs only the dialog check. Any other code
    ''' does nothing and still returns True. The result is False only when an exception is caught.
    ''' </summary>
    Public Function PRINTER_PRINT(strDENKBN As String, Optional strPRTKBN As String = "0", Optional intPAGE As Integer = 0) As Boolean
        PRINTER_PRINT = False
        Try
            ' The mode is set before any branch, so it is in place for whichever printing path
            ' runs.
            SYS_PRINT_MODE = "ＯＴＣ領収書"

            If strPRTKBN = "0" Or strPRTKBN = "2" Or strPRTKBN = "3" Then   '領収書印刷
                EJOURNAL_PRINT(strDENKBN)
            End If

            'ジャーナル登録
            If strPRTKBN = "0" Or strPRTKBN = "1" Then
                D_REPR_INS(strDENKBN, intPAGE)
            End If

            If strPRTKBN = "0" Or strPRTKBN = "1" Or strPRTKBN = "3" Or strPRTKBN = "9" Then
                Dim intCOUNT As Integer = 0
                ' Counts buffered lines whose EJNFLG is 0 or 1, so lines flagged 2 are left out.
                For ii As Integer = 0 To PRT_DATA_COUNT - 1
                    If PRT_DATA(ii).EJNFLG < 2 Then
                        With PRT_DATA(ii)
                            intCOUNT = intCOUNT + 1
                        End With
                    End If
                Next

                ' The dialog opens only when at least two countable lines exist. ShowDialog blocks
                ' until it closes, so a single-line buffer never prompts.
                If intCOUNT > 1 Then
                    Dim frm32 As New frm32PRINT
                    frm32.ShowDialog()
                End If
            End If
            PRINTER_PRINT = True
        Catch ex As Exception
            ' The error is reported and PRINTER_PRINT stays False, so callers can tell a failed
            ' run.
            ERROR_MESSAGE("", "PRINTER_PRINT", ex.Message)
        End Try
    End Function

    'プリンタークラス
    Public Sub REPRINT_DATA_SAVE()      '特定の伝票だけ再印刷保管

        ' Copies the current print buffer into REP_DATA. Any exception is swallowed, so a failure
        ' leaves REP_DATA partly copied with no report.
        Try
            'まずは作り直す
            ReDim Preserve REP_DATA(PRT_DATA_COUNT)

            For ii As Integer = 0 To PRT_DATA_COUNT - 1
                REP_DATA(ii) = PRT_DATA(ii)
                If PRT_DATA(ii).RNOFLG = 1 Then     '再発行でなければレシート№つけない
                    ' For lines with RNOFLG 1, Mid from position 6 drops the first five characters
                    ' and " 再印刷" is appended. For example, "12345合計" becomes "合計 再印刷".
                    REP_DATA(ii).PRTTXT = Mid(PRT_DATA(ii).PRTTXT, 6) & " 再印刷"
                End If
            Next
            REP_DATA_COUNT = PRT_DATA_COUNT

        Catch ex As Exception

        End Try

    End Sub

    Public Sub REPORT_CLEAR()           '印刷データクリア
        ' ReDim without Preserve allocates 5001 fresh empty records. This discards any slots
        ' REPORT_WRITE added, so a new receipt always starts from an empty buffer.
        ReDim PRT_DATA(5000)
        PRT_DATA_COUNT = 0
    End Sub

    ''' <summary>
    ''' Appends one record at PRT_DATA_COUNT. intEJFLG defaults to 1. Only lines with a flag below 2
    ''' go to the trace.
    ''' </summary>
    Public Sub REPORT_WRITE(ByRef strPRTTXT As String, Optional ByRef intEJFLG As Integer = 1, Optional ByRef strCNTROL As String = "", Optional ByRef intRNOFLG As Integer = 0)
        Dim strPRTWK As String  '印刷文字列

        Try

            '印刷ファイル件数拡張処理
            If PRT_DATA_COUNT >= PRT_DATA.Length() Then
                ReDim Preserve PRT_DATA(PRT_DATA_COUNT)
            End If

            If intEJFLG < 2 Then
                strPRTWK = strPRTTXT
                If strCNTROL = "RW" Then            '右づめ印刷
                    ' "RW" right-justifies only the traced copy to 31 characters. For "\1,000"
                    ' that is 25 spaces plus the text. The stored PRTTXT is left unchanged.
                    strPRTWK = Right(Space(31) & strPRTTXT, 31)
                End If
                TraceOut("EDIT|" & strPRTWK, 0)
            End If
            PRT_DATA(PRT_DATA_COUNT).CNTROL = strCNTROL '制御
            PRT_DATA(PRT_DATA_COUNT).PRTTXT = strPRTTXT '印刷文字列
            PRT_DATA(PRT_DATA_COUNT).EJNFLG = intEJFLG  'ジャーナル印刷(0:印刷 1:ジャーナル印刷(ジャーナル印刷なし(2))
            PRT_DATA(PRT_DATA_COUNT).RNOFLG = intRNOFLG '票券№制御(0:全てなし 1:全てあり 2:印刷文字列の印刷区分は制御)
            PRT_DATA_COUNT = PRT_DATA_COUNT + 1        'ファイル件数カウント

        Catch ex As Exception
            ERROR_MESSAGE("", "REPORT_WRITE", ex.Message)
        End Try
    End Sub

    Public Sub MAKE_RECEIPT_KIRIKAE()       '切替
        ' The width comes from PARA3 of system table entry 70 and is applied through
        ' SET_RECEIPT_SIZE.
        SYS_PRINT_WIDTH = mod74DBマスタ定義.M_SYSF_TB(70).PARA3
        SET_RECEIPT_SIZE(SYS_PRINT_WIDTH)
    End Sub

    Public Sub SET_RECEIPT_SIZE(intSIZE As Integer)

        ' Only 48, 58 and 80 are handled. Wider settings add more padding, for example SP00 is 15
        ' spaces at 80, 2 at 58 and empty at 48. They also use longer rules and more spaced-out
        ' banner text.
        Select Case intSIZE
            Case 58     'プリンタサイズを設定しなおし
                SP00 = Space(2)
                SP21 = Space(1)
                SP22 = Space(1)
                SP31 = Space(1)
                SP32 = Space(1)
                SP33 = Space(1)
                KUGIRI_LINE = "──────────────────"
                KUGIRI_HARF = "──────────────────"
                KUGIRI_SHRT = "　　　　──────────────"
                KUGIRI_FUTO = "━━━━━━━━━━━━━━━━━━"
                KUGIRI_HASN = "................................... "
                CYUSHI_MOJI = "※※※※ 中　止 ※※※※"
                RENSYU_MOJI = "■■ 練習レシート ■■"
                DELETE_MOJI = "■■ レシート取消 ■■"
                HENPIN_MOJI = "■■ レシート返品 ■■"
                IKKATU_MOJI = "■■ ﾚｼｰﾄ一括返品 ■■"

            Case 80     'プリンタサイズを設定しなおし
                SP00 = Space(15)
                SP21 = Space(7)
                SP22 = Space(8)
                SP31 = Space(5)
                SP32 = Space(5)
                SP33 = Space(5)
                KUGIRI_LINE = "────────────────────────"
                KUGIRI_HARF = "　　　　　　──────────────────"
                KUGIRI_SHRT = "　　　　　　　　　　──────────────"
                KUGIRI_FUTO = "━━━━━━━━━━━━━━━━━━━━━━━━"
                KUGIRI_HASN = ".........................................."
                CYUSHI_MOJI = "※※※※※※　中　止　※※※※※※"
                RENSYU_MOJI = "■■  練　習　レ　シ　ー　ト　■■"
                DELETE_MOJI = "■■　レ　シ　ー　ト　取　消　■■"
                HENPIN_MOJI = "■■　レ　シ　ー　ト　返　品　■■"
                IKKATU_MOJI = "■■　レ シ ー ト 一 括 返 品　■■"

            Case 48
                SP00 = ""
                SP21 = ""
                SP22 = ""
                SP31 = ""
                SP32 = ""
                SP33 = ""
                KUGIRI_LINE = "────────────────"
                KUGIRI_HARF = "────────────────"
                KUGIRI_SHRT = "　　　　────────────"
                KUGIRI_FUTO = "━━━━━━━━━━━━━━━━"
                KUGIRI_HASN = ".................................. "
                CYUSHI_MOJI = "※※※ 中　止 ※※※"
                RENSYU_MOJI = "■■練習レシート■■"
                DELETE_MOJI = "■■レシート取消■■"
                HENPIN_MOJI = "■■レシート返品■■"
                IKKATU_MOJI = "■■ﾚｼｰﾄ一括返品■■"

        End Select
    End Sub

    Public Sub DRAWER_OPEN_PRINT(strMSG As String)

        Try
            ' The drawer opens before the buffer is cleared. Lines that callers wrote earlier are
            ' then discarded.
            Call CASH_DRAWER_OPEN()         'ドロワーオープンコマンド発行

            REPORT_CLEAR()
            REPORT_WRITE(strMSG, 1)
            ' Code "2" sends the one-line message through EJOURNAL_PRINT only. No reprint entry is
            ' registered and no dialog is shown.
            PRINTER_PRINT("0", "2")
        Catch ex As Exception
            ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a change-fund deposit slip: a title, the store name, column headers, ten denomination
    ''' rows, a total, a receipt number and a footer. It then prints with the default type "0".
    ''' </summary>
    Public Sub TSURISEN_REPORT_PRINT()        '釣銭入金伝票印刷
        Try
            REPORT_CLEAR()
            Dim strMSG As String

            strMSG = "釣銭入金伝票"
            ' When SYS_TSURISEN_KUBUN marks a correction, "(訂正)" is appended to the title.
            If SYS_TSURISEN_KUBUN = "釣銭訂正" Then
                strMSG = strMSG & "(訂正)"
            End If
            REPORT_WRITE(strMSG, 1, "W")
            REPORT_WRITE("")

            REPORT_TENMEI()                                                                         '店名
            ' The layout for a connected change machine applies only when M_SYSF_TB(68).PARA1 is
            ' "1" and SYS_TSURISENKI_OFFLINE is empty. The same test is repeated below to pick
            ' headers and row columns.
            If M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then   '自動釣銭機接続
                strMSG = Space(13) & SP21 & "釣銭"
            Else
                strMSG = ""
            End If
            REPORT_WRITE(strMSG, 1)

            If M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then   '自動釣銭機接続
                strMSG = Space(6) & "金　種" & Space(2) & SP21 & " 機" & Space(1) & "ﾄﾞﾛﾜ" & Space(4) & SP22 & "金　額"
            Else
                strMSG = Space(6) & "金　種" & Space(3) & SP21 & "枚 数" & Space(6) & SP22 & "金　額"
            End If
            REPORT_WRITE(strMSG, 1)
            strMSG = KUGIRI_LINE
            REPORT_WRITE(strMSG, 1, "U")

            Dim ii As Short
            ' Rows 0 to 3 are labelled as notes (円札) and rows 4 to 9 as coins (円玉).
            For ii = 0 To 9
                strMSG = ""
                If ii < 4 Then
                    strMSG = strMSG + NUM_FORMAT(PRT_TSURISEN(ii).KIN, "###,##0", "") + " 円札"
                Else
                    strMSG = strMSG + NUM_FORMAT(PRT_TSURISEN(ii).KIN, "###,##0", "") + " 円玉"
                End If
                strMSG = strMSG + SP21 + Space(1)

                If M_SYSF_TB(68).PARA1 = "1" And SYS_TSURISENKI_OFFLINE = "" Then     '自動釣銭機接続
                    ' In machine layout, SLF and MAI fill two count columns. A zero count prints "
                    ' -" instead of a number.
                    If PRT_TSURISEN(ii).SLF <> 0 Then
                        If ii < 4 Then
                            strMSG = strMSG & NUM_FORMAT(PRT_TSURISEN(ii).SLF, "###0", "")
                        Else
                            strMSG = strMSG & NUM_FORMAT(PRT_TSURISEN(ii).SLF, "###0", "")
                        End If
                    Else
                        strMSG = strMSG & "   -"
                    End If
                    strMSG = strMSG & Space(1)

                    If PRT_TSURISEN(ii).MAI <> 0 Then
                        If ii < 4 Then
                            strMSG = strMSG & NUM_FORMAT(PRT_TSURISEN(ii).MAI, "###0", "")
                        Else
                            strMSG = strMSG & NUM_FORMAT(PRT_TSURISEN(ii).MAI, "###0", "")
                        End If
                    Else
                        strMSG = strMSG & "   -"
                    End If
                Else
                    ' Without a machine there is one count column, with the unit 枚 for notes and 個
                    ' for coins. A zero count prints as blank space followed by "－".
                    If PRT_TSURISEN(ii).MAI <> 0 Then
                        If ii < 4 Then
                            strMSG = strMSG + NUM_FORMAT(PRT_TSURISEN(ii).MAI, "###0", "") + " 枚"
                        Else
                            strMSG = strMSG + NUM_FORMAT(PRT_TSURISEN(ii).MAI, "###0", "") + " 個"
                        End If
                    Else
                        strMSG = strMSG & Space(4) & " －"
                    End If
                    strMSG = strMSG + Space(2)
                End If

                strMSG = strMSG + SP22 + NUM_FORMAT(PRT_TSURISEN(ii).GAK, "##,###,##0", "\")
                REPORT_WRITE(strMSG, 1)
            Next ii

            strMSG = KUGIRI_LINE
            REPORT_WRITE(strMSG, 1, "U")
            strMSG = Space(2) & "釣銭入金額" & SP00 & Space(8) & NUM_FORMAT(PRT_TSURISEN_KEI, "####,###,##0", "\")
            ' The single-line total uses flag 2, so it is not traced and not counted by
            ' PRINTER_PRINT. The flag-0 "H" and "RW" lines that follow print the same total as a
            ' heading and a right-justified amount.
            REPORT_WRITE(strMSG, 2)
            strMSG = Space(2) & "釣銭入金額"
            REPORT_WRITE(strMSG, 0, "H")
            strMSG = NUM_FORMAT(PRT_TSURISEN_KEI, "###,###,##0", "\")
            REPORT_WRITE(strMSG, 0, "RW")
            REPORT_WRITE("")

            'レシートフッダーセット
            SYS_RESNO = GET_RECEIPT_NO(1, False)
            Call REPORT_RECEIPT(SYS_RESNO, 1)
            Call REPORT_FOOTER(1)

            PRT_DENKBN = "1"
            ' PRT_DENKBN is set to "1" and passed as the slip type. Print type "0" then runs the
            ' journal print, a reprint registration for page 0, and the dialog, since the slip has
            ' many countable lines.
            PRINTER_PRINT(PRT_DENKBN)

        Catch ex As Exception
            ERROR_MESSAGE("", "TSURISEN_REPORT_PRINT", ex.Message)
        End Try

    End Sub

End Module
