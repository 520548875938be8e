/*
 * Declares the managed binding to a dual COM interface, so .NET code can call a native object
 * through one typed reference. The members are named for device control, payment authorizations,
 * card data, receipts and terminal maintenance. Early-bound calls go through vtable slots in
 * declaration order, and late-bound callers go by the DispId values. Most members return an int,
 * carry data back through ref and out parameters as ints and BSTR strings, and pass money as COM
 * currency. Four receipt getters keep raw native results through PreserveSig, while their
 * _Safecall twins turn failures into exceptions.
 */
namespace OposCAT_FenradorCO
{

    /// <summary>
    /// The GUID is the interface ID the runtime asks for when a COM object is cast to this type; if
    /// it does not match the native interface, the cast fails with InvalidCastException. With no
    /// InterfaceType attribute, the runtime treats a ComImport interface as dual. It calls members
    /// through vtable slots placed after the seven IUnknown and IDispatch slots, in the order
    /// declared here. Inserting, deleting or reordering members therefore shifts every later call
    /// onto the wrong native function. TypeLibType only records flags for type-library tools.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("BCD93051-B81E-11D2-AB74-0040054C3737")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IOposCAT_CO_FENRADOR_GB : IOposCAT_CO_FENRADOR_For_CYRONOR
    {
        /// <summary>
        /// InternalCall marks a body the runtime supplies, here the COM call stub, so no managed
        /// implementation exists to edit. Without PreserveSig, a failing HRESULT from the native
        /// side surfaces as a COMException rather than as a return value. FHidden only hides the
        /// member from type-library browsers; it remains callable like any other member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SODataDummy([System.Runtime.InteropServices.In] int Status);

        /// <summary>
        /// pData and pString are in/out: their current values are sent to the callee, and whatever
        /// it writes is copied back after the call, so the caller's own variables hold the replaced
        /// values. The string crosses as a BSTR, and a null reference goes out as a null BSTR.
        /// Being void, the method yields no result code, so errors arrive only as exceptions.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SODirectIO(
        [System.Runtime.InteropServices.In] int EventNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int pData,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

        /// <summary>
        /// pErrorResponse is the only value this call hands back; the three other codes are inputs
        /// only. Because it is ref, the caller must assign it before the call, and if the native
        /// side does not write it, the caller reads its own value back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SOError(
        [System.Runtime.InteropServices.In] int ResultCode,
        [System.Runtime.InteropServices.In] int ResultCodeExtended,
        [System.Runtime.InteropServices.In] int ErrorLocus,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int pErrorResponse);

        /// <summary>
        /// Takes a single input int and returns nothing; like the other hidden void members, it
        /// reports failure only by exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SOOutputComplete([System.Runtime.InteropServices.In] int OutputID);

        /// <summary>
        /// The input int is copied by value, so nothing flows back to the caller from this call
        /// except a possible exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(5)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SOStatusUpdate([System.Runtime.InteropServices.In] int Data);

        /// <summary>
        /// Without PreserveSig, the returned int is the native [out, retval] value, and the interop
        /// layer consumes the HRESULT itself and throws on failure. DispIds jump from 5 to 9 here,
        /// so late-bound callers must use the exact declared numbers rather than counting members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(9)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int SOProcessID();

        /// <summary>
        /// From here on, the int most members return is the method's own retval, unwrapped by the
        /// runtime, not the HRESULT. A caller testing it sees what the native object reports, while
        /// call-level failures still throw.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(31)]
        int CheckHealth([System.Runtime.InteropServices.In] int Level);

        /// <summary>
        /// Timeout is passed through unchanged as an int. No unit or range is checked on this side,
        /// so zero, negative or very large values all reach the native object as given.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(32)]
        int ClaimDevice([System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Takes no arguments; the only outputs are the returned int and any exception raised from
        /// a failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(34)]
        int ClearOutput();

        /// <summary>
        /// Close here is an ordinary COM method at DispId 35 and does not release the runtime
        /// callable wrapper. The COM object stays referenced until Marshal.ReleaseComObject runs or
        /// the wrapper is collected.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(35)]
        int Close();

        /// <summary>
        /// Has the same in/out pair as the hidden SODirectIO but also returns an int. Command,
        /// pData and pString are opaque on the managed side, which only copies pData and pString
        /// back after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(36)]
        int DirectIO(
        [System.Runtime.InteropServices.In] int Command,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int pData,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

        /// <summary>
        /// DeviceName is an input-only BSTR, so the native side cannot hand back a changed name. A
        /// null reference is marshaled as a null BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(37)]
        int Open([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName);

        /// <summary>
        /// Parameterless, like ClearOutput and Close above; its outputs are the returned int and
        /// any exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(38)]
        int ReleaseDevice();

        /// <summary>
        /// All three arguments are plain input ints. DispId 90 starts a new numbering block,
        /// separate from the 30s and 40s ids above, so a late-bound caller must use the declared
        /// values exactly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(90)]
        int AccessDailyLog(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Type,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Amount and TaxOthers are marshaled as COM CY, a signed 64-bit integer holding the value
        /// times 10,000. For example, 1980.5m is sent as 19,805,000, and a fraction finer than four
        /// decimal places cannot be represented, so it does not survive the trip. A decimal outside
        /// the CY range cannot be converted, and the call fails before the native member runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(91)]
        int AuthorizeCompletion(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Has the same four-argument shape as AuthorizeCompletion. Amount and TaxOthers are both
        /// decimal and differ only by position, so swapping them still compiles and sends the wrong
        /// figures.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(92)]
        int AuthorizePreSales(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// CY is signed, so a negative Amount crosses unchanged; nothing in this declaration
        /// requires a positive value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(93)]
        int AuthorizeRefund(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// SequenceNumber is an input int passed as is. The interface keeps no counter of its own,
        /// so any numbering across calls is up to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(94)]
        int AuthorizeSales(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Shares its signature with the other Authorize members at DispIds 91 through 96.
        /// Early-bound calls still depend on declaration order, not on those ids, to reach the
        /// right slot.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(95)]
        int AuthorizeVoid(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Last member of the 91 to 96 block; CheckCard follows at 97 with only a sequence number
        /// and a timeout.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(96)]
        int AuthorizeVoidPreSales(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Takes no amount, only the sequence number and timeout used by many later members.
        /// Nothing but the int comes back from this call itself.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(97)]
        int CheckCard(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Jumps to DispId 112 after 97. Its vtable slot is fixed by declaration order, not by that
        /// id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(112)]
        int CreditSales(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Parameterless; the returned int is the only value this call yields to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(113)]
        int StartService();

        /// <summary>
        /// Takes only the sequence number and, unlike most sequence-numbered members here, no
        /// timeout.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(114)]
        int PrintRetry([System.Runtime.InteropServices.In] int SequenceNumber);

        /// <summary>
        /// StatisticsBuffer is input only, so the caller's variable is left as it was whatever the
        /// native side does with the text.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(41)]
        int ResetStatistics([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string StatisticsBuffer);

        /// <summary>
        /// Unlike Reset and Update, this buffer is ref in/out: the caller's text is sent in and
        /// replaced by the native BSTR on return, so one variable carries text both ways. The
        /// caller must assign it first, even if only to null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(42)]
        int RetrieveStatistics(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pStatisticsBuffer);

        /// <summary>
        /// Input-only BSTR, matching ResetStatistics rather than RetrieveStatistics; no text comes
        /// back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(43)]
        int UpdateStatistics([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string StatisticsBuffer);

        /// <summary>
        /// pResult is out only, so nothing is sent in and the caller need not initialize it. A
        /// second int comes back there, separate from the returned int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(46)]
        int CompareFirmwareVersion(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FirmwareFileName,
        [System.Runtime.InteropServices.Out] out int pResult);

        /// <summary>
        /// FirmwareFileName is an input BSTR passed without any check on the managed side that the
        /// path exists.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(47)]
        int UpdateFirmware([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FirmwareFileName);

        /// <summary>
        /// Only one currency value crosses here, converted to CY with the same 10,000 scale and
        /// range limits as the Authorize amounts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(98)]
        int CashDeposit(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Parameterless. The declaration holds no lock state, so nothing here stops repeated calls
        /// or a call to UnlockTerminal without a prior lock.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(99)]
        int LockTerminal();

        /// <summary>
        /// Parameterless counterpart by name to LockTerminal, at the next DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(100)]
        int UnlockTerminal();

        /// <summary>
        /// Carries the same three input ints as AccessDailyLog under a separate DispId, so
        /// late-bound callers reach a different native member even though the argument lists match.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610874894)]
        int AccessLog(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Type,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// pData and pObj are both in/out and both copied back after the call; pObj is marshaled as
        /// a BSTR string, so any structured content must be carried as text.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(141)]
        int ActivateService(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int pData,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pObj);

        /// <summary>
        /// Takes the sequence number and timeout only; no value amount crosses in this call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(142)]
        int AddValue(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Type is a plain int with no enum behind it, so any value compiles and reaches the native
        /// object unchecked.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(143)]
        int BeginDetection(
        [System.Runtime.InteropServices.In] int Type,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Takes only a timeout, passed as an unchecked int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(144)]
        int BeginRemoval([System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Same sequence-and-timeout shape as AddValue and SubtractValue, at its own DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(145)]
        int CancelValue(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Parameterless; returns only the int result code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(146)]
        int CaptureCard();

        /// <summary>
        /// Parameterless, at DispId 147 right after BeginRemoval's 144 block; nothing here ties it
        /// to BeginDetection.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(147)]
        int EndDetection();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(148)]
        int EndRemoval();

        /// <summary>
        /// Parameterless; any list it produces cannot come back through this call, whose only
        /// output is the returned int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(149)]
        int EnumerateCardServices();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(151)]
        int ReadValue(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Same sequence-and-timeout shape as ReadValue and WriteValue; DispId 150 and 154 are not
        /// used in this block.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(152)]
        int SubtractValue(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Control is an unchecked int passed straight through to the native member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(153)]
        int TransactionAccess([System.Runtime.InteropServices.In] int Control);

        /// <summary>
        /// Has the same in/out int and BSTR pair as ActivateService; both values are copied back
        /// into the caller's variables after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(155)]
        int UpdateKey(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int pData,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pObj);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(156)]
        int WriteValue(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Name is input only, while pValue is in/out. The caller passes a variable, and after the
        /// call it holds the BSTR the native side left, or null if that was a null BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(159)]
        int RetrieveResultInformation(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);

        /// <summary>
        /// Both strings are input only; nothing comes back except the returned int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(160)]
        int SetParameterInformation(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);

        /// <summary>
        /// Has the same parameter list as RetrieveResultInformationByIndex but is hidden and sits
        /// at DispId 1108 instead of 1111. Calling one in place of the other reaches a different
        /// native member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1108)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int Reserved_001(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name,
        [System.Runtime.InteropServices.In] int index,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);

        /// <summary>
        /// jsonStr is passed as an opaque BSTR. No parsing or validation happens on the managed
        /// side, so malformed text reaches the native object as is.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1109)]
        int SendRequest(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string jsonStr);

        /// <summary>
        /// mode is an input int. The returned int is the native retval, so a failing HRESULT throws
        /// instead of yielding a number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2042)]
        int GetCustomerReceiptCount([System.Runtime.InteropServices.In] int mode);

        /// <summary>
        /// Same shape as GetCustomerReceiptCount, one DispId higher.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2043)]
        int GetMerchantReceiptCount([System.Runtime.InteropServices.In] int mode);

        /// <summary>
        /// Same shape again at DispId 2044.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2044)]
        int GetCreditCompanyReceiptCount([System.Runtime.InteropServices.In] int mode);

        /// <summary>
        /// Last of the four count getters at consecutive DispIds 2042 to 2045.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2045)]
        int GetTenantReceiptCount([System.Runtime.InteropServices.In] int mode);

        /// <summary>
        /// PreserveSig makes the int the raw native return value: no HRESULT check happens and no
        /// exception is thrown, so the caller must interpret the number itself.
        /// GetReceiptRowid_Safecall takes the same kind of int but lets the runtime throw on
        /// failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2046)]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);

        /// <summary>
        /// With PreserveSig and a BStr return, the string is taken directly from the native
        /// function's return value and copied into a managed string. No HRESULT is involved, so no
        /// failure is ever turned into an exception here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2047)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);

        /// <summary>
        /// Follows the same raw-return pattern as GetReceiptLabel, one DispId higher.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2048)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);

        /// <summary>
        /// Last of the four PreserveSig getters; DispIds 2046 to 2049 map to the _Safecall versions
        /// at 2060 to 2063.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2049)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);

        /// <summary>
        /// Names its first argument seq where neighbours say SequenceNumber. Marshaling goes by
        /// position, so only the order of the two ints matters.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2100)]
        int SalesReport(
        [System.Runtime.InteropServices.In] int seq,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Declared after the 2100 member but carries DispId 170. For vtable calls, its slot
        /// follows SalesReport regardless of the lower id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(170)]
        int CardHistory(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Without PreserveSig, this returns the native [out, retval] int and converts a failing
        /// HRESULT into a COMException. Where GetReceiptRowid would return a raw value, callers
        /// here need to handle the exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2060)]
        int GetReceiptRowid_Safecall([System.Runtime.InteropServices.In] int index);

        /// <summary>
        /// The string comes from the native retval BSTR; on failure an exception is thrown and no
        /// string is produced.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2061)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetReceiptLabel_Safecall([System.Runtime.InteropServices.In] int index);

        /// <summary>
        /// Same throwing pattern as GetReceiptLabel_Safecall for the value getter.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2062)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetReceiptValue_Safecall([System.Runtime.InteropServices.In] int index);

        /// <summary>
        /// Same throwing pattern for the attribute getter, closing the 2060 to 2063 block.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2063)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetReceiptAttr_Safecall([System.Runtime.InteropServices.In] int index);

        /// <summary>
        /// Starts a DispId 3010 block of sequence-and-timeout members; only the two input ints
        /// cross.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3010)]
        int RegisterCard(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3011)]
        int GeneratePublicKey(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3012)]
        int ImportKey(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Adds an int index between Name and pValue; pValue is copied back just as in
        /// RetrieveResultInformation.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1111)]
        int RetrieveResultInformationByIndex(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name,
        [System.Runtime.InteropServices.In] int index,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2300)]
        int ReadMultiMedia(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Count is a C# out parameter, so it marshals as output only even without an Out
        /// attribute. The caller need not initialize it and receives the value after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2301)]
        int GetDeviceReadDataCount(out int Count);

        /// <summary>
        /// id is out, while hexString is ref in/out. The caller must assign hexString before the
        /// call even though a value comes back in it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2302)]
        int GetDeviceReadDataValue(
        out int id,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string hexString);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2330)]
        int WriteFeliCa(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Parameterless; returns only the int result code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2331)]
        int ClearDeviceWriteData();

        /// <summary>
        /// Both arguments are input only. hexString is sent as given, with no check on the managed
        /// side that it holds hexadecimal text or an even number of characters.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2332)]
        int AddDeviceWriteData(
        [System.Runtime.InteropServices.In] int id,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string hexString);

        /// <summary>
        /// Starts a DispId 2400 pair with the same sequence-and-timeout inputs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2400)]
        int CheckLastTransaction(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2401)]
        int GetLastAlarmSuccessReceipt(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Starts the DispId 3101 to 3105 block, all taking only a sequence number and a timeout.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3101)]
        int GetTerminalSettingInfo(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3102)]
        int GetTerminalSysInfo(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Same two input ints as its neighbours; nothing but the int result returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3103)]
        int Ping(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3104)]
        int ChangeNetworkSettings(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3105)]
        int GetTerminalNetworkRouteInfo(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Has the same argument shape and CY conversion as CreditSales, but DispId 3201 reaches a
        /// separate native member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3201)]
        int CYRONORCreditSales(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Same shape as CYRONORCreditSales, one DispId higher.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3202)]
        int CYRONORCreditRefund(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);

        /// <summary>
        /// Hidden and void like the SO members at the top, but declared here, so its vtable slot
        /// comes after CYRONORCreditRefund rather than next to them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3204)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SOContinue([System.Runtime.InteropServices.In] int OutputID);

        /// <summary>
        /// Last declared member. A new member appended after it is the only kind of change that
        /// leaves every existing vtable slot in place.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3301)]
        int AuthorizeReversal(
        [System.Runtime.InteropServices.In] int SequenceNumber,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount,
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers,
        [System.Runtime.InteropServices.In] int Timeout);
    }
}
