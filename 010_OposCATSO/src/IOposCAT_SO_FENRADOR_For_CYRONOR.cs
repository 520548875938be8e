/*
 * Declares a dual COM interface that .NET code uses to drive a service object: device claim and
 * release, sale, refund, void and pre-sale authorizations, daily logs, statistics and firmware
 * calls. It extends IOposCAT_SO_FENRADOR_For_Setting and restates every member with new, because a
 * COM-imported interface gets vtable slots only for the members it declares itself. Casting a COM
 * object to this type sends QueryInterface with the GUID below. Each call then goes either through
 * the vtable in declaration order or, for late-bound callers, through IDispatch using the DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OposCAT_SO
{
	/// <summary>
	/// The IID here must match the component's type library. FDual and FDispatchable mark that the
	/// same members can be reached both by vtable and by IDispatch::Invoke.
	/// </summary>
	[ComImport, Guid("BCCA3051-B81E-11D2-AB74-0040054C371C"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface IOposCAT_SO_FENRADOR_For_CYRONOR : IOposCAT_SO_FENRADOR_For_Setting
	{
		/// <summary>
		/// Slots follow declaration order after the IUnknown and IDispatch methods, so adding,
		/// removing or moving a member shifts every later slot and early-bound calls reach the
		/// wrong method. FHidden only hides the member from type browsers.
		/// </summary>
		[DispId(1), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SODataDummy([In] int Status);

		[DispId(2), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SODirectIO([In] int EventNumber, [In][Out]ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)]ref string pString);

		[DispId(3), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In][Out]ref int pErrorResponse);

		[DispId(4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SOOutputComplete([In] int OutputID);

		[DispId(5), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SOStatusUpdate([In] int Data);

		[DispId(9), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int SOProcessID();

		/// <summary>
		/// With no PreserveSig, a failing HRESULT is thrown as a COMException, and the int returned
		/// here is the method's retval, not the HRESULT itself.
		/// </summary>
		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int CheckHealth([In] int Level);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int ClaimDevice([In] int Timeout);

		[DispId(34)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int ClearOutput();

		[DispId(36)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int DirectIO([In] int Command, [In][Out]ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)]ref string pString);

		[DispId(38)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int ReleaseDevice();

		[DispId(90)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);

		/// <summary>
		/// Currency marshaling turns a decimal into a 64-bit integer scaled by 10,000, so 12.3456
		/// crosses as 123456. Digits past the fourth decimal place are rounded, and values beyond
		/// about ±922 trillion raise an OverflowException before the call.
		/// </summary>
		[DispId(91)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeCompletion([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(92)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizePreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(93)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeRefund([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(94)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(95)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeVoid([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(96)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeVoidPreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(97)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int CheckCard([In] int SequenceNumber, [In] int Timeout);

		[DispId(112)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int CreditSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(113)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int StartService();

		[DispId(114)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int PrintRetry([In] int SequenceNumber);

		/// <summary>
		/// Dispatch IDs need not follow slot order: 41 sits after 114 here, and late-bound callers
		/// depend only on the DispId, not on the position.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(41)]
		new int ResetStatistics([In][MarshalAs(UnmanagedType.BStr)]string StatisticsBuffer);

		[DispId(42), MethodImpl(MethodImplOptions.InternalCall)]
		new int RetrieveStatistics([In][Out][MarshalAs(UnmanagedType.BStr)]ref string pStatisticsBuffer);

		[DispId(43), MethodImpl(MethodImplOptions.InternalCall)]
		new int UpdateStatistics([In][MarshalAs(UnmanagedType.BStr)]string StatisticsBuffer);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610874880)]
		new int CompareFirmwareVersion([In][MarshalAs(UnmanagedType.BStr)]string FirmwareFileName, out int pResult);

		[DispId(47), MethodImpl(MethodImplOptions.InternalCall)]
		new int UpdateFirmware([In][MarshalAs(UnmanagedType.BStr)]string FirmwareFileName);

		[DispId(98), MethodImpl(MethodImplOptions.InternalCall)]
		new int CashDeposit([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In] int Timeout);

		[DispId(99), MethodImpl(MethodImplOptions.InternalCall)]
		new int LockTerminal();

		[MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
		new int UnlockTerminal();

		/// <summary>
		/// pDispatch is marshaled as an IDispatch pointer, so the object passed must expose
		/// IDispatch to COM.
		/// </summary>
		[DispId(1005), MethodImpl(MethodImplOptions.InternalCall)]
		new int OpenService([In][MarshalAs(UnmanagedType.BStr)]string DeviceClass, [In][MarshalAs(UnmanagedType.BStr)]string DeviceName, [In][MarshalAs(UnmanagedType.IDispatch)]object pDispatch);

		[DispId(1006)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int CloseService();

		[MethodImpl(MethodImplOptions.InternalCall), DispId(1001)]
		new int GetPropertyNumber([In] int PropIndex);
	}
}
