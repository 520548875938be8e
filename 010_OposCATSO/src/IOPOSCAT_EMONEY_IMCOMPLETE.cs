/*
 * Declares a second COM interface that lists the same members as the 1.9 interface, id for id,
 * through UnlockTerminal, and then adds three more: OpenService, CloseService and
 * GetPropertyNumber. As with any ComImport interface, the runtime builds vtable calls from the
 * order declared here and late-bound calls from the DispIds. Inserting or removing a member
 * anywhere above shifts the slot of every member after it. Money values marshal as OLE currency
 * and strings as BSTRs, and a failing HRESULT becomes an exception instead of a return value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;

namespace OposCAT_SO
{
    /// <summary>
    /// The electronic-money interface repeats every member of the 1.9 interface with the same
    /// DispIds. It derives from IOPOSCAT_BELRINEX instead of IOPOSCAT_1_8 and has its own GUID, so an
    /// object is cast to it separately and not through IOPOSCAT_1_9.
    /// </summary>
    [Guid("CCC94051-B81E-11D2-AB74-0040054C3714")]
    [TypeLibType(4160)]
    [ComImport]
    public interface IOPOSCAT_EMONEY_IMCOMPLETE : IOPOSCAT_BELRINEX
    {
        /// <summary>
        /// These hidden members return void, so the caller gets no result from them, though a
        /// failing HRESULT from any of them is still thrown as an exception.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SODataDummy([In] int Status);

        /// <summary>
        /// EventNumber is input only, while pData and pString are copied back, so afterward the
        /// caller sees what the callee wrote, or its own values if the callee left them alone.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
        void SODirectIO([In] int EventNumber, [In] [Out] ref int pData, [MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string pString);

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

        /// <summary>
        /// SOProcessID's int comes back as the retval of the COM call, with the HRESULT checked
        /// separately by the runtime.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(64)]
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

        [DispId(36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int DirectIO([In] int Command, [In] [Out] ref int pData, [MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string pString);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ReleaseDevice();

        /// <summary>
        /// AccessDailyLog takes only ints, and Type and Timeout are passed unchanged, with no range
        /// check on the managed side.
        /// </summary>
        [DispId(90)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);

        /// <summary>
        /// Each currency argument is a count of ten-thousandths, so 1234.5 becomes 12345000; a
        /// decimal beyond roughly 922 trillion cannot be converted, and the call fails before it
        /// reaches the object.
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

        /// <summary>
        /// CreditSales takes the same four arguments as the Authorize methods, but its DispId 112
        /// lies outside their 91 to 97 run, so a late-bound caller cannot derive it from them.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CreditSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency)] [In] decimal Amount, [MarshalAs(UnmanagedType.Currency)] [In] decimal TaxOthers, [In] int Timeout);

        [DispId(113)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int StartService();

        [DispId(114)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int PrintRetry([In] int SequenceNumber);

        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ResetStatistics([MarshalAs(UnmanagedType.BStr)] [In] string StatisticsBuffer);

        /// <summary>
        /// The statistics buffer is passed by ref as a BSTR, so whatever text the callee returns
        /// replaces the caller's string.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveStatistics([MarshalAs(UnmanagedType.BStr)] [In] [Out] ref string pStatisticsBuffer);

        [DispId(43)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateStatistics([MarshalAs(UnmanagedType.BStr)] [In] string StatisticsBuffer);

        /// <summary>
        /// pResult is an out parameter, so its prior value is not sent and the callee's value is
        /// stored on return; the int result is the retval, separate from pResult.
        /// </summary>
        [DispId(1610874880)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion([In] [MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);

        [DispId(47)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateFirmware([MarshalAs(UnmanagedType.BStr)] [In] string FirmwareFileName);

        /// <summary>
        /// Only one currency value travels here, Amount, so the conversion limit applies to that
        /// argument alone.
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

        /// <summary>
        /// pDispatch is marshaled as an IDispatch pointer, so the object passed must expose
        /// IDispatch, and null goes across as a null pointer. DeviceClass and DeviceName travel as
        /// BSTR copies that the callee cannot return changed.
        /// </summary>
        [DispId(1005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int OpenService([MarshalAs(UnmanagedType.BStr)] [In] string DeviceClass, [MarshalAs(UnmanagedType.BStr)] [In] string DeviceName, [MarshalAs(UnmanagedType.IDispatch)] [In] object pDispatch);

        /// <summary>
        /// CloseService and OpenService use ids in the 1000 range, apart from the device methods,
        /// so late-bound callers reach them only by these values.
        /// </summary>
        [DispId(1006)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CloseService();

        /// <summary>
        /// GetPropertyNumber passes one int index in and returns the int retval, and PropIndex is
        /// not bounds-checked before the call.
        /// </summary>
        [DispId(1001)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetPropertyNumber([In] int PropIndex);
    }
}
