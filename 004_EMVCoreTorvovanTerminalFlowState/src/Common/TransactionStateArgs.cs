/*
 * Carries the state of one card transaction as it passes between flow states. It holds terminal
 * data, amount and location, card and payment choices, first and second application cryptogram
 * data, online result flags, fallback and signature flags, and recurring-billing details. The
 * clear methods form a chain: ClearPayment calls ClearTransaction, which calls ClearForward, which
 * calls ClearFirstGenerateAC, which calls ClearSecondGenerateAC. Each method resets its own fields
 * first, so every wider clear also does all the narrower ones. AuxInfo encodes location and card
 * input mode as a UTF-8 comma-separated string.
 */
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System.Collections;
using System.Collections.Generic;
using System.Text;

namespace EMVCore.TorvovanTerminal.FlowState.Common
{
    public class TransactionStateArgs
    {
        /// <summary>
        /// The clear methods reset only amount and the fields handled from ClearTransaction
        /// downward. Terminal identity, location, input mode, GUIDs, options, card type, fallback
        /// eligibility and all recurring fields survive every clear.
        /// </summary>
        private string terminalIdentify;
        private string terminalSerial;
        /// <summary>
        /// One storage slot shared by Amount and InitialCost, so a write through either property
        /// changes both; only ClearPayment sets it back to 0.
        /// </summary>
        private ulong amount;
        private float latitude;
        private float longitude;
        private string cardInputMode;
        private string receiptNum;
        private string transactionGUID;
        private string orderIdGUID;
        private bool usePayId;
        private string opt1;
        private string opt2;
        private string opt3;
        private string opt4;
        private string opt5;
        private string payId;
        private string processDay;
        private string holderName;
        private bool canFallback;
        private string shopSlipNo;
        /// <summary>
        /// Exposed through eTrack2 and set to null by ClearForward.
        /// </summary>
        private byte[] encryptedTrack2;
        private Hashtable forward;
        private string selectedPayMethod;
        private string selectedPayTimes;
        private CardTypes cardType;
        private Dictionary<string, string> auth;
        private long dateDiff;
        private byte[] startTransaction;
        /// <summary>
        /// Cryptogram tags are single bytes, and 0 is the value left after a clear.
        /// </summary>
        private byte firstACTag;
        private byte[] firstAC;
        private byte secondACTag;
        private byte[] secondAC;
        private bool onlineSuccess;
        private bool onlineFailure;
        private bool onlineAbort;
        private bool isFallback;
        private bool showFallbackMsg;
        private bool needsSign;
        private bool isRecurring;
        private string authMode;
        private string preAuthMode;
        private string memberNameKana;
        private string memberName;
        private uint recurringAmount;
        private string firstBillingDate;
        private int billingInterval;
        private string billingUnit;
        private int billingCount;
        private string billingCountUnit;
        private string recurringID;
        private string recurringStopDate;
        private string remarks;
        private string useReceipt;
        private string memberTel;
        private string memberMail;
        private string expiryDate;

        public string TerminalIdentify
        {
            get
            {
                return terminalIdentify;
            }
            set
            {
                terminalIdentify = value;
            }
        }

        public string TerminalSerial
        {
            get
            {
                return terminalSerial;
            }
            set
            {
                terminalSerial = value;
            }
        }

        /// <summary>
        /// Reads and writes the same field as InitialCost.
        /// </summary>
        public ulong Amount
        {
            get
            {
                return amount;
            }
            set
            {
                amount = value;
            }
        }

        /// <summary>
        /// Used with Longitude as the first two values written by AuxInfo.
        /// </summary>
        public float Latitude
        {
            get
            {
                return latitude;
            }
            set
            {
                latitude = value;
            }
        }

        public float Longitude
        {
            get
            {
                return longitude;
            }
            set
            {
                longitude = value;
            }
        }

        /// <summary>
        /// AuxInfo writes a null or empty value here as an empty third field.
        /// </summary>
        public string CardInputMode
        {
            get
            {
                return cardInputMode;
            }
            set
            {
                cardInputMode = value;
            }
        }

        public string ReceiptNum
        {
            get
            {
                return receiptNum;
            }
            set
            {
                receiptNum = value;
            }
        }

        public string PayId
        {
            get
            {
                return payId;
            }
            set
            {
                payId = value;
            }
        }

        public bool UsePayId
        {
            get
            {
                return usePayId;
            }
            set
            {
                usePayId = value;
            }
        }

        public string Opt1
        {
            get
            {
                return opt1;
            }
            set
            {
                opt1 = value;
            }
        }

        public string Opt2
        {
            get
            {
                return opt2;
            }
            set
            {
                opt2 = value;
            }
        }

        public string Opt3
        {
            get
            {
                return opt3;
            }
            set
            {
                opt3 = value;
            }
        }

        public string Opt4
        {
            get
            {
                return opt4;
            }
            set
            {
                opt4 = value;
            }
        }

        public string Opt5
        {
            get
            {
                return opt5;
            }
            set
            {
                opt5 = value;
            }
        }

        public string TransactionGUID
        {
            get
            {
                return transactionGUID;
            }
            set
            {
                transactionGUID = value;
            }
        }

        public string OrderIdGUID
        {
            get
            {
                return orderIdGUID;
            }
            set
            {
                orderIdGUID = value;
            }
        }

        public string ProcessDay
        {
            get
            {
                return processDay;
            }
            set
            {
                processDay = value;
            }
        }

        public string HolderName
        {
            get
            {
                return holderName;
            }
            set
            {
                holderName = value;
            }
        }

        /// <summary>
        /// No clear method resets this eligibility flag, so it persists across ClearPayment.
        /// </summary>
        public bool CanFallback
        {
            get
            {
                return canFallback;
            }
            set
            {
                canFallback = value;
            }
        }

        public string ShopSlipNo
        {
            get
            {
                return shopSlipNo;
            }
            set
            {
                shopSlipNo = value;
            }
        }

        /// <summary>
        /// Backed by encryptedTrack2. The array is stored and returned by reference, so later
        /// changes to the caller's array show through this property.
        /// </summary>
        public byte[] eTrack2
        {
            get
            {
                return encryptedTrack2;
            }
            set
            {
                encryptedTrack2 = value;
            }
        }

        /// <summary>
        /// A non-generic Hashtable, stored by reference and set to null by ClearForward, so readers
        /// must allow null after a clear.
        /// </summary>
        public Hashtable Forward
        {
            get
            {
                return forward;
            }
            set
            {
                forward = value;
            }
        }

        public string SelectedPayMethod
        {
            get
            {
                return selectedPayMethod;
            }
            set
            {
                selectedPayMethod = value;
            }
        }

        public string SelectedPayTimes
        {
            get
            {
                return selectedPayTimes;
            }
            set
            {
                selectedPayTimes = value;
            }
        }

        /// <summary>
        /// Defaults to None, value 0, in a new instance; no clear method resets it.
        /// </summary>
        public CardTypes CardType
        {
            get
            {
                return cardType;
            }
            set
            {
                cardType = value;
            }
        }

        /// <summary>
        /// Set to null by ClearFirstGenerateAC, so it goes together with the first cryptogram and
        /// the online flags.
        /// </summary>
        public Dictionary<string, string> Auth
        {
            get
            {
                return auth;
            }
            set
            {
                auth = value;
            }
        }

        public long DateDiff
        {
            get
            {
                return dateDiff;
            }
            set
            {
                dateDiff = value;
            }
        }

        /// <summary>
        /// Cleared by ClearTransaction, not by ClearForward or the cryptogram clears, so it
        /// survives a cryptogram reset.
        /// </summary>
        public byte[] StartTransaction
        {
            get
            {
                return startTransaction;
            }
            set
            {
                startTransaction = value;
            }
        }

        /// <summary>
        /// Paired with FirstAC; ClearFirstGenerateAC resets the tag to 0 and the data to null
        /// together.
        /// </summary>
        public byte FirstACTag
        {
            get
            {
                return firstACTag;
            }
            set
            {
                firstACTag = value;
            }
        }

        public byte[] FirstAC
        {
            get
            {
                return firstAC;
            }
            set
            {
                firstAC = value;
            }
        }

        /// <summary>
        /// Paired with SecondAC; ClearSecondGenerateAC resets both, and it also runs whenever the
        /// first cryptogram is cleared.
        /// </summary>
        public byte SecondACTag
        {
            get
            {
                return secondACTag;
            }
            set
            {
                secondACTag = value;
            }
        }

        public byte[] SecondAC
        {
            get
            {
                return secondAC;
            }
            set
            {
                secondAC = value;
            }
        }

        /// <summary>
        /// Shares its field with the read-only IsOnlineSuccess, so both always report the same
        /// value.
        /// </summary>
        public bool OnlineSuccess
        {
            get
            {
                return onlineSuccess;
            }
            set
            {
                onlineSuccess = value;
            }
        }

        /// <summary>
        /// A getter-only view of onlineSuccess, with no field of its own.
        /// </summary>
        public bool IsOnlineSuccess
        {
            get { return onlineSuccess; }
        }

        public bool OnlineFailure
        {
            get
            {
                return onlineFailure;
            }
            set
            {
                onlineFailure = value;
            }
        }

        /// <summary>
        /// A getter-only view of onlineFailure, always equal to OnlineFailure.
        /// </summary>
        public bool IsOnlineFailure
        {
            get { return onlineFailure; }
        }

        public bool OnlineAbort
        {
            get
            {
                return onlineAbort;
            }
            set
            {
                onlineAbort = value;
            }
        }

        /// <summary>
        /// Read-only mirror of OnlineAbort. After a clear it returns false.
        /// </summary>
        public bool IsOnlineAbort
        {
            get { return onlineAbort; }
        }

        /// <summary>
        /// Unlike IsOnlineSuccess, this is a settable property with its own field. No clear method
        /// resets it, while ShowFallbackMsg is reset by ClearTransaction.
        /// </summary>
        public bool IsFallback
        {
            get
            {
                return isFallback;
            }
            set
            {
                isFallback = value;
            }
        }

        public bool ShowFallbackMsg
        {
            get
            {
                return showFallbackMsg;
            }
            set
            {
                showFallbackMsg = value;
            }
        }

        /// <summary>
        /// A getter-only view of showFallbackMsg, always equal to ShowFallbackMsg.
        /// </summary>
        public bool IsShowFallbackMsg
        {
            get { return showFallbackMsg; }
        }

        /// <summary>
        /// Reset to false by ClearTransaction and by anything that calls it.
        /// </summary>
        public bool NeedsSign
        {
            get
            {
                return needsSign;
            }
            set
            {
                needsSign = value;
            }
        }

        public string AuthMode
        {
            get
            {
                return authMode;
            }
            set
            {
                authMode = value;
            }
        }

        public string PreAuthMode
        {
            get
            {
                return preAuthMode;
            }
            set
            {
                preAuthMode = value;
            }
        }

        public bool IsRecurring
        {
            get
            {
                return isRecurring;
            }
            set
            {
                isRecurring = value;
            }
        }

        public string MemberNameKana
        {
            get
            {
                return memberNameKana;
            }
            set
            {
                memberNameKana = value;
            }
        }

        public string MemberName
        {
            get
            {
                return memberName;
            }
            set
            {
                memberName = value;
            }
        }

        /// <summary>
        /// An alias for Amount: it reads and writes the same amount field, so setting one
        /// overwrites the other.
        /// </summary>
        public ulong InitialCost
        {
            get
            {
                return amount;
            }
            set
            {
                amount = value;
            }
        }

        /// <summary>
        /// A separate uint field, independent of Amount and InitialCost, and untouched by the clear
        /// methods.
        /// </summary>
        public uint RecurringAmount
        {
            get
            {
                return recurringAmount;
            }
            set
            {
                recurringAmount = value;
            }
        }

        public string FirstBillingDate
        {
            get
            {
                return firstBillingDate;
            }
            set
            {
                firstBillingDate = value;
            }
        }

        public int BillingInterval
        {
            get
            {
                return billingInterval;
            }
            set
            {
                billingInterval = value;
            }
        }

        public string BillingUnit
        {
            get
            {
                return billingUnit;
            }
            set
            {
                billingUnit = value;
            }
        }

        public int BillingCount
        {
            get
            {
                return billingCount;
            }
            set
            {
                billingCount = value;
            }
        }

        public string BillingCountUnit
        {
            get
            {
                return billingCountUnit;
            }
            set
            {
                billingCountUnit = value;
            }
        }

        public string RecurringID
        {
            get
            {
                return recurringID;
            }
            set
            {
                recurringID = value;
            }
        }

        public string RecurringStopDate
        {
            get
            {
                return recurringStopDate;
            }
            set
            {
                recurringStopDate = value;
            }
        }

        public string Remarks
        {
            get
            {
                return remarks;
            }
            set
            {
                remarks = value;
            }
        }

        public string UseReceipt
        {
            get
            {
                return useReceipt;
            }
            set
            {
                useReceipt = value;
            }
        }

        public string MemberTel
        {
            get
            {
                return memberTel;
            }
            set
            {
                memberTel = value;
            }
        }

        public string MemberMail
        {
            get
            {
                return memberMail;
            }
            set
            {
                memberMail = value;
            }
        }

        public string ExpiryDate
        {
            get
            {
                return expiryDate;
            }
            set
            {
                expiryDate = value;
            }
        }

        /// <summary>
        /// 支払いデータ削除
        /// </summary>
        public void ClearPayment()
        {
            // Only this method zeroes amount; calling ClearTransaction or a narrower clear
            // directly keeps the amount.
            amount = 0;
            ClearTransaction();
        }

        /// <summary>
        /// 取引データ削除
        /// </summary>
        public void ClearTransaction()
        {
            // Only the message flag is cleared here; isFallback and canFallback keep their values.
            needsSign = false;
            startTransaction = null;
            holderName = null;
            showFallbackMsg = false;
            // Clearing transaction data always goes on to clear forward data and both cryptograms.
            ClearForward();
        }

        /// <summary>
        /// フォワードデータ削除
        /// </summary>
        public void ClearForward()
        {
            // The forwarded card data and the payment selections go together, so a cleared track
            // is never left beside a stale method or times choice.
            encryptedTrack2 = null;
            forward = null;
            selectedPayMethod = null;
            selectedPayTimes = null;
            // Because of this call, clearing forward data also discards both cryptograms and the
            // online result flags.
            ClearFirstGenerateAC();
        }

        /// <summary>
        /// 第1アプリケーション暗号クリア
        /// </summary>
        public void ClearFirstGenerateAC()
        {
            // The authorization data is dropped together with the first cryptogram, so Auth is
            // null afterwards.
            auth = null;
            onlineSuccess = false;
            onlineFailure = false;
            // Set to false, like the other online flags.
            onlineAbort = false;
            firstACTag = 0;
            firstAC = null;
            // The second cryptogram never outlives the first: it is cleared every time the first
            // is.
            ClearSecondGenerateAC();
        }

        /// <summary>
        /// 第2アプリケーション暗号クリア
        /// </summary>
        public void ClearSecondGenerateAC()
        {
            // Can be called on its own to discard only the second cryptogram, keeping the first
            // cryptogram, auth and online flags.
            secondACTag = 0;
            secondAC = null;
        }

        /// <summary>
        /// 付加情報生成
        /// </summary>
        public byte[] AuxInfo()
        {
            StringBuilder sb = new StringBuilder();
            // Writes latitude, longitude and mode separated by commas. A null or empty mode leaves
            // a trailing comma: 35.5, 139.25 and null give "35.5,139.25," under a culture with '.'
            // as its decimal separator. No format provider is passed, so the floats use the
            // current culture.
            sb.AppendFormat("{0},{1},{2}", latitude, longitude, string.IsNullOrEmpty(cardInputMode) ? string.Empty : cardInputMode);
            // The string is encoded as UTF-8, so a non-ASCII character in the mode takes more than
            // one byte of the result.
            return Encoding.UTF8.GetBytes(sb.ToString());
        }

        /// <summary>
        /// カード種類
        /// </summary>
        public enum CardTypes : uint
        {
            /// <summary>
            /// 未定
            /// </summary>
            None = 0,
            /// <summary>
            /// IC-IC
            /// </summary>
            IC_IC = 1,
            /// <summary>
            /// IC-MS
            /// </summary>
            IC_MS = 2,
            /// <summary>
            /// MS-IC
            /// </summary>
            MS_IC = 3,
            /// <summary>
            /// MS-MS
            /// </summary>
            MS_MS = 4
        }
    }
}
