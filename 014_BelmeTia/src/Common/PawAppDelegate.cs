/*
 * Keeps the process-wide login, application and terminal settings, as well as payment inputs,
 * receipt switches and the last error details, as static properties. Screens and API code set and
 * read these through the class name, and the class can also list the machine's network hardware
 * addresses. The constructor is private and every member is static, so there is one shared copy of
 * each value and nothing here locks it; a reader sees whatever was last assigned. Values start as
 * null or false, except Language ("0") and the three message strings (empty). DownloadURL keeps no
 * value of its own and forwards to HttpCommunicationAPIUtil.TMSURL.
 */
using System.Collections.Generic;
using System.Net;
using System.Net.NetworkInformation;
using EMVCore.Common;

namespace BelmeTia.Common
{
    /// <summary>
    /// PAW用アプリケーションデリゲートクラス
    /// </summary>
    public class PawAppDelegate : AppDelegate
    {

        #region コンストラクタ

        /// <summary>
        /// Initializes a new instance of the <see cref="PawAppDelegate" /> class.
        /// </summary>
        private PawAppDelegate()
        { }

        #endregion

        #region プロパティ

        /// <summary>
        /// These are the backing fields for the static properties below. Each property reads and
        /// writes its own field with no checks, so null, empty or malformed values pass through
        /// unchanged.
        /// </summary>
        private static string _userId;
        private static string _userPass;
        private static string _brandCd;
        private static string _appId;
        private static string _appPass;
        private static string _frameworkURL;
        private static string _downloadURL;
        /// <summary>
        /// Language starts at "0", so a read before any assignment returns "0" rather than null,
        /// unlike the other string settings.
        /// </summary>
        private static string _language = "0";
        private static string _termName;
        private static string _shopCd;
        private static string _termCd;
        private static string _certificationCd;
        private static string _termSerialCd;
        private static string _shopName;
        private static string _userName;
        private static string _branchName;
        private static string _tel;
        /// <summary>
        /// These fields hold array references. Method and PTimes return the same array object, so
        /// changing an element through Method[i] or PTimes[i] changes the shared value without
        /// going through a setter.
        /// </summary>
        private static string[] _method;
        private static string[] _pTimes;
        /// <summary>
        /// The bool fields default to false until something assigns them.
        /// </summary>
        private static bool _autoCharge;
        private static bool _useAutoCharge;
        private static string _amount;
        private static bool _privilegeOfAppLink;
        private static bool _isPrivilegeOfAppLink;
        private static string _paymentType;
        private static string _expiryTime;
        private static string _processingTime;
        private static string _termTranId;
        private static string _receiptNum;
        private static string _receiptCount;
        private static string _isSendReaderLog;
        private static string _authMode;
        private static string _accountKeepTime;
        private static string _shopSlipNoFlg;
        private static string _shopSlipNoValidation;
        private static string _shopSlipNoLabel;
        private static string _errorCode;
        private static string _errorMessage;
        /// <summary>
        /// These three start as string.Empty, so readers get "" rather than null until a caller
        /// assigns null.
        /// </summary>
        private static string _timeoutMsg = string.Empty;
        private static string _messageImageData = string.Empty;
        private static string _messageImageDataAc = string.Empty;

        /// <summary>
        /// Format of appVer in every API post: {0} entry assembly title, {1} its version.
        /// </summary>
        public static readonly string AppVersion = "{0} {1}";

        /// <summary>
        /// ユーザ名E
        /// </summary>
        public static string UserId
        {
            get { return _userId; }
            set { _userId = value; }
        }

        /// <summary>
        /// パスワード
        /// </summary>
        public static string UserPass
        {
            get { return _userPass; }
            set { _userPass = value; }
        }

        /// <summary>
        /// ブランドコード
        /// </summary>
        public static string BrandCd
        {
            get { return _brandCd; }
            set { _brandCd = value; }
        }

        /// <summary>
        /// アプリケーションID
        /// </summary>
        public static string AppId
        {
            get { return _appId; }
            set { _appId = value; }
        }

        /// <summary>
        /// アプリケーションパスワード
        /// </summary>
        public static string AppPass
        {
            get { return _appPass; }
            set { _appPass = value; }
        }

        /// <summary>
        /// フレームワークURL
        /// </summary>
        public static string FrameworkURL
        {
            get { return _frameworkURL; }
            set { _frameworkURL = value; }
        }

        /// <summary>
        /// ダウンロードURL
        /// </summary>
        public static string DownloadURL
        {
            // Both accessors go straight to HttpCommunicationAPIUtil.TMSURL instead of a field of
            // this class, so DownloadURL and TMSURL read and write through the same member.
            get { return EMVCore.TorvovanTerminal.Others.Http.HttpCommunicationAPIUtil.TMSURL; }
            set { EMVCore.TorvovanTerminal.Others.Http.HttpCommunicationAPIUtil.TMSURL = value; }
        }

        /// <summary>
        /// 表示言語
        /// </summary>
        public static string Language
        {
            get { return _language; }
            set { _language = value; }
        }

        /// <summary>
        /// 端末マスタ.加盟店端末名
        /// </summary>
        public static string TermName
        {
            get { return _termName; }
            set { _termName = value; }
        }

        /// <summary>
        /// 端末マスタ.加盟店コード
        /// </summary>
        public static string ShopCd
        {
            get { return _shopCd; }
            set { _shopCd = value; }
        }

        /// <summary>
        /// 端末マスタ.加盟店端末コード
        /// </summary>
        public static string TermCd
        {
            get { return _termCd; }
            set { _termCd = value; }
        }

        /// <summary>
        /// 端末マスタ.カード読み取り端末種別コード
        /// </summary>
        public static string CertificationCd
        {
            get { return _certificationCd; }
            set { _certificationCd = value; }
        }

        /// <summary>
        /// 端末マスタ.加盟店端末シリアルNo
        /// </summary>
        public static string TermSerialCd
        {
            get { return _termSerialCd; }
            set { _termSerialCd = value; }
        }

        /// <summary>
        /// 端末マスタ.加盟店事業所名
        /// </summary>
        public static string ShopName
        {
            get { return _shopName; }
            set { _shopName = value; }
        }

        /// <summary>
        /// 端末マスタ.ユーザ名
        /// </summary>
        public static string UserName
        {
            get { return _userName; }
            set { _userName = value; }
        }

        /// <summary>
        /// 端末マスタ.窓口会社支社名
        /// </summary>
        public static string BranchName
        {
            get { return _branchName; }
            set { _branchName = value; }
        }

        /// <summary>
        /// 端末マスタ.TEL番号
        /// </summary>
        public static string Tel
        {
            get { return _tel; }
            set { _tel = value; }
        }

        /// <summary>
        /// 端末マスタ.支払方法リスト
        /// </summary>
        public static string[] Method
        {
            // Returns the stored array itself, not a copy, and returns null until it is assigned.
            get { return _method; }
            set { _method = value; }
        }

        /// <summary>
        /// 端末マスタ.抽選付き分割回数リスト
        /// </summary>
        public static string[] PTimes
        {
            get { return _pTimes; }
            set { _pTimes = value; }
        }

        /// <summary>
        /// 端末マスタ.売上取消フラグ
        /// </summary>
        public static bool AutoCharge
        {
            get { return _autoCharge; }
            set { _autoCharge = value; }
        }

        /// <summary>
        /// 端末マスタ.オートチャージフラグ
        /// </summary>
        public static bool UseAutoCharge
        {
            get { return _useAutoCharge; }
            set { _useAutoCharge = value; }
        }

        /// <summary>
        /// 金額
        /// </summary>
        public static string Amount
        {
            // Amount is kept as text. Any numeric parsing or range check happens wherever a caller
            // does it, not here.
            get { return _amount; }
            set { _amount = value; }
        }

        /// <summary>
        /// 端末マスタ.アプリリンク特典
        /// </summary>
        public static bool PrivilegeOfAppLink
        {
            get { return _privilegeOfAppLink; }
            set { _privilegeOfAppLink = value; }
        }

        /// <summary>
        /// アプリリンク特典有無
        /// </summary>
        public static bool IsPrivilegeOfAppLink
        {
            get { return _isPrivilegeOfAppLink; }
            set { _isPrivilegeOfAppLink = value; }
        }

        /// <summary>
        /// 支払区分
        /// </summary>
        public static string PaymentType
        {
            get { return _paymentType; }
            set { _paymentType = value; }
        }

        /// <summary>
        /// 有効期限
        /// </summary>
        public static string ExpiryTime
        {
            get { return _expiryTime; }
            set { _expiryTime = value; }
        }

        /// <summary>
        /// 処理割合
        /// </summary>
        public static string ProcessingTime
        {
            get { return _processingTime; }
            set { _processingTime = value; }
        }

        /// <summary>
        /// 端末取引ID
        /// </summary>
        public static string TermTranId
        {
            get { return _termTranId; }
            set { _termTranId = value; }
        }

        /// <summary>
        /// 印刷枚数
        /// </summary>
        public static string ReceiptNum
        {
            get { return _receiptNum; }
            set { _receiptNum = value; }
        }

        /// <summary>
        /// 受信データ_印刷枚数
        /// </summary>
        public static string ReceiptCount
        {
            get { return _receiptCount; }
            set { _receiptCount = value; }
        }

        /// <summary>
        /// リーダー情報フラグ
        /// </summary>
        public static string IsSendReaderLog
        {
            get { return _isSendReaderLog; }
            set { _isSendReaderLog = value; }
        }

        /// <summary>
        /// 認証コード
        /// </summary>
        public static string AuthMode
        {
            get { return _authMode; }
            set { _authMode = value; }
        }

        /// <summary>
        /// 秘匿情報保持時間
        /// </summary>
        public static string AccountKeepTime
        {
            get { return _accountKeepTime; }
            set { _accountKeepTime = value; }
        }

        /// <summary>
        /// 受領書番号印字フラグ
        /// </summary>
        public static string ShopSlipNoFlg
        {
            // This holds text, not a bool. HttpPawConstant.SHOP_SLIP_NO_FLG_OFF,
            // SHOP_SLIP_NO_FLG_ON_1 and SHOP_SLIP_NO_FLG_ON_2 ("0", "1", "2") are the values named
            // for it.
            get { return _shopSlipNoFlg; }
            set { _shopSlipNoFlg = value; }
        }

        /// <summary>
        /// 加盟店処理通番の頭9桁が同日同時間に重複してないかクエリ文実行フラグ
        /// </summary>
        public static string ShopSlipNoValidation
        {
            get { return _shopSlipNoValidation; }
            set { _shopSlipNoValidation = value; }
        }

        /// <summary>
        /// PawEMV受領書番号ラベル
        /// </summary>
        public static string ShopSlipNoLabel
        {
            get { return _shopSlipNoLabel; }
            set { _shopSlipNoLabel = value; }
        }

        /// <summary>
        /// アプリケーションMacAddressを取得
        /// </summary>
        /// <returns>物理アドレスの集合</returns>
        public static List<string> GetMacAddress()
        {
            // The list is built from every interface the operating system reports, in the order
            // reported.
            List<string> macAddressList = new List<string>();
            NetworkInterface[] networkInterfaces = NetworkInterface.GetAllNetworkInterfaces();
            for (int i = 0; i < networkInterfaces.Length; i++)
            {
                NetworkInterface network = networkInterfaces[i];
                // Only Ethernet and Wi-Fi interfaces are considered. Loopback, tunnel and other
                // interface types are skipped whatever addresses they carry, and whether the
                // interface is up or down is not checked.
                if (network.NetworkInterfaceType == NetworkInterfaceType.Ethernet
                    || network.NetworkInterfaceType == NetworkInterfaceType.Wireless80211)
                {
                    IPInterfaceProperties iPProperties = network.GetIPProperties();
                    foreach (IPAddressInformation uniCast in iPProperties.UnicastAddresses)
                    {
                        IPAddress ipAddress = uniCast.Address;
                        // IsLoopback excludes only 127.x.x.x and ::1, so link-local and other
                        // non-loopback addresses each still add an entry.
                        if (!IPAddress.IsLoopback(ipAddress))
                        {
                            // Mac Address
                            macAddressList.Add(network.GetPhysicalAddress().ToString());
                        }
                    }
                }
            }

            // Returns an empty list, never null, when no interface qualifies. Each entry comes
            // from PhysicalAddress.ToString(), twelve hex digits without separators, for example
            // 001A2B3C4D5E.
            return macAddressList;
        }

        /// <summary>
        /// エラーコード
        /// </summary>
        public static string ErrorCode
        {
            // ErrorCode and ErrorMessage are set independently. Reading one does not show whether
            // the other was updated in the same step.
            get { return _errorCode; }
            set { _errorCode = value; }
        }

        /// <summary>
        /// エラー本文
        /// </summary>
        public static string ErrorMessage
        {
            get { return _errorMessage; }
            set { _errorMessage = value; }
        }

        /// <summary>
        /// タイムアウトメッセージ
        /// </summary>
        public static string TimeoutMsg
        {
            get { return _timeoutMsg; }
            set { _timeoutMsg = value; }
        }

        /// <summary>
        /// 認証NG時のエラー画面に表示する画像
        /// </summary>
        public static string MessageImageData
        {
            // The image is held as a string. Nothing here decodes it or checks its format.
            get { return _messageImageData; }
            set { _messageImageData = value; }
        }

        /// <summary>
        /// アプリ連携のエラー画面に表示する画像
        /// </summary>
        public static string MessageImageDataAc
        {
            get { return _messageImageDataAc; }
            set { _messageImageDataAc = value; }
        }
        #endregion
    }
}
