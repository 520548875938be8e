/*
 * Builds the key-value parameter map for each request a card payment terminal sends and passes it,
 * with PawAppDelegate.FrameworkURL and an endpoint identifier, to
 * HttpCommunicationEx.httpCommunicationExWithURL. The requests cover terminal and user
 * authentication, password change, IC and magnetic-stripe payments, voids, transaction-state
 * saves, signature upload, mail and sales queries. Most methods start from GetHeader's shop and
 * terminal identity and then add or overwrite call-specific keys, while some build a smaller map
 * themselves. Credentials, identity and AppDelegate.SessionId are static state read when each
 * method runs, so they must be set beforehand. No method here handles a response.
 */
using EMVCore.Common;
using EMVCore.TorvovanTerminal.Others.Http;
using BelmeTia.Common;
using System;
using System.Collections.Generic;

namespace BelmeTia.Others.Http
{
    /// <summary>
    /// HTTP通信共通ユーティリティ
    /// </summary>
    public class HttpCommunicationAPIUtilEx : HttpCommunicationAPIUtil
    {
        /// <summary>
        /// Initializes a new instance of the <see cref="HttpCommunicationAPIUtilEx"/> class.
        /// </summary>
        public HttpCommunicationAPIUtilEx()
        {
        }

        /// <summary>
        /// <para>機能　　：Header情報を作成する</para>
        /// <para>引数　　： なし</para>
        /// <para>戻り値　：CPT認証情報ヘッダ</para>
        /// </summary>
        /// <returns>CPT認証情報ヘッダ</returns>
        private static Dictionary<String, String> GetHeader() {
            // A new dictionary is created on every call, so each request method can add and
            // overwrite keys freely without affecting any request built later.
            Dictionary<String, String> reqParam = new Dictionary<String, String>();

            // Header values are copied from static PawAppDelegate properties at call time. A null
            // property is stored as a null value, because the Dictionary indexer accepts null
            // values and throws only on a null key.
            reqParam[HttpPawConstant.BRAND_CD] = PawAppDelegate.BrandCd;
            reqParam[HttpPawConstant.SHOP_CD] = PawAppDelegate.ShopCd;
            // The branch entry takes a fixed constant rather than a per-shop property, so it is
            // the same for every terminal.
            reqParam[HttpPawConstant.BRANCH_CD] = HttpPawConstant.BRANCH_CD;

            // Terminal code, certification code and terminal serial code form the terminal
            // identity. Because the indexer replaces existing entries, a caller that assigns any
            // of these keys again ends up with whatever it assigns last.
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;

            // The caller receives the map itself, not a copy, and extends it before passing it to
            // httpCommunicationExWithURL.
            return reqParam;
        }

        /// <summary>
        /// <para>機能　　：EMVターミナル認証通信を行う</para>
        /// <para>引数　　：terminalSerial	端末製造番号</para>
        /// <para>引数　　：job				ジョブ</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="terminalSerial">端末製造番号</param>
        /// <param name="job">ジョブ</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithAuthTerminalEMV(
                string terminalSerial, string job) {

            // Terminal authentication starts from the full header and then adds job, reader list,
            // serial, device name and service code. Unlike the later requests, it sends no session
            // id or user credentials.
            Dictionary<String, String> reqParam = GetHeader();
            // The job value comes from the caller; the single-argument overload passes
            // JOB_CPT_AUTH here.
            reqParam[HttpPawConstant.JOB] = job;

			reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            // The reader id list is always the fixed default constant, whatever readers are
            // attached.
            reqParam[HttpPawConstant.READER_ID_LIST] = HttpPawConstant.DEFAULT_READER_ID_LIST;
            // terminalSerial is stored under TERMINAL_SERIAL, a key distinct from TERM_SERIAL_CD,
            // so the map carries both the caller-supplied device serial and the configured
            // terminal serial code.
            reqParam[HttpPawConstant.TERMINAL_SERIAL] = terminalSerial;
            // A null or empty terminal name is sent as an empty string, so DEVICE_NAME is always
            // present with a non-null value. For example, a null TermName becomes "".
            reqParam[HttpPawConstant.DEVICE_NAME] = String.IsNullOrEmpty(PawAppDelegate.TermName) ? string.Empty : PawAppDelegate.TermName;
            // The service code is a fixed constant, the same one sent by
            // HttpCommunicationWithGetShopSettingsData.
            reqParam[HttpPawConstant.SERVICE_CD] = HttpPawConstant.SERVICE_CD;

            // The request goes to PawAppDelegate.FrameworkURL, with URL_AUTH_TERMINAL_EMV choosing
            // the endpoint. Every method in this class passes the same base URL and differs only
            // in the map and the endpoint identifier.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_AUTH_TERMINAL_EMV);
        }

        /// <summary>
        /// <para>機能　　：EMVターミナル認証通信を行う</para>
        /// <para>引数　　：terminalSerial	端末製造番号</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="terminalSerial">端末製造番号</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithAuthTerminalEMV(
                string terminalSerial) {

            // This convenience overload fixes the job to JOB_CPT_AUTH, the same job value the user
            // authentication request sends.
            return HttpCommunicationWithAuthTerminalEMV(terminalSerial, HttpPawConstant.JOB_CPT_AUTH);
        }

        /// <summary>
        /// <para>機能　　：EMVユーザ認証通信を行う</para>
        /// <para>引数　　：terminalSerial	端末製造番号</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="terminalSerial">端末製造番号</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithAuthUserEMV(
                string terminalSerial) {

            // User authentication uses the full header plus the user id and password from
            // PawAppDelegate, so UserId and UserPass must be set before this is called.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.USER_ID] = PawAppDelegate.UserId;
            reqParam[HttpPawConstant.PASSWORD] = PawAppDelegate.UserPass;
            reqParam[HttpPawConstant.TERMINAL_SERIAL] = terminalSerial;
            // The job is fixed to JOB_CPT_AUTH here; unlike the terminal call, there is no
            // overload to change it.
            reqParam[HttpPawConstant.JOB] = HttpPawConstant.JOB_CPT_AUTH;
            // Only a null ExpiryTime is replaced with an empty string; an empty one passes through
            // unchanged. This differs from the IsNullOrEmpty check on the device name.
            reqParam[HttpPawConstant.EXPIRY_TIME] = PawAppDelegate.ExpiryTime == null ? string.Empty : PawAppDelegate.ExpiryTime;

            // The request is sent to URL_AUTH_USER_EMV, the same endpoint the password change
            // request uses. The two differ in their job value and password keys.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_AUTH_USER_EMV);
        }

        /// <summary>
        /// <para>機能　　：EMV認証秘密情報認証通信を行う</para>
        /// <para>引数　　：old_pass			旧認証秘密情報</para>
        /// <para>引数　　：new_pass			新認証秘密情報</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="oldPass">旧認証秘密情報</param>
        /// <param name="newPass">新認証秘密情報</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithPasswordChangeEMV(
                string oldPass, string newPass) {

            // Password change builds its map without GetHeader, so brand, shop and branch are
            // absent. Only terminal identity, session, user and the two passwords are sent.
            Dictionary<String, String> reqParam = new Dictionary<String, String>();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            // The session id is read from AppDelegate, not PawAppDelegate, and must already hold
            // the current session when this runs.
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.USER_ID] = PawAppDelegate.UserId;
            // JOB_CHG is the job value that separates this request from the login request, which
            // posts to the same endpoint with JOB_CPT_AUTH.
            reqParam[HttpPawConstant.JOB] = HttpPawConstant.JOB_CHG;
            // The old password goes under PASSWORD, the same key the login request uses for the
            // stored password, and the new one goes under NEW_PASSWORD.
            reqParam[HttpPawConstant.PASSWORD] = oldPass;
            reqParam[HttpPawConstant.NEW_PASSWORD] = newPass;

            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_AUTH_USER_EMV);
        }

        /// <summary>
        /// <para>機能　　：EMVセッション認証通信を行う</para>
        /// <para>引数　　：job				ジョブ</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="job">ジョブ</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithAuthSessionEMV(
                string job) {

            // The session check uses a minimal map of terminal identity, session id and the
            // caller's job, built without GetHeader.
            Dictionary<String, String> reqParam = new Dictionary<String, String>();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.JOB] = job;

            // The request is posted to URL_AUTH_SESSION_EMV. Nothing here checks job, so a null
            // job is stored as a null value.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_AUTH_SESSION_EMV);
        }

        /// <summary>
        /// <para>機能　：ブランド加盟店受信メッセージ取得通信を行う</para>
        /// <para>引数　：messageCategory		メッセージ種類区分</para>
        /// <para>引数　：messageType			メッセージ種類コード</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="messageCategory">メッセージ種類区分</param>
        /// <param name="messageType">メッセージ種類コード</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithGetBrandReceiptMsgCPT(
                     String messageCategory, String messageType) {

            // This builds a minimal map without GetHeader: terminal identity and session id plus
            // the two message selectors.
            Dictionary<String, String> reqParam = new Dictionary<String, String>();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            // messageCategory and messageType are forwarded as given, with no check for null or
            // empty.
            reqParam[HttpPawConstant.MESSAGE_CATEGORY] = messageCategory;
            reqParam[HttpPawConstant.MESSAGE_TYPE] = messageType;

            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_GET_BRAND_RECEIPT_MESSAGE_CPT);
        }

        /// <summary>
        /// <para>機能　　：TMSログ保存(EMV)通信を行う</para>
        /// <para>引数　　：terminalSerial	端末製造番号</para>
        /// <para>引数　　：tlvLogFile		カード処理情報ファイル(TLVファイル)</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="terminalSerial"></param>
        /// <param name="tlvLogFile"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithTMSPutLog(
                string terminalSerial, String tlvLogFile) {

			// Log upload builds its own map of session id, brand, shop, terminal code and branch,
			// without certification code or terminal serial code.
			Dictionary<String, String> reqParam = new Dictionary<String, String>();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            reqParam[HttpPawConstant.BRAND_CD] = PawAppDelegate.BrandCd;
            reqParam[HttpPawConstant.SHOP_CD] = PawAppDelegate.ShopCd;
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.BRANCH_CD] = HttpPawConstant.BRANCH_CD;
            reqParam[HttpPawConstant.TERMINAL_SERIAL] = terminalSerial;
            // The log content is passed as a string under TMS_ERROR_LOG. This method does no
            // reading or encoding, so the caller supplies the final string.
            reqParam[HttpPawConstant.TMS_ERROR_LOG] = tlvLogFile;

            // The request is posted to URL_SAVE_READER_LOG_EMV.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_SAVE_READER_LOG_EMV);
        }

        /// <summary>
        /// <para>機能　　：カード決済・ポイント共通API通信(EMV)を行う</para>
        /// <para>引数　　：eTrack2	暗号化セキュアトラック情報</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="eTrack2">暗号化セキュアトラック情報</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithForwardEMV(string eTrack2) {

            // The forward request carries the full header, the session id and the encrypted track
            // data, and nothing else.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            // eTrack2 is forwarded unchanged; this method neither encrypts nor checks it.
            reqParam[HttpPawConstant.ETRACK2] = eTrack2;

            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FORWARD_EMV);
        }

        /// <summary>
        /// IC認証通信を行います。
        /// </summary>
        /// <param name="amount"></param>
        /// <param name="payMethod"></param>
        /// <param name="payTimes"></param>
        /// <param name="job"></param>
        /// <param name="transactionGUID"></param>
        /// <param name="serialNum"></param>
        /// <param name="arqcInfo"></param>
        /// <param name="longitude"></param>
        /// <param name="latitude"></param>
        /// <param name="recurringData"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithAuthByIC(
                string amount,
                string payMethod,
                string payTimes,
                string job,
                string transactionGUID,
                string serialNum,
                string arqcInfo,
                string longitude,
                string latitude,
                bool usePayId,
                string shopSlipNo,
                string opt1,
                string opt2,
                string opt3,
                string opt4,
                string opt5,
                RecurringData recurringData) {
 
            // The IC payment request is built from the header, the session id and the payment
            // fields. The card data travels in ARQC_INFO, and ETRACK2 is forced to an empty
            // string.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            reqParam[HttpPawConstant.TERMINAL_SERIAL] = serialNum;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.LONGITUDE] = longitude;
            reqParam[HttpPawConstant.LATITUDE] = latitude;
            reqParam[HttpPawConstant.PAY_METHOD] = payMethod;
            reqParam[HttpPawConstant.PAY_TIMES] = payTimes;
            reqParam[HttpPawConstant.ARQC_INFO] = arqcInfo;
            // ETRACK2 is set to empty rather than left out, so the key is always present for IC
            // payments. The magnetic-stripe method mirrors this by emptying ARQC_INFO instead.
            reqParam[HttpPawConstant.ETRACK2] = string.Empty;
            reqParam[HttpPawConstant.JOB] = job;
            // The caller's transaction GUID is sent under TERM_TRAN_ID, the same key the
            // failure-path decline, fault and digital money requests use to refer to a
            // transaction.
            reqParam[HttpPawConstant.TERM_TRAN_ID] = transactionGUID;
            // The boolean is mapped to one of two string constants, so the USE_PAY_ID_FLG entry is
            // always present. For example, false becomes USE_PAY_ID_FLG_OFF.
            reqParam[HttpPawConstant.USE_PAY_ID_FLG] = usePayId ? HttpPawConstant.USE_PAY_ID_FLG_ON : HttpPawConstant.USE_PAY_ID_FLG_OFF;
            // The shop slip number and the five shop option fields are passed straight through,
            // and null values stay null in the map.
            reqParam[HttpPawConstant.SHOP_SLIP_NO] = shopSlipNo;
            reqParam[HttpPawConstant.SHOP_OPT1] = opt1;
            reqParam[HttpPawConstant.SHOP_OPT2] = opt2;
            reqParam[HttpPawConstant.SHOP_OPT3] = opt3;
            reqParam[HttpPawConstant.SHOP_OPT4] = opt4;
            reqParam[HttpPawConstant.SHOP_OPT5] = opt5;

            //継続課金追加パラメータ
            if (recurringData.IsRecurring) {
                // These recurring-billing keys are added only when recurringData.IsRecurring is
                // true; otherwise none of them, including CONTINUOUS_CHARGE_FLG, appear in the
                // map. If recurringData is a null reference, reading IsRecurring throws before
                // anything is posted.
                reqParam[HttpPawConstant.CONTINUOUS_CHARGE_FLG] = HttpPawConstant.CONTINUOUS_CHARGE_FLG_IS_ON;
                reqParam[HttpPawConstant.MEMBER_NAME] = recurringData.MemberName;
                reqParam[HttpPawConstant.MEMBER_NAME_KANA] = recurringData.MemberNameKana;
                reqParam[HttpPawConstant.MEMBER_TEL] = recurringData.MemberTel;
                reqParam[HttpPawConstant.MEMBER_MAIL] = recurringData.MemberMail;
                // RecurringAmount is turned into text with ToString, so an amount of 1500 is sent
                // as "1500".
                reqParam[HttpPawConstant.RECURRING_AMOUNT] = recurringData.RecurringAmount.ToString();
                reqParam[HttpPawConstant.FIRST_BILLING_DATE] = recurringData.FirstBillingDate;
                // Interval and unit are concatenated with no separator, so an interval of 3 and a
                // unit of "M" give "3M".
                reqParam[HttpPawConstant.BILLING_INTERVAL_MONTHS] = recurringData.BillingInterval.ToString() + recurringData.BillingUnit;
                reqParam[HttpPawConstant.RECURRING_STOP_DATE] = recurringData.RecurringStopDate;
                // A BillingCount of zero or less is sent as an empty string instead of "0", while
                // a count of 12 is sent as "12".
                reqParam[HttpPawConstant.BILLING_COUNT] = recurringData.BillingCount > 0 ? recurringData.BillingCount.ToString() : string.Empty;
                // The dates, contact fields and remarks are passed exactly as stored on
                // recurringData, with no formatting or checks here.
                reqParam[HttpPawConstant.REMARKS] = recurringData.Remarks;
            }

            // IC payments, magnetic-stripe payments and voids all post to URL_PAYCARD_EMV. Within
            // this class they differ in their job value and in which of ARQC_INFO and ETRACK2
            // carries data.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_PAYCARD_EMV);
        }

        /// <summary>
        /// MS認証通信を行います。
        /// </summary>
        /// <param name="eTrack2"></param>
        /// <param name="amount"></param>
        /// <param name="payMethod"></param>
        /// <param name="payTimes"></param>
        /// <param name="job"></param>
        /// <param name="transactionGUID"></param>
        /// <param name="serialNum"></param>
        /// <param name="longitude"></param>
        /// <param name="latitude"></param>
        /// <param name="fallback"></param>
        /// <param name="recurringData"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithAuthByMS(
                string eTrack2,
                string amount,
                string payMethod,
                string payTimes,
                string job,
                string transactionGUID,
                string serialNum,
                string longitude,
                string latitude,
                string fallback,
                bool usePayId,
                string shopSlipNo,
                string opt1,
                string opt2,
                string opt3,
                string opt4,
                string opt5,
                RecurringData recurringData) {

            // The magnetic-stripe payment mirrors the IC method field by field, with the card data
            // moved to ETRACK2 and a FALLBACK entry added.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            reqParam[HttpPawConstant.TERMINAL_SERIAL] = serialNum;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.LONGITUDE] = longitude;
            reqParam[HttpPawConstant.LATITUDE] = latitude;
            reqParam[HttpPawConstant.PAY_METHOD] = payMethod;
            reqParam[HttpPawConstant.PAY_TIMES] = payTimes;
            // ARQC_INFO is forced to empty so that both card-data keys are always present, the
            // reverse of the IC request.
            reqParam[HttpPawConstant.ARQC_INFO] = string.Empty;
            reqParam[HttpPawConstant.ETRACK2] = eTrack2;
            reqParam[HttpPawConstant.JOB] = job;
            reqParam[HttpPawConstant.TERM_TRAN_ID] = transactionGUID;
            // fallback is forwarded as the caller passes it; this is the only request in the class
            // that carries the key.
            reqParam[HttpPawConstant.FALLBACK] = fallback;
            // This uses the same boolean-to-constant mapping as the IC request.
            reqParam[HttpPawConstant.USE_PAY_ID_FLG] = usePayId ? HttpPawConstant.USE_PAY_ID_FLG_ON : HttpPawConstant.USE_PAY_ID_FLG_OFF;
            reqParam[HttpPawConstant.SHOP_SLIP_NO] = shopSlipNo;
            reqParam[HttpPawConstant.SHOP_OPT1] = opt1;
            reqParam[HttpPawConstant.SHOP_OPT2] = opt2;
            reqParam[HttpPawConstant.SHOP_OPT3] = opt3;
            reqParam[HttpPawConstant.SHOP_OPT4] = opt4;
            reqParam[HttpPawConstant.SHOP_OPT5] = opt5;

            //継続課金追加パラメータ
            if (recurringData.IsRecurring) {
                // This is the same recurring block as in the IC request. A change to the recurring
                // fields must be made in both methods to keep the two requests in step.
                reqParam[HttpPawConstant.CONTINUOUS_CHARGE_FLG] = HttpPawConstant.CONTINUOUS_CHARGE_FLG_IS_ON;
                reqParam[HttpPawConstant.MEMBER_NAME] = recurringData.MemberName;
                reqParam[HttpPawConstant.MEMBER_NAME_KANA] = recurringData.MemberNameKana;
                reqParam[HttpPawConstant.MEMBER_TEL] = recurringData.MemberTel;
                reqParam[HttpPawConstant.MEMBER_MAIL] = recurringData.MemberMail;
                reqParam[HttpPawConstant.RECURRING_AMOUNT] = recurringData.RecurringAmount.ToString();
                reqParam[HttpPawConstant.FIRST_BILLING_DATE] = recurringData.FirstBillingDate;
                // Interval and unit are concatenated in the same way as in the IC request, so 1
                // and "M" give "1M".
                reqParam[HttpPawConstant.BILLING_INTERVAL_MONTHS] = recurringData.BillingInterval.ToString() + recurringData.BillingUnit;
                reqParam[HttpPawConstant.RECURRING_STOP_DATE] = recurringData.RecurringStopDate;
                // As in the IC request, a zero or negative count becomes an empty string.
                reqParam[HttpPawConstant.BILLING_COUNT] = recurringData.BillingCount > 0 ? recurringData.BillingCount.ToString() : string.Empty;
                reqParam[HttpPawConstant.REMARKS] = recurringData.Remarks;
            }

            // The request goes to the same endpoint as the IC payment.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_PAYCARD_EMV);
        }

        /// <summary>
        /// <para>機能　：取消認証通信を行う</para>
        /// <para>引数　：cardType			カード種類</para>
        /// <para>引数　：eTrack2			暗号化セキュアトラック情報</para>
        /// <para>引数　：amount			決済金額</para>
        /// <para>引数　：serialNum			端末製造番号</para>
        /// <para>引数　：job				ジョブ</para>
        /// <para>引数　：receiptNum			伝票番号</para>
        /// <para>引数　：longitude 			経度</para>
        /// <para>引数　：latitude 			緯度</para>
        /// <para>引数　：opt1～opt5			加盟店自由項目</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="cardType"></param>
        /// <param name="eTrack2"></param>
        /// <param name="amount"></param>
        /// <param name="serialNum"></param>
        /// <param name="job"></param>
        /// <param name="receiptNum"></param>
        /// <param name="longitude"></param>
        /// <param name="latitude"></param>
        /// <param name="opt1"></param>
        /// <param name="opt2"></param>
        /// <param name="opt3"></param>
        /// <param name="opt4"></param>
        /// <param name="opt5"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithVoid(
                string cardType,
                string eTrack2,
                string amount,
                string serialNum,
                string job,
                string receiptNum,
                string longitude,
                string latitude,
                string opt1,
                string opt2,
                string opt3,
                string opt4,
                string opt5) {

            // The void request is built from the header, session id, terminal serial, amount and
            // location, followed by the card data placed according to card type.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.TERMINAL_SERIAL] = serialNum;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.LONGITUDE] = longitude;
            reqParam[HttpPawConstant.LATITUDE] = latitude;

            // cardType must be non-null because Equals is called on it. Any value other than
            // CARDTYPE_IC, including an empty string, takes the non-IC branch.
            if (cardType.Equals(MPIConstant.CARDTYPE_IC)) {
                // For IC cards, the eTrack2 argument carries the IC data and is sent under
                // ARQC_INFO while ETRACK2 is emptied, matching the IC payment layout.
                reqParam[HttpPawConstant.ARQC_INFO] = eTrack2;
                reqParam[HttpPawConstant.ETRACK2] = string.Empty;
            } else {
                // For every other card type, the argument is sent as track data and ARQC_INFO is
                // emptied, matching the magnetic-stripe payment layout.
                reqParam[HttpPawConstant.ARQC_INFO] = string.Empty;
                reqParam[HttpPawConstant.ETRACK2] = eTrack2;
            }

            // The void refers to the original sale through RECEIPT_NO, a different key constant
            // from the RECEIPT_NUM used by the state-saving and query requests.
            reqParam[HttpPawConstant.RECEIPT_NO] = receiptNum;
            reqParam[HttpPawConstant.JOB] = job;
            reqParam[HttpPawConstant.SHOP_OPT1] = opt1;
            reqParam[HttpPawConstant.SHOP_OPT2] = opt2;
            reqParam[HttpPawConstant.SHOP_OPT3] = opt3;
            reqParam[HttpPawConstant.SHOP_OPT4] = opt4;
            reqParam[HttpPawConstant.SHOP_OPT5] = opt5;

            // Voids share the payment endpoint but send no PAY_METHOD, PAY_TIMES or TERM_TRAN_ID
            // entries.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_PAYCARD_EMV);
        }

        /// <summary>
        /// <para>機能　：ネットワーク通信成功、オンライン承認時取引状態保存通信(EMV)を行う</para>
        /// <para>引数　：tcInfo				ICカード情報（TC）</para>
        /// <para>引数　：receiptNum			伝票番号</para>
        /// <para>引数　：amount				決済金額</para>
        /// <para>引数　：settlementResult	決済結果</para>
        /// <para>引数　：signRequirement	署名要求</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="tcInfo"></param>
        /// <param name="receiptNum"></param>
        /// <param name="amount"></param>
        /// <param name="settlementResult"></param>
        /// <param name="signRequirement"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithOnlineSuccessApprove(
                string tcInfo,
                string receiptNum,
                string amount,
                string settlementResult,
                string signRequirement) {

            // The online approval save is built from the header and session, then the TC data,
            // receipt number, amount, settlement result and signature requirement.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            reqParam[HttpPawConstant.TC_INFO] = tcInfo;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.JOB] = settlementResult;
            reqParam[HttpPawConstant.SIGN_REQUIREMENT] = signRequirement;

            // Every transaction-state save in this class, for approvals and declines alike, posts
            // to URL_FLOWSTATE_EMV.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FLOWSTATE_EMV);
        }

        /// <summary>
        /// <para>機能　：端末承認時取引状態保存通信(EMV)を行う</para>
        /// <para>引数　：					端末承認の引数</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="terminalId"></param>
        /// <param name="tcInfo"></param>
        /// <param name="amount"></param>
        /// <param name="payMethod"></param>
        /// <param name="payTimes"></param>
        /// <param name="job"></param>
        /// <param name="salesDay"></param>
        /// <param name="auxInfo"></param>
        /// <param name="signRequirement"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithOfflineApprove(
                string terminalId,
                string tcInfo,
                string amount,
                string payMethod,
                string payTimes,
                string job,
                string salesDay,
                string auxInfo,
                string signRequirement) {

            // The map here holds the GetHeader fields and the session id before it is posted to
            // the flow-state endpoint.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FLOWSTATE_EMV);
        }

        /// <summary>
        /// <para>機能　：端末拒否時取引状態保存通信(EMV)を行う</para>
        /// <para>引数　：aacInfo			ICカード情報(AAC)</para>
        /// <para>引数　：receiptNum		伝票番号</para>
        /// <para>引数　：amount			決済金額</para>
        /// </summary>
        /// <param name="job">処理区分（EMV:"6"）</param>
        /// <param name="signRequirement">署名要求（0:不要 1:必要）</param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithOfflineDecline(
                string aacInfo,
                string receiptNum,
                string amount,
                string job,
                string signRequirement) {

            // The offline decline uses the same key layout as the online decline below: header,
            // session, cryptogram, receipt number, amount, job and signature requirement.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            // The AAC data goes under TC_INFO, the same key the online approval uses for its TC,
            // so one key carries whichever cryptogram the card produced.
            reqParam[HttpPawConstant.TC_INFO] = aacInfo;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.JOB] = job;
            // signRequirement is forwarded without any check of its value.
            reqParam[HttpPawConstant.SIGN_REQUIREMENT] = signRequirement;

            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FLOWSTATE_EMV);
        }


        /// <summary>
        /// <para>機能　　：ネットワーク通信成功、オンライン拒否時取引状態保存通信(EMV)を行う</para>
        /// <para>引数　　：aac_info			ICカード情報（AAC）</para>
        /// <para>引数　　：receipt_num		伝票番号</para>
        /// <para>引数　　：amount			決済金額</para>
        /// <para>引数　　：signRequirement	署名要求（0:不要 1:必要）</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="aacInfo"></param>
        /// <param name="receiptNum"></param>
        /// <param name="amount"></param>
        /// <param name="job"></param>
        /// <param name="signRequirement"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithOnlineSuccessDecline(
                string aacInfo,
                string receiptNum,
                string amount,
                string job,
                string signRequirement) {


            // The online decline builds exactly the same map as the offline decline, so the
            // caller's job value is what tells the two requests apart.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            // As with the offline decline, the AAC data is sent under TC_INFO.
            reqParam[HttpPawConstant.TC_INFO] = aacInfo;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.JOB] = job;
            reqParam[HttpPawConstant.SIGN_REQUIREMENT] = signRequirement;

            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FLOWSTATE_EMV);
        }

        /// <summary>
        /// サイバー保存署名要求通信を行う
        /// </summary>
        /// <param name="receiptNum"></param>
        /// <param name="signData"></param>
        /// <param name="fileExtension"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithSaveSigh(
                string receiptNum,
                byte[] signData,
                string fileExtension) {

            // Header, session and receipt number are always sent, while the signature entries are
            // added only when data is present.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;

            // When signData is null, neither SIGN_DATA nor FILE_EXTENSION is added, and the
            // request still goes out with just the receipt number. An empty array is not null, so
            // it is sent as an empty Base64 string.
            if (signData != null) {
                // The raw bytes are Base64-encoded into text for the map, and every 3 bytes become
                // 4 characters. For example, the bytes 01 02 03 become "AQID".
                reqParam[HttpPawConstant.SIGN_DATA] = Convert.ToBase64String(signData);
                // The extension is sent only together with the image data and is not checked.
                reqParam[HttpPawConstant.FILE_EXTENSION] = fileExtension;
            }

            // The request is posted to URL_COMMIT_BY_SIGN_EMV.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_COMMIT_BY_SIGN_EMV);
        }
        
        /// <summary>
        /// <para>機能　：ネットワーク通信失敗、端末承認取消通信(EMV)を行う</para>
        /// <para>引数　：aacInfo			ICカード情報(AAC)</para>
        /// <para>引数　：termTranID		端末取引ＩＤ</para>
        /// <param name="job">処理区分</param>
        /// <param name="signRequirement">署名要求</param>
        /// </summary>
        /// <param name="aacInfo"></param>
        /// <param name="termTranID"></param>
        /// <param name="amount"></param>
        /// <param name="job"></param>
        /// <param name="signRequirement"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithOnlineFailureDecline(
                string aacInfo,
                string termTranID,
                string amount,
                string job,
                string signRequirement) {

            // This decline carries the same keys as the other declines, but it identifies the
            // transaction by the terminal transaction id.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;

            reqParam[HttpPawConstant.TC_INFO] = aacInfo;
            reqParam[HttpPawConstant.TERM_TRAN_ID] = termTranID;
            // RECEIPT_NUM is included but always empty; the transaction is referred to through the
            // TERM_TRAN_ID set above.
            reqParam[HttpPawConstant.RECEIPT_NUM] = string.Empty;
			reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.JOB] = job;
            reqParam[HttpPawConstant.SIGN_REQUIREMENT] = signRequirement;

            // The request goes to the same flow-state endpoint as the other approval and decline
            // saves.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FLOWSTATE_EMV);
        }

        /// <summary>
        /// <para>機能　：処理中断(障害)EMVを行う</para>
        /// <para>引数　：cardType			カード種類</para>
        /// <para>引数　：job				ジョブ</para>
        /// <para>引数　：amount				オーソリ金額</para>
        /// <para>引数　：aacInfo			ICカード情報(AAC)</para>
        /// <para>引数　：termTranID			端末取引ID</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="cardType"></param>
        /// <param name="job"></param>
        /// <param name="amount"></param>
        /// <param name="aacInfo"></param>
        /// <param name="termTranId"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithFault(
                string cardType,
                string job,
                string amount,
                string aacInfo,
                string termTranId) {

            // Header, session, amount, job and terminal transaction id are always sent with the
            // fault request.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.JOB] = job;
            reqParam[HttpPawConstant.TERM_TRAN_ID] = termTranId;

            // cardType must be non-null because Equals is called on it. The AAC entry is added
            // only for IC cards, so for any other type aacInfo is not used and AAC_INFO is absent.
            if (cardType.Equals(MPIConstant.CARDTYPE_IC)) {
                // This request uses the AAC_INFO key, whereas the decline saves put their AAC data
                // under TC_INFO.
                reqParam[HttpPawConstant.AAC_INFO] = aacInfo;
            }

            // The request is posted to URL_FAULT_EMV.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_FAULT_EMV);
        }

        /// <summary>
        /// <para>機能　　：メール送信通信(EMV)を行う</para>
        /// <para>引数　　：toAddress	宛先アドレス</para>
        /// <para>引数　　：title		件名</para>
        /// <para>引数　　：mailBody	本文</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="toAddress"></param>
        /// <param name="title"></param>
        /// <param name="mailBody"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithSendMail(
                 string toAddress, string title, string mailBody) {

            // The mail request is built from the full header plus the recipient, subject and body.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.BRAND_CD] = PawAppDelegate.BrandCd;
            // Address, title and body are passed unchanged, with no format check or encoding here.
            reqParam[HttpPawConstant.TO_ADDRESS] = toAddress;
            reqParam[HttpPawConstant.TITLE] = title;
            reqParam[HttpPawConstant.MAIL_BODY] = mailBody;

            // The request is posted to URL_SEND_MAIL.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_SEND_MAIL);
        }

        /// <summary>
        /// <para>機能　：売上データの取得通信を行う</para>
        /// <para>引数　：startDate		処理対象期間(開始)</para>
        /// <para>引数　：endDate		処理対象期間(終了)</para>
        /// <para>引数　：receiptNum			伝票番号</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <param name="receiptNum"></param>
        /// <param name="tranClass"></param>
        /// <param name="icFlg"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithGetPayData(
                string startDate, string endDate, string receiptNum, string tranClass, string icFlg) {

            // The sales-data query carries the full header, session, date range and receipt
            // number, plus an IC flag when one is given.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            // Start and end dates are forwarded as strings in whatever format the caller uses;
            // this method does no parsing or ordering check.
            reqParam[HttpPawConstant.START_DATE] = startDate;
            reqParam[HttpPawConstant.END_DATE] = endDate;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            // A null or empty icFlg leaves IC_FLG out entirely rather than sending an empty value.
            if (!String.IsNullOrEmpty(icFlg)) {
                reqParam[HttpPawConstant.IC_FLG] = icFlg;
            }

            // The endpoint depends on tranClass, while the parameter map is the same for every
            // class.
            PawAPINames pawApiName;
            // A null or unrecognised tranClass matches no case and falls to the default, so it is
            // treated as a card query. For example, "" selects URL_GET_PAYCARD_DATA_CPT.
            switch (tranClass) {
                //カード
                case HttpPawConstant.TRAN_CLASS_CARD:
                    pawApiName = PawAPINames.URL_GET_PAYCARD_DATA_CPT;
                    break;
                //デジタルマネー
                case HttpPawConstant.TRAN_CLASS_DIGITAL:
                    // Only TRAN_CLASS_DIGITAL selects the digital money data endpoint.
                    pawApiName = PawAPINames.URL_GET_PAY_DIGITAL_MONEY_DATA_DMPT;
                    break;
                default:
                    pawApiName = PawAPINames.URL_GET_PAYCARD_DATA_CPT;
                    break;
            }

            // The endpoint chosen by the switch takes the place of the fixed identifier the other
            // methods pass.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    pawApiName);
        }

        /// <summary>
        /// <para>機能　：未確定データの取得通信を行う</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <param name="receiptNum"></param>
        /// <param name="orderId"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithGetCommitPayData(
     string startDate, string endDate, string receiptNum, string orderId) {

            // The uncommitted-data query is like the sales query, but COMMIT_STATUS is fixed and
            // the receipt number and order id are optional filters.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            // COMMIT_STATUS is always COMMIT_STATUS_COMMIT, so callers cannot choose another
            // status through this method.
            reqParam[HttpPawConstant.COMMIT_STATUS] = HttpPawConstant.COMMIT_STATUS_COMMIT;
            reqParam[HttpPawConstant.START_DATE] = startDate;
            reqParam[HttpPawConstant.END_DATE] = endDate;

            // The receipt number is added only when non-empty, so a null or "" value leaves the
            // filter out.
            if (!String.IsNullOrEmpty(receiptNum)) {
                reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            }
            if (!String.IsNullOrEmpty(orderId)) {
                // A non-empty order id is sent under TERM_TRAN_ID with ORDER_ID_PREFIX placed in
                // front of it. A null or empty id adds nothing.
                reqParam[HttpPawConstant.TERM_TRAN_ID] = HttpPawConstant.ORDER_ID_PREFIX + orderId;
            }

            // This query uses the same endpoint as the card branch of the sales query.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_GET_PAYCARD_DATA_CPT);
        }

        /// <summary>
        /// <para>機能　：売上票再送信通信を行う</para>
        /// <para>引数　：receiptNum		伝票番号</para>
        /// <param name="job">ジョブ(処理区分)</param>
        /// <param name="receiptCount">作成枚数</param>
        /// </summary>
        /// <param name="receiptNum"></param>
        /// <param name="job"></param>
        /// <param name="receiptCount"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithGetSendReceiptMail(
                string receiptNum, string job, string receiptCount) {

            // The receipt resend request carries the header, session, receipt number, job and copy
            // count.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
			// MAIL_ADDRESS is always sent as an empty string, since this method has no address
			// parameter.
			reqParam[HttpPawConstant.MAIL_ADDRESS] = string.Empty;
            reqParam[HttpPawConstant.JOB] = job;
            // receiptCount is a string and goes through unchanged, so the caller formats the
            // number, for example "2".
            reqParam[HttpPawConstant.RECEIPT_COUNT] = receiptCount;

            // The request is posted to URL_SEND_RECEIPT_MAIL_CPT.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_SEND_RECEIPT_MAIL_CPT);
        }

        /// <summary>
        /// <para>機能　：デジタルマネー決済(ID-R決済)を実施する</para>
        /// <para>引数　：job			分散メッセージID</para>
        /// <para>引数　：amount		金額</para>
        /// <para>引数　：termTranID	端末取引ID</para>
        /// <para>引数　：digitalMoney	デジタルマネー決済方法</para>
        /// <para>引数　：receiptNum			伝票番号</para>
        /// <para>引数　：termErrCd	端末処理結果</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="job"></param>
        /// <param name="amount"></param>
        /// <param name="termTranID"></param>
        /// <param name="digitalMoneyType"></param>
        /// <param name="receiptNum"></param>
        /// <param name="termErrCd"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithPayDigitalMoney(
                                        string job,
                                        string amount,
                                        string termTranID,
                                        string digitalMoneyType,
                                        string receiptNum,
                                        string termErrCd,
                                        string shopSlipNo) {

            // The digital money payment carries the header and session, then the caller's job,
            // amount, transaction id, money type, receipt number, terminal result code and shop
            // slip number.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.JOB] = job;
            reqParam[HttpPawConstant.AMOUNT] = amount;
            reqParam[HttpPawConstant.TERM_TRAN_ID] = termTranID;
            reqParam[HttpPawConstant.DIGITAL_MONEY_TYPE] = digitalMoneyType;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            // The terminal's own processing result is sent in the same request as the payment
            // data.
            reqParam[HttpPawConstant.TERM_ERR_CD] = termErrCd;
            reqParam[HttpPawConstant.SHOP_SLIP_NO] = shopSlipNo;

            // The request is posted to URL_PAY_DIGITAL_MONEY_DMPT, separate from the card payment
            // endpoint.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_PAY_DIGITAL_MONEY_DMPT);
        }

        /// <summary>
        /// <para>機能　：日次売上データの取得通信を行う</para>
        /// <para>引数　：startDate		処理対象期間(開始)</para>
        /// <para>引数　：endDate		処理対象期間(終了)</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <param name="tranClass"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithDailySales(
                                        string startDate, string endDate, string tranClass) {

            // The daily sales query carries the header, the session and the date range only.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.START_DATE] = startDate;
            reqParam[HttpPawConstant.END_DATE] = endDate;

            PawAPINames pawApiName;
            // The endpoint is chosen by the same rule as in the sales-data query.
            // TRAN_CLASS_DIGITAL picks the digital money endpoint, and card, null or any other
            // value picks the card endpoint.
            switch (tranClass) {
                //カード
                case HttpPawConstant.TRAN_CLASS_CARD:
                    pawApiName = PawAPINames.URL_GET_DAILY_CARD_SALES_CPT;
                    break;
                //デジタルマネー
                case HttpPawConstant.TRAN_CLASS_DIGITAL:
                    pawApiName = PawAPINames.URL_GET_DAILY_DIGITAL_MONEY_SALES_CPT;
                    break;
                default:
                    pawApiName = PawAPINames.URL_GET_DAILY_CARD_SALES_CPT;
                    break;
            }

            // The chosen endpoint is passed along with the shared base URL.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    pawApiName);
        }

        /// <summary>
        /// <para>機能　：取引結果照会通信を行う</para>
        /// <para>引数　：startDate		処理対象期間(開始)</para>
        /// <para>引数　：endDate		処理対象期間(終了)</para>
        /// <para>引数　：status			案件状態</para>
        /// <para>引数　：receiptNum			伝票番号</para>
        /// <para>引数　：amountMin	決済金額(最小値)</para>
        /// <para>引数　：amountMax	決済金額(最大値)</para>
        /// <para>引数　：autoCharge	自動課金判別</para>
        /// <para>引数　：tranType	取引種別</para>
        /// <para>引数　：tranClass	取引区分</para>
        /// <para>引数　：commitStatus	確定ステータス</para>
        /// <para>引数　：receiptStatus 伝票ステータス</para>
        /// <para>戻り値　：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <param name="status"></param>
        /// <param name="receiptNum"></param>
        /// <param name="amountMin"></param>
        /// <param name="amountMax"></param>
        /// <param name="autoCharge"></param>
        /// <param name="tranType"></param>
        /// <param name="tranClass"></param>
        /// <param name="commitStatus"></param>
        /// <param name="receiptStatus"></param>
        /// <param name="acRemarks"></param>
        /// <param name="job"></param>
        /// <param name="shopslipno"></param>
        /// <returns></returns>
        public static HttpCommunicationEx HttpCommunicationWithGetTranData(
                                        string startDate,
                                        string endDate,
                                        string status,
                                        string receiptNum,
                                        string amountMin,
                                        string amountMax,
                                        string autoCharge,
                                        string tranType,
                                        string tranClass,
                                        string commitStatus,
                                        string receiptStatus,
                                        string acRemarks,
                                        String job,
                                        string shopslipno) {

            // The transaction lookup carries the full header and session, and then every filter
            // argument is added whether or not it is empty.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.START_DATE] = startDate;
            reqParam[HttpPawConstant.END_DATE] = endDate;
            reqParam[HttpPawConstant.STATUS] = status;
            reqParam[HttpPawConstant.RECEIPT_NUM] = receiptNum;
            // Minimum and maximum amounts are sent as given; this method does not compare them.
            reqParam[HttpPawConstant.AMONT_MIN] = amountMin;
            reqParam[HttpPawConstant.AMONT_MAX] = amountMax;
            // The autoCharge filter reuses the CONTINUOUS_CHARGE_FLG key, the same key the payment
            // requests set to mark a recurring charge.
            reqParam[HttpPawConstant.CONTINUOUS_CHARGE_FLG] = autoCharge;
            reqParam[HttpPawConstant.TRAN_TYPE] = tranType;
            reqParam[HttpPawConstant.TRAN_CLASS] = tranClass;
            reqParam[HttpPawConstant.COMMIT_STATUS] = commitStatus;
            reqParam[HttpPawConstant.RECEIPT_STATUS] = receiptStatus;
            reqParam[HttpPawConstant.AC_REMARKS] = acRemarks;
            reqParam[HttpPawConstant.JOB] = job;

            // The shop slip number filter is added whenever ShopSlipNoFlg differs from
            // SHOP_SLIP_NO_FLG_OFF, including when the flag is null. Only the exact OFF value
            // leaves it out.
            if (PawAppDelegate.ShopSlipNoFlg != HttpPawConstant.SHOP_SLIP_NO_FLG_OFF)
                reqParam[HttpPawConstant.SHOP_SLIP_NO] = shopslipno;

            // The request is posted to URL_GET_TRAN_DATA_CPT.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_GET_TRAN_DATA_CPT);
        }

        /// <summary>
        /// <para>機能　：設定取得通信を行う</para>
        /// <para>戻り値：HttpCommunicationEx　HTTP通信共通処理</para>
        /// </summary>
        /// <param name="keys">取得対象の設定</param>
        /// <returns>HTTP通信共通処理</returns>
        public static HttpCommunicationEx HttpCommunicationWithGetShopSettingsData(String keys) {
            // The settings query carries the header, the session, the fixed service code and the
            // requested keys.
            Dictionary<String, String> reqParam = GetHeader();
            reqParam[HttpPawConstant.TERM_CD] = PawAppDelegate.TermCd;
            reqParam[HttpPawConstant.CERTIFICATION_CD] = PawAppDelegate.CertificationCd;
            reqParam[HttpPawConstant.TERM_SERIAL_CD] = PawAppDelegate.TermSerialCd;
            reqParam[HttpPawConstant.SESSION_ID] = AppDelegate.SessionId;
            reqParam[HttpPawConstant.SERVICE_CD] = HttpPawConstant.SERVICE_CD;
            // keys is a single string passed whole, so joining several setting names into it is up
            // to the caller.
            reqParam[HttpPawConstant.SETTING_KEYS] = keys;

            // The request is posted to URL_GET_SHOP_SETTINGS_CPT.
            return HttpCommunicationEx.httpCommunicationExWithURL(
                                                    PawAppDelegate.FrameworkURL,
                                                    reqParam,
                                                    PawAPINames.URL_GET_SHOP_SETTINGS_CPT);
        }

    }
}
