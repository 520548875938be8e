/*
 * Declares a second dual COM interface for a card authorization terminal service object, with its
 * own IID and base interface. It repeats the same members, in the same order, with the same
 * DispIds as the other interface in this namespace. It adds one property, CoFreezeEvents, at the
 * end. As with any ComImport interface, calls go through vtable slots in declaration order, so
 * each member keeps its position only while everything above it is unchanged. The attribute order
 * on a line does not matter, but the member order does.
 */
namespace OposCAT_SO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Its IID differs from the sibling interface, so the COM object must answer QueryInterface for
    /// this GUID before a cast to this type succeeds.
    /// </summary>
    [Guid("CCC94051-B81E-11D2-AB74-0040054C3719"), TypeLibType(0x1040), ComImport]
    public interface IOPOSCAT_IXROLIX : IOposCAT_SO_FENRADOR_GB
    {
        /// <summary>
        /// These hidden members carry DispIds 1 to 5 and 9, and the dispatch ids later in the list
        /// must stay distinct from them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(1)]
        void SODataDummy([In] int Status);
        /// <summary>
        /// The event number goes in by value, while the data and string are exchanged both ways by
        /// reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2), TypeLibFunc((short) 0x40)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(3)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [TypeLibFunc((short) 0x40), DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        void SOOutputComplete([In] int OutputID);
        [TypeLibFunc((short) 0x40), DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        void SOStatusUpdate([In] int Data);
        [DispId(9), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall)]
        int SOProcessID();
        [DispId(0x1f), MethodImpl(MethodImplOptions.InternalCall)]
        int CheckHealth([In] int Level);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x20)]
        int ClaimDevice([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x22)]
        int ClearOutput();
        /// <summary>
        /// The Command, data and string triple matches SODirectIO; here the data and string also
        /// come back updated, and the int is the call's result code.
        /// </summary>
        [DispId(0x24), MethodImpl(MethodImplOptions.InternalCall)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall)]
        int ReleaseDevice();
        [DispId(90), MethodImpl(MethodImplOptions.InternalCall)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        /// <summary>
        /// Amount and TaxOthers each use the CURRENCY layout, for example 0.5 crosses as 5000 and a
        /// value with a fifth decimal place is rounded to four.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5b)]
        int AuthorizeCompletion([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5c), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x5d)]
        int AuthorizeRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5e), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5f), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x60), MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x61), MethodImpl(MethodImplOptions.InternalCall)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x70), MethodImpl(MethodImplOptions.InternalCall)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x71), MethodImpl(MethodImplOptions.InternalCall)]
        int StartService();
        [DispId(0x72), MethodImpl(MethodImplOptions.InternalCall)]
        int PrintRetry([In] int SequenceNumber);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x29)]
        int ResetStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2a)]
        int RetrieveStatistics([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2b)]
        int UpdateStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        /// <summary>
        /// This DispId is far outside the small ids around it; late-bound callers must use it
        /// exactly, while vtable callers rely only on position.
        /// </summary>
        [DispId(0x60040000), MethodImpl(MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2f)]
        int UpdateFirmware([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);
        [DispId(0x62), MethodImpl(MethodImplOptions.InternalCall)]
        int CashDeposit([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
        [DispId(0x63), MethodImpl(MethodImplOptions.InternalCall)]
        int LockTerminal();
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall)]
        int UnlockTerminal();
        /// <summary>
        /// DeviceClass and DeviceName go out as BSTRs and the third argument as an IDispatch
        /// pointer, so a plain managed object must be COM-visible.
        /// </summary>
        [DispId(0x3ed), MethodImpl(MethodImplOptions.InternalCall)]
        int OpenService([In, MarshalAs(UnmanagedType.BStr)] string DeviceClass, [In, MarshalAs(UnmanagedType.BStr)] string DeviceName, [In, MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [DispId(0x3ee), MethodImpl(MethodImplOptions.InternalCall)]
        int CloseService();
        /// <summary>
        /// This is the last method slot, and the property accessors declared below take the slots
        /// right after it.
        /// </summary>
        [DispId(0x3e9), MethodImpl(MethodImplOptions.InternalCall)]
        int GetPropertyNumber([In] int PropIndex);
        /// <summary>
        /// No DispId is given, so only the vtable position binds this property, with the getter
        /// slot before the setter; bool in a COM interface marshals as VARIANT_BOOL, so true
        /// crosses as -1 and false as 0.
        /// </summary>
        bool CoFreezeEvents { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }
}
