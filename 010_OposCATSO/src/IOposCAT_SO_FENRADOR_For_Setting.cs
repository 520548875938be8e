/*
 * Declares the dual COM interface beneath the CYRONOR variant: it derives from IOPOSCAT_1_11 and
 * restates the same device, authorization, statistics, firmware and service calls with new, so
 * that this interface's own vtable carries them. The CYRONOR interface in turn derives from this
 * one and repeats the identical list in the identical order. As a result the two vtables line up
 * slot for slot, and the same DispIds resolve to the same members through IDispatch.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OposCAT_SO
{
	/// <summary>
	/// This interface differs from the CYRONOR interface only in the final GUID character. Each
	/// GUID must match its own type library entry, or QueryInterface will fail for that interface.
	/// </summary>
	[ComImport, Guid("BCCA3051-B81E-11D2-AB74-0040054C371B"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface IOposCAT_SO_FENRADOR_For_Setting : IOPOSCAT_1_11
	{
		/// <summary>
		/// Members must stay in this order and in step with the CYRONOR interface; a change here
		/// without the matching change there leaves one of the two vtables pointing at different
		/// methods.
		/// </summary>
		[DispId(1), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SODataDummy([In] int Status);

		/// <summary>
		/// The order of attributes inside one bracket list has no effect; only the DispId value and
		/// the member's position matter.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(2), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void SODirectIO([In] int EventNumber, [In][Out]ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)]ref string pString);

		[DispId(3), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In][Out]ref int pErrorResponse);

		[DispId(4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new void SOOutputComplete([In] int OutputID);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(5), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new void SOStatusUpdate([In] int Data);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(9), TypeLibFunc(TypeLibFuncFlags.FHidden)]
		new int SOProcessID();

		[MethodImpl(MethodImplOptions.InternalCall), DispId(31)]
		new int CheckHealth([In] int Level);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int ClaimDevice([In] int Timeout);

		[DispId(34)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int ClearOutput();

		[MethodImpl(MethodImplOptions.InternalCall), DispId(36)]
		new int DirectIO([In] int Command, [In][Out]ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)]ref string pString);

		[DispId(38)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int ReleaseDevice();

		[MethodImpl(MethodImplOptions.InternalCall), DispId(90)]
		new int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);

		[DispId(91)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeCompletion([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(92)]
		new int AuthorizePreSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		/// <summary>
		/// Amount and TaxOthers are converted separately, so each must fit the Currency range on
		/// its own; an overflow in either aborts the call before the service object is reached.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(93)]
		new int AuthorizeRefund([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(94)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeSales([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[DispId(95)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new int AuthorizeVoid([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In][MarshalAs(UnmanagedType.Currency)]decimal TaxOthers, [In] int Timeout);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(96)]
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

		[MethodImpl(MethodImplOptions.InternalCall), DispId(41)]
		new int ResetStatistics([In][MarshalAs(UnmanagedType.BStr)]string StatisticsBuffer);

		[DispId(42), MethodImpl(MethodImplOptions.InternalCall)]
		new int RetrieveStatistics([In][Out][MarshalAs(UnmanagedType.BStr)]ref string pStatisticsBuffer);

		[DispId(43), MethodImpl(MethodImplOptions.InternalCall)]
		new int UpdateStatistics([In][MarshalAs(UnmanagedType.BStr)]string StatisticsBuffer);

		/// <summary>
		/// pResult is an out parameter: the callee reads no value from the caller, and the variable
		/// is assigned from what COM writes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610874880)]
		new int CompareFirmwareVersion([In][MarshalAs(UnmanagedType.BStr)]string FirmwareFileName, out int pResult);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(47)]
		new int UpdateFirmware([In][MarshalAs(UnmanagedType.BStr)]string FirmwareFileName);

		/// <summary>
		/// CashDeposit takes one Currency value and no TaxOthers, so its slot signature differs
		/// from the authorization calls around it; an Amount of 1,000.5 crosses as 10005000.
		/// </summary>
		[DispId(98), MethodImpl(MethodImplOptions.InternalCall)]
		new int CashDeposit([In] int SequenceNumber, [In][MarshalAs(UnmanagedType.Currency)]decimal Amount, [In] int Timeout);

		[MethodImpl(MethodImplOptions.InternalCall), DispId(99)]
		new int LockTerminal();

		[MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
		new int UnlockTerminal();

		/// <summary>
		/// DeviceClass and DeviceName are marshaled into newly allocated BStrs for the call, and
		/// pDispatch goes as an IDispatch pointer.
		/// </summary>
		[DispId(1005), MethodImpl(MethodImplOptions.InternalCall)]
		new int OpenService([In][MarshalAs(UnmanagedType.BStr)]string DeviceClass, [In][MarshalAs(UnmanagedType.BStr)]string DeviceName, [In][MarshalAs(UnmanagedType.IDispatch)]object pDispatch);

		[DispId(1006), MethodImpl(MethodImplOptions.InternalCall)]
		new int CloseService();

		/// <summary>
		/// GetPropertyNumber is the last slot in the declared list; new members belong after it so
		/// that every earlier slot stays unchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1001)]
		new int GetPropertyNumber([In] int PropIndex);
	}
}
