' Holds the shared constants, enums and process-wide variables for a cash changer that handles
' coins and bills, plus routines that read its input and status. GET_CASH_TOUNYUDATA picks up an
' amount handed over in a text file under the FIL folder and stores it in SCN_KINGAKUW.
' CHECK_CASH_STATUS splits the 64-character status string in SYS_CASH_STS into one status digit
' per slot in SYS_CASH_SHUNOU_STS. It then raises SYS_CASH_ALERT according to masks taken from
' M_SYSF_TB(64).PARA3, so SYS_CASH_STS must be filled before the check runs. The two OPOSCash_
' functions turn OPOS result codes and extended result codes into Japanese display text, and both
' routines above report exceptions through ERROR_MESSAGE instead of passing them up.
Option Strict Off
Option Explicit On

''' <summary>
''' Module members are implicitly Shared, so each variable below is a single instance seen by every
''' form and routine in the process.
''' </summary>
Module mod56CashCommon
    ''*********************************************************
    '   規格:            TRC-50FL     / TCMS-BA1-T_ComPac
    '   メーカー:        TOKYO COIN
    '   インターフェース:独自ドライバー
    ''*********************************************************
    Public Enum GE_CASHTYPE
        ''' <summary>
        ''' No explicit values are given, so the ordinals run from 0 for the 1-yen entry up to 9 for
        ''' the 10000-yen entry, in ascending face value.
        ''' </summary>
        GE_CASHTYPE_1           '１円
        GE_CASHTYPE_5           '５円
        GE_CASHTYPE_10          '１０円
        GE_CASHTYPE_50          '５０円
        GE_CASHTYPE_100         '１００円
        GE_CASHTYPE_500         '５００円
        GE_CASHTYPE_1000        '1000円
        GE_CASHTYPE_2000        '2000円
        GE_CASHTYPE_5000        '5000円
        GE_CASHTYPE_10000       '10000円
    End Enum

    '//投貨ステータス
    Public Enum GE_CASHCHANGER_STATUS
        ''' <summary>
        ''' Implicit ordinals run 0 to 4. A field of this type that was never assigned, such as
        ''' menmStatus, reads as NONE because it holds 0.
        ''' </summary>
        GE_CASHCHANGER_STATUS_NONE              ' なし
        GE_CASHCHANGER_STATUS_CONNECT           ' 接続した
        GE_CASHCHANGER_STATUS_DEPOSIT           ' 投貨中
        GE_CASHCHANGER_STATUS_FIXED             ' 投貨確定
        GE_CASHCHANGER_STATUS_REJECT            ' 投貨はじき
    End Enum

    '//投貨エラー
    Public Enum GE_CASHCHANGER_ERROR
        ''' <summary>
        ''' Values are grouped by tens: 1–2 for connection and controller faults, 11–12 for a
        ''' request made while already busy, 21–22 for payout limits, then 51 and the catch-all 99.
        ''' </summary>
        GE_CASHCHANGER_ERROR_NONE = 0               ' なし
        GE_CASHCHANGER_ERROR_CONNECT = 1            ' 接続エラー
        GE_CASHCHANGER_ERROR_CHANGER = 2            ' コントローラーエラー
        GE_CASHCHANGER_ERROR_ALREADYDEPOSIT = 11    ' 投貨中
        GE_CASHCHANGER_ERROR_FIXING = 12            ' 確定中
        GE_CASHCHANGER_ERROR_NOCHANGE = 21          ' 釣り銭切れ
        GE_CASHCHANGER_ERROR_OVER = 22              ' 出金限度額オーバー
        GE_CASHCHANGER_ERROR_NOBOUKIN = 51          ' 紙幣は無効
        GE_CASHCHANGER_ERROR_ELSE = 99              ' その他エラー
    End Enum

    Public Enum GE_CASHCHANGER_CHANGERSTATUS
        ''' <summary>
        ''' Implicit ordinals run 0 to 3 in the order listed.
        ''' </summary>
        GE_CASHCHANGER_CHANGERSTATUS_NONE       ' なし
        GE_CASHCHANGER_CHANGERSTATUS_UNLOCK     ' 機構部開錠中
        GE_CASHCHANGER_CHANGERSTATUS_DEPOSITTING ' 投貨処理中
        GE_CASHCHANGER_CHANGERSTATUS_WAITTING   ' 投貨終了後群衆部オープン中
    End Enum

    Public Enum GE_CASHCHANGER_CASHSTATUS
        ''' <summary>
        ''' Implicit ordinals run 0 for EMPTY through 5 for NOSTORE.
        ''' </summary>
        GE_CASHCHANGER_CASHSTATUS_EMPTY         '空
        GE_CASHCHANGER_CASHSTATUS_NEAREMPTY     '残少
        GE_CASHCHANGER_CASHSTATUS_OK            '正常
        GE_CASHCHANGER_CASHSTATUS_NEARFULL      '満間近
        GE_CASHCHANGER_CASHSTATUS_FULL          '満杯
        GE_CASHCHANGER_CASHSTATUS_NOSTORE       '未搭載
    End Enum

    Public SYS_CASHCAENGER_CONNECT_ERROR As Boolean = False
    Public SYS_CASHCAENGER_OPEN As Boolean = False
    Public SYS_CASHCAENGER_RSVFILE As String
    Public SYS_CASHCAENGER_SNDFILE As String

    Public frm60_KINSYU(10) As String
    Public frm60_MAISU0(10) As Short
    Public frm60_MAISU1(10) As Short
    Public frm60_MAISU2(10) As Short

    Public SYS_GENKIN_CODE As Short

    Public SYS_SYUKIN_KUBUN As Integer = 0

    Public SYS_SYUKIN_KINSYU(10) As Integer

    Public SYS_NYUKIN_KBN As Integer

    Public CCHEN_MODE As String

    Public CCHEN_URIAGE As Long
    Public CCHEN_NYUKIN As Long
    Public CCHEN_SHIHEI As Long
    Public CCHEN_OTSURI As Long
    Public CCHEN_NYUKIN_BACK As Long
    Public SYS_SYUKIN_HENKIN As Long
    Public SYS_SYUKIN_ZANKIN As Long
    Public SYS_SYUKIN_MODE As String
    Public SYS_SYUKIN_MODE2 As String
    'add start 20161215
    Public SYS_CASH_OPEN_ERROR As Long
    'add end

    Public SYS_CASH_NYUKIN As Long
    Public SYS_CASH_SHIHEI As Long
    Public SYS_CASH_URIAGE As Long

    Public SYS_CASH_CHECK1 As String
    Public SYS_CASH_CHECK2 As String
    Public SYS_CASH_CHECK(10) As String
    ''' <summary>
    ''' CHECK_CASH_STATUS fills slots 0 to 9 with one status character each. Slot 10 of the
    ''' 11-element array is never written there.
    ''' </summary>
    Public SYS_CASH_SHUNOU_STS(10) As String
    Public SYS_CASH_REJECT As Boolean
    Public SYS_CASH_ENPTY_CHECK As Boolean
    Public SYS_CASH_ENPTY As Boolean
    ''' <summary>
    ''' CHECK_CASH_STATUS parses this only when it is exactly 64 characters long. It reads
    ''' zero-based positions 8–11 and 52–57.
    ''' </summary>
    Public SYS_CASH_STS As String
    ''' <summary>
    ''' CHECK_CASH_STATUS sets this to False only when the status string is unusable. A normal pass
    ''' only ever sets it to True, so once raised it stays True until other code clears it.
    ''' </summary>
    Public SYS_CASH_ALERT As Boolean
    Public SYS_CASH_TEST_ERROR As Boolean

    Public SCN_KANRYO_JIKKOU As Integer

    Public SCN_KINGAKU As Long
    ''' <summary>
    ''' GET_CASH_TOUNYUDATA writes this. It is reset to 0 whenever an input file is found, and it
    ''' keeps its old value when no file exists.
    ''' </summary>
    Public SCN_KINGAKUW As Long

    ''' <summary>
    ''' A value of "1" makes CHECK_CASH_STATUS read slots 0–3 from the status string. Any other
    ''' value forces those slots to "5".
    ''' </summary>
    Public SYS_CASHCHANGER As String
    ''*********************************************************
    '
    '   OPOS定数定義
    '
    ''*********************************************************
    '/// OPOSのEventコードを引数用に定義
    Public Const OPOS_ECHAN_OVERDISPENSE As Long = 201         '/* 201 = 放出限度額、枚数オーバー */
    Public Const OPOS_ECHAN_TOTALOVER As Long = 202    '/* 202 = 合計金額オーバー（未使用）*/
    Public Const OPOS_ECHAN_CHANGEERROR As Long = 203  '/* 203 = おつり用金庫の異常（正確な払い出しが困難な状態） */
    Public Const OPOS_ECHAN_OVER As Long = 204                 '/* 204 = 釣銭可能枚数オーバー */
    Public Const OPOS_ECHAN_IFERROR As Long = 205              '/* 205 = I/Fボードのエラー */
    Public Const OPOS_ECHAN_SETERROR As Long = 206             '/* 206 = 釣銭機本体のセットはずれ（未使用） */
    Public Const OPOS_ECHAN_ERROR As Long = 207                '/* 207 = 釣銭機の異常（既に処理の開始後にエラーになった状態） */
    Public Const OPOS_ECHAN_CHARGING As Long = 208             '/* 208 = 釣銭機の補充中（未使用） */
    Public Const OPOS_ECHAN_NEAREMPTY As Long = 209            '/* 209 = 残量少検出 */
    Public Const OPOS_ECHAN_EMPTY As Long = 210                '/* 210 = 空検出 */
    Public Const OPOS_ECHAN_NEARFULL As Long = 211             '/* 211 = ほぼ満杯検出（未使用） */
    Public Const OPOS_ECHAN_FULL As Long = 212                 '/* 212 = 満杯検出（未使用） */
    Public Const OPOS_ECHAN_OVERFLOW As Long = 213             '/* 213 = 金庫オーバーフロー状態（未使用） */
    Public Const OPOS_ECHAN_REJECT As Long = 214               '/* 214 = 返却レバー操作（未使用） */
    Public Const OPOS_ECHAN_BUSY As Long = 215                 '/* 215 = ビジー（通信中）状態 */
    Public Const OPOS_ECHAN_ASYNCBUSY As Long = 216            '/* 216 = （未使用） */
    Public Const OPOS_ECHAN_CASSETTEWAIT As Long = 217         '/* 217 = カセットの脱着待ち（未使用） */
    Public Const OPOS_ECHAN_COLLECTWAIT As Long = 218          '/* 218 = 回収バッグの脱着待ち（未使用） */
    Public Const OPOS_ECHAN_COUNTERROR As Long = 219           '/* 219 = データカウンター異常（未使用） */
    Public Const OPOS_ECHAN_AMOUNTERROR As Long = 220          '/* 220 = データ金額異常（未使用） */
    Public Const OPOS_ECHAN_IMPOSSIBLE As Long = 221           '/* 221 = 指定コマンド実行不可（未使用） */
    Public Const OPOS_ECHAN_CANNOTPAY As Long = 222            '/* 222 = リクエストの出金ができない（未使用） */
    Public Const OPOS_ECHAN_NOTSTORE As Long = 223             '/* 223 = 未搭載金庫への払い出し要求のエラー（未使用） */
    Public Const OPOS_ECHAN_NEAUTRAL As Long = 224             '/* 224 = ニュートラル検出（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT As Long = 225              '/* 225 = 入金処理中（未使用） */
    Public Const OPOS_ECHAN_PAUSEDEPOSIT As Long = 226         '/* 226 = 入金停止処理中（未使用） */
    Public Const OPOS_ECHAN_UNMATCH As Long = 227              '/* 227 = アンマッチ検出（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_ELSE_BILL As Long = 228    '/* 228 = ビルその他検出（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_ELSE_COIN As Long = 229    '/* 229 = コインその他検出（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_MOVE_BILL As Long = 230    '/* 230 = ビル搬送中(未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_MOVE_COIN As Long = 231    '/* 231 = コイン搬送中(未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_ERR_BILL As Long = 232     '/* 232 = ビル金庫の異常検出（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_ERR_COIN As Long = 233     '/* 233 = コイン金庫の異常検出（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_RJ_BILL As Long = 234      '/* 234 = ビルはじき（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_RJ_COIN As Long = 235      '/* 235 = コインはじき（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_CAS_BILL As Long = 236     '/* 236 = ビル金庫フル（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_OVF_COIN As Long = 237     '/* 237 = コインバラスト庫満杯 */
    Public Const OPOS_ECHAN_DEPOSIT_SET_BILL As Long = 238     '/* 238 = ビル受入口で検出 */
    Public Const OPOS_ECHAN_DEPOSIT_SET_COIN As Long = 239     '/* 239 = コイン受入口で検出 */
    Public Const OPOS_ECHAN_DEPOSIT_RESET_BILL As Long = 240   '/* 240 = ビル受入れ後、復帰（未使用） */
    Public Const OPOS_ECHAN_DEPOSIT_RESET_COIN As Long = 241   '/* 241 = コイン受入れ後、復帰（未使用） */

    ''' <summary>
    ''' These command numbers span 1–22 plus 101. The CHAN_DIEVT_ values below reuse 1–8, so a
    ''' number only has meaning together with the group it was taken from.
    ''' </summary>
    Public Const CHAN_DI_RESET As Long = 1 '釣銭機返却                    /* Ｊｎ－１ */
    Public Const CHAN_DI_MEMREAD As Long = 2 '記憶情報読出し             /* Ｊｎ－１ */
    Public Const CHAN_DI_MEMCLEAR As Long = 3 '記憶情報クリア             /* Ｊｎ－２ */
    Public Const CHAN_DI_CHGMODE As Long = 4 '装填モード設定             /* Ｊｎ－２ */
    Public Const CHAN_DI_SSWSET As Long = 5 '制御スイッチ設定             /* Ｊｎ－２ */
    Public Const CHAN_DI_TIMESET As Long = 6 '時刻設定                   /* Ｊｎ－２ */
    Public Const CHAN_DI_ENQ As Long = 7 'ＥＮＱ(ステータス要求)         /* Ｊｎ－２ */
    Public Const CHAN_DI_STRING As Long = 8 '文字列送信                   /* Ｊｎ－３ */
    Public Const CHAN_DI_COLLECT As Long = 9 '金銭移動                    /* Ｊｎ－３ */
    Public Const CHAN_DI_STATUSREAD As Long = 10 '機能チェック/ステータス取得/* Ｊｎ－３ */
    Public Const CHAN_DI_SUPPLYCOUNTS As Long = 11 '補充数取得             /* Ｊｎ－３ */
    Public Const CHAN_DI_SEISA As Long = 12 '精査要求（精査する）        /* Ｊｎ－３ */
    Public Const CHAN_DI_DEPOSITDATAREAD As Long = 13 '精査データ読込み  /* Ｊｎ－４ */
    Public Const CHAN_DI_BEGINDEPOSIT As Long = 14 '入金要求（精査しない） /* Ｊｎ－３ */
    Public Const CHAN_DI_ENDDEPOSIT As Long = 15 '入金終了（釣りする）   /* Ｊｎ－４ */
    Public Const CHAN_DI_PAUSEDEPOSIT As Long = 16 '入金一時停止          /* Ｊｎ－４ */
    Public Const CHAN_DI_RESTARTDEPOSIT As Long = 17 '入金再開            /* Ｊｎ－４ */
    Public Const CHAN_DI_DEPOSITMODE As Long = 18 '即時更新現計数変更    /* Ｊｎ－３ */
    Public Const CHAN_DI_COUNTCLR As Long = 19 '計数クリア                /* Ｊｎ－３ */
    Public Const CHAN_DI_GETLOG As Long = 20 'ログ取得                    /* Ｊｎ－３ */
    Public Const CHAN_DI_OPENDRAWER As Long = 21 '引出し開放             /* Ｊｎ－５ */
    Public Const CHAN_DI_CHILDLOCK As Long = 22 'チャイルドロック設定    /* Ｊｎ－５ */

    Public Const CHAN_DI_ERRGUIDANCE As Long = 101 'エラーガイダンス取得  /* Ｊｎ－６ */

    ''' <summary>
    ''' Event numbering starts again at 1, overlapping CHAN_DI_RESET through CHAN_DI_STRING in
    ''' value.
    ''' </summary>
    Public Const CHAN_DIEVT_CASSETTEWAIT As Long = 1 'カセットセット待ち
    Public Const CHAN_DIEVT_CHARGING As Long = 2    '金種補充中
    Public Const CHAN_DIEVT_DEPOSITERROR As Long = 3    '投入不可（異常）
    Public Const CHAN_DIEVT_DEPOSITRJ As Long = 4    '投入はじき
    Public Const CHAN_DIEVT_DEPOSITCASSETTEFULL As Long = 5    'カセットfull
    Public Const CHAN_DIEVT_DEPOSITSETERROR As Long = 6    '投入口セット異常
    Public Const CHAN_DIEVT_PULLOUT As Long = 7    '金銭引抜き
    Public Const CHAN_DIEVT_DEPOSITREADY As Long = 8 '入金準備完了（投入待ち中への移行）

    '
    '   OPOS定数
    '
    Public Const OPOS_ORS_SPECIFIC As Long = 450           ' OPOS ResultCode(Specific)
    ''' <summary>
    ''' Like the rest of this group, these values lie outside both translation functions.
    ''' OPOSCash_ResultCode returns Nothing for 450–455, and OPOSCash_ResultCodeExtended returns its
    ''' catch-all text.
    ''' </summary>
    Public Const OPOS_ORS_EVENTCLASS As Long = 451           ' OPOS ResultCode(Eventclass)
    Public Const OPOS_ORS_COCREATE As Long = 452           ' OPOS ResultCode(Cocreate)
    Public Const OPOS_ORS_PORTCONTROL As Long = 453           ' OPOS ResultCode(Portcontrol)
    Public Const OPOS_ORS_EVENTTHREAD As Long = 454           ' OPOS ResultCode(EventThread)
    Public Const OPOS_ORS_SENSETHREAD As Long = 455           ' OPOS ResultCode(SenceThread)

    '   OPOS返却値（釣銭機用）
    '
    Public Const CHAN_FUSOKU As String = "釣銭が不足しているため出金できません"

    '   ステータス
    '
    Public Const ChanStatusOk As Integer = 0
    ''' <summary>
    ''' The tens digit groups the codes: 1x for the empty side, 2x for the full side, 3x for jams,
    ''' each with its own "ok" value. 0 and 91 stand outside these groups.
    ''' </summary>
    Public Const ChanStatusEmpty As Integer = 11 'empty
    Public Const ChanStatusNearempty As Integer = 12 'nearempty
    Public Const ChanStatusEmptyok As Integer = 13
    Public Const ChanStatusFull As Integer = 21 'full
    Public Const ChanStatusNearfull As Integer = 22 'nearful
    Public Const ChanStatusFullok As Integer = 23
    Public Const ChanStatusJam As Integer = 31 'jam
    Public Const ChanStatusJamok As Integer = 32
    Public Const ChanStatusAsync As Integer = 91
    '
    '   DepositStatus
    '
    Public Const ChanStatusDepositStart As Integer = 1
    ''' <summary>
    ''' DepositStatus values 1–3 overlap DepositType values 1–3 below, so the two sets must not be
    ''' compared with each other.
    ''' </summary>
    Public Const ChanStatusDepositEnd As Integer = 2
    Public Const ChanStatusDepositNone As Integer = 3
    Public Const ChanStatusDepositCount As Integer = 4
    Public Const ChanStatusDepositJam As Integer = 5
    '
    '   DepositType
    '
    Public Const ChanDepositChange As Integer = 1  ' 釣銭処理(入金後に釣銭返却)
    ''' <summary>
    ''' Types 1–3 end a deposit in different ways. 11 and 12 form a separate pause and resume pair.
    ''' </summary>
    Public Const ChanDepositNochange As Integer = 2  ' 入金完了(釣銭なし)
    Public Const ChanDepositrepay As Integer = 3  ' 釣銭処理(入金せずに釣銭返却)
    Public Const ChanDepositPause As Integer = 11  ' 一時停止
    Public Const ChanDepositRestart As Integer = 12  ' 一時停止解除
    '   Result
    '
    Public Const OposEchanOverdispense As Integer = 201
    'add start 20170122
    Public mcurCashAmount(10) As Integer
    ''' <summary>
    ''' Both status fields start at their 0 members, NONE and ERROR_NONE, until they are assigned.
    ''' </summary>
    Public menmStatus As GE_CASHCHANGER_STATUS
    Public menmErrStatus As GE_CASHCHANGER_ERROR
    Public GRY_EMSG As String
    Public GRY_EMS2 As String
    Public GRY_DATA As String

    ''' <summary>
    ''' Returns True only when a numeric DATA line is found; the amount is placed in SCN_KINGAKUW. A
    ''' missing input file, no usable line, or any exception all give False.
    ''' </summary>
    Public Function GET_CASH_TOUNYUDATA() As Boolean

        Dim SCNINPUT1 As String
        Dim SCNOUTPUT2 As String

        Dim HEAD As String

        Dim DATA As String

        GET_CASH_TOUNYUDATA = False

        Try

            ' Both paths hang off SYS_SYS_PATH. SCNRSV.txt is the incoming file and SCNWR2.txt is
            ' the name it is worked on under.
            SCNINPUT1 = SYS_SYS_PATH & "\FIL\" & "SCNRSV.txt"
            SCNOUTPUT2 = SYS_SYS_PATH & "\FIL\" & "SCNWR2.txt"

            ' Clears a copy left behind by an earlier call that failed after the rename. File.Move
            ' raises an IOException if the destination already exists.
            If System.IO.File.Exists(SCNOUTPUT2) Then

                System.IO.File.Delete(SCNOUTPUT2)

            End If

            If System.IO.File.Exists(SCNINPUT1) Then

                ' Renaming before reading takes the file off the incoming name. A new SCNRSV.txt
                ' written in the meantime becomes a separate file for the next call.
                System.IO.File.Move(SCNINPUT1, SCNOUTPUT2)

                ' Reset only when a file is present, so a file with no valid DATA line leaves 0
                ' here.
                SCN_KINGAKUW = 0

                ' Encoding.Default is the system ANSI code page, so the sender has to write the
                ' file in that encoding.
                Using fw As New System.IO.StreamReader(SCNOUTPUT2, System.Text.Encoding.Default)

                'ILOG出力
                TraceOut("RECEIVE  |" & SCNOUTPUT2, 0)

                While fw.Peek() >= 0

                    Dim rec As String = fw.ReadLine()

                    ' Characters 2 to 5 must spell DATA; the first character is not checked.
                    HEAD = Mid(rec, 2, 4)

                    If HEAD = "DATA" Then

                        TraceOut("         |" & Trim(rec), 0)
                        TraceOut("----------", 0)

                        ' Skips the first six characters and drops the last one: for a
                        ' 12-character line, Mid(rec, 7, 5) takes characters 7 to 11. A DATA line
                        ' of 5 or 6 characters gives a negative length. Mid then raises, control
                        ' lands in the Catch, and SCNWR2.txt remains until the next call deletes
                        ' it.
                        DATA = Mid(rec, 7, rec.Length - 7)

                        ' Blank or non-numeric payloads are skipped and reading continues, so the
                        ' first numeric DATA line wins.
                        If Trim(DATA) <> "" Then
                            If IsNumeric(DATA) Then

                                ' CLng rounds fractions to the nearest even number (12.5 becomes
                                ' 12). A value beyond the Long range raises OverflowException,
                                ' which ends in the Catch with a False result.
                                SCN_KINGAKUW = CLng(DATA)
                                GET_CASH_TOUNYUDATA = True
                                Exit While
                            End If
                        End If

                    End If
                End While

                fw.Close()
                End Using

                ' Deleting after a successful read means each delivered file is consumed once.
                System.IO.File.Delete(SCNOUTPUT2)

            End If

        Catch ex As Exception

            'パラメータエラーメッセージ
            ERROR_MESSAGE("", "GET_CASH_TOUNYUDATA", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Derives per-slot status digits from SYS_CASH_STS, then compares each digit against a
    ''' four-character mask to decide whether to raise SYS_CASH_ALERT.
    ''' </summary>
    Public Sub CHECK_CASH_STATUS()

        Dim J As Integer
        Dim ALERTKIN As String
        Dim ALERTSYU As String
        Dim KTS As String
        Dim ZTS As String()

        Try

            ' Treats Nothing as empty so the length check below can run without a null error.
            If SYS_CASH_STS Is Nothing Then

                SYS_CASH_STS = ""

            End If

            ' Any length other than 64 counts as "no status read yet". The alert is cleared and
            ' nothing else is touched.
            If SYS_CASH_STS.Length <> 64 Then

                'ILOG出力
                TraceOut("CHECK_CASH_STATUS:釣銭機状態が取得できていないためチェックしない", 0)

                SYS_CASH_ALERT = False

                Exit Sub

            End If

            ' PARA3 is read as "KTS,ALERTKIN", for example "0011,1111", and only the first two
            ' fields are used. Each field must be exactly four characters, otherwise its default
            ' applies. An empty PARA3 splits into one empty field, so both defaults apply.
            ZTS = M_SYSF_TB(64).PARA3.Trim.Split(CChar(","))

            If ZTS.Length > 0 Then
                If ZTS(0).Length = 4 Then
                    KTS = CStr(ZTS(0))
                Else
                    ' With the default "0011", slot 0 alerts only on the digits 3 or 4.
                    KTS = "0011"
                End If
            Else
                KTS = "0011"
            End If

            If ZTS.Length > 1 Then
                If ZTS(1).Length = 4 Then
                    ALERTKIN = CStr(ZTS(1))
                Else
                    ' With the default "1111", any of the digits 0, 1, 3 or 4 in slots 1–9 raises
                    ' the alert.
                    ALERTKIN = "1111"
                End If
            Else
                ALERTKIN = "1111"
            End If

            'add start 20170824
            For J = 0 To 3

                ' Slots 0–3 come from zero-based positions 8 to 11 of the status string.
                If SYS_CASHCHANGER = "1" Then

                    SYS_CASH_SHUNOU_STS(J) = SYS_CASH_STS.Substring(J + 8, 1)

                Else

                    ' "5" matches none of the four digits the masks test, so these slots can never
                    ' raise the alert.
                    SYS_CASH_SHUNOU_STS(J) = "5"

                End If

            Next
            'add end

            For J = 0 To 5
                ' Slots 4–9 come from zero-based positions 52 to 57.
                SYS_CASH_SHUNOU_STS(J + 4) = SYS_CASH_STS.Substring(J + 52, 1)
            Next

            ' Mask character 1 pairs with digit 0, character 2 with 1, character 3 with 3, and
            ' character 4 with 4; digits 2 and 5 are never tested. Example: with KTS "0011", a
            ' slot 0 digit of "4" finds "1" in the fourth character and raises the alert.
            If SYS_CASH_SHUNOU_STS(0) = "0" And KTS.Substring(0, 1) = "1" Then
                SYS_CASH_ALERT = True
            End If
            If SYS_CASH_SHUNOU_STS(0) = "1" And KTS.Substring(1, 1) = "1" Then
                SYS_CASH_ALERT = True
            End If
            If SYS_CASH_SHUNOU_STS(0) = "3" And KTS.Substring(2, 1) = "1" Then
                SYS_CASH_ALERT = True
            End If
            If SYS_CASH_SHUNOU_STS(0) = "4" And KTS.Substring(3, 1) = "1" Then
                SYS_CASH_ALERT = True
            End If

            ' Slot 0 uses KTS while slots 1–9 share ALERTKIN. For example, with ALERTKIN "1000"
            ' only a "0" digit in one of these slots raises the alert.
            For J = 1 To 9
                If SYS_CASH_SHUNOU_STS(J) = "0" And ALERTKIN.Substring(0, 1) = "1" Then
                    SYS_CASH_ALERT = True
                End If
                If SYS_CASH_SHUNOU_STS(J) = "1" And ALERTKIN.Substring(1, 1) = "1" Then
                    SYS_CASH_ALERT = True
                End If
                If SYS_CASH_SHUNOU_STS(J) = "3" And ALERTKIN.Substring(2, 1) = "1" Then
                    SYS_CASH_ALERT = True
                End If
                If SYS_CASH_SHUNOU_STS(J) = "4" And ALERTKIN.Substring(3, 1) = "1" Then
                    SYS_CASH_ALERT = True
                End If

            Next

        Catch ex As Exception

            'パラメータエラーメッセージ
            ERROR_MESSAGE("", "CHECK_CASH_STATUS", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Maps the OPOS error result codes 101–114 (closed, claimed, not claimed, no service,
    ''' disabled, illegal, no hardware, offline, no exist, exists, failure, timeout, busy, extended)
    ''' to text. Any other value, including 0, leaves the return value unassigned, so the result is
    ''' Nothing.
    ''' </summary>
    Public Function OPOSCash_ResultCode(ByVal ResultCode As Integer) As String
        Select Case ResultCode
            Case 101
                OPOSCash_ResultCode = "クローズ中"
            Case 102
                OPOSCash_ResultCode = "Claimed = TRUE 時にアクセスした"
            Case 103
                OPOSCash_ResultCode = "Claimed = FALSE 時にアクセスした"
            Case 104
                OPOSCash_ResultCode = "CO が SO と通信できません"
            Case 105
                OPOSCash_ResultCode = "動作停止中に動作しようとした"
            Case 106
                OPOSCash_ResultCode = "不正なコマンドです"
            Case 107
                OPOSCash_ResultCode = "釣銭機の電源が入っていません"
            Case 108
                OPOSCash_ResultCode = "オフラインです"
            Case 109
                OPOSCash_ResultCode = "指定値が存在しない"
            Case 110
                OPOSCash_ResultCode = "指定値が存在する"
            Case 111
                OPOSCash_ResultCode = "リクエスト処理実行失敗"
            Case 112
                OPOSCash_ResultCode = "タイムアウト"
            Case 113
                OPOSCash_ResultCode = "釣銭機がビジー状態です"
            Case 114
                OPOSCash_ResultCode = "拡張エラー"

        End Select

    End Function

    ''' <summary>
    ''' Translates an extended result code into text. 201 reuses the change-shortage message
    ''' CHAN_FUSOKU, and every value not listed gets the catch-all text.
    ''' </summary>
    Public Function OPOSCash_ResultCodeExtended(ByVal ResultCodeExtended As Integer) As String

        Select Case ResultCodeExtended

            Case OPOS_ECHAN_OVERDISPENSE '/* 201 = 放出限度額、枚数オーバー */
                OPOSCash_ResultCodeExtended = CHAN_FUSOKU
            Case OPOS_ECHAN_OVER                '/* 204 = 釣銭可能枚数オーバー */
                OPOSCash_ResultCodeExtended = "放出限度額、枚数オーバー"
            Case OPOS_ECHAN_SETERROR         '/* 206 = セットはずれ */
                OPOSCash_ResultCodeExtended = "セットはずれ"
            Case OPOS_ECHAN_ERROR                '/* 207 = 異常終了・エラー中 */
                OPOSCash_ResultCodeExtended = "異常終了・エラー中"
            Case OPOS_ECHAN_CHARGING                '/* 208 = 補充中 */
                OPOSCash_ResultCodeExtended = "補充中"
            Case OPOS_ECHAN_FULL          '/* 212 = フルを検知（回収カセット不足を検知） */
                OPOSCash_ResultCodeExtended = "フルを検知"

            Case OPOS_ECHAN_BUSY '/* 215 = ビジー（通信中）状態 */
                OPOSCash_ResultCodeExtended = "動作中"
            Case OPOS_ECHAN_CASSETTEWAIT   '/* 217 = カセットの脱着待ち */
                OPOSCash_ResultCodeExtended = "回収カセット又は貨幣の抜取待ち"
            Case OPOS_ECHAN_IMPOSSIBLE        '/* 221 = コマンド受付不可 */
                OPOSCash_ResultCodeExtended = "コマンド受付不可"
            Case OPOS_ECHAN_NEAUTRAL             '/* 224 = ニュートラル検出 */
                OPOSCash_ResultCodeExtended = "待機中"
            Case OPOS_ECHAN_DEPOSIT           '/* 225 = 入金処理中(SOH) */
                OPOSCash_ResultCodeExtended = "計数計数中(SOH)"
            Case OPOS_ECHAN_PAUSEDEPOSIT    '/* 226 = 入金停止処理中 */
                OPOSCash_ResultCodeExtended = "計数停止中(EM)"
            Case OPOS_ECHAN_UNMATCH        '/* 227 = アンマッチ検出 */
                OPOSCash_ResultCodeExtended = "モード不一致"
            ' This also catches 202, 203, 205, 209, 210 and 228–241, even though constants exist
            ' for them.
            Case Else
                OPOSCash_ResultCodeExtended = "その他エラー"

        End Select

    End Function

End Module
