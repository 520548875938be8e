/*
 * Maps a COM dual interface onto managed members, so that once a COM object is cast to this type,
 * callers reach its methods and properties through the runtime-callable wrapper; no managed code
 * implements any of them. Attributes set how every value crosses: strings go as BSTR, flags as
 * VARIANT_BOOL, money as CURRENCY and integers as 32-bit values, and each member carries a
 * dispatch ID. Most methods return an int taken from the COM method's retval, and a failing
 * HRESULT is thrown as an exception. The four members marked PreserveSig are the exception: there
 * the native return value comes back as is and no HRESULT is checked. The order in which members
 * are declared here fixes the vtable slot each early-bound call uses, so it must match the COM
 * object's layout.
 */
namespace OposCAT_FenradorCO {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID is the interface ID the runtime passes to QueryInterface when a COM object is cast
    /// to this type; if the object does not answer to it, the cast throws InvalidCastException.
    /// FDual with FDispatchable marks the interface as reachable both through vtable slots and
    /// through IDispatch, and ComImport means every member is supplied by the COM object rather
    /// than by managed code.
    /// </summary>
    [Guid("BCD93051-B81E-11D2-AB74-0040054C3731")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IOposCAT_CO_FENRADOR_ForLAN : IOposCAT_CO_FENRADOR_Delphi 
    {
        
        /// <summary>
        /// The SO-prefixed methods are flagged FHidden, which only hides them from type-library
        /// browsers; they stay callable through this interface like any other member. Status
        /// travels by value, so nothing the callee does changes the caller's variable, and with a
        /// void return the only outcome a caller sees is a thrown exception on a failing HRESULT.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        void SODataDummy([In()] int Status);
        
        /// <summary>
        /// Both pData and pString are in/out: the caller's current values are sent in, and whatever
        /// the COM side leaves in them is written back to the caller's variables on return. The
        /// marshaler builds a BSTR from pString for the call, then copies the callee's BSTR into a
        /// new managed string and frees the native one.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        void SODirectIO([In()] int EventNumber, [In()] [Out()] ref int pData, [In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// Of the four arguments, only pErrorResponse is passed by reference, so it is the only one
        /// the callee can change; the three codes go in by value. A caller that wants to see a
        /// replaced response must read its own variable after the call returns.
        /// </summary>
        [DispId(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        void SOError([In()] int ResultCode, [In()] int ResultCodeExtended, [In()] int ErrorLocus, [In()] [Out()] ref int pErrorResponse);
        
        /// <summary>
        /// OutputID crosses as a signed 32-bit value by value; like the other void members, a
        /// failure surfaces only as a COMException raised from the HRESULT.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        void SOOutputComplete([In()] int OutputID);
        
        /// <summary>
        /// Dispatch IDs jump from 5 here to 9 on SOProcessID. Gaps in dispatch IDs have no effect
        /// on the vtable, which follows declaration order alone.
        /// </summary>
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        void SOStatusUpdate([In()] int Data);
        
        /// <summary>
        /// The I4 return comes from the COM method's retval; the runtime checks the HRESULT first
        /// and throws on failure, so the returned int is only ever seen after a successful call.
        /// </summary>
        [DispId(9)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        int SOProcessID();
        
        /// <summary>
        /// The DispId appears on both the property and its getter, with the same value on each.
        /// With only a getter declared, assigning OpenResult from managed code does not compile.
        /// </summary>
        [DispId(49)]
        int OpenResult {
            [DispId(49)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        /// <summary>
        /// Getter and setter share dispatch ID 11. Under IDispatch the two are told apart by the
        /// invoke kind (property get versus property put), not by separate IDs.
        /// </summary>
        [DispId(11)]
        int BinaryConversion {
            [DispId(11)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
            // The [In] on the setter parameter marks the value as flowing only toward the COM
            // object; nothing is copied back.
            [DispId(11)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.I4)]
            set;
        }
        
        [DispId(12)]
        int CapPowerReporting {
            [DispId(12)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        [DispId(13)]
        string CheckHealthText {
            [DispId(13)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// VariantBool maps COM's VARIANT_BOOL, where true is -1 and false is 0. On the way back
        /// the marshaler turns any nonzero value into true, so callers only see a plain bool.
        /// Claimed has no setter here, so it can be read but not assigned.
        /// </summary>
        [DispId(14)]
        bool Claimed {
            [DispId(14)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(17)]
        bool DeviceEnabled {
            [DispId(17)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
            // Setting DeviceEnabled sends true as -1 and false as 0. Unlike Claimed, this property
            // is read/write, so its state can be changed directly from managed code.
            [DispId(17)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.VariantBool)]
            set;
        }
        
        /// <summary>
        /// Same read/write VARIANT_BOOL shape as DeviceEnabled, under its own dispatch ID 18.
        /// </summary>
        [DispId(18)]
        bool FreezeEvents {
            [DispId(18)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
            [DispId(18)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.VariantBool)]
            set;
        }
        
        [DispId(19)]
        int OutputID {
            [DispId(19)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        /// <summary>
        /// Read/write 32-bit integer; the declaration places no range on it, so any int set here
        /// crosses unchanged and only the COM object decides what it accepts.
        /// </summary>
        [DispId(20)]
        int PowerNotify {
            [DispId(20)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
            [DispId(20)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.I4)]
            set;
        }
        
        [DispId(21)]
        int PowerState {
            [DispId(21)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        /// <summary>
        /// ResultCode and ResultCodeExtended below are both read-only I4 values with no setter, so
        /// managed code can only observe them.
        /// </summary>
        [DispId(22)]
        int ResultCode {
            [DispId(22)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        [DispId(23)]
        int ResultCodeExtended {
            [DispId(23)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        [DispId(24)]
        int State {
            [DispId(24)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        /// <summary>
        /// A returned BSTR is copied into a new managed string and the native one is freed by the
        /// marshaler. A null BSTR comes back as null rather than as an empty string, and the same
        /// holds for every string getter in this interface.
        /// </summary>
        [DispId(25)]
        string ControlObjectDescription {
            [DispId(25)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }

        [DispId(26)]
        int ControlObjectVersion {
            [DispId(26)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        [DispId(27)]
        string ServiceObjectDescription {
            [DispId(27)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }

        [DispId(28)]
        int ServiceObjectVersion {
            [DispId(28)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        [DispId(29)]
        string DeviceDescription {
            [DispId(29)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }

        [DispId(30)]
        string DeviceName {
            [DispId(30)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Level goes in by value. As with every method here that lacks PreserveSig, the I4
        /// returned is the retval delivered after the runtime has checked the HRESULT.
        /// </summary>
        [DispId(31)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CheckHealth([In()] int Level);
        
        /// <summary>
        /// Timeout is a plain 32-bit value handed through unchanged. The declaration sets no range,
        /// so how negative or special values are treated is decided only by the COM object.
        /// </summary>
        [DispId(32)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int ClaimDevice([In()] int Timeout);
        
        [DispId(34)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int ClearOutput();
        
        [DispId(35)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int Close();
        
        [DispId(36)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int DirectIO([In()] int Command, [In()] [Out()] ref int pData, [In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pString);
        
        /// <summary>
        /// DeviceName is marshaled as a BSTR allocated for the duration of the call. A null managed
        /// string is passed as a null BSTR, not an empty one.
        /// </summary>
        [DispId(37)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int Open([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string DeviceName);
        
        [DispId(38)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int ReleaseDevice();
        
        [DispId(50)]
        string AccountNumber {
            [DispId(50)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read/write string: the setter hands a BSTR to the object, and each get returns a new
        /// managed string built from the BSTR the object hands back.
        /// </summary>
        [DispId(51)]
        string AdditionalSecurityInformation {
            [DispId(51)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(51)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(52)]
        string ApprovalCode {
            [DispId(52)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(53)]
        bool AsyncMode {
            [DispId(53)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        /// <summary>
        /// The Cap* properties from dispatch ID 54 through 67 are read-only VARIANT_BOOL flags,
        /// except CapDailyLog. That one is declared as a 32-bit integer and so can carry more than
        /// two values.
        /// </summary>
        [DispId(54)]
        bool CapAdditionalSecurityInformation {
            [DispId(54)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(55)]
        bool CapAuthorizeCompletion {
            [DispId(55)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(56)]
        bool CapAuthorizePreSales {
            [DispId(56)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(57)]
        bool CapAuthorizeRefund {
            [DispId(57)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(58)]
        bool CapAuthorizeVoid {
            [DispId(58)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(59)]
        bool CapAuthorizeVoidPreSales {
            [DispId(59)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(60)]
        bool CapCenterResultCode {
            [DispId(60)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(61)]
        bool CapCheckCard {
            [DispId(61)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(62)]
        int CapDailyLog {
            [DispId(62)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        [DispId(63)]
        bool CapInstallments {
            [DispId(63)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(64)]
        bool CapPaymentDetail {
            [DispId(64)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(65)]
        bool CapTaxOthers {
            [DispId(65)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        /// <summary>
        /// CapTrainingMode has dispatch ID 67 yet is declared before CapTransactionNumber, which
        /// has 66. Dispatch IDs and vtable slots are independent, so this declaration order has to
        /// stay as it is for early-bound calls even though the IDs run backwards.
        /// </summary>
        [DispId(67)]
        bool CapTrainingMode {
            [DispId(67)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(66)]
        bool CapTransactionNumber {
            [DispId(66)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(68)]
        string CardCompanyID {
            [DispId(68)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(69)]
        string CenterResultCode {
            [DispId(69)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(70)]
        string DailyLog {
            [DispId(70)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(71)]
        int PaymentCondition {
            [DispId(71)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        [DispId(72)]
        string PaymentDetail {
            [DispId(72)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(73)]
        int SequenceNumber {
            [DispId(73)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        [DispId(74)]
        string SlipNumber {
            [DispId(74)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }

        /// <summary>
        /// Read/write VARIANT_BOOL, unlike the read-only CapTrainingMode flag above it.
        /// </summary>
        [DispId(75)]
        bool TrainingMode {
            [DispId(75)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
            [DispId(75)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.VariantBool)]
            set;
        }
        
        [DispId(76)]
        string TransactionNumber {
            [DispId(76)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(77)]
        int TransactionType {
            [DispId(77)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        /// <summary>
        /// Read/write 32-bit integer. The interface does not constrain which values are meaningful,
        /// so the COM object alone interprets them.
        /// </summary>
        [DispId(78)]
        int PaymentMedia {
            [DispId(78)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
            [DispId(78)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.I4)]
            set;
        }
        
        /// <summary>
        /// All three arguments are 32-bit integers passed by value; any output is left for the
        /// caller to read through properties rather than through arguments.
        /// </summary>
        [DispId(90)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AccessDailyLog([In()] int SequenceNumber, [In()] int Type, [In()] int Timeout);
        
        /// <summary>
        /// Amount and TaxOthers are marshaled as COM CURRENCY, a 64-bit integer scaled by 10,000,
        /// so only four decimal places are carried and the range is about plus or minus 922
        /// trillion. For example, an Amount of 1500.25 crosses as the integer 15,002,500. A decimal
        /// beyond that range cannot be converted, and the call fails with an overflow before it
        /// reaches the object.
        /// </summary>
        [DispId(91)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AuthorizeCompletion([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        /// <summary>
        /// AuthorizePreSales, AuthorizeRefund, AuthorizeSales, AuthorizeVoid and
        /// AuthorizeVoidPreSales share the four-argument shape of AuthorizeCompletion, including
        /// CURRENCY marshaling of both money arguments. Only their dispatch IDs, 92 to 96, and
        /// their slot positions tell them apart.
        /// </summary>
        [DispId(92)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AuthorizePreSales([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(93)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AuthorizeRefund([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(94)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AuthorizeSales([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(95)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AuthorizeVoid([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        [DispId(96)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AuthorizeVoidPreSales([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        /// <summary>
        /// CheckCard passes no money values, only the sequence number and the timeout, both by
        /// value.
        /// </summary>
        [DispId(97)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CheckCard([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// Returns to the four-argument CURRENCY shape, with dispatch ID 112 following 97 on
        /// CheckCard.
        /// </summary>
        [DispId(112)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CreditSales([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal TaxOthers, [In()] int Timeout);
        
        /// <summary>
        /// Takes no arguments; its only outputs are the I4 retval or an exception raised from a
        /// failing HRESULT.
        /// </summary>
        [DispId(113)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int StartService();
        
        [DispId(114)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int PrintRetry([In()] int SequenceNumber);

        /// <summary>
        /// Read/write CURRENCY property. A value set here has the same four-decimal precision and
        /// range as the Amount arguments; setting 10.5, for example, crosses as 105,000.
        /// </summary>
        [DispId(372)]
        decimal Amount {
            [DispId(372)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.Currency)]
            get;
            [DispId(372)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.Currency)]
            set;
        }

        /// <summary>
        /// Read-only CURRENCY value; the marshaler divides the native scaled integer by 10,000 into
        /// a decimal, so a native 25,000 reads as 2.5.
        /// </summary>
        [DispId(376)]
        decimal BalanceOfPoint {
            [DispId(376)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.Currency)]
            get;
        }

        [DispId(377)]
        bool CapActivateService {
            [DispId(377)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(378)]
        bool CapAddValue {
            [DispId(378)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(379)]
        bool CapCancelValue {
            [DispId(379)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(382)]
        bool CapElectronicMoney {
            [DispId(382)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(389)]
        bool CapSubtractValue {
            [DispId(389)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(397)]
        string CurrentService {
            [DispId(397)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(39)]
        bool CapStatisticsReporting {
            [DispId(39)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(40)]
        bool CapUpdateStatistics {
            [DispId(40)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        /// <summary>
        /// ResetStatistics and UpdateStatistics take their buffer by value, so nothing comes back
        /// through it. RetrieveStatistics below takes it by reference and replaces the caller's
        /// string with the object's output.
        /// </summary>
        [DispId(41)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int ResetStatistics([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string StatisticsBuffer);
        
        /// <summary>
        /// The caller's current buffer string is sent in as a BSTR, and after the call the variable
        /// holds a new managed string built from whatever the object returned in that slot.
        /// </summary>
        [DispId(42)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int RetrieveStatistics([In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pStatisticsBuffer);
        
        [DispId(43)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int UpdateStatistics([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string StatisticsBuffer);
        
        [DispId(44)]
        bool CapCompareFirmwareVersion {
            [DispId(44)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        [DispId(45)]
        bool CapUpdateFirmware {
            [DispId(45)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }
        
        /// <summary>
        /// pResult is an out parameter: no input value is sent, and after a successful call the
        /// caller's variable holds whatever the COM object wrote. The method's own I4 return is
        /// separate from pResult, so both must be read.
        /// </summary>
        [DispId(46)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CompareFirmwareVersion([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string FirmwareFileName, out int pResult);
        
        [DispId(47)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int UpdateFirmware([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string FirmwareFileName);
        
        /// <summary>
        /// Read-only CURRENCY, with the same 10,000 scaling as the other decimal members.
        /// </summary>
        [DispId(79)]
        decimal Balance {
            [DispId(79)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.Currency)]
            get;
        }

        [DispId(80)]
        bool CapCashDeposit {
            [DispId(80)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(81)]
        bool CapLockTerminal {
            [DispId(81)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(82)]
        bool CapLogStatus {
            [DispId(82)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(83)]
        bool CapUnlockTerminal {
            [DispId(83)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.VariantBool)]
            get;
        }

        [DispId(84)]
        int LogStatus {
            [DispId(84)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        [DispId(85)]
        decimal SettledAmount {
            [DispId(85)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.Currency)]
            get;
        }
        
        /// <summary>
        /// CashDeposit takes a single CURRENCY amount and no TaxOthers, so it has three arguments
        /// where the authorize calls have four.
        /// </summary>
        [DispId(98)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CashDeposit([In()] int SequenceNumber, [In()] [MarshalAsAttribute(UnmanagedType.Currency)] decimal Amount, [In()] int Timeout);
        
        /// <summary>
        /// LockTerminal and UnlockTerminal take no arguments and report only through the I4 retval
        /// or a thrown exception.
        /// </summary>
        [DispId(99)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int LockTerminal();
        
        [DispId(100)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int UnlockTerminal();
        
        /// <summary>
        /// AccessLog's dispatch ID is written as a hexadecimal literal cast to int, unlike the
        /// small decimal IDs around it. The value lies within the positive int range, so the cast
        /// leaves it unchanged.
        /// </summary>
        [DispId(((int)(0x6004000E)))]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AccessLog([In()] int SequenceNumber, [In()] int Type, [In()] int Timeout);
        
        /// <summary>
        /// pData and pObj are both in/out, so the caller's int and string are sent in and may be
        /// replaced on return; the string leg follows the usual BSTR copy-and-free rule.
        /// </summary>
        [DispId(141)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int ActivateService([In()] [Out()] ref int pData, [In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pObj);
        
        [DispId(142)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int AddValue([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// Type and Timeout go in by value as 32-bit integers.
        /// </summary>
        [DispId(143)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int BeginDetection([In()] int Type, [In()] int Timeout);
        
        [DispId(144)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int BeginRemoval([In()] int Timeout);
        
        [DispId(145)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CancelValue([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// CaptureCard, EndDetection, EndRemoval and EnumerateCardServices below take no arguments
        /// at all.
        /// </summary>
        [DispId(146)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CaptureCard();
        
        [DispId(147)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int EndDetection();
        
        [DispId(148)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int EndRemoval();
        
        [DispId(149)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int EnumerateCardServices();
        
        [DispId(151)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int ReadValue([In()] int SequenceNumber, [In()] int Timeout);
        
        [DispId(152)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int SubtractValue([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// Control is a plain int by value, and its meaning is decided entirely by the COM object.
        /// </summary>
        [DispId(153)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int TransactionAccess([In()] int Control);
        
        /// <summary>
        /// Same in/out int-and-string shape as ActivateService; both of the caller's variables may
        /// be overwritten.
        /// </summary>
        [DispId(155)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int UpdateKey([In()] [Out()] ref int pData, [In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pObj);
        
        [DispId(156)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int WriteValue([In()] int SequenceNumber, [In()] int Timeout);
        
        /// <summary>
        /// Name is input only, while pValue is in/out: the caller's current string is sent in and
        /// replaced by the object's result. A null initial value is sent as a null BSTR.
        /// </summary>
        [DispId(159)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int RetrieveResultInformation([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string Name, [In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pValue);
        
        /// <summary>
        /// Both Name and Value are input-only BSTRs, so the call returns nothing through its
        /// arguments.
        /// </summary>
        [DispId(160)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int SetParameterInformation([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string Name, [In()] [MarshalAsAttribute(UnmanagedType.BStr)] string Value);
        
        /// <summary>
        /// Read/write string. No format is enforced during marshaling, so any text set here crosses
        /// unchanged.
        /// </summary>
        [DispId(1001)]
        string ComPort {
            [DispId(1001)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(1001)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// ResponseCode, RequestedData and ResponseCause below are read-only strings with no
        /// setter.
        /// </summary>
        [DispId(1002)]
        string ResponseCode {
            [DispId(1002)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1003)]
        string RequestedData {
            [DispId(1003)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1004)]
        string ResponseCause {
            [DispId(1004)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read/write 32-bit integer under dispatch ID 6021; the gap from the 1000s range has no
        /// bearing on slot order.
        /// </summary>
        [DispId(6021)]
        int DebugMode {
            [DispId(6021)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
            [DispId(6021)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.I4)]
            set;
        }
        
        /// <summary>
        /// Declared as a 32-bit integer rather than a bool, so callers receive the raw int and not
        /// a VARIANT_BOOL conversion.
        /// </summary>
        [DispId(1110)]
        int IsAvailableAll {
            [DispId(1110)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }
        
        [DispId(1103)]
        string Message {
            [DispId(1103)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1104)]
        string ResponseData {
            [DispId(1104)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Declared as a string, so no date parsing or validation takes place in marshaling;
        /// whatever text is set crosses as is.
        /// </summary>
        [DispId(1105)]
        string ProcessDate {
            [DispId(1105)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(1105)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1106)]
        string TerminalID {
            [DispId(1106)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(1106)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1107)]
        string UpdVarList {
            [DispId(1107)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(1301)]
        string BusinessUnitID {
            [DispId(1301)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(1301)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Read/write string under the member name as written; the same free-text rule as
        /// ProcessDate applies.
        /// </summary>
        [DispId(1302)]
        string CachRegisterNumber {
            [DispId(1302)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(1302)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        [DispId(1303)]
        string ReceiptNumber {
            [DispId(1303)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
            [DispId(1303)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Hidden like the SO methods, yet still callable. Name and index go in by value, and
        /// pValue is in/out.
        /// </summary>
        [DispId(1108)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        int Reserved_001([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string Name, [In()] int index, [In()] [Out()] [MarshalAsAttribute(UnmanagedType.BStr)] ref string pValue);
        
        /// <summary>
        /// jsonStr crosses as a plain BSTR. Marshaling does not parse or check its content, so
        /// malformed text reaches the COM object unchanged.
        /// </summary>
        [DispId(1109)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int SendRequest([In()] [MarshalAsAttribute(UnmanagedType.BStr)] string jsonStr);

        /// <summary>
        /// This and the three count methods after it each take a single int mode by value and
        /// return an I4 retval.
        /// </summary>
        [DispId(2042)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int GetCustomerReceiptCount([In()] int mode);

        [DispId(2043)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int GetMerchantReceiptCount([In()] int mode);

        [DispId(2044)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int GetCreditCompanyReceiptCount([In()] int mode);

        [DispId(2045)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int GetTenantReceiptCount([In()] int mode);

        /// <summary>
        /// PreserveSig makes this declaration the literal native signature. The int returned is the
        /// function's own return value, not a retval following an HRESULT, and since no HRESULT is
        /// checked, a native failure raises no exception here. The argument is passed by value.
        /// </summary>
        [DispId(2046)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.I4)]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);

        /// <summary>
        /// With PreserveSig and a BStr return, the native function's direct return is taken as a
        /// BSTR, copied into a managed string and freed by the marshaler; a null BSTR yields null.
        /// </summary>
        [DispId(2047)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);

        /// <summary>
        /// Same PreserveSig string-return shape as GetReceiptLabel; GetReceiptAttr below follows it
        /// too.
        /// </summary>
        [DispId(2048)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);

        [DispId(2049)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);

        /// <summary>
        /// seq and Timeout are plain 32-bit integers passed by value.
        /// </summary>
        [DispId(2100)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int SalesReport([In()] int seq, [In()] int Timeout);

        /// <summary>
        /// ErrorCode and ErrorCodeExtended are read-only I4 values, and Errorcodedetail below is a
        /// read-only string.
        /// </summary>
        [DispId(1005)]
        int ErrorCode {
            [DispId(1005)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        [DispId(1006)]
        int ErrorCodeExtended {
            [DispId(1006)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.I4)]
            get;
        }

        [DispId(1007)]
        string Errorcodedetail {
            [DispId(1007)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAsAttribute(UnmanagedType.BStr)]
            get;
        }

        /// <summary>
        /// Takes the same sequence-number-and-timeout pair as ReadValue and the other value calls.
        /// </summary>
        [DispId(170)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.I4)]
        int CardHistory([In()] int SequenceNumber, [In()] int Timeout);

        /// <summary>
        /// The _Safecall readers take the same single int as the four PreserveSig readers above but
        /// omit PreserveSig. Here the runtime expects an HRESULT plus a retval, throws COMException
        /// on a failing HRESULT and returns the retval. Their dispatch IDs run from 2060 to 2063,
        /// and this int return has no MarshalAs, so it defaults to the same 32-bit form.
        /// </summary>
        [DispId(2060)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int GetReceiptRowid_Safecall([In] int index);

        /// <summary>
        /// Returns the retval BSTR as a managed string. Because PreserveSig is absent, a failure
        /// shows up as an exception rather than as a null or empty return.
        /// </summary>
        [DispId(2061)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptLabel_Safecall([In] int index);

        [DispId(2062)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptValue_Safecall([In] int index);

        [DispId(2063)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReceiptAttr_Safecall([In] int index);

        /// <summary>
        /// Read/write string. No address format is checked in marshaling, so any text, null
        /// included, crosses unchanged.
        /// </summary>
        [DispId(3001)]
        string TCP_Addr {
            [DispId(3001)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(3001)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// The port is a 32-bit int. Nothing in this declaration limits it to 0–65535, so an
        /// out-of-range value crosses unchanged and only the COM object can reject it.
        /// </summary>
        [DispId(3002)]
        int TCP_PortNo {
            [DispId(3002)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.I4)]
            get;
            // This setter carries no MarshalAs. An int parameter defaults to a 32-bit integer, the
            // same form as the explicit I4 on the getter.
            [DispId(3002)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
    }

}
