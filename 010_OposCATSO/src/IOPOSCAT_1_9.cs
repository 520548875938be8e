/*
 * Declares, for .NET COM interop, a dual interface that managed code uses to call an existing COM
 * object. No method has a managed body; the runtime forwards each call to that object. A call made
 * after casting to this interface goes through the vtable in the order the members are declared
 * here, while a late-bound caller picks a member by its DispId. Both the order and the ids must
 * therefore match the COM definition. Hidden SO* members with small ids come first, followed by
 * the device methods that return an int.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;

namespace OposCAT_SO
{
    /// <summary>
    /// TypeLibType 4160 combines the dual and dispatchable flags. With ComImport, this GUID is the
    /// one QueryInterface asks the object for, and a cast throws InvalidCastException when the
    /// object does not answer it.
    /// </summary>
    [Guid("CCB93051-B81E-11D2-AB74-0040054C3719")]
    [TypeLibType(4160)]
    [ComImport]
    public interface IOPOSCAT_1_9 : IOPOSCAT_1_8
    {
        /// <summary>
        /// TypeLibFunc 64 is the hidden flag, so these SO* members are left out of type-library
        /// browsers but can still be called.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SODataDummy([In] int Status);

        /// <summary>
        /// pData and pString are both in/out, so the callee may change them and the new values are
        /// copied back into the caller's variables after the call; a null string goes across as a
        /// null BSTR.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SODirectIO([In] int EventNumber, [In] [Out] ref int pData, [MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string pString);

        /// <summary>
        /// pErrorResponse is read and written, so the caller sets it before the call and reads back
        /// whatever the callee leaves in it.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In] [Out] ref int pErrorResponse);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SOOutputComplete([In] int OutputID);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SOStatusUpdate([In] int Data);

        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        int SOProcessID();

        /// <summary>
        /// Without PreserveSig, the int returned here and by every later int method is the COM
        /// retval, and a failing HRESULT is raised as a COMException instead of being returned.
        /// </summary>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CheckHealth([In] int Level);

        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClaimDevice([In] int Timeout);

        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClearOutput();

        [DispId(36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int DirectIO([In] int Command, [In] [Out] ref int pData, [MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string pString);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ReleaseDevice();

        [DispId(90)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);

        /// <summary>
        /// Amount and TaxOthers marshal as OLE currency, a 64-bit integer scaled by 10,000, so
        /// 19.99 travels as 199900; a decimal outside that range cannot be converted, and the call
        /// fails before it reaches the object.
        /// </summary>
        [DispId(91)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeCompletion([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(92)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizePreSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(93)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeRefund([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(94)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(95)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoid([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(96)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(97)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);

        [DispId(112)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CreditSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(113)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int StartService();

        [DispId(114)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int PrintRetry([In] int SequenceNumber);

        /// <summary>
        /// StatisticsBuffer goes in as a BSTR copy and is never read back, unlike
        /// RetrieveStatistics below, where the buffer is passed by ref and replaced with the
        /// callee's text.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ResetStatistics([MarshalAs(UnmanagedType.BStr)] [In] string StatisticsBuffer);

        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveStatistics([MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string pStatisticsBuffer);

        [DispId(43)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateStatistics([MarshalAs(UnmanagedType.BStr)] [In] string StatisticsBuffer);

        /// <summary>
        /// This DispId lies far outside the small range the other members use, so a late-bound
        /// caller must use exactly this value; pResult is out only, so nothing is sent in and the
        /// callee's value is written on return.
        /// </summary>
        [DispId(1610874880)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion([In] [MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);

        [DispId(47)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateFirmware([MarshalAs(UnmanagedType.BStr)] [In] string FirmwareFileName);

        /// <summary>
        /// CashDeposit has no TaxOthers, so its single currency amount sits between the sequence
        /// number and the timeout.
        /// </summary>
        [DispId(98)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CashDeposit([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [In] int Timeout);

        [DispId(99)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int LockTerminal();

        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UnlockTerminal();
    }
}
