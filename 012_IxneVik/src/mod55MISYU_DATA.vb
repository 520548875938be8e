''' <summary>
''' Process-wide state for unpaid-balance and billing screens. Every field is Public, and any form
''' may read or overwrite it.
''' </summary>
Module mod55MISYU_DATA

    '処置対未収判定用
    Public MISYU_MODE As String             'イレギュラー未収取扱いについて下記に判断
    '1:①未収回収  (再外来/入院除く)
    '2:②未入金Ｉ  (再外来/入院除く)
    '3:③未入金II  (再外来/入院)
    '4:④未入金III (再外来/入院)

    Public Const NSIPS_PASS As String = "NSIPS_PASS_HERE!"
    Public KAKE_JOB_MODE As Short
    ''' <summary>
    ''' This code and name are meant to be used as a pair for the same entry.
    ''' </summary>
    Public Const CONST_ZAITAKU_CD As String = "99999999"
    Public Const CONST_ZAITAKU_NM As String = "個人売掛"

    '「未収情報の取得に失敗しました。」
    Public Const CONST_MISYU_INQ_NG_MSG As String = "未収情報の取得に失敗しました。"
    '「患者を選択してください。」
    Public Const CONST_KANJYA_NOTSELECT As String = "患者を選択してください。"

    '未収一覧レコード作業(未収一覧/患者毎)
    Public D_MISYU As D_MISYU_REC          '未収一覧／現在の作業レコード
    ''' <summary>
    ''' Declared without size and remain Nothing until ReDim. The _CNT field gives how many leading
    ''' entries are filled; the array length may be larger.
    ''' </summary>
    Public D_MISYU_TB() As D_MISYU_REC    '未収一覧／登録
    Public D_MISYU_CNT As Integer           '未収一覧レコード(MISYU_TB)の設定件数
    ''' <summary>
    ''' An index into D_MISYU_TB. It is valid only while it is below D_MISYU_CNT.
    ''' </summary>
    Public D_MISYU_SEL As Integer           '未収一覧（D_MISYU_TBの）処理中キー
    '未収一覧／現在の作業レコード
    Public D_KANJYA_MISYU As D_MISYU_REC
    Public D_KANJYA_MISYU_SEL As Integer      'A一覧の選択番号
    ''' <summary>
    ''' Follows the same rule as D_MISYU_TB: it must be sized before use, and only the first
    ''' D_KANJYA_MISYU_CNT entries are meaningful.
    ''' </summary>
    Public D_KANJYA_MISYU_TB() As D_MISYU_REC 'A一覧レコーﾄﾞ配列
    Public D_KANJYA_MISYU_CNT As Integer      'A一覧の設定件数

    ''' <summary>
    ''' D_KANJYA_RIREKI_CNT counts the filled entries, and D_KANJYA_RIREKI_SEL indexes among them.
    ''' </summary>
    Public D_KANJYA_RIREKI_TB() As D_MISYU_REC 'B明細／履歴（現在の作業データ）
    Public D_KANJYA_RIREKI_CNT As Integer   'B明細／B明細表示レコード数
    Public D_KANJYA_RIREKI_SEL As Integer   'B明細／B明細表示中

    '  併用未収時の対象データ
    Public D_KANJYA_RIREKI_MOTO As D_MISYU_REC
    Public D_KANJYA_RIREKI_SAKI As D_MISYU_REC

    '未収金回収　請求データ発生中
    Public D_MISYU_KAIKE As Integer
    Public SEL_KANJA As String 'Ａ一覧でのクリック患者
    Public SEL_KANJA_IDX As String '／Ａ一覧の選択行index
    ''' <summary>
    ''' Starts as "", while other String fields here start as Nothing. Checks for "" and Nothing
    ''' treat the two differently.
    ''' </summary>
    Public D_MISYU_SYNUM As String = ""

    '処方入力 明細 場合 (暫定データ-MISYU_TBの併用処方データの現在の処理)
    Public D_SYOHO_CNT As Integer = 0              '処方データ／発生数
    ''' <summary>
    ''' D_SYOHO_CNT and B_SYOHO_CNT count the filled entries of D_SYOHO_TB and B_SYOHO_TB
    ''' respectively.
    ''' </summary>
    Public D_SYOHO As D_SYOHO_REC
    Public D_SYOHO_TB() As D_SYOHO_REC
    Public D_SYOHO_SELECT_KENSU As Integer          '出力 Tableの 処置・診察選択数
    Public D_SYOHO_NYUKIN As Boolean                '入金有無
    Public B_SYOHO_CNT As Integer = 0
    Public B_SYOHO_TB() As D_SYOHO_REC

    Public D_RIREKI As D_RIREKI_REC
    Public D_RIREKI_TB() As D_RIREKI_REC
    Public D_RIREKI_CNT As Integer
    Public S_RIREKI_CNT As Integer
    Public W_RIREKI_TB() As D_RIREKI_REC
    Public W_RIREKI_CNT As Integer

    ''' <summary>
    ''' A Structure is a value type. Assigning a table entry to D_MISYU copies it, and changes reach
    ''' the table only when written back.
    ''' </summary>
    Structure D_MISYU_REC
        'A一覧
        Public KANJA As String     'A/1患者ID
        Public SYNUM As String     'B/2請求書
        Public MDATE As String    'A/5診察年
        Public MTIME As String    'A/6再診月
        ''' <summary>
        ''' Amounts are Integer, so they carry whole units only.
        ''' </summary>
        Public MISYU As Integer   'B/7未収金
        'B明細
        Public KANNA As String    'A/8患者名
        Public KANKA As String    'A/13住所
        Public BADAY As String    'A/11生年月日
        Public SEXKB As String    'A/12性別
        Public UKBAN As Integer   'A/5受付番号
        Public SSETU As Integer   'A·B/表示／処置、診察、処方
        Public SSTKB As String    'A/処置種類コード
        Public SSTNA As String    'A/診察種類
        Public SSTAI As String
        Public LOCK As Integer    'A/ロック状態
        '請求情報
        Public HIYOU_KUBUN As String
        Public HIYOU_KNAME As String '費用区分名
        Public HONNIN_KAZOKU As String
        Public HUTAN_WARIAI As String  '負担割合
        '未収一覧 （表示／Ａ項目の請求書の合計）
        Public MCNT1 As Integer    '請求データ数
        Public MCNT2 As Integer    '明細発生数

        '請求書
        Public FUTAN As Integer '患者負担額
        Public YOUKI As Integer '容器代 YHI
        Public SONOTA As Integer '他科自費
        Public PAID As Integer 'Ｃ／入金額
        Public TORI As Integer    '取消額
        Public KAKE As Integer
        Public SHINKI As String
        Public SOLN As String
        Public KPAY As Integer '過入金額
        Public TECYO As Integer
        '院内未収（最古／請求書NO）
        Public SANTE As Integer   '減額
        Public SANT2 As Integer   '不能額

        Public RIYU As String     'A/28減額理由
        Public YOTEI As String    'A/3再診予定
        Public HENKB As String    'A/29返戻再請求区
        Public SELKB As String    'A/2請求対象区分
        Public CHDAT As String    'A／28更新日／6桁
        Public UKENO As String
    End Structure

    Structure D_RIREKI_REC
        Public MDATE As String   '診療年月日
        Public MTIME As String
        Public KUBUN As String   '処理区分
        Public POSNO As Integer
        Public RESNO As Integer
        Public FUTAN As Integer  '負担金額
        Public NYUKN As Integer  '入金額
        Public UKAKE As Integer
        Public OLDRC As Integer
        Public DELRC As Integer
        Public GYONO As Integer  '行番号
        Public SELKB As String
        Public DELKB As String    '履歴削除区分
    End Structure

    Structure D_SYOHO_REC
        Public DATKB As String    '処方区分
        Public KANJA As String    'A 患者番号
        Public SYNUM As String    '請求書番号／手入力のデータ
        Public SEQNO As Integer   '行番号 1～9(処方行no)
        Public MDATE As String    '診療年月日
        Public MTIME As String    '診療再診日
        Public FUTAN As Integer   '負担金額
        Public FUTA2 As Integer
        Public MUKOU As String    '無効区分
        Public MRIYU As String    '無効理由
        Public YOTEI As String    '再診予定
        Public KANNA As String    '診療（処方）患者名
        Public KANKA As String
        Public BADAY As String    '生年月日
        Public SEXKB As String    '性別
        ''' <summary>
        ''' Held as Integer, so the codes 01 and 02 are stored as 1 and 2.
        ''' </summary>
        Public SSETU As Integer   '処置・診察切分 01:処置 02:診察
        Public SSTKB As String    '診療（処方）種類
        Public SSTNA As String
        Public TECYO As Integer
        Public TEHEN As Integer
        ''' <summary>
        ''' LOCK is a String here but an Integer in D_MISYU_REC, so copying between the two needs a
        ''' conversion.
        ''' </summary>
        Public LOCK As String    '請求ロック状態
        Public UPDT As String
        Public HIYOU_KUBUN As String  '振り分け費用区分
        Public HONNIN_KAZOKU As String
        Public HUTAN_WARIAI As String
        Public TORI As Integer    '取消額
        Public PAID As Integer    '入金額
        Public MSYU As Integer
        Public SELKB As String
        Public KAKE As Integer
        Public OTC_EDAY As String  'オンライン請求可能日付
        Public OTC_REGNO As Integer '登録NO
        Public OTC_RESNO As Integer '請求レスポンス
        Public DKB As String       '決済済みフラグ // 2022/06/09
        Public CHDAT As String    '更新日
        Public UKENO As String    '受付番号／ダミー
        Public FUKEI As Integer
        Public YOUKI As Integer
        Public SONOTA As Integer
        Public HIYOU_NYUKN As String
    End Structure

End Module
