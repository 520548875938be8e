/*
 * Declares the managed view of a dual COM interface for a payment terminal control shaped after
 * the OPOS CAT model, so .NET code can drive the control through a runtime-generated wrapper
 * instead of its own implementation. Every member is InternalCall: the runtime forwards each call
 * to the COM object and marshals the arguments, with strings as BSTR, money as OLE CURRENCY, and
 * ref parameters copied in and back out. Inputs travel as method arguments or writable properties.
 * Methods return an int code. Most outcome data, such as ApprovalCode, ResponseData or
 * SettledAmount, is exposed as read-only properties that only the COM object fills.
 */
namespace OposCAT_FenradorCO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must equal the interface ID the COM server answers to in QueryInterface; with any
    /// other value, casting the COM object to this interface throws InvalidCastException.
    /// TypeLibType 0x1040 combines FDual and FDispatchable, so the object can be reached through
    /// its vtable and through IDispatch using the DispId values below. Under ComImport the vtable
    /// slots follow declaration order, so members must not be reordered, inserted or removed unless
    /// the server's layout changes the same way.
    /// </summary>
    [Guid("BCD93051-B81E-11D2-AB74-0040054C3720"), TypeLibType((short) 0x1040), ComImport]
    public interface IOposCAT_CO_FENRADOR_Device : IOposCAT_CO_FENRADOR_VB6
    {
        /// <summary>
        /// The SO-prefixed members carry TypeLibFunc 0x40, which is FHidden. That flag hides them
        /// from type-library browsers and IntelliSense but leaves them callable. In the OPOS
        /// design, these are the entries the service side calls to make the control raise its
        /// events.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1), TypeLibFunc((short) 0x40)]
        void SODataDummy([In] int Status);
        /// <summary>
        /// pData and pString are in/out. The callee receives the caller's current values and may
        /// return replacements, which the marshaller copies back into the caller's variables after
        /// the call. A null string goes across as a null BSTR.
        /// </summary>
        [DispId(2), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        /// <summary>
        /// Only pErrorResponse is passed by reference. The three codes go one way, and the response
        /// value set on the far side is the one piece copied back to the caller.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void SOOutputComplete([In] int OutputID);
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void SOStatusUpdate([In] int Data);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9), TypeLibFunc((short) 0x40)]
        int SOProcessID();
        /// <summary>
        /// DispId 0x31 is set apart from the 11 to 30 range used by the neighbouring common
        /// properties, so the id, not the position in the list, is what late-bound callers rely on.
        /// </summary>
        [DispId(0x31)]
        int OpenResult { [DispId(0x31), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// A property's get and set accessors carry the same DispId as the property. IDispatch
        /// reaches both through one id and tells them apart only by the invoke flag (get or put).
        /// </summary>
        [DispId(11)]
        int BinaryConversion { [DispId(11), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(11), MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(12)]
        int CapPowerReporting { [DispId(12), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(13)]
        string CheckHealthText { [return: MarshalAs(UnmanagedType.BStr)][DispId(13), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(14)]
        bool Claimed { [DispId(14), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Under the OPOS model a caller runs Open, then ClaimDevice, then sets DeviceEnabled to
        /// true before starting transactions. Teardown reverses the order: disable, ReleaseDevice,
        /// then Close.
        /// </summary>
        [DispId(17)]
        bool DeviceEnabled { [MethodImpl(MethodImplOptions.InternalCall), DispId(17)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(17)] set; }
        /// <summary>
        /// FreezeEvents is writable like DeviceEnabled; both are plain bools marshalled as
        /// VARIANT_BOOL through the wrapper.
        /// </summary>
        [DispId(0x12)]
        bool FreezeEvents { [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)] set; }
        [DispId(0x13)]
        int OutputID { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)] get; }
        [DispId(20)]
        int PowerNotify { [MethodImpl(MethodImplOptions.InternalCall), DispId(20)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(20)] set; }
        [DispId(0x15)]
        int PowerState { [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// ResultCode and ResultCodeExtended have getters only. The COM object alone updates them,
        /// and managed code can only read them after a call.
        /// </summary>
        [DispId(0x16)]
        int ResultCode { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16)] get; }
        [DispId(0x17)]
        int ResultCodeExtended { [DispId(0x17), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x18)]
        int State { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)] get; }
        [DispId(0x19)]
        string ControlObjectDescription { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x19)] get; }
        [DispId(0x1a)]
        int ControlObjectVersion { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)] get; }
        [DispId(0x1b)]
        string ServiceObjectDescription { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x1c)]
        int ServiceObjectVersion { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1c)] get; }
        [DispId(0x1d)]
        string DeviceDescription { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(30)]
        string DeviceName { [return: MarshalAs(UnmanagedType.BStr)][DispId(30), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// CheckHealth returns only an int code. Under OPOS, the text describing the health check
        /// is read afterwards through CheckHealthText.
        /// </summary>
        [DispId(0x1f), MethodImpl(MethodImplOptions.InternalCall)]
        int CheckHealth([In] int Level);
        /// <summary>
        /// Timeout is passed through unchanged as a 32-bit int. Any meaning for special values,
        /// such as waiting forever, is decided by the server, not by this declaration.
        /// </summary>
        [DispId(0x20), MethodImpl(MethodImplOptions.InternalCall)]
        int ClaimDevice([In] int Timeout);
        [DispId(0x22), MethodImpl(MethodImplOptions.InternalCall)]
        int ClearOutput();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x23)]
        int Close();
        /// <summary>
        /// DirectIO has the same in/out parameter shape as SODirectIO, but it returns an int code.
        /// Command is input only, while pData and pString may come back changed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x24)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        /// <summary>
        /// DeviceName is converted to a BSTR for the duration of the call. The managed string
        /// itself is never modified.
        /// </summary>
        [DispId(0x25), MethodImpl(MethodImplOptions.InternalCall)]
        int Open([In, MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x26)]
        int ReleaseDevice();
        [DispId(50)]
        string AccountNumber { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(50)] get; }
        /// <summary>
        /// The [param: ...] target applies to the hidden value parameter of the setter, so writes
        /// are marshalled as BSTR in the same way reads are returned.
        /// </summary>
        [DispId(0x33)]
        string AdditionalSecurityInformation { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x33)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x33)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x34)]
        string ApprovalCode { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x34), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x35)]
        bool AsyncMode { [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x36)]
        bool CapAdditionalSecurityInformation { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x36)] get; }
        [DispId(0x37)]
        bool CapAuthorizeCompletion { [DispId(0x37), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x38)]
        bool CapAuthorizePreSales { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x38)] get; }
        [DispId(0x39)]
        bool CapAuthorizeRefund { [DispId(0x39), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3a)]
        bool CapAuthorizeVoid { [DispId(0x3a), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3b)]
        bool CapAuthorizeVoidPreSales { [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(60)]
        bool CapCenterResultCode { [DispId(60), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3d)]
        bool CapCheckCard { [DispId(0x3d), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3e)]
        int CapDailyLog { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3e)] get; }
        [DispId(0x3f)]
        bool CapInstallments { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3f)] get; }
        [DispId(0x40)]
        bool CapPaymentDetail { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40)] get; }
        [DispId(0x41)]
        bool CapTaxOthers { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x41)] get; }
        /// <summary>
        /// The DispIds here run out of numeric order: CapTrainingMode at 0x43 comes before
        /// CapTransactionNumber at 0x42. Late-bound callers don't notice, but vtable calls depend
        /// on this exact sequence, so the two must stay as written.
        /// </summary>
        [DispId(0x43)]
        bool CapTrainingMode { [DispId(0x43), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x42)]
        bool CapTransactionNumber { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x42)] get; }
        [DispId(0x44)]
        string CardCompanyID { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x44)] get; }
        [DispId(0x45)]
        string CenterResultCode { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x45)] get; }
        [DispId(70)]
        string DailyLog { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(70)] get; }
        [DispId(0x47)]
        int PaymentCondition { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x47)] get; }
        [DispId(0x48)]
        string PaymentDetail { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x48)] get; }
        [DispId(0x49)]
        int SequenceNumber { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x49)] get; }
        [DispId(0x4a)]
        string SlipNumber { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x4a), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x4b)]
        bool TrainingMode { [DispId(0x4b), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x4b), MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x4c)]
        string TransactionNumber { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x4c), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x4d)]
        int TransactionType { [DispId(0x4d), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x4e)]
        int PaymentMedia { [DispId(0x4e), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e)] set; }
        [DispId(90), MethodImpl(MethodImplOptions.InternalCall)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        /// <summary>
        /// Amount and TaxOthers are sent as OLE CURRENCY, a 64-bit integer scaled by 10,000. For
        /// example, 1234.56 travels as 12345600, so at most four fractional digits are carried.
        /// Values beyond about ±922 trillion cannot be represented.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5b)]
        int AuthorizeCompletion([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5c)]
        int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5d)]
        int AuthorizeRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        /// <summary>
        /// The six Authorize methods share one signature, so calling the wrong one compiles without
        /// complaint. Every one except AuthorizeSales has a matching Cap property declared above
        /// (for example, CapAuthorizeRefund), which a caller can read before making the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5e)]
        int AuthorizeSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5f)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x60), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x61), MethodImpl(MethodImplOptions.InternalCall)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// CreditSales has the same four parameters as the Authorize family but a separate DispId
        /// of 0x70. It is a distinct entry, not an alias.
        /// </summary>
        [DispId(0x70), MethodImpl(MethodImplOptions.InternalCall)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x71)]
        int StartService();
        [DispId(0x72), MethodImpl(MethodImplOptions.InternalCall)]
        int PrintRetry([In] int SequenceNumber);
        /// <summary>
        /// The return-target MarshalAs converts the value on read, and the param-target MarshalAs
        /// converts it on write. Both directions therefore share the four-decimal CURRENCY limit
        /// that the Authorize arguments have.
        /// </summary>
        [DispId(0x174)]
        decimal Amount { [return: MarshalAs(UnmanagedType.Currency)][DispId(0x174), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x174), MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.Currency)] set; }
        [DispId(0x178)]
        decimal BalanceOfPoint { [return: MarshalAs(UnmanagedType.Currency)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x178)] get; }
        [DispId(0x179)]
        bool CapActivateService { [DispId(0x179), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x17a)]
        bool CapAddValue { [DispId(0x17a), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x17b)]
        bool CapCancelValue { [DispId(0x17b), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x17e)]
        bool CapElectronicMoney { [DispId(0x17e), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x185)]
        bool CapSubtractValue { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x185)] get; }
        [DispId(0x18d)]
        string CurrentService { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x18d), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x27)]
        bool CapStatisticsReporting { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x27)] get; }
        [DispId(40)]
        bool CapUpdateStatistics { [MethodImpl(MethodImplOptions.InternalCall), DispId(40)] get; }
        /// <summary>
        /// ResetStatistics and UpdateStatistics take the buffer as input only. RetrieveStatistics,
        /// below, passes its buffer in and copies the server's string back into the caller's
        /// variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x29)]
        int ResetStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        [DispId(0x2a), MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveStatistics([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2b)]
        int UpdateStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        [DispId(0x2c)]
        bool CapCompareFirmwareVersion { [DispId(0x2c), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x2d)]
        bool CapUpdateFirmware { [DispId(0x2d), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// pResult is out only: nothing is sent in, and the callee's value is written back after
        /// the call. The int return is a separate code from pResult, so the two must be checked
        /// independently.
        /// </summary>
        [DispId(0x2e), MethodImpl(MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2f)]
        int UpdateFirmware([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);
        [DispId(0x4f)]
        decimal Balance { [return: MarshalAs(UnmanagedType.Currency)][DispId(0x4f), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(80)]
        bool CapCashDeposit { [DispId(80), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x51)]
        bool CapLockTerminal { [DispId(0x51), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x52)]
        bool CapLogStatus { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x52)] get; }
        [DispId(0x53)]
        bool CapUnlockTerminal { [DispId(0x53), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x54)]
        int LogStatus { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x54)] get; }
        [DispId(0x55)]
        decimal SettledAmount { [return: MarshalAs(UnmanagedType.Currency)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x55)] get; }
        /// <summary>
        /// CashDeposit takes no TaxOthers argument, unlike the Authorize methods. Only Amount
        /// crosses as CURRENCY.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x62)]
        int CashDeposit([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
        [DispId(0x63), MethodImpl(MethodImplOptions.InternalCall)]
        int LockTerminal();
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall)]
        int UnlockTerminal();
        /// <summary>
        /// AccessLog has the same parameter list as AccessDailyLog but its own DispId. Late-bound
        /// callers asking for each name reach separate entries.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6004000e)]
        int AccessLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        /// <summary>
        /// Both arguments are in/out. Whatever the caller places in pData and pObj is sent, and the
        /// values present when the call returns replace them.
        /// </summary>
        [DispId(0x8d), MethodImpl(MethodImplOptions.InternalCall)]
        int ActivateService([In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pObj);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8e)]
        int AddValue([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// BeginDetection and BeginRemoval each have an End counterpart declared below,
        /// EndDetection and EndRemoval, which take no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x8f)]
        int BeginDetection([In] int Type, [In] int Timeout);
        [DispId(0x90), MethodImpl(MethodImplOptions.InternalCall)]
        int BeginRemoval([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x91)]
        int CancelValue([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x92), MethodImpl(MethodImplOptions.InternalCall)]
        int CaptureCard();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x93)]
        int EndDetection();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x94)]
        int EndRemoval();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x95)]
        int EnumerateCardServices();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x97)]
        int ReadValue([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x98), MethodImpl(MethodImplOptions.InternalCall)]
        int SubtractValue([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x99), MethodImpl(MethodImplOptions.InternalCall)]
        int TransactionAccess([In] int Control);
        /// <summary>
        /// UpdateKey uses the same ref int and ref BSTR pair as ActivateService, with the same
        /// copy-in and copy-back behaviour.
        /// </summary>
        [DispId(0x9b), MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateKey([In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pObj);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x9c)]
        int WriteValue([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// Name is input only. pValue is sent in with its current content and replaced with the
        /// server's string on return, so callers typically pass an empty or null string and read
        /// the value afterwards.
        /// </summary>
        [DispId(0x9f), MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveResultInformation([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr), Out] ref string pValue);
        /// <summary>
        /// Both Name and Value are input-only BSTRs. Nothing comes back except the int code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(160)]
        int SetParameterInformation([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string Value);
        /// <summary>
        /// ComPort, like TCP_Addr and TCP_PortNo further down, is writable. The string is stored on
        /// the COM side exactly as given, with no checking in this declaration.
        /// </summary>
        [DispId(0x3e9)]
        string ComPort { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x3e9), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x3e9), MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x3ea)]
        string ResponseCode { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x3ea), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3eb)]
        string RequestedData { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x3eb), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3ec)]
        string ResponseCause { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x3ec), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// DebugMode is a plain int property with matching get and put under one DispId.
        /// </summary>
        [DispId(0x1785)]
        int DebugMode { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1785)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1785)] set; }
        [DispId(0x456)]
        int IsAvailableAll { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x456)] get; }
        [DispId(0x44f)]
        string Message { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x44f), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x450)]
        string ResponseData { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x450)] get; }
        [DispId(0x451)]
        string ProcessDate { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x451), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x451)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x452)]
        string TerminalID { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x452)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x452)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x453)]
        string UpdVarList { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x453), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x515)]
        string BusinessUnitID { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x515), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x515)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x516)]
        string CachRegisterNumber { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x516), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x516)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x517)]
        string ReceiptNumber { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x517), MethodImpl(MethodImplOptions.InternalCall)] get; [DispId(0x517), MethodImpl(MethodImplOptions.InternalCall)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Reserved_001 is hidden with FHidden. It has the same parameter shape as
        /// RetrieveResultInformationByIndex, which is declared at DispId 0x457.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x454)]
        int Reserved_001([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pValue);
        /// <summary>
        /// jsonStr is marshalled as a BSTR exactly as given. Nothing on the managed side checks
        /// that it is well-formed JSON.
        /// </summary>
        [DispId(0x455), MethodImpl(MethodImplOptions.InternalCall)]
        int SendRequest([In, MarshalAs(UnmanagedType.BStr)] string jsonStr);
        /// <summary>
        /// The four receipt-count methods each take one int mode and return an int. None has out
        /// parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x7fa)]
        int GetCustomerReceiptCount([In] int mode);
        [DispId(0x7fb), MethodImpl(MethodImplOptions.InternalCall)]
        int GetMerchantReceiptCount([In] int mode);
        [DispId(0x7fc), MethodImpl(MethodImplOptions.InternalCall)]
        int GetCreditCompanyReceiptCount([In] int mode);
        [DispId(0x7fd), MethodImpl(MethodImplOptions.InternalCall)]
        int GetTenantReceiptCount([In] int mode);
        /// <summary>
        /// PreserveSig makes the native method's own return value the result, and no HRESULT is
        /// turned into an exception. For the string getters that follow, the BSTR itself is the
        /// native return value and is converted to a managed string.
        /// </summary>
        [DispId(0x7fe), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
        /// <summary>
        /// The argument names of these four PreserveSig methods are used as they stand in the type
        /// library. Only their int type matters to the marshaller.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7ff)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x800)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x801)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
        /// <summary>
        /// SalesReport has the same two-int shape as CheckCard and the other sequence-plus-timeout
        /// methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x834)]
        int SalesReport([In] int seq, [In] int Timeout);
        /// <summary>
        /// ErrorCode, ErrorCodeExtended and Errorcodedetail are read-only and separate from
        /// ResultCode and ResultCodeExtended, each with its own DispId.
        /// </summary>
        [DispId(0x3ed)]
        int ErrorCode { [DispId(0x3ed), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3ee)]
        int ErrorCodeExtended { [DispId(0x3ee), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x3ef)]
        string Errorcodedetail { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0x3ef)] get; }
        [DispId(170), MethodImpl(MethodImplOptions.InternalCall)]
        int CardHistory([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// Counterpart of GetReceiptRowid without PreserveSig. Natively it returns an HRESULT with
        /// the int as its retval, and a failing HRESULT surfaces as a managed exception instead of
        /// a value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x80c)]
        int GetReceiptRowid_Safecall([In] int index);
        /// <summary>
        /// Like the other _Safecall getters, this one returns its string through the retval slot. A
        /// failing call throws instead of returning a string.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x80d)]
        string GetReceiptLabel_Safecall([In] int index);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x80e), MethodImpl(MethodImplOptions.InternalCall)]
        string GetReceiptValue_Safecall([In] int index);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x80f)]
        string GetReceiptAttr_Safecall([In] int index);
        /// <summary>
        /// TCP_Addr is a BSTR property with get and put. TCP_PortNo, next, is a plain int with no
        /// range enforced here.
        /// </summary>
        [DispId(0xbb9)]
        string TCP_Addr { [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall), DispId(0xbb9)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbb9)][param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0xbba)]
        int TCP_PortNo { [DispId(0xbba), MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbba)] set; }
        [DispId(0xbc2), MethodImpl(MethodImplOptions.InternalCall)]
        int RegisterCard([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbc3)]
        int GeneratePublicKey([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xbc4)]
        int ImportKey([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// Adds an index to RetrieveResultInformation's Name and pValue, so one name can yield
        /// several values. pValue is copied in and back out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x457)]
        int RetrieveResultInformationByIndex([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pValue);
        [DispId(0x8fc), MethodImpl(MethodImplOptions.InternalCall)]
        int ReadMultiMedia([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// The count arrives through the out parameter, while the int return carries the call's own
        /// code.
        /// </summary>
        [DispId(0x8fd), MethodImpl(MethodImplOptions.InternalCall)]
        int GetDeviceReadDataCount(out int Count);
        /// <summary>
        /// id is out only. hexString is in/out, so the caller's value is sent and then replaced by
        /// the server's string.
        /// </summary>
        [DispId(0x8fe), MethodImpl(MethodImplOptions.InternalCall)]
        int GetDeviceReadDataValue(out int id, [MarshalAs(UnmanagedType.BStr), In, Out] ref string hexString);
        /// <summary>
        /// WriteFeliCa takes the usual sequence number and timeout. The data it writes is not among
        /// its parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x91a)]
        int WriteFeliCa([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// ClearDeviceWriteData takes no arguments and returns only an int code.
        /// </summary>
        [DispId(0x91b), MethodImpl(MethodImplOptions.InternalCall)]
        int ClearDeviceWriteData();
        /// <summary>
        /// id and hexString are both input only. The string is sent as a BSTR exactly as given,
        /// with no hex validation on the managed side.
        /// </summary>
        [DispId(0x91c), MethodImpl(MethodImplOptions.InternalCall)]
        int AddDeviceWriteData([In] int id, [In, MarshalAs(UnmanagedType.BStr)] string hexString);
    }
}
