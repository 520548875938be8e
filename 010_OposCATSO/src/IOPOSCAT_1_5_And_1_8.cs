/*
 * Declares two COM interfaces that the runtime binds to existing dual interfaces by their GUIDs,
 * so managed code can call the COM object behind them either through vtable slots or by DispId.
 * IOPOSCAT_1_8 adds three statistics methods to IOPOSCAT_1_5. It first repeats every 1.5 member in
 * the same order and with the same DispIds, because a ComImport interface's vtable is laid out
 * only from its own declarations. Neither interface holds state; each call marshals its arguments
 * into the COM object and back.
 */
namespace OposCAT_SO
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType 0x1040 combines the Dispatchable and Dual flags, so members are reachable both
    /// by vtable slot and by IDispatch DispId. Casting a COM object that lacks this GUID as an
    /// interface to this type throws an InvalidCastException.
    /// </summary>
    [ComImport, Guid("CCB91051-B81E-11D2-AB74-0040054C3719"), TypeLibType((short) 0x1040)]
    public interface IOPOSCAT_1_5
    {
        /// <summary>
        /// The SO-prefixed members carry the Hidden function flag (0x40). Their position here fixes
        /// the vtable, so inserting or reordering any declaration above a method moves that
        /// method's call onto the wrong slot.
        /// </summary>
        [DispId(1), TypeLibFunc((short) 0x40)]
        void SODataDummy([In] int Status);
        [TypeLibFunc((short) 0x40), DispId(2)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), Out, In] ref string pString);
        [TypeLibFunc((short) 0x40), DispId(3)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [Out, In] ref int pErrorResponse);
        [DispId(4), TypeLibFunc((short) 0x40)]
        void SOOutputComplete([In] int OutputID);
        [TypeLibFunc((short) 0x40), DispId(5)]
        void SOStatusUpdate([In] int Data);
        [DispId(9), TypeLibFunc((short) 0x40)]
        int SOProcessID();
        [DispId(0x1f)]
        int CheckHealth([In] int Level);
        [DispId(0x20)]
        int ClaimDevice([In] int Timeout);
        [DispId(0x22)]
        int ClearOutput();
        [DispId(0x24)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
        [DispId(0x26)]
        int ReleaseDevice();
        [DispId(90)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        [DispId(0x5b)]
        int AuthorizeCompletion([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5c)]
        int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5d)]
        int AuthorizeRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5e)]
        int AuthorizeSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5f)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x60)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x61)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x70)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x71)]
        int StartService();
        [DispId(0x72)]
        int PrintRetry([In] int SequenceNumber);
    }

    /// <summary>
    /// Inheriting from IOPOSCAT_1_5 lets managed code treat a 1.8 object as a 1.5 one but does not
    /// lay out this interface's vtable, which is why every base member is declared again below.
    /// </summary>
    [ComImport, TypeLibType((short) 0x1040), Guid("CCB92051-B81E-11D2-AB74-0040054C3719")]
    public interface IOPOSCAT_1_8 : IOPOSCAT_1_5
    {
        /// <summary>
        /// These declarations must keep the exact order and DispIds of IOPOSCAT_1_5 so that their
        /// slots line up with the 1.5 members this interface extends.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(1)]
        void SODataDummy([In] int Status);
        [DispId(2), TypeLibFunc((short) 0x40)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [Out, In, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [DispId(3), TypeLibFunc((short) 0x40)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [TypeLibFunc((short) 0x40), DispId(4)]
        void SOOutputComplete([In] int OutputID);
        [TypeLibFunc((short) 0x40), DispId(5)]
        void SOStatusUpdate([In] int Data);
        [TypeLibFunc((short) 0x40), DispId(9)]
        int SOProcessID();
        [DispId(0x1f)]
        int CheckHealth([In] int Level);
        [DispId(0x20)]
        int ClaimDevice([In] int Timeout);
        [DispId(0x22)]
        int ClearOutput();
        [DispId(0x24)]
        int DirectIO([In] int Command, [Out, In] ref int pData, [Out, In, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [DispId(0x26)]
        int ReleaseDevice();
        [DispId(90)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        [DispId(0x5b)]
        int AuthorizeCompletion([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5c)]
        int AuthorizePreSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5d)]
        int AuthorizeRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5e)]
        int AuthorizeSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5f)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x60)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x61)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        [DispId(0x70)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x71)]
        int StartService();
        [DispId(0x72)]
        int PrintRetry([In] int SequenceNumber);
        /// <summary>
        /// The statistics methods take the slots after all 1.5 members, and adding a member
        /// anywhere but the end would shift them.
        /// </summary>
        [DispId(0x29)]
        int ResetStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        /// <summary>
        /// The buffer is passed by reference as a BSTR, so the callee can replace it and the caller
        /// reads the new text back. Reset and Update only send their string in.
        /// </summary>
        [DispId(0x2a)]
        int RetrieveStatistics([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        [DispId(0x2b)]
        int UpdateStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
    }
}
