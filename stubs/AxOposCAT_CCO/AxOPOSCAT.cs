// Stand-in for AxOposCAT_CCO, the outside Windows Forms wrapper (AxImp output) of the OPOS common
// control for CAT terminals, which frm38Stera hosts. Written in the style of the project's own
// AxOposCAT_FenradorCO wrapper, with only the members frm38Stera uses. There is no COM here: the
// constructor takes the control from the class standing in for the control's CLSID, found by
// Microsoft.VisualBasic's CreateObject through [ProgId("{ccb90052-b81e-11d2-ab74-0040054c3719}")]
// (stubs/CatTerminal), and advises the event multicaster on its connection point.
namespace AxOposCAT_CCO {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    [DesignTimeVisible(true), AxHost.ClsidAttribute("{ccb90052-b81e-11d2-ab74-0040054c3719}")]
    public class AxOPOSCAT : AxHost {

        private IOPOSCAT ocx;

        private AxOPOSCATEventMulticaster eventMulticaster;

        public AxOPOSCAT() :
                base("ccb90052-b81e-11d2-ab74-0040054c3719") {
            try {
                this.ocx = ((IOPOSCAT)(Microsoft.VisualBasic.Interaction.CreateObject("{ccb90052-b81e-11d2-ab74-0040054c3719}")));
                this.eventMulticaster = new AxOPOSCATEventMulticaster(this);
                Guid iid = typeof(OposCAT_SO._IOPOSCATEvents).GUID;
                ((IConnectionPointContainer)this.ocx).FindConnectionPoint(ref iid, out IConnectionPoint point);
                point.Advise(this.eventMulticaster, out int connection);
            }
            catch (System.Exception ) {
            }
        }

        public event _IOPOSCATEvents_DirectIOEventEventHandler DirectIOEvent;
        public event _IOPOSCATEvents_ErrorEventEventHandler ErrorEvent;
        public event _IOPOSCATEvents_OutputCompleteEventEventHandler OutputCompleteEvent;
        public event _IOPOSCATEvents_StatusUpdateEventEventHandler StatusUpdateEvent;

        /// <summary>
        /// There is no control window to create (AxHost would throw, and a form holding this
        /// control would never finish showing), so the control stays without a handle.
        /// </summary>
        protected override void CreateHandle() {
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CtlState {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.State;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AccountNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AccountNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AccountNumber;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ApprovalCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ApprovalCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ApprovalCode;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal Balance {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Balance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Balance;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CardCompanyID {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CardCompanyID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CardCompanyID;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CenterResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CenterResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CenterResultCode;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PaymentCondition {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PaymentCondition", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PaymentCondition;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string PaymentDetail {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("PaymentDetail", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PaymentDetail;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResultCode;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ResultCodeExtended;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SequenceNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SequenceNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SequenceNumber;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal SettledAmount {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SettledAmount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SettledAmount;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string SlipNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("SlipNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SlipNumber;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TransactionNumber {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TransactionNumber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TransactionNumber;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TransactionType {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TransactionType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TransactionType;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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
                ocx.AdditionalSecurityInformation = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AsyncMode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AsyncMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AsyncMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("AsyncMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.AsyncMode = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        public virtual int Open(string deviceName) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }

        public virtual int Close() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }

        public virtual int ClaimDevice(int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClaimDevice(timeout);
        }

        public virtual int ReleaseDevice() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ReleaseDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReleaseDevice();
        }

        public virtual int AuthorizeSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeSales", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeSales(sequenceNumber, amount, taxOthers, timeout);
        }

        public virtual int AuthorizeRefund(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeRefund", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeRefund(sequenceNumber, amount, taxOthers, timeout);
        }

        public virtual int AuthorizeVoid(int sequenceNumber, decimal amount, decimal taxOthers, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AuthorizeVoid", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AuthorizeVoid(sequenceNumber, amount, taxOthers, timeout);
        }

        public virtual int AccessDailyLog(int sequenceNumber, int type, int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AccessDailyLog", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AccessDailyLog(sequenceNumber, type, timeout);
        }

        internal void RaiseOnDirectIOEvent(object sender, _IOPOSCATEvents_DirectIOEventEvent e) {
            this.DirectIOEvent?.Invoke(sender, e);
        }

        internal void RaiseOnErrorEvent(object sender, _IOPOSCATEvents_ErrorEventEvent e) {
            this.ErrorEvent?.Invoke(sender, e);
        }

        internal void RaiseOnOutputCompleteEvent(object sender, _IOPOSCATEvents_OutputCompleteEventEvent e) {
            this.OutputCompleteEvent?.Invoke(sender, e);
        }

        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSCATEvents_StatusUpdateEventEvent e) {
            this.StatusUpdateEvent?.Invoke(sender, e);
        }
    }
}
