/*
 * Declares a COM dual interface to a native electronic-money payment terminal control. The runtime
 * binds it by its GUID, and no managed code implements it. Each call crosses into native code
 * through the vtable, or through IDispatch with the DispId when late bound. Strings cross as BSTR
 * and decimals as OLE CURRENCY, and ref or out parameters let the native side hand values back.
 * Most members return an int as their retval, and a failing HRESULT surfaces as an exception. The
 * four PreserveSig receipt getters are the exception to that rule.
 */
namespace OposCAT_FenradorCO
{
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The Guid is the interface ID sent to QueryInterface when a COM object is cast to this type,
    /// so it must match the native type library exactly. Because of ComImport, each method and each
    /// property accessor takes the next vtable slot in declaration order, getter before setter,
    /// whatever its DispId. Inserting, removing or reordering a member shifts every later slot, and
    /// early-bound calls then reach the wrong native function. DispIds matter only to IDispatch
    /// callers.
    /// </summary>
    [Guid("BCD93051-B81E-11D2-AB74-0040054C3721")]
    [TypeLibType(4160)]
    [ComImport()]
    public interface IOposCAT_CO_FENRADOR_EMoney_Incomplete : IOposCAT_CO_FENRADOR_Device
    {
        
        /// <summary>
        /// The SO-prefixed members carry TypeLibFunc 0x40, which is TypeLibFuncFlags.FHidden. This
        /// hides them from type-library browsers but changes nothing about how they are called, and
        /// each still occupies its vtable slot.
        /// </summary>
        [DispId(1)]
        [TypeLibFunc(0x40)]
        void SODataDummy([In()] int Status);
        
        /// <summary>
        /// pData and pString are in/out. The native side receives the caller's values and may
        /// overwrite them, and the new values are copied back into the caller's variables when the
        /// call returns.
        /// </summary>
        [DispId(2)]
        [TypeLibFunc(0x40)]
        void SODirectIO([In()] int EventNumber, [In(), Out()] ref int pData, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// pErrorResponse is in/out, so whatever the callee stores there is visible to the caller
        /// after the call.
        /// </summary>
        [DispId(3)]
        [TypeLibFunc(0x40)]
        void SOError([In()] int ResultCode, [In()] int ResultCodeExtended, [In()] int ErrorLocus, [In(), Out()] ref int pErrorResponse);
        
        [DispId(4)]
        [TypeLibFunc(0x40)]
        void SOOutputComplete([In()] int OutputID);
        
        [DispId(5)]
        [TypeLibFunc(0x40)]
        void SOStatusUpdate([In()] int Data);
        
        [DispId(9)]
        [TypeLibFunc(0x40)]
        int SOProcessID();
        
        /// <summary>
        /// DispId 49 is declared ahead of DispId 11. Declaration order, not DispId, fixes the
        /// vtable slot, so this position must be kept.
        /// </summary>
        [DispId(49)]
        int OpenResult { get; }
        
        /// <summary>
        /// A read-write property uses two consecutive slots, get then set. [param: In()] marks the
        /// setter's value as flowing from caller to callee only.
        /// </summary>
        [DispId(11)]
        int BinaryConversion { [DispId(11)] get; [param: In()] [DispId(11)] set; }
        
        [DispId(12)]
        int CapPowerReporting { get; }
        
        /// <summary>
        /// The BStr return tells the marshaller to convert the returned BSTR into a managed string
        /// and free the native copy.
        /// </summary>
        [DispId(13)]
        string CheckHealthText { [return: MarshalAs(UnmanagedType.BStr)] [DispId(13)] get; }
        
        [DispId(14)]
        bool Claimed { get; }
        
        [DispId(17)]
        bool DeviceEnabled { [DispId(17)] get; [param: In()] [DispId(17)] set; }
        
        [DispId(18)]
        bool FreezeEvents { [DispId(18)] get; [param: In()] [DispId(18)] set; }
        
        [DispId(19)]
        int OutputID { get; }
        
        [DispId(20)]
        int PowerNotify { [DispId(20)] get; [param: In()] [DispId(20)] set; }
        
        [DispId(21)]
        int PowerState { get; }
        
        [DispId(22)]
        int ResultCode { get; }
        
        [DispId(23)]
        int ResultCodeExtended { get; }
        
        [DispId(24)]
        int State { get; }
        
        [DispId(25)]
        string ControlObjectDescription { [return: MarshalAs(UnmanagedType.BStr)] [DispId(25)] get; }
        
        [DispId(26)]
        int ControlObjectVersion { get; }
        
        [DispId(27)]
        string ServiceObjectDescription { [return: MarshalAs(UnmanagedType.BStr)] [DispId(27)] get; }
        
        [DispId(28)]
        int ServiceObjectVersion { get; }
        
        [DispId(29)]
        string DeviceDescription { [return: MarshalAs(UnmanagedType.BStr)] [DispId(29)] get; }
        
        [DispId(30)]
        string DeviceName { [return: MarshalAs(UnmanagedType.BStr)] [DispId(30)] get; }
        
        /// <summary>
        /// Without PreserveSig, this int is the native [out, retval] value. The runtime checks the
        /// real HRESULT itself and throws a failure as an exception instead of returning it.
        /// </summary>
        [DispId(31)]
        int CheckHealth([In()] int Level);
        
        [DispId(32)]
        int ClaimDevice([In()] int Timeout);
        
        [DispId(34)]
        int ClearOutput();
        
        [DispId(35)]
        int Close();
        
        [DispId(36)]
        int DirectIO([In()] int Command, [In(), Out()] ref int pData, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// DeviceName is in-only. The marshaller allocates a BSTR for the duration of the call and
        /// releases it afterwards, so the callee does not keep ownership of it.
        /// </summary>
        [DispId(37)]
        int Open([In(), MarshalAs(UnmanagedType.BStr)] string DeviceName);
        
        [DispId(38)]
        int ReleaseDevice();
        
        [DispId(50)]
        string AccountNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(50)] get; }
        
        /// <summary>
        /// The setter converts the managed string to a BSTR for the call, and the getter converts
        /// the returned BSTR back into a new managed string.
        /// </summary>
        [DispId(51)]
        string AdditionalSecurityInformation { [return: MarshalAs(UnmanagedType.BStr)] [DispId(51)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(51)] set; }
        
        [DispId(52)]
        string ApprovalCode { [return: MarshalAs(UnmanagedType.BStr)] [DispId(52)] get; }
        
        [DispId(53)]
        bool AsyncMode { [DispId(53)] get; }
        
        [DispId(54)]
        bool CapAdditionalSecurityInformation { [DispId(54)] get; }
        
        [DispId(55)]
        bool CapAuthorizeCompletion { [DispId(55)] get; }
        
        [DispId(56)]
        bool CapAuthorizePreSales { [DispId(56)] get; }
        
        [DispId(57)]
        bool CapAuthorizeRefund { [DispId(57)] get; }
        
        [DispId(58)]
        bool CapAuthorizeVoid { [DispId(58)] get; }
        
        [DispId(59)]
        bool CapAuthorizeVoidPreSales { [DispId(59)] get; }
        
        [DispId(60)]
        bool CapCenterResultCode { [DispId(60)] get; }
        
        [DispId(61)]
        bool CapCheckCard { [DispId(61)] get; }
        
        [DispId(62)]
        int CapDailyLog { [DispId(62)] get; }
        
        [DispId(63)]
        bool CapInstallments { [DispId(63)] get; }
        
        [DispId(64)]
        bool CapPaymentDetail { [DispId(64)] get; }
        
        [DispId(65)]
        bool CapTaxOthers { [DispId(65)] get; }
        
        /// <summary>
        /// CapTrainingMode (DispId 67) is declared before CapTransactionNumber (DispId 66). Sorting
        /// them by DispId would swap their vtable slots.
        /// </summary>
        [DispId(67)]
        bool CapTrainingMode { [DispId(67)] get; }
        
        [DispId(66)]
        bool CapTransactionNumber { [DispId(66)] get; }
        
        [DispId(68)]
        string CardCompanyID { [return: MarshalAs(UnmanagedType.BStr)] [DispId(68)] get; }
        
        [DispId(69)]
        string CenterResultCode { [return: MarshalAs(UnmanagedType.BStr)] [DispId(69)] get; }
        
        [DispId(70)]
        string DailyLog { [return: MarshalAs(UnmanagedType.BStr)] [DispId(70)] get; }
        
        [DispId(71)]
        int PaymentCondition { [DispId(71)] get; }
        
        [DispId(72)]
        string PaymentDetail { [return: MarshalAs(UnmanagedType.BStr)] [DispId(72)] get; }
        
        [DispId(73)]
        int SequenceNumber { [DispId(73)] get; }
        
        [DispId(74)]
        string SlipNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(74)] get; }
        
        [DispId(75)]
        bool TrainingMode { [DispId(75)] get; [param: In()] [DispId(75)] set; }
        
        [DispId(76)]
        string TransactionNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(76)] get; }
        
        [DispId(77)]
        int TransactionType { [DispId(77)] get; }
        
        [DispId(78)]
        int PaymentMedia { [DispId(78)] get; [param: In()] [DispId(78)] set; }
        
        [DispId(90)]
        int AccessDailyLog([In()] int SequenceNumber, [In()] int Type, [In()] int Timeout);
        
        /// <summary>
        /// Currency marshalling turns each decimal into an OLE CURRENCY, a 64-bit integer scaled by
        /// 10,000. For example, 1234.5 crosses as 12,345,000. Only four decimal places survive, and
        /// values beyond roughly ±922 trillion cannot be converted, so the call fails before
        /// reaching native code.
        /// </summary>
        [DispId(91)]
        int AuthorizeCompletion([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(92)]
        int AuthorizePreSales([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(93)]
        int AuthorizeRefund([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(94)]
        int AuthorizeSales([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(95)]
        int AuthorizeVoid([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(96)]
        int AuthorizeVoidPreSales([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(97)]
        int CheckCard([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(112)]
        int CreditSales([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In(), MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(113)]
        int StartService();
        
        [DispId(114)]
        int PrintRetry([In()] int SequenceNumber);
        
        /// <summary>
        /// The setter applies the same decimal-to-CURRENCY conversion as the Authorize methods, and
        /// the getter converts back. A value read after writing therefore carries at most four
        /// decimal places.
        /// </summary>
        [DispId(372)]
        decimal Amount { [return: MarshalAs(UnmanagedType.Currency)] [DispId(372)] get; [param: In()] [param: MarshalAs(UnmanagedType.Currency)] [DispId(372)] set; }
        
        [DispId(376)]
        decimal BalanceOfPoint { [return: MarshalAs(UnmanagedType.Currency)] [DispId(376)] get; }
        
        [DispId(377)]
        bool CapActivateService { [DispId(377)] get; }
        
        [DispId(378)]
        bool CapAddValue { [DispId(378)] get; }
        
        [DispId(379)]
        bool CapCancelValue { [DispId(379)] get; }
        
        [DispId(382)]
        bool CapElectronicMoney { [DispId(382)] get; }
        
        [DispId(389)]
        bool CapSubtractValue { [DispId(389)] get; }
        
        [DispId(397)]
        string CurrentService { [return: MarshalAs(UnmanagedType.BStr)] [DispId(397)] get; }
        
        [DispId(39)]
        bool CapStatisticsReporting { [DispId(39)] get; }
        
        [DispId(40)]
        bool CapUpdateStatistics { [DispId(40)] get; }
        
        [DispId(41)]
        int ResetStatistics([In(), MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        
        [DispId(42)]
        int RetrieveStatistics([In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        
        [DispId(43)]
        int UpdateStatistics([In(), MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        
        [DispId(44)]
        bool CapCompareFirmwareVersion { [DispId(44)] get; }
        
        [DispId(45)]
        bool CapUpdateFirmware { [DispId(45)] get; }
        
        /// <summary>
        /// pResult is out-only. The caller passes nothing in and receives whatever the callee
        /// writes, separately from the int retval.
        /// </summary>
        [DispId(46)]
        int CompareFirmwareVersion([In(), MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
        
        [DispId(47)]
        int UpdateFirmware([In(), MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);
        
        [DispId(79)]
        decimal Balance { [return: MarshalAs(UnmanagedType.Currency)] [DispId(79)] get; }
        
        [DispId(80)]
        bool CapCashDeposit { [DispId(80)] get; }
        
        [DispId(81)]
        bool CapLockTerminal { [DispId(81)] get; }
        
        [DispId(82)]
        bool CapLogStatus { [DispId(82)] get; }
        
        [DispId(83)]
        bool CapUnlockTerminal { [DispId(83)] get; }
        
        [DispId(84)]
        int LogStatus { [DispId(84)] get; }
        
        [DispId(85)]
        decimal SettledAmount { [return: MarshalAs(UnmanagedType.Currency)] [DispId(85)] get; }
        
        [DispId(98)]
        int CashDeposit([In()] int SequenceNumber, [In(), MarshalAs(UnmanagedType.Currency)] decimal Amount, [In()] int Timeout);
        
        [DispId(99)]
        int LockTerminal();
        
        [DispId(100)]
        int UnlockTerminal();
        
        /// <summary>
        /// This DispId is written in hex and lies far from the small decimal ids around it.
        /// Late-bound callers must use exactly this value, while early-bound calls depend only on
        /// the member's position.
        /// </summary>
        [DispId(0x6004000e)]
        int AccessLog([In()] int SequenceNumber, [In()] int Type, [In()] int Timeout);
        
        /// <summary>
        /// Both parameters are in/out. The caller's int and string reach the callee, and any
        /// replacements are copied back when the call returns.
        /// </summary>
        [DispId(141)]
        int ActivateService([In(), Out()] ref int pData, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pObj);
        
        [DispId(142)]
        int AddValue([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(143)]
        int BeginDetection([In()] int Type, [In()] int Timeout);
        
        [DispId(144)]
        int BeginRemoval([In()] int Timeout);
        
        [DispId(145)]
        int CancelValue([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(146)]
        int CaptureCard();
        
        [DispId(147)]
        int EndDetection();
        
        [DispId(148)]
        int EndRemoval();
        
        [DispId(149)]
        int EnumerateCardServices();
        
        [DispId(151)]
        int ReadValue([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(152)]
        int SubtractValue([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(153)]
        int TransactionAccess([In()] int Control);
        
        [DispId(155)]
        int UpdateKey([In(), Out()] ref int pData, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pObj);
        
        [DispId(156)]
        int WriteValue([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(159)]
        int RetrieveResultInformation([In(), MarshalAs(UnmanagedType.BStr)] string Name, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pValue);
        
        [DispId(160)]
        int SetParameterInformation([In(), MarshalAs(UnmanagedType.BStr)] string Name, [In(), MarshalAs(UnmanagedType.BStr)] string Value);
        
        [DispId(1001)]
        string ComPort { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1001)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(1001)] set; }
        
        [DispId(1002)]
        string ResponseCode { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1002)] get; }
        
        [DispId(1003)]
        string RequestedData { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1003)] get; }
        
        [DispId(1004)]
        string ResponseCause { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1004)] get; }
        
        [DispId(6021)]
        int DebugMode { [DispId(6021)] get; [param: In()] [DispId(6021)] set; }
        
        [DispId(1110)]
        int IsAvailableAll { [DispId(1110)] get; }
        
        [DispId(1103)]
        string Message { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1103)] get; }
        
        [DispId(1104)]
        string ResponseData { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1104)] get; }
        
        [DispId(1105)]
        string ProcessDate { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1105)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(1105)] set; }
        
        [DispId(1106)]
        string TerminalID { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1106)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(1106)] set; }
        
        [DispId(1107)]
        string UpdVarList { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1107)] get; }
        
        [DispId(1301)]
        string BusinessUnitID { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1301)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(1301)] set; }
        
        [DispId(1302)]
        string CachRegisterNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1302)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(1302)] set; }
        
        [DispId(1303)]
        string ReceiptNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1303)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(1303)] set; }
        
        /// <summary>
        /// Also hidden by TypeLibFunc 0x40. It keeps its slot between ReceiptNumber's setter and
        /// SendRequest, so it cannot be dropped without shifting the members that follow.
        /// </summary>
        [DispId(1108)]
        [TypeLibFunc(0x40)]
        int Reserved_001([In(), MarshalAs(UnmanagedType.BStr)] string Name, [In()] int index, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pValue);
        
        [DispId(1109)]
        int SendRequest([In(), MarshalAs(UnmanagedType.BStr)] string jsonStr);
        
        [DispId(2042)]
        int GetCustomerReceiptCount([In()] int mode);
        
        [DispId(2043)]
        int GetMerchantReceiptCount([In()] int mode);
        
        [DispId(2044)]
        int GetCreditCompanyReceiptCount([In()] int mode);
        
        [DispId(2045)]
        int GetTenantReceiptCount([In()] int mode);
        
        /// <summary>
        /// PreserveSig stops HRESULT translation. The native function's return value comes back
        /// unchanged as this int, and a failure code raises no exception. The parameter name is
        /// kept exactly as declared.
        /// </summary>
        [DispId(2046)]
        [PreserveSig()]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
        
        /// <summary>
        /// With PreserveSig and a BStr return, the native function returns the BSTR itself rather
        /// than an HRESULT. The wrapper converts it to a string and frees it. No HRESULT is
        /// checked, so a failure cannot surface as an exception.
        /// </summary>
        [DispId(2047)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
        
        [DispId(2048)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
        
        [DispId(2049)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
        
        [DispId(2100)]
        int SalesReport([In()] int seq, [In()] int Timeout);
        
        [DispId(1005)]
        int ErrorCode { [DispId(1005)] get; }
        
        [DispId(1006)]
        int ErrorCodeExtended { [DispId(1006)] get; }
        
        [DispId(1007)]
        string Errorcodedetail { [return: MarshalAs(UnmanagedType.BStr)] [DispId(1007)] get; }
        
        [DispId(170)]
        int CardHistory([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// The _Safecall getters take the same int index as the PreserveSig getters above but use
        /// normal HRESULT translation. The value arrives as the retval, and a failing call throws.
        /// Pick the family whose way of reporting failure suits the call site.
        /// </summary>
        [DispId(2060)]
        int GetReceiptRowid_Safecall([In()] int index);
        
        [DispId(2061)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel_Safecall([In()] int index);
        
        [DispId(2062)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue_Safecall([In()] int index);
        
        [DispId(2063)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr_Safecall([In()] int index);
        
        [DispId(3001)]
        string TCP_Addr { [return: MarshalAs(UnmanagedType.BStr)] [DispId(3001)] get; [param: In()] [param: MarshalAs(UnmanagedType.BStr)] [DispId(3001)] set; }
        
        [DispId(3002)]
        int TCP_PortNo { [DispId(3002)] get; [param: In()] [DispId(3002)] set; }
        
        [DispId(3010)]
        int RegisterCard([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(3011)]
        int GeneratePublicKey([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(3012)]
        int ImportKey([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(1111)]
        int RetrieveResultInformationByIndex([In(), MarshalAs(UnmanagedType.BStr)] string Name, [In()] int index, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string pValue);
        
        [DispId(2300)]
        int ReadMultiMedia([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// Count is out-only. The int return is a separate retval, so one call yields two values.
        /// </summary>
        [DispId(2301)]
        int GetDeviceReadDataCount(out int Count);
        
        /// <summary>
        /// id is out-only while hexString is in/out. Any string passed in reaches the callee and
        /// may be replaced when the call returns.
        /// </summary>
        [DispId(2302)]
        int GetDeviceReadDataValue(out int id, [In(), Out(), MarshalAs(UnmanagedType.BStr)] ref string hexString);
        
        [DispId(2330)]
        int WriteFeliCa([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(2331)]
        int ClearDeviceWriteData();
        
        /// <summary>
        /// Both arguments are in-only. The string is marshalled as a temporary BSTR and nothing is
        /// copied back to the caller.
        /// </summary>
        [DispId(2332)]
        int AddDeviceWriteData([In()] int id, [In(), MarshalAs(UnmanagedType.BStr)] string hexString);
        
        [DispId(2400)]
        int CheckLastTransaction([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// As the last declared member, this occupies the final vtable slot. New members can go
        /// after it only if the native interface adds them at its end in the same order.
        /// </summary>
        [DispId(2401)]
        int GetLastAlarmSuccessReceipt([In()] int SequenceNumber, [In()] int Timeout);
    }
}
