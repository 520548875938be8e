/*
 * Declares the managed view of a dual COM interface so that .NET code can call an existing native
 * COM object. The interface has no managed bodies, so the runtime forwards every property access
 * and method call to the native implementation. Each member carries a DispId, which lets
 * late-bound IDispatch callers and early-bound vtable callers reach the same entry. Strings cross
 * as BSTRs and decimal amounts as OLE Currency values. Most methods return an int, and several
 * exchange data through ref parameters that the native side may overwrite. Callers obtain an
 * instance by casting a COM object to this type, and the runtime confirms the cast through
 * QueryInterface with the Guid.
 */
namespace OposCAT_FenradorCO
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// The Guid is the interface identifier that QueryInterface receives when a COM object is cast
	/// to this type; if it does not match what the native object exposes, the cast throws
	/// InvalidCastException. TypeLibType 4160 is 0x1000 plus 0x40, that is
	/// TypeLibTypeFlags.FDispatchable with FDual, so the interface is reachable both through
	/// IDispatch and through its vtable. For vtable calls the slots follow declaration order, so
	/// inserting, removing or reordering members shifts every later slot.
	/// </summary>
	[Guid("BCD93051-B81E-11D2-AB74-0040054C371E")]
	[TypeLibType(4160)]
	[ComImport]
	public interface IOposCAT_CO_FENRADOR_Delphi : IOposCAT_CO_FENRADOR
	{
		/// <summary>
		/// TypeLibFunc(64) is TypeLibFuncFlags.FHidden, and the same flag sits on every SO-prefixed
		/// member down to SOProcessID; hidden members stay callable from managed code. SODataDummy
		/// returns nothing, so the caller learns of a failure only through the exception raised for
		/// a failing HRESULT.
		/// </summary>
		[DispId(1)]
		[TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void SODataDummy([In] int Status);
		/// <summary>
		/// Both pData and pString travel in both directions. The native side sees the caller's
		/// values and may replace them, and after the call the managed variables hold whatever it
		/// left there. A null pString goes in as a null BSTR.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(64)]
		void SODirectIO([In] int EventNumber, [Out, In] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);
		/// <summary>
		/// The three leading ints are input only; pErrorResponse is the single value SOError can
		/// hand back to the caller through its ref slot.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[TypeLibFunc(64)]
		void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [Out, In] ref int pErrorResponse);
		[DispId(4)]
		[TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void SOOutputComplete([In] int OutputID);
		[DispId(5)]
		[TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void SOStatusUpdate([In] int Data);
		/// <summary>
		/// Because PreserveSig is absent, the int comes from the retval of the underlying call, and
		/// a failing HRESULT throws instead of being returned.
		/// </summary>
		[DispId(9)]
		[TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int SOProcessID();
		/// <summary>
		/// The property and its getter carry the same DispId, 0x31. An IDispatch caller reads it
		/// with a property-get invoke on that id, so the two attributes must stay in step.
		/// </summary>
		[DispId(0x31)]
		int OpenResult { [DispId(0x31), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// A single DispId covers both accessors. Through IDispatch a read and a write are told
		/// apart by the invoke kind, property get versus property put, not by separate ids.
		/// </summary>
		[DispId(11)]
		int BinaryConversion { [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
		[DispId(12)]
		int CapPowerReporting { [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// The native getter returns a BSTR, which the runtime turns into a managed string and then
		/// frees; a null BSTR arrives as null.
		/// </summary>
		[DispId(13)]
		string CheckHealthText { [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// In COM interop a bool in an interface member is marshalled by default as VARIANT_BOOL,
		/// so true crosses as -1 and false as 0, and any nonzero value coming back reads as true.
		/// </summary>
		[DispId(14)]
		bool Claimed { [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// The setter's value is marked In only. The native side receives it, but the runtime
		/// copies nothing back into the caller's argument.
		/// </summary>
		[DispId(0x11)]
		bool DeviceEnabled { [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
		[DispId(0x12)]
		bool FreezeEvents { [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
		[DispId(0x13)]
		int OutputID { [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(20)]
		int PowerNotify { [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
		[DispId(0x15)]
		int PowerState { [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x16)]
		int ResultCode { [DispId(0x16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x17)]
		int ResultCodeExtended { [DispId(0x17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x18)]
		int State { [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x19)]
		string ControlObjectDescription { [DispId(0x19), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x1a)]
		int ControlObjectVersion { [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x1b)]
		string ServiceObjectDescription { [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x1c)]
		int ServiceObjectVersion { [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x1d)]
		string DeviceDescription { [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(30)]
		string DeviceName { [DispId(30), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x1f)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int CheckHealth([In] int Level);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x20)]
		int ClaimDevice([In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x22)]
		int ClearOutput();
		[DispId(0x23)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int Close();
		[DispId(0x24)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int DirectIO([In] int Command, [Out, In] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);
		[DispId(0x25)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int Open([In][MarshalAs(UnmanagedType.BStr)] string DeviceName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x26)]
		int ReleaseDevice();
		[DispId(50)]
		string AccountNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(50), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// This is a read-write string. The setter hands the managed string to the native side as a
		/// BStr, and the getter returns a BStr converted the same way as the other string
		/// properties.
		/// </summary>
		[DispId(0x33)]
		string AdditionalSecurityInformation { [DispId(0x33), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)][DispId(0x33), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
		[DispId(0x34)]
		string ApprovalCode { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x35)]
		bool AsyncMode { [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x36)]
		bool CapAdditionalSecurityInformation { [DispId(0x36), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x37)]
		bool CapAuthorizeCompletion { [DispId(0x37), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x38)]
		bool CapAuthorizePreSales { [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x39)]
		bool CapAuthorizeRefund { [DispId(0x39), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3a)]
		bool CapAuthorizeVoid { [DispId(0x3a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3b)]
		bool CapAuthorizeVoidPreSales { [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3c)]
		bool CapCenterResultCode { [DispId(0x3c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3d)]
		bool CapCheckCard { [DispId(0x3d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3e)]
		int CapDailyLog { [DispId(0x3e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3f)]
		bool CapInstallments { [DispId(0x3f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x40)]
		bool CapPaymentDetail { [DispId(0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x41)]
		bool CapTaxOthers { [DispId(0x41), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// The DispIds run out of sequence here: 0x43 is declared before 0x42. IDispatch lookup
		/// goes by id, so late binding is unaffected, but vtable slots follow this declaration
		/// order, and the two entries must keep their current positions.
		/// </summary>
		[DispId(0x43)]
		bool CapTrainingMode { [DispId(0x43), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x42)]
		bool CapTransactionNumber { [DispId(0x42), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x44)]
		string CardCompanyID { [DispId(0x44), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x45)]
		string CenterResultCode { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x45), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(70)]
		string DailyLog { [return: MarshalAs(UnmanagedType.BStr)] [DispId(70), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x47)]
		int PaymentCondition { [DispId(0x47), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x48)]
		string PaymentDetail { [DispId(0x48), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x49)]
		int SequenceNumber { [DispId(0x49), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x4a)]
		string SlipNumber { [DispId(0x4a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x4b)]
		bool TrainingMode { [DispId(0x4b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x4b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
		[DispId(0x4c)]
		string TransactionNumber { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x4c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x4d)]
		int TransactionType { [DispId(0x4d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x4e)]
		int PaymentMedia { [DispId(0x4e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x4e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(90)]
		int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
		/// <summary>
		/// Amount and TaxOthers cross as OLE Currency, a 64-bit integer scaled by 10,000. For
		/// example, 1234.5 is sent as 12345000, only four fractional digits survive, and values
		/// beyond about plus or minus 922 trillion cannot be converted, so the call fails before
		/// reaching the native side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x5b)]
		int AuthorizeCompletion([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
		/// <summary>
		/// AuthorizePreSales, AuthorizeRefund, AuthorizeSales, AuthorizeVoid, AuthorizeVoidPreSales
		/// and CreditSales share the parameter shape of AuthorizeCompletion: an int SequenceNumber,
		/// two Currency amounts and an int Timeout, each passed by value and input only.
		/// </summary>
		[DispId(0x5c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int AuthorizePreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5d)]
		int AuthorizeRefund([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In][MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
		[DispId(0x5e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int AuthorizeSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
		[DispId(0x5f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int AuthorizeVoid([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
		[DispId(0x60), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int AuthorizeVoidPreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
		/// <summary>
		/// CheckCard takes no amount, only SequenceNumber and Timeout, so no Currency conversion
		/// can fail on this call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x61)]
		int CheckCard([In] int SequenceNumber, [In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x70)]
		int CreditSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
		/// <summary>
		/// StartService takes no arguments; its int result comes through the retval, and failing
		/// HRESULTs throw like the other non-PreserveSig members.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x71)]
		int StartService();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x72)]
		int PrintRetry([In] int SequenceNumber);
		/// <summary>
		/// Amount is a read-write Currency property whose declaration spans two lines. Both
		/// accessors use DispId 0x174, and both convert through the 10,000 scale, so 0.0001 is the
		/// smallest nonzero step that round-trips.
		/// </summary>
		[DispId(0x174)]
		decimal Amount { [DispId(0x174), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Currency)] get;
		[DispId(0x174), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.Currency)] set; }
		/// <summary>
		/// BalanceOfPoint and the later Balance and SettledAmount are read-only Currency values;
		/// the runtime converts each returned 64-bit scaled integer back into a decimal by dividing
		/// by 10,000.
		/// </summary>
		[DispId(0x178)]
		decimal BalanceOfPoint { [DispId(0x178), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Currency)] get; }
		[DispId(0x179)]
		bool CapActivateService { [DispId(0x179), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x17a)]
		bool CapAddValue { [DispId(0x17a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x17b)]
		bool CapCancelValue { [DispId(0x17b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x17e)]
		bool CapElectronicMoney { [DispId(0x17e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x185)]
		bool CapSubtractValue { [DispId(0x185), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x18d)]
		string CurrentService { [DispId(0x18d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// CapStatisticsReporting uses a low DispId, 0x27, yet is declared after 0x18d. Its vtable
		/// slot therefore follows CurrentService, and its id only matters for late binding.
		/// </summary>
		[DispId(0x27)]
		bool CapStatisticsReporting { [DispId(0x27), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(40)]
		bool CapUpdateStatistics { [DispId(40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// ResetStatistics and UpdateStatistics take their buffer as input only.
		/// RetrieveStatistics, next, is the one of the three whose buffer string comes back
		/// changed.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x29)]
		int ResetStatistics([In][MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
		/// <summary>
		/// pStatisticsBuffer is in and out. The caller's string is sent first, and the managed
		/// variable then holds the BSTR the native side leaves in the slot, which may be a
		/// different string.
		/// </summary>
		[DispId(0x2a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int RetrieveStatistics([In, Out][MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2b)]
		int UpdateStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
		[DispId(0x2c)]
		bool CapCompareFirmwareVersion { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2c)] get; }
		[DispId(0x2d)]
		bool CapUpdateFirmware { [DispId(0x2d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		/// <summary>
		/// pResult is out only, so its prior value is never sent. After a successful call the
		/// caller's variable holds the value the native side wrote; FirmwareFileName is an in-only
		/// BStr.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x2e)]
		int CompareFirmwareVersion([In][MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x2f)]
		int UpdateFirmware([In][MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);
		[DispId(0x4f)]
		decimal Balance { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4f)] [return: MarshalAs(UnmanagedType.Currency)] get; }
		[DispId(80)]
		bool CapCashDeposit { [DispId(80), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x51)]
		bool CapLockTerminal { [DispId(0x51), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x52)]
		bool CapLogStatus { [DispId(0x52), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x53)]
		bool CapUnlockTerminal { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x53)] get; }
		[DispId(0x54)]
		int LogStatus { [DispId(0x54), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x55)]
		decimal SettledAmount { [DispId(0x55), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Currency)] get; }
		/// <summary>
		/// Unlike the authorize family, CashDeposit takes a single Currency Amount with no
		/// TaxOthers, followed by Timeout.
		/// </summary>
		[DispId(0x62), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int CashDeposit([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x63)]
		int LockTerminal();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(100)]
		int UnlockTerminal();
		/// <summary>
		/// AccessLog's DispId, 0x6004000e, lies far outside the small ranges its neighbours use.
		/// Late-bound callers reach this method only through that exact id, which does not follow
		/// from the members around it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x6004000e)]
		int AccessLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
		/// <summary>
		/// pData and pObj are both in and out. pObj is marshalled as a BStr string, and the managed
		/// variables carry the native replacements after the call; UpdateKey below has the same
		/// shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x8d)]
		int ActivateService([Out, In] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pObj);
		/// <summary>
		/// AddValue, CancelValue, ReadValue, SubtractValue and WriteValue each take only
		/// SequenceNumber and Timeout by value. None of them carries an amount, and none can write
		/// data back through its parameters.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x8e)]
		int AddValue([In] int SequenceNumber, [In] int Timeout);
		/// <summary>
		/// BeginDetection and BeginRemoval take a Timeout, while EndDetection and EndRemoval take
		/// no arguments; these signatures impose no order of calls on the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x8f)]
		int BeginDetection([In] int Type, [In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x90)]
		int BeginRemoval([In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x91)]
		int CancelValue([In] int SequenceNumber, [In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x92)]
		int CaptureCard();
		[DispId(0x93), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int EndDetection();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x94)]
		int EndRemoval();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x95)]
		int EnumerateCardServices();
		[DispId(0x97), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int ReadValue([In] int SequenceNumber, [In] int Timeout);
		[DispId(0x98), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int SubtractValue([In] int SequenceNumber, [In] int Timeout);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x99)]
		int TransactionAccess([In] int Control);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x9b)]
		int UpdateKey([Out, In] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pObj);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x9c)]
		int WriteValue([In] int SequenceNumber, [In] int Timeout);
		/// <summary>
		/// Name is input only. pValue is sent with whatever the caller put in it and comes back
		/// holding the native side's BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x9f)]
		int RetrieveResultInformation([In][MarshalAs(UnmanagedType.BStr)] string Name, [In, Out][MarshalAs(UnmanagedType.BStr)] ref string pValue);
		/// <summary>
		/// Both strings here are input only, so SetParameterInformation returns nothing but its int
		/// result.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(160)]
		int SetParameterInformation([In][MarshalAs(UnmanagedType.BStr)] string Name, [In][MarshalAs(UnmanagedType.BStr)] string Value);
		/// <summary>
		/// ComPort, ProcessDate, TerminalID, BusinessUnitID, CachRegisterNumber and ReceiptNumber
		/// are read-write BStr properties. Each puts its getter and setter under one DispId, and
		/// each setter passes its value in only.
		/// </summary>
		[DispId(0x3e9)]
		string ComPort { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3e9)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3e9)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x3ea)]
		string ResponseCode { [return: MarshalAs(UnmanagedType.BStr)][DispId(0x3ea), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3eb)]
		string RequestedData { [DispId(0x3eb), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x3ec)]
		string ResponseCause { [DispId(0x3ec), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// DebugMode is a read-write int property whose setter value is marked In.
		/// </summary>
		[DispId(0x1785)]
		int DebugMode { [DispId(0x1785), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x1785), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
		[DispId(0x456)]
		int IsAvailableAll { [DispId(0x456), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x44f)]
		string Message { [DispId(0x44f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x450)]
		string ResponseData { [DispId(0x450), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x451)]
		string ProcessDate { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x451)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x451)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x452)]
		string TerminalID { [DispId(0x452), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x452)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x453)]
		string UpdVarList { [DispId(0x453), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x515)]
		string BusinessUnitID { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x515)] get; [DispId(0x515), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x516)]
		string CachRegisterNumber { [DispId(0x516), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x516)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x517)]
		string ReceiptNumber { [DispId(0x517), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x517)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		/// <summary>
		/// TypeLibFunc(0x40) is the same FHidden flag written as 64 on the SO members. DispId 1108
		/// is 0x454, which sits between UpdVarList at 0x453 and SendRequest at 0x455; Name and
		/// index are input only, and pValue comes back from the native side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(0x40), DispId(1108)]
		int Reserved_001([In][MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In, Out][MarshalAs(UnmanagedType.BStr)] ref string pValue);
		/// <summary>
		/// jsonStr goes across as an in-only BStr. This interface does not parse or validate its
		/// content.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x455)]
		int SendRequest([In][MarshalAs(UnmanagedType.BStr)] string jsonStr);
		/// <summary>
		/// GetCustomerReceiptCount, GetMerchantReceiptCount, GetCreditCompanyReceiptCount and
		/// GetTenantReceiptCount occupy DispIds 0x7fa to 0x7fd. Each takes one int mode by value
		/// and returns its count through the retval.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x7fa)]
		int GetCustomerReceiptCount([In] int mode);
		[DispId(0x7fb), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int GetMerchantReceiptCount([In] int mode);
		[DispId(0x7fc), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int GetCreditCompanyReceiptCount([In] int mode);
		[DispId(0x7fd), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int GetTenantReceiptCount([In] int mode);
		/// <summary>
		/// PreserveSig makes the int the native method's own return value rather than a retval
		/// behind an HRESULT. No HRESULT is checked, so a failure does not throw here and must be
		/// recognised from the value itself.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x7fe)]
		int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
		/// <summary>
		/// With PreserveSig the native method returns the BSTR directly; the runtime converts it
		/// into a managed string and frees it, and a null BSTR yields null.
		/// </summary>
		[DispId(0x7ff), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
		/// <summary>
		/// GetReceiptValue and GetReceiptAttr follow the same PreserveSig BSTR-return pattern as
		/// GetReceiptLabel, at DispIds 0x800 and 0x801.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x800)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x801)]
		string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
		/// <summary>
		/// SalesReport takes seq and Timeout by value, the same two-int shape as CardHistory below.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x834)]
		int SalesReport([In] int seq, [In] int Timeout);
		/// <summary>
		/// ErrorCode, ErrorCodeExtended and Errorcodedetail occupy 0x3ed to 0x3ef, directly after
		/// the 0x3ea to 0x3ec string properties. All three are read-only, and Errorcodedetail
		/// returns a BStr.
		/// </summary>
		[DispId(0x3ed)]
		int ErrorCode { [DispId(0x3ed), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3ee)]
		int ErrorCodeExtended { [DispId(0x3ee), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[DispId(0x3ef)]
		string Errorcodedetail { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x3ef), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(170)]
		int CardHistory([In] int SequenceNumber, [In] int Timeout);
		/// <summary>
		/// The _Safecall members mirror GetReceiptRowid, GetReceiptLabel, GetReceiptValue and
		/// GetReceiptAttr under DispIds 0x80c to 0x80f, but without PreserveSig. The native method
		/// returns an HRESULT with the value in a retval, so a failing HRESULT throws instead of
		/// being returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(0x80c)]
		int GetReceiptRowid_Safecall([In] int index);
		/// <summary>
		/// As with GetReceiptRowid_Safecall, index is an in-only int. The returned BSTR is
		/// converted to a managed string and freed only after the HRESULT has succeeded.
		/// </summary>
		[DispId(0x80d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetReceiptLabel_Safecall([In] int index);
		[DispId(0x80e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetReceiptValue_Safecall([In] int index);
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x80f)]
		string GetReceiptAttr_Safecall([In] int index);
	}
}
