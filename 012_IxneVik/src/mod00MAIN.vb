' Holds the program's shared state as public module-level fields: install and server paths, POS
' and server settings, endpoints for the DB and device managers, print layout buffers,
' business-day state, operator records, and many values handed from one form to another. Apart
' from a few initializers that read environment variables, no logic runs here. One part of the
' program writes a field and another reads it, so the order in which startup code and forms assign
' these fields decides what readers see. Fields without an initializer start as Nothing, 0 or
' False until assigned. The imported module supplies M_TANT_REC.
Imports IxneVik.mod74DBマスタ定義

Module mod00MAIN

    Public SYS_GYOTAI As String
    '会社名
    Public SYS_CompanyName_RENNORIO As String = "合同会社norrovan"
    Public SYS_CompanyName_JALRAVIA As String = "株式会社くすりの窓口"
    ''' <summary>
    ''' SYS_CompanyName does not take either literal above by itself. It stays Nothing until
    ''' assigned. VB's = operator treats a Nothing string as equal to "", so a comparison works
    ''' before assignment, but calling .Length on it would throw.
    ''' </summary>
    Public SYS_CompanyName As String
    Public SYS_ProductName As String

    Public SYS_SYS_NAME As String
    Public SYS_DBM_NAME As String
    Public SYS_DB_SERVER As String


    Public SYS_SYS_PATH As String
    Public SYS_SY2_PATH As String
    ''' <summary>
    ''' Environ returns an empty string when WINDIR is not defined. In that case the next field
    ''' becomes just "\system32". Module field initializers run in declaration order, so this field
    ''' is already set when SYS_S32_PATH is built.
    ''' </summary>
    Public SYS_WIN_PATH As String = Environ("WINDIR")
    Public SYS_S32_PATH As String = SYS_WIN_PATH & "\system32"
    Public SYS_BIN_PATH As String
    Public SYS_DBM_PATH As String
    Public SYS_FIL_PATH As String
    Public SYS_IMG_PATH As String
    Public SYS_SLF_PATH As String
    Public SYS_JNL_PATH As String
    Public SYS_LGO_PATH As String
    Public SYS_LOG_PATH As String
    Public SYS_NER_PATH As String
    Public SYS_PDF_PATH As String
    Public SYS_UPD_PATH As String
    Public SYS_UPL_PATH As String
    Public SYS_BUP_PATH As String
    Public SYS_NSP_PATH As String

    ''' <summary>
    ''' The server-side settings that follow start at their defaults (False, 0 or Nothing). Any
    ''' parent/child or multi-POS behaviour depends on them being loaded before use.
    ''' </summary>
    Public SVR_OYAKO_MODE As Boolean
    Public SVR_FUKUSU_POS As Integer
    Public SVR_POS_KOUSIN As String
    Public SVR_SYS_PATH As String
    Public SVR_DBM_PATH As String
    Public SVR_DB_CLOSE As Boolean
    Public SVR_DB_CLOSE_RESET As Boolean
    Public SVR_IMG_PATH As String
    Public SVR_SLF_MODE As Boolean
    Public SVR_SLF_PATH As String
    Public SVR_SQLSVNAM As String

    Public SYS_SERVER_MODE As Boolean
    Public SYS_SVR_KOSIN As String
    ''' <summary>
    ''' Eight separately named slots, SVR_POS_KBN1 to SVR_POS_KBN8. They are not an array, so code
    ''' that handles all of them must name each one.
    ''' </summary>
    Public SVR_POS_KBN1 As Integer
    Public SVR_POS_KBN2 As Integer
    Public SVR_POS_KBN3 As Integer
    Public SVR_POS_KBN4 As Integer
    Public SVR_POS_KBN5 As Integer
    Public SVR_POS_KBN6 As Integer
    Public SVR_POS_KBN7 As Integer
    Public SVR_POS_KBN8 As Integer

    Public SYS_KAIHATSU_MODE As Boolean

    Public SYS_PROD_NAME As String
    Public SYS_PC_NAME As String
    Public SYS_AP_VERSION As String
    Public SYS_MY_IPADDRESS As String
    Public SYS_ERR_MSG As String    'エラーメッセージの型

    Public SYS_DBM_OPEN As String       'DBオープン失敗


    Public SYS_FORM_NAME As String

    '2021 10 13
    Public SYS_FORM_NAME_SAVE As String
    ''' <summary>
    ''' SYS_FORM_NAME_SAVE and SYS_FORM_NAME_SAV2 give two independent places to park a form name.
    ''' Overwriting one leaves the other unchanged.
    ''' </summary>
    Public SYS_FORM_NAME_SAV2 As String

    Public SYS_MAC_ADDR As String
    Public SYS_BARA_TEISHI As Boolean
    ''' <summary>
    ''' Separate from SYS_BAI_RITSU, which starts at 1. This field starts at 0 and only holds a
    ''' meaningful scale after something stores one here.
    ''' </summary>
    Public SYS_BAI_RITSU_BACKUP As Double
    Public SYS_MISYU_RIYU As Boolean
    Public SYS_OSHIRASE_NEW As Boolean
    Public SYS_HELP_NAME As String
    Public SYS_HELP_HTML As String
    Public SYS_HELPTOP_NAME As String
    Public SYS_HELPTOP_HTML As String
    Public SYS_FORM_NAME_KUBUN As String   '20211210 
    Public SYS_BACKUP_FILE As String
    Public SYS_BACKUP_PATH As String


    Public SYS_DBM_TYPE As String
    Public SYS_TENPOCODE As String
    Public SYS_USERID As String
    Public SYS_UPLOAD_KBN As Boolean
    Public SYS_UPLOAD_CHAIN As String
    Public SYS_USERID_BACK As String
    Public SYS_TENPONAME As String
    Public SYS_PRINT_TENMEI As String

    Public MySQL_MODE As String
    Public MySQL_SQL As String
    ''' <summary>
    ''' MySQL_SQL_TB, MySQL_SQLGYO_TB and MySQL_REC are declared without bounds, so they are Nothing
    ''' until ReDim'd. Their matching _CNT fields start at 0 and are meant to track how many entries
    ''' are in use.
    ''' </summary>
    Public MySQL_SQL_TB() As String
    Public MySQL_SQL_CNT As Integer
    Public MySQL_SQLGYO_TB() As String
    Public MySQL_SQLGYO_CNT As Integer
    Public MySQL_REC() As String
    Public MySQL_CNT As Integer
    Public MySQL_RET As Boolean
    ''' <summary>
    ''' A fixed completion message. Because it is an ordinary public field rather than a constant,
    ''' any code can reassign it, and comparisons against it use whatever value it currently holds.
    ''' </summary>
    Public MySQL_OK As String = "ＳＱＬ実行完了"

    'ブラック20220507
    Public SYS_BLACKBACK_FORM As String
    Public SYS_BLACKBACK_RET As String
    Public SYS_BLACK1100_FORM As String
    Public SYS_BLACK1100_RET As String

    '印刷
    Public SYS_PRINT_TITLE As String
    ''' <summary>
    ''' Starts as "" rather than Nothing, unlike the neighbouring print strings. With VB's =
    ''' operator the two behave alike in comparisons.
    ''' </summary>
    Public SYS_PRINT_HEADER_A As String = "" '2021 06 2021 09 23

    Public SYS_PRINT_JOKEN As String
    Public SYS_PRINT_DATE As String '2021 0907

    Public SYS_PRINT_COMENT As String

    ''' <summary>
    ''' Describes one print column by a name (KNAME), a size (KSIZE) and a type code (KTYPE).
    ''' SYS_PRINT_KOUTB is an unbounded array of these and must be ReDim'd before use.
    ''' SYS_PRINT_KOUSU sits alongside it as the count of columns.
    ''' </summary>
    Public Structure SYS_PRINT_REC
        Public KNAME As String
        Public KSIZE As Integer
        Public KTYPE As Integer
    End Structure
    Public SYS_PRINT_KOUTB() As SYS_PRINT_REC
    Public SYS_PRINT_HEADER As Integer
    Public SYS_PRINT_KOUSU As Integer
    Public SYS_PRINT_PAPER_SIZE As String
    Public SYS_PRINT_PAPER_MUKI As String
    Public SYS_PRINT_GYOSU As Integer
    Public SYS_PRINT_GYOHABA As Integer
    Public SYS_PRINT_GYOMAX As Integer
    Public SYS_PRINT_TITLE_ICHI As Integer
    Public SYS_PRINT_GYOSU_RETSU As Integer
    ''' <summary>
    ''' VB array bounds are inclusive upper indices. SYS_PRINT_SEIGYO and SYS_PRINT_BREKE therefore
    ''' hold 501 entries each (0 to 500), and SYS_PRINT_GYOTB holds 501 by 6 cells. Index 501 or
    ''' column 6 throws IndexOutOfRangeException.
    ''' </summary>
    Public SYS_PRINT_SEIGYO(500) As String
    Public SYS_PRINT_BREKE(500) As String
    Public SYS_PRINT_GYOTB(500, 5) As String
    Public SYS_SCREEN_LEFT As Short
    Public SYS_SCREEN_WIDTH As Short
    Public SYS_SCREEN_HEIGHT As Short
    Public SYS_POS_NO As Short
    Public SYS_POS_OYA As Short
    Public SYS_POS_MODE As String
    Public SYS_POS_MODE_BACKUP As String

    ''' <summary>
    ''' SYS_OYA_NO and SYS_POS_RENBAN are Short, which caps them at 32767. SYS_SUBPOS_NO is a
    ''' String, so it has to be converted before any numeric comparison.
    ''' </summary>
    Public SYS_OYA_NO As Short
    Public SYS_SUBPOS_NO As String
    Public SYS_POS_RENBAN As Short
    Public SYS_RSVR_USRID As Integer
    Public SYS_RSVR_KEIJO As Integer    '2023 10 01
    Public SYS_RSVR_EDATE As String
    ''' <summary>
    ''' SYS_RSVR_KAINO and SYS_RSVR_POSNO are Integer. SYS_RSVR_EDATE is a String, so a date read
    ''' from here has to be parsed by the reader.
    ''' </summary>
    Public SYS_RSVR_KAINO As Integer 'Integer 20230726 2023 08 29
    Public SYS_RSVR_POSNO As Integer 'Integer 20230726 2023 08 29
    ''' <summary>
    ''' SYS_RSVR_KIDOU and SYS_RSVR_SDATA start as "", and SYS_RSVR_KIDOU_COUNT starts at 0. A
    ''' reader therefore sees defined empty values, never Nothing, before the first assignment.
    ''' </summary>
    Public SYS_RSVR_KIDOU As String = ""
    Public SYS_RSVR_KIDOU_COUNT As Integer = 0
    Public SYS_RSVR_SDATA As String = ""
    Public SYS_SUBDSPLAY As String
    Public SYS_SUBDSPLAY_TORIKKESHI As String = ""

    '2023 12 12
    Public SYS_PRINTER As String
    '2022 04 14
    Public SYS_DBMGR_PATH As String = ""
    ''' <summary>
    ''' The DB manager address, port and sleep values are stored as strings. The defaults are the
    ''' loopback address, port text "8032" and sleep text "50", and callers must convert the port
    ''' and sleep to numbers themselves.
    ''' </summary>
    Public SYS_DBMGR_ADDR As String = "127.0.0.1" '2023 02 05
    Public SYS_DBMGR_PORT As String = "8032" '2023 02 05
    Public SYS_DBMGR_SLEEP As String = "50" '2023 02 05
    Public SYS_DBMGR_RECV As String
    ''' <summary>
    ''' The two error slots start as "". Code that treats a non-empty value as an error will see
    ''' none until one is written.
    ''' </summary>
    Public SYS_DBMGR_ERROR1 As String = "" '2023 02 05
    Public SYS_DBMGR_ERROR2 As String = "" '2023 02 05
    Public SYS_DBMGR_VERSION As String
    Public SYS_DBMGR_KANRYO As String

    ''' <summary>
    ''' The device manager shares the same loopback default as the DB manager but has its own port
    ''' field ("8034"). Changing one endpoint does not move the other.
    ''' </summary>
    Public SYS_DEVMGR_ADDR As String = "127.0.0.1" '2023 02 05
    Public SYS_DEVMGR_PORT As String = "8034" '2023 02 05

    ' 営業日関連

    Public SYS_EDATE As String
    Public SYS_SEISAN_KAISU As Integer
    Public SYS_EDATE2 As String
    Public SYS_YDATE As String
    Public SYS_TDATE As String
    Public SYS_DBOPEN As Boolean
    Public SYS_EDATE_KEKKA As String    '2022 11 26 営業日チェック結果
    ''' <summary>
    ''' SYS_EDATE_JYOTAI starts as "" and SYS_KIRIKAE_SUMI as 0, so a reader cannot tell "never set"
    ''' apart from an explicit empty or zero state.
    ''' </summary>
    Public SYS_EDATE_JYOTAI As String = "" ''2023 02 15
    Public SYS_KIRIKAE_SUMI As Integer = 0 'Integer 20230726 2023 02 15 
    Public SYS_NDATE1 As String
    Public SYS_NDATE2 As String
    Public SYS_KIRIKAE_TIME As String
    Public SYS_LOGINDAT1 As String
    Public SYS_LOGINDAT2 As Integer = 0 'Integer 20230726 2023 03 09LOGINDATA2から変更

    'eラーニング用URL
    Public SYS_ELEARNING_URL As String

    ' 入出庫関連
    Public SYS_MODE As Short
    Public SYS_FUGOU As Short
    Public SYS_NYUSYUKIN_STS As Boolean
    Public SYS_POINT_KAGEN_STS As Boolean
    Public SYS_NYUSYUKIN_TORIKESHI As Short
    ''' <summary>
    ''' These three switches default to True, while most Boolean fields here default to False. Code
    ''' must clear them explicitly to turn the behaviour off.
    ''' </summary>
    Public SYS_PRTOP_KB As Boolean = True  '2023 06 14
    Public SYS_DRWOP_KB As Boolean = True  '2023 06 14
    Public SYS_NSIPS_KB As Boolean = True '2023 06 26

    ' バージョン更新関連
    Public SYS_DL_URL As String
    Public SYS_DL_NEWVER As String


    ' インポート関連
    Public SYS_IMP_NAME As String
    Public SYS_IMP_RET As String
    Public SYS_IMP_FILE As String
    Public SYS_IMP_KBN1 As String
    Public SYS_IMP_KBN2 As String

    ' 担当者選択関連
    Public SYS_TANTOU_MODE As String = ""    '2024 03 19
    Public SYS_TANTOU_INPUT As Integer = 0 '2024 04 02
    Public SYS_TANTOU_KENGEN As Short
    Public SYS_TANTOU_KEKKA As String   '2023 03 18
    ''' <summary>
    ''' Four operator-record slots of the same type: the current operator, a new one, and two saved
    ''' ones for restoring after a temporary switch. Restoring means assigning a saved slot back to
    ''' SYS_TANTOU.
    ''' </summary>
    Public SYS_TANTOU As M_TANT_REC
    Public SYS_TANTOU_NEW As M_TANT_REC
    Public SYS_TANTOU_BACK As M_TANT_REC
    Public SYS_TANTOU_BACK2 As M_TANT_REC '2022 04 18
    Public SYS_KAISETSU As Integer = 0
    Public SYS_SEISAN_KAIJYO As Integer = 0

    ' 釣銭準備金関連
    Public SYS_TSURISEN_KUBUN As String
    Public SYS_REGCHK_MODE As Boolean
    Public SYS_TSURISEN_GAKU As Integer
    Public SYS_TSURISEN_KEKKA As String
    ''' <summary>
    ''' SYS_TSURISEN is text with an initial value of "0", while the related SYS_TSURISEN_GAKU is
    ''' Integer. Moving an amount between them needs a conversion in each direction.
    ''' </summary>
    Public SYS_TSURISEN As String = "0"
    Public SYS_TSURISEN_WIDTH As Integer
    Public SYS_TSURISEN_SIDE As Integer
    Public SYS_TSURISEN_MODE As Integer
    Public SYS_TSURISEN_MISYU As Integer

    Public SYS_RESNO As Short
    Public SYS_TENKEN_PRINT As Short
    Public SYS_TENKEN_WIDTH As Short
    Public SYS_TENKEN_KUBUN As Short
    Public SYS_TENKEN_KAKUNIN As Integer = 0    '2022 12 21
    Public SYS_TENKEN_REPORT_NO As Integer
    Public SYS_TENKEN_REPORT_NAME As String
    Public SYS_TENKEN_KOMOKU As String

    ' サブディスプレー関連
    Public SYS_SUBDSP_KUBUN As Integer
    Public SYS_SUBDSP_URIA3 As Integer
    Public SYS_SUBDSP_AZUKN As Integer
    Public SYS_SUBDSP_TSURI As Integer
    Public SYS_SUBDSP_TOP As Integer
    Public SYS_SUBDSP_LEFT As Integer
    Public SYS_SUBDSP_WIDTH As Integer
    Public SYS_SUBDSP_HEIGHT As Integer

    ' ポイント管理関連
    Public SYS_POINT_ID As String
    Public SYS_POINT As Integer
    Public SYS_TENKEY_KBN As String
    Public SYS_TENKEY_MSG As String
    Public SYS_TENKEY_MAX As Integer
    Public SYS_TENKEY_VAL As String
    Public SYS_TENKEY_RET As String
    Public SYS_KANAKEY_KBN As String
    Public SYS_KANAKEY_MSG As String
    Public SYS_KANAKEY_VAL As String
    Public SYS_KANAKEY_RET As String
    Public SYS_KANJYA_KENSAKU As Integer
    Public SYS_POINT_RITSU As Integer

    ' 入金処理関連
    Public SYS_SIHARAI_MEISYO As String
    Public SYS_NYUKIN_RET As String
    Public SYS_SEIKYU_KBN As String
    Public SYS_CTLTRM_KIN As Integer
    Public SYS_CTLTRM_RET As String
    Public SYS_CTLTRM_TOP As Integer
    Public SYS_CTL_NYUKIN As Integer
    Public SYS_CTL_CLOSE As Boolean
    Public SYS_CTL_SYUKIN As String


    ' 画像表示関連
    Public IMGFILE_NAME(100) As String
    Public IMGFILE_NAME_CNT As Short
    Public IMGFILE_NAME_NO As Short
    Public IMGFILE_NAME1(100) As String
    Public IMGFILE_NAME1_CNT As Short
    Public IMGFILE_NAME1_NO As Short
    Public IMGFILE_NAME2(100) As String
    Public IMGFILE_NAME2_CNT As Short
    Public IMGFILE_NAME2_NO As Short

    ' その他
    Public DSPDATA() As String
    Public SYS_OGENKI_FLG As Boolean    '2022 01 06
    Public SYS_BACKUP As String
    Public SYS_BACKUP_DATE As String = ""
    Public SYS_END_FLAG As String = ""
    Public KAIKEI_FILE_NAME As String = ""
    Public KANRYO_FILE_NAME As String = ""

#Region "フォーム間受渡し"
    Public frm03HENKOU_SELNO As Short           '釣り銭一覧選択行
    Public frm85MNT_患者_現在施設 As Integer    '2022 08 11
    Public frm85MNT_患者_移動先施設 As Integer
    Public frm12KOUBAI_KUBUN As String          '2022 08 04
    Public frm13KENSAKU_MODE As String          '2 商品検索
    Public frm14TORIKESHI_MODE As String        '取消取引
    Public frm14TORIKESHI_RESNO As Short         '取消取引
    Public frm14TORIKESHI_RET As String         '時間指定取消の時間
    Public frm15HENPIN_EDATE As String
    Public frm15HENPIN_POSNO As Short
    Public frm15HENPIN_RESNO As Short
    Public frm15HENPIN_RET As String
    Public frm16YOUSIDOU_HINMEI As String          '選択商品
    Public frm16YOUSIDOU_KUBUN As String           '1:商品名検索 2:分類別品種一覧
    Public frm16YOUSIDOU_BUNSYO As String          '選択分類
    Public frm16YOUSIDOU_RET As String             '選択商品コード
    Public frm16YOUSIDOU_PRINT As String           '2024 01  24
    Public frm18患者検索_KUBUN As String
    Public frm18会員登録_KUBUN As String
    Public frm19バーコード設定_KUBUN As String
    Public frm19バーコード設定_RET As String
    Public frm20レジ袋確認_HYOUJI As String     '2022 11 15
    Public frm21レシートNo As Integer           '印刷したいレシートNo
    Public frm21レシート再印刷_RET As String
    Public frm21SYOHOU_SYORI As String           '2023 02 01 2022 09 14
    Public frm21SYOHOU_RET As String
    Public frm27SYOHOU_SYORI As String
    Public frm27SYOHOU_RET As String
    Public frm29売掛施設割付_RET As String
    Public frm33pCAT_RET As String
    Public frm33pCAT_OFFLINE As String
    Public frm34ICHIBU_RET As String
    Public frm35SHISETU_STS As String           '訪問・施設文言 2022 06 16
    Public frm35SHISETU_CD As String            '2021 07 12
    Public frm35SHISETU_RET As String
    Public frm36StarPay_KUBUN As String         'スターペイ
    Public frm36StarPay_RET As String
    Public frm36KANJA_CD As String              '患者仮伝呼び出し
    Public frm36KANJA_NM As String
    Public frm36KANJA_RET As String

    Public frm37Fenrador_RET As String
    Public frm37Fenrador_KUBUN As String
    Public frm37Fenrador_UNMACH As String
    Public frm37SHIME_NO As String
    Public frm37SHIME_STR As String
    Public frm37SHIME_END As String
    Public frm37SHIME_RET As String
    Public frm39POINT_AMOUNT As Integer
    Public frm39POINT_RIYOU As Integer
    Public frm39POINT_RET As String

    Public frm39オンライン決済_KCODE As String
    Public frm39オンライン決済_KNAME As String
    Public frm39オンライン決済_REZPT As String
    Public frm39オンライン決済_AMOUNT As Integer
    Public frm39オンライン決済_RET As String
    Public frm63売掛_前月選択_DATE1 As String
    Public frm63売掛_前月選択_DATE2 As String
    Public frm63売掛_前月選択_DATE3 As String      '2022 10 06
    Public frm63売掛_前月選択_RET As String

    Public frm64納品書印刷_RET As String
    Public frm74MNT_RET As String
    Public frm74MNT_JAN As String         '10  11
    Public frm74MNT_SIR As Integer        '文言設定
    Public frm76KIHON_RET As String
    Public frm78KINOU_NO As Short
    Public frm78KINOU_RET As String
    '2022 01 25

    Public frm82INFOX_TSUSIN_KBN As String   'HIKA_TSUSIN  1：ネット接続テスト　2：送信 3:ログイン       2022 01 25
    Public frm82INFOX_TSUSIN_KIN As Integer     '送金
    Public frm82INFOX_TSUSIN_STS As String   'ログインステータス
    Public frm83バーコードシール_KUBUN As String
    Public frm87BACKGROUND_RET As String        '2022 12 16
    Public frm87BACKGROUND_MSG1 As String       '2022 12 27
    Public frm87BACKGROUND_MSG2 As String
    Public frm87BACKGROUND_SYORI As String
    Public frm91KAKUNIN_TITLE As String         '確認画面の表示内容
    Public frm91KAKUNIN_MSG1 As String
    Public frm91KAKUNIN_MSG2 As String
    Public frm91KAKUNIN_MSG3 As String
    Public frm92KAKUNIN_LEFT As Integer = 0          '確認画面の座標
    Public frm92KAKUNIN_DEFAULT As String          '2023 01 26
    Public frm92KAKUNIN_TITLE As String         '確認画面の表示内容
    Public frm92KAKUNIN_MSG1 As String
    Public frm92KAKUNIN_MSG2 As String
    Public frm92KAKUNIN_MSG3 As String
    Public frm92KAKUNIN_STS As String           '2023 06 28 メッセージタイトル設定フラグ
    Public frm96OFFLINE_RET As String
    Public frm96OFFLINE_KUBUN As Integer

    '2022 11 02
    Public SYS_DEN_BANGO As Integer = 9999
    Public SYS_DENPYO_TITLE As String
    Public SYS_DENPYO_KUBUN As String
    Public SYS_DENPYO_GYOSU As Integer
    Public SYS_DEN_KUBUN As Integer
    Public SYS_DEN_NAME As String = ""

    Public SEL_PRESET_NO As Integer 'スタープリセット番号是正

    ''' <summary>
    ''' These status flags start as "", not "0". A check such as SYS_CASHLESS_OFFLINE = "0" is
    ''' therefore False until something assigns "0", even though the comment lists 0 as the normal
    ''' state.
    ''' </summary>
    Public SYS_TSURISENKI_OFFLINE As String = ""    '釣銭準備機オフライン 2022 10 24  (0:通常,1:強制OFFLINE,9:CLOSE)
    Public SYS_CASHLESS_OFFLINE As String = ""      'Scat オフライン      2022 10 24  (0:通常,1:強制OFFLINE)
    Public SYS_CASHLESS_KESSAI As String = ""       'Scat　決済実行中     2024 01 16  (0:実行なし,1:実行中)
    Public SYS_URIAGE_INPUT As String = ""          '売上登録実行中        2024 03 18  (0:実行なし,1:実行中)
    Public SYS_NSIPS_CHECK As Integer = 0           'NSIPS後望チェック区分 2023 04 04 
    Public SYS_NSIPS_KOSIN As Integer = 0           'NSIPS後望更新 2023 04 04 


#End Region
#Region "マスター更新関連"
    ''' <summary>
    ''' Lowercase literal. Under the default Option Compare Binary, comparing it with "SQLServer"
    ''' using = gives False.
    ''' </summary>
    Public SYS_DBM_SQLServer As String = "sqlserver"

#End Region
#Region "クラス"

    ''' <summary>
    ''' TRIURI_TB is three-dimensional and TRIUR2_TB four-dimensional, both of TRIURI_REC. TRIZEI_TB
    ''' is one-dimensional. All are Nothing until ReDim'd with explicit bounds for every dimension.
    ''' </summary>
    Public TRIURI_TB(,,) As TRIURI_REC
    ''' <summary>
    ''' One tally cell holding a count, an amount and a tax value. URIKIN is Long while URIZEI is
    ''' Integer, so adding a large amount into the tax field can overflow where the amount itself
    ''' would not.
    ''' </summary>
    Structure TRIURI_REC
        Public URICNT As Integer
        Public URIKIN As Long
        Public URIZEI As Integer
    End Structure
    Public TRIZEI_TB() As Long
    Public TRIUR2_TB(,,,) As TRIURI_REC

#End Region

    Public SYS_SEND_ERR As String   '2022 01 13

    '-------------------------------------
    'テスト日時
    Public SYS_TEST_VAL As Boolean = False      'テスト日時がアクティブ
    Public SYS_SIPS_VAL As Boolean = False      'NSIPSサービス終了日時チェック
    Public SYS_RPRT_VAL As Boolean = False      '（未使用）報告書用日付
    Public SYS_SVUP_CVAL As String = ""
    Public SYS_SVUP_TVAL As String = ""
    Public SYS_CASHLESS_KBN As Integer = 0      'キャッシュレス用登録担当者KBN
    '-------------------------------------
    'REBOOT
    Public SYS_UnhandledException As Integer = 0
    Public SYS_REBOOT_KBN As Integer = 0         '自動起動時のキー待ち停止区分
    Public SYS_REBOOT_KB2 As Integer = 0         '未更新データチェック用区分状態表示

    '-------------------------------------
    Public SYS_MOTO_TENPO As Integer = 0         '2021 12 15
    Public SYS_UPDTIME As String = ""            '2021 12 15
    Public SYS_SYOKI_STS As String = ""          '2021 12 26
    Public SYS_PRINT_WIDTH As Integer = 58       '印刷幅 58・80 二行目から表示 58:384 80:576
    ''' <summary>
    ''' A scale of 1 means no reduction. A size computed as width * SYS_BAI_RITSU keeps its original
    ''' value until the factor is changed, for example 800 * 0.75 = 600.
    ''' </summary>
    Public SYS_BAI_RITSU As Double = 1           '縮小表示の倍率
    Public SYS_SELF_MODE As Boolean = False      '2021 02 01
    Public SYS_SELF_END As Boolean = False       '2021 02 01
    '-------------------------------------
    '2022 03 07                        'マスター更新用
    Public SYS_RZPT_DELKBN As String = ""
    Public SYS_RZPT_DELRET As String = ""

    '-------------------------------------
    Public SYS_YOUBI As String = "日月火水木金土"
    ''' <summary>
    ''' The binary If returns the environment variable when it is set and falls back to the built-in
    ''' address when GetEnvironmentVariable returns Nothing. Both update server fields are resolved
    ''' once, when the module is first accessed.
    ''' </summary>
    Public SYS_FTPSVR1 As String = If(Environment.GetEnvironmentVariable("IXNEVIK_FTPSVR1"), "http://update1.example/")
    Public SYS_FTPSVR2 As String = If(Environment.GetEnvironmentVariable("IXNEVIK_FTPSVR2"), "http://update2.example/")
    Public SYS_OFFLINE_MODE As Boolean = False
    '2022 11 05 0：通常 1：トライアル 2：トレーニング
    Public SYS_DEMO_MODE As Boolean = False     '2022 11 02 【バージョン更新】 ＤＥＭＯ運用
    Public SYS_SUBPRO As Boolean = False
    Public SYS_KEIYAKU_KIKAN As Integer = 0
    '2022 11 26
    Public SYS_NYUDEL_D0010 As String = ""
    Public SYS_NYUDEL_D0020 As Integer = 0
    Public SYS_NYUDEL_D0030 As Integer = 0
    Public SYS_NYUDEL_D0040 As Integer = 0
    Public SYS_KYOSEI_SEISAN As Integer = 0
    ''-------------------------------------


    Public SYS_CANCEL_KUBUN As Integer = 0

    Public SYS_CALENDAR_FROM As String = ""
    Public SYS_CALENDAR_TO As String = ""
    Public SYS_CALENDAR_MSG As String = ""

    Public SYS_CALENDAR_MSG1 As String = "日付をタッチして営業日／店休日を設定してください。"
    Public SYS_CALENDAR_MSG2 As String = "日付をタッチして入出庫日を選んでください。"
    Public SYS_CALENDAR_MSG3 As String = "日付をタッチして領収日付を選んでください。"
    Public SYS_CALENDAR_MSG4 As String = "日付をタッチして営業日を選んでください。"

    ''' <summary>
    ''' Ten paired slots: SYS_DEN_KOU1 to SYS_DEN_KOUA here and SYS_DEN_VAL1 to SYS_DEN_VALA below.
    ''' The letter A is the tenth, after 9. Each pair shares its suffix, and all of them start as
    ''' "".
    ''' </summary>
    Public SYS_DEN_KOU1 As String = "" '2021 02 19
    Public SYS_DEN_KOU2 As String = "" '2021 02 19
    Public SYS_DEN_KOU3 As String = "" '2021 02 19
    Public SYS_DEN_KOU4 As String = "" '2021 02 19
    Public SYS_DEN_KOU5 As String = "" '2021 02 19
    Public SYS_DEN_KOU6 As String = "" '2021 02 19
    Public SYS_DEN_KOU7 As String = "" '2021 02 19
    Public SYS_DEN_KOU8 As String = "" '2021 02 19
    Public SYS_DEN_KOU9 As String = "" '2021 02 19
    Public SYS_DEN_KOUA As String = "" '2021 02 19

    Public SYS_DEN_VAL1 As String = ""
    Public SYS_DEN_VAL2 As String = ""
    Public SYS_DEN_VAL3 As String = ""
    Public SYS_DEN_VAL4 As String = ""
    Public SYS_DEN_VAL5 As String = ""
    Public SYS_DEN_VAL6 As String = ""
    Public SYS_DEN_VAL7 As String = ""
    Public SYS_DEN_VAL8 As String = ""
    Public SYS_DEN_VAL9 As String = ""
    Public SYS_DEN_VALA As String = ""

    Public SYS_SANTEI_KANJA As String = ""
    Public SYS_SANTEI_CHDAT As String = ""
    Public SYS_SANTEI_UKENO As String = ""
    Public SYS_SANTEI_SYNUM As String = ""

    Public SYS_SANTEI_KEKKA As String = ""
    '---------------

    Public SYS_DEN_PRINT As String = ""
    Public SYS_CHOZAIN_PRINT As String = ""
    Public SYS_NOUHINSYO_PRINT As String = ""
    Public SYS_DATA_KOUSINCHU As Integer = 0    '更新実行中フラグ 0:更新完了 1: 更新中 2022 02 02

    '2020 11 30 ------------------------------------------------
    Public SYS_EIGYO_CNT As Integer
    ''' <summary>
    ''' Holds 121 entries (indices 0 to 120), with SYS_EIGYO_CNT as the number actually filled.
    ''' </summary>
    Public SYS_EIGYO_YM(120) As String

    ''' <summary>
    ''' BACKGROUND_JIKKO and BACKGROUND_WAIT start False, while BACKGROUND_WAIT_SAVE and
    ''' BACKGROUND_WAIT_MODE start True. The saved copy therefore does not match BACKGROUND_WAIT
    ''' until one of them is assigned.
    ''' </summary>
    Public BACKGROUND_JIKKO As Boolean = False
    Public BACKGROUND_WAIT As Boolean = False
    Public BACKGROUND_WAIT_SAVE As Boolean = True
    Public BACKGROUND_WAIT_MODE As Boolean = True

    '2020 12 03-------------------------------------------------------
    Public SYS_KAKE_SIME_KUBUN As String        '締め日区分
    ''' <summary>
    ''' SYS_KAKE_SIME is unbounded until ReDim'd, and SYS_KAKE_SIME_CNT is its filled count.
    ''' </summary>
    Public SYS_KAKE_SIME() As String
    Public SYS_KAKE_SIME_CNT As Integer
    Public SYS_KAKE_SIME_SELECT As String
    Public SYS_KAKE_SIMEBI As String
    Public SYS_KAKE_MODE As String
    Public SYS_KAKE_DISP As String
    Public SYS_KAKE_RET As String
    Public SYS_KAKE_IKKN_SQL As String          '一覧モード　請求管理マスターWHERE
    Public SYS_KAKE_ZANGAKU As Integer          '残額　
    Public SEIKYU_KUBUN As String
    Public SEIKYU_YM As String

    Public K_USERID As String
    Public K_EDATE1 As String
    Public K_EDATE2 As String
    ''' <summary>
    ''' K_POSNO starts at 0, while O_POSNO below starts at 1. The two sets of K_ and O_ fields are
    ''' independent.
    ''' </summary>
    Public K_POSNO As Integer
    Public K_RESNO1 As String
    Public K_RESNO2 As String
    Public K_JOUKEN As String
    Public K_MOJI As String

    Public O_USERID As String = ""
    Public O_EDATE1 As String = ""
    Public O_EDATE2 As String = ""
    Public O_POSNO As Integer = 1

    '2021 02 08
    Public SYS_WRIGHT_PATH As String



    '2021 11 12
    Public SYS_SND_PATH As String
    Public SYS_SVR_IPAD As String
    Public SYS_SVR_USER As String
    Public SYS_SVR_PSWD As String 'パスワード
    Public SYS_SVR_PATH As String

    '印刷方式関連
    Public SYS_PRINT_MODE As String   '0:RLPR  1:WIN32 2022 09 16
    Public SYS_PRINT_AUTO As Boolean
    ''' <summary>
    ''' SYS_PRINT_JYOKEN is a different field from SYS_PRINT_JOKEN declared earlier. Writing one
    ''' leaves the other unchanged.
    ''' </summary>
    Public SYS_PRINT_JYOKEN As String
    Public SYS_PRINT_JYOKEN1 As String
    Public SYS_PRINT_JYOKEN2 As String
    Public SYS_PRINT_ERROR As String
    Public SYS_PRINT_DATAWRT As String '2021 12 07
    Public SYS_PRINT_SDATE As String
    Public SYS_PRINT_EDATE As String
    Public SYS_PRINT_HANNI As String

    Public SYS_PRINT_TANNI As String
    Public SYS_PRINT_TOP As Integer     '2022 12 02
    '2022 01 07
    Public SYS_VARSION_UP As Boolean '2022 01 07
    Public SYS_VARUP_FILENAME As String '2022 01 07
    '2022 01 15
    Public SYS_NIPPOU_KUBUN As String '2022 01 07

    '2022 04 18
    Public SYS_DAIGAEKI As Boolean
    Public SYS_MSTUPD_FLG As Boolean                    '2022 01 15
    '2022 04 20
    Public SYS_UPLOAD_TBL As String
    Public SYS_UPLOAD_CNT As String
    Public SYS_UPLOAD_TIM As String
    Public SYS_MST_UPLOAD As Boolean
    Public SYS_MST_DOWNLOAD As Boolean

    '2022 06 09
    Public SYS_KINOU_STOP As Boolean          '機能制限

    '2022 07    カレンダー情報             1
    Public SYS_CALEN_DATE As String
    Public SYS_CORP_KUBUN As Boolean
    '2022 08 09 外部インポート管理                            frm50IMP_KANRI
    Public SYS_IMP_TITLE As String      '画面タイトル
    Public SYS_IMP_SYSFKEY As Integer   'システムFKEY
    Public SYS_IMP_KOMOKU_CNT As Integer     '項目数
    ''' <summary>
    ''' SYS_IMP_KOMOKU, SYS_IMP_HABA, SYS_IMP_CSVICHI, SYS_IMP_RYAKU and SYS_IMP_NAIYO are unbounded
    ''' arrays and must be ReDim'd before use. The first four are indexed by item position, with
    ''' SYS_IMP_KOMOKU_CNT as the item count.
    ''' </summary>
    Public SYS_IMP_KOMOKU() As String        '項目名称
    Public SYS_IMP_HABA() As Integer         '幅
    Public SYS_IMP_CSVICHI() As Integer      'CSV項目位置
    Public SYS_IMP_RYAKU() As Integer        '略号
    Public SYS_IMP_KENSU As Integer          '今月導入人数
    Public SYS_IMP_ERROR As Integer          'エラーフラグ       0:なし 1:エラー行なし 9:エラー行あり
    Public SYS_IMP_NAIYO() As String         'エラー内容
    Public SYS_TANA_TITLE As String     '2022 08 24    棚卸CSV出力
    '2022 09 28                 商品一覧
    Public SYS_MISYU_TORIKESHI As Integer
    '2022 10 04 PDF生成操作
    Public SYS_TENKEN_SYUKEI As Integer
    'PDF作成
    Public DSP_TOP As Integer
    Public DSP_LEFT As Integer
    Public DSP_HEIGHT As Integer
    Public DSP_WIDTH As Integer
    '2022 12 14                                 222 251
    Public SYS_REPO_SYOKEI As Integer
    '2022 12 15   県内県外事業所問い合わせ区分
    Public SYS_TOIAWASE_KUBUN As String
    '2022 12 15 事業場コード詳細
    Public SYS_JBAI_SIMEBI As String
    Public SYS_JBAI_KEKKA As String
    '2023 03 31  商品マスター削除
    Public SYS_RDEL_TITLE As String
    '2024 02 26  保険点数計算
    Public SYS_HOKEN_SYUBETSU As String
    Public SYS_HOKEN_RET As String

    Public SYS_KAIKEI_OFF As String = "連携しない"
    Public ANBUN_LOG_DSP As Boolean = False     '2023 11 11
    ''' <summary>
    ''' Holds 49 colours (indices 0 to 48). Each starts as the default Color value until filled.
    ''' </summary>
    Public SYS_COLOR(48) As Color
#Region "2023 12 13 名称掛け率（訂正）画面"
    Public SYS_SEISAN_KEKKA As String = ""      '訂正時再精算処理選択結果
    Public SYS_TAXHEN_KUBUN As String = ""      '消費税変更区分    2024 04 17
    Public SYS_TAXHEN_RITSU As String = ""      '消費税変更率      2024 04 17
    Public SYS_TAXHEN_RET As String = ""      '消費税変更結果    2024 04 17
#End Region
#Region "2024 05 20帳票作成"
    Public SYS_PRINT_SEISAN As String = "0"     '負担金加算有無 0:加算なし、1(加算あり) 2024 06 04
#End Region
    ''' <summary>
    ''' ERROR_TB holds 101 entries (0 to 100). SYS_RESCON_GASSAN_NAIYO below holds 51 (0 to 50),
    ''' with SYS_RESCON_GASSAN_CNT as its Short counter.
    ''' </summary>
    Public ERROR_TB(100) As String
    Public SYS_RESCON_MODE As Short = 0
    Public SYS_RESCON_RENKEI As Short = 0
    Public SYS_RESCON_GASSAN As Short = 0
    Public SYS_RESCON_GASSAN_NAIYO(50) As String
    Public SYS_RESCON_GASSAN_CNT As Short = 0
    Public SYS_RESCON_GASSAN_OTC As Short = 0
    Public SYS_RESCON_MISYU As Integer = 0
    Public SYS_RESCON_MISYU_RET As Integer = 0
End Module
