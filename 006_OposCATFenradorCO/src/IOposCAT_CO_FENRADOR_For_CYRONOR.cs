/*
 * Declares a managed view of an existing COM dual interface so .NET code can drive a
 * payment-terminal control object through runtime COM interop; no managed code implements it. Its
 * methods cover authorizations, sales, refunds, voids, card value operations, receipts, logs,
 * statistics, firmware and terminal settings. Every member is marked InternalCall, so the runtime
 * routes each call to the native object. Early-bound calls go through vtable slots taken from
 * declaration order, while late-bound callers use the DispId numbers. Most methods turn a failing
 * HRESULT into an exception, but the four PreserveSig members hand back the raw native value.
 * Money crosses as COM currency, text as BSTR, and ref or out parameters carry results back to the
 * caller.
 */
namespace OposCAT_FenradorCO
{
	
	
	/// <summary>
	/// IOposCAT_CO_FENRADOR_For_CYRONOR Interface
	/// </summary>
	[System.Runtime.InteropServices.ComImportAttribute()]
	[System.Runtime.InteropServices.GuidAttribute("BCD93051-B81E-11D2-AB74-0040054C3735")]
	[System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
	public interface IOposCAT_CO_FENRADOR_For_CYRONOR : global::OposCAT_FenradorCO.IOposCAT_CO_FENRADOR_For_Setting
	{
		
		/// <summary>
		/// The SO members at DispIds 1 to 5 and 9 carry TypeLibFunc flag 64, which marks them
		/// hidden in the type library, so browsers and late-bound tooling do not list them. They
		/// can still be called. Because this one returns void and lacks PreserveSig, the native
		/// method's only result is its HRESULT, and a failing HRESULT is raised as an exception.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(1)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SODataDummy(int Status);
		
		/// <summary>
		/// Both pData and pString are passed by reference, so the native side can change them. The
		/// string is marshaled as a BSTR in both directions, and whatever the callee leaves in it
		/// replaces the caller's string when the call returns. A null string is sent as a null
		/// BSTR.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SODirectIO(int EventNumber, ref int pData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);
		
		/// <summary>
		/// The first three arguments go in by value. pErrorResponse is in and out, so a value the
		/// callee writes into it is copied back to the caller's variable after the call.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SOError(int ResultCode, int ResultCodeExtended, int ErrorLocus, ref int pErrorResponse);
		
		/// <summary>
		/// OutputID is a plain integer passed through unchanged. SOContinue at the end of the
		/// interface takes the same kind of argument.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(4)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SOOutputComplete(int OutputID);
		
		/// <summary>
		/// Takes a single value and returns nothing, so its only outcome is success or an exception
		/// raised from the HRESULT.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(5)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SOStatusUpdate(int Data);
		
		/// <summary>
		/// This member is hidden, but unlike the other SO members it returns an int. Without
		/// PreserveSig, that int comes from the native method's retval pointer and is not the
		/// HRESULT itself.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(9)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int SOProcessID();
		
		/// <summary>
		/// From here on, members are not hidden. Each int result below is the native retval, and
		/// the HRESULT is checked separately by interop, so a failure throws rather than showing up
		/// as a return value.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(31)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CheckHealth(int Level);
		
		/// <summary>
		/// Timeout is passed through as a plain integer. This interface does not check or convert
		/// it.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(32)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ClaimDevice(int Timeout);
		
		/// <summary>
		/// Takes no arguments. The returned int is the value the native object reports, not a
		/// success flag computed here.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(34)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ClearOutput();
		
		/// <summary>
		/// Has the same shape as ClearOutput. The call reaches the native object through the vtable
		/// slot fixed by this declaration's position.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(35)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int Close();
		
		/// <summary>
		/// Has the same parameter shape as SODirectIO but returns a result. pData and pString are
		/// both copied back after the call, so the caller must read them again rather than rely on
		/// the values it passed in.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(36)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int DirectIO(int Command, ref int pData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);
		
		/// <summary>
		/// DeviceName is marshaled as a BSTR in one direction only. Any change the native side
		/// makes to its copy is not seen by the caller.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(37)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int Open([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName);
		
		[System.Runtime.InteropServices.DispIdAttribute(38)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ReleaseDevice();
		
		/// <summary>
		/// All three arguments are plain integers passed by value. AccessLog further down has the
		/// same parameter list under a different DispId.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(90)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AccessDailyLog(int SequenceNumber, int Type, int Timeout);
		
		/// <summary>
		/// Amount and TaxOthers are marshaled as COM currency, a 64-bit integer scaled by 10,000.
		/// For example, 1234.5 is sent as 12,345,000, so digits past the fourth decimal place
		/// cannot be carried. Values outside roughly plus or minus 922 trillion cannot be
		/// converted, and the call fails with an overflow before it reaches the native object.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(91)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AuthorizeCompletion(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Uses the same sequence, amount, tax and timeout layout as AuthorizeCompletion, so the
		/// same currency limits apply to both money arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(92)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AuthorizePreSales(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Uses the same four-argument layout. A negative decimal is converted to a negative
		/// currency value, because the sign is kept in the scaled integer.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(93)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AuthorizeRefund(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Uses the same layout as the other Authorize methods. Only the DispId and slot position
		/// tell them apart on the native side.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(94)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AuthorizeSales(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Uses the same layout again. Swapping this declaration with a neighbour would send
		/// early-bound calls to the other native method, because the slot follows order, not name.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(95)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AuthorizeVoid(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// This is the last of the Authorize group. Its DispId, 96, continues the run that starts
		/// at 91.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(96)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AuthorizeVoidPreSales(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Takes only a sequence number and a timeout, with no money arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(97)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CheckCard(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// DispId 112 follows 97 with a gap. The gap does not matter to interop, since late binding
		/// looks each member up by its own number.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(112)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CreditSales(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Takes no arguments and returns the native retval.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(113)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int StartService();
		
		/// <summary>
		/// Takes only the sequence number, passed by value.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(114)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int PrintRetry(int SequenceNumber);
		
		/// <summary>
		/// DispIds 41 to 47 are declared after 114. Declaration order, not DispId order, sets the
		/// vtable slot. Sorting these members by number would move early-bound calls onto the wrong
		/// native methods while late-bound calls kept working, so keep this order.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(41)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ResetStatistics([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string StatisticsBuffer);
		
		/// <summary>
		/// The caller's string goes in as a BSTR, and the string the callee leaves in
		/// pStatisticsBuffer replaces it on return.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(42)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int RetrieveStatistics([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pStatisticsBuffer);
		
		/// <summary>
		/// StatisticsBuffer is input only, unlike the ref buffer in RetrieveStatistics.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(43)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int UpdateStatistics([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string StatisticsBuffer);
		
		/// <summary>
		/// pResult is an out parameter, so the caller need not set it first and its value comes
		/// only from the native side.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(46)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CompareFirmwareVersion([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
		
		/// <summary>
		/// The file name is passed as an input-only BSTR. This interface does not check the path.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(47)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int UpdateFirmware([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FirmwareFileName);
		
		/// <summary>
		/// Unlike the sales methods, this one has a single currency argument and no TaxOthers, so a
		/// call shaped like the others will not compile against it.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(98)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CashDeposit(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, int Timeout);
		
		/// <summary>
		/// Takes no arguments. It pairs by name with UnlockTerminal, but nothing here enforces the
		/// order of the two calls.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(99)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int LockTerminal();
		
		[System.Runtime.InteropServices.DispIdAttribute(100)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int UnlockTerminal();
		
		/// <summary>
		/// This DispId stands far apart from its neighbours. Late-bound callers locate the method
		/// by that exact number, so changing it breaks dispatch even though early-bound calls still
		/// use the slot.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(1610874894)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AccessLog(int SequenceNumber, int Type, int Timeout);
		
		/// <summary>
		/// Both pData and pObj are in and out. pObj is a BSTR whose new contents replace the
		/// caller's string after the call.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(141)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ActivateService(ref int pData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pObj);
		
		/// <summary>
		/// Takes only a sequence number and a timeout. The same shape repeats for ReadValue,
		/// SubtractValue, WriteValue and CancelValue.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(142)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AddValue(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Type and Timeout are plain integers passed by value.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(143)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int BeginDetection(int Type, int Timeout);
		
		/// <summary>
		/// Takes only a timeout.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(144)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int BeginRemoval(int Timeout);
		
		/// <summary>
		/// Has the same shape as AddValue, under DispId 145.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(145)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CancelValue(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Takes no arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(146)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CaptureCard();
		
		/// <summary>
		/// Takes no arguments. The DispIds from 143 to 148 interleave the Begin and End methods by
		/// number, which does not affect how calls are routed.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(147)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int EndDetection();
		
		/// <summary>
		/// Takes no arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(148)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int EndRemoval();
		
		/// <summary>
		/// Takes no arguments. DispId 150 is not used by any member of this interface.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(149)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int EnumerateCardServices();
		
		/// <summary>
		/// Has the same sequence and timeout shape as the other value operations.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(151)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ReadValue(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as ReadValue.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(152)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int SubtractValue(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Control is a plain integer. This interface does not limit its range.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(153)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int TransactionAccess(int Control);
		
		/// <summary>
		/// Has the same ref int and ref BSTR shape as ActivateService, so both values may come back
		/// changed.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(155)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int UpdateKey(ref int pData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pObj);
		
		/// <summary>
		/// Has the same shape as the other value methods.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(156)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int WriteValue(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Name goes in as a BSTR, and pValue is in and out. The caller reads the result from
		/// pValue, while the int return is the native retval.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(159)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int RetrieveResultInformation([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);
		
		/// <summary>
		/// Name and Value are both input only, so nothing is copied back to the caller.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(160)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int SetParameterInformation([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
		
		/// <summary>
		/// This is hidden in the type library. Its parameter list matches
		/// RetrieveResultInformationByIndex, but it sits at a different DispId and slot, so the two
		/// reach different native methods.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(1108)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int Reserved_001([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, int index, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);
		
		/// <summary>
		/// The text is passed as a single input BSTR. Its contents are not parsed or checked on the
		/// managed side.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(1109)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int SendRequest([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string jsonStr);
		
		/// <summary>
		/// mode is passed by value. The four receipt-count methods share this exact signature and
		/// differ only by DispId and slot.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2042)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetCustomerReceiptCount(int mode);
		
		/// <summary>
		/// Has the same signature as GetCustomerReceiptCount.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2043)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetMerchantReceiptCount(int mode);
		
		/// <summary>
		/// Has the same signature as GetCustomerReceiptCount.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2044)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetCreditCompanyReceiptCount(int mode);
		
		/// <summary>
		/// Has the same signature as GetCustomerReceiptCount.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2045)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetTenantReceiptCount(int mode);
		
		/// <summary>
		/// PreserveSig keeps the native signature as written. The int is the native return value
		/// itself, no HRESULT is checked, and a failure cannot raise an exception, so the caller
		/// must interpret the returned number on its own.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2046)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
		
		/// <summary>
		/// With PreserveSig, the native method returns a BSTR directly, and it is converted to a
		/// managed string. A null BSTR arrives as null, with no exception to signal failure.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2047)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
		
		/// <summary>
		/// Behaves like GetReceiptLabel: the BSTR is returned directly, and there is no HRESULT
		/// check.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2048)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
		
		/// <summary>
		/// Behaves like GetReceiptLabel: the BSTR is returned directly, and there is no HRESULT
		/// check.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2049)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
		
		/// <summary>
		/// Both arguments are plain integers passed by value.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2100)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int SalesReport(int seq, int Timeout);
		
		/// <summary>
		/// Takes a sequence number and a timeout.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(170)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CardHistory(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// This has the same name stem as GetReceiptRowid but no PreserveSig. The native method
		/// returns an HRESULT with the int in a retval pointer, and a failing HRESULT is raised as
		/// an exception. Use the variant whose calling form matches the native object.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2060)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetReceiptRowid_Safecall(int index);
		
		/// <summary>
		/// This is the HRESULT-checked twin of GetReceiptLabel. The string comes from the retval
		/// pointer, and errors surface as exceptions.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2061)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string GetReceiptLabel_Safecall(int index);
		
		/// <summary>
		/// This is the HRESULT-checked twin of GetReceiptValue.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2062)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string GetReceiptValue_Safecall(int index);
		
		/// <summary>
		/// This is the HRESULT-checked twin of GetReceiptAttr.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2063)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string GetReceiptAttr_Safecall(int index);
		
		/// <summary>
		/// Takes a sequence number and a timeout, passed by value.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3010)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int RegisterCard(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as RegisterCard.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3011)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GeneratePublicKey(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as RegisterCard.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3012)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ImportKey(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Name and index select the item, and pValue carries the result back as a BSTR that
		/// replaces the caller's string.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(1111)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int RetrieveResultInformationByIndex([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, int index, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);
		
		/// <summary>
		/// Takes a sequence number and a timeout.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2300)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ReadMultiMedia(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Count is an out parameter, written only by the native side, so its value before the call
		/// is ignored.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2301)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetDeviceReadDataCount(out int Count);
		
		/// <summary>
		/// id is out only, while hexString is in and out. Neither takes an index, so the native
		/// object alone decides which item each call returns.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2302)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetDeviceReadDataValue(out int id, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string hexString);
		
		/// <summary>
		/// Takes a sequence number and a timeout.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2330)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int WriteFeliCa(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Takes no arguments.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2331)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ClearDeviceWriteData();
		
		/// <summary>
		/// id and hexString are both input only. The hex text is passed as a BSTR and is not
		/// checked on the managed side.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2332)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int AddDeviceWriteData(int id, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string hexString);
		
		/// <summary>
		/// Takes a sequence number and a timeout. The same shape repeats through Ping and the
		/// network methods below.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2400)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CheckLastTransaction(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as CheckLastTransaction.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(2401)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetLastAlarmSuccessReceipt(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// DispIds from 3101 onward form their own run. Late binding depends on each exact number.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3101)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetTerminalSettingInfo(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as GetTerminalSettingInfo.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3102)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetTerminalSysInfo(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Takes a sequence number and a timeout.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3103)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int Ping(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as Ping.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3104)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int ChangeNetworkSettings(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Has the same shape as Ping.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3105)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int GetTerminalNetworkRouteInfo(int SequenceNumber, int Timeout);
		
		/// <summary>
		/// Uses the four-argument money layout of CreditSales, so the same currency scaling and
		/// overflow limits apply.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3201)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CYRONORCreditSales(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// Uses the same money layout as CYRONORCreditSales, at the next DispId.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3202)]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		int CYRONORCreditRefund(int SequenceNumber, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, int Timeout);
		
		/// <summary>
		/// This is hidden in the type library and returns void like the other SO members, so only
		/// its HRESULT reports failure. As the last declaration, it holds the final vtable slot of
		/// this interface.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3204)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void SOContinue(int OutputID);
	}
}
