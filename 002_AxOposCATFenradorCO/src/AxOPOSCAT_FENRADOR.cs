/*
 * Hosts a COM control, named by the CLSID given both in the class attribute and to the base
 * constructor, as a Windows Forms AxHost so that managed code can call it through typed members.
 * Each property and method first checks the typed reference ocx and throws
 * InvalidActiveXStateException while it is null. Once ocx is set, the member forwards the call and
 * returns the control's result unchanged. Setup runs in a fixed order: AttachInterfaces casts the
 * created control into ocx, CreateSink connects an event multicaster to the control's event
 * interface, and DetachSink later disconnects it. Incoming events reach the RaiseOn methods, which
 * invoke handlers held in five delegate fields that the custom event accessors update without a
 * lock.
 */
namespace AxOposCAT_FenradorCO {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    [DesignTimeVisible(true), AxHost.ClsidAttribute("{bcd90052-b81e-11d2-ab74-0040054c3719}")]
    public partial class AxOPOSCAT_FENRADOR : AxHost {
        
        /// <summary>
        /// Typed view of the hosted control, assigned in AttachInterfaces (AttachStandIn without COM). It is null before
        /// the control is created and stays null if the cast there fails.
        /// </summary>
        private OposCAT_FenradorCO.IOposCAT_CO_FENRADOR_API ocx;
        
        /// <summary>
        /// Forwards the control's events to the RaiseOn methods. It is created in CreateSink (AttachStandIn without COM).
        /// </summary>
        private AxOPOSCAT_FENRADOREventMulticaster eventMulticaster;
        
        /// <summary>
        /// Holds the link that CreateSink makes between the control's event source and
        /// eventMulticaster, and DetachSink calls Disconnect on it. It is null if CreateSink never
        /// ran, or if the cookie constructor threw before the assignment. In that case DetachSink's
        /// call throws inside its try and the exception is dropped.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Passes the CLSID to AxHost, which creates the COM control from it later rather than
        /// inside this constructor. The string is the same as the one in the ClsidAttribute on the
        /// class, so both name the same control and should change together.
        /// </summary>
        public AxOPOSCAT_FENRADOR() : 
                base("bcd90052-b81e-11d2-ab74-0040054c3719") {
            // When NoCom is true, AttachStandIn runs here rather than waiting for a COM control.
            // As the field summaries above state, in that mode AttachStandIn is what assigns ocx
            // and eventMulticaster.
            if (NoCom) AttachStandIn();
        }

        /// <summary>
        /// Backing delegate for DirectIOEvent. The add and remove accessors replace it through
        /// Interlocked.CompareExchange, and RaiseOnDirectIOEvent invokes it. Null means nobody is
        /// subscribed.
        /// </summary>
        private _IOPOSCATEvents_DirectIOEventEventHandler _IOPOSCATEvents_DirectIOEventEvent;

        /// <summary>
        /// Backing delegate for ErrorEvent, changed only by that event's accessors and read by
        /// RaiseOnErrorEvent. It stays null until the first handler is added and returns to null
        /// when the last one is removed.
        /// </summary>
        private _IOPOSCATEvents_ErrorEventEventHandler _IOPOSCATEvents_ErrorEventEvent;

        /// <summary>
        /// Backing delegate for OutputCompleteEvent. Because its type differs from the other four
        /// fields, the compiler rejects any accessor that passes it to CompareExchange alongside a
        /// delegate of another event type.
        /// </summary>
        private _IOPOSCATEvents_OutputCompleteEventEventHandler _IOPOSCATEvents_OutputCompleteEventEvent;

        /// <summary>
        /// Backing delegate for StatusUpdateEvent, swapped atomically by its accessors and invoked,
        /// when not null, by RaiseOnStatusUpdateEvent.
        /// </summary>
        private _IOPOSCATEvents_StatusUpdateEventEventHandler _IOPOSCATEvents_StatusUpdateEventEvent;

        /// <summary>
        /// Backing delegate for ContinueEvent. It follows the same rules as the other four:
        /// lock-free updates in the accessors, and a null check before RaiseOnContinueEvent calls
        /// it.
        /// </summary>
        private _IOPOSCATEvents_ContinueEventEventHandler _IOPOSCATEvents_ContinueEventEvent;

        /// <summary>
        /// Read-only, because there is no setter. DispId 49 is the dispatch id under which this
        /// member is marked for COM. Hidden keeps the Windows Forms designer from writing the value
        /// into form code, so form loading never reads it before the control exists.
        /// </summary>
        [DispIdAttribute(49), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int OpenResult {
            get {
                // The null check comes first so that a call on a control not yet created fails
                // with a named InvalidActiveXStateException rather than a NullReferenceException
                // from ocx. Every member below repeats this check.
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("OpenResult", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read is a fresh call into the control, and this class caches nothing. Two
                // reads in a row can therefore differ if the control's state changes between them.
                return ocx.OpenResult;
            }
        }
        
        /// <summary>
        /// Readable and writable. The getter and setter each run their own null check with their
        /// own invoke kind, so a failed read reports PropertyGet and a failed write reports
        /// PropertySet.
        /// </summary>
        [DispIdAttribute(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int BinaryConversion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BinaryConversion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value goes to the control exactly as given. No range check happens here, so
                // any int, including a negative one, reaches the control. Any exception the
                // control's setter raises propagates to the caller, since only the sink and
                // interface methods below catch anything.
                ocx.BinaryConversion = value;
            }
        }
        
        /// <summary>
        /// Read-only int taken from the control on every access. Unlike most of the Cap members
        /// further down, which are bool, this one returns an int.
        /// </summary>
        [DispIdAttribute(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CapPowerReporting {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapPowerReporting", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapPowerReporting;
            }
        }
        
        /// <summary>
        /// Returns whatever string the control reports. This getter adds no defaulting, so an empty
        /// or null result comes from the control itself.
        /// </summary>
        [DispIdAttribute(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CheckHealthText {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CheckHealthText;
            }
        }
        
        /// <summary>
        /// Read-only bool. This wrapper has no setter for it, so its value changes only through the
        /// control.
        /// </summary>
        [DispIdAttribute(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Claimed {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Claimed;
            }
        }
        
        /// <summary>
        /// Readable and writable bool. Both directions go straight to the control, and the value
        /// read back is the control's own rather than a copy kept in this class.
        /// </summary>
        [DispIdAttribute(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DeviceEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DeviceEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DeviceEnabled = value;
            }
        }
        
        /// <summary>
        /// Readable and writable bool forwarded as is. No field here mirrors it, so setting it and
        /// then reading it returns whatever the control now holds.
        /// </summary>
        [DispIdAttribute(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FreezeEvents {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FreezeEvents;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FreezeEvents = value;
            }
        }
        
        /// <summary>
        /// Read-only int. SOContinue and SOOutputComplete also take an int parameter named
        /// outputID, which callers may need to match against this value.
        /// </summary>
        [DispIdAttribute(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int OutputID {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("OutputID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OutputID;
            }
        }
        
        /// <summary>
        /// Readable and writable int. As with BinaryConversion, the setter forwards any int without
        /// checking it.
        /// </summary>
        [DispIdAttribute(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PowerNotify {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PowerNotify;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PowerNotify = value;
            }
        }
        
        /// <summary>
        /// Read-only int, so callers can observe it but have no setter here to change it.
        /// </summary>
        [DispIdAttribute(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PowerState {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PowerState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PowerState;
            }
        }
        
        /// <summary>
        /// Read-only int that comes back from the control on every read. The int results returned
        /// by the methods below are separate values from this one.
        /// </summary>
        [DispIdAttribute(22), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResultCode;
            }
        }
        
        /// <summary>
        /// Read-only int. It is read independently of ResultCode, so reading both costs two
        /// separate calls into the control.
        /// </summary>
        [DispIdAttribute(23), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResultCodeExtended;
            }
        }
        
        /// <summary>
        /// Exposed as CtlState but reads ocx.State. It is the only property here whose wrapper name
        /// differs from the control member it forwards to, so a search for State among callers will
        /// not find uses of this property.
        /// </summary>
        [DispIdAttribute(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CtlState {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.State;
            }
        }
        
        /// <summary>
        /// Read-only string, returned as the control gives it.
        /// </summary>
        [DispIdAttribute(25), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ControlObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ControlObjectDescription;
            }
        }
        
        /// <summary>
        /// Read-only int. Any meaning packed into the number is left to the caller, because this
        /// getter returns it without decoding.
        /// </summary>
        [DispIdAttribute(26), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ControlObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ControlObjectVersion;
            }
        }
        
        /// <summary>
        /// Read-only string that mirrors ControlObjectDescription but forwards to a different
        /// member of the control.
        /// </summary>
        [DispIdAttribute(27), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ServiceObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ServiceObjectDescription;
            }
        }
        
        /// <summary>
        /// Read-only int, forwarded without decoding, like ControlObjectVersion.
        /// </summary>
        [DispIdAttribute(28), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ServiceObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ServiceObjectVersion;
            }
        }
        
        /// <summary>
        /// Read-only string. The Open method takes a deviceName argument, while this property and
        /// DeviceName only report values back from the control.
        /// </summary>
        [DispIdAttribute(29), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceDescription {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DeviceDescription;
            }
        }
        
        /// <summary>
        /// Read-only string. Changing it takes a call such as Open, because this wrapper has no
        /// setter for it.
        /// </summary>
        [DispIdAttribute(30), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceName {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DeviceName;
            }
        }
        
        /// <summary>
        /// Read-only string. Its DispId of 50 starts a block of ids that continues through 85,
        /// separate from the 11–30 block above.
        /// </summary>
        [DispIdAttribute(50), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AccountNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AccountNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AccountNumber;
            }
        }
        
        /// <summary>
        /// Readable and writable string. A null or empty value is passed to the control unchanged,
        /// with no check in this class.
        /// </summary>
        [DispIdAttribute(51), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AdditionalSecurityInformation {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AdditionalSecurityInformation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AdditionalSecurityInformation;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AdditionalSecurityInformation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter writes through to the control immediately. Nothing is buffered in
                // this class, so the control sees the new value before the next line of the caller
                // runs.
                ocx.AdditionalSecurityInformation = value;
            }
        }
        
        /// <summary>
        /// Read-only string returned as the control gives it.
        /// </summary>
        [DispIdAttribute(52), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ApprovalCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ApprovalCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ApprovalCode;
            }
        }
        
        /// <summary>
        /// Read-only bool. This wrapper offers no setter, so it cannot change the mode.
        /// </summary>
        [DispIdAttribute(53), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AsyncMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AsyncMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AsyncMode;
            }
        }
        
        /// <summary>
        /// Read-only bool. Like the other Cap members, it is fetched on every access rather than
        /// being read once and stored.
        /// </summary>
        [DispIdAttribute(54), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAdditionalSecurityInformation {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAdditionalSecurityInformation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAdditionalSecurityInformation;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control.
        /// </summary>
        [DispIdAttribute(55), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAuthorizeCompletion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAuthorizeCompletion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAuthorizeCompletion;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control, with the same null check as every other
        /// getter here.
        /// </summary>
        [DispIdAttribute(56), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAuthorizePreSales {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAuthorizePreSales", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAuthorizePreSales;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control.
        /// </summary>
        [DispIdAttribute(57), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAuthorizeRefund {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAuthorizeRefund", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAuthorizeRefund;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control.
        /// </summary>
        [DispIdAttribute(58), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAuthorizeVoid {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAuthorizeVoid", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAuthorizeVoid;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control.
        /// </summary>
        [DispIdAttribute(59), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAuthorizeVoidPreSales {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAuthorizeVoidPreSales", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAuthorizeVoidPreSales;
            }
        }
        
        /// <summary>
        /// Read-only bool. CenterResultCode further down is a separate, string-typed member.
        /// </summary>
        [DispIdAttribute(60), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCenterResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapCenterResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapCenterResultCode;
            }
        }
        
        /// <summary>
        /// Read-only bool. CheckCard further down is a separate method with its own call into the
        /// control.
        /// </summary>
        [DispIdAttribute(61), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCheckCard {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapCheckCard", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapCheckCard;
            }
        }
        
        /// <summary>
        /// Read-only, but an int rather than a bool like its neighbours, so callers must compare it
        /// against the control's values rather than test it as true or false.
        /// </summary>
        [DispIdAttribute(62), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CapDailyLog {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapDailyLog", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapDailyLog;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control.
        /// </summary>
        [DispIdAttribute(63), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapInstallments {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapInstallments", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapInstallments;
            }
        }
        
        /// <summary>
        /// Read-only bool. PaymentDetail further down holds the related string.
        /// </summary>
        [DispIdAttribute(64), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapPaymentDetail {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapPaymentDetail", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapPaymentDetail;
            }
        }
        
        /// <summary>
        /// Read-only bool. Several methods below take a taxOthers decimal, which is passed on
        /// whatever this returns.
        /// </summary>
        [DispIdAttribute(65), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapTaxOthers {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapTaxOthers", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapTaxOthers;
            }
        }
        
        /// <summary>
        /// DispId 67 here and 66 on CapTransactionNumber run opposite to the order of the
        /// declarations. Each property is bound by its own attribute, so the order of declaration
        /// has no effect.
        /// </summary>
        [DispIdAttribute(67), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapTrainingMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapTrainingMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapTrainingMode;
            }
        }
        
        /// <summary>
        /// Read-only bool with DispId 66. See the note on CapTrainingMode about the id order.
        /// </summary>
        [DispIdAttribute(66), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapTransactionNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapTransactionNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapTransactionNumber;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(68), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CardCompanyID {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CardCompanyID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CardCompanyID;
            }
        }
        
        /// <summary>
        /// Read-only string, distinct from the bool CapCenterResultCode.
        /// </summary>
        [DispIdAttribute(69), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CenterResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CenterResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CenterResultCode;
            }
        }
        
        /// <summary>
        /// Read-only string. AccessDailyLog is a separate method that calls into the control on its
        /// own.
        /// </summary>
        [DispIdAttribute(70), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DailyLog {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DailyLog", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DailyLog;
            }
        }
        
        /// <summary>
        /// Read-only int returned without decoding.
        /// </summary>
        [DispIdAttribute(71), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PaymentCondition {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PaymentCondition", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PaymentCondition;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(72), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string PaymentDetail {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PaymentDetail", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PaymentDetail;
            }
        }
        
        /// <summary>
        /// Read-only int. Most methods below also take a sequenceNumber argument, and this wrapper
        /// does not compare or synchronise the two.
        /// </summary>
        [DispIdAttribute(73), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SequenceNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SequenceNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SequenceNumber;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(74), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string SlipNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SlipNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SlipNumber;
            }
        }
        
        /// <summary>
        /// Readable and writable bool, forwarded in both directions without a stored copy.
        /// </summary>
        [DispIdAttribute(75), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TrainingMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TrainingMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TrainingMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TrainingMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TrainingMode = value;
            }
        }
        
        /// <summary>
        /// Read-only string. It is typed as a string, not a number, so leading zeros or non-digit
        /// characters pass through untouched.
        /// </summary>
        [DispIdAttribute(76), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TransactionNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TransactionNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TransactionNumber;
            }
        }
        
        /// <summary>
        /// Read-only int returned without decoding.
        /// </summary>
        [DispIdAttribute(77), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TransactionType {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TransactionType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TransactionType;
            }
        }
        
        /// <summary>
        /// Readable and writable int. No range check happens here, so any int reaches the control.
        /// </summary>
        [DispIdAttribute(78), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PaymentMedia {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PaymentMedia", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PaymentMedia;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PaymentMedia", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PaymentMedia = value;
            }
        }
        
        /// <summary>
        /// Readable and writable decimal with DispId 372, starting a third id range. No rounding or
        /// scaling is done here, so a value of 1234.5 is passed on as 1234.5.
        /// </summary>
        [DispIdAttribute(372), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal Amount {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Amount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Amount;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Amount", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Amount = value;
            }
        }
        
        /// <summary>
        /// Read-only decimal, forwarded without conversion.
        /// </summary>
        [DispIdAttribute(376), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal BalanceOfPoint {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BalanceOfPoint", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BalanceOfPoint;
            }
        }
        
        /// <summary>
        /// Read-only bool. ActivateService further down is the matching method and calls the
        /// control regardless of this flag.
        /// </summary>
        [DispIdAttribute(377), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapActivateService {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapActivateService", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapActivateService;
            }
        }
        
        /// <summary>
        /// Read-only bool. AddValue further down calls the control whatever this returns, so any
        /// check is the caller's job.
        /// </summary>
        [DispIdAttribute(378), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAddValue {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapAddValue", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapAddValue;
            }
        }
        
        /// <summary>
        /// Read-only bool. CancelValue calls the control without consulting it.
        /// </summary>
        [DispIdAttribute(379), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCancelValue {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapCancelValue", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapCancelValue;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from the control.
        /// </summary>
        [DispIdAttribute(382), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapElectronicMoney {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapElectronicMoney", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapElectronicMoney;
            }
        }
        
        /// <summary>
        /// Read-only bool. SubtractValue does not consult it before calling the control.
        /// </summary>
        [DispIdAttribute(389), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapSubtractValue {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapSubtractValue", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapSubtractValue;
            }
        }
        
        /// <summary>
        /// Read-only string returned as the control reports it.
        /// </summary>
        [DispIdAttribute(397), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CurrentService {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CurrentService", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CurrentService;
            }
        }
        
        /// <summary>
        /// Read-only bool with DispId 39. The statistics methods further down call the control
        /// without consulting it.
        /// </summary>
        [DispIdAttribute(39), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapStatisticsReporting {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapStatisticsReporting", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapStatisticsReporting;
            }
        }
        
        /// <summary>
        /// Read-only bool. UpdateStatistics does not consult it.
        /// </summary>
        [DispIdAttribute(40), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUpdateStatistics {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapUpdateStatistics", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapUpdateStatistics;
            }
        }
        
        /// <summary>
        /// Read-only bool. CompareFirmwareVersion calls the control regardless of this value.
        /// </summary>
        [DispIdAttribute(44), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCompareFirmwareVersion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapCompareFirmwareVersion;
            }
        }
        
        /// <summary>
        /// Read-only bool. UpdateFirmware calls the control regardless of this value.
        /// </summary>
        [DispIdAttribute(45), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUpdateFirmware {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapUpdateFirmware", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapUpdateFirmware;
            }
        }
        
        /// <summary>
        /// Read-only decimal, distinct from Amount and SettledAmount, and read on each access.
        /// </summary>
        [DispIdAttribute(79), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal Balance {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Balance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Balance;
            }
        }
        
        /// <summary>
        /// Read-only bool. CashDeposit does not consult it.
        /// </summary>
        [DispIdAttribute(80), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCashDeposit {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapCashDeposit", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapCashDeposit;
            }
        }
        
        /// <summary>
        /// Read-only bool. LockTerminal calls the control regardless of this value.
        /// </summary>
        [DispIdAttribute(81), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapLockTerminal {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapLockTerminal", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapLockTerminal;
            }
        }
        
        /// <summary>
        /// Read-only bool. LogStatus below is a separate int member.
        /// </summary>
        [DispIdAttribute(82), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapLogStatus {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapLogStatus", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapLogStatus;
            }
        }
        
        /// <summary>
        /// Read-only bool. UnlockTerminal does not consult it.
        /// </summary>
        [DispIdAttribute(83), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUnlockTerminal {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapUnlockTerminal", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CapUnlockTerminal;
            }
        }
        
        /// <summary>
        /// Read-only int returned without decoding.
        /// </summary>
        [DispIdAttribute(84), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int LogStatus {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("LogStatus", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.LogStatus;
            }
        }
        
        /// <summary>
        /// Read-only decimal, forwarded without conversion.
        /// </summary>
        [DispIdAttribute(85), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal SettledAmount {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SettledAmount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SettledAmount;
            }
        }
        
        /// <summary>
        /// Readable and writable string with DispId 1001, the start of a range above the standard
        /// ids. The value goes to the control without any format check.
        /// </summary>
        [DispIdAttribute(1001), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ComPort {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ComPort", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ComPort;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ComPort", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ComPort = value;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(1002), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ResponseCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResponseCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResponseCode;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(1003), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string RequestedData {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("RequestedData", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RequestedData;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(1004), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ResponseCause {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResponseCause", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResponseCause;
            }
        }
        
        /// <summary>
        /// Readable and writable int with DispId 6021. Any int is forwarded.
        /// </summary>
        [DispIdAttribute(6021), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DebugMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DebugMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DebugMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DebugMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DebugMode = value;
            }
        }
        
        /// <summary>
        /// Returns an int rather than a bool, so callers must compare it against the control's own
        /// values instead of treating it as true or false.
        /// </summary>
        [DispIdAttribute(1110), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int IsAvailableAll {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("IsAvailableAll", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IsAvailableAll;
            }
        }
        
        /// <summary>
        /// Read-only string returned as the control gives it.
        /// </summary>
        [DispIdAttribute(1103), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Message {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Message", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Message;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(1104), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ResponseData {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResponseData", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResponseData;
            }
        }
        
        /// <summary>
        /// Readable and writable, and kept as a string. No date parsing or formatting happens here,
        /// so the control receives exactly the text the caller sets.
        /// </summary>
        [DispIdAttribute(1105), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ProcessDate {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ProcessDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ProcessDate;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ProcessDate", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ProcessDate = value;
            }
        }
        
        /// <summary>
        /// Readable and writable string forwarded with no format check.
        /// </summary>
        [DispIdAttribute(1106), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TerminalID {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TerminalID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TerminalID;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TerminalID", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TerminalID = value;
            }
        }
        
        /// <summary>
        /// Read-only string returned unchanged.
        /// </summary>
        [DispIdAttribute(1107), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string UpdVarList {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("UpdVarList", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UpdVarList;
            }
        }
        
        /// <summary>
        /// Readable and writable string with DispId 1301, one of three consecutive writable strings
        /// in that range.
        /// </summary>
        [DispIdAttribute(1301), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string BusinessUnitID {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BusinessUnitID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BusinessUnitID;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BusinessUnitID", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BusinessUnitID = value;
            }
        }
        
        /// <summary>
        /// Readable and writable string forwarded as is. Its name matches the control member
        /// exactly, so it must stay spelled this way for the call to bind.
        /// </summary>
        [DispIdAttribute(1302), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CachRegisterNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CachRegisterNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CachRegisterNumber;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CachRegisterNumber", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CachRegisterNumber = value;
            }
        }
        
        /// <summary>
        /// Readable and writable string forwarded as is.
        /// </summary>
        [DispIdAttribute(1303), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ReceiptNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ReceiptNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ReceiptNumber;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ReceiptNumber", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ReceiptNumber = value;
            }
        }
        
        /// <summary>
        /// Read-only int. It is read separately from ResultCode and from the int results the
        /// methods return.
        /// </summary>
        [DispIdAttribute(1005), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ErrorCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ErrorCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ErrorCode;
            }
        }
        
        /// <summary>
        /// Read-only int forwarded from the control.
        /// </summary>
        [DispIdAttribute(1006), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ErrorCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ErrorCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ErrorCodeExtended;
            }
        }
        
        /// <summary>
        /// Read-only string. Its lower-case spelling matches the control member it forwards to.
        /// </summary>
        [DispIdAttribute(1007), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Errorcodedetail {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Errorcodedetail", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Errorcodedetail;
            }
        }
        
        /// <summary>
        /// Readable and writable string. The address text is passed on without parsing.
        /// </summary>
        [DispIdAttribute(3001), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TCP_Addr {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TCP_Addr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TCP_Addr;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TCP_Addr", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TCP_Addr = value;
            }
        }
        
        /// <summary>
        /// Readable and writable int. No range check is done here, so values outside 0–65535, or
        /// negative ones, still reach the control.
        /// </summary>
        [DispIdAttribute(3002), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TCP_PortNo {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TCP_PortNo", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TCP_PortNo;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TCP_PortNo", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TCP_PortNo = value;
            }
        }

        /// <summary>
        /// Subscriptions are stored in the backing delegate by a compare-and-swap loop rather than
        /// a lock, so adding or removing from several threads does not lose handlers.
        /// </summary>
        public event _IOPOSCATEvents_DirectIOEventEventHandler DirectIOEvent {
            add {
                // Takes a snapshot of the current delegate. The loop builds a new delegate from
                // this snapshot and publishes it only if the field still holds that same instance.
                _IOPOSCATEvents_DirectIOEventEventHandler eh = _IOPOSCATEvents_DirectIOEventEvent;
                _IOPOSCATEvents_DirectIOEventEventHandler ev;
                do {
                    ev = eh;

                    // Delegate.Combine returns a new delegate and leaves ev untouched. If ev is
                    // null the result is value alone, and if value is null the result is ev, so
                    // subscribing null changes nothing. Adding the same handler twice stores it
                    // twice, and it then runs twice per event.
                    _IOPOSCATEvents_DirectIOEventEventHandler nh =
                    (_IOPOSCATEvents_DirectIOEventEventHandler)System.Delegate.Combine(ev, value);

                    // CompareExchange writes nh only if the field still equals ev, and it always
                    // returns what the field held. For example, threads A and B both read null. A
                    // swaps in its handler, gets null back and leaves the loop. B gets A's
                    // delegate back, which differs from its ev, so B retries from A's delegate and
                    // ends up with both handlers.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_DirectIOEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
            // Mirrors add, using Delegate.Remove instead of Combine under the same retry loop.
            remove {
                _IOPOSCATEvents_DirectIOEventEventHandler eh = _IOPOSCATEvents_DirectIOEventEvent;
                _IOPOSCATEvents_DirectIOEventEventHandler ev;
                do {
                    ev = eh;

                    // Delegate.Remove takes out the last occurrence of value's invocation list.
                    // For example, handlers H1, H2, H1 minus H1 leave H1, H2. If value is not
                    // subscribed, ev comes back unchanged. Removing the only handler yields null,
                    // which the RaiseOn methods treat as having no subscribers.
                    _IOPOSCATEvents_DirectIOEventEventHandler nh =
                    (_IOPOSCATEvents_DirectIOEventEventHandler)System.Delegate.Remove(ev, value);

                    // Same retry rule as add. If another thread changed the field between the read
                    // and this swap, the returned value differs from ev and the removal is
                    // recomputed from the newer delegate.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_DirectIOEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
        }

        /// <summary>
        /// Same lock-free add and remove as DirectIOEvent, applied to the error delegate. Each
        /// event has its own delegate type, so pointing CompareExchange at another event's field
        /// would not compile.
        /// </summary>
        public event _IOPOSCATEvents_ErrorEventEventHandler ErrorEvent {
            add {
                _IOPOSCATEvents_ErrorEventEventHandler eh = _IOPOSCATEvents_ErrorEventEvent;
                _IOPOSCATEvents_ErrorEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_ErrorEventEventHandler nh =
                    (_IOPOSCATEvents_ErrorEventEventHandler)System.Delegate.Combine(ev, value);

                    // Publishes nh only if no other thread has replaced the field since eh was
                    // read. Otherwise the loop repeats with the newer delegate.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_ErrorEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
            remove {
                _IOPOSCATEvents_ErrorEventEventHandler eh = _IOPOSCATEvents_ErrorEventEvent;
                _IOPOSCATEvents_ErrorEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_ErrorEventEventHandler nh =
                    (_IOPOSCATEvents_ErrorEventEventHandler)System.Delegate.Remove(ev, value);

                    // A removal that races with an add retries until its swap succeeds, so neither
                    // change overwrites the other.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_ErrorEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
        }

        /// <summary>
        /// Lock-free add and remove for the output-complete delegate. Handlers added here run only
        /// once CreateSink has connected the control's events, however early they were added.
        /// </summary>
        public event _IOPOSCATEvents_OutputCompleteEventEventHandler OutputCompleteEvent {
            add {
                _IOPOSCATEvents_OutputCompleteEventEventHandler eh = _IOPOSCATEvents_OutputCompleteEventEvent;
                _IOPOSCATEvents_OutputCompleteEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_OutputCompleteEventEventHandler nh =
                    (_IOPOSCATEvents_OutputCompleteEventEventHandler)System.Delegate.Combine(ev, value);

                    // The atomic swap for this event, with the same retry condition as the
                    // accessors above.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_OutputCompleteEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
            remove {
                _IOPOSCATEvents_OutputCompleteEventEventHandler eh = _IOPOSCATEvents_OutputCompleteEventEvent;
                _IOPOSCATEvents_OutputCompleteEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_OutputCompleteEventEventHandler nh =
                    (_IOPOSCATEvents_OutputCompleteEventEventHandler)System.Delegate.Remove(ev, value);

                    // Removing a handler that was never added leaves the field unchanged, and the
                    // swap then succeeds on the first pass.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_OutputCompleteEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
        }

        /// <summary>
        /// Lock-free add and remove for the status-update delegate, following the same loop.
        /// </summary>
        public event _IOPOSCATEvents_StatusUpdateEventEventHandler StatusUpdateEvent {
            add {
                _IOPOSCATEvents_StatusUpdateEventEventHandler eh = _IOPOSCATEvents_StatusUpdateEventEvent;
                _IOPOSCATEvents_StatusUpdateEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_StatusUpdateEventEventHandler nh =
                    (_IOPOSCATEvents_StatusUpdateEventEventHandler)System.Delegate.Combine(ev, value);

                    // The atomic swap for this event. The loop ends only when the field still held
                    // ev at the moment of writing.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_StatusUpdateEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
            remove {
                _IOPOSCATEvents_StatusUpdateEventEventHandler eh = _IOPOSCATEvents_StatusUpdateEventEvent;
                _IOPOSCATEvents_StatusUpdateEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_StatusUpdateEventEventHandler nh =
                    (_IOPOSCATEvents_StatusUpdateEventEventHandler)System.Delegate.Remove(ev, value);

                    // Retries from the latest delegate if another thread has changed the
                    // subscription list.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_StatusUpdateEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
        }

        /// <summary>
        /// Lock-free add and remove for the continue delegate, the last of the five events handled
        /// this way.
        /// </summary>
        public event _IOPOSCATEvents_ContinueEventEventHandler ContinueEvent {
            add {
                _IOPOSCATEvents_ContinueEventEventHandler eh = _IOPOSCATEvents_ContinueEventEvent;
                _IOPOSCATEvents_ContinueEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_ContinueEventEventHandler nh =
                    (_IOPOSCATEvents_ContinueEventEventHandler)System.Delegate.Combine(ev, value);

                    // The atomic swap for this event, with the same retry rule.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_ContinueEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
            remove {
                _IOPOSCATEvents_ContinueEventEventHandler eh = _IOPOSCATEvents_ContinueEventEvent;
                _IOPOSCATEvents_ContinueEventEventHandler ev;
                do {
                    ev = eh;

                    _IOPOSCATEvents_ContinueEventEventHandler nh =
                    (_IOPOSCATEvents_ContinueEventEventHandler)System.Delegate.Remove(ev, value);

                    // A null result here means the last handler is gone, and RaiseOnContinueEvent
                    // then does nothing.
                    eh = System.Threading.Interlocked.CompareExchange(ref _IOPOSCATEvents_ContinueEventEvent, nh, ev);
                } while ((object)eh != ev);
            }
        }
        
        /// <summary>
        /// Returns the control's int result unchanged. This wrapper neither interprets the value
        /// nor turns any value into an exception, so callers must check the result themselves.
        /// Every int-returning method below works the same way.
        /// </summary>
        public virtual int ImportKey(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ImportKey", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ImportKey(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// pValue is passed by reference, so the caller's string goes in and whatever the control
        /// writes back replaces it in the caller's variable.
        /// </summary>
        public virtual int RetrieveResultInformationByIndex(string name, int index, ref string pValue) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("RetrieveResultInformationByIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveResultInformationByIndex(name, index, ref pValue);
        }
        
        /// <summary>
        /// Forwards both ints as given. No check is made that timeout is positive or that
        /// sequenceNumber matches the SequenceNumber property.
        /// </summary>
        public virtual int ReadMultiMedia(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ReadMultiMedia", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReadMultiMedia(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// If ocx is null, the throw happens before count is assigned. C# allows this because the
        /// method never returns normally on that path, so the caller's variable is then left unset.
        /// </summary>
        public virtual int GetDeviceReadDataCount(out int count) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDeviceReadDataCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDeviceReadDataCount(out count);
        }
        
        /// <summary>
        /// id is out and hexString is ref. The control fills id, and the caller's hexString is
        /// replaced by whatever the control writes.
        /// </summary>
        public virtual int GetDeviceReadDataValue(out int id, ref string hexString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDeviceReadDataValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDeviceReadDataValue(out id, ref hexString);
        }
        
        /// <summary>
        /// Forwards sequenceNumber and timeout unchanged and returns the control's result.
        /// </summary>
        public virtual int WriteFeliCa(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("WriteFeliCa", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.WriteFeliCa(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result unchanged.
        /// </summary>
        public virtual int ClearDeviceWriteData() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ClearDeviceWriteData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearDeviceWriteData();
        }
        
        /// <summary>
        /// The hex text is passed as given. No check of characters, length or case happens in this
        /// class.
        /// </summary>
        public virtual int AddDeviceWriteData(int id, string hexString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AddDeviceWriteData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddDeviceWriteData(id, hexString);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result without looking at it.
        /// </summary>
        public virtual int CheckLastTransaction(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CheckLastTransaction", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckLastTransaction(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int GetLastAlarmSuccessReceipt(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetLastAlarmSuccessReceipt", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLastAlarmSuccessReceipt(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int GetTerminalSettingInfo(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetTerminalSettingInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTerminalSettingInfo(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int GetTerminalSysInfo(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetTerminalSysInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTerminalSysInfo(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int Ping(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Ping", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Ping(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Takes no network values itself. Whatever settings the control uses must already be set
        /// on it, for example through TCP_Addr and TCP_PortNo, before this call.
        /// </summary>
        public virtual int ChangeNetworkSettings(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ChangeNetworkSettings", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ChangeNetworkSettings(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int GetTerminalNetworkRouteInfo(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetTerminalNetworkRouteInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTerminalNetworkRouteInfo(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// amount and taxOthers are decimals passed on without rounding or any sign check. For
        /// example, 1080.50 and 80 reach the control as 1080.50 and 80.
        /// </summary>
        public virtual int CYRONORCreditSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CYRONORCreditSales", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CYRONORCreditSales(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Same argument shape as CYRONORCreditSales, forwarded to a separate control member. A
        /// negative amount is passed through exactly as given.
        /// </summary>
        public virtual int CYRONORCreditRefund(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CYRONORCreditRefund", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CYRONORCreditRefund(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Returns nothing, so only an exception from the control can signal a problem to the
        /// caller.
        /// </summary>
        public virtual void SOContinue(int outputID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SOContinue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOContinue(outputID);
        }
        
        /// <summary>
        /// Forwards the four arguments in the same order as the other Authorize methods and returns
        /// the control's result.
        /// </summary>
        public virtual int AuthorizeReversal(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeReversal", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeReversal(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// The buffer string is passed as given. An empty or null string is not replaced here.
        /// </summary>
        public virtual int ResetStatistics(string statisticsBuffer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ResetStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResetStatistics(statisticsBuffer);
        }
        
        /// <summary>
        /// The buffer is passed by reference, so the caller's variable receives whatever the
        /// control writes back.
        /// </summary>
        public virtual int RetrieveStatistics(ref string pStatisticsBuffer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("RetrieveStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveStatistics(ref pStatisticsBuffer);
        }
        
        /// <summary>
        /// Forwards the buffer string unchanged and returns the control's result.
        /// </summary>
        public virtual int UpdateStatistics(string statisticsBuffer) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("UpdateStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateStatistics(statisticsBuffer);
        }
        
        /// <summary>
        /// pResult is out and is filled by the control. If ocx is null the exception comes first
        /// and pResult is never assigned.
        /// </summary>
        public virtual int CompareFirmwareVersion(string firmwareFileName, out int pResult) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CompareFirmwareVersion", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CompareFirmwareVersion(firmwareFileName, out pResult);
        }
        
        /// <summary>
        /// The file name is passed as given. No check that the file exists is made in this class.
        /// </summary>
        public virtual int UpdateFirmware(string firmwareFileName) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("UpdateFirmware", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateFirmware(firmwareFileName);
        }
        
        /// <summary>
        /// Takes a single decimal amount and no taxOthers, unlike the credit and authorize methods.
        /// </summary>
        public virtual int CashDeposit(int sequenceNumber, decimal amount, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CashDeposit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CashDeposit(sequenceNumber, amount, timeout);
        }
        
        /// <summary>
        /// Takes no arguments. CapLockTerminal is not consulted before the call.
        /// </summary>
        public virtual int LockTerminal() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("LockTerminal", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.LockTerminal();
        }
        
        /// <summary>
        /// Takes no arguments and forwards directly to the control.
        /// </summary>
        public virtual int UnlockTerminal() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("UnlockTerminal", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UnlockTerminal();
        }
        
        /// <summary>
        /// type is forwarded as a raw int, and its meaning is left to the control.
        /// </summary>
        public virtual int AccessLog(int sequenceNumber, int type, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AccessLog", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AccessLog(sequenceNumber, type, timeout);
        }
        
        /// <summary>
        /// Both arguments are ref, so the caller's int and string can be changed by the control.
        /// </summary>
        public virtual int ActivateService(ref int pData, ref string pObj) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ActivateService", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ActivateService(ref pData, ref pObj);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int AddValue(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AddValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddValue(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// type and timeout are forwarded as raw ints.
        /// </summary>
        public virtual int BeginDetection(int type, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("BeginDetection", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.BeginDetection(type, timeout);
        }
        
        /// <summary>
        /// Forwards the timeout unchanged.
        /// </summary>
        public virtual int BeginRemoval(int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("BeginRemoval", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.BeginRemoval(timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int CancelValue(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CancelValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CancelValue(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int CaptureCard() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CaptureCard", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CaptureCard();
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int EndDetection() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("EndDetection", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EndDetection();
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int EndRemoval() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("EndRemoval", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EndRemoval();
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int EnumerateCardServices() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("EnumerateCardServices", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EnumerateCardServices();
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int ReadValue(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ReadValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReadValue(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int SubtractValue(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SubtractValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SubtractValue(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// control is forwarded as a raw int.
        /// </summary>
        public virtual int TransactionAccess(int control) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("TransactionAccess", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.TransactionAccess(control);
        }
        
        /// <summary>
        /// Same ref int and ref string shape as ActivateService, forwarded to a separate control
        /// member.
        /// </summary>
        public virtual int UpdateKey(ref int pData, ref string pObj) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("UpdateKey", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateKey(ref pData, ref pObj);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int WriteValue(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("WriteValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.WriteValue(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// name is passed as given, and pValue is replaced by whatever the control writes back.
        /// </summary>
        public virtual int RetrieveResultInformation(string name, ref string pValue) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("RetrieveResultInformation", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveResultInformation(name, ref pValue);
        }
        
        /// <summary>
        /// Both strings are passed unchanged, including null or empty ones.
        /// </summary>
        public virtual int SetParameterInformation(string name, string value) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SetParameterInformation", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetParameterInformation(name, value);
        }
        
        /// <summary>
        /// Same signature as RetrieveResultInformationByIndex but forwards to the control's
        /// Reserved_001 member, not to that method.
        /// </summary>
        public virtual int Reserved_001(string name, int index, ref string pValue) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Reserved_001", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Reserved_001(name, index, ref pValue);
        }
        
        /// <summary>
        /// jsonStr is passed on as plain text. Nothing here parses or validates it, so malformed
        /// text reaches the control as it is.
        /// </summary>
        public virtual int SendRequest(string jsonStr) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SendRequest", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SendRequest(jsonStr);
        }
        
        /// <summary>
        /// mode is forwarded as a raw int, and the return value is the control's int.
        /// </summary>
        public virtual int GetCustomerReceiptCount(int mode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetCustomerReceiptCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCustomerReceiptCount(mode);
        }
        
        /// <summary>
        /// Same shape as GetCustomerReceiptCount, forwarded to a different control member.
        /// </summary>
        public virtual int GetMerchantReceiptCount(int mode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetMerchantReceiptCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMerchantReceiptCount(mode);
        }
        
        /// <summary>
        /// Same shape as GetCustomerReceiptCount, forwarded to a different control member.
        /// </summary>
        public virtual int GetCreditCompanyReceiptCount(int mode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetCreditCompanyReceiptCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCreditCompanyReceiptCount(mode);
        }
        
        /// <summary>
        /// Same shape as GetCustomerReceiptCount, forwarded to a different control member.
        /// </summary>
        public virtual int GetTenantReceiptCount(int mode) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetTenantReceiptCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTenantReceiptCount(mode);
        }
        
        /// <summary>
        /// The parameter keeps the control's own name and is forwarded unchanged.
        /// </summary>
        public virtual int GetReceiptRowid(int __MIDL__IOPOSCAT_1_110000) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptRowid", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptRowid(__MIDL__IOPOSCAT_1_110000);
        }
        
        /// <summary>
        /// Returns a string rather than a status int, so any failure reaches the caller only as an
        /// exception from the control.
        /// </summary>
        public virtual string GetReceiptLabel(int __MIDL__IOPOSCAT_1_110001) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptLabel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptLabel(__MIDL__IOPOSCAT_1_110001);
        }
        
        /// <summary>
        /// Returns the control's string directly, like GetReceiptLabel.
        /// </summary>
        public virtual string GetReceiptValue(int __MIDL__IOPOSCAT_1_110002) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptValue(__MIDL__IOPOSCAT_1_110002);
        }
        
        /// <summary>
        /// Returns the control's string directly, like GetReceiptLabel.
        /// </summary>
        public virtual string GetReceiptAttr(int __MIDL__IOPOSCAT_1_110003) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptAttr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptAttr(__MIDL__IOPOSCAT_1_110003);
        }
        
        /// <summary>
        /// Its parameter is named seq instead of sequenceNumber but is forwarded the same way.
        /// </summary>
        public virtual int SalesReport(int seq, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SalesReport", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SalesReport(seq, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int CardHistory(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CardHistory", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CardHistory(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Has the same shape as GetReceiptRowid but forwards to the separately named _Safecall
        /// member of the control.
        /// </summary>
        public virtual int GetReceiptRowid_Safecall(int index) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptRowid_Safecall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptRowid_Safecall(index);
        }
        
        /// <summary>
        /// Has the same shape as GetReceiptLabel but forwards to the control's _Safecall member.
        /// </summary>
        public virtual string GetReceiptLabel_Safecall(int index) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptLabel_Safecall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptLabel_Safecall(index);
        }
        
        /// <summary>
        /// Has the same shape as GetReceiptValue but forwards to the control's _Safecall member.
        /// </summary>
        public virtual string GetReceiptValue_Safecall(int index) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptValue_Safecall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptValue_Safecall(index);
        }
        
        /// <summary>
        /// Has the same shape as GetReceiptAttr but forwards to the control's _Safecall member.
        /// </summary>
        public virtual string GetReceiptAttr_Safecall(int index) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReceiptAttr_Safecall", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReceiptAttr_Safecall(index);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int RegisterCard(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("RegisterCard", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RegisterCard(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int GeneratePublicKey(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GeneratePublicKey", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GeneratePublicKey(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// A void call. status is forwarded, and nothing comes back except a possible exception.
        /// </summary>
        public virtual void SODataDummy(int status) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SODataDummy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODataDummy(status);
        }
        
        /// <summary>
        /// A void call with ref arguments, so the caller's int and string may be changed by the
        /// control even though nothing is returned.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SODirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }
        
        /// <summary>
        /// pErrorResponse is ref, so the control can write a value back into the caller's variable.
        /// </summary>
        public virtual void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SOError", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOError(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
        }
        
        /// <summary>
        /// A void call that forwards outputID only.
        /// </summary>
        public virtual void SOOutputComplete(int outputID) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SOOutputComplete", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOOutputComplete(outputID);
        }
        
        /// <summary>
        /// A void call that forwards data only.
        /// </summary>
        public virtual void SOStatusUpdate(int data) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SOStatusUpdate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOStatusUpdate(data);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's int.
        /// </summary>
        public virtual int SOProcessID() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SOProcessID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SOProcessID();
        }
        
        /// <summary>
        /// level is forwarded as a raw int. The resulting text can then be read through
        /// CheckHealthText.
        /// </summary>
        public virtual int CheckHealth(int level) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CheckHealth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckHealth(level);
        }
        
        /// <summary>
        /// Forwards the timeout and returns the control's result.
        /// </summary>
        public virtual int ClaimDevice(int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClaimDevice(timeout);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int ClearOutput() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ClearOutput", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearOutput();
        }
        
        /// <summary>
        /// Only forwards Close to the control. ocx stays set and the event connection stays in
        /// place, so properties still reach the control afterwards.
        /// </summary>
        public virtual int Close() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }
        
        /// <summary>
        /// pData and pString are both ref, so the caller's values can be replaced by the control.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }
        
        /// <summary>
        /// deviceName is passed as given, and the result is the control's int.
        /// </summary>
        public virtual int Open(string deviceName) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int ReleaseDevice() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ReleaseDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReleaseDevice();
        }
        
        /// <summary>
        /// Same argument shape as AccessLog, forwarded to a separate control member.
        /// </summary>
        public virtual int AccessDailyLog(int sequenceNumber, int type, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AccessDailyLog", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AccessDailyLog(sequenceNumber, type, timeout);
        }
        
        /// <summary>
        /// Forwards the four arguments in the order sequenceNumber, amount, taxOthers, timeout,
        /// which all the Authorize methods share.
        /// </summary>
        public virtual int AuthorizeCompletion(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeCompletion", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeCompletion(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Forwards its four arguments unchanged.
        /// </summary>
        public virtual int AuthorizePreSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizePreSales", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizePreSales(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Forwards its four arguments unchanged. No sign change is applied to amount.
        /// </summary>
        public virtual int AuthorizeRefund(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeRefund", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeRefund(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Forwards its four arguments unchanged.
        /// </summary>
        public virtual int AuthorizeSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeSales", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeSales(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Forwards its four arguments unchanged.
        /// </summary>
        public virtual int AuthorizeVoid(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeVoid", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeVoid(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Forwards its four arguments unchanged.
        /// </summary>
        public virtual int AuthorizeVoidPreSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeVoidPreSales", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeVoidPreSales(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Forwards its two ints and returns the control's result unchanged.
        /// </summary>
        public virtual int CheckCard(int sequenceNumber, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CheckCard", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckCard(sequenceNumber, timeout);
        }
        
        /// <summary>
        /// Same shape as CYRONORCreditSales, forwarded to a separate control member.
        /// </summary>
        public virtual int CreditSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CreditSales", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreditSales(sequenceNumber, amount, taxOthers, timeout);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's result.
        /// </summary>
        public virtual int StartService() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("StartService", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartService();
        }
        
        /// <summary>
        /// Takes a sequenceNumber but no timeout, unlike most methods here.
        /// </summary>
        public virtual int PrintRetry(int sequenceNumber) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("PrintRetry", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PrintRetry(sequenceNumber);
        }
        
        /// <summary>
        /// Builds the multicaster for this wrapper and connects it to the control's _IOPOSCATEvents
        /// source through a ConnectionPointCookie.
        /// </summary>
        protected override void CreateSink() {
            // Any exception from either constructor is dropped, so the control still loads without
            // an event connection. No events then reach the RaiseOn methods, and handlers added to
            // the five events never run.
            try {
                this.eventMulticaster = new AxOPOSCAT_FENRADOREventMulticaster(this);
                // Uses ocx as the event source, so it relies on AttachInterfaces having set ocx
                // first.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OposCAT_FenradorCO._IOPOSCATEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Breaks the link that CreateSink made, so the control stops calling the multicaster.
        /// </summary>
        protected override void DetachSink() {
            // If cookie is null because CreateSink failed, Disconnect throws, and the catch drops
            // it, so detaching never raises an exception to its caller.
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// With COM, this is the only place that assigns ocx. CreateSink passes ocx as the event source, so
        /// events can only be connected once this has set it.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // If GetOcx returns an object that does not implement IOposCAT_CO_FENRADOR_API, the
                // cast throws, the exception is dropped and ocx stays null. From then on every
                // property and method throws InvalidActiveXStateException instead of reaching the
                // control.
                this.ocx = ((OposCAT_FenradorCO.IOposCAT_CO_FENRADOR_API)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Called with the sender and arguments that the multicaster passes. It runs every handler
        /// in subscription order on the calling thread. An exception from one handler stops the
        /// rest and propagates back to the caller.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _IOPOSCATEvents_DirectIOEventEvent e) {
            // Null means no handler was ever added, or all were removed. Invoking a null delegate
            // would throw, which is why this test comes first.
            if ((this._IOPOSCATEvents_DirectIOEventEvent != null)) {
                this._IOPOSCATEvents_DirectIOEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern as RaiseOnDirectIOEvent for the error delegate: nothing happens with no
        /// subscribers, otherwise all handlers run in order.
        /// </summary>
        internal void RaiseOnErrorEvent(object sender, _IOPOSCATEvents_ErrorEventEvent e) {
            if ((this._IOPOSCATEvents_ErrorEventEvent != null)) {
                this._IOPOSCATEvents_ErrorEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern for the output-complete delegate. Handlers run synchronously before this
        /// method returns.
        /// </summary>
        internal void RaiseOnOutputCompleteEvent(object sender, _IOPOSCATEvents_OutputCompleteEventEvent e) {
            if ((this._IOPOSCATEvents_OutputCompleteEventEvent != null)) {
                this._IOPOSCATEvents_OutputCompleteEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern for the status-update delegate. A handler that throws keeps later handlers
        /// from running.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSCATEvents_StatusUpdateEventEvent e) {
            if ((this._IOPOSCATEvents_StatusUpdateEventEvent != null)) {
                this._IOPOSCATEvents_StatusUpdateEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern for the continue delegate, the last of the five event paths.
        /// </summary>
        internal void RaiseOnContinueEvent(object sender, _IOPOSCATEvents_ContinueEventEvent e) {
            if ((this._IOPOSCATEvents_ContinueEventEvent != null)) {
                this._IOPOSCATEvents_ContinueEventEvent(sender, e);
            }
        }
    }
}
