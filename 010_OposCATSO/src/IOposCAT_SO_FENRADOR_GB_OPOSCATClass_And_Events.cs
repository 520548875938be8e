/*
 * Declares the COM interop surface for an OPOS CAT service: a dual interface through which a host
 * drives a service object, a creatable coclass whose members are all extern, and a dispatch-only
 * interface that carries event callbacks back to the host. No managed bodies exist here, so every
 * call is marshaled by the runtime. Calls are matched by DispId when late-bound and by declaration
 * order when bound through the dual interface's vtable. Amounts cross as COM CURRENCY and strings
 * as BSTR, and each ref parameter is copied back after the call so the callee can change it.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OposCAT_SO
{
    /// <summary>
    /// TypeLibType 0x1040 combines FDispatchable and FDual, and no InterfaceType attribute is
    /// given, so the runtime treats this as a dual interface. Early-bound calls use vtable slots
    /// laid out in the order members are declared below, and the base interface's members are not
    /// placed ahead of them. Reordering, inserting or removing members would send calls to the
    /// wrong slot.
    /// </summary>
    [Guid("BCCA3051-B81E-11D2-AB74-0040054C371D")]
    [TypeLibType((short)0x1040)]
    [ComImport]
    public interface IOposCAT_SO_FENRADOR_GB : IOposCAT_SO_FENRADOR_For_CYRONOR
    {
        /// <summary>
        /// Members with TypeLibFunc 0x40 (FHidden) are hidden from type-library browsers but stay
        /// callable. Here those are DispIds 1 through 5 and 9.
        /// </summary>
        [DispId(1)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SODataDummy([In] int Status);
        /// <summary>
        /// Has the same parameter list as DirectIOEvent under the same DispId 2. Both pData and
        /// pString are in/out, so whatever the callee writes replaces the caller's values when the
        /// call returns.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc((short)0x40)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), Out, In] ref string pString);
        /// <summary>
        /// pErrorResponse is the only in/out value here, so the callee can hand back a different
        /// response code. This mirrors ErrorEvent, which has the same DispId 3 and the same
        /// parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        [TypeLibFunc((short)0x40)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        void SOOutputComplete([In] int OutputID);
        [DispId(5)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SOStatusUpdate([In] int Data);
        /// <summary>
        /// Unlike the other hidden members, which return void, this one returns an int produced by
        /// the COM object.
        /// </summary>
        [DispId(9)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int SOProcessID();
        /// <summary>
        /// Every non-hidden method returns an int from the COM object, and this managed declaration
        /// neither checks nor translates it. Level is passed through as given.
        /// </summary>
        [DispId(0x1f)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CheckHealth([In] int Level);
        /// <summary>
        /// Timeout is forwarded unchanged. Any meaning of zero or negative values is up to the
        /// service object, because nothing here validates it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x20)]
        int ClaimDevice([In] int Timeout);
        [DispId(0x22)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ClearOutput();
        /// <summary>
        /// Command is in-only, while pData and pString round-trip. A null pString is marshaled as a
        /// null BSTR.
        /// </summary>
        [DispId(0x24)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), Out, In] ref string pString);
        [DispId(0x26)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ReleaseDevice();
        /// <summary>
        /// SequenceNumber, Type and Timeout are plain ints forwarded unchanged, and range checks,
        /// if any, happen inside the service object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(90)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        /// <summary>
        /// MarshalAs Currency converts each decimal to a COM CURRENCY, which is a 64-bit integer
        /// scaled by 10,000 with four fixed decimal places. For example, an Amount of 19.99 travels
        /// as 199900. A decimal outside the CURRENCY range cannot be converted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x5b)]
        int AuthorizeCompletion([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x5c)]
        int AuthorizePreSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x5d)]
        int AuthorizeRefund([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        /// <summary>
        /// Same shape as the other Authorize methods: sequence number, two CURRENCY amounts and a
        /// timeout. Only the DispId tells them apart on a late-bound call.
        /// </summary>
        [DispId(0x5e)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AuthorizeSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x5f)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x60)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x61)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        /// <summary>
        /// The DispIds jump from 0x61 to 0x70 here. Each value must match the type library exactly,
        /// since late-bound callers dispatch by number, not by name.
        /// </summary>
        [DispId(0x70)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x71)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int StartService();
        [DispId(0x72)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int PrintRetry([In] int SequenceNumber);
        /// <summary>
        /// StatisticsBuffer is in-only. Compare RetrieveStatistics, whose buffer comes back filled.
        /// </summary>
        [DispId(0x29)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ResetStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        /// <summary>
        /// The buffer is passed by reference and copied back after the call. The caller's string is
        /// therefore replaced with whatever the service writes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x2a)]
        int RetrieveStatistics([MarshalAs(UnmanagedType.BStr), In, Out] ref string pStatisticsBuffer);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x2b)]
        int UpdateStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        /// <summary>
        /// pResult is out-only, so its incoming value is ignored and it is always assigned when the
        /// call returns.
        /// </summary>
        [DispId(0x60040000)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CompareFirmwareVersion([MarshalAs(UnmanagedType.BStr), In] string FirmwareFileName, out int pResult);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x2f)]
        int UpdateFirmware([MarshalAs(UnmanagedType.BStr), In] string FirmwareFileName);
        /// <summary>
        /// Unlike the Authorize methods, this takes a single CURRENCY amount and no TaxOthers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x62)]
        int CashDeposit([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In] int Timeout);
        [DispId(0x63)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int LockTerminal();
        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int UnlockTerminal();
        /// <summary>
        /// pDispatch is marshaled as IDispatch, so the passed object must expose an IDispatch
        /// implementation. A managed object needs COM visibility for this to succeed.
        /// </summary>
        [DispId(0x3ed)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int OpenService([MarshalAs(UnmanagedType.BStr), In] string DeviceClass, [MarshalAs(UnmanagedType.BStr), In] string DeviceName, [In, MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        /// <summary>
        /// Uses DispId 0x3ee, next to OpenService's 0x3ed.
        /// </summary>
        [DispId(0x3ee)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CloseService();
        /// <summary>
        /// PropIndex is forwarded unchanged and the int result is returned as given.
        /// </summary>
        [DispId(0x3e9)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetPropertyNumber([In] int PropIndex);
    }

    /// <summary>
    /// ComImport with a class GUID makes the runtime create the underlying COM object when this
    /// class is instantiated with new. TypeLibType 2 is FCanCreate, and ClassInterface 0 (None)
    /// means no extra class interface is generated. Callers reach the members through the listed
    /// interfaces.
    /// </summary>
    [ComImport]
    [Guid("7DD012F2-E69E-4EB7-B64F-833B27BF87B5")]
    [ClassInterface((short)0)]
    [TypeLibType((short)2)]
    public class OPOSCATClass : OPOSCAT, IOPOSCAT_IXROLIX, _IOPOSCATEvents_Event, IOPOSCAT, IOPOSCAT_1_9, IOPOSCAT_1_8, IOPOSCAT_1_5
    {
        /// <summary>
        /// These members repeat the dual interface's members with the same DispIds and signatures.
        /// Because they are extern with InternalCall, calls are forwarded to the COM object rather
        /// than running managed code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [TypeLibFunc((short)0x40)]
        public virtual extern void SODataDummy([In] int Status);
        [TypeLibFunc((short)0x40)]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [TypeLibFunc((short)0x40)]
        public virtual extern void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        public virtual extern void SOOutputComplete([In] int OutputID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(5)]
        public virtual extern void SOStatusUpdate([In] int Data);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        [TypeLibFunc((short)0x40)]
        public virtual extern int SOProcessID();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x1f)]
        public virtual extern int CheckHealth([In] int Level);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x20)]
        public virtual extern int ClaimDevice([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x22)]
        public virtual extern int ClearOutput();
        [DispId(0x24)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int DirectIO([In] int Command, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x26)]
        public virtual extern int ReleaseDevice();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(90)]
        public virtual extern int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        /// <summary>
        /// Currency marshaling here must match the interface declaration, or callers going through
        /// the class and through the interface would pass amounts differently.
        /// </summary>
        [DispId(0x5b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AuthorizeCompletion([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AuthorizeRefund([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AuthorizeSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x5f)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x60)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AuthorizeVoidPreSales([In] int SequenceNumber, [MarshalAs(UnmanagedType.Currency), In] decimal Amount, [MarshalAs(UnmanagedType.Currency), In] decimal TaxOthers, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x61)]
        public virtual extern int CheckCard([In] int SequenceNumber, [In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x70)]
        public virtual extern int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        [DispId(0x71)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int StartService();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x72)]
        public virtual extern int PrintRetry([In] int SequenceNumber);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x29)]
        public virtual extern int ResetStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x2a)]
        public virtual extern int RetrieveStatistics([MarshalAs(UnmanagedType.BStr), In, Out] ref string pStatisticsBuffer);
        [DispId(0x2b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int UpdateStatistics([MarshalAs(UnmanagedType.BStr), In] string StatisticsBuffer);
        [DispId(0x60040000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CompareFirmwareVersion([MarshalAs(UnmanagedType.BStr), In] string FirmwareFileName, out int pResult);
        [DispId(0x2f)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int UpdateFirmware([MarshalAs(UnmanagedType.BStr), In] string FirmwareFileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x62)]
        public virtual extern int CashDeposit([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
        [DispId(0x63)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int LockTerminal();
        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int UnlockTerminal();
        /// <summary>
        /// Mirrors the interface's OpenService, including IDispatch marshaling of pDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3ed)]
        public virtual extern int OpenService([MarshalAs(UnmanagedType.BStr), In] string DeviceClass, [MarshalAs(UnmanagedType.BStr), In] string DeviceName, [In, MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x3ee)]
        public virtual extern int CloseService();
        [DispId(0x3e9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetPropertyNumber([In] int PropIndex);
        /// <summary>
        /// Both accessors are extern, so reads and writes go straight to the COM object with no
        /// managed backing field.
        /// </summary>
        public virtual extern bool CoFreezeEvents { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The five events have no managed add or remove bodies. Subscribing goes through the
        /// runtime's COM event support, and handlers are invoked when the object raises the
        /// matching _IOPOSCATEvents member.
        /// </summary>
        public virtual extern event _IOPOSCATEvents_DirectIOEventEventHandler DirectIOEvent;
        public virtual extern event _IOPOSCATEvents_ErrorEventEventHandler ErrorEvent;
        public virtual extern event _IOPOSCATEvents_OutputCompleteEventEventHandler OutputCompleteEvent;
        public virtual extern event _IOPOSCATEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
        public virtual extern event _IOPOSCATEvents_ContinueEventEventHandler ContinueEvent;
    }

    /// <summary>
    /// InterfaceType 2 is InterfaceIsIDispatch, so these callbacks arrive only through
    /// IDispatch.Invoke by DispId. Member order does not matter, but each DispId must match what
    /// the COM object raises.
    /// </summary>
    [TypeLibType((short)0x1000)]
    [Guid("CCB90053-B81E-11D2-AB74-0040054C3719")]
    [InterfaceType((short)2)]
    [ComImport]
    public interface _IOPOSCATEvents
    {
        /// <summary>
        /// PreserveSig keeps the signature exactly as declared, with no HRESULT translation.
        /// Changes a handler makes to pData or pString are copied back to the raiser.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DirectIOEvent([In] int EventNumber, [In, Out] ref int pData, [MarshalAs(UnmanagedType.BStr), Out, In] ref string pString);
        /// <summary>
        /// A handler can set pErrorResponse, and that value is returned to the COM object that
        /// raised the event.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ErrorEvent([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [Out, In] ref int pErrorResponse);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        void OutputCompleteEvent([In] int OutputID);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StatusUpdateEvent([In] int Data);
        /// <summary>
        /// ContinueEvent uses DispId 6, which has no SO counterpart among the dual interface's
        /// hidden members. OutputID is in-only.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ContinueEvent([In] int OutputID);
    }
}
