/*
 * Declares, for the .NET runtime, the layout of an existing dual COM interface so that managed
 * code can drive a COM control object through a runtime callable wrapper; no member is implemented
 * in managed code. Early-bound calls go through the vtable, whose slots follow the order in which
 * members are declared here, while each DispId is used only when a caller binds late through
 * IDispatch. Every method without PreserveSig returns an int that the runtime takes from the
 * native [out, retval] slot after checking the HRESULT, so a failing HRESULT becomes a managed
 * exception. The four receipt getters marked PreserveSig instead return the native value as is.
 * Strings cross as BSTR, money as COM CURRENCY and bool as VARIANT_BOOL, which sets the
 * conversions a caller must allow for.
 */
namespace OposCAT_FenradorCO {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport tells the runtime the type is defined in COM, so a cast of a wrapper to this
    /// interface becomes a QueryInterface for the GUID on the next line; changing that GUID makes
    /// the cast fail with InvalidCastException unless the object answers to the new IID.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BCD93051-B81E-11D2-AB74-0040054C371C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IOposCAT_CO_FENRADOR : IOPOSCAT_1_12 {
        
        /// <summary>
        /// TypeLibFunc 64 is FHidden, which only hides the member from type-library browsers; it
        /// still occupies a vtable slot and must stay in place to keep the slots of all later
        /// members correct.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        void SODataDummy([System.Runtime.InteropServices.InAttribute()] int Status);
        
        /// <summary>
        /// Both ref parameters are In and Out: the caller's int and string are sent to the callee
        /// and whatever it writes back replaces the caller's variables, the returned BSTR being
        /// copied into a new managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        void SODirectIO(
                    [System.Runtime.InteropServices.InAttribute()] int EventNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int pData, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// pErrorResponse is the only in/out argument here; the three codes go one way, while the
        /// caller's response value is sent in and may come back changed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        void SOError(
                    [System.Runtime.InteropServices.InAttribute()] int ResultCode, 
                    [System.Runtime.InteropServices.InAttribute()] int ResultCodeExtended, 
                    [System.Runtime.InteropServices.InAttribute()] int ErrorLocus, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int pErrorResponse);
        
        /// <summary>
        /// Hidden like its neighbours; OutputID is passed by value and nothing comes back but the
        /// HRESULT, which the runtime turns into an exception on failure.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        void SOOutputComplete(
                    [System.Runtime.InteropServices.InAttribute()] int OutputID);
        
        /// <summary>
        /// Same hidden, one-argument shape as the call above; its vtable slot comes directly after
        /// it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        void SOStatusUpdate(
                    [System.Runtime.InteropServices.InAttribute()] int Data);
        
        /// <summary>
        /// The DispId jumps from 5 to 9 here, but DispId gaps leave no gaps in the vtable, which is
        /// built from declaration order alone; the int result is the [out, retval] value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        int SOProcessID();
        
        /// <summary>
        /// Declared before DispId 11 although its DispId is 49; DispIds and vtable order are
        /// independent, so sorting members by DispId would break early binding while leaving late
        /// binding intact.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        int OpenResult {
            // An accessor repeats its property's DispId; a get-only property contributes one
            // vtable slot, its getter.
            [System.Runtime.InteropServices.DispIdAttribute(49)]
            get;
        }
        
        /// <summary>
        /// A read-write property contributes two consecutive vtable slots, the getter first and
        /// then the setter, in the order the accessors are declared.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        int BinaryConversion {
            [System.Runtime.InteropServices.DispIdAttribute(11)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(11)]
            set;
        }
        
        /// <summary>
        /// Returned as a plain 32-bit int; the interface puts no range on it, so its meaning rests
        /// with the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        int CapPowerReporting {
            [System.Runtime.InteropServices.DispIdAttribute(12)]
            get;
        }
        
        /// <summary>
        /// The native getter returns a BSTR; the marshaller copies it into a managed string and
        /// frees the native one, so the caller owns only the managed copy.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        string CheckHealthText {
            [System.Runtime.InteropServices.DispIdAttribute(13)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// bool members default to VARIANT_BOOL on COM interfaces: zero arrives as false, nonzero
        /// as true, and a managed true is sent as -1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        bool Claimed {
            [System.Runtime.InteropServices.DispIdAttribute(14)]
            get;
        }
        
        /// <summary>
        /// Writable bool; the setter sends -1 for true and 0 for false through its own vtable slot
        /// following the getter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        bool DeviceEnabled {
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(17)]
            set;
        }
        
        /// <summary>
        /// Same read-write VARIANT_BOOL shape as DeviceEnabled, with two slots of its own.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        bool FreezeEvents {
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(18)]
            set;
        }
        
        /// <summary>
        /// Read-only int with a single getter slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        int OutputID {
            [System.Runtime.InteropServices.DispIdAttribute(19)]
            get;
        }
        
        /// <summary>
        /// Read-write int; any 32-bit value can be passed to the setter, and whether the object
        /// accepts it shows only in the HRESULT it returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        int PowerNotify {
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(20)]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        int PowerState {
            [System.Runtime.InteropServices.DispIdAttribute(21)]
            get;
        }
        
        /// <summary>
        /// ResultCode and ResultCodeExtended, two adjacent getters, are kept separate from the
        /// ErrorCode properties declared near the end of the interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        int ResultCode {
            [System.Runtime.InteropServices.DispIdAttribute(22)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        int ResultCodeExtended {
            [System.Runtime.InteropServices.DispIdAttribute(23)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        int State {
            [System.Runtime.InteropServices.DispIdAttribute(24)]
            get;
        }
        
        /// <summary>
        /// Read-only BSTR string, copied into a managed string on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        string ControlObjectDescription {
            [System.Runtime.InteropServices.DispIdAttribute(25)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-only int paired with the description string above it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        int ControlObjectVersion {
            [System.Runtime.InteropServices.DispIdAttribute(26)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        string ServiceObjectDescription {
            [System.Runtime.InteropServices.DispIdAttribute(27)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        int ServiceObjectVersion {
            [System.Runtime.InteropServices.DispIdAttribute(28)]
            get;
        }
        
        /// <summary>
        /// DeviceDescription and DeviceName follow the same BSTR getter pattern as the other
        /// descriptions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        string DeviceDescription {
            [System.Runtime.InteropServices.DispIdAttribute(29)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        string DeviceName {
            [System.Runtime.InteropServices.DispIdAttribute(30)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Level goes in by value; the int result is the [out, retval] value, returned only if the
        /// HRESULT shows success.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        int CheckHealth([System.Runtime.InteropServices.InAttribute()] int Level);
        
        /// <summary>
        /// Timeout is passed through as a raw int; no managed check is made on its sign or size.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        int ClaimDevice([System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Takes no arguments; the returned int is the only result apart from a possible exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        int ClearOutput();
        
        /// <summary>
        /// Close and the Open declared below are separate vtable slots, placed apart in the
        /// declaration order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        int Close();
        
        /// <summary>
        /// Same in/out pattern as SODirectIO: Command goes in by value, pData and pString go in and
        /// are overwritten by what the callee returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        int DirectIO(
                    [System.Runtime.InteropServices.InAttribute()] int Command, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int pData, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// DeviceName is sent as a BSTR allocated for the call; a null string reaches the callee as
        /// a null BSTR, and how it reacts is up to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        int Open([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName);
        
        /// <summary>
        /// Takes no arguments and reports its outcome through the returned int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        int ReleaseDevice();
        
        /// <summary>
        /// Start of the members with DispIds 50 to 78, declared in nearly ascending order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        string AccountNumber {
            [System.Runtime.InteropServices.DispIdAttribute(50)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// One of the few writable string properties in this group; the setter sends the value as a
        /// BSTR and the getter's result is a new managed copy.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        string AdditionalSecurityInformation {
            [System.Runtime.InteropServices.DispIdAttribute(51)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(51)]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        string ApprovalCode {
            [System.Runtime.InteropServices.DispIdAttribute(52)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-only here; no setter slot is declared for it in this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        bool AsyncMode {
            [System.Runtime.InteropServices.DispIdAttribute(53)]
            get;
        }
        
        /// <summary>
        /// The capability flags from here to CapTransactionNumber are read-only VARIANT_BOOL
        /// getters, one vtable slot each.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        bool CapAdditionalSecurityInformation {
            [System.Runtime.InteropServices.DispIdAttribute(54)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        bool CapAuthorizeCompletion {
            [System.Runtime.InteropServices.DispIdAttribute(55)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        bool CapAuthorizePreSales {
            [System.Runtime.InteropServices.DispIdAttribute(56)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        bool CapAuthorizeRefund {
            [System.Runtime.InteropServices.DispIdAttribute(57)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        bool CapAuthorizeVoid {
            [System.Runtime.InteropServices.DispIdAttribute(58)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        bool CapAuthorizeVoidPreSales {
            [System.Runtime.InteropServices.DispIdAttribute(59)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        bool CapCenterResultCode {
            [System.Runtime.InteropServices.DispIdAttribute(60)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        bool CapCheckCard {
            [System.Runtime.InteropServices.DispIdAttribute(61)]
            get;
        }
        
        /// <summary>
        /// Unlike the neighbouring capability members, this one is an int rather than a bool, so it
        /// is marshalled as a 32-bit integer with no VARIANT_BOOL conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        int CapDailyLog {
            [System.Runtime.InteropServices.DispIdAttribute(62)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        bool CapInstallments {
            [System.Runtime.InteropServices.DispIdAttribute(63)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        bool CapPaymentDetail {
            [System.Runtime.InteropServices.DispIdAttribute(64)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        bool CapTaxOthers {
            [System.Runtime.InteropServices.DispIdAttribute(65)]
            get;
        }
        
        /// <summary>
        /// Declared before CapTransactionNumber although its DispId 67 is higher than that member's
        /// 66; swapping the two to sort them would exchange their vtable slots and mismatch the
        /// native object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        bool CapTrainingMode {
            [System.Runtime.InteropServices.DispIdAttribute(67)]
            get;
        }
        
        /// <summary>
        /// DispId 66 sits after 67 in declaration order; the vtable follows the declaration, not
        /// the DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        bool CapTransactionNumber {
            [System.Runtime.InteropServices.DispIdAttribute(66)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        string CardCompanyID {
            [System.Runtime.InteropServices.DispIdAttribute(68)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        string CenterResultCode {
            [System.Runtime.InteropServices.DispIdAttribute(69)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        string DailyLog {
            [System.Runtime.InteropServices.DispIdAttribute(70)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-only int; its values are defined by the COM object, not checked here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        int PaymentCondition {
            [System.Runtime.InteropServices.DispIdAttribute(71)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        string PaymentDetail {
            [System.Runtime.InteropServices.DispIdAttribute(72)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-only int getter with a single slot.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        int SequenceNumber {
            [System.Runtime.InteropServices.DispIdAttribute(73)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        string SlipNumber {
            [System.Runtime.InteropServices.DispIdAttribute(74)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Writable bool, marshalled as VARIANT_BOOL in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        bool TrainingMode {
            [System.Runtime.InteropServices.DispIdAttribute(75)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(75)]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        string TransactionNumber {
            [System.Runtime.InteropServices.DispIdAttribute(76)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        int TransactionType {
            [System.Runtime.InteropServices.DispIdAttribute(77)]
            get;
        }
        
        /// <summary>
        /// Read-write int; this is the last member of the 50 to 78 DispId run before the methods
        /// that start at 90.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        int PaymentMedia {
            [System.Runtime.InteropServices.DispIdAttribute(78)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(78)]
            set;
        }
        
        /// <summary>
        /// All three arguments go in by value; the result is the [out, retval] int after the
        /// HRESULT check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(90)]
        int AccessDailyLog(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Type, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Amount and TaxOthers are marshalled as COM CURRENCY, a 64-bit integer scaled by 10,000:
        /// for example 1234.5 travels as 12,345,000, digits past the fourth decimal place are
        /// rounded away, and a value beyond the CURRENCY range fails to convert.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(91)]
        int AuthorizeCompletion(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Same four-argument shape as AuthorizeCompletion, with both amounts converted to
        /// CURRENCY.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(92)]
        int AuthorizePreSales(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Identical signature to the other Authorize methods; only the vtable slot and DispId
        /// differ.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(93)]
        int AuthorizeRefund(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Amount and TaxOthers follow the same CURRENCY conversion as in AuthorizeCompletion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(94)]
        int AuthorizeSales(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Same shape again; the Timeout is a raw int passed by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(95)]
        int AuthorizeVoid(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Same four-argument CURRENCY shape, with its own DispId 96.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(96)]
        int AuthorizeVoidPreSales(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Takes only a sequence number and a timeout, with no amounts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(97)]
        int CheckCard(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// The DispId jumps from 97 to 112 here without affecting the vtable, which stays
        /// contiguous in declaration order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        int CreditSales(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal TaxOthers, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Takes no arguments; the int result comes back only on a successful HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        int StartService();
        
        /// <summary>
        /// Takes only a sequence number, with no timeout.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        int PrintRetry([System.Runtime.InteropServices.InAttribute()] int SequenceNumber);
        
        /// <summary>
        /// The return attribute applies CURRENCY to the getter's result and the param attribute
        /// applies it to the setter's value, so both directions carry the four-decimal-place limit.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(372)]
        decimal Amount {
            [System.Runtime.InteropServices.DispIdAttribute(372)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(372)]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)]
            set;
        }
        
        /// <summary>
        /// Read-only CURRENCY value, converted to decimal on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(376)]
        decimal BalanceOfPoint {
            [System.Runtime.InteropServices.DispIdAttribute(376)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)]
            get;
        }
        
        /// <summary>
        /// Capability flags from here on use DispIds in the 377 to 389 range, with gaps that leave
        /// no holes in the vtable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(377)]
        bool CapActivateService {
            [System.Runtime.InteropServices.DispIdAttribute(377)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(378)]
        bool CapAddValue {
            [System.Runtime.InteropServices.DispIdAttribute(378)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(379)]
        bool CapCancelValue {
            [System.Runtime.InteropServices.DispIdAttribute(379)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(382)]
        bool CapElectronicMoney {
            [System.Runtime.InteropServices.DispIdAttribute(382)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(389)]
        bool CapSubtractValue {
            [System.Runtime.InteropServices.DispIdAttribute(389)]
            get;
        }
        
        /// <summary>
        /// Read-only BSTR, copied into a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(397)]
        string CurrentService {
            [System.Runtime.InteropServices.DispIdAttribute(397)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// DispIds 39 to 47 appear here, after members numbered in the hundreds; their vtable slots
        /// follow this position, not their lower DispIds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        bool CapStatisticsReporting {
            [System.Runtime.InteropServices.DispIdAttribute(39)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        bool CapUpdateStatistics {
            [System.Runtime.InteropServices.DispIdAttribute(40)]
            get;
        }
        
        /// <summary>
        /// StatisticsBuffer goes in as a BSTR only; nothing is written back to the caller's string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        int ResetStatistics([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string StatisticsBuffer);
        
        /// <summary>
        /// pStatisticsBuffer is in/out: the caller's text is sent and replaced by the callee's
        /// returned BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        int RetrieveStatistics(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pStatisticsBuffer);
        
        /// <summary>
        /// Same in-only BSTR shape as ResetStatistics.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        int UpdateStatistics([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string StatisticsBuffer);
        
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        bool CapCompareFirmwareVersion {
            [System.Runtime.InteropServices.DispIdAttribute(44)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        bool CapUpdateFirmware {
            [System.Runtime.InteropServices.DispIdAttribute(45)]
            get;
        }
        
        /// <summary>
        /// pResult has no In attribute, so the caller's value is not sent; the callee's write
        /// becomes the variable's value, while the method's own int still comes through the
        /// HRESULT-checked return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        int CompareFirmwareVersion(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FirmwareFileName, 
                    out int pResult);
        
        /// <summary>
        /// FirmwareFileName is sent as an in-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        int UpdateFirmware([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FirmwareFileName);
        
        /// <summary>
        /// Read-only CURRENCY getter, converted to decimal on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        decimal Balance {
            [System.Runtime.InteropServices.DispIdAttribute(79)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)]
            get;
        }
        
        /// <summary>
        /// The capability flags in this group are read-only VARIANT_BOOL getters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        bool CapCashDeposit {
            [System.Runtime.InteropServices.DispIdAttribute(80)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        bool CapLockTerminal {
            [System.Runtime.InteropServices.DispIdAttribute(81)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        bool CapLogStatus {
            [System.Runtime.InteropServices.DispIdAttribute(82)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        bool CapUnlockTerminal {
            [System.Runtime.InteropServices.DispIdAttribute(83)]
            get;
        }
        
        /// <summary>
        /// Read-only int, unlike the bool capability flags around it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        int LogStatus {
            [System.Runtime.InteropServices.DispIdAttribute(84)]
            get;
        }
        
        /// <summary>
        /// Read-only CURRENCY value, like Balance.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        decimal SettledAmount {
            [System.Runtime.InteropServices.DispIdAttribute(85)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)]
            get;
        }
        
        /// <summary>
        /// Differs from the Authorize methods by taking one CURRENCY amount and no TaxOthers, so
        /// its native signature has three arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(98)]
        int CashDeposit(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] decimal Amount, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// LockTerminal and UnlockTerminal take no arguments and report only through their int
        /// results.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(99)]
        int LockTerminal();
        
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        int UnlockTerminal();
        
        /// <summary>
        /// The DispId here stands far outside the small numbers used elsewhere; a late-bound caller
        /// must use exactly this value, while early-bound calls depend only on this member's
        /// position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874894)]
        int AccessLog(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Type, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Both arguments are in/out: pData and pObj are sent to the callee and replaced by what it
        /// writes back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(141)]
        int ActivateService(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int pData, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pObj);
        
        /// <summary>
        /// Sequence number and timeout go in by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(142)]
        int AddValue(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Type and Timeout go in by value; BeginRemoval and EndDetection/EndRemoval occupy the
        /// next vtable slots in declaration order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(143)]
        int BeginDetection(
                    [System.Runtime.InteropServices.InAttribute()] int Type, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        [System.Runtime.InteropServices.DispIdAttribute(144)]
        int BeginRemoval([System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Same by-value shape as AddValue.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(145)]
        int CancelValue(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Takes no arguments; CaptureCard, EndDetection, EndRemoval and EnumerateCardServices
        /// share this empty-argument form.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(146)]
        int CaptureCard();
        
        [System.Runtime.InteropServices.DispIdAttribute(147)]
        int EndDetection();
        
        [System.Runtime.InteropServices.DispIdAttribute(148)]
        int EndRemoval();
        
        [System.Runtime.InteropServices.DispIdAttribute(149)]
        int EnumerateCardServices();
        
        /// <summary>
        /// Same by-value shape as AddValue and CancelValue.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(151)]
        int ReadValue(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        [System.Runtime.InteropServices.DispIdAttribute(152)]
        int SubtractValue(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// A single int control value goes in by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(153)]
        int TransactionAccess([System.Runtime.InteropServices.InAttribute()] int Control);
        
        /// <summary>
        /// Same in/out shape as ActivateService, with pData and pObj overwritten on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(155)]
        int UpdateKey(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int pData, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pObj);
        
        [System.Runtime.InteropServices.DispIdAttribute(156)]
        int WriteValue(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Name goes in as a BSTR; pValue is in/out and comes back as a new managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(159)]
        int RetrieveResultInformation(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);
        
        /// <summary>
        /// Both strings go in only; nothing is written back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(160)]
        int SetParameterInformation(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
        
        /// <summary>
        /// From here the DispIds run from 1001 upward; ComPort is a read-write BSTR property with
        /// separate getter and setter slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1001)]
        string ComPort {
            [System.Runtime.InteropServices.DispIdAttribute(1001)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1001)]
            set;
        }
        
        /// <summary>
        /// Read-only BSTR getter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1002)]
        string ResponseCode {
            [System.Runtime.InteropServices.DispIdAttribute(1002)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1003)]
        string RequestedData {
            [System.Runtime.InteropServices.DispIdAttribute(1003)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1004)]
        string ResponseCause {
            [System.Runtime.InteropServices.DispIdAttribute(1004)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-write int with DispId 6021, set and read through two slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6021)]
        int DebugMode {
            [System.Runtime.InteropServices.DispIdAttribute(6021)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(6021)]
            set;
        }
        
        /// <summary>
        /// Read-only int despite the name; it is marshalled as an integer, not as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1110)]
        int IsAvailableAll {
            [System.Runtime.InteropServices.DispIdAttribute(1110)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1103)]
        string Message {
            [System.Runtime.InteropServices.DispIdAttribute(1103)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1104)]
        string ResponseData {
            [System.Runtime.InteropServices.DispIdAttribute(1104)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-write BSTR property with getter and setter slots.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1105)]
        string ProcessDate {
            [System.Runtime.InteropServices.DispIdAttribute(1105)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1105)]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1106)]
        string TerminalID {
            [System.Runtime.InteropServices.DispIdAttribute(1106)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1106)]
            set;
        }
        
        /// <summary>
        /// Read-only BSTR getter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1107)]
        string UpdVarList {
            [System.Runtime.InteropServices.DispIdAttribute(1107)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1301)]
        string BusinessUnitID {
            [System.Runtime.InteropServices.DispIdAttribute(1301)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1301)]
            set;
        }
        
        /// <summary>
        /// Read-write BSTR property; the name is used exactly as declared, and late binding uses
        /// DispId 1302 regardless.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1302)]
        string CachRegisterNumber {
            [System.Runtime.InteropServices.DispIdAttribute(1302)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1302)]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1303)]
        string ReceiptNumber {
            [System.Runtime.InteropServices.DispIdAttribute(1303)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(1303)]
            set;
        }
        
        /// <summary>
        /// Hidden through FHidden like the SO methods, but still a vtable slot that must stay in
        /// this position; pValue is in/out and is replaced by the callee's BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1108)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        int Reserved_001(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Name, 
                    [System.Runtime.InteropServices.InAttribute()] int index, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pValue);
        
        /// <summary>
        /// jsonStr is sent as an in-only BSTR; no format check happens on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1109)]
        int SendRequest([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string jsonStr);
        
        /// <summary>
        /// The four receipt-count methods each take a mode int by value and return an
        /// HRESULT-checked int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2042)]
        int GetCustomerReceiptCount([System.Runtime.InteropServices.InAttribute()] int mode);
        
        [System.Runtime.InteropServices.DispIdAttribute(2043)]
        int GetMerchantReceiptCount([System.Runtime.InteropServices.InAttribute()] int mode);
        
        [System.Runtime.InteropServices.DispIdAttribute(2044)]
        int GetCreditCompanyReceiptCount([System.Runtime.InteropServices.InAttribute()] int mode);
        
        [System.Runtime.InteropServices.DispIdAttribute(2045)]
        int GetTenantReceiptCount([System.Runtime.InteropServices.InAttribute()] int mode);
        
        /// <summary>
        /// PreserveSig makes the int the native function's own return value instead of an HRESULT,
        /// so no exception is raised and any value, a negative one included, reaches the caller
        /// unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2046)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
        
        /// <summary>
        /// With PreserveSig the native function returns the BSTR directly; the marshaller copies it
        /// into a managed string and frees it, a null BSTR comes back as null, and no HRESULT is
        /// checked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2047)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
        
        /// <summary>
        /// Same direct-BSTR return as GetReceiptLabel; the index argument is passed by value with
        /// no range check here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2048)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
        
        /// <summary>
        /// Same direct-BSTR shape, so a failing call is not reported as an exception and has to be
        /// detected from the returned value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2049)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
        
        /// <summary>
        /// seq and Timeout go in by value; the result is HRESULT-checked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2100)]
        int SalesReport(
                    [System.Runtime.InteropServices.InAttribute()] int seq, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
        
        /// <summary>
        /// Declared after DispId 2100 although numbered 1005 to 1007; these getters take their
        /// vtable slots from this late position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1005)]
        int ErrorCode {
            [System.Runtime.InteropServices.DispIdAttribute(1005)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1006)]
        int ErrorCodeExtended {
            [System.Runtime.InteropServices.DispIdAttribute(1006)]
            get;
        }
        
        /// <summary>
        /// Read-only BSTR; the name is used exactly as declared.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1007)]
        string Errorcodedetail {
            [System.Runtime.InteropServices.DispIdAttribute(1007)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The last member declared, so it occupies the final vtable slot; any new member added to
        /// match the native interface has to come after it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(170)]
        int CardHistory(
                    [System.Runtime.InteropServices.InAttribute()] int SequenceNumber, 
                    [System.Runtime.InteropServices.InAttribute()] int Timeout);
    }
}
