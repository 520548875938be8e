/*
 * Declares the managed view of a COM dual interface so .NET code can call an existing COM object
 * through the runtime's interop layer; nothing here has a managed body. Each method's DispId
 * serves late-bound IDispatch callers, while the declaration order fixes the vtable slots used by
 * early-bound callers, placed after those of the inherited base interface. Strings cross as BSTRs,
 * money as OLE CURRENCY, and by-ref parameters are copied in and then back out. Methods without
 * PreserveSig turn a failing HRESULT into an exception and return the native retval as their int
 * or string result.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OposCAT_FenradorCO
{
	/// <summary>
	/// ComImport means the runtime supplies the calls: casting a COM object to this type queries it
	/// for this Guid, so the Guid must match the interface the object exposes. FDual with
	/// FOleAutomation marks it as usable both by vtable and through IDispatch, restricted to
	/// Automation types.
	/// </summary>
	[ComImport, Guid("BCD93051-B81E-11D2-AB74-0040054C373F"), TypeLibType(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FDual)]
	public interface IOposCAT_CO_FENRADOR_API : IOposCAT_CO_FENRADOR_GB
	{
		/// <summary>
		/// TypeLibFunc 0x40 is the hidden flag, so this and the other members carrying it are
		/// hidden from type library browsers yet still callable. Inserting, removing or moving any
		/// member shifts the vtable slot of every member after it and breaks early-bound callers.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		void SODataDummy([In] int Status);

		/// <summary>
		/// Both by-ref arguments are marshaled in and back out, so after the call pData and pString
		/// hold whatever the object wrote into them.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		void SODirectIO([In] int EventNumber, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		/// <summary>
		/// Only pErrorResponse is in/out; its value on return is the one the object left there,
		/// which may differ from the one passed in.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In][Out] ref int pErrorResponse);

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		void SOOutputComplete([In] int OutputID);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		void SOStatusUpdate([In] int Data);

		/// <summary>
		/// Being void-free and without PreserveSig, the int here is the native retval, not the
		/// HRESULT; a failing HRESULT surfaces as an exception instead.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		int SOProcessID();

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CheckHealth([In] int Level);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ClaimDevice([In] int Timeout);

		[DispId(34)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ClearOutput();

		[DispId(35)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int Close();

		/// <summary>
		/// Command goes in by value, while pData and pString are round-tripped, so callers must
		/// pass initialized variables and read them again afterwards.
		/// </summary>
		[DispId(36)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int DirectIO([In] int Command, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		[DispId(37)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int Open([In][MarshalAs(UnmanagedType.BStr)] string DeviceName);

		[DispId(38)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ReleaseDevice();

		[DispId(90)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);

		/// <summary>
		/// Amount and TaxOthers are converted to OLE CURRENCY, a 64-bit integer scaled by 10,000:
		/// 1234.5 travels as 12345000, so only four decimal places survive and values beyond that
		/// integer range cannot be converted before the call is made.
		/// </summary>
		[DispId(91)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizeCompletion([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(92)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizePreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(93)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizeRefund([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(94)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizeSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(95)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizeVoid([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(96)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizeVoidPreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(97)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CheckCard([In] int SequenceNumber, [In] int Timeout);

		[DispId(112)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CreditSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(113)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int StartService();

		[DispId(114)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int PrintRetry([In] int SequenceNumber);

		[DispId(41)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ResetStatistics([In][MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);

		/// <summary>
		/// The buffer is passed in and replaced on return, so the caller reads the result from the
		/// same variable it supplied.
		/// </summary>
		[DispId(42)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int RetrieveStatistics([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);

		[DispId(43)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int UpdateStatistics([In][MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);

		/// <summary>
		/// pResult is out-only: nothing is sent to the object, and the variable is assigned from
		/// the value the object writes back.
		/// </summary>
		[DispId(46)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CompareFirmwareVersion([In][MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, [Out] out int pResult);

		[DispId(47)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int UpdateFirmware([In][MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);

		/// <summary>
		/// Unlike the Authorize methods, only Amount is converted to CURRENCY here; there is no
		/// TaxOthers argument.
		/// </summary>
		[DispId(98)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CashDeposit([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);

		[DispId(99)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int LockTerminal();

		[DispId(100)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int UnlockTerminal();

		[DispId(1610874894)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AccessLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);

		/// <summary>
		/// pData and pObj are both round-tripped, the same in/out shape UpdateKey uses.
		/// </summary>
		[DispId(141)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ActivateService([In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pObj);

		[DispId(142)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AddValue([In] int SequenceNumber, [In] int Timeout);

		[DispId(143)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int BeginDetection([In] int Type, [In] int Timeout);

		[DispId(144)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int BeginRemoval([In] int Timeout);

		[DispId(145)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CancelValue([In] int SequenceNumber, [In] int Timeout);

		[DispId(146)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CaptureCard();

		[DispId(147)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EndDetection();

		[DispId(148)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EndRemoval();

		[DispId(149)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnumerateCardServices();

		[DispId(151)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ReadValue([In] int SequenceNumber, [In] int Timeout);

		[DispId(152)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SubtractValue([In] int SequenceNumber, [In] int Timeout);

		[DispId(153)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int TransactionAccess([In] int Control);

		[DispId(155)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int UpdateKey([In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pObj);

		[DispId(156)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int WriteValue([In] int SequenceNumber, [In] int Timeout);

		/// <summary>
		/// Name is sent one way, while pValue is in/out and holds the object's answer after the
		/// call.
		/// </summary>
		[DispId(159)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int RetrieveResultInformation([In][MarshalAs(UnmanagedType.BStr)] string Name, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pValue);

		[DispId(160)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SetParameterInformation([In][MarshalAs(UnmanagedType.BStr)] string Name, [In][MarshalAs(UnmanagedType.BStr)] string Value);

		/// <summary>
		/// Hidden, and with the same parameter shape as RetrieveResultInformationByIndex at DispId
		/// 1111, so the two can be confused when calling by position or name.
		/// </summary>
		[DispId(1108)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		int Reserved_001([In][MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pValue);

		/// <summary>
		/// The text is sent as a single BSTR; its content is not examined on the managed side.
		/// </summary>
		[DispId(1109)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SendRequest([In][MarshalAs(UnmanagedType.BStr)] string jsonStr);

		[DispId(2042)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetCustomerReceiptCount([In] int mode);

		[DispId(2043)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetMerchantReceiptCount([In] int mode);

		[DispId(2044)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetCreditCompanyReceiptCount([In] int mode);

		[DispId(2045)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetTenantReceiptCount([In] int mode);

		/// <summary>
		/// PreserveSig makes the int the raw native return value: no HRESULT is checked, so a
		/// failure cannot raise an exception here and shows only in the number returned.
		/// GetReceiptRowid_Safecall takes the same index but goes through HRESULT checking.
		/// </summary>
		[DispId(2046)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetReceiptRowid([In] int index);

		/// <summary>
		/// With PreserveSig the BSTR is the method's direct native return; the marshaler copies it
		/// into a managed string and frees the native one.
		/// </summary>
		[DispId(2047)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string GetReceiptLabel([In] int index);

		[DispId(2048)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string GetReceiptValue([In] int index);

		[DispId(2049)]
		[PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string GetReceiptAttr([In] int index);

		[DispId(2100)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SalesReport([In] int seq, [In] int Timeout);

		[DispId(170)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CardHistory([In] int SequenceNumber, [In] int Timeout);

		/// <summary>
		/// Without PreserveSig the native method returns an HRESULT and writes the result through a
		/// hidden retval pointer; a failing HRESULT is thrown as an exception, so callers choose
		/// between this and the PreserveSig form by how they want errors reported.
		/// </summary>
		[DispId(2060)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetReceiptRowid_Safecall([In] int index);

		/// <summary>
		/// Same HRESULT-checked pattern as the rowid variant, returning the label string as retval.
		/// </summary>
		[DispId(2061)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string GetReceiptLabel_Safecall([In] int index);

		[DispId(2062)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string GetReceiptValue_Safecall([In] int index);

		[DispId(2063)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string GetReceiptAttr_Safecall([In] int index);

		[DispId(3010)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int RegisterCard([In] int SequenceNumber, [In] int Timeout);

		[DispId(3011)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GeneratePublicKey([In] int SequenceNumber, [In] int Timeout);

		[DispId(3012)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ImportKey([In] int SequenceNumber, [In] int Timeout);

		[DispId(1111)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int RetrieveResultInformationByIndex([In][MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pValue);

		[DispId(2300)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ReadMultiMedia([In] int SequenceNumber, [In] int Timeout);

		/// <summary>
		/// Count is out-only and is assigned from the object's reply.
		/// </summary>
		[DispId(2301)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetDeviceReadDataCount([Out] out int Count);

		/// <summary>
		/// id is out-only while hexString is in/out, so the string passed in is replaced by the
		/// object's value.
		/// </summary>
		[DispId(2302)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetDeviceReadDataValue([Out] out int id, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string hexString);

		[DispId(2330)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int WriteFeliCa([In] int SequenceNumber, [In] int Timeout);

		[DispId(2331)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ClearDeviceWriteData();

		/// <summary>
		/// Takes the same id and hex string pair that GetDeviceReadDataValue returns, sent by value
		/// in the opposite direction.
		/// </summary>
		[DispId(2332)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AddDeviceWriteData([In] int id, [In][MarshalAs(UnmanagedType.BStr)] string hexString);

		[DispId(2400)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CheckLastTransaction([In] int SequenceNumber, [In] int Timeout);

		[DispId(2401)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetLastAlarmSuccessReceipt([In] int SequenceNumber, [In] int Timeout);

		[DispId(3101)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetTerminalSettingInfo([In] int SequenceNumber, [In] int Timeout);

		[DispId(3102)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetTerminalSysInfo([In] int SequenceNumber, [In] int Timeout);

		[DispId(3103)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int Ping([In] int SequenceNumber, [In] int Timeout);

		[DispId(3104)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ChangeNetworkSettings([In] int SequenceNumber, [In] int Timeout);

		[DispId(3105)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetTerminalNetworkRouteInfo([In] int SequenceNumber, [In] int Timeout);

		/// <summary>
		/// Amounts pass through the same CURRENCY conversion as AuthorizeSales, with four decimal
		/// places kept.
		/// </summary>
		[DispId(3201)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CYRONORCreditSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		[DispId(3202)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int CYRONORCreditRefund([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);

		/// <summary>
		/// Void without PreserveSig still checks the native HRESULT, so a failure here surfaces as
		/// an exception rather than as a return value.
		/// </summary>
		[DispId(3204)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc((short)0x40)]
		void SOContinue([In] int OutputID);

		/// <summary>
		/// Takes the same arguments in the same order as the other Authorize methods, with both
		/// amounts converted to CURRENCY.
		/// </summary>
		[DispId(3301)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int AuthorizeReversal([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
	}
}
