/*
 * Declares, for .NET callers, the COM dual interface of a card-payment device's control object, so
 * managed code can drive the native object directly. Nothing here has a body: every method and
 * accessor is marked InternalCall with the Runtime code type, so the runtime sends each call
 * through the COM object and marshals strings as BSTRs and money as OLE CURRENCY. The object is
 * imported rather than implemented, so the order of declarations is the vtable layout the native
 * object must match, while the DispId values serve late-bound callers. Failing HRESULTs become
 * exceptions, except on members marked PreserveSig.
 */
namespace OposCAT_FenradorCO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The Guid is the interface ID the runtime passes to QueryInterface when a COM object is cast
    /// to this type, and the cast throws InvalidCastException if the object does not answer to it.
    /// TypeLibType(4160) is TypeLibTypeFlags.FDual plus FDispatchable (0x40 + 0x1000), so the
    /// interface can be reached both through its vtable and through IDispatch. With ComImport and
    /// no InterfaceType attribute, the runtime treats the interface as dual and binds early-bound
    /// calls to vtable slots by declaration order.
    /// </summary>
    [Guid("BCD93051-B81E-11D2-AB74-0040054C3730")]
    [TypeLibType(4160)]
    [ComImport]
    public interface IOposCAT_CO_FENRADOR_Script : IOposCAT_CO_FENRADOR_API
    {
        
        /// <summary>
        /// TypeLibFunc(0x40) is TypeLibFuncFlags.FHidden. It hides this and the other flagged
        /// members from type-library browsers, but they stay fully callable. The runtime numbers
        /// vtable slots from the members declared in this interface alone, starting after the three
        /// IUnknown and four IDispatch entries. SODataDummy therefore sits at zero-based slot 7,
        /// and inserting or removing any member above another shifts every later slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1)]
        [TypeLibFunc(0x40)]
        void SODataDummy([In] int Status);
        
        /// <summary>
        /// Both pData and the BSTR pString are in/out. The current values go to the object and
        /// whatever it leaves in them is written back into the caller's variables when the call
        /// returns, so callers must read them after the call rather than keep earlier copies.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2)]
        [TypeLibFunc(0x40)]
        void SODirectIO([In] int EventNumber, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// The three codes go in by value, and pErrorResponse is in/out: the caller's value is
        /// visible to the object, and the object's choice replaces it on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        [TypeLibFunc(0x40)]
        void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In, Out] ref int pErrorResponse);
        
        /// <summary>
        /// OutputID here is a by-value argument, so nothing the object does to it reaches the
        /// caller. The get-only OutputID property at DispId 19 is a separate slot and a separate
        /// value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        [TypeLibFunc(0x40)]
        void SOOutputComplete([In] int OutputID);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(5)]
        [TypeLibFunc(0x40)]
        void SOStatusUpdate([In] int Data);
        
        /// <summary>
        /// Without PreserveSig, the declared int comes from the native method's trailing retval
        /// pointer. A failing HRESULT throws COMException, and no value is returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(9)]
        [TypeLibFunc(0x40)]
        int SOProcessID();
        
        /// <summary>
        /// DispIds need not follow declaration order, as 49 here comes before 11 below. Late
        /// binding resolves by number and early binding by position, so the two orders are
        /// independent and each must stay as it is.
        /// </summary>
        [DispId(49)]
        int OpenResult
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(49)]
            get;
        }
        
        /// <summary>
        /// A read-write property takes two vtable slots, getter then setter. Both accessors share
        /// DispId 11, and IDispatch tells them apart by invoke kind (property get versus property
        /// put).
        /// </summary>
        [DispId(11)]
        int BinaryConversion
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(11)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(11)]
            [param: In]
            set;
        }
        
        [DispId(12)]
        int CapPowerReporting
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(12)]
            get;
        }
        
        /// <summary>
        /// The object returns a BSTR, which the marshaler converts into a managed string and then
        /// frees. Callers only ever see the copy.
        /// </summary>
        [DispId(13)]
        string CheckHealthText
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// A bool in a COM interface marshals by default as VARIANT_BOOL. The object's -1 reads as
        /// true and 0 as false.
        /// </summary>
        [DispId(14)]
        bool Claimed
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(14)]
            get;
        }
        
        /// <summary>
        /// Setting true sends VARIANT_BOOL -1 (0xFFFF) and false sends 0. The getter and setter
        /// occupy adjacent slots in that order.
        /// </summary>
        [DispId(17)]
        bool DeviceEnabled
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(17)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(17)]
            [param: In]
            set;
        }
        
        [DispId(18)]
        bool FreezeEvents
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(18)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(18)]
            [param: In]
            set;
        }
        
        /// <summary>
        /// Get-only, so this property occupies one slot. Adding a setter would insert a slot and
        /// move every member after it.
        /// </summary>
        [DispId(19)]
        int OutputID
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(19)]
            get;
        }
        
        [DispId(20)]
        int PowerNotify
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(20)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(20)]
            [param: In]
            set;
        }
        
        [DispId(21)]
        int PowerState
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(21)]
            get;
        }
        
        [DispId(22)]
        int ResultCode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(22)]
            get;
        }
        
        [DispId(23)]
        int ResultCodeExtended
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(23)]
            get;
        }
        
        [DispId(24)]
        int State
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(24)]
            get;
        }
        
        [DispId(25)]
        string ControlObjectDescription
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(25)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(26)]
        int ControlObjectVersion
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(26)]
            get;
        }
        
        [DispId(27)]
        string ServiceObjectDescription
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(27)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(28)]
        int ServiceObjectVersion
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(28)]
            get;
        }
        
        [DispId(29)]
        string DeviceDescription
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(29)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(30)]
        string DeviceName
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(30)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Level goes by value. The int result arrives through the retval pointer, separately from
        /// the HRESULT, so a status code in the result and a thrown COMException are different
        /// failure paths.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(31)]
        int CheckHealth([In] int Level);
        
        /// <summary>
        /// Timeout is a plain int passed by value. No check in this declaration limits its range or
        /// sign.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(32)]
        int ClaimDevice([In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(34)]
        int ClearOutput();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(35)]
        int Close();
        
        /// <summary>
        /// pData and pString travel both ways, like SODirectIO, and the method's own int result
        /// arrives separately through retval. One call can therefore yield three outputs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(36)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// The name goes to the object as a BSTR built from the managed string. Any later changes
        /// the object makes to its copy do not flow back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(37)]
        int Open([In, MarshalAs(UnmanagedType.BStr)] string DeviceName);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(38)]
        int ReleaseDevice();
        
        /// <summary>
        /// Get-only, so it adds one vtable slot. Contrast AdditionalSecurityInformation below,
        /// which takes a getter slot and a setter slot.
        /// </summary>
        [DispId(50)]
        string AccountNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(50)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The setter receives a BSTR built from the assigned string, and a null string is sent as
        /// a null BSTR.
        /// </summary>
        [DispId(51)]
        string AdditionalSecurityInformation
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(51)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(51)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(52)]
        string ApprovalCode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(52)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(53)]
        bool AsyncMode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(53)]
            get;
        }
        
        [DispId(54)]
        bool CapAdditionalSecurityInformation
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(54)]
            get;
        }
        
        [DispId(55)]
        bool CapAuthorizeCompletion
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(55)]
            get;
        }
        
        [DispId(56)]
        bool CapAuthorizePreSales
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(56)]
            get;
        }
        
        [DispId(57)]
        bool CapAuthorizeRefund
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(57)]
            get;
        }
        
        [DispId(58)]
        bool CapAuthorizeVoid
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(58)]
            get;
        }
        
        [DispId(59)]
        bool CapAuthorizeVoidPreSales
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(59)]
            get;
        }
        
        [DispId(60)]
        bool CapCenterResultCode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(60)]
            get;
        }
        
        [DispId(61)]
        bool CapCheckCard
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(61)]
            get;
        }
        
        [DispId(62)]
        int CapDailyLog
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(62)]
            get;
        }
        
        [DispId(63)]
        bool CapInstallments
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(63)]
            get;
        }
        
        [DispId(64)]
        bool CapPaymentDetail
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(64)]
            get;
        }
        
        [DispId(65)]
        bool CapTaxOthers
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(65)]
            get;
        }
        
        /// <summary>
        /// CapTrainingMode carries DispId 67 and is declared before CapTransactionNumber at 66.
        /// Sorting them by DispId would swap their vtable slots, and early-bound calls would reach
        /// the wrong getter.
        /// </summary>
        [DispId(67)]
        bool CapTrainingMode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(67)]
            get;
        }
        
        [DispId(66)]
        bool CapTransactionNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(66)]
            get;
        }
        
        [DispId(68)]
        string CardCompanyID
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(68)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(69)]
        string CenterResultCode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(69)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(70)]
        string DailyLog
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(70)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(71)]
        int PaymentCondition
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(71)]
            get;
        }
        
        [DispId(72)]
        string PaymentDetail
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(72)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(73)]
        int SequenceNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(73)]
            get;
        }
        
        [DispId(74)]
        string SlipNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(74)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-write bool, so its getter and setter each marshal as VARIANT_BOOL. True is -1 and
        /// false is 0 on the native side.
        /// </summary>
        [DispId(75)]
        bool TrainingMode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(75)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(75)]
            [param: In]
            set;
        }
        
        [DispId(76)]
        string TransactionNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(76)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(77)]
        int TransactionType
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(77)]
            get;
        }
        
        [DispId(78)]
        int PaymentMedia
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(78)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(78)]
            [param: In]
            set;
        }
        
        /// <summary>
        /// All three arguments are by-value ints. The result comes through retval, and any output
        /// data must be read from properties afterwards because nothing here returns it directly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(90)]
        int AccessDailyLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        
        /// <summary>
        /// Amount and TaxOthers marshal as OLE CURRENCY, a 64-bit integer scaled by 10,000. For
        /// example, 1980.50 travels as 19,805,000 and 12.3456 as 123,456. CURRENCY keeps four
        /// fractional digits and a range of roughly ±922 trillion, so a decimal needing more
        /// precision or range cannot be represented.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(91)]
        int AuthorizeCompletion([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(92)]
        int AuthorizePreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(93)]
        int AuthorizeRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(94)]
        int AuthorizeSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(95)]
        int AuthorizeVoid([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(96)]
        int AuthorizeVoidPreSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(97)]
        int CheckCard([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// Same argument shape as the Authorize methods: sequence number, two CURRENCY amounts,
        /// then timeout. Callers switching between them can keep one argument order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(112)]
        int CreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        /// <summary>
        /// Takes no arguments, so its outcome can reach the caller only through the int retval or
        /// through properties read afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(113)]
        int StartService();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(114)]
        int PrintRetry([In] int SequenceNumber);
        
        /// <summary>
        /// Read-write CURRENCY property. Assigning 500m sends 5,000,000, and reading converts the
        /// scaled integer back to a decimal with at most four fractional digits.
        /// </summary>
        [DispId(372)]
        decimal Amount
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(372)]
            [return: MarshalAs(UnmanagedType.Currency)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(372)]
            [param: In, MarshalAs(UnmanagedType.Currency)]
            set;
        }
        
        [DispId(376)]
        decimal BalanceOfPoint
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(376)]
            [return: MarshalAs(UnmanagedType.Currency)]
            get;
        }
        
        [DispId(377)]
        bool CapActivateService
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(377)]
            get;
        }
        
        [DispId(378)]
        bool CapAddValue
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(378)]
            get;
        }
        
        [DispId(379)]
        bool CapCancelValue
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(379)]
            get;
        }
        
        [DispId(382)]
        bool CapElectronicMoney
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(382)]
            get;
        }
        
        [DispId(389)]
        bool CapSubtractValue
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(389)]
            get;
        }
        
        [DispId(397)]
        string CurrentService
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(397)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(39)]
        bool CapStatisticsReporting
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(39)]
            get;
        }
        
        [DispId(40)]
        bool CapUpdateStatistics
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(40)]
            get;
        }
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(41)]
        int ResetStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        
        /// <summary>
        /// The buffer is in/out. The caller's string goes in and the object's text replaces it on
        /// return, which is how the result reaches the caller while the int carries status.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(42)]
        int RetrieveStatistics([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(43)]
        int UpdateStatistics([In, MarshalAs(UnmanagedType.BStr)] string StatisticsBuffer);
        
        [DispId(44)]
        bool CapCompareFirmwareVersion
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(44)]
            get;
        }
        
        [DispId(45)]
        bool CapUpdateFirmware
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(45)]
            get;
        }
        
        /// <summary>
        /// pResult is out only. No value is sent, the caller need not initialise it, and it holds
        /// whatever the object wrote once the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(46)]
        int CompareFirmwareVersion([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(47)]
        int UpdateFirmware([In, MarshalAs(UnmanagedType.BStr)] string FirmwareFileName);
        
        [DispId(79)]
        decimal Balance
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(79)]
            [return: MarshalAs(UnmanagedType.Currency)]
            get;
        }
        
        [DispId(80)]
        bool CapCashDeposit
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(80)]
            get;
        }
        
        [DispId(81)]
        bool CapLockTerminal
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(81)]
            get;
        }
        
        [DispId(82)]
        bool CapLogStatus
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(82)]
            get;
        }
        
        [DispId(83)]
        bool CapUnlockTerminal
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(83)]
            get;
        }
        
        [DispId(84)]
        int LogStatus
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(84)]
            get;
        }
        
        [DispId(85)]
        decimal SettledAmount
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(85)]
            [return: MarshalAs(UnmanagedType.Currency)]
            get;
        }
        
        /// <summary>
        /// Unlike the Authorize methods there is no TaxOthers, so Amount is directly followed by
        /// Timeout. Passing arguments positionally from those methods would shift them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(98)]
        int CashDeposit([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(99)]
        int LockTerminal();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(100)]
        int UnlockTerminal();
        
        /// <summary>
        /// The DispId breaks from the small numbers around it. Late-bound callers must use exactly
        /// this value, while the vtable slot still follows the declaration position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1610874894)]
        int AccessLog([In] int SequenceNumber, [In] int Type, [In] int Timeout);
        
        /// <summary>
        /// pData and pObj are both in/out. The object can return a number and a string, besides the
        /// int result through retval.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(141)]
        int ActivateService([In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pObj);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(142)]
        int AddValue([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// Type and Timeout are by-value ints, so the object reports its results only through the
        /// return value or through later property reads.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(143)]
        int BeginDetection([In] int Type, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(144)]
        int BeginRemoval([In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(145)]
        int CancelValue([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(146)]
        int CaptureCard();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(147)]
        int EndDetection();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(148)]
        int EndRemoval();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(149)]
        int EnumerateCardServices();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(151)]
        int ReadValue([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(152)]
        int SubtractValue([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(153)]
        int TransactionAccess([In] int Control);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(155)]
        int UpdateKey([In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pObj);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(156)]
        int WriteValue([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// Name goes in as a BSTR, and pValue is in/out, so the looked-up value replaces the
        /// caller's string. An overload at DispId 2102 instead returns the string directly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(159)]
        int RetrieveResultInformation([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pValue);
        
        /// <summary>
        /// Both strings go in as BSTRs and nothing comes back through them. Only the int result
        /// tells the caller how the call went.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(160)]
        int SetParameterInformation([In, MarshalAs(UnmanagedType.BStr)] string Name, [In, MarshalAs(UnmanagedType.BStr)] string Value);
        
        /// <summary>
        /// Read-write string. The setter sends a BSTR, and the getter returns one that the
        /// marshaler converts and frees.
        /// </summary>
        [DispId(1001)]
        string ComPort
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1001)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1001)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1002)]
        string ResponseCode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1002)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1003)]
        string RequestedData
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1003)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1004)]
        string ResponseCause
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1004)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The DispId 6021 stands far from its neighbours. Late binding needs that exact number,
        /// while early binding uses position only.
        /// </summary>
        [DispId(6021)]
        int DebugMode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(6021)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(6021)]
            [param: In]
            set;
        }
        
        [DispId(1110)]
        int IsAvailableAll
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1110)]
            get;
        }
        
        [DispId(1103)]
        string Message
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1103)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1104)]
        string ResponseData
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1104)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1105)]
        string ProcessDate
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1105)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1105)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1106)]
        string TerminalID
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1106)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1106)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1107)]
        string UpdVarList
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1107)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1301)]
        string BusinessUnitID
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1301)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1301)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// The name is used as declared. Late-bound callers look it up by this exact spelling, and
        /// early-bound ones by slot 1302's position in the list.
        /// </summary>
        [DispId(1302)]
        string CachRegisterNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1302)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1302)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1303)]
        string ReceiptNumber
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1303)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1303)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Hidden through FHidden. Its parameters match RetrieveResultInformationByIndex at DispId
        /// 1111, but it is a separate slot and DispId, so calls to one never reach the other.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1108)]
        [TypeLibFunc(0x40)]
        int Reserved_001([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pValue);
        
        /// <summary>
        /// The string is sent as a BSTR with no check here on its content or length. Only the int
        /// result reports the outcome.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1109)]
        int SendRequest([In, MarshalAs(UnmanagedType.BStr)] string jsonStr);
        
        /// <summary>
        /// This and the three count methods below share one shape: a by-value mode and an int
        /// result through retval. A failing HRESULT throws instead of returning.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2042)]
        int GetCustomerReceiptCount([In] int mode);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2043)]
        int GetMerchantReceiptCount([In] int mode);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2044)]
        int GetCreditCompanyReceiptCount([In] int mode);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2045)]
        int GetTenantReceiptCount([In] int mode);
        
        /// <summary>
        /// PreserveSig declares the native signature exactly. The int is the method's own return
        /// value, not a retval slot, and no HRESULT is checked, so a failure never throws and the
        /// caller must judge the returned number itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2046)]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
        
        /// <summary>
        /// With PreserveSig, the native method returns the BSTR itself as its return value. There
        /// is no HRESULT to turn into an exception, and the marshaler converts and frees the
        /// string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2047)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2048)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2049)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
        
        /// <summary>
        /// 0x834 is 2100 in decimal, written in hex unlike most DispIds here. Only the number
        /// matters to late binding.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x834)]
        int SalesReport([In] int seq, [In] int Timeout);
        
        [DispId(1005)]
        int ErrorCode
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1005)]
            get;
        }
        
        [DispId(1006)]
        int ErrorCodeExtended
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1006)]
            get;
        }
        
        /// <summary>
        /// The name is lower-cased unlike ErrorCode and ErrorCodeExtended. Late-bound name lookups
        /// must match it as written.
        /// </summary>
        [DispId(1007)]
        string Errorcodedetail
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1007)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(170)]
        int CardHistory([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// This is the non-PreserveSig counterpart of GetReceiptRowid. Here the int comes through
        /// retval and a failing HRESULT throws COMException, whereas the PreserveSig version hands
        /// back the raw return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2060)]
        int GetReceiptRowid_Safecall([In] int index);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2061)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel_Safecall([In] int index);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2062)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue_Safecall([In] int index);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2063)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr_Safecall([In] int index);
        
        [DispId(3001)]
        string TCP_Addr
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(3001)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(3001)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Declared as a plain int, so nothing in this declaration restricts it to a valid port
        /// range. The object receives whatever value is assigned.
        /// </summary>
        [DispId(3002)]
        int TCP_PortNo
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(3002)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(3002)]
            [param: In]
            set;
        }
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3010)]
        int RegisterCard([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3011)]
        int GeneratePublicKey([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3012)]
        int ImportKey([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// In/out pValue returns the value for Name at the given index. The DispId 2103 overload
        /// returns the same kind of lookup as a string instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(1111)]
        int RetrieveResultInformationByIndex([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int index, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pValue);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2300)]
        int ReadMultiMedia([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// Count is out only and is written by the object. The int result is a separate status
        /// through retval, and a failing HRESULT throws before Count can be used.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2301)]
        int GetDeviceReadDataCount(out int Count);
        
        /// <summary>
        /// id is out only, while hexString is in/out. Both hold the object's values after return,
        /// and the status arrives through the int result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2302)]
        int GetDeviceReadDataValue(out int id, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string hexString);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2330)]
        int WriteFeliCa([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2331)]
        int ClearDeviceWriteData();
        
        /// <summary>
        /// id and hexString go in by value, as an int and a BSTR. Nothing comes back except the int
        /// result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2332)]
        int AddDeviceWriteData([In] int id, [In, MarshalAs(UnmanagedType.BStr)] string hexString);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2400)]
        int CheckLastTransaction([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2401)]
        int GetLastAlarmSuccessReceipt([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3101)]
        int GetTerminalSettingInfo([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3102)]
        int GetTerminalSysInfo([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3103)]
        int Ping([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3104)]
        int ChangeNetworkSettings([In] int SequenceNumber, [In] int Timeout);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3105)]
        int GetTerminalNetworkRouteInfo([In] int SequenceNumber, [In] int Timeout);
        
        /// <summary>
        /// 0xc81 is 3201 in decimal. The argument layout matches CreditSales: sequence number, two
        /// CURRENCY amounts scaled by 10,000, then timeout.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0xc81)]
        int CYRONORCreditSales([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        /// <summary>
        /// 0xc82 is 3202 in decimal. The same CURRENCY rules apply, so 100.25 travels as 1,002,500.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0xc82)]
        int CYRONORCreditRefund([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        /// <summary>
        /// 0xc84 is 3204 in decimal. The method is hidden through FHidden, like the other SO
        /// members, and returns void, so the caller learns of failure only through a thrown
        /// COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0xc84)]
        [TypeLibFunc(0x40)]
        void SOContinue([In] int OutputID);
        
        /// <summary>
        /// Uses the same four-argument shape as the other Authorize methods, at DispId 3301, with
        /// both amounts marshalled as CURRENCY.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3301)]
        int AuthorizeReversal([In] int SequenceNumber, [In, MarshalAs(UnmanagedType.Currency)] decimal Amount, [In, MarshalAs(UnmanagedType.Currency)] decimal TaxOthers, [In] int Timeout);
        
        /// <summary>
        /// This overload of the DispId 159 method takes only Name and returns the value as a
        /// string. C# picks between the two by argument list, and the COM object sees them as
        /// separate slots and DispIds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2102)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string RetrieveResultInformation([In, MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Returns the indexed value directly instead of through a ref string as the DispId 1111
        /// overload does. A failing HRESULT throws rather than leaving a status to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2103)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string RetrieveResultInformationByIndex([In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int index);
        
        /// <summary>
        /// This parameterless overload returns one int through retval. The DispId 2301 version
        /// returns a status int plus the count through its out parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2381)]
        int GetDeviceReadDataCount();
        
        /// <summary>
        /// The argument is marshalled as an IDispatch pointer, so a managed object passed here is
        /// exposed to the native side through a COM-callable wrapper. The object can then call back
        /// into it through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(2382)]
        int GetDeviceReadDataValue([In, MarshalAs(UnmanagedType.IDispatch)] object obj);
    }
}
