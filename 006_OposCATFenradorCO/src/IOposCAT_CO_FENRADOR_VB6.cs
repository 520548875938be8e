/*
 * Declares, for .NET callers, the COM dual interface of an OPOS CAT (credit authorization
 * terminal) control object, so managed code can drive it through interop stubs the runtime
 * supplies rather than through its own implementation. Each member is a property accessor or
 * method whose body lives in the COM object; the runtime marshals arguments by the MarshalAs
 * attributes and dispatches either by vtable position or, for late binding, by DispId. Calls
 * follow the OPOS device lifecycle: Open by device name, ClaimDevice, set DeviceEnabled, run
 * operations such as authorizations, then disable, ReleaseDevice and Close. OPOS operations such
 * as Open, ClaimDevice and the authorizations return an OPOS result code that ResultCode also
 * exposes afterwards, and an operation's outcome is read from properties such as ApprovalCode or
 * SlipNumber once it completes.
 */
namespace OposCAT_FenradorCO {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport marks this as a description of an existing COM interface, so the Guid is its
    /// interface ID and must match the registered type library exactly. TypeLibType 4160 combines
    /// TypeLibTypeFlags.FDual (64) and FDispatchable (4096), so callers can bind through the vtable
    /// or through IDispatch. The runtime does not place inherited members in a ComImport
    /// interface's vtable, so members called through this interface are declared here, and their
    /// declaration order sets the vtable slots: moving, inserting or removing a member shifts every
    /// later slot and breaks early-bound calls.
    /// </summary>
    [ComImport()]
    [Guid("BCD93051-B81E-11D2-AB74-0040054C371F")]
    [TypeLibType(((short)(4160)))]
    public interface IOposCAT_CO_FENRADOR_VB6 : IOposCAT_CO_FENRADOR_For_BELRINEX {
        
        /// <summary>
        /// TypeLibFunc 64 is TypeLibFuncFlags.FHidden, so this member and the other SO-prefixed
        /// ones are hidden from type-library browsers. Under OPOS they are the channel through
        /// which the service object reports data, direct I/O, error, output-complete and status
        /// events to the control object; an application does not call them itself. Status is passed
        /// by value as a 32-bit integer.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void SODataDummy([In()] [MarshalAs(UnmanagedType.I4)] int Status);
        
        /// <summary>
        /// EventNumber goes in by value, while pData and pString are in/out: the event handler may
        /// overwrite either one, and the changed values travel back to the service object when the
        /// call returns.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void SODirectIO(
                    [MarshalAs(UnmanagedType.I4)] [In()] int EventNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] [Out()] ref int pData, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pString);
        
        /// <summary>
        /// The first three arguments describe the failure by value. pErrorResponse carries a
        /// proposed response in and the handler's chosen response back out, which is how an OPOS
        /// error event lets the application decide between retrying and clearing.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void SOError(
                    [MarshalAs(UnmanagedType.I4)] [In()] int ResultCode, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int ResultCodeExtended, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int ErrorLocus, 
                    [MarshalAs(UnmanagedType.I4)] [In()] [Out()] ref int pErrorResponse);
        
        /// <summary>
        /// OutputID names the asynchronous request that finished; under OPOS it matches a value the
        /// caller earlier read from the OutputID property.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void SOOutputComplete([MarshalAs(UnmanagedType.I4)] [In()] int OutputID);
        
        /// <summary>
        /// Under OPOS, Data carries a status value such as a power-state change, which is reported
        /// only while PowerNotify is enabled.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        void SOStatusUpdate([MarshalAs(UnmanagedType.I4)] [In()] int Data);
        
        /// <summary>
        /// Unlike the other SO members, this one returns a value, marshalled as a 32-bit integer.
        /// </summary>
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        int SOProcessID();
        
        /// <summary>
        /// Read-only. Under OPOS it reports the outcome of the last Open, so a caller can learn why
        /// Open failed when the returned result code alone is too general.
        /// </summary>
        [DispId(49)]
        int OpenResult {
            [DispId(49)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The get and set accessors share DispId 11 and are told apart by the IDispatch invoke
        /// kind (property get or put). In vtable terms they take two consecutive slots, getter
        /// first, and this holds for every read/write property below. Under OPOS this value
        /// controls how binary data is packed into the BSTR strings exchanged with the device.
        /// </summary>
        [DispId(11)]
        int BinaryConversion {
            [DispId(11)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(11)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Cap-prefixed properties report what the device supports. This one is an int level rather
        /// than a bool, and under OPOS it decides whether PowerNotify may be turned on.
        /// </summary>
        [DispId(12)]
        int CapPowerReporting {
            [DispId(12)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The service object fills this text when CheckHealth runs, so it means something only
        /// after that call.
        /// </summary>
        [DispId(13)]
        string CheckHealthText {
            [DispId(13)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// VariantBool marshals to the COM VARIANT_BOOL, where true is -1 and false is 0; the
        /// runtime maps both to a .NET bool, so callers never see the -1. This property has only a
        /// getter: its value changes through ClaimDevice and ReleaseDevice.
        /// </summary>
        [DispId(14)]
        bool Claimed {
            [DispId(14)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Under OPOS, setting this to true needs a prior successful Open and, for this
        /// exclusive-use device, ClaimDevice; operations that reach the terminal fail until it is
        /// true.
        /// </summary>
        [DispId(17)]
        bool DeviceEnabled {
            [DispId(17)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(17)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// While true, OPOS holds events in a queue instead of delivering them; setting it back to
        /// false lets the queued events fire.
        /// </summary>
        [DispId(18)]
        bool FreezeEvents {
            [DispId(18)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(18)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Read-only identifier of the most recent asynchronous output request, later matched by
        /// the output-complete event's OutputID.
        /// </summary>
        [DispId(19)]
        int OutputID {
            [DispId(19)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Under OPOS this may be set only while the device is disabled, and only when
        /// CapPowerReporting allows power reporting.
        /// </summary>
        [DispId(20)]
        int PowerNotify {
            [DispId(20)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(20)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(21)]
        int PowerState {
            [DispId(21)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Mirrors the result code of the most recent OPOS call. When that code signals an extended
        /// error, ResultCodeExtended carries the device-specific detail.
        /// </summary>
        [DispId(22)]
        int ResultCode {
            [DispId(22)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(23)]
        int ResultCodeExtended {
            [DispId(23)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only OPOS device state, such as closed, idle, busy or error, kept by the control
        /// object as calls move the device through its lifecycle.
        /// </summary>
        [DispId(24)]
        int State {
            [DispId(24)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(25)]
        string ControlObjectDescription {
            [DispId(25)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// OPOS packs a version as major × 1,000,000 + minor × 1,000 + build, so version 1.14.1
        /// reads as 1,014,001; ServiceObjectVersion below uses the same encoding.
        /// </summary>
        [DispId(26)]
        int ControlObjectVersion {
            [DispId(26)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(27)]
        string ServiceObjectDescription {
            [DispId(27)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(28)]
        int ServiceObjectVersion {
            [DispId(28)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// DeviceDescription and DeviceName are read-only strings that the service object fills
        /// once Open has succeeded.
        /// </summary>
        [DispId(29)]
        string DeviceDescription {
            [DispId(29)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(30)]
        string DeviceName {
            [DispId(30)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Level selects the kind of check, such as internal, external or interactive. The int
        /// return is the result code, and the report is read from CheckHealthText afterwards.
        /// </summary>
        [DispId(31)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CheckHealth([MarshalAs(UnmanagedType.I4)] [In()] int Level);
        
        /// <summary>
        /// Timeout is in milliseconds. Under OPOS, -1 waits indefinitely and 0 fails at once if
        /// another application holds the device. A successful claim must come before DeviceEnabled
        /// can be set to true.
        /// </summary>
        [DispId(32)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClaimDevice([MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Under OPOS this discards asynchronous output that is queued but not yet finished.
        /// </summary>
        [DispId(34)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClearOutput();
        
        /// <summary>
        /// Under OPOS, Close also disables and releases the device if the caller has not already
        /// done so, and it ends the lifecycle that Open began.
        /// </summary>
        [DispId(35)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Close();
        
        /// <summary>
        /// Vendor-defined passthrough: Command picks the operation, and pData and pString are
        /// in/out, so the service object can return results through both. Their meaning is set by
        /// the service object, not by this interface.
        /// </summary>
        [DispId(36)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int DirectIO(
                    [MarshalAs(UnmanagedType.I4)] [In()] int Command, 
                    [MarshalAs(UnmanagedType.I4)] [In()] [Out()] ref int pData, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pString);
        
        /// <summary>
        /// DeviceName is the logical name the OPOS control uses to find and load a service object.
        /// Open must come before every other call; when it fails, OpenResult gives the reason.
        /// </summary>
        [DispId(37)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Open([MarshalAs(UnmanagedType.BStr)] [In()] string DeviceName);
        
        /// <summary>
        /// Undoes ClaimDevice so that another application can claim the device.
        /// </summary>
        [DispId(38)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ReleaseDevice();
        
        /// <summary>
        /// AccountNumber, ApprovalCode, CardCompanyID, CenterResultCode, PaymentDetail, SlipNumber
        /// and TransactionNumber are read-only strings that CAT operations fill. Read them after
        /// the operation returns or, in asynchronous mode, after its completion event.
        /// </summary>
        [DispId(50)]
        string AccountNumber {
            [DispId(50)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read/write: under CAT the caller may set it before an operation and the service object
        /// may replace it afterwards. It is used only when CapAdditionalSecurityInformation is
        /// true.
        /// </summary>
        [DispId(51)]
        string AdditionalSecurityInformation {
            [DispId(51)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(51)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(52)]
        string ApprovalCode {
            [DispId(52)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Only a getter is declared here, so through this interface the mode can be read but not
        /// changed.
        /// </summary>
        [DispId(53)]
        bool AsyncMode {
            [DispId(53)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Each Cap bool tells whether the matching operation is supported, for example
        /// CapAuthorizeRefund for AuthorizeRefund. Under OPOS, calling an unsupported operation
        /// returns an illegal-operation result code rather than doing anything.
        /// </summary>
        [DispId(54)]
        bool CapAdditionalSecurityInformation {
            [DispId(54)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(55)]
        bool CapAuthorizeCompletion {
            [DispId(55)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(56)]
        bool CapAuthorizePreSales {
            [DispId(56)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(57)]
        bool CapAuthorizeRefund {
            [DispId(57)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(58)]
        bool CapAuthorizeVoid {
            [DispId(58)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(59)]
        bool CapAuthorizeVoidPreSales {
            [DispId(59)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(60)]
        bool CapCenterResultCode {
            [DispId(60)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(61)]
        bool CapCheckCard {
            [DispId(61)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// An int rather than a bool, so it states which kinds of daily-log access are supported.
        /// AccessDailyLog's Type argument has to fit this value.
        /// </summary>
        [DispId(62)]
        int CapDailyLog {
            [DispId(62)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(63)]
        bool CapInstallments {
            [DispId(63)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(64)]
        bool CapPaymentDetail {
            [DispId(64)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(65)]
        bool CapTaxOthers {
            [DispId(65)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// DispId 67 is declared before 66. Late-bound callers use the DispId and early-bound
        /// callers use the slot, so the two orders are independent and this declaration order must
        /// stay as it is.
        /// </summary>
        [DispId(67)]
        bool CapTrainingMode {
            [DispId(67)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(66)]
        bool CapTransactionNumber {
            [DispId(66)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(68)]
        string CardCompanyID {
            [DispId(68)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(69)]
        string CenterResultCode {
            [DispId(69)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Filled by AccessDailyLog; it holds log text only after that call succeeds.
        /// </summary>
        [DispId(70)]
        string DailyLog {
            [DispId(70)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// PaymentCondition and TransactionType are read-only codes that the service object sets
        /// when an authorization completes.
        /// </summary>
        [DispId(71)]
        int PaymentCondition {
            [DispId(71)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(72)]
        string PaymentDetail {
            [DispId(72)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Echoes the sequence number of the last operation, so a caller can match results to the
        /// SequenceNumber argument it passed.
        /// </summary>
        [DispId(73)]
        int SequenceNumber {
            [DispId(73)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(74)]
        string SlipNumber {
            [DispId(74)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read/write. Under CAT, when true, operations run for practice rather than real
        /// settlement; it applies only where CapTrainingMode is true.
        /// </summary>
        [DispId(75)]
        bool TrainingMode {
            [DispId(75)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(75)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(76)]
        string TransactionNumber {
            [DispId(76)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(77)]
        int TransactionType {
            [DispId(77)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read/write; the caller sets it before an authorization to choose the payment media.
        /// </summary>
        [DispId(78)]
        int PaymentMedia {
            [DispId(78)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(78)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// SequenceNumber tags the request, Type picks which log to read, and Timeout is in
        /// milliseconds. The log itself arrives in DailyLog, not in the return value.
        /// </summary>
        [DispId(90)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AccessDailyLog(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Type, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// The Authorize methods share one shape. Amount and TaxOthers travel as COM CURRENCY, a
        /// 64-bit integer holding the value times 10,000, so 1,234.50 crosses as 12,345,000. More
        /// than four decimal places can't be carried, and magnitudes beyond about 922 trillion do
        /// not fit.
        /// </summary>
        [DispId(91)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeCompletion(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Under CAT this reserves an amount before the sale is settled; AuthorizeCompletion later
        /// settles it and AuthorizeVoidPreSales cancels it.
        /// </summary>
        [DispId(92)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizePreSales(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Same shape as the other Authorize methods; the outcome is read from properties such as
        /// ApprovalCode afterwards.
        /// </summary>
        [DispId(93)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeRefund(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(94)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeSales(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Under CAT this cancels an earlier sale; SequenceNumber identifies the request, and the
        /// original transaction's details are supplied through Amount and TaxOthers.
        /// </summary>
        [DispId(95)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoid(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(96)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AuthorizeVoidPreSales(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Takes no amount, only a sequence number and a timeout in milliseconds; it is supported
        /// only where CapCheckCard is true.
        /// </summary>
        [DispId(97)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CheckCard(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Same argument shape and CURRENCY marshalling as the Authorize methods, but under DispId
        /// 112 rather than their 91–96 range.
        /// </summary>
        [DispId(112)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CreditSales(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal TaxOthers, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(113)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int StartService();
        
        /// <summary>
        /// Takes only the sequence number of the operation concerned.
        /// </summary>
        [DispId(114)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int PrintRetry([MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber);
        
        /// <summary>
        /// The setter needs [param: MarshalAs(UnmanagedType.Currency)] because a property's value
        /// parameter has no declaration to attach the attribute to. Without it, decimal would
        /// marshal by default as the 16-byte DECIMAL type and no longer match the COM CURRENCY
        /// signature.
        /// </summary>
        [DispId(372)]
        decimal Amount {
            [DispId(372)]
            [return: MarshalAs(UnmanagedType.Currency)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(372)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.Currency)]
            set;
        }
        
        /// <summary>
        /// Read-only CURRENCY value, so it carries at most four decimal places.
        /// </summary>
        [DispId(376)]
        decimal BalanceOfPoint {
            [DispId(376)]
            [return: MarshalAs(UnmanagedType.Currency)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// These Cap flags match UnifiedPOS electronic-value member names; each gates the
        /// same-named operation declared further down, for example CapAddValue for AddValue.
        /// </summary>
        [DispId(377)]
        bool CapActivateService {
            [DispId(377)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(378)]
        bool CapAddValue {
            [DispId(378)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(379)]
        bool CapCancelValue {
            [DispId(379)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(382)]
        bool CapElectronicMoney {
            [DispId(382)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(389)]
        bool CapSubtractValue {
            [DispId(389)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only string naming the service the value operations currently act on.
        /// </summary>
        [DispId(397)]
        string CurrentService {
            [DispId(397)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// CapStatisticsReporting and CapUpdateStatistics gate the statistics methods that follow.
        /// </summary>
        [DispId(39)]
        bool CapStatisticsReporting {
            [DispId(39)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(40)]
        bool CapUpdateStatistics {
            [DispId(40)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// StatisticsBuffer names the statistics to reset and goes in only.
        /// </summary>
        [DispId(41)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ResetStatistics([MarshalAs(UnmanagedType.BStr)] [In()] string StatisticsBuffer);
        
        /// <summary>
        /// pStatisticsBuffer is in/out: the caller passes in which statistics it wants, and the
        /// same string comes back replaced by their values.
        /// </summary>
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveStatistics(
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pStatisticsBuffer);
        
        [DispId(43)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateStatistics([MarshalAs(UnmanagedType.BStr)] [In()] string StatisticsBuffer);
        
        [DispId(44)]
        bool CapCompareFirmwareVersion {
            [DispId(44)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(45)]
        bool CapUpdateFirmware {
            [DispId(45)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// pResult is out-only, so its starting value is never sent. The comparison outcome arrives
        /// there, while the int return is the result code.
        /// </summary>
        [DispId(46)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CompareFirmwareVersion(
                    [MarshalAs(UnmanagedType.BStr)] [In()] string FirmwareFileName, 
                    [MarshalAs(UnmanagedType.I4)] out int pResult);
        
        /// <summary>
        /// FirmwareFileName goes in as a BSTR; supported only where CapUpdateFirmware is true.
        /// </summary>
        [DispId(47)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateFirmware([MarshalAs(UnmanagedType.BStr)] [In()] string FirmwareFileName);
        
        /// <summary>
        /// Balance and SettledAmount are read-only CURRENCY values, so each carries at most four
        /// decimal places.
        /// </summary>
        [DispId(79)]
        decimal Balance {
            [DispId(79)]
            [return: MarshalAs(UnmanagedType.Currency)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(80)]
        bool CapCashDeposit {
            [DispId(80)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(81)]
        bool CapLockTerminal {
            [DispId(81)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(82)]
        bool CapLogStatus {
            [DispId(82)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(83)]
        bool CapUnlockTerminal {
            [DispId(83)]
            [return: MarshalAs(UnmanagedType.VariantBool)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(84)]
        int LogStatus {
            [DispId(84)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(85)]
        decimal SettledAmount {
            [DispId(85)]
            [return: MarshalAs(UnmanagedType.Currency)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Like the Authorize methods, but with no TaxOthers argument; Amount is still CURRENCY and
        /// so carries at most four decimal places.
        /// </summary>
        [DispId(98)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CashDeposit(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.Currency)] [In()] decimal Amount, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// LockTerminal and UnlockTerminal take no arguments; CapLockTerminal and CapUnlockTerminal
        /// say whether each is supported.
        /// </summary>
        [DispId(99)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int LockTerminal();
        
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UnlockTerminal();
        
        /// <summary>
        /// Same argument list as AccessDailyLog but a separate DispId, so late-bound callers reach
        /// the two as different members.
        /// </summary>
        [DispId(1610874894)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AccessLog(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Type, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// pData and pObj are both in/out, so the service object can return results through them;
        /// UpdateKey below has the same shape.
        /// </summary>
        [DispId(141)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ActivateService(
                    [MarshalAs(UnmanagedType.I4)] [In()] [Out()] ref int pData, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pObj);
        
        /// <summary>
        /// AddValue, CancelValue, ReadValue, SubtractValue and WriteValue take only a sequence
        /// number and a timeout. Any amount has to be set beforehand, for instance through the
        /// Amount property.
        /// </summary>
        [DispId(142)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AddValue(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Under UnifiedPOS electronic value devices, BeginDetection starts waiting for a card,
        /// with Type choosing how and Timeout in milliseconds; EndDetection ends that wait.
        /// BeginRemoval and EndRemoval pair the same way for taking the card out.
        /// </summary>
        [DispId(143)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int BeginDetection(
                    [MarshalAs(UnmanagedType.I4)] [In()] int Type, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(144)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int BeginRemoval([MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(145)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CancelValue(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// CaptureCard takes no arguments; CapCashDeposit-style flags do not cover it, so its
        /// result code is the only signal of support.
        /// </summary>
        [DispId(146)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CaptureCard();
        
        [DispId(147)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int EndDetection();
        
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int EndRemoval();
        
        /// <summary>
        /// Takes no arguments; its findings come back through properties rather than through the
        /// int result code.
        /// </summary>
        [DispId(149)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int EnumerateCardServices();
        
        [DispId(151)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ReadValue(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(152)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int SubtractValue(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Control is a single int mode selector; under UnifiedPOS it brackets a group of value
        /// operations as one transaction.
        /// </summary>
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int TransactionAccess([MarshalAs(UnmanagedType.I4)] [In()] int Control);
        
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int UpdateKey(
                    [MarshalAs(UnmanagedType.I4)] [In()] [Out()] ref int pData, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pObj);
        
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int WriteValue(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Name picks which result to read, and pValue is in/out, so the named value comes back
        /// through it. SetParameterInformation below is its write-side counterpart, with both
        /// strings going in only.
        /// </summary>
        [DispId(159)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveResultInformation(
                    [MarshalAs(UnmanagedType.BStr)] [In()] string Name, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pValue);
        
        [DispId(160)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int SetParameterInformation(
                    [MarshalAs(UnmanagedType.BStr)] [In()] string Name, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] string Value);
        
        /// <summary>
        /// Read/write string, sent to and returned from the COM object as a BSTR.
        /// </summary>
        [DispId(1001)]
        string ComPort {
            [DispId(1001)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1001)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// ResponseCode, RequestedData and ResponseCause are read-only strings supplied by the COM
        /// object.
        /// </summary>
        [DispId(1002)]
        string ResponseCode {
            [DispId(1002)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1003)]
        string RequestedData {
            [DispId(1003)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1004)]
        string ResponseCause {
            [DispId(1004)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read/write 32-bit integer; the interface places no limits on its range.
        /// </summary>
        [DispId(6021)]
        int DebugMode {
            [DispId(6021)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(6021)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Read-only int, not a bool, so it can hold more than the two values a flag would.
        /// </summary>
        [DispId(1110)]
        int IsAvailableAll {
            [DispId(1110)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1103)]
        string Message {
            [DispId(1103)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1104)]
        string ResponseData {
            [DispId(1104)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// ProcessDate and TerminalID are read/write strings; each crosses as a BSTR in both
        /// directions.
        /// </summary>
        [DispId(1105)]
        string ProcessDate {
            [DispId(1105)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1105)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(1106)]
        string TerminalID {
            [DispId(1106)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1106)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(1107)]
        string UpdVarList {
            [DispId(1107)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// BusinessUnitID, CachRegisterNumber and ReceiptNumber are read/write strings sent as BSTR
        /// values.
        /// </summary>
        [DispId(1301)]
        string BusinessUnitID {
            [DispId(1301)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1301)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(1302)]
        string CachRegisterNumber {
            [DispId(1302)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1302)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(1303)]
        string ReceiptNumber {
            [DispId(1303)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(1303)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Hidden through TypeLibFunc 64 (FHidden). Its parameters have the same shape as
        /// RetrieveResultInformationByIndex's: a name, an index, and an in/out value string.
        /// </summary>
        [return: MarshalAs(UnmanagedType.I4)]
        [DispId(1108)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        int Reserved_001(
                    [MarshalAs(UnmanagedType.BStr)] [In()] string Name, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int index, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pValue);
        
        /// <summary>
        /// jsonStr crosses as a plain BSTR; the interface passes it along without parsing it.
        /// </summary>
        [DispId(1109)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int SendRequest([MarshalAs(UnmanagedType.BStr)] [In()] string jsonStr);
        
        /// <summary>
        /// The four receipt-count getters each take a mode int and return a 32-bit count or code.
        /// </summary>
        [DispId(2042)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetCustomerReceiptCount([MarshalAs(UnmanagedType.I4)] [In()] int mode);
        
        [DispId(2043)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetMerchantReceiptCount([MarshalAs(UnmanagedType.I4)] [In()] int mode);
        
        [DispId(2044)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetCreditCompanyReceiptCount([MarshalAs(UnmanagedType.I4)] [In()] int mode);
        
        [DispId(2045)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetTenantReceiptCount([MarshalAs(UnmanagedType.I4)] [In()] int mode);
        
        /// <summary>
        /// PreserveSig makes the native return value come straight back instead of being treated as
        /// an HRESULT, so a failure is not raised as a .NET exception. The parameter has no
        /// MarshalAs, but an int marshals as a 4-byte integer by default anyway.
        /// </summary>
        [DispId(2046)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000);
        
        /// <summary>
        /// GetReceiptLabel, GetReceiptValue and GetReceiptAttr also use PreserveSig: the native
        /// function returns the BSTR directly, and failures are not raised as exceptions.
        /// </summary>
        [DispId(2047)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001);
        
        [DispId(2048)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002);
        
        [DispId(2049)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003);
        
        [DispId(2100)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int SalesReport(
                    [MarshalAs(UnmanagedType.I4)] [In()] int seq, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// ErrorCode, ErrorCodeExtended and Errorcodedetail are read-only and separate from
        /// ResultCode and ResultCodeExtended.
        /// </summary>
        [DispId(1005)]
        int ErrorCode {
            [DispId(1005)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1006)]
        int ErrorCodeExtended {
            [DispId(1006)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1007)]
        string Errorcodedetail {
            [DispId(1007)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Takes a sequence number and a timeout in milliseconds, like the other card operations.
        /// </summary>
        [DispId(170)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CardHistory(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// The _Safecall variants lack PreserveSig, so the runtime treats the native return as an
        /// HRESULT, throws an exception for a failure code, and takes the value from a trailing
        /// return-value out parameter. They occupy separate vtable slots from the PreserveSig
        /// versions.
        /// </summary>
        [DispId(2060)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetReceiptRowid_Safecall([MarshalAs(UnmanagedType.I4)] [In()] int index);
        
        [DispId(2061)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetReceiptLabel_Safecall([MarshalAs(UnmanagedType.I4)] [In()] int index);
        
        [DispId(2062)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetReceiptValue_Safecall([MarshalAs(UnmanagedType.I4)] [In()] int index);
        
        [DispId(2063)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string GetReceiptAttr_Safecall([MarshalAs(UnmanagedType.I4)] [In()] int index);
        
        /// <summary>
        /// TCP_Addr (string) and TCP_PortNo (int) are read/write and set independently of ComPort.
        /// </summary>
        [DispId(3001)]
        string TCP_Addr {
            [DispId(3001)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3001)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(3002)]
        int TCP_PortNo {
            [DispId(3002)]
            [return: MarshalAs(UnmanagedType.I4)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(3002)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// RegisterCard, GeneratePublicKey and ImportKey each take a sequence number and a timeout
        /// in milliseconds.
        /// </summary>
        [DispId(3010)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int RegisterCard(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(3011)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GeneratePublicKey(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        [DispId(3012)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ImportKey(
                    [MarshalAs(UnmanagedType.I4)] [In()] int SequenceNumber, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int Timeout);
        
        /// <summary>
        /// Like RetrieveResultInformation with an extra index argument; pValue is in/out and
        /// returns the selected value.
        /// </summary>
        [DispId(1111)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int RetrieveResultInformationByIndex(
                    [MarshalAs(UnmanagedType.BStr)] [In()] string Name, 
                    [MarshalAs(UnmanagedType.I4)] [In()] int index, 
                    [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string pValue);
    }
}
