/*
 * Declares a dual COM interface that lets managed code call a card authorization terminal service
 * object (sales, refunds, voids, pre-sales, cash deposit, daily log, statistics, firmware and
 * service lifecycle) through a COM object. The runtime binds each member to the unmanaged object
 * by its position in the vtable. Late-bound IDispatch callers instead reach it by its DispId.
 * Reordering, inserting or removing members therefore shifts every later vtable slot. The base
 * interface contributes no slots of its own, which is why the full member list is repeated here.
 */
namespace OposCAT_SO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType 0x1040 combines the dispatchable and dual flags, so the object can be reached
    /// both through IDispatch and directly through the vtable; the Guid is the IID the runtime
    /// queries for when casting a COM object to this interface.
    /// </summary>
    [TypeLibType(0x1040), ComImport, Guid("CCC94051-B81E-11D2-AB74-0040054C3713")]
    public interface IOPOSCAT_BELRINEX : IOPOSCAT_1_10
    {
        /// <summary>
        /// TypeLibFunc 0x40 marks these callback-style members hidden in the type library; they
        /// still occupy vtable slots, so they must stay first and in this order.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void SODataDummy([In] int Status);
        [TypeLibFunc((short) 0x40), DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        /// <summary>
        /// pErrorResponse is passed by reference, so the callee can overwrite the value the caller
        /// supplied and the caller reads the changed value back after the call.
        /// </summary>
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void SOOutputComplete([In] int OutputID);
        [TypeLibFunc((short) 0x40), DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        void SOStatusUpdate([In] int Data);
        [DispId(9), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall)]
        int SOProcessID();
        /// <summary>
        /// Because PreserveSig is not applied, the int here is the COM retval: a failing HRESULT
        /// surfaces as a COMException rather than as a return value.
        /// </summary>
        [DispId(0x1f), MethodImpl(MethodImplOptions.InternalCall)]
        int CheckHealth([In] int Level);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x20)]
        int ClaimDevice([In] int Timeout);
        [DispId(0x22), MethodImpl(MethodImplOptions.InternalCall)]
        int ClearOutput();
        /// <summary>
        /// Both pData and pString are in/out; the string travels as a BSTR, and the callee may
        /// replace it with a different string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x24)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x26)]
        int ReleaseDevice();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(90)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        /// <summary>
        /// Currency amounts are marshaled as a 64-bit integer scaled by 10,000, so 12.34 crosses as
        /// 123400; digits beyond four decimals are lost, and values outside the CURRENCY range fail
        /// to marshal.
        /// </summary>
        [DispId(0x5b), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeCompletion([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5c), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5d), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5e), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5f), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x61), MethodImpl(MethodImplOptions.InternalCall)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x70), MethodImpl(MethodImplOptions.InternalCall)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x71)]
        int StartService();
        [DispId(0x72), MethodImpl(MethodImplOptions.InternalCall)]
        int PrintRetry([In] int SequenceNumber);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x29)]
        int ResetStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        /// <summary>
        /// The buffer is sent in and read back as a BSTR, so the returned statistics replace
        /// whatever string the caller passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2a)]
        int RetrieveStatistics([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        /// <summary>
        /// pResult is out only, so whatever value the variable held before the call is ignored.
        /// </summary>
        [DispId(0x60040000), MethodImpl(MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2f)]
        int UpdateFirmware([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);
        /// <summary>
        /// Unlike the authorize methods, this takes no TaxOthers, so its Currency argument is at a
        /// different parameter position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x62)]
        int CashDeposit([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
        [DispId(0x63), MethodImpl(MethodImplOptions.InternalCall)]
        int LockTerminal();
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall)]
        int UnlockTerminal();
        /// <summary>
        /// pDispatch is marshaled as an IDispatch pointer, so the object passed must be exposable
        /// to COM through IDispatch.
        /// </summary>
        [DispId(0x3ed), MethodImpl(MethodImplOptions.InternalCall)]
        int OpenService([In, MarshalAs(UnmanagedType.BStr)] string DeviceClass, [In, MarshalAs(UnmanagedType.BStr)] string DeviceName, [In, MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3ee)]
        int CloseService();
        [DispId(0x3e9), MethodImpl(MethodImplOptions.InternalCall)]
        int GetPropertyNumber([In] int PropIndex);
    }
}
