// Stand-in for the OPOS CAT payment terminal (the card terminal together with its control and
// service objects), which this machine does not have. The card wrappers (AxOposCAT_FenradorCO,
// AxOposCAT_SO, AxOposCAT_CCO) find it without COM: each asks Microsoft.VisualBasic's CreateObject
// for its control's CLSID, which Mono matches against the [ProgId] of the classes below.
// It answers the calls the payment screens make from the amounts and options they set, keeps a
// journal of its sales for voids and the daily total, and raises OutputCompleteEvent / ErrorEvent
// through the _IOPOSCATEvents sink the wrapper advises on its connection point. Members the
// screens do not use return defaults or throw NotImplementedException.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace CatTerminal
{
    /// <summary>Terminal behind AxOposCAT_FenradorCO.AxOPOSCAT_FENRADOR.</summary>
    [ProgId("{bcd90052-b81e-11d2-ab74-0040054c3719}")]
    [ClassInterface(ClassInterfaceType.None)]
    public class Terminal : OposCAT_FenradorCO.IOposCAT_CO_FENRADOR_API, OposCAT_SO.IOPOSCAT_IXROLIX, AxOposCAT_CCO.IOPOSCAT, IConnectionPointContainer, IConnectionPoint
    {
        // OPOS result codes and values used here.
        const int SUCCESS = 0, E_CLOSED = 101, E_NOTCLAIMED = 103, E_ILLEGAL = 106, E_BUSY = 113, E_EXTENDED = 114;
        const int S_CLOSED = 1, S_IDLE = 2, S_BUSY = 3, EL_OUTPUT = 1, ER_RETRY = 11;
        const int SALES = 10, VOID = 20, REFUND = 30, PRESALES = 60;

        /// <summary>Largest amount (amount + tax/others) the terminal accepts; more is refused with extended code 1050.</summary>
        public static decimal MaxAmount = 9999999m;

        /// <summary>
        /// Set by the caller to leave the next sale unfinished (処理未了: the card left the reader before
        /// the terminal confirmed it), with this detail code (801-803). The terminal then records no
        /// sale and answers with ErrorEvent 114, this code as extended code and Errorcodedetail
        /// "TF" + transaction type + "-" + code. Cleared once used; 0 (the default) never does so.
        /// </summary>
        public static int Unfinished;

        class Entry { public int Slip; public decimal Amount; public bool Voided; }
        // The terminal's journal, shared by every wrapper of this process.
        static readonly List<Entry> journal = new List<Entry>();
        static int lastSlip;

        readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
        readonly Dictionary<string, string> parameters = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        int lastCookie, lastOutputID;

        public int Open(string DeviceName)
        {
            if (State > S_CLOSED) return R(E_ILLEGAL);
            this.DeviceName = TerminalID = DeviceName;
            State = S_IDLE;
            return R(SUCCESS);
        }
        public int Close()
        {
            if (State <= S_CLOSED) return R(E_CLOSED);
            Claimed = DeviceEnabled = false;
            State = S_CLOSED;
            return R(SUCCESS);
        }
        public int ClaimDevice(int Timeout)
        {
            if (State <= S_CLOSED) return R(E_CLOSED);
            Claimed = true;
            return R(SUCCESS);
        }
        public int ReleaseDevice()
        {
            if (State <= S_CLOSED) return R(E_CLOSED);
            if (!Claimed) return R(E_NOTCLAIMED);
            Claimed = DeviceEnabled = false;
            return R(SUCCESS);
        }
        public int SetParameterInformation(string Name, string Value)
        {
            parameters[Name] = Value;
            return R(SUCCESS);
        }

        public int AuthorizeSales(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => Sale(SequenceNumber, Amount + TaxOthers, SALES);
        public int AuthorizePreSales(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => Sale(SequenceNumber, Amount + TaxOthers, PRESALES);
        public int AuthorizeRefund(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => Void(SequenceNumber, Amount + TaxOthers, REFUND);
        public int AuthorizeVoid(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => Void(SequenceNumber, Amount + TaxOthers, VOID);
        // Electronic money and QR take the amount from the "Amount" parameter or the Amount property.
        public int SubtractValue(int SequenceNumber, int Timeout) => Sale(SequenceNumber, ParamAmount(), SALES);
        public int CancelValue(int SequenceNumber, int Timeout) => Void(SequenceNumber, ParamAmount(), VOID);
        public int AddValue(int SequenceNumber, int Timeout) => Start(SequenceNumber, ParamAmount(), () => Complete(null, ParamAmount(), 0));
        public int ReadValue(int SequenceNumber, int Timeout) => Start(SequenceNumber, 0m, () => Complete(null, 0m, 0));

        /// <summary>Daily total: the sales of the journal that are not voided.</summary>
        public int AccessDailyLog(int SequenceNumber, int Type, int Timeout) => Start(SequenceNumber, 0m, () =>
        {
            var open = journal.Where(x => !x.Voided).ToList();
            DailyLog = open.Count + "," + open.Sum(x => x.Amount);
            Complete(null, open.Sum(x => x.Amount), 0);
        });

        int Sale(int seq, decimal amount, int type) => Start(seq, amount, () =>
        {
            if (amount > MaxAmount) { Fail(1050); return; }
            if (Unfinished != 0) { Fail(Unfinished, "TF" + type + "-" + Unfinished, "処理未了"); Unfinished = 0; return; }
            var e = new Entry { Slip = ++lastSlip, Amount = amount };
            journal.Add(e);
            Complete(e, amount, type);
        }, true);

        /// <summary>
        /// A void or refund takes the latest sale of the journal that is not voided yet and matches
        /// the slip number ("SlipNumber" parameter), the transaction number ("cancelTransactionNumber"
        /// parameter or AdditionalSecurityInformation) and the amount, where given; with no such sale
        /// the terminal answers with extended code 1060 (transaction mismatch).
        /// </summary>
        int Void(int seq, decimal amount, int type) => Start(seq, amount, () =>
        {
            int? slip = Number(Param("SlipNumber")), txn = Number(Param("cancelTransactionNumber") ?? AdditionalSecurityInformation);
            Entry e = journal.LastOrDefault(x => !x.Voided && (slip ?? x.Slip) == x.Slip && (txn ?? x.Slip) == x.Slip && (amount == 0 || x.Amount == amount));
            if (e == null) { Fail(1060); return; }
            e.Voided = true;
            Complete(e, e.Amount, type);
        });

        /// <summary>
        /// Checks the request, then answers it after the call has returned (asynchronous, as OPOS
        /// does). The handler's pErrorResponse to an ErrorEvent is not acted on.
        /// </summary>
        int Start(int seq, decimal amount, Action work, bool amountRequired = false)
        {
            if (State <= S_CLOSED) return R(E_CLOSED);
            if (!Claimed) return R(E_NOTCLAIMED);
            if (State == S_BUSY) return R(E_BUSY);
            if (amount < 0 || (amountRequired && amount == 0)) return R(E_ILLEGAL);
            SequenceNumber = seq;
            State = S_BUSY;
            var ctx = SynchronizationContext.Current;
            Action run = () => { State = S_IDLE; work(); parameters.Clear(); };
            if (ctx != null) ctx.Post(_ => run(), null); else run();
            return R(SUCCESS);
        }

        void Complete(Entry e, decimal amount, int type)
        {
            SettledAmount = amount;
            TransactionType = type;
            SlipNumber = e == null ? "" : e.Slip.ToString("D5");
            TransactionNumber = e == null ? "" : e.Slip.ToString("D8");
            ApprovalCode = e == null ? "" : e.Slip.ToString("D6");
            ProcessDate = DateTime.Now.ToString("yyyyMMdd");
            CurrentService = Param("ServiceName") ?? "";
            ResultCode = ResultCodeExtended = ErrorCode = ErrorCodeExtended = 0;
            Errorcodedetail = Message = "";
            OutputID = ++lastOutputID;
            foreach (var s in sinks.Values.ToList())
            {
                (s as OposCAT_FenradorCO._IOPOSCATEvents)?.OutputCompleteEvent(OutputID);
                (s as OposCAT_SO._IOPOSCATEvents)?.OutputCompleteEvent(OutputID);
            }
        }

        void Fail(int extended, string detail = "", string message = "")
        {
            ResultCode = ErrorCode = E_EXTENDED;
            ResultCodeExtended = ErrorCodeExtended = extended;
            Errorcodedetail = detail;
            Message = message;
            SettledAmount = 0;
            SlipNumber = TransactionNumber = ApprovalCode = "";
            foreach (var s in sinks.Values.ToList())
            {
                int response = ER_RETRY;
                (s as OposCAT_FenradorCO._IOPOSCATEvents)?.ErrorEvent(E_EXTENDED, extended, EL_OUTPUT, ref response);
                (s as OposCAT_SO._IOPOSCATEvents)?.ErrorEvent(E_EXTENDED, extended, EL_OUTPUT, ref response);
            }
        }

        int R(int code) { ResultCode = code; return code; }
        string Param(string name) => parameters.TryGetValue(name, out var v) ? NullIfEmpty(v) : null;
        static string NullIfEmpty(string s) => string.IsNullOrEmpty(s) ? null : s;
        static int? Number(string s) => int.TryParse(s, out var n) ? n : (int?)null;
        decimal ParamAmount() => decimal.TryParse(Param("Amount"), out var a) ? a : Amount;

        // Connection point: the wrapper advises its event sink here, as it would on the control.
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) => ppCP = this;
        public void GetConnectionInterface(out Guid pIID) => pIID = typeof(OposCAT_FenradorCO._IOPOSCATEvents).GUID;
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = this;
        public void Advise(object pUnkSink, out int pdwCookie) => sinks[pdwCookie = ++lastCookie] = pUnkSink;
        public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();

        // Properties the screens set or read back.
        public int State { get; set; } = S_CLOSED;
        public int OpenResult { get; set; }
        public bool Claimed { get; set; }
        public bool DeviceEnabled { get; set; }
        public bool FreezeEvents { get; set; }
        public bool CoFreezeEvents { get; set; }
        public bool AsyncMode { get; set; } = true;
        public bool TrainingMode { get; set; }
        public int ResultCode { get; set; }
        public int ResultCodeExtended { get; set; }
        public int ErrorCode { get; set; }
        public int ErrorCodeExtended { get; set; }
        public string Errorcodedetail { get; set; } = "";
        public string ResponseCode { get; set; } = "";
        public string Message { get; set; } = "";
        public int OutputID { get; set; }
        public string DeviceName { get; set; } = "";
        public string TerminalID { get; set; } = "";
        public string ComPort { get; set; } = "";
        public string TCP_Addr { get; set; } = "";
        public int TCP_PortNo { get; set; }
        public int PaymentMedia { get; set; }
        public decimal Amount { get; set; }
        public string AdditionalSecurityInformation { get; set; } = "";
        public int SequenceNumber { get; set; }
        public decimal SettledAmount { get; set; }
        public decimal Balance { get; set; }
        public int TransactionType { get; set; }
        public string TransactionNumber { get; set; } = "";
        public string SlipNumber { get; set; } = "";
        public string ApprovalCode { get; set; } = "";
        public string AccountNumber { get; set; } = "";
        public string CardCompanyID { get; set; } = "";
        public string CenterResultCode { get; set; } = "";
        public string CurrentService { get; set; } = "";
        public string ProcessDate { get; set; } = "";
        public string DailyLog { get; set; } = "";
        public int PaymentCondition { get; set; }
        public string PaymentDetail { get; set; } = "";

        // Not used by the screens.
        public int BinaryConversion { get; set; }
        public int CapPowerReporting { get; set; }
        public string CheckHealthText { get; set; }
        public int PowerNotify { get; set; }
        public int PowerState { get; set; }
        public string ControlObjectDescription { get; set; }
        public int ControlObjectVersion { get; set; }
        public string ServiceObjectDescription { get; set; }
        public int ServiceObjectVersion { get; set; }
        public string DeviceDescription { get; set; }
        public bool CapAdditionalSecurityInformation { get; set; }
        public bool CapAuthorizeCompletion { get; set; }
        public bool CapAuthorizePreSales { get; set; }
        public bool CapAuthorizeRefund { get; set; }
        public bool CapAuthorizeVoid { get; set; }
        public bool CapAuthorizeVoidPreSales { get; set; }
        public bool CapCenterResultCode { get; set; }
        public bool CapCheckCard { get; set; }
        public int CapDailyLog { get; set; }
        public bool CapInstallments { get; set; }
        public bool CapPaymentDetail { get; set; }
        public bool CapTaxOthers { get; set; }
        public bool CapTrainingMode { get; set; }
        public bool CapTransactionNumber { get; set; }
        public decimal BalanceOfPoint { get; set; }
        public bool CapActivateService { get; set; }
        public bool CapAddValue { get; set; }
        public bool CapCancelValue { get; set; }
        public bool CapElectronicMoney { get; set; }
        public bool CapSubtractValue { get; set; }
        public bool CapStatisticsReporting { get; set; }
        public bool CapUpdateStatistics { get; set; }
        public bool CapCompareFirmwareVersion { get; set; }
        public bool CapUpdateFirmware { get; set; }
        public bool CapCashDeposit { get; set; }
        public bool CapLockTerminal { get; set; }
        public bool CapLogStatus { get; set; }
        public bool CapUnlockTerminal { get; set; }
        public int LogStatus { get; set; }
        public string RequestedData { get; set; }
        public string ResponseCause { get; set; }
        public int DebugMode { get; set; }
        public int IsAvailableAll { get; set; }
        public string ResponseData { get; set; }
        public string UpdVarList { get; set; }
        public string BusinessUnitID { get; set; }
        public string CachRegisterNumber { get; set; }
        public string ReceiptNumber { get; set; }
        public void SODataDummy(int Status) => throw new NotImplementedException();
        public void SODirectIO(int EventNumber, ref int pData, ref string pString) => throw new NotImplementedException();
        public void SOError(int ResultCode, int ResultCodeExtended, int ErrorLocus, ref int pErrorResponse) => throw new NotImplementedException();
        public void SOOutputComplete(int OutputID) => throw new NotImplementedException();
        public void SOStatusUpdate(int Data) => throw new NotImplementedException();
        public int SOProcessID() => throw new NotImplementedException();
        public int CheckHealth(int Level) => throw new NotImplementedException();
        public int ClearOutput() => throw new NotImplementedException();
        public int DirectIO(int Command, ref int pData, ref string pString) => throw new NotImplementedException();
        public int AuthorizeCompletion(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => throw new NotImplementedException();
        public int AuthorizeVoidPreSales(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => throw new NotImplementedException();
        public int CheckCard(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int CreditSales(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => throw new NotImplementedException();
        public int StartService() => throw new NotImplementedException();
        public int PrintRetry(int SequenceNumber) => throw new NotImplementedException();
        public int ResetStatistics(string StatisticsBuffer) => throw new NotImplementedException();
        public int RetrieveStatistics(ref string pStatisticsBuffer) => throw new NotImplementedException();
        public int UpdateStatistics(string StatisticsBuffer) => throw new NotImplementedException();
        public int CompareFirmwareVersion(string FirmwareFileName, out int pResult) => throw new NotImplementedException();
        public int UpdateFirmware(string FirmwareFileName) => throw new NotImplementedException();
        public int CashDeposit(int SequenceNumber, decimal Amount, int Timeout) => throw new NotImplementedException();
        public int LockTerminal() => throw new NotImplementedException();
        public int UnlockTerminal() => throw new NotImplementedException();
        public int AccessLog(int SequenceNumber, int Type, int Timeout) => throw new NotImplementedException();
        public int ActivateService(ref int pData, ref string pObj) => throw new NotImplementedException();
        public int BeginDetection(int Type, int Timeout) => throw new NotImplementedException();
        public int BeginRemoval(int Timeout) => throw new NotImplementedException();
        public int CaptureCard() => throw new NotImplementedException();
        public int EndDetection() => throw new NotImplementedException();
        public int EndRemoval() => throw new NotImplementedException();
        public int EnumerateCardServices() => throw new NotImplementedException();
        public int TransactionAccess(int Control) => throw new NotImplementedException();
        public int UpdateKey(ref int pData, ref string pObj) => throw new NotImplementedException();
        public int WriteValue(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int RetrieveResultInformation(string Name, ref string pValue) => throw new NotImplementedException();
        public int Reserved_001(string Name, int index, ref string pValue) => throw new NotImplementedException();
        public int SendRequest(string jsonStr) => throw new NotImplementedException();
        public int GetCustomerReceiptCount(int mode) => throw new NotImplementedException();
        public int GetMerchantReceiptCount(int mode) => throw new NotImplementedException();
        public int GetCreditCompanyReceiptCount(int mode) => throw new NotImplementedException();
        public int GetTenantReceiptCount(int mode) => throw new NotImplementedException();
        public int GetReceiptRowid(int index) => throw new NotImplementedException();
        public string GetReceiptLabel(int index) => throw new NotImplementedException();
        public string GetReceiptValue(int index) => throw new NotImplementedException();
        public string GetReceiptAttr(int index) => throw new NotImplementedException();
        public int SalesReport(int seq, int Timeout) => throw new NotImplementedException();
        public int CardHistory(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GetReceiptRowid_Safecall(int index) => throw new NotImplementedException();
        public string GetReceiptLabel_Safecall(int index) => throw new NotImplementedException();
        public string GetReceiptValue_Safecall(int index) => throw new NotImplementedException();
        public string GetReceiptAttr_Safecall(int index) => throw new NotImplementedException();
        public int RegisterCard(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GeneratePublicKey(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int ImportKey(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int RetrieveResultInformationByIndex(string Name, int index, ref string pValue) => throw new NotImplementedException();
        public int ReadMultiMedia(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GetDeviceReadDataCount(out int Count) => throw new NotImplementedException();
        public int GetDeviceReadDataValue(out int id, ref string hexString) => throw new NotImplementedException();
        public int WriteFeliCa(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int ClearDeviceWriteData() => throw new NotImplementedException();
        public int AddDeviceWriteData(int id, string hexString) => throw new NotImplementedException();
        public int CheckLastTransaction(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GetLastAlarmSuccessReceipt(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GetTerminalSettingInfo(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GetTerminalSysInfo(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int Ping(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int ChangeNetworkSettings(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int GetTerminalNetworkRouteInfo(int SequenceNumber, int Timeout) => throw new NotImplementedException();
        public int CYRONORCreditSales(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => throw new NotImplementedException();
        public int CYRONORCreditRefund(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => throw new NotImplementedException();
        public void SOContinue(int OutputID) => throw new NotImplementedException();
        public int AuthorizeReversal(int SequenceNumber, decimal Amount, decimal TaxOthers, int Timeout) => throw new NotImplementedException();
        public int OpenService(string DeviceClass, string DeviceName, object pDispatch) => throw new NotImplementedException();
        public int CloseService() => throw new NotImplementedException();
        public int GetPropertyNumber(int PropIndex) => throw new NotImplementedException();
    }

    /// <summary>Terminal behind AxOposCAT_SO.AxOPOSCAT.</summary>
    [ProgId("{7dd012f2-e69e-4eb7-b64f-833b27bf87b5}")]
    public class SoTerminal : Terminal { }

    /// <summary>Terminal behind AxOposCAT_CCO.AxOPOSCAT (the OPOS common control).</summary>
    [ProgId("{ccb90052-b81e-11d2-ab74-0040054c3719}")]
    public class CcoTerminal : Terminal { }
}
