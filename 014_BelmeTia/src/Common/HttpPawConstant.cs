/*
 * Holds the fixed codes, limits and entry names that the payment module sends to its API or
 * compares against. These cover authentication defaults, payment, transaction and status codes,
 * API result codes, retry and timeout figures, screen switches, and the names of request and
 * response entries. The members up to the digital-money statuses are const, so each calling
 * assembly copies their values in at compile time, and changing one needs those assemblies
 * rebuilt. The rest are static readonly and are read at run time, which also means they cannot be
 * used as case labels or attribute arguments. The class is static and holds no state beyond these
 * values.
 */
using System;
using EMVCore.Common;

namespace BelmeTia.Common
{
    /// <summary>
    /// API通信規約定数クラス
    /// </summary>
    public static class HttpPawConstant
    {
        /// <summary>
        /// ユーザ認証情報デフォルト(接続方式)
        /// </summary>
        public const System.String DEFAULT_03002_00_00001 = "03002-00-00001";
        /// <summary>
        /// ユーザ認証情報デフォルト(クレジットカード)
        /// </summary>
        public const System.String DEFAULT_03002_00_00002 = "03002-00-00002";
        /// <summary>
        /// ユーザ認証情報デフォルト(Edy)
        /// </summary>
        public const System.String DEFAULT_03002_05_00005 = "03002-05-00005";
        /// <summary>
        /// 決済手段：クレジットカード
        /// </summary>
        public const System.String PAYMENT_TYPE_H_CREDITCARD = "0";
        /// <summary>
        /// 決済手段：電子マネー
        /// </summary>
        public const System.String PAYMENT_TYPE_H_ELECTRONIC_MONEY = "1";
        /// <summary>
        /// 決済手段：口座振替
        /// </summary>
        public const System.String PAYMENT_TYPE_H_ACCOUNT_TRANSFER = "2";
        /// <summary>
        /// 支払区分：対面決済
        /// </summary>
        public const System.String PAYMENT_TYPE_MEETING = "001";
        /// <summary>
        /// 支払区分：非対面決済
        /// </summary>
        public const System.String PAYMENT_TYPE_NON_MEETING = "002";
        /// <summary>
        /// 支払区分：Edy
        /// </summary>
        public const System.String PAYMENT_TYPE_EDY = "101";
        /// <summary>
        /// 支払区分：口座振替
        /// </summary>
        public const System.String PAYMENT_TYPE_ACCOUNT_TRANSFER = "201";
        /// <summary>
        /// 取引分類：クレジット
        /// </summary>
        public const System.String TRAN_CLASS_CARD = "C";
        /// <summary>
        /// 取引分類：デジタル
        /// </summary>
        public const System.String TRAN_CLASS_DIGITAL = "D";
        /// <summary>
        /// 取引種別：対決取引
        /// </summary>
        public const System.String TRAN_TYPE_MEETING = "t";
        /// <summary>
        /// 取引種別：非対決取引
        /// </summary>
        public const System.String TRAN_TYPE_AUTO = "k";
        /// <summary>
        /// 取引種別：再決済
        /// </summary>
        public const System.String TRAN_TYPE_RE_SETTLEMENT = "x";
        /// <summary>
        /// 取引種別：非対決取引
        /// </summary>
        public const System.String TRAN_TYPE_NON_MEETING = "h";
        /// <summary>
        /// 取引種別：Edy取引
        /// </summary>
        public const System.String TRAN_TYPE_EDY = "e";
        /// <summary>
        /// 取引ステータス：決済（サイン待ち）
        /// </summary>
        public const System.String STATUS_SETTLEMENT_SIGN_WAIT = "C01";
        /// <summary>
        /// 取引ステータス：決済（締め待ち）
        /// </summary>
        public const System.String STATUS_SETTLEMENT_COMMIT = "C02";
        /// <summary>
        /// 取引ステータス：取消（サイン待ち）
        /// </summary>
        public const System.String STATUS_CANCEL_SIGN_WAIT = "C03";
        /// <summary>
        /// 取引ステータス：取消（締め待ち）
        /// </summary>
        public const System.String STATUS_CANCEL_COMMIT = "C04";
        /// <summary>
        /// 取引ステータス：受付
        /// </summary>
        public const System.String STATUS_RECEPTION = "D01";
        /// <summary>
        /// 取引ステータス：売上（確認待ち）
        /// </summary>
        public const System.String STATUS_SALE_CONFIRM_WAIT = "D02";
        /// <summary>
        /// 取引ステータス：売上
        /// </summary>
        public const System.String STATUS_SALES = "D03";
        /// <summary>
        /// 支払方法：一括
        /// </summary>
        public const System.String METHOD_LUMP_SUM = "10";
        /// <summary>
        /// 支払方法：ボーナス一括
        /// </summary>
        public const System.String METHOD_BOUNUS_LUMP_SUM = "21";
        /// <summary>
        /// 支払方法：ボーナス分割
        /// </summary>
        public const System.String METHOD_BOUNUS_INSTALLMENT = "22";
        /// <summary>
        /// 支払方法：ボーナス込み分割
        /// </summary>
        public const System.String METHOD_COMBINED_BOUNUS_INSTALLMENT = "34";
        /// <summary>
        /// 支払方法：分割
        /// </summary>
        public const System.String METHOD_INSTALLMENT = "61";
        /// <summary>
        /// 支払方法：リボ
        /// </summary>
        public const System.String METHOD_REVOLVING = "80";
        /// <summary>
        /// デジタルマネー種別：Edy
        /// </summary>
        public const System.String DIGITAL_MONEY_TYPE_EDY = "e";
        /// <summary>
        /// デジタルマネーブランド名：Edy
        /// </summary>
        public const System.String DIGITAL_MONEY_BRAND_EDY = "EDY";
        /// <summary>
        /// デジタルマネー取引ステータス：受付
        /// </summary>
        public const System.String DIGITAL_STATUS_RECEPTION = "1";
        /// <summary>
        /// デジタルマネー取引ステータス：売上（確認待ち）
        /// </summary>
        public const System.String DIGITAL_STATUS_SALE_CONFIRM_WAIT = "2";
        /// <summary>
        /// デジタルマネー取引ステータス：売上
        /// </summary>
        public const System.String DIGITAL_STATUS_SALES = "3";
        /// <summary>
        /// webサーバー検索用レジストリサブキー
        /// </summary>
        public static readonly string REGISTRY_SUB_KEY = "SOFTWARE\\EMV\\PaymentApp";
        /// <summary>
        /// 地区コード・サービスコード
        /// </summary>
        public static readonly string BRANCH_CD = "37", SERVICE_CD = "37";
        /// <summary>
        /// 被操作可能なキー配列
        /// </summary>
        public static readonly string DEFAULT_READER_ID_LIST = "8925,8926,8912";
        /// <summary>
        /// Status 00 Title（正常）
        /// </summary>
        public static readonly string DEFAULT_00 = "10:00";
        /// <summary>
        /// Status 01 Title（一部未決済）
        /// </summary>
        public static readonly string DEFAULT_01 = "10:01";
        /// <summary>
        /// Status 02 　Title(入力エラー）
        /// </summary>
        public static readonly string DEFAULT_02 = "10:02";
        /// <summary>
        /// Status 99　Title（障害エラー）
        /// </summary>
        public static readonly string DEFAULT_99 = "10:99";
        /// <summary>
        /// 決済手段通信エラー
        /// </summary>
        public static readonly string DEFAULT_00001_09_00002 = "00001:09:00002";
        /// <summary>
        /// クレジット取引受付メッセージ
        /// </summary>
        public static readonly string DEFAULT_03001_05_00007 = "03001:05:00007";
        /// <summary>
        /// 認証OK（正常）
        /// </summary>
        public static readonly string DEFAULT_03002_00_00000 = "03002:00:00000";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（正常）
        /// </summary>
        public static readonly string API_AUTH_TERMINAL_OK = "050";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（正常）
        /// </summary>
        public static readonly string API_AUTH_USER_OK = "112";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（一時パスワード）
        /// </summary>
        public static readonly string API_AUTH_USER_TMP_PASS_OK = "113";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（期限切れ）
        /// </summary>
        public static readonly string API_AUTH_USER_PASS_EXPIRED = "114";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（期限切れ間近）
        /// </summary>
        public static readonly string API_AUTH_USER_PASS_EXPIRED_NEAR = "115";
        /// <summary>
        /// Api通信規約-レスポンス結果:処理結果.取引情報取得OK
        /// </summary>
        public static readonly string API_GET_PAY_CARD_DATA_OK = "120";
        /// <summary>
        /// Api通信規約-レスポンス結果:処理結果.売上取消情報取得OK
        /// </summary>
        public static readonly string API_GET_TRAN_DATA_OK = "130";
        /// <summary>
        /// Api通信規約-レスポンス結果:正常
        /// </summary>
        public static readonly string API_RETURN_NORMAL = "000";
        /// <summary>
        /// Api通信規約-レスポンス結果:セッション状態正常
        /// </summary>
        public static readonly string API_AUTH_SESSION_NORMAL = "100";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（メッセージ結果）
        /// </summary>
        public static readonly string API_AUTH_SESSION_OK = "101";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証OK（メッセージ件数）
        /// </summary>
        public static readonly string API_AUTH_SESSION_NG = "102";
        /// <summary>
        /// Api通信規約-レスポンス結果:認証NG（セッションタイムアウト）
        /// </summary>
        public static readonly string API_SESSION_TIMEOUT = "00001:09:00002";
        /// <summary>
        /// Api通信規約-レスポンス結果:正常（クレジットカード決済）
        /// </summary>
        public static readonly string API_PAY_CARD_OK = "500";
        /// <summary>
        /// Api通信規約-レスポンス結果:正常（クレジットカード日計売上）
        /// </summary>
        public static readonly string API_GET_DAIALY_CARD_SALES_OK = "501";

        /// <summary>
        /// Api通信規約-レスポンス結果:正常（デジタルマネー日計売上）
        /// </summary>
        public static readonly string API_GET_DAIALY_DIGITAL_SALES_OK = "470";
        /// <summary>
        /// Api通信規約-レスポンス結果:電子決済情報メール送信OK
        /// </summary>
        public static readonly string API_SEND_RECEIPT_MAIL_OK = "471";

        /// <summary>
        /// Api通信規約-レスポンス結果:Edyチャージ OK
        /// </summary>
        public static readonly string API_PAY_EDY_OK = "482";

        /// <summary>
        /// Api通信規約-レスポンス結果:Edy残高照会 OK
        /// </summary>
        public static readonly string API_PAY_EDY_STORAGE_ALREADY = "484";

        /// <summary>
        /// リトライ回数
        /// </summary>
        public static readonly int RETRY_TIMES = 3;
        /// <summary>
        /// ストップ秒数
        /// </summary>
        public static readonly long STOP_SEC = 50;
        /// <summary>
        /// ヘルプURL
        /// </summary>
        public static readonly string HELP_URL = "https://LorraliaEmvWeb.emv3.com/emv-pos/index-pos.html#settled-notice";
        /// <summary>
        /// 無効なMAC
        /// </summary>
        public static readonly string DEFAULT_MAC_ADDRESS = "00-00-00-00-00-00";

        /// <summary>
        /// 売上履歴画面検索ボタン表示タイプ0：非表示
        /// </summary>
        public static readonly string SEARCH_NONE = "0";
        /// <summary>
        /// 売上履歴画面検索ボタン表示タイプ1：日計
        /// </summary>
        public static readonly string EACH_DAY = "1";

        /// <summary>
        /// 売上履歴画面検索ボタン表示タイプ2：月計
        /// </summary>
        public static readonly string EVERY_MONTH = "2";

        /// <summary>
        /// Edy残高照会時のDisplayPointの時間
        /// </summary>
        public static readonly int EDY_VIEW_CHANGE_TIME = 3;
        /// <summary>
        /// Edyコネクション接続のタイムアウト
        /// </summary>
        public static readonly int EDY_CONNECTION_TIMEOUT = 10;

        /// <summary>
        /// Edy読み取りタイムアウト
        /// </summary>
        public static readonly int EDY_READ_TIMEOUT = 90;

        /// <summary>
        /// Edy起動タイムアウト
        /// </summary>
        public static readonly int EDY_STARTING_TIMEOUT = 8;

        /// <summary>
        /// 動作モード 0：値未設定
        /// </summary>
        public static readonly int MODE_DEFAULT = 0;
        /// <summary>
        /// 動作モード 1：トレーニングモード
        /// </summary>
        public static readonly int MODE_TRAINING = 1;

        /// <summary>
        /// ログイン画面ID等保存期間
        /// </summary>
        public static readonly int SAVE_LOGIN_INFO_PERIOD = 10;

        /// <summary>
        /// 受領書番号印字フラグ 非表示
        /// </summary>
        public static readonly string SHOP_SLIP_NO_FLG_OFF = "0";

        /// <summary>
        /// 受領書番号印字フラグ 加盟店処理通番の頭9桁
        /// </summary>
        public static readonly string SHOP_SLIP_NO_FLG_ON_1 = "1";

        /// <summary>
        /// 受領書番号印字フラグ 加盟店処理通番
        /// </summary>
        public static readonly string SHOP_SLIP_NO_FLG_ON_2 = "2";

        // ---- API request/response keys and values used by the module. Where the code itself
        // implies the value (the payCard reply keys read as literals elsewhere: "session", "RcptNo",
        // "TransactionYMD"; "0"/"1" flags as SHOP_SLIP_NO_FLG_*), that value is used; the other
        // values are not in the repository and each constant holds its own name.
        public static readonly string AAC_INFO = "AAC_INFO";
        /// <summary>
        /// AC_REMARKS and REMARKS are two different strings, so an entry stored under one is never
        /// returned by a lookup on the other.
        /// </summary>
        public static readonly string AC_REMARKS = "AC_REMARKS";
        /// <summary>
        /// AMONT_MAX and AMONT_MIN must be used exactly as written. Renaming an identifier is
        /// harmless, but changing the text inside the quotes changes the entry name that every user
        /// of the constant sends or looks up.
        /// </summary>
        public static readonly string AMONT_MAX = "AMONT_MAX";
        public static readonly string AMONT_MIN = "AMONT_MIN";
        public static readonly string AMOUNT = "AMOUNT";
        public static readonly string ARQC_INFO = "ARQC_INFO";
        /// <summary>
        /// BILLING_COUNT, BILLING_INTERVAL_MONTHS, FIRST_BILLING_DATE, RECURRING_AMOUNT and
        /// RECURRING_STOP_DATE are separate entry names. Each must be set or read on its own, and
        /// none of them carries the others' values.
        /// </summary>
        public static readonly string BILLING_COUNT = "BILLING_COUNT";
        public static readonly string BILLING_INTERVAL_MONTHS = "BILLING_INTERVAL_MONTHS";
        public static readonly string BRAND_CD = "BRAND_CD";
        public static readonly string CERTIFICATION_CD = "CERTIFICATION_CD";
        /// <summary>
        /// COMMIT_STATUS and COMMIT_STATUS_COMMIT hold different text, so comparing a value against
        /// COMMIT_STATUS is not the same test as comparing it against COMMIT_STATUS_COMMIT.
        /// </summary>
        public static readonly string COMMIT_STATUS = "COMMIT_STATUS";
        public static readonly string COMMIT_STATUS_COMMIT = "COMMIT_STATUS_COMMIT";
        public static readonly string CONTINUOUS_CHARGE_FLG = "CONTINUOUS_CHARGE_FLG";
        /// <summary>
        /// This "1" is the same one-character flag text as SHOP_SLIP_NO_FLG_ON_1 and
        /// USE_PAY_ID_FLG_ON. With ordinary string equality, values such as "01", " 1" or "true" do
        /// not match it.
        /// </summary>
        public static readonly string CONTINUOUS_CHARGE_FLG_IS_ON = "1";
        /// <summary>
        /// DEVICE_NAME is only an entry name. A device name itself, such as
        /// CommonString.strDeviceName_REMISE ("REMISE"), is a separate string.
        /// </summary>
        public static readonly string DEVICE_NAME = "DEVICE_NAME";
        /// <summary>
        /// The Edy value for this entry, DIGITAL_MONEY_TYPE_EDY, is "e". That is the same letter as
        /// TRAN_TYPE_EDY, so the two can be told apart only by the entry they sit under.
        /// </summary>
        public static readonly string DIGITAL_MONEY_TYPE = "DIGITAL_MONEY_TYPE";
        /// <summary>
        /// END_DATE and START_DATE form one pair of entry names, apart from FIRST_BILLING_DATE and
        /// RECURRING_STOP_DATE.
        /// </summary>
        public static readonly string END_DATE = "END_DATE";
        public static readonly string ETRACK2 = "ETRACK2";
        public static readonly string EXPIRY_TIME = "EXPIRY_TIME";
        public static readonly string FALLBACK = "FALLBACK";
        public static readonly string FILE_EXTENSION = "FILE_EXTENSION";
        public static readonly string FIRST_BILLING_DATE = "FIRST_BILLING_DATE";
        public static readonly string IC_FLG = "IC_FLG";
        /// <summary>
        /// JOB, JOB_CHG and JOB_CPT_AUTH are three different strings. A string comparison against
        /// one never matches either of the others.
        /// </summary>
        public static readonly string JOB = "JOB";
        public static readonly string JOB_CHG = "JOB_CHG";
        public static readonly string JOB_CPT_AUTH = "JOB_CPT_AUTH";
        public static readonly string LATITUDE = "LATITUDE";
        public static readonly string LONGITUDE = "LONGITUDE";
        /// <summary>
        /// MAIL_ADDRESS, MEMBER_MAIL and TO_ADDRESS are three distinct entry names. Filling one
        /// leaves the other two unset.
        /// </summary>
        public static readonly string MAIL_ADDRESS = "MAIL_ADDRESS";
        public static readonly string MAIL_BODY = "MAIL_BODY";
        public static readonly string MEMBER_MAIL = "MEMBER_MAIL";
        public static readonly string MEMBER_NAME = "MEMBER_NAME";
        public static readonly string MEMBER_NAME_KANA = "MEMBER_NAME_KANA";
        public static readonly string MEMBER_TEL = "MEMBER_TEL";
        public static readonly string MESSAGE_CATEGORY = "MESSAGE_CATEGORY";
        public static readonly string MESSAGE_TYPE = "MESSAGE_TYPE";
        /// <summary>
        /// NEW_PASSWORD and PASSWORD are separate entries, so a request can carry both at once
        /// without one overwriting the other.
        /// </summary>
        public static readonly string NEW_PASSWORD = "NEW_PASSWORD";
        public static readonly string ORDER_ID_PREFIX = "ORDER_ID_PREFIX";
        /// <summary>
        /// This differs from SESSION_ID ("session"), so the two session values are kept under
        /// different entries and never collide.
        /// </summary>
        public static readonly string PARAM_BELMETIA_SESSION_ID = "PARAM_BELMETIA_SESSION_ID";
        public static readonly string PARAM_PROCESS_DAY = "PARAM_PROCESS_DAY";
        public static readonly string PASSWORD = "PASSWORD";
        /// <summary>
        /// PAY_METHOD and PAY_TIMES are paired with the METHOD_* codes and PawAppDelegate.Method
        /// and PTimes. Those codes are two-digit strings, so "10" is not equal to "010" or to the
        /// number 10 under string comparison.
        /// </summary>
        public static readonly string PAY_METHOD = "PAY_METHOD";
        public static readonly string PAY_TIMES = "PAY_TIMES";
        /// <summary>
        /// Here the text differs from the identifier. A lookup through PROCESSING_DT reads the
        /// TransactionYMD entry, so searching the code for "PROCESSING_DT" will not find uses of
        /// the literal.
        /// </summary>
        public static readonly string PROCESSING_DT = "TransactionYMD";
        public static readonly string READER_ID_LIST = "READER_ID_LIST";
        /// <summary>
        /// RECEIPT_COUNT, RECEIPT_NO, RECEIPT_NR ("RcptNo") and RECEIPT_NUM are four different
        /// entry names. Picking the wrong one reads or fills a different entry without any error.
        /// </summary>
        public static readonly string RECEIPT_COUNT = "RECEIPT_COUNT";
        public static readonly string RECEIPT_NO = "RECEIPT_NO";
        public static readonly string RECEIPT_NR = "RcptNo";
        public static readonly string RECEIPT_NUM = "RECEIPT_NUM";
        /// <summary>
        /// RECEIPT_STATUS, STATUS and COMMIT_STATUS are unrelated entry names. A value found under
        /// one says nothing about the others.
        /// </summary>
        public static readonly string RECEIPT_STATUS = "RECEIPT_STATUS";
        public static readonly string RECURRING_AMOUNT = "RECURRING_AMOUNT";
        public static readonly string RECURRING_STOP_DATE = "RECURRING_STOP_DATE";
        public static readonly string REMARKS = "REMARKS";
        /// <summary>
        /// The four RESPONSE_* names are separate from the request-side names such as
        /// CERTIFICATION_CD. A response value never overwrites the request value of the same
        /// meaning when both sit in one collection.
        /// </summary>
        public static readonly string RESPONSE_BCD = "RESPONSE_BCD";
        public static readonly string RESPONSE_CERTIFICATION_CD = "RESPONSE_CERTIFICATION_CD";
        public static readonly string RESPONSE_SCD = "RESPONSE_SCD";
        public static readonly string RESPONSE_TCD = "RESPONSE_TCD";
        /// <summary>
        /// The text is lowercase "session". A case-sensitive lookup using "Session" or "SESSION"
        /// finds nothing.
        /// </summary>
        public static readonly string SESSION_ID = "session";
        public static readonly string SETTING_KEYS = "SETTING_KEYS";
        public static readonly string SHOP_CD = "SHOP_CD";
        /// <summary>
        /// SHOP_OPT1 to SHOP_OPT5 are five parallel entry names, and nothing here derives them from
        /// a count. Adding a sixth needs its own constant.
        /// </summary>
        public static readonly string SHOP_OPT1 = "SHOP_OPT1";
        public static readonly string SHOP_OPT2 = "SHOP_OPT2";
        public static readonly string SHOP_OPT3 = "SHOP_OPT3";
        public static readonly string SHOP_OPT4 = "SHOP_OPT4";
        public static readonly string SHOP_OPT5 = "SHOP_OPT5";
        /// <summary>
        /// SHOP_SLIP_NO names the slip-number entry itself. The SHOP_SLIP_NO_FLG_* values ("0",
        /// "1", "2") belong to the separate print-flag setting held in
        /// PawAppDelegate.ShopSlipNoFlg.
        /// </summary>
        public static readonly string SHOP_SLIP_NO = "SHOP_SLIP_NO";
        public static readonly string SIGN_DATA = "SIGN_DATA";
        public static readonly string SIGN_REQUIREMENT = "SIGN_REQUIREMENT";
        public static readonly string START_DATE = "START_DATE";
        public static readonly string STATUS = "STATUS";
        public static readonly string TC_INFO = "TC_INFO";
        /// <summary>
        /// TERMINAL_SERIAL and TERM_SERIAL_CD are different strings, even though PawAppDelegate
        /// keeps only one serial value, TermSerialCd.
        /// </summary>
        public static readonly string TERMINAL_SERIAL = "TERMINAL_SERIAL";
        /// <summary>
        /// TERM_CD, TERM_ERR_CD and TERM_TRAN_ID share a prefix but are unrelated entry names.
        /// </summary>
        public static readonly string TERM_CD = "TERM_CD";
        public static readonly string TERM_ERR_CD = "TERM_ERR_CD";
        public static readonly string TERM_SERIAL_CD = "TERM_SERIAL_CD";
        public static readonly string TERM_TRAN_ID = "TERM_TRAN_ID";
        public static readonly string TITLE = "TITLE";
        public static readonly string TMS_ERROR_LOG = "TMS_ERROR_LOG";
        public static readonly string TO_ADDRESS = "TO_ADDRESS";
        /// <summary>
        /// TRAN_CLASS and TRAN_TYPE sit beside the one-letter codes
        /// TRAN_CLASS_CARD/TRAN_CLASS_DIGITAL ("C"/"D") and TRAN_TYPE_* ("t", "k", "x", "h", "e").
        /// These codes are case-sensitive, so "c" does not equal TRAN_CLASS_CARD.
        /// </summary>
        public static readonly string TRAN_CLASS = "TRAN_CLASS";
        public static readonly string TRAN_TYPE = "TRAN_TYPE";
        public static readonly string USER_ID = "USER_ID";
        /// <summary>
        /// USE_PAY_ID_FLG sits beside USE_PAY_ID_FLG_OFF ("0") and USE_PAY_ID_FLG_ON ("1"). A null,
        /// empty or other value equals neither constant, so how such a value is treated depends on
        /// which one the caller compares against.
        /// </summary>
        public static readonly string USE_PAY_ID_FLG = "USE_PAY_ID_FLG";
        public static readonly string USE_PAY_ID_FLG_OFF = "0";
        public static readonly string USE_PAY_ID_FLG_ON = "1";
    }
}
